' Declares an update for the Ident database with its version and creation timestamp. Run passes
' the school key to the inherited MotherRun, and no ChildRun override is declared here, so this
' class adds no schema steps of its own.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports LorroTix
Imports ServiceStack.OrmLite
Imports LorroTix.IdentOrmModel

Namespace LorroTix
Class Ident_2019026
    Inherits IdentHelper
    Implements IUpdateBD

    Shadows ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 11, 11, 12, 50, 0)
        End Get
    End Property

    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public Overrides Function Version() As String
        'Apenas 1 Update por dia!!
        Return "2019.026"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
End Class

End Namespace
