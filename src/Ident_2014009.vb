' Creates three linked tables in the INOVAR_MAIS database: D_HabilitacaoVocacional,
' D_HabilitacaoVocacionalDisciplina and D_HabilitacaoVocacionalModulo. Run passes the school key
' to the inherited MotherRun. ChildRun builds one column dictionary per table and calls CriaTabela
' three times, parent before child. Each child table points at its parent through an INT column
' named FK_ plus the parent's name without the D_ prefix.
Imports InovarMais.Core

Namespace LorroTix
    Class Ident_2014009
        Inherits IdentHelper
        Implements IUpdateBD


        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.INOVAR_MAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2014, 07, 25, 22, 08, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim dic As New Dictionary(Of String, BDs.DataType)
            dic("FK_Aluno") = BDs.DataType.INT
            dic("FK_NivelEnsino") = BDs.DataType.INT
            dic("FK_Curso") = BDs.DataType.INT
            dic("Curso") = BDs.DataType.VARCHAR_255
            dic("AnoLectivoConclusaoInicio") = BDs.DataType.INT
            dic("AnoLectivoConclusaoTermo") = BDs.DataType.INT
            ' PAF and MediaCurso are FLOAT, while the subject and module grades below are stored
            ' as VARCHAR_255 text.
            dic("PAF") = BDs.DataType.FLOAT
            dic("DataDiploma") = BDs.DataType.DATETIME
            dic("DataConclusao") = BDs.DataType.DATETIME
            dic("MediaCurso") = BDs.DataType.FLOAT
            dic("RegistoManual") = BDs.DataType.BIT
            dic("Livro") = BDs.DataType.VARCHAR_255
            dic("Folha") = BDs.DataType.VARCHAR_255
            CriaTabela("D_HabilitacaoVocacional", dic, "")

            ' Each table needs a fresh dictionary; adding to the previous one would carry its
            ' columns into the next CriaTabela call.
            dic = New Dictionary(Of String, BDs.DataType)
            dic("FK_HabilitacaoVocacional") = BDs.DataType.INT
            dic("FK_Disciplina") = BDs.DataType.INT
            dic("NomeDisciplina") = BDs.DataType.VARCHAR_255
            dic("NotaFinal") = BDs.DataType.VARCHAR_255
            dic("NotaExame") = BDs.DataType.VARCHAR_255
            dic("Ordem") = BDs.DataType.INT
            ' RegistoManual is a BIT column in all three tables.
            dic("RegistoManual") = BDs.DataType.BIT
            CriaTabela("D_HabilitacaoVocacionalDisciplina", dic, "")

            dic = New Dictionary(Of String, BDs.DataType)
            dic("FK_HabilitacaoVocacionalDisciplina") = BDs.DataType.INT
            dic("FK_Modulo") = BDs.DataType.INT
            dic("NomeModulo") = BDs.DataType.VARCHAR_255
            dic("NotaModulo") = BDs.DataType.VARCHAR_255
            ' The module grade date is VARCHAR_255 text, unlike DataDiploma and DataConclusao on
            ' the header table.
            dic("DataNotaModulo") = BDs.DataType.VARCHAR_255
            dic("RegistoManual") = BDs.DataType.BIT
            dic("FK_Ano") = BDs.DataType.INT
            dic("Ano") = BDs.DataType.VARCHAR_255
            CriaTabela("D_HabilitacaoVocacionalModulo", dic, "")
        End Sub

        Public Overrides Function Version() As String
            Return "2014.009"
        End Function
    End Class
End Namespace
