' Adds the INT column ModalidadeEnsino to P_NovosLimitesParaSumarios through the parameterless
' Run, only when it is missing; ChildRun is empty and Version returns an empty string.
Namespace LorroTix
Friend Class TipoEnsinoLimitesSumarios
    Inherits RegularHelper

    Public Overrides Sub ChildRun(pkEscola As Integer)
    End Sub

    Public Overrides Function Version() As String
        Return ""
    End Function

    Public Sub Run()
        If Not VerificaExisteCampoTabela("P_NovosLimitesParaSumarios", "ModalidadeEnsino") Then
            CriaCampo("ModalidadeEnsino", "P_NovosLimitesParaSumarios", BDs.DataType.INT, 0)
        End If
    End Sub
End Class
End Namespace
