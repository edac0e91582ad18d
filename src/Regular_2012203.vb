' Resizes the RelatorioEnvio column of D_ExportacaoMISILOG in the Inovar database to the
' VARCHAR_8000 type. Run hands the school key to the inherited MotherRun, and the change itself
' sits in the ChildRun override.
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Regular_2012203
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Inovar
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 1, 13, 17, 35, 0)
        End Get
    End Property
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    ''' <summary>
    ''' pkEscola is not used here, so the column change applies to the whole table whatever school
    ''' is passed.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        AlterarTamanhoCampoNaTabela("D_ExportacaoMISILOG", "RelatorioEnvio", BDs.DataType.VARCHAR_8000)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.203"
    End Function
End Class
End Namespace
