' Adds a ListaAlunos column of type VARCHAR_255 to the P_SumarioApagado table through the
' inherited CriaCampo, passing 0 as its last argument.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports LorroTix.GRH

Namespace LorroTix
Class Regular_2012459
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Properties"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Aluno
        End Get
    End Property

    Public Overrides Function Version() As String

        Return "2012.459"

    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2024, 11, 25, 10, 30, 0)
        End Get
    End Property

#End Region 'Properties

#Region "Methods"

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Run only forwards the school key to the inherited MotherRun; the step's own work sits in
        ' ChildRun.
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        CriaCampo("ListaAlunos", "P_SumarioApagado", BDs.DataType.VARCHAR_255, 0)

    End Sub


#End Region 'Methods

End Class
End Namespace
