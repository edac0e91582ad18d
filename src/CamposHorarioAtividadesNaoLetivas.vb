Namespace LorroTix
''' <summary>
''' Unversioned helper run from Ident_2016012: the H_Horario columns of TORMERIO.Horario that no
''' other step adds, with the defaults that Regular_2012247's helpers (AplicacaoAtividadesNaoLetivas,
''' AtividadeAberta) give the same columns on the same day.
''' </summary>
Friend Class CamposHorarioAtividadesNaoLetivas
    Inherits IdentHelper

    Public Overrides Function Version() As String
        Return ""
    End Function

    Public Sub Run()
        ' CriaCampo skips a column that exists, so a rerun changes nothing.
        CriaCampo("AplicacaoOrigem", TORMERIO.Tables.Horario, BDs.DataType.INT, 2)
        CriaCampo("AtividadeAberta", TORMERIO.Tables.Horario, BDs.DataType.BIT, 0)
    End Sub
End Class
End Namespace
