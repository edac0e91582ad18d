' Schema step for the Regular target that adds two flag columns to M_Matricula. Run forwards the
' school key to the inherited MotherRun, and ChildRun performs the additions.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports SubSonic
Namespace LorroTix
Class Regular_2012499 : Inherits RegularHelper : Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 9, 22, 13, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.499"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' CAF and AAAF are both created as BIT, so each holds a true or false value per
        ' M_Matricula row.
        CriaCampo("CAF", "M_Matricula", BDs.DataType.BIT, Nothing)
        CriaCampo("AAAF", "M_Matricula", BDs.DataType.BIT, Nothing)
    End Sub

End Class
End Namespace
