' Calls the inherited CriaAnoEscolar helper once on the Ident database, with Run forwarding to
' MotherRun and Version, Bd and CreatedOn identifying the step.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2021018
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The arguments are positional: an integer, a digit string, two more integers and two text
        ' labels. Their meaning is set by CriaAnoEscolar.
        CriaAnoEscolar(107, "4", 4, 45, "4º ano", "4º ano Licenciatura")
    End Sub


    Public Overrides Function Version() As String
        Return "2021.018"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 12, 3, 11, 45, 00)
        End Get
    End Property

End Class
End Namespace
