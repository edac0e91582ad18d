' Schema update step that adds a text column DadosExtra to M_Turma through CriaCampo, and reports
' the regular database and a fixed creation date through IUpdateBD.
Namespace LorroTix
Friend Class Regular_2012136
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)

        CriaCampo("DadosExtra", "M_Turma", BDs.DataType.TEXT, "''")

    End Sub

    Public Overrides Function Version() As String
        Return "2012.136"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.regular
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 12, 17, 20, 30, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run hands off to MotherRun of RegularHelper, while ChildRun above holds the column creation.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class

End Namespace
