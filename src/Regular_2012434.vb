' Adds an integer FK_ProfessorSecretario column to M_Turma on the Galmelio database, with the same
' Bd, Version, CreatedOn and Run-to-MotherRun pattern as the other updates.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix
    Friend Class Regular_2012434
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Galmelio
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2012.434"
        End Function

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2023, 3, 17, 17, 56, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' The column name comes first and the table second, which is the reverse of the
            ' AlterarTamanhoCampoNaTabela calls. The last argument is the string "0".
            CriaCampo("FK_ProfessorSecretario", "M_Turma", BDs.DataType.INT, "0")
        End Sub

    End Class
End Namespace
