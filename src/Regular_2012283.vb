' Sets the CreatedBy and ModifiedBy columns of P_ProfessorSumario,
' P_SumariosActividadesNaoLectivas and A_SumarioApoioIndividual to VARCHAR_255 through
' AlterarTamanhoCampoNaTabela. Run forwards to the inherited MotherRun, and ChildRun makes the six
' calls.
Imports InovarMais
Imports LorroTix.BdPrincipal

Namespace LorroTix
Friend Class Regular_2012283
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Properties"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Inovar 'INOVAR
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 9, 21, 17, 30, 0)
        End Get
    End Property

#End Region

#Region "Methods"

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' This one variable is reassigned before each pair of calls, so each pair must come right
        ' after its own assignment to reach the intended table.
        Dim tabela As String

        tabela = "P_ProfessorSumario"

        ' Both columns get the same BDs.DataType value in each of the three tables.
        AlterarTamanhoCampoNaTabela(tabela, "CreatedBy", BDs.DataType.VARCHAR_255)
        AlterarTamanhoCampoNaTabela(tabela, "ModifiedBy", BDs.DataType.VARCHAR_255)

        tabela = "P_SumariosActividadesNaoLectivas"

        AlterarTamanhoCampoNaTabela(tabela, "CreatedBy", BDs.DataType.VARCHAR_255)
        AlterarTamanhoCampoNaTabela(tabela, "ModifiedBy", BDs.DataType.VARCHAR_255)

        tabela = "A_SumarioApoioIndividual"

        AlterarTamanhoCampoNaTabela(tabela, "CreatedBy", BDs.DataType.VARCHAR_255)
        AlterarTamanhoCampoNaTabela(tabela, "ModifiedBy", BDs.DataType.VARCHAR_255)


    End Sub

    Public Overrides Function Version() As String

        Return "2012.283"

    End Function

#End Region

End Class
End Namespace
