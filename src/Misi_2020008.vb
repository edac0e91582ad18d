' Sets the CEF flag to 'x' for sixteen disciplines in DisciplinasMISI on the Hub database; Run
' passes control to the inherited MotherRun, and ChildRun holds the update.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
    Friend Class Misi_2020008
        Inherits MisiHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Hub
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2020.008"
        End Function

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2020, 9, 23, 15, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Codes 22213 to 22224 make up twelve of the sixteen; a listed code with no row is
            ' simply skipped.
            Dim sql As String = "update disciplinasMISI set CEF='x' Where coddisc in (22213,22214,22215,22216,22217,22218,22219,22220,22221,22222,22223,22224,22309,31401,48002,99911)"
            ' This call is qualified in full because the local sql variable hides the SQL class
            ' name in case-insensitive Visual Basic.
            InovarMais.Core.SQL.X(BdItem.Hub, sql, InovarMais.Core.SQL.EmptyParam)

        End Sub
    End Class
End Namespace
