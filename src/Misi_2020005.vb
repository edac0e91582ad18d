' Renames one UFCD course unit in Cursos_UFCD on the Hub database; Run passes control to the
' inherited MotherRun, and ChildRun holds the single update.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
    Friend Class Misi_2020005
        Inherits MisiHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Hub
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2020.005"
        End Function

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2020, 8, 5, 15, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The code is matched as text, so the leading zero in '0658' must stay; if no row has
            ' that code, nothing changes.
            SQL.X(BdItem.Hub, "update Cursos_UFCD set ufcd = 'Língua Inglesa - Documentação Administrativa' where CodigoUFCD = '0658' ", SQL.EmptyParam)

        End Sub
    End Class
End Namespace
