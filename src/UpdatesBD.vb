' Holds a run of numbered update steps that all name the C database. Each step gives a version
' string and a creation time, and its Run passes pkEscola to the inherited MotherRun. The step's
' own work sits in the ChildRun override: creating tables or columns through the inherited
' helpers, running fixed SQL through SQL.Q or SQL.X, or rewriting the JSON that M_Turma keeps in
' DadosExtra from school-year rows read in the D database. Most steps ignore pkEscola, and a step
' that finds nothing to change exits without sending SQL.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data
Imports ServiceStack.Text

Namespace LorroTix
    Friend Class Regular_2012232
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.C
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2015, 9, 25, 14, 59, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Maps each column name to its type for CriaTabela. Because keys are set through the
            ' indexer, repeating a name overwrites the earlier type instead of throwing. The empty
            ' third argument is passed through unchanged.
            Dim s As New Dictionary(Of String, BDs.DataType)
            s("FK_Turma") = BDs.DataType.INT
            s("FK_Disciplina") = BDs.DataType.INT
            s("Inicio") = BDs.DataType.DATETIME
            s("Termo") = BDs.DataType.DATETIME
            s("FK_Professor") = BDs.DataType.INT
            s("Turno") = BDs.DataType.INT
            s("FK_Tipo") = BDs.DataType.INT
            s("NovoLimite") = BDs.DataType.DATETIME
            Me.CriaTabela("P_NovosLimitesParaSumarios", s, "")
        End Sub

        Public Overrides Function Version() As String
            Return "2012.232"
        End Function
    End Class
    Friend Class Regular_2012233
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.C
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2015, 9, 30, 19, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Adds a BIT column to C_Curso through the inherited helper, with Nothing as the last
            ' argument.
            Me.CriaCampo("DiretorDeCursoPodeEditarCurso", "C_Curso", BDs.DataType.BIT, Nothing)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.233"
        End Function
    End Class
    Friend Class Regular_2012234
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.C
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2015, 10, 20, 14, 59, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The same VARCHAR_8000 column name is added to two tables, so both activity tables
            ' carry the list of enrolled students in the same shape.
            Me.CriaCampo("AlunosInscritos", "P_SumariosActividadesNaoLectivas", BDs.DataType.VARCHAR_8000, Nothing)
            Me.CriaCampo("AlunosInscritos", "P_ProfessorActividadesNaoLectivas", BDs.DataType.VARCHAR_8000, Nothing)

            ' Column map for the new absences table. HoraInicio and HoraTermo are stored as
            ' VARCHAR_50 text, while Data is a DATETIME.
            Dim s As New Dictionary(Of String, BDs.DataType)
            s("FK_Aluno") = BDs.DataType.INT
            s("FK_TipoFalta") = BDs.DataType.INT
            s("FK_ActividadeNaoLectiva") = BDs.DataType.INT
            s("Data") = BDs.DataType.DATETIME
            s("HoraInicio") = BDs.DataType.VARCHAR_50
            s("HoraTermo") = BDs.DataType.VARCHAR_50
            Me.CriaTabela("P_SumariosActividadesNaoLectivasFaltas", s, "")
        End Sub

        Public Overrides Function Version() As String
            Return "2012.234"
        End Function
    End Class
    Friend Class Regular_2012235
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.C
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                ' Uses the same creation time as Regular_2012234, so these two steps cannot be
                ' told apart by CreatedOn alone.
                Return New Date(2015, 10, 20, 14, 59, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Removes the D_Versao row whose Versao is the literal '2015.003' from the C database. If
        ''' no row matches, the delete affects nothing and the step still ends normally.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            'antiga a retirar
            SQL.X(BdItem.C, "delete from D_Versao where Versao = '2015.003'", SQL.EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.235"
        End Function
    End Class
    Friend Class Regular_2012236
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.C
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2015, 11, 10, 15, 20, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Adds a BIT column to P_ProfessorSumarioPontualidade through the inherited helper.
            Me.CriaCampo("PontualidadePeloDiretorCiclo", "P_ProfessorSumarioPontualidade", BDs.DataType.BIT, Nothing)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.236"
        End Function
    End Class
    Friend Class Regular_2012238
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.C
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2015, 12, 7, 12, 24, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Reads FK_DRE of the school with PK_Escola = 1 from the D database. FirstCell falls
            ' back to 0 when no row comes back, so a missing school does not stop the step. A
            ' value of 6 ends the step before any discipline is touched.
            Dim iDre As Integer = DataTables.FirstCell(Of Integer)(SQL.Q(BdItem.D, "SELECT FK_DRE FROM D_Escola WHERE PK_Escola = 1", SQL.EmptyParam), 0)
            If iDre = 6 Then Exit Sub
            Dim dt As DataTable = SQL.Q(BdItem.C, "SELECT * FROM C_Disciplina WHERE PK_Disciplina = 521", SQL.EmptyParam)
            ' Renames discipline 521 only when the row exists and its NomeExtenso differs.
            ' DataRows.Try returns "" for a missing value, so a row with no name counts as
            ' different and is updated. If the name already matches, no update is sent, so running
            ' the step twice changes nothing more.
            If dt.Rows.Count > 0 AndAlso "Expressões Artísticas e Físico-Motoras" <> DataRows.Try(Of String)(dt.Rows(0), "NomeExtenso", "") Then
                SQL.X(BdItem.C, "update c_disciplina set nomeextenso = 'Expressões Artísticas e Físico-Motoras', nomereduzido = 'E.A.F.M.', sigla = 'EAFM' where pk_disciplina = 521", SQL.EmptyParam)
            End If
            ' Same check-then-update for discipline 522, reusing dt; its row and name are checked
            ' on their own, apart from 521's result.
            dt = SQL.Q(BdItem.C, "SELECT * FROM C_Disciplina WHERE PK_Disciplina = 522", SQL.EmptyParam)
            If dt.Rows.Count > 0 AndAlso "Oferta Complementar" <> DataRows.Try(Of String)(dt.Rows(0), "NomeExtenso", "") Then
                SQL.X(BdItem.C, "update c_disciplina set nomeextenso = 'Oferta Complementar', nomereduzido = 'O.C.', sigla = 'OC' where pk_disciplina = 522", SQL.EmptyParam)
            End If
        End Sub

        Public Overrides Function Version() As String
            Return "2012.238"
        End Function
    End Class
    Friend Class Regular_2012239
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.C
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2015, 12, 11, 12, 24, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Builds one batch of two conditional updates. Fully qualified names from
            ' SQL.GetBdName let it join the Core, D and C databases in one statement. Each update
            ' runs only when no EscolasPrivado_Misi row matches the school's CodigoEscola; collate
            ' database_default lets the two text columns compare across databases. Both are
            ' limited to non-official courses with Codigo_Interno 521, CurriculoAcores = 0 and
            ' disciplines 5, 13 and 168. The first sets FK_TipoAvaliacao 1 for year 8, the second
            ' sets 5 for years 5 to 7. The count is taken again for each statement.
            Dim strSql As String = "if (select count(*)    from " & SQL.GetBdName(BdItem.Core) &
                ".dbo.EscolasPrivado_Misi    join " & SQL.GetBdName(BdItem.D) &
                ".dbo.D_Escola on Codigo = CodigoEscola collate database_default) = 0 update " & SQL.GetBdName(BdItem.C) &
                ".dbo.C_DistribuicaoCurricular set FK_TipoAvaliacao = 1 from " & SQL.GetBdName(BdItem.C) &
                ".dbo.C_DistribuicaoCurricular  join " & SQL.GetBdName(BdItem.C) &
                ".dbo.C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular  join " & SQL.GetBdName(BdItem.C) &
                ".dbo.C_Curso on FK_Curso = PK_Curso where CurriculoAcores = 0 and Codigo_Interno = 521 and CursoOficial = 0 and FK_Disciplina in (5, 13, 168) and FK_Ano = 8; if (select count(*)    from " & SQL.GetBdName(BdItem.Core) &
                ".dbo.EscolasPrivado_Misi    join " & SQL.GetBdName(BdItem.D) &
                ".dbo.D_Escola on Codigo = CodigoEscola collate database_default) = 0 update " & SQL.GetBdName(BdItem.C) &
                ".dbo.C_DistribuicaoCurricular set FK_TipoAvaliacao = 5 from " & SQL.GetBdName(BdItem.C) &
                ".dbo.C_DistribuicaoCurricular  join " & SQL.GetBdName(BdItem.C) &
                ".dbo.C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular  join " & SQL.GetBdName(BdItem.C) &
                ".dbo.C_Curso on FK_Curso = PK_Curso where CurriculoAcores = 0 and Codigo_Interno = 521 and CursoOficial = 0 and FK_Disciplina in (5, 13, 168) and FK_Ano in (5, 6, 7); "
            SQL.X(BdItem.C, strSql, SQL.EmptyParam)
            ' Runs with no private-school check, after the batch above. For official courses with
            ' Codigo_Interno 521 and discipline 13, it sets FK_TipoAvaliacao 5 in every year
            ' except 8.
            strSql =
                "update C_DistribuicaoCurricular set FK_TipoAvaliacao = 5 from c_curso join C_MatrizCurricular on PK_Curso = FK_Curso join C_DistribuicaoCurricular on PK_MatrizCurricular = FK_MatrizCurricular where (Codigo_Interno = 521 And FK_Disciplina = 13 And CursoOficial = 1 And FK_Ano <> 8)"
            SQL.X(BdItem.C, strSql, SQL.EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.239"
        End Function
    End Class
    Friend Class Regular_2012240
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.C
            End Get
        End Property
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2015, 12, 16, 18, 24, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The pattern holds no wildcards, so LIKE matches only the whole stored name, within
            ' the rules of the column's collation. A name with extra text around it is not
            ' renamed.
            Dim strSql As String =
                "update C_Disciplina set  NomeExtenso = 'Acompanhamento e Improvisação' where NomeExtenso like 'Acompanhamento e Improvisão'"
            SQL.X(BdItem.C, strSql, SQL.EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.240"
        End Function


    End Class
    Friend Class Regular_2012241
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.C
            End Get
        End Property
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2016, 1, 25, 18, 24, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Reads every school year from the D database. When the list of distinct Ano values is
            ' empty, the step exits; this also keeps the IN list below from being empty, which
            ' would be invalid SQL.
            Dim dtAnosLectivos As DataTable = SQL.Q(BdItem.D, "select * from d_anolectivo", SQL.EmptyParam)
            Dim anos As List(Of Integer) = dtAnosLectivos.Distinct("Ano")
            If Not anos.Any() Then Exit Sub
            ' Fetches the classes of all those years in one query, then splits them per year in
            ' memory with DataTable.Select.
            Dim dtTurmas As DataTable = SQL.Q(BdItem.C, "select pk_turma, anolectivo, dadosextra from m_turma where anolectivo in (" & String.Join(",", anos) & ")", SQL.EmptyParam)
            Dim lstRes As New List(Of String)

            Dim pTurma As Integer
            Dim dadosExtra As String
            For Each rAno As DataRow In dtAnosLectivos.Rows
                ' With Nothing as the fallback, a missing Ano becomes 0. The three lock flags fall
                ' back to False, so a null flag unlocks that period.
                Dim ano As Integer = rAno.Try(Of Integer)("Ano", Nothing)
                Dim bloq1P As Boolean = rAno.Try(Of Boolean)("BloquearSinteses1P", False)
                Dim bloq2P As Boolean = rAno.Try(Of Boolean)("BloquearSinteses2P", False)
                Dim bloq3P As Boolean = rAno.Try(Of Boolean)("BloquearSinteses3P", False)
                ' If two school-year rows share an Ano, each of their classes gets two statements,
                ' and the later one in the batch wins.
                Dim lstTurmas As DataRow() = dtTurmas.Select("AnoLectivo = " & ano)
                For Each rTurma As DataRow In lstTurmas
                    pTurma = rTurma.Try(Of Integer)("Pk_Turma", Nothing)
                    dadosExtra = rTurma.Try("DadosExtra")

                    ' DadosExtra is read as a JSON object of string values through
                    ' ServiceStack.Text. A class is skipped, keeping its current DadosExtra, when
                    ' the JSON does not parse, has no ConfigAvaliacoes key, or that key's inner
                    ' JSON does not parse into a config.
                    Dim dicExtra As Dictionary(Of String, String) = dadosExtra.FromJson(Of Dictionary(Of String, String))()
                    If dicExtra Is Nothing Then Continue For
                    If Not dicExtra.ContainsKey("ConfigAvaliacoes") Then Continue For
                    Dim strConfig As String = dicExtra("ConfigAvaliacoes")
                    Dim cfg As DataStructRegular.ConfigTurmaAvaliacao = strConfig.FromJson(Of DataStructRegular.ConfigTurmaAvaliacao)()
                    If cfg Is Nothing Then
                        Continue For
                    End If
                    ' The three period flags come from the school year. The interim flags are
                    ' copied from the config's own Bloquear*Intercalar values, so they keep what
                    ' each class already had.
                    cfg.BloquearSinteses1P = bloq1P
                    cfg.BloquearSinteses2P = bloq2P
                    cfg.BloquearSinteses3P = bloq3P
                    cfg.BloquearSinteses1PIntercalar = cfg.Bloquear1PIntercalar
                    cfg.BloquearSinteses2PIntercalar = cfg.Bloquear2PIntercalar
                    cfg.BloquearSinteses3PIntercalar = cfg.Bloquear3PIntercalar

                    ' The config is stored back as a JSON string inside the outer dictionary, so
                    ' DadosExtra holds nested JSON kept as a string value.
                    dicExtra("ConfigAvaliacoes") = cfg.ToJson
                    ' Single quotes in the JSON are doubled so it stays one T-SQL string literal,
                    ' for example O'Neil becomes O''Neil.
                    lstRes.Add("update m_turma set dadosextra = '" & dicExtra.ToJson().Replace("'", "''") & "' where pk_turma = " & pTurma)
                Next
            Next

            If lstRes.Count = 0 Then Exit Sub
            ' Sends all updates as one batch joined by ";". Two classes 10 and 11 give "update ...
            ' where pk_turma = 10;update ... where pk_turma = 11".
            SQL.X(BdItem.C, String.Join(";", lstRes), SQL.EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.241"
        End Function
    End Class
    Friend Class Regular_2012246
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.C
            End Get
        End Property
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2016, 7, 14, 18, 24, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Moves every M_ExameSecundario row with code N120 to N118. Rows already holding N118
            ' are untouched.
            Dim strSql As String = "update M_ExameSecundario set CodDisciplina = 'N118' where CodDisciplina = 'N120'"
            SQL.X(BdItem.C, strSql, SQL.EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.246"
        End Function
    End Class
    Friend Class Regular_2012247
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.C
            End Get
        End Property
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2016, 7, 19, 18, 24, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Creates four helper objects and runs them one after another in this order. No
            ' exception is caught here, so a failure in one stops the ones after it.
            Dim classe1 As New AplicacaoAtividadesNaoLetivas
            Dim classe2 As New AtividadeAberta
            Dim classe3 As New SumariosAtividadesLivres
            Dim classe4 As New TipoEnsinoLimitesSumarios
            classe1.Run()
            classe2.Run()
            classe3.Run()
            classe4.Run()
        End Sub

        Public Overrides Function Version() As String
            Return "2012.247"
        End Function
    End Class
    Friend Class Regular_2012249
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.C
            End Get
        End Property
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2016, 8, 9, 12, 24, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Adds a VARCHAR_255 column to M_AvaliacaoMatriculaTurma through the inherited helper.
            Me.CriaCampo("MomentoEstrangeiro", "M_AvaliacaoMatriculaTurma", BDs.DataType.VARCHAR_255, Nothing)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.249"
        End Function
    End Class
    Friend Class Regular_2012252
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.C
            End Get
        End Property
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2016, 8, 30, 12, 24, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Same read, group and batch shape as Regular_2012241, but here each class's
        ''' ConfigAvaliacoes takes the period start, end and interim dates of its school year.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim dtAnosLectivos As DataTable = SQL.Q(BdItem.D, "select * from d_anolectivo", SQL.EmptyParam)
            Dim anos As List(Of Integer) = dtAnosLectivos.Distinct("Ano")
            If Not anos.Any() Then Exit Sub
            Dim dtTurmas As DataTable = SQL.Q(BdItem.C, "select pk_turma, anolectivo, dadosextra from m_turma where anolectivo in (" & String.Join(",", anos) & ")", SQL.EmptyParam)
            Dim lstRes As New List(Of String)

            Dim pTurma As Integer
            Dim dadosExtra As String
            For Each rAno As DataRow In dtAnosLectivos.Rows
                Dim ano As Integer = rAno.Try(Of Integer)("Ano", Nothing)
                Dim periodoActivo As Integer = rAno.Try(Of Integer)(TORMERIO.AnoLectivo.Columns.PeriodoActivo, 0)
                ' Each date falls back to 1900-01-01 when its column is missing or null, so such a
                ' period gets that date rather than an empty value.
                Dim p1DataInicio As DateTime = rAno.Try(Of DateTime)(TORMERIO.AnoLectivo.Columns.P1DataInicio, New DateTime(1900, 1, 1))
                Dim p2DataInicio As DateTime = rAno.Try(Of DateTime)(TORMERIO.AnoLectivo.Columns.P2DataInicio, New DateTime(1900, 1, 1))
                Dim p3DataInicio As DateTime = rAno.Try(Of DateTime)(TORMERIO.AnoLectivo.Columns.P3DataInicio, New DateTime(1900, 1, 1))
                Dim p1DataFim As DateTime = rAno.Try(Of DateTime)(TORMERIO.AnoLectivo.Columns.P1DataFim, New DateTime(1900, 1, 1))
                Dim p2DataFim As DateTime = rAno.Try(Of DateTime)(TORMERIO.AnoLectivo.Columns.P2DataFim, New DateTime(1900, 1, 1))
                Dim p3DataFim As DateTime = rAno.Try(Of DateTime)(TORMERIO.AnoLectivo.Columns.P3DataFim, New DateTime(1900, 1, 1))
                Dim p1DataFimIntercalar As DateTime = rAno.Try(Of DateTime)(TORMERIO.AnoLectivo.Columns.P1DataFimIntercalar, New DateTime(1900, 1, 1))
                Dim p2DataFimIntercalar As DateTime = rAno.Try(Of DateTime)(TORMERIO.AnoLectivo.Columns.P2DataFimIntercalar, New DateTime(1900, 1, 1))
                Dim p3DataFimIntercalar As DateTime = rAno.Try(Of DateTime)(TORMERIO.AnoLectivo.Columns.P3DataFimIntercalar, New DateTime(1900, 1, 1))

                Dim lstTurmas As DataRow() = dtTurmas.Select("AnoLectivo = " & ano)
                For Each rTurma As DataRow In lstTurmas
                    pTurma = rTurma.Try(Of Integer)("Pk_Turma", Nothing)
                    dadosExtra = rTurma.Try("DadosExtra")

                    Dim dicExtra As Dictionary(Of String, String) = dadosExtra.FromJson(Of Dictionary(Of String, String))()
                    ' Unlike Regular_2012241, a class with no parsable DadosExtra or no
                    ' ConfigAvaliacoes key is not skipped. It starts from an empty dictionary and
                    ' a new config, so it gains a ConfigAvaliacoes entry.
                    If dicExtra Is Nothing Then dicExtra = New Dictionary(Of String, String)
                    Dim cfg = New DataStructRegular.ConfigTurmaAvaliacao
                    If dicExtra.ContainsKey("ConfigAvaliacoes") Then
                        cfg = dicExtra("ConfigAvaliacoes").FromJson(Of DataStructRegular.ConfigTurmaAvaliacao)()
                    End If
                    ' Only a stored config whose JSON parses to Nothing skips the class, which
                    ' leaves its DadosExtra unchanged.
                    If cfg Is Nothing Then
                        Continue For
                    End If
                    ' All nine dates are overwritten from the school year, and every other setting
                    ' in the config keeps its stored value.
                    cfg.Inicio1P = p1DataInicio
                    cfg.Inicio2P = p2DataInicio
                    cfg.Inicio3P = p3DataInicio
                    cfg.Fim1P = p1DataFim
                    cfg.Fim2P = p2DataFim
                    cfg.Fim3P = p3DataFim
                    cfg.Intercalar1P = p1DataFimIntercalar
                    cfg.Intercalar2P = p2DataFimIntercalar
                    cfg.Intercalar3P = p3DataFimIntercalar

                    dicExtra("ConfigAvaliacoes") = cfg.ToJson
                    lstRes.Add("update m_turma set dadosextra = '" & dicExtra.ToJson().Replace("'", "''") & "' where pk_turma = " & pTurma)
                Next
            Next

            If lstRes.Count = 0 Then Exit Sub
            ' One batch carries the updates for every class of every year read. Quotes are already
            ' doubled above, so each JSON string stays a single literal.
            SQL.X(BdItem.C, String.Join(";", lstRes), SQL.EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.252"
        End Function
    End Class
End Namespace
