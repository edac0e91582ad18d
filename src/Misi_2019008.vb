' Applies one fixed data change as a versioned update of the Inovar database. ChildRun marks the
' discipline named 'Cidadania e Mundo Atual' by writing 'x' into its CEF column.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix
    Friend Class Misi_2019008
        Inherits MisiHelper

        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Inovar
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2019.008"
        End Function

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2019, 10, 8, 15, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            Me.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' Every row whose Disciplina equals the literal exactly is set, and none is set if no
            ' row matches. The text has no placeholders, so SQL.EmptyParam is passed.
            SQL.X(BdItem.Inovar, "UPDATE [dbo].[DisciplinasMISI] SET [CEF] = 'x' where [Disciplina] = 'Cidadania e Mundo Atual'", SQL.EmptyParam)

        End Sub
    End Class
End Namespace
