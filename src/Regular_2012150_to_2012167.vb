' Applies a run of numbered database update steps to the BD_CoreSISO database, one class per step,
' each inheriting RegularHelper and implementing IUpdateBD. Every class has the same frame: Bd
' names the target database, CreatedOn returns a fixed timestamp, Version returns the step's
' number as text, and Run forwards pkEscola to MyBase.MotherRun. The work of each step sits in its
' ChildRun override. The steps create disciplines and CEF curricula with their hour matrices, add
' columns and one table, widen two text columns, and rewrite grade and enrollment rows with direct
' SQL. None of the shown ChildRun bodies reads pkEscola.
Imports LorroTix.BDs
Imports InovarMais.Core.Shared
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Namespace LorroTix
''' <summary>
''' Creates five disciplines and then four curricula under the same name and title, each with one
''' matrix row per discipline.
''' </summary>
Friend Class Regular_2012150
    Inherits RegularHelper
    Implements IUpdateBD
    ''' <summary>
    ''' The disciplines go first because the same ids, 573 to 577, come back as the second argument
    ''' of the technological matrix rows in every curriculum block below.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaDisciplina(573, "Ourivesaria de Pratas", "O.P.", "OP", 1, True)
        CriaDisciplina(574, "Cinzelagem", "C.", "C", 1, True)
        ' 574 and 575 share both abbreviations, "C." and "C", so these two strings cannot tell
        ' those disciplines apart.
        CriaDisciplina(575, "Cravação", "C.", "C", 1, True)
        CriaDisciplina(576, "Joalharia/Ourivesaria", "J.O.", "JO", 1, True)
        CriaDisciplina(577, "Filigrana", "F.", "F", 1, True)

        ' The Boolean result gates the block: when CriaCurriculosCEF returns False, none of this
        ' curriculum's matrix rows are written. The four blocks pass the same name, title and
        ' final text, and differ in the pair 456/14, 457/15, 458/16 and 459/17 and in the hours.
        ' The first value of that pair is then the first argument of every matrix call in the
        ' block.
        If CriaCurriculosCEF("Práticas de Ourivesaria/Joalharia", "Assistente de Ourivesaria", 2, 456, 14, 215310, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            ' A fresh empty list for each curriculum, so nothing carries over from one block to
            ' the next. Within a block the same instance goes to every call.
            Dim disciplinasQueTemAREasFilhas As New List(Of Double)
            ' The sociocultural hours of curriculum 456 add up to 288 + 4 × 96 + 96 + 192 + 30 +
            ' 192 = 1182.
            CriaMatrizEDistribuicaoCurricular(456, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, disciplinasQueTemAREasFilhas, 0)
            ' Only disciplines 13 to 16 pass 21 as the third argument; every other row in all four
            ' blocks passes 0.
            CriaMatrizEDistribuicaoCurricular(456, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(456, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(456, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(456, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(456, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(456, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(456, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(456, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, disciplinasQueTemAREasFilhas, 0)

            ' "Cientifica" has no accent, while "Tecnológica" has one. Keep the strings exactly as
            ' written when copying rows.
            CriaMatrizEDistribuicaoCurricular(456, 65, 0, "Cientifica", "Ciências Aplicadas", 190, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(456, 66, 0, "Cientifica", "Ciências Aplicadas", 98, disciplinasQueTemAREasFilhas, 0)

            ' The technological rows are the same in all four blocks: 225 + 225 + 225 + 300 + 100
            ' = 1075 hours.
            CriaMatrizEDistribuicaoCurricular(456, 573, 0, "Tecnológica", "Tecnologias Específicas", 225, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(456, 574, 0, "Tecnológica", "Tecnologias Específicas", 225, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(456, 575, 0, "Tecnológica", "Tecnologias Específicas", 225, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(456, 576, 0, "Tecnológica", "Tecnologias Específicas", 300, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(456, 577, 0, "Tecnológica", "Tecnologias Específicas", 100, disciplinasQueTemAREasFilhas, 0)
        End If

        ' Same structure as curriculum 456, with smaller sociocultural and scientific hours. For
        ' example, discipline 4 has 90 here against 288 there.
        If CriaCurriculosCEF("Práticas de Ourivesaria/Joalharia", "Assistente de Ourivesaria", 2, 457, 15, 215310, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            Dim disciplinasQueTemAREasFilhas As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(457, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(457, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(457, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(457, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(457, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(457, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(457, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(457, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(457, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, disciplinasQueTemAREasFilhas, 0)

            CriaMatrizEDistribuicaoCurricular(457, 65, 0, "Cientifica", "Ciências Aplicadas", 45, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(457, 66, 0, "Cientifica", "Ciências Aplicadas", 45, disciplinasQueTemAREasFilhas, 0)

            CriaMatrizEDistribuicaoCurricular(457, 573, 0, "Tecnológica", "Tecnologias Específicas", 225, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(457, 574, 0, "Tecnológica", "Tecnologias Específicas", 225, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(457, 575, 0, "Tecnológica", "Tecnologias Específicas", 225, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(457, 576, 0, "Tecnológica", "Tecnologias Específicas", 300, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(457, 577, 0, "Tecnológica", "Tecnologias Específicas", 100, disciplinasQueTemAREasFilhas, 0)
        End If

        ' From curriculum 458 onward, the second scientific row uses discipline 67 where 456 and
        ' 457 use 66.
        If CriaCurriculosCEF("Práticas de Ourivesaria/Joalharia", "Assistente de Ourivesaria", 2, 458, 16, 215310, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            Dim disciplinasQueTemAREasFilhas As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(458, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(458, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(458, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(458, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(458, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(458, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(458, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(458, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(458, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, disciplinasQueTemAREasFilhas, 0)

            CriaMatrizEDistribuicaoCurricular(458, 65, 0, "Cientifica", "Ciências Aplicadas", 210, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(458, 67, 0, "Cientifica", "Ciências Aplicadas", 123, disciplinasQueTemAREasFilhas, 0)

            CriaMatrizEDistribuicaoCurricular(458, 573, 0, "Tecnológica", "Tecnologias Específicas", 225, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(458, 574, 0, "Tecnológica", "Tecnologias Específicas", 225, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(458, 575, 0, "Tecnológica", "Tecnologias Específicas", 225, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(458, 576, 0, "Tecnológica", "Tecnologias Específicas", 300, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(458, 577, 0, "Tecnológica", "Tecnologias Específicas", 100, disciplinasQueTemAREasFilhas, 0)
        End If

        ' Last block: curriculum 459 has the smallest hours, such as 21 for disciplines 71, 72 and
        ' 67, and keeps the same technological rows.
        If CriaCurriculosCEF("Práticas de Ourivesaria/Joalharia", "Assistente de Ourivesaria", 2, 459, 17, 215310, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then
            Dim disciplinasQueTemAREasFilhas As New List(Of Double)
            CriaMatrizEDistribuicaoCurricular(459, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(459, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(459, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(459, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(459, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(459, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(459, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(459, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(459, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, disciplinasQueTemAREasFilhas, 0)

            CriaMatrizEDistribuicaoCurricular(459, 65, 0, "Cientifica", "Ciências Aplicadas", 45, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(459, 67, 0, "Cientifica", "Ciências Aplicadas", 21, disciplinasQueTemAREasFilhas, 0)

            CriaMatrizEDistribuicaoCurricular(459, 573, 0, "Tecnológica", "Tecnologias Específicas", 225, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(459, 574, 0, "Tecnológica", "Tecnologias Específicas", 225, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(459, 575, 0, "Tecnológica", "Tecnologias Específicas", 225, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(459, 576, 0, "Tecnológica", "Tecnologias Específicas", 300, disciplinasQueTemAREasFilhas, 0)
            CriaMatrizEDistribuicaoCurricular(459, 577, 0, "Tecnológica", "Tecnologias Específicas", 100, disciplinasQueTemAREasFilhas, 0)
        End If
    End Sub

    ''' <summary>
    ''' Returns the step's number, matching the digits in the class name after the first four.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.150"
    End Function

    ''' <summary>
    ''' Every step in this document returns BD_CoreSISO here, the same database that the SQL.X and
    ''' SQL.Q calls name directly.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BD_CoreSISO
        End Get
    End Property

    ''' <summary>
    ''' A constant timestamp, rebuilt on each read, so it is the same for every instance.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 3, 17, 17, 27, 0)
        End Get
    End Property

    ''' <summary>
    ''' IUpdateBD entry point. It does nothing but pass pkEscola to MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
End Class
''' <summary>
''' Adds one BIT column to M_Matricula and passes Nothing as the last argument.
''' </summary>
Friend Class Regular_2012151
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Passes Nothing where some later steps pass 1, "0" or a quoted string.
        CriaCampo("EnsinoArtisticoIntegrado", "M_Matricula", BDs.DataType.BIT, Nothing)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.151"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BD_CoreSISO
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 3, 20, 10, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
End Class
''' <summary>
''' Creates the table P_PrevistasDadasDisciplina from a name-to-type map.
''' </summary>
Friend Class Regular_2012152
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Keys must be distinct, because Dictionary.Add throws on a duplicate key and would stop
        ' the step before CriaTabela runs.
        Dim campos As New Dictionary(Of String, BDs.DataType)
        campos.Add("MomentoAvaliacao", BDs.DataType.VARCHAR_50)
        campos.Add("AulasPrevistas", BDs.DataType.INT)
        campos.Add("AulasDadas", BDs.DataType.INT)
        campos.Add("FK_Turma", BDs.DataType.INT)
        campos.Add("FK_Disciplina", BDs.DataType.INT)
        campos.Add("FK_GrupoOpcaoDisciplinar", BDs.DataType.INT)
        campos.Add("FK_TipoDisciplina", BDs.DataType.INT)
        campos.Add("NumeroTurno", BDs.DataType.INT)

        ' The third argument is an empty string.
        CriaTabela("P_PrevistasDadasDisciplina", campos, "")
    End Sub

    Public Overrides Function Version() As String
        Return "2012.152"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BD_CoreSISO
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 3, 31, 14, 52, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
End Class
''' <summary>
''' Fills the period-2 description and pass flag of M_LinhaMatriculaNotas rows from the lookup table
''' D_TabelaAvaliacaoQuantitativaQualitativa, in two passes.
''' </summary>
Friend Class Regular_2012153
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' First pass: copies t.Descricao for lookup rows with FK_TipoAvaliacao = 5. It touches
        ' only rows whose Nota2PDescricao is NULL or empty, so rows that already have text keep
        ' it. Rows with a 0 lookup key are skipped. The test on t in the WHERE clause also drops
        ' rows with no match in t, because NULL fails the comparison even under the left join.
        SQL.X(BD_CoreSISO, "update M_LinhaMatriculaNotas " _
                            & "set Nota2PDescricao = t.Descricao, Nota2PPositiva = t.NotaPositiva " _
                            & "from M_Turma " _
                            & "join M_Matricula on PK_Turma = FK_Turma " _
                            & "join M_LinhaMatricula on PK_Matricula = FK_Matricula " _
                            & "join M_LinhaMatriculaNotas on PK_LinhaMatricula = FK_LinhaMatricula " _
                            & "left join D_TabelaAvaliacaoQuantitativaQualitativa t on FK_AvaliacaoQuantitativaQualitativa2Periodo = PK_TabelaAvaliacaoQuantitativaQualitativa " _
                            & "left join D_AvaliacaoQualitativaNivelEnsino a on PK_TabelaAvaliacaoQuantitativaQualitativa = a.FK_TabelaAvaliacaoQuantitativaQualitativa " _
                            & "where FK_Ano in (14, 15, 16) and AnoLectivo = 2013 and FK_NivelEnsino = 5 and (Nota2PDescricao is null or Nota2PDescricao = '') " _
                            & "and FK_AvaliacaoQuantitativaQualitativa2Periodo <> 0 and t.FK_TipoAvaliacao = 5", SQL.EmptyParam)
        ' Second pass: the same filter, but it copies t.valor for FK_TipoAvaliacao = 2. Rows the
        ' first pass filled are no longer NULL or empty, so this pass cannot overwrite them, and
        ' running the pair again changes only rows that are still blank.
        SQL.X(BD_CoreSISO, "update M_LinhaMatriculaNotas " _
                            & "set Nota2PDescricao = t.valor, Nota2PPositiva = t.NotaPositiva " _
                            & "from M_Turma " _
                            & "join M_Matricula on PK_Turma = FK_Turma " _
                            & "join M_LinhaMatricula on PK_Matricula = FK_Matricula " _
                            & "join M_LinhaMatriculaNotas on PK_LinhaMatricula = FK_LinhaMatricula " _
                            & "left join D_TabelaAvaliacaoQuantitativaQualitativa t on FK_AvaliacaoQuantitativaQualitativa2Periodo = PK_TabelaAvaliacaoQuantitativaQualitativa " _
                            & "left join D_AvaliacaoQualitativaNivelEnsino a on PK_TabelaAvaliacaoQuantitativaQualitativa = a.FK_TabelaAvaliacaoQuantitativaQualitativa " _
                            & "where FK_Ano in (14, 15, 16) and AnoLectivo = 2013 and FK_NivelEnsino = 5 and (Nota2PDescricao is null or Nota2PDescricao = '') " _
                            & "and FK_AvaliacaoQuantitativaQualitativa2Periodo <> 0 and t.FK_TipoAvaliacao = 2", SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.153"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BD_CoreSISO
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 4, 8, 12, 30, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
End Class
''' <summary>
''' Rewrites the period 1 and period 2 descriptions and pass flags from numeric grades, for the
''' years and school year selected in the query.
''' </summary>
Friend Class Regular_2012154
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BD_CoreSISO
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 4, 15, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Reads every grade row for FK_Ano 14, 15 and 16 in AnoLectivo 2013. Changes are built in
        ' memory and sent later as one batch.
        Dim dt As DataTable = SQL.Q(BD_CoreSISO, "select PK_LinhaMatriculaNota, Nota1P, Nota1PDescricao, Nota1PPositiva, " _
            & "Nota2P, Nota2PDescricao, Nota2PPositiva " _
            & "from M_Turma " _
            & "join M_Matricula on PK_Turma = FK_Turma " _
            & "join M_LinhaMatricula on PK_Matricula = FK_Matricula " _
            & "join M_LinhaMatriculaNotas on PK_LinhaMatricula = FK_LinhaMatricula " _
            & "where FK_Ano in (14, 15, 16) and AnoLectivo = 2013", SQL.EmptyParam)
        ' Collects the UPDATE statements as SQL text, separated by semicolons. If no row has a
        ' numeric grade, the string stays empty and is still passed to SQL.X.
        Dim updates As String = ""
        For Each dr As DataRow In dt.Rows
            ' Rows whose key reads as 0 are skipped, so no statement is ever built with a 0 key.
            Dim pkLinhaMatriculaNota As Integer = dr.Try("PK_LinhaMatriculaNota", 0)
            If pkLinhaMatriculaNota = 0 Then
                Continue For
            End If

            Dim nota1P As String = dr.Try("Nota1P")
            Dim descricao1P As String = dr.Try("Nota1PDescricao")
            ' These values are replaced below whenever the matching grade is numeric. When it is
            ' not, that period is left out of the batch entirely.
            Dim positiva1P As Boolean = dr.Try(Of Boolean)("Nota1PPositiva", False)
            Dim nota2P As String = dr.Try("Nota2P")
            Dim descricao2P As String = dr.Try("Nota2PDescricao")
            Dim positiva2P As Boolean = dr.Try(Of Boolean)("Nota2PPositiva", False)

            ' Only grades that pass IsNumeric are rewritten. CInt turns the grade into an Integer,
            ' so "09" becomes the description "9", and the flag is set only above 9: "14" gives
            ' True and "9" gives False. A numeric string outside the Integer range passes
            ' IsNumeric but makes CInt throw, which ends the step before any update is sent.
            If IsNumeric(nota1P) Then
                Dim val As Integer = CInt(nota1P)
                descricao1P = val.ToString
                positiva1P = val > 9
                ' The description comes from Integer.ToString, so only digits and a possible minus
                ' sign go between the quotes. The flag is written as 1 or 0.
                updates = updates & "update M_LinhaMatriculaNotas " &
                    "set Nota1PDescricao = '" & descricao1P & "', Nota1PPositiva = " & If(positiva1P, 1, 0) &
                    " where PK_LinhaMatriculaNota = " & pkLinhaMatriculaNota & "; "
            End If

            ' Period 2 is handled on its own with the same rule, so one row can add zero, one or
            ' two statements.
            If IsNumeric(nota2P) Then
                Dim val As Integer = CInt(nota2P)
                descricao2P = val.ToString
                positiva2P = val > 9
                updates = updates & "update M_LinhaMatriculaNotas " &
                    "set Nota2PDescricao = '" & descricao2P & "', Nota2PPositiva = " & If(positiva2P, 1, 0) &
                    " where PK_LinhaMatriculaNota = " & pkLinhaMatriculaNota & "; "
            End If
        Next
        ' Everything runs in one call after the loop, so nothing is written until every row has
        ' been read.
        SQL.X(BD_CoreSISO, updates, SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.154"
    End Function
End Class
''' <summary>
''' Adds PermiteImpressoesExcel to D_Configuracao with 1 as the last argument.
''' </summary>
Friend Class Regular_2012156
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("PermiteImpressoesExcel", "D_Configuracao", BDs.DataType.BIT, 1)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.156"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BD_CoreSISO
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 4, 29, 17, 48, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
End Class
''' <summary>
''' Maps discipline keys to code strings and hands one map to PreencheDisciplinasENEB for each of
''' the values 2, 3 and 4, all with 2013.
''' </summary>
Friend Class Regular_2012157
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' A code may appear under several keys, as B609 does for 1321 to 1326 and B901 does for 40
        ' and 1680. Keys must be unique within one map, since Add throws on a duplicate.
        Dim pkDisciplina_siges_ensinoRegular As New Dictionary(Of Integer, String)
        pkDisciplina_siges_ensinoRegular.Add(1680, "B401")
        pkDisciplina_siges_ensinoRegular.Add(50, "B412")
        pkDisciplina_siges_ensinoRegular.Add(60, "B413")
        pkDisciplina_siges_ensinoRegular.Add(5210, "B415")
        pkDisciplina_siges_ensinoRegular.Add(3810, "B421")
        pkDisciplina_siges_ensinoRegular.Add(120, "B423")
        ' Version is called here, so the helper receives "2012.157".
        PreencheDisciplinasENEB(2, 2013, pkDisciplina_siges_ensinoRegular, Version)

        ' A new map, not Clear on the old one, so the object already passed to
        ' PreencheDisciplinasENEB is not emptied. That also lets keys such as 1680, 50 and 120
        ' appear again.
        pkDisciplina_siges_ensinoRegular = New Dictionary(Of Integer, String)
        pkDisciplina_siges_ensinoRegular.Add(1680, "B601")
        pkDisciplina_siges_ensinoRegular.Add(1321, "B609")
        pkDisciplina_siges_ensinoRegular.Add(1322, "B609")
        pkDisciplina_siges_ensinoRegular.Add(1325, "B609")
        pkDisciplina_siges_ensinoRegular.Add(1323, "B609")
        pkDisciplina_siges_ensinoRegular.Add(1324, "B609")
        pkDisciplina_siges_ensinoRegular.Add(1326, "B609")
        pkDisciplina_siges_ensinoRegular.Add(360, "B610")
        pkDisciplina_siges_ensinoRegular.Add(50, "B612")
        pkDisciplina_siges_ensinoRegular.Add(310, "B613")
        pkDisciplina_siges_ensinoRegular.Add(330, "B615")
        pkDisciplina_siges_ensinoRegular.Add(340, "B617")
        pkDisciplina_siges_ensinoRegular.Add(190, "B616")
        pkDisciplina_siges_ensinoRegular.Add(200, "B618")
        pkDisciplina_siges_ensinoRegular.Add(3810, "B621")
        pkDisciplina_siges_ensinoRegular.Add(120, "B623")
        PreencheDisciplinasENEB(3, 2013, pkDisciplina_siges_ensinoRegular, Version)

        ' Third map. Here 1322 and 1324 map to B905 and B909, while in the previous map both map
        ' to B609.
        pkDisciplina_siges_ensinoRegular = New Dictionary(Of Integer, String)
        pkDisciplina_siges_ensinoRegular.Add(40, "B901")
        pkDisciplina_siges_ensinoRegular.Add(1680, "B901")
        pkDisciplina_siges_ensinoRegular.Add(1622, "B903")
        pkDisciplina_siges_ensinoRegular.Add(1422, "B904")
        pkDisciplina_siges_ensinoRegular.Add(1322, "B905")
        pkDisciplina_siges_ensinoRegular.Add(1524, "B906")
        pkDisciplina_siges_ensinoRegular.Add(1624, "B907")
        pkDisciplina_siges_ensinoRegular.Add(1424, "B908")
        pkDisciplina_siges_ensinoRegular.Add(1324, "B909")
        pkDisciplina_siges_ensinoRegular.Add(290, "B910")
        pkDisciplina_siges_ensinoRegular.Add(300, "B911")
        pkDisciplina_siges_ensinoRegular.Add(50, "B912")
        pkDisciplina_siges_ensinoRegular.Add(310, "B913")
        pkDisciplina_siges_ensinoRegular.Add(320, "B914")
        pkDisciplina_siges_ensinoRegular.Add(330, "B915")
        pkDisciplina_siges_ensinoRegular.Add(710, "B919")
        pkDisciplina_siges_ensinoRegular.Add(200, "B918")
        pkDisciplina_siges_ensinoRegular.Add(120, "B923")
        PreencheDisciplinasENEB(4, 2013, pkDisciplina_siges_ensinoRegular, Version)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.157"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BD_CoreSISO
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 5, 5, 10, 4, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
End Class
''' <summary>
''' Adds DTEditaFaltas to C_ConfiguracaoAlunoTurma with 1 as the last argument.
''' </summary>
Friend Class Regular_2012158
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("DTEditaFaltas", "C_ConfiguracaoAlunoTurma", BDs.DataType.BIT, 1)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.158"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BD_CoreSISO
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 5, 16, 15, 40, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
End Class
''' <summary>
''' Adds EmailDTDisponivelParaComunicacoes and then sets it to 1 wherever it is NULL.
''' </summary>
Friend Class Regular_2012159
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The column is created with Nothing as the last argument, so the UPDATE below gives
        ' existing rows their value.
        CriaCampo("EmailDTDisponivelParaComunicacoes", "C_ConfiguracaoAlunoTurma", BDs.DataType.BIT, Nothing)
        ' Must follow CriaCampo, because it names the new column. It changes only NULL rows, so a
        ' second run leaves rows that were set to 0 as they are.
        SQL.X(BD_CoreSISO, "UPDATE C_ConfiguracaoAlunoTurma SET EmailDTDisponivelParaComunicacoes = 1 WHERE EmailDTDisponivelParaComunicacoes IS NULL", SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.159"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BD_CoreSISO
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 5, 21, 12, 30, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
End Class
''' <summary>
''' Changes both listed columns of M_EstatutoAlunoMedidasCorrectivas to VARCHAR_500.
''' </summary>
Friend Class Regular_2012160
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        AlterarTamanhoCampoNaTabela("M_EstatutoAlunoMedidasCorrectivas", "Modalidade", BDs.DataType.VARCHAR_500)
        AlterarTamanhoCampoNaTabela("M_EstatutoAlunoMedidasCorrectivas", "Avaliacao", BDs.DataType.VARCHAR_500)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.160"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BD_CoreSISO
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 5, 26, 10, 7, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
End Class
''' <summary>
''' Clears TransitaExtenso for 2013 enrollments in classes with FK_Nivel 8 or 10 whose text is one
''' of the two listed values.
''' </summary>
Friend Class Regular_2012161
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' ISNULL(..., 0) = 0 treats a NULL flag as not set, so students with any of the three
        ' flags NULL are still included. By() is concatenated into the SQL text for ModifiedBy.
        ' Cleared rows no longer match the IN list, so running the step again changes nothing.
        SQL.X(BD_CoreSISO, "UPDATE M_Matricula SET TransitaExtenso = '', ModifiedBy = '" & By() & "', ModifiedOn = GETDATE() FROM M_Matricula JOIN M_Turma ON FK_Turma = PK_Turma WHERE FK_Nivel IN (8, 10) AND AnoLectivo = 2013 AND TransitaExtenso IN ('Admitido a Exame', 'Admitido P. Final') AND ISNULL(AlunoComNEE, 0) = 0 AND ISNULL(AlunoPIEF, 0) = 0 AND ISNULL(CurriculoAlternativo, 0) = 0", SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.161"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BD_CoreSISO
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 5, 30, 18, 10, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
End Class
''' <summary>
''' Same as the previous step, but for the single value 'Não Aprovado'.
''' </summary>
Friend Class Regular_2012162
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The filters match the previous step apart from the TransitaExtenso value, and ModifiedBy
        ' and ModifiedOn are stamped the same way.
        SQL.X(BD_CoreSISO, "UPDATE M_Matricula SET TransitaExtenso = '', ModifiedBy = '" & By() & "', ModifiedOn = GETDATE() FROM M_Matricula JOIN M_Turma ON FK_Turma = PK_Turma WHERE FK_Nivel IN (8, 10) AND AnoLectivo = 2013 AND TransitaExtenso = 'Não Aprovado' AND ISNULL(AlunoComNEE, 0) = 0 AND ISNULL(AlunoPIEF, 0) = 0 AND ISNULL(CurriculoAlternativo, 0) = 0", SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.162"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BD_CoreSISO
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 6, 2, 17, 42, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
End Class
''' <summary>
''' Adds AverbamentoFinalNovoAno to D_Configuracao as a VARCHAR_255 column.
''' </summary>
Friend Class Regular_2012163
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The last argument carries its own single quotes inside the string, unlike the numeric
        ' values passed in other steps.
        CriaCampo("AverbamentoFinalNovoAno", "D_Configuracao", BDs.DataType.VARCHAR_255, "'Admitido a Exame'")
    End Sub

    Public Overrides Function Version() As String
        Return "2012.163"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BD_CoreSISO
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 6, 6, 10, 31, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
End Class
''' <summary>
''' Adds CalcularCIFRM to D_Configuracao as BIT.
''' </summary>
Friend Class Regular_2012164
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The last argument is the string "0", while other steps pass an Integer 1 or Nothing.
        CriaCampo("CalcularCIFRM", "D_Configuracao", BDs.DataType.BIT, "0")
    End Sub

    Public Overrides Function Version() As String
        Return "2012.164"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BD_CoreSISO
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 6, 11, 10, 31, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
End Class
''' <summary>
''' Adds an INT column to M_AdicaoCurriculoAluno.
''' </summary>
Friend Class Regular_2012165
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The column name is spelt "Fk_Avaliacao", with a lowercase k, unlike the FK_ columns
        ' elsewhere. Use that spelling when referring to it.
        CriaCampo("Fk_Avaliacao", "M_AdicaoCurriculoAluno", BDs.DataType.INT, Nothing)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.165"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BD_CoreSISO
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 6, 13, 20, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
End Class

''' <summary>
''' Adds a BIT column to M_Matricula. The members are in a different order here, but the frame is
''' the same as in the other steps.
''' </summary>
Friend Class Regular_2012166
    Inherits RegularHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BD_CoreSISO
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 6, 20, 20, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Passes Nothing as the last argument, like the other M_Matricula column added in this
        ' document.
        CriaCampo("AlunoComEnsinoArticulado", "M_Matricula", BDs.DataType.BIT, Nothing)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.166"
    End Function
End Class

''' <summary>
''' Adds a BIT column to M_ExameSecundario, with the same member layout as the previous step.
''' </summary>
Friend Class Regular_2012167
    Inherits RegularHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BD_CoreSISO
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 6, 30, 20, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Passes Nothing as the last argument. This is the only change made by this step.
        CriaCampo("Ingresso", "M_ExameSecundario", BDs.DataType.BIT, Nothing)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.167"
    End Function
End Class

End Namespace
