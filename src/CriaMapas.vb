' Two helpers whose work sits in a parameterless Run, while ChildRun is empty and Version returns
' an empty string in both; Ident_2017003 builds and runs them. One adds an Activa BIT column to
' the table named by TORMERIO.Tables.Sala, passing 1 as the fourth argument. The other creates
' D_SumarioPlanificacao only when VerificaExisteTabela reports that it is missing.
Namespace LorroTix
Friend Class CriaCampoSalasActivas
    Inherits IdentHelper

    Public Overrides Sub ChildRun(pkEscola As Integer)

    End Sub
    Public Sub Run()
        CriaCampo("Activa", TORMERIO.Tables.Sala, Bds.DataType.BIT, 1)

    End Sub

    Public Overrides Function Version() As String
        Return ""
    End Function
End Class

Friend Class TrackingSumarios
    Inherits IdentHelper

    Public Overrides Sub ChildRun(pkEscola As Integer)

    End Sub

    Public Overrides Function Version() As String
        Return ""
    End Function

    Public Sub Run()
        If Not VerificaExisteTabela("D_SumarioPlanificacao", "") Then
            Dim colunas As New Dictionary(Of String, BDs.DataType)

            colunas("FK_Sumario") = BDs.DataType.INT
            colunas("FK_PlanificacaoConteudos") = BDs.DataType.INT
            colunas("FK_Professor") = BDs.DataType.INT
            colunas("FK_Turma") = BDs.DataType.INT
            colunas("FK_Disciplina") = BDs.DataType.INT
            colunas("FK_Modulo") = BDs.DataType.INT
            colunas("FK_Ano") = BDs.DataType.INT

            colunas("ComOutros") = BDs.DataType.INT
            ' Ident_2017015 later rewrites these two columns: a sumario with 4 rows gets Peso 0.25
            ' and ComOutros 3.
            colunas("Peso") = BDs.DataType.FLOAT

            CriaTabela("D_SumarioPlanificacao", colunas, "")

        End If
    End Sub
End Class


End Namespace
