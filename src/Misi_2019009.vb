' Applies one fixed data change as a versioned update of the Inovar database. ChildRun marks the
' discipline named 'Educação Artística' by writing 'x' into its BasReg1C column.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix
    Friend Class Misi_2019009
        Inherits MisiHelper

        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Inovar
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2019.009"
        End Function

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2019, 10, 9, 15, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            Me.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' Every row whose Disciplina equals the literal is set, and none is set if no row
            ' matches. The statement carries no placeholders, hence SQL.EmptyParam.
            SQL.X(BdItem.Inovar, "UPDATE [dbo].[DisciplinasMISI] SET [BasReg1C] = 'x' where [Disciplina] = 'Educação Artística'", SQL.EmptyParam)

        End Sub
    End Class
End Namespace
