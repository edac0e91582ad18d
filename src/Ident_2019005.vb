' Defines a schema update for the Identificacao database that adds two tables keyed by student.
' One table links a student to a related student through a kinship key. The other holds emergency
' contact names and numbers. Run passes the school key to the inherited MotherRun, and ChildRun
' creates both tables through the inherited CriaTabela.
Namespace LorroTix

    Class Ident_2019005
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Identificacao
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2019, 2, 28, 11, 30, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2019.005"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            CriaTabelaFamiliaAluno()
            CriaTabelaContactosUrgentesAluno()
        End Sub

        Private Sub CriaTabelaFamiliaAluno()

            ' Maps each column name to its type, and the whole dictionary is handed to CriaTabela,
            ' so assigning the same key twice would replace the type rather than add a second
            ' column.
            Dim dict As New Dictionary(Of String, BDs.DataType)
            dict("FK_Aluno") = BDs.DataType.INT
            dict("FK_AlunoRelacionado") = BDs.DataType.INT
            dict("FK_Parentesco") = BDs.DataType.INT

            CriaTabela("I_FamiliaAluno", dict, "")

        End Sub

        Private Sub CriaTabelaContactosUrgentesAluno()

            Dim dict As New Dictionary(Of String, BDs.DataType)
            dict("FK_Aluno") = BDs.DataType.INT
            dict("FK_Parentesco") = BDs.DataType.INT
            dict("NomeContacto") = BDs.DataType.VARCHAR_255
            dict("Contacto") = BDs.DataType.VARCHAR_50

            CriaTabela("I_ContactosUrgentesAluno", dict, "")

        End Sub
    End Class

End Namespace
