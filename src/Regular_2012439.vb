' Deletes the C_DisciplinaENES rows with fk_disciplina 16, fk_tipodisciplina 4 and codigo 'N302'
' on the Galmelio database, following the usual Run-to-MotherRun pattern.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
    Friend Class Regular_2012439
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Galmelio
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2012.439"
        End Function

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2023, 6, 22, 15, 30, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' All three conditions must hold, so other codes of the same discipline stay. Once the
            ' rows are gone, the statement matches nothing, so repeating it changes nothing.
            X(BdItem.Galmelio, "delete from C_DisciplinaENES where fk_disciplina = 16 and fk_tipodisciplina = 4 and codigo = 'N302'", SQL.EmptyParam)

        End Sub

    End Class
End Namespace
