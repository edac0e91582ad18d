Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' Targets database item 9; the Q and X calls below also pass 9, so change them together.
''' </summary>
Class Ident_2015005
    Inherits IdentHelper
    Implements IUpdateBD


    ''' <summary>
    ''' The Ident item returned here is the value IUpdateBD reads as this step's database.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 2, 12, 16, 58, 0)
        End Get
    End Property

    ''' <summary>
    ''' The IUpdateBD entry point hands the school to MotherRun inherited from IdentHelper, and
    ''' ChildRun holds this step's own work.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Inserts only when no record type with exactly this name exists, so a rerun adds no
        ' duplicate row.
        If SQL.Q(9, "select * from r_tiporegisto where designacao = 'Caderneta do aluno'").Rows.Count > 0 Then
            Exit Sub
        End If

        ' CreatedBy is the literal 'INOVAR +', and CreatedOn comes from the database clock through
        ' GETDATE().
        SQL.X(9, "INSERT INTO R_TipoRegisto (Designacao, CreatedOn, CreatedBy) VALUES ('Caderneta do aluno', GETDATE(), 'INOVAR +'); ")

    End Sub

    ''' <summary>
    ''' Each step returns its own version string, here 2015.005 for Ident_2015005.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2015.005"
    End Function

End Class

''' <summary>
''' Creates three header tables and a subject table for each, one pair for years 1 to 6, one for
''' years 7 to 9 and one for years 10 to 12.
''' </summary>
Class Ident_2015006
    Inherits IdentHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 2, 13, 14, 26, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Each header table holds CodInterno, FK_Aluno, Curso and Media, plus one Conclusao date and
    ''' one Transita value per school year it covers.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)


        ' Keys are column names; assigning an existing key again replaces its type rather than
        ' adding a second column.
        Dim dic As New Dictionary(Of String, BDs.DataType)
        dic("CodInterno") = BDs.DataType.INT
        dic("FK_Aluno") = BDs.DataType.INT
        dic("Curso") = BDs.DataType.VARCHAR_500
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
        ' CriaTabela comes from the inherited helper and receives the table name and the column
        ' dictionary.
        CriaTabela("D_HabilitacaoPrimario", dic)

        ' Subject rows for the primary header. FK_HabilitacaoPrimario is the link column, and
        ' Nota1 to Nota6 follow the numbering of the header's Conclusao and Transita columns.
        Dim dic_Disc As New Dictionary(Of String, BDs.DataType)
        dic_Disc("FK_HabilitacaoPrimario") = BDs.DataType.INT
        dic_Disc("FK_Disciplina") = BDs.DataType.INT
        dic_Disc("FK_Grupo") = BDs.DataType.INT
        dic_Disc("Disciplina") = BDs.DataType.VARCHAR_500
        dic_Disc("Nota1") = BDs.DataType.VARCHAR_50
        dic_Disc("Nota2") = BDs.DataType.VARCHAR_50
        dic_Disc("Nota3") = BDs.DataType.VARCHAR_50
        dic_Disc("Nota4") = BDs.DataType.VARCHAR_50
        dic_Disc("Nota5") = BDs.DataType.VARCHAR_50
        ' NotaCE sits before the last Nota of each subject table: here between Nota5 and Nota6,
        ' later between Nota8 and Nota9 and between Nota11 and Nota12.
        dic_Disc("NotaCE") = BDs.DataType.VARCHAR_50
        dic_Disc("Nota6") = BDs.DataType.VARCHAR_50
        ' Each subject table points to its header through an FK_ column named after that header
        ' table.
        CriaTabela("D_HabilitacaoPrimarioDisciplinas", dic_Disc)

        ' A fresh dictionary, so none of the primary columns carry into the next table.
        dic = New Dictionary(Of String, BDs.DataType)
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
        CriaTabela("D_Habilitacao1CicloSecundario", dic)

        dic_Disc = New Dictionary(Of String, BDs.DataType)
        dic_Disc("FK_Habilitacao1CicloSecundario") = BDs.DataType.INT
        dic_Disc("FK_Disciplina") = BDs.DataType.INT
        dic_Disc("FK_Grupo") = BDs.DataType.INT
        dic_Disc("Disciplina") = BDs.DataType.VARCHAR_500
        dic_Disc("Nota7") = BDs.DataType.VARCHAR_50
        dic_Disc("Nota8") = BDs.DataType.VARCHAR_50
        dic_Disc("NotaCE") = BDs.DataType.VARCHAR_50
        dic_Disc("Nota9") = BDs.DataType.VARCHAR_50
        CriaTabela("D_Habilitacao1CicloSecundarioDisciplinas", dic_Disc)

        ' The years 10 to 12 header keeps the same shared columns as the other two, numbered for
        ' its own years.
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
        ' Of the three header tables, only this one gets Ativa.
        dic("Ativa") = BDs.DataType.BIT
        CriaTabela("D_Habilitacao2CicloSecundario", dic)

        dic_Disc = New Dictionary(Of String, BDs.DataType)
        dic_Disc("FK_Habilitacao2CicloSecundario") = BDs.DataType.INT
        dic_Disc("FK_Disciplina") = BDs.DataType.INT
        dic_Disc("FK_Grupo") = BDs.DataType.INT
        dic_Disc("Disciplina") = BDs.DataType.VARCHAR_500
        dic_Disc("Nota10") = BDs.DataType.VARCHAR_50
        dic_Disc("Nota11") = BDs.DataType.VARCHAR_50
        dic_Disc("NotaCE") = BDs.DataType.VARCHAR_50
        dic_Disc("Nota12") = BDs.DataType.VARCHAR_50
        ' Of the three subject tables, only this one gets Componente.
        dic_Disc("Componente") = BDs.DataType.VARCHAR_500
        CriaTabela("D_Habilitacao2CicloSecundarioDisciplinas", dic_Disc)

    End Sub

    ''' <summary>
    ''' Version string for Ident_2015006.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2015.006"
    End Function

End Class

''' <summary>
''' Adds two FLOAT columns to D_HabilitacoesSecundario.
''' </summary>
Class Ident_2015007
    Inherits IdentHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 4, 24, 14, 26, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Adds columns to D_HabilitacoesSecundario, which no migration here creates, so that table
        ' must already exist.
        CriaCampo("MediaSemEF", "D_HabilitacoesSecundario", BDs.DataType.FLOAT)
        ' Both new columns are FLOAT, the same type as Media in the header tables created by
        ' Ident_2015006.
        CriaCampo("MediaDeAcessoSemEF", "D_HabilitacoesSecundario", BDs.DataType.FLOAT)

    End Sub

    ''' <summary>
    ''' Version string for Ident_2015007.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2015.007"
    End Function
End Class
End Namespace
