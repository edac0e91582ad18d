' Run creates P_SumariosActividadesNaoLectivasPresencas only when that table is absent. It gets
' INT columns FK_Aluno, FK_ActividadeNaoLectiva and FK_SumarioActividadeNaoLectiva, a DATETIME
' Data, and VARCHAR_10 HoraInicio and HoraTermo; ChildRun is empty.
Namespace LorroTix
Friend Class SumariosAtividadesLivres
    Inherits RegularHelper

    Public Overrides Sub ChildRun(pkEscola As Integer)
    End Sub

    Public Overrides Function Version() As String
        Return ""
    End Function

    Public Sub Run()

        ' An existing table is left as it is, even if its columns differ from this list.
        If Not VerificaExisteTabela("P_SumariosActividadesNaoLectivasPresencas", "") Then
            Dim dic As New Dictionary(Of String, BDs.DataType)
            dic("FK_Aluno") = BDs.DataType.INT
            dic("FK_ActividadeNaoLectiva") = BDs.DataType.INT
            dic("FK_SumarioActividadeNaoLectiva") = BDs.DataType.INT
            dic("Data") = BDs.DataType.DATETIME
            dic("HoraInicio") = BDs.DataType.VARCHAR_10
            dic("HoraTermo") = BDs.DataType.VARCHAR_10

            CriaTabela("P_SumariosActividadesNaoLectivasPresencas", dic, "")
        End If

    End Sub
End Class
End Namespace
