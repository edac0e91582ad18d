' Adds the BIT column AtividadeAberta to P_ProfessorActividadesNaoLectivas through the
' parameterless Run, only when it is missing; ChildRun is empty and Version returns an empty
' string.
Namespace LorroTix
Friend Class AtividadeAberta
    Inherits RegularHelper

    Public Overrides Sub ChildRun(pkEscola As Integer)
    End Sub

    Public Overrides Function Version() As String
        Return ""
    End Function

    Public Sub Run()

        If Not VerificaExisteCampoTabela("P_ProfessorActividadesNaoLectivas", "AtividadeAberta") Then
            CriaCampo("AtividadeAberta", "P_ProfessorActividadesNaoLectivas", BDs.DataType.BIT, 0)
        End If
    End Sub
End Class
End Namespace
