' Creates six tables in the INOVAR_MAIS database as three header-and-subject pairs:
' D_HabilitacaoPrimario, D_Habilitacao1CicloSecundario and D_Habilitacao2CicloSecundario, each
' with a Disciplinas table. Run passes the school key to the inherited MotherRun. ChildRun fills a
' header dictionary and a subject dictionary for each pair and calls CriaTabela for the header
' before its subject table. Each subject table points at its header through an INT column named
' FK_ plus the header name without D_.
Imports InovarMais.Core

Namespace LorroTix
    Class Ident_2015004
        Inherits IdentHelper
        Implements IUpdateBD


        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.INOVAR_MAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2015, 02, 04, 16, 51, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            'D_HabilitacaoPrimarioDisciplinas
            'D_HabilitacaoPrimario
            Dim dic As New Dictionary(Of String, BDs.DataType)
            ' All three headers share CodInterno, FK_Aluno, Curso and Media, while the numbered
            ' Conclusao and Transita columns differ per pair.
            dic("CodInterno") = BDs.DataType.INT
            dic("FK_Aluno") = BDs.DataType.INT
            dic("Curso") = BDs.DataType.VARCHAR_500

            ' The suffixes run 1 to 6 here, 7 to 9 and 10 to 12 in the later pairs, so the numbers
            ' continue across the three headers.
            dic("Conclusao1") = BDs.DataType.DATETIME
            dic("Conclusao2") = BDs.DataType.DATETIME
            dic("Conclusao3") = BDs.DataType.DATETIME
            dic("Conclusao4") = BDs.DataType.DATETIME
            dic("Conclusao5") = BDs.DataType.DATETIME
            dic("Conclusao6") = BDs.DataType.DATETIME

            dic("Transita1") = BDs.DataType.INT
            dic("Transita2") = BDs.DataType.INT
            dic("Transita3") = BDs.DataType.INT
            dic("Transita4") = BDs.DataType.INT
            dic("Transita5") = BDs.DataType.INT
            dic("Transita6") = BDs.DataType.INT

            dic("Media") = BDs.DataType.FLOAT
            ' The empty third argument matches every other CriaTabela call in these updates.
            CriaTabela("D_HabilitacaoPrimario", dic, "")

            ' dicD is kept separate from dic so the subject columns never mix with the header
            ' columns.
            Dim dicD As New Dictionary(Of String, BDs.DataType)
            dicD("FK_HabilitacaoPrimario") = BDs.DataType.INT
            dicD("FK_Disciplina") = BDs.DataType.INT
            dicD("FK_Grupo") = BDs.DataType.INT
            dicD("Disciplina") = BDs.DataType.VARCHAR_500

            dicD("Nota1") = BDs.DataType.VARCHAR_50
            dicD("Nota2") = BDs.DataType.VARCHAR_50
            dicD("Nota3") = BDs.DataType.VARCHAR_50
            dicD("Nota4") = BDs.DataType.VARCHAR_50
            dicD("Nota5") = BDs.DataType.VARCHAR_50
            ' NotaCE sits between Nota5 and Nota6 here, and before the last numbered grade in the
            ' other two subject tables.
            dicD("NotaCE") = BDs.DataType.VARCHAR_50
            dicD("Nota6") = BDs.DataType.VARCHAR_50

            CriaTabela("D_HabilitacaoPrimarioDisciplinas", dicD, "")


            'D_Habilitacao1CicloSecundarioDisciplinas
            'D_Habilitacao1CicloSecundario
            dic = New Dictionary(Of String, BDs.DataType)
            ' Replacing the dictionary keeps the primary header's columns out of this table;
            ' adding to the old instance would pass them to CriaTabela again.
            dic("CodInterno") = BDs.DataType.INT
            dic("FK_Aluno") = BDs.DataType.INT
            dic("Curso") = BDs.DataType.VARCHAR_500

            dic("Conclusao7") = BDs.DataType.DATETIME
            dic("Conclusao8") = BDs.DataType.DATETIME
            dic("Conclusao9") = BDs.DataType.DATETIME

            dic("Transita7") = BDs.DataType.INT
            dic("Transita8") = BDs.DataType.INT
            dic("Transita9") = BDs.DataType.INT

            dic("Media") = BDs.DataType.FLOAT
            CriaTabela("D_Habilitacao1CicloSecundario", dic, "")

            ' dicD is likewise replaced before each subject table, for the same reason.
            dicD = New Dictionary(Of String, BDs.DataType)
            dicD("FK_Habilitacao1CicloSecundario") = BDs.DataType.INT
            dicD("FK_Disciplina") = BDs.DataType.INT
            dicD("FK_Grupo") = BDs.DataType.INT
            dicD("Disciplina") = BDs.DataType.VARCHAR_500

            dicD("Nota7") = BDs.DataType.VARCHAR_50
            dicD("Nota8") = BDs.DataType.VARCHAR_50
            dicD("NotaCE") = BDs.DataType.VARCHAR_50
            dicD("Nota9") = BDs.DataType.VARCHAR_50

            ' Each subject table is created right after its header, so the parent always exists
            ' before the child.
            CriaTabela("D_Habilitacao1CicloSecundarioDisciplinas", dicD, "")

            'D_Habilitacao2CicloSecundarioDisciplinas
            'D_Habilitacao2CicloSecundario
            dic = New Dictionary(Of String, BDs.DataType)
            dic("CodInterno") = BDs.DataType.INT
            dic("FK_Aluno") = BDs.DataType.INT
            dic("Curso") = BDs.DataType.VARCHAR_500

            dic("Conclusao10") = BDs.DataType.DATETIME
            dic("Conclusao11") = BDs.DataType.DATETIME
            dic("Conclusao12") = BDs.DataType.DATETIME

            dic("Transita10") = BDs.DataType.INT
            dic("Transita11") = BDs.DataType.INT
            dic("Transita12") = BDs.DataType.INT

            dic("Media") = BDs.DataType.FLOAT
            ' Only the second-cycle header has Ativa, and only its subject table, below, has
            ' Componente.
            dic("Ativa") = BDs.DataType.BIT
            CriaTabela("D_Habilitacao2CicloSecundario", dic, "")

            dicD = New Dictionary(Of String, BDs.DataType)
            dicD("FK_Habilitacao2CicloSecundario") = BDs.DataType.INT
            dicD("FK_Disciplina") = BDs.DataType.INT
            dicD("FK_Grupo") = BDs.DataType.INT
            dicD("Disciplina") = BDs.DataType.VARCHAR_500

            dicD("Nota10") = BDs.DataType.VARCHAR_50
            dicD("Nota11") = BDs.DataType.VARCHAR_50
            dicD("NotaCE") = BDs.DataType.VARCHAR_50
            dicD("Nota12") = BDs.DataType.VARCHAR_50
            ' Componente is VARCHAR_500 text, the same width as Disciplina.
            dicD("Componente") = BDs.DataType.VARCHAR_500

            CriaTabela("D_Habilitacao2CicloSecundarioDisciplinas", dicD, "")
        End Sub

        Public Overrides Function Version() As String
            Return "2015.004"
        End Function

    End Class
End Namespace
