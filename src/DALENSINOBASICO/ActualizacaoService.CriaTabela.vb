Imports LorroTix.InovarDB
Imports SubSonic
Imports LorroTix.SubSonicHelper
Imports InovarMais.Core

Namespace LorroTix.DALENSINOBASICO
    Partial Public Class ActualizacaoService

        ''' <summary>
        ''' Creates the named table, and for some tables its starting rows, only when the table is
        ''' missing. A name that already exists does nothing, and so does a name that matches no
        ''' Case, since there is no Case Else and no error is raised. The existence test wraps the
        ''' whole body, so seed inserts and follow-up routines run only on the pass that creates the
        ''' table. If a seed insert fails after its CREATE succeeded, later calls find the table and
        ''' never retry the seed.
        ''' </summary>
        Private Sub CriaTabela(ByVal nomeTabela As String)

            ' One variable carries every statement in turn. Each Case starts its CREATE with "=",
            ' so text from a previous branch never leaks into the next statement.
            Dim seq = ""

            ' Everything below depends on this test. Re-running the upgrade is harmless for tables
            ' that already exist. It also means that editing a CREATE statement here changes only
            ' databases that do not yet have that table, never existing ones.
            If Not VerificaExisteTabela(nomeTabela, "") Then
                ' Both assignments leave seq empty, and every branch below assigns its own CREATE
                ' text with "=" before the first ExecuteSQL call, so this empty value is never
                ' sent.
                seq = ""
                ' Inside each Case the table name equals that Case label, so only these fixed
                ' names are spliced into the SQL below. A new label must contain no spaces, quotes
                ' or closing brackets, because the INSERT statements use the name without
                ' brackets. It must contain no braces either, because the
                ' C_TipoDisciplinaSecundario branch puts the name inside a String.Format pattern.
                Select Case nomeTabela

                    ' The Case labels are compared with nomeTabela from top to bottom and the
                    ' first equal label runs. No label appears twice in this list, so reordering
                    ' the Cases does not change which branch a given name reaches.
                    Case "D_AvaliacaoQualitativa"
                        ' Most tables follow one shape: an INT IDENTITY primary key with seed 1
                        ' and step 1, nullable data columns, then CreatedOn, CreatedBy, ModifiedOn
                        ' and ModifiedBy. The FK_ columns are plain INT columns with no FOREIGN
                        ' KEY constraint. So the database neither checks that referenced rows
                        ' exist nor cascades deletes.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_AvaliacaoQualitativa INT IDENTITY PRIMARY KEY, Tipo INT NULL, Descricao VARCHAR(50) NULL, FK_Escola INT NULL)"
                        ' Every statement goes through ExecuteSQL on the Basico provider
                        ' connection. Each call is a separate batch, so a failure in one call does
                        ' not undo earlier ones.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                        ' There are seven default rows, all for FK_Escola 1, each sent in its own
                        ' call. On a fresh table Tipo and the identity key run together from 1 to
                        ' 7. If one call fails, the rows before it stay. The table then exists, so
                        ' a later call will not add the rest.
                        seq = "INSERT INTO " & nomeTabela & " (Tipo, Descricao, FK_Escola) VALUES (1, 'Capacidade de aquisição de conhecimentos', 1)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)
                        ' This Descricao literal and the others in the block contain accented
                        ' letters but have no N prefix. The server turns them into VARCHAR text
                        ' through the database collation's code page, so the letters survive only
                        ' where that code page has them.
                        seq = "INSERT INTO " & nomeTabela & " (Tipo, Descricao, FK_Escola) VALUES (2, 'Capacidade de aplicação de conhecimentos', 1)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)
                        ' Tipo is written explicitly in each INSERT and is not taken from the
                        ' identity. Tipo stays 1 to 7 in list order even if
                        ' PK_AvaliacaoQualitativa values were ever to differ from it.
                        seq = "INSERT INTO " & nomeTabela & " (Tipo, Descricao, FK_Escola) VALUES (3, 'Capacidade de iniciativa', 1)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)
                        ' Spacing inside VALUES has no effect on SQL Server. This row stores Tipo
                        ' 4 with FK_Escola 1, like its neighbours.
                        seq = "INSERT INTO " & nomeTabela & " (Tipo, Descricao, FK_Escola) VALUES (4, 'Capacidade de comunicação',1 )"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)
                        seq = "INSERT INTO " & nomeTabela & " (Tipo, Descricao, FK_Escola) VALUES (5, 'Capacidade de trabalho em equipa', 1)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)
                        ' Descricao is VARCHAR(50). This is the longest seed text at 47
                        ' characters: "Capacidade" 10, six spaces, "de" 2, "articulação" 11, "com"
                        ' 3, "o" 1, "meio" 4 and "envolvente" 10. All seven rows fit without
                        ' truncation.
                        seq = "INSERT INTO " & nomeTabela & " (Tipo, Descricao, FK_Escola) VALUES (6, 'Capacidade de articulação com o meio envolvente', 1)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)
                        seq = "INSERT INTO " & nomeTabela & " (Tipo, Descricao, FK_Escola) VALUES (7, 'Capacidade de concretização de projectos', 1)"
                        ' This is the seventh and last seed call. After it, the table holds
                        ' exactly the rows Tipo 1 to 7 for FK_Escola 1, and any further school
                        ' needs its own rows inserted elsewhere.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)


                    ' The version table has one data column, Versao, beside FK_Escola and the
                    ' audit columns. No unique constraint limits it to one row per school key, so
                    ' a second INSERT for FK_Escola 1 would be accepted.
                    Case "D_Versao"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_Versao INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Versao VARCHAR(50) NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ' This CREATE is sent on its own before the seed row is built, so the
                        ' INSERT that follows always targets a table that has already been created
                        ' in this pass.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                        ' This seeds the single version row. Both GETDATE() calls sit in one
                        ' statement and return the same instant, so CreatedOn equals ModifiedOn.
                        ' The version is stored as text, so comparing versions in SQL orders them
                        ' character by character.
                        seq = "INSERT INTO [dbo].[" & nomeTabela & "] (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                        "VALUES (1, '2009.001', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA' )"
                        ' The version text is zero-padded. That padding is what keeps
                        ' character-by-character order in line with numeric order: '2009.010'
                        ' sorts after '2009.009', whereas unpadded '2009.10' would sort before
                        ' '2009.9'.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' The settings row has six BIT flags and three VARCHAR(50) SMTP strings beside
                    ' FK_Escola. A setting added here later as a new column also needs a value in
                    ' the seed INSERT below, or fresh databases start with NULL for it.
                    Case "D_Configuracao"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_Configuracao INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, NumeroNaPautaProcesso BIT NULL, " & _
                            "TotalFaltasPorAnoLectivo BIT NULL, SMTP VARCHAR(50) NULL, LoginSMTP VARCHAR(50) NULL, " & _
                            "PasswSMTP VARCHAR(50) NULL, UsaProgramaWinga BIT NULL, UsaProgramaGestRec BIT NULL, UsaProgramaGestRecP BIT NULL, " & _
                            "MarcacaoSumariosDiaria BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ' The CREATE runs alone, so the settings table exists before the single
                        ' seed INSERT is sent in the next call.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                        ' This inserts exactly one row for FK_Escola 1. Every BIT flag is 0, and
                        ' the three SMTP strings are empty rather than NULL. The audit columns are
                        ' left out of the list and stay NULL. On a freshly created table, code
                        ' reading this row can rely on non-NULL values in these ten columns.
                        seq = "INSERT INTO " & nomeTabela & " (FK_Escola, NumeroNaPautaProcesso, TotalFaltasPorAnoLectivo, " & _
                        "SMTP, LoginSMTP, PasswSMTP, UsaProgramaWinga, UsaProgramaGestRec, UsaProgramaGestRecP, MarcacaoSumariosDiaria) " & _
                        "VALUES (1, 0, 0, '', '', '', 0, 0, 0, 0)"
                        ' All ten values travel in one INSERT statement, and a single statement
                        ' either stores the whole row or none of it. A fresh table therefore never
                        ' ends up with a partly filled settings row.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Nome allows 255 characters and Abreviatura 50. The course table carries
                    ' FK_Escola, whereas C_Disciplina below has no school column, so discipline
                    ' rows are not tied to a school key by any column.
                    Case "C_Curso"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_Curso INT IDENTITY PRIMARY KEY, Nome VARCHAR(255) NULL, Abreviatura VARCHAR(50) NULL, " & _
                            "FK_Escola INT NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' NomeExtenso allows 255 characters, and NomeReduzido and Sigla 50 each. This
                    ' CREATE does not include Cod_MISI, PodeMexerCodMISI or
                    ' ParametroDisciplinaMISI, the three columns that the D_DisciplinaTurmaMISI
                    ' branch checks for and drops.
                    Case "C_Disciplina"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_Disciplina INT IDENTITY PRIMARY KEY, NomeExtenso VARCHAR(255) NULL, NomeReduzido VARCHAR(50) NULL, " & _
                            "Sigla VARCHAR(50) NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' A row pairs an FK_Curso value with an FK_Disciplina value and adds an Ordem
                    ' number and two VARCHAR(255) labels. There is no unique constraint, so the
                    ' same pair or the same Ordem can be stored more than once.
                    Case "C_MatrizCurricular"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_MatrizCurricular INT IDENTITY PRIMARY KEY, FK_Curso INT NULL, Ordem INT NULL, " & _
                            "FK_Disciplina INT NULL, Categoria VARCHAR(255) NULL, SubCategoria VARCHAR(255) NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Rows carry FK_MatrizCurricular together with FK_Escola and FK_Ano, so one
                    ' matrix row can appear under several school and year keys. Repeats of the
                    ' same combination are not blocked, and this Ordem is independent of the Ordem
                    ' in C_MatrizCurricular.
                    Case "C_DistribuicaoCurricular"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_DistribuicaoCurricular INT IDENTITY PRIMARY KEY, FK_MatrizCurricular INT NULL, FK_Escola INT NULL, FK_Ano INT NULL, Ordem INT NULL, " & _
                            "FK_TipoAvaliacao INT NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' AnoLectivo is a plain INT beside FK_Ano. MigrouTurmaParaNovoAno is nullable,
                    ' so a row where it was never set holds NULL, and a filter such as
                    ' MigrouTurmaParaNovoAno = 0 does not return that row.
                    Case "M_Turma"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_Turma INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, FK_Ano INT NULL, AnoLectivo INT NULL, Designacao VARCHAR(50) NULL, NumeroOfertaCurso INT NULL, FK_ProfessorDirectorTurma INT NULL, " & _
                            "DTDiaSemanaAtende INT NULL, FK_TempoLectivoDTTempoAtende INT NULL, MigrouTurmaParaNovoAno BIT NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' NumeroOrdemTurma is a plain INT, so two enrolments with the same FK_Turma
                    ' can share a number. Zona and EscalaoAse are unconstrained INT and text
                    ' values respectively.
                    Case "M_Matricula"
                        ' Observacoes is TEXT. SQL Server does not allow TEXT with the = operator
                        ' or ORDER BY, so filters on it need LIKE or a cast.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_Matricula INT IDENTITY PRIMARY KEY, FK_Aluno INT NULL, FK_Turma INT NULL, NumeroOrdemTurma INT NULL, FK_EncarregadoEducacao INT NULL, Observacoes TEXT NULL, AutorizaSairLivre BIT NULL, " & _
                            "AutorizaSairAlmoco BIT NULL, AutorizaSairTempo BIT NULL, TrabalhadorEstudante BIT NULL, EscalaoAse VARCHAR(50) NULL, UsaTransporte BIT NULL, FK_ContratoME INT NULL, " & _
                            "Zona INT NULL, TemComputador BIT NULL, TemInternet BIT NULL "
                        ' The column list is split over two assignments. The first part ends
                        ' without the closing parenthesis. This part opens with the separating
                        ' comma and supplies that parenthesis, so neither part is valid SQL alone.
                        seq += ", HorasApoio FLOAT NULL, AbandonouApoio BIT NULL, ActividadeOrientacao BIT NULL, HorasActividade FLOAT NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ' The statement sent is the two assignments joined, giving 24 columns: the
                        ' key, 19 business columns and the four audit columns. A column added to
                        ' the first part must keep the comma layout described above.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' A line pairs FK_Matricula with FK_OfertaCurricular and records a situation
                    ' key with its DataSituacao. TransitaAno is nullable, so NULL, 0 and 1 are
                    ' three distinct stored states.
                    Case "M_LinhaMatricula"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_LinhaMatricula INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, FK_OfertaCurricular INT NULL, FK_SituacaoMatricula INT NULL, DataSituacao DATETIME NULL, TransitaAno BIT NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' NumMaximoFaltas is a nullable INT, so NULL and 0 are different stored
                    ' values. Code that reads it as a limit has to decide what a NULL row means.
                    Case "M_OfertaCurricular"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_OfertaCurricular INT IDENTITY PRIMARY KEY, FK_Turma INT NULL, FK_MatrizCurricular INT NULL, NumMaximoFaltas INT NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Inicio and Fim are both nullable DATETIME, and nothing checks that Inicio
                    ' comes before Fim. Activo is a separate flag that the schema does not keep in
                    ' step with the dates. FK_ProfessorSubstitui is a second professor key in the
                    ' same row.
                    Case "M_OfertaProfessor"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_OfertaProfessor INT IDENTITY PRIMARY KEY, FK_OfertaCurricular INT NULL, FK_Professor INT NULL, Inicio DATETIME NULL, Fim DATETIME NULL, " & _
                            "Activo BIT NULL, FK_ProfessorSubstitui INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Each absence row holds FK_Matricula, FK_Disciplina and FK_TempoLectivo. One
                    ' enrolment key can therefore have several rows on the same day, one per
                    ' FK_TempoLectivo value, and identical rows are not prevented.
                    Case "M_MatriculaFalta"
                        ' DataFalta is DATETIME, and time-of-day is kept. Matching absences by
                        ' date alone needs the time part stripped or a range comparison.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_MatriculaFalta INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, FK_TipoFalta INT NULL, FK_Disciplina INT NULL, " & _
                            "FK_TempoLectivo INT NULL, DataFalta DATETIME NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Comportamento is free text up to 255 characters. Grau is an INT with no
                    ' CHECK constraint, so any integer is accepted, negative values included.
                    Case "M_MatriculaComportamentoAluno"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_MatriculaComportamentoAluno INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, Comportamento VARCHAR(255) NULL, Grau INT NULL, " & _
                            "Data DATETIME NULL , FK_Professor INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Nota is VARCHAR(50), not numeric, so grades order as text: '9' sorts after
                    ' '10'. Averaging them needs a conversion, and that conversion fails on any
                    ' entry that is not a number.
                    Case "M_MatriculaRegistoAvaliacao"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_MatriculaRegistoAvaliacao INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, FK_Disciplina INT NULL, DataAvaliacao DATETIME NULL, " & _
                            "TipoAvaliacao VARCHAR(255) NULL, Nota VARCHAR(50) NULL, Comentarios VARCHAR(255) NULL, FK_Professor INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "P_ProfessorSumario"
                        ' DescricaoSumario is TEXT, with the same = and ORDER BY limits.
                        ' NumeroSumario is a plain nullable INT with no uniqueness enforced.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_ProfessorSumario INT IDENTITY PRIMARY KEY, FK_Professor INT NULL, DataSumario DATETIME NULL, FK_TempoLectivo INT NULL, FK_Turma INT NULL, FK_Disciplina INT NULL, " & _
                            "NumeroSumario INT NULL, DescricaoSumario TEXT NULL, DataGravacao DATETIME NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' This lookup has only the key and Descricao. It has no audit columns and no
                    ' FK_Escola, so its three rows are not tied to any school key.
                    Case "D_TempoLectivo"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_TempoLectivo INT IDENTITY PRIMARY KEY, Descricao VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                        seq = "INSERT INTO " & nomeTabela & " (Descricao) VALUES ('Manhã');"
                        seq += "INSERT INTO " & nomeTabela & " (Descricao) VALUES ('Tarde');"
                        seq += "INSERT INTO " & nomeTabela & " (Descricao) VALUES ('Todo o Dia');"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' The key column is PK_ProfessorSintese, singular, while the table name is
                    ' plural, and queries must use the column as spelled. Periodo is a nullable
                    ' INT with no range check, and the six write-up columns are all TEXT.
                    Case "P_ProfessorSinteses"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_ProfessorSintese INT IDENTITY PRIMARY KEY, FK_Professor INT NULL, FK_Matricula INT NULL, FK_Turma INT NULL, FK_Disciplina INT NULL, " & _
                            "Periodo INT NULL, AreaCurrNaoDisciplinar TEXT NULL, AreaCurrDisciplinar TEXT NULL, EducacaoMoral TEXT NULL, EnriquecimentoCurricular TEXT NULL, " & _
                            "ApreciacaoGlobal TEXT NULL, Observacoes TEXT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Numero is a plain INT stored per FK_OfertaCurricular. Nothing stops two rows
                    ' with the same offer and the same Numero.
                    Case "M_OfertaTurno"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_OfertaTurno INT IDENTITY PRIMARY KEY, FK_OfertaCurricular INT NULL, Numero INT NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ' CriaRegistosTabelaOfertaTurno is called only after this CREATE returns,
                        ' so anything it does with M_OfertaTurno finds the table already in place.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)
                        ' This runs only when M_OfertaTurno was created in this call. Databases
                        ' that already had the table never reach it.
                        CriaRegistosTabelaOfertaTurno()

                    ' Valor is VARCHAR(50), so numeric and word values share one column and sort
                    ' as text. Each row also carries FK_TipoAvaliacao and FK_Escola values.
                    Case "D_TabelaAvaliacaoQuantitativaQualitativa"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_TabelaAvaliacaoQuantitativaQualitativa INT IDENTITY PRIMARY KEY, Valor VARCHAR(50) NULL, Descricao VARCHAR(255) NULL, FK_TipoAvaliacao INT NULL, FK_Escola INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ' The filler runs after the CREATE, so the table exists, and is still
                        ' empty, when InsereRegistosTabelaAvaliacaoes starts.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)
                        ' This runs once, right after the CREATE. Because of the existence check,
                        ' a database that already had this table is never refilled here.
                        InsereRegistosTabelaAvaliacaoes()


                    ' This has the same Valor and Descricao shape as the previous table, but
                    ' FK_NivelEnsino takes the place of FK_TipoAvaliacao. The key column is
                    ' PK_TabelaAvaliacaoAlinea, singular. No seed routine runs in this branch, so
                    ' the table starts empty.
                    Case "D_TabelaAvaliacaoAlineas"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_TabelaAvaliacaoAlinea INT IDENTITY PRIMARY KEY, Valor VARCHAR(50) NULL, Descricao VARCHAR(255) NULL, FK_NivelEnsino INT NULL, FK_Escola INT NULL, " + _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "M_LinhaMatriculaNotas"
                        ' Each of the three periods has four columns (evaluation key, alínea key,
                        ' justified and unjustified absences), 12 per-period columns in all. A new
                        ' period-level field needs three columns, one per period.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                                   "(PK_LinhaMatriculaNota INT IDENTITY PRIMARY KEY, FK_LinhaMatricula INT NULL, FK_AvaliacaoQuantitativaQualitativa1Periodo INT NULL, FK_Alinea1Periodo INT NULL, FaltasJustificadas1Periodo INT NULL, " & _
                                   "FaltasInjustificadas1Periodo INT NULL, FK_AvaliacaoQuantitativaQualitativa2Periodo INT NULL, FK_Alinea2Periodo INT NULL, FaltasJustificadas2Periodo INT NULL, FaltasInjustificadas2Periodo INT NULL, " & _
                                   "FK_AvaliacaoQuantitativaQualitativa3Periodo INT NULL, FK_Alinea3Periodo INT NULL, FaltasJustificadas3Periodo INT NULL, FaltasInjustificadas3Periodo INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' The row stores FK_Aluno and FK_Turma alongside FK_Matricula, and nothing
                    ' keeps them consistent with each other. NumProcessoDisciplinar is text up to
                    ' 255 characters, so process numbers may include letters or separators.
                    Case "M_RegistoDisciplinar"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_RegistoDisciplinar INT IDENTITY PRIMARY KEY, FK_Aluno INT NULL, FK_Turma INT NULL, FK_Matricula INT NULL, " & _
                            "DataOcorrencia DATETIME NULL, FK_MotivoDisciplinar INT NULL, NumProcessoDisciplinar VARCHAR(255) NULL, FK_PenaDisciplinar INT NULL, " & _
                            "DataPena DATETIME NULL, Observacoes TEXT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Codigo is text, so '10' sorts before '9'. No INSERT follows this CREATE, so
                    ' the lookup starts empty.
                    Case "D_MotivoDisciplinar"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_MotivoDisciplinar INT IDENTITY PRIMARY KEY, Codigo VARCHAR(50) NULL, Descricao VARCHAR(255) NULL, " & _
                            "FK_Escola INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' This has the same columns as D_MotivoDisciplinar apart from the key name,
                    ' and it is also created with no rows.
                    Case "D_PenaDisciplinar"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_PenaDisciplinar INT IDENTITY PRIMARY KEY, Codigo VARCHAR(50) NULL, Descricao VARCHAR(255) NULL, " & _
                            "FK_Escola INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' The three lesson counts are FLOAT while the two absence counts are INT.
                    ' Arithmetic that mixes them produces FLOAT. Sintese is TEXT.
                    Case "P_ProfessorSintesesPreEscolar"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_ProfessorSintesePreEscolar INT IDENTITY PRIMARY KEY, FK_Professor INT NULL, FK_Matricula INT NULL, FK_Turma INT NULL, " & _
                            "FK_Disciplina INT NULL, Periodo INT NULL, Sintese TEXT NULL, AulasPrevistas FLOAT NULL, AulasDadas FLOAT NULL, " & _
                            "AulasAssistidas FLOAT NULL, FaltasJustificadas INT NULL, FaltasInjustificadas INT NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Each row holds one VARCHAR(255) Parametro for an FK_MatrizCurricular value.
                    ' Nothing is unique, so a matrix row can have any number of parameters,
                    ' including repeated ones.
                    Case "C_ParametroCurriculoDisciplina"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_ParametroCurriculoDisciplina INT IDENTITY PRIMARY KEY, FK_MatrizCurricular INT NULL, Parametro VARCHAR(255) NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Rows join FK_ProfessorSintesePreEscolar to FK_ParametroCurriculoDisciplina
                    ' with FK_Avaliacao and FK_Alinea values. The intercalar counterpart further
                    ' down has neither FK_ProfessorSintesePreEscolar nor FK_Alinea, and adds
                    ' FK_LinhaMatriculaNotasIntercalares and Periodo.
                    Case "P_ProfessorSintesesAvaliacao"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_ProfessorSinteseAvaliacao INT IDENTITY PRIMARY KEY, FK_ProfessorSintesePreEscolar INT NULL, FK_ParametroCurriculoDisciplina INT NULL, " & _
                            "FK_Avaliacao INT NULL, FK_Alinea INT NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Periodo is a nullable INT, and FK_Matricula with Periodo is not unique, so
                    ' two rows for the same period can coexist. The intercalar version further
                    ' down keeps only FK_Matricula and drops FK_Turma and FK_Aluno.
                    Case "M_EquipaPedagogicaSinteses"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_EquipaPedagogicaSinteses INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, FK_Turma INT NULL, FK_Aluno INT NULL, " & _
                            "Periodo INT NULL, ApreciacaoGlobal TEXT NULL, MedidasApoio TEXT NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Each row holds one Actividade text of up to 255 characters per FK_Escola.
                    ' The key column is PK_ActividadeNaoLectiva, singular.
                    Case "D_ActividadesNaoLectivas"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_ActividadeNaoLectiva INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Actividade VARCHAR(255) NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)
                        ' The follow-up filler is called only on the creating pass, so its rows
                        ' are added at most once through this routine.
                        ColocaActividadesNaoLectivas()

                    ' Either Inicio or Termo may be NULL, and nothing checks that Inicio is not
                    ' after Termo. AnoLectivo is stored as a plain INT beside them.
                    Case "P_ProfessorActividadesNaoLectivas"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_ProfessorActividadeNaoLectiva INT IDENTITY PRIMARY KEY, FK_Professor INT NULL, AnoLectivo INT NULL, FK_ActividadeNaoLectiva INT NULL, FK_Turma INT NULL, " & _
                            "Inicio DATETIME NULL, Termo DATETIME NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' FK_ProfessorActividadeNaoLectiva has the same name as the key column of
                    ' P_ProfessorActividadesNaoLectivas. Unlike P_ProfessorSumario, this summary
                    ' table has no FK_TempoLectivo.
                    Case "P_SumariosActividadesNaoLectivas"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_SumarioActividadeNaoLectiva INT IDENTITY PRIMARY KEY, FK_ProfessorActividadeNaoLectiva INT NULL, DataSumario DATETIME NULL, NumeroSumario INT NULL, " & _
                            "DescricaoSumario TEXT NULL, DataGravacao DATETIME NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' This has the same Inicio and Termo shape as
                    ' P_ProfessorActividadesNaoLectivas, but is tied to FK_OfertaCurricular and
                    ' FK_Professor instead of an activity and a turma.
                    Case "M_ProfessorAulasApoio"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_ProfessorAulasApoio INT IDENTITY PRIMARY KEY, FK_OfertaCurricular INT NULL, FK_Professor INT NULL, " & _
                            "Inicio DATETIME NULL, Termo DATETIME NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)


                    ' Unlike P_SumariosActividadesNaoLectivas, this summary table carries
                    ' FK_TempoLectivo. All its business columns are nullable, whereas
                    ' P_SumarioApoio further down declares the same six plus three more as NOT
                    ' NULL.
                    Case "P_SumariosAulasApoio"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_SumarioAulasApoio INT IDENTITY PRIMARY KEY, FK_ProfessorAulasApoio INT NULL, DataSumario DATETIME NULL, FK_TempoLectivo INT NULL, NumeroSumario INT NULL, " & _
                            "DescricaoSumario TEXT NULL, DataGravacao DATETIME NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' GrupoTurmas is one VARCHAR(255) value per row. Any list kept in it can only
                    ' be searched as text, for example with LIKE, and is not indexed per element.
                    Case "P_ProfessorAulasConjuntas"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_ProfessorAulasConjuntas INT IDENTITY PRIMARY KEY, FK_Turma INT NULL, FK_Disciplina INT NULL, FK_Professor INT NULL, GrupoTurmas VARCHAR(255) NULL, " + _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Codigo and AbreviaturaArea allow 50 characters and DescricaoArea 255. These
                    ' rows carry FK_Escola, whereas C_ParametroCurriculoDisciplina does not.
                    Case "C_AreaParametroCurriculoDisciplina"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_AreaParametroCurriculoDisciplina INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Codigo VARCHAR(50) NULL, AbreviaturaArea VARCHAR(50) NULL," & _
                            " DescricaoArea VARCHAR(255) NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' This mirrors P_ProfessorSintesesAvaliacao, but
                    ' FK_AreaParametroCurriculoDisciplina takes the place of
                    ' FK_ParametroCurriculoDisciplina, and there is no FK_Alinea column.
                    Case "P_ProfessorSintesesDominiosAvaliacao"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_ProfessorSinteseDominioAvaliacao INT IDENTITY PRIMARY KEY, FK_ProfessorSintesePreEscolar INT NULL, FK_AreaParametroCurriculoDisciplina INT NULL, " & _
                            "FK_Avaliacao INT NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Each row pairs one FK_TabelaAvaliacaoQuantitativaQualitativa value with one
                    ' FK_NivelEnsino value. The pair is not unique, so the same combination can be
                    ' stored twice.
                    Case "D_AvaliacaoQualitativaNivelEnsino"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_AvaliacaoQualitativaNivelEnsino INT IDENTITY PRIMARY KEY, FK_TabelaAvaliacaoQuantitativaQualitativa INT NULL, FK_NivelEnsino INT NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ' The filler is called after this CREATE. Nothing in this branch checks
                        ' that D_TabelaAvaliacaoQuantitativaQualitativa exists or holds rows,
                        ' because that table is handled by its own Case.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)
                        ' This runs only on the pass that creates
                        ' D_AvaliacaoQualitativaNivelEnsino, after the CREATE has succeeded.
                        ColocaValoresTabelaAvaliacaoQualitativaNivelEnsino()

                    ' This repeats the five business columns of M_MatriculaFalta and adds
                    ' FK_ProfessorAulasApoio and FK_LinhaMatricula, both nullable.
                    Case "M_MatriculaFaltaAulasApoio"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_MatriculaFaltaAulasApoio INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, FK_TipoFalta INT NULL, FK_Disciplina INT NULL, " & _
                            "FK_TempoLectivo INT NULL, DataFalta DATETIME NULL, FK_ProfessorAulasApoio INT NULL, FK_LinhaMatricula INT NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "D_RegistoExames1Ciclo"
                        ' Aprovado is nullable BIT, so a student with no result yet has NULL, not
                        ' 0.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_RegistoExames1Ciclo INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, AnoLectivo INT NULL, FK_NivelEnsino INT NULL, FK_Aluno INT NULL," & _
                            " Aprovado BIT NULL, DataExame DATETIME NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' FK_NotaExame is an INT key column, not a mark value. AlunoExterno is a
                    ' nullable BIT with three states, and FK_Curriculo and FK_Disciplina are
                    ' separate nullable keys.
                    Case "D_RegistoExames2_3Ciclo"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_RegistoExames2_3Ciclo INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, AnoLectivo INT NULL, FK_NivelEnsino INT NULL, FK_Curriculo INT NULL," & _
                            " FK_Disciplina INT NULL, AlunoExterno BIT NULL, FK_Aluno INT NULL, FK_NotaExame INT NULL, DataExame DATETIME NULL, CreatedOn DATETIME NULL," & _
                            " CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' The key column is PK_SumarioNaoIntegrado, while
                    ' P_SumariosNaoIntegradosBlocos refers to FK_SumariosNaoIntegrados. The
                    ' DoSumario columns sit beside the substitution columns, one of each for
                    ' professor, discipline and turno, and inserts must not swap the two sets.
                    Case "P_SumariosNaoIntegrados"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_SumarioNaoIntegrado INT IDENTITY PRIMARY KEY, FK_ProfessorDoSumario INT NULL, DataSumario DATETIME NULL, FK_TempoLectivo INT NULL, FK_Turma INT NULL, " & _
                            "FK_DisciplinaDoSumario INT NULL, NumeroSumario INT NULL, DescricaoSumario TEXT NULL, DataGravacao DATETIME NULL, FK_OfertaTurnoDoSumario INT NULL, " & _
                            "FK_ProfessorAQuemVaiSubstituir INT NULL, FK_DisciplinaSubstituida INT NULL, FK_OfertaTurnoDiscSubstituida INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' The count columns match P_ProfessorSintesesPreEscolar: three FLOAT lesson
                    ' counts and two INT absence counts. There is no FK_Professor, FK_Disciplina
                    ' or Sintese column.
                    Case "P_ProfessorSintesesExtra"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_ProfessorSinteseExtra INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, FK_Turma INT NULL, Periodo INT NULL, AulasPrevistas FLOAT NULL, AulasDadas FLOAT NULL, " & _
                            "AulasAssistidas FLOAT NULL, FaltasJustificadas INT NULL, FaltasInjustificadas INT NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' AnoLectivoNovo is a plain INT. FK_Turma, FK_Matricula and FK_Aluno are all
                    ' stored in the row, and nothing keeps them consistent with one another.
                    Case "M_MatriculaAlunosRepetentes"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_MatriculaAlunosRepetentes INT IDENTITY PRIMARY KEY, FK_EscoladoPrograma INT NULL, FK_Turma INT NULL, FK_Matricula INT NULL, FK_Aluno INT NULL, AnoLectivoNovo INT NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Data is DATETIME and keeps time-of-day. BloqueiaDia is a nullable BIT, so a
                    ' row where it was never set matches neither BloqueiaDia = 1 nor BloqueiaDia =
                    ' 0.
                    Case "P_ProfessorAgenda"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_ProfessorAgenda INT IDENTITY PRIMARY KEY, FK_Turma INT NULL, FK_Professor INT NULL, FK_Disciplina INT NULL, Descricao VARCHAR(255) NULL, " & _
                            "FK_AnoLectivoTempoLectivo INT NULL, Data DATETIME NULL, BloqueiaDia BIT NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' There are only Motivo and the audit columns. Without FK_Escola, the seeded
                    ' reason is not tied to any school key.
                    Case "D_MotivoNaoSujeitoAvaliacao"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_MotivoNaoSujeitoAvaliacao INT IDENTITY PRIMARY KEY, " & _
                            "Motivo VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                        ' One row. On a fresh table its key is 1. CreatedOn and ModifiedOn both
                        ' come from the server clock in the same statement.
                        seq = "INSERT INTO " & nomeTabela & " (Motivo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('Prog. Cidadania', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA')"
                        ' This is a single INSERT in its own call after the CREATE, so on a fresh
                        ' table 'Prog. Cidadania' is the only row.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "M_AlunoEmApoio"
                        ' The seven business columns are NOT NULL with no default. An insert must
                        ' give FK_Aluno, FK_Professor, FK_Disciplina, FK_Matricula,
                        ' FK_LinhaMatricula, Grupo and Frequenta, or it is rejected. Only the
                        ' audit columns are optional.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                             "(PK_AlunoEmApoio INT IDENTITY PRIMARY KEY, FK_Aluno INT NOT NULL, FK_Professor INT NOT NULL, FK_Disciplina INT NOT NULL, FK_Matricula INT NOT NULL, FK_LinhaMatricula INT NOT NULL, " & _
                             "Grupo INT NOT NULL, Frequenta BIT NOT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ' The NOT NULL business columns take effect only on databases where this
                        ' CREATE runs. A table that already existed keeps whatever nullability it
                        ' was created with.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "P_SumarioApoio"
                        ' Every business column is NOT NULL, including DescricaoSumario. An empty
                        ' summary has to be stored as '' rather than NULL. Grupo is INT here but
                        ' VARCHAR(20) in A_SumarioApoioIndividual.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                           "(PK_SumarioApoio INT IDENTITY PRIMARY KEY, FK_ProfessorAulasApoio INT NOT NULL, DataSumario DATETIME NOT NULL, FK_TempoLectivo INT NOT NULL, NumeroSumario INT NOT NULL, " & _
                           "DescricaoSumario TEXT NOT NULL, DataGravacao DATETIME NOT NULL, Grupo INT NOT NULL, FK_Professor INT NOT NULL, FK_Disciplina INT NOT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ' Grupo is NOT NULL INT here. A value taken from
                        ' A_SumarioApoioIndividual's VARCHAR(20) Grupo, which may be NULL, must be
                        ' converted and defaulted before it can be stored.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "M_SumarioFaltaApoio"
                        ' Every business column is NOT NULL with no default, so a row cannot be
                        ' saved until FK_SumarioApoio and the date are both known.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " & _
                            "(PK_SumarioFaltaApoio INT IDENTITY PRIMARY KEY, FK_Aluno INT NOT NULL, FK_TipoFalta INT NOT NULL, FK_Disciplina INT NOT NULL, " & _
                            "FK_TempoLectivo INT NOT NULL, DataFalta DATETIME NOT NULL, FK_SumarioApoio INT NOT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ' The date column is NOT NULL DATETIME, so every row needs a real date,
                        ' and the time part is kept as given.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "P_GrupoAulasConjuntas"
                        ' FK_OfertaProfessor and Grupo are required and have no defaults.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_GrupoAulasConjuntas INT IDENTITY PRIMARY KEY, FK_OfertaProfessor INT NOT NULL, Grupo INT NOT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ' The key is PK_GrupoAulasConjuntas, and each row ties one
                        ' FK_OfertaProfessor to one Grupo number. Repeats are allowed.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Hora is VARCHAR(10), kept apart from Data, which is DATETIME and can carry a
                    ' time of its own. ActaBloqueada is a nullable BIT, and Acta is TEXT.
                    Case "M_ActasDireccaoCurso"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_ActaDireccaoCurso INT IDENTITY PRIMARY KEY, FK_Curso INT NULL, Data DATETIME NULL, Hora VARCHAR(10) NULL, " + _
                            "FK_Presidente INT NULL, FK_Secretario INT NULL, Acta Text NULL, ActaBloqueada BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, " + _
                            "ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Each agenda item is one VARCHAR(255) row keyed by FK_ActaDireccaoCurso.
                    ' There is no ordering column, so any order has to come from the identity key.
                    Case "M_ActasDireccaoCursoOrdemTrabalhos"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_ActaDireccaoCursoOrdemTrabalhos INT IDENTITY PRIMARY KEY, FK_ActaDireccaoCurso INT NULL, OrdemTrabalhos VARCHAR(255) NULL, " + _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Disciplina and Professor are free text of up to 255 characters here, not
                    ' keys, so they do not change when the matching discipline or professor rows
                    ' do.
                    Case "M_ActasDireccaoCursoOutrosElementos"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_ActaDireccaoCursoOutrosElementos INT IDENTITY PRIMARY KEY, FK_ActaDireccaoCurso INT NULL, Disciplina VARCHAR(255) NULL, Professor VARCHAR(255) NULL, " + _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' This has the same shape as M_ActasDireccaoCurso but is keyed by FK_Turma and
                    ' has no ActaBloqueada column.
                    Case "M_EquipaPedagogicaActas"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_EquipaPedagogicaActas INT IDENTITY PRIMARY KEY, FK_Turma INT NULL, Data DATETIME NULL, Hora VARCHAR(10) NULL, FK_Presidente INT NULL, " + _
                            "FK_Secretario INT NULL, Acta Text NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' This mirrors M_ActasDireccaoCursoOrdemTrabalhos, with
                    ' FK_EquipaPedagogicaActas as the parent column. Again, only the identity key
                    ' gives an order.
                    Case "M_EquipaPedagogicaActasOrdemTrabalhos"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_EquipaPedagogicaActasOrdemTrabalhos INT IDENTITY PRIMARY KEY, FK_EquipaPedagogicaActas INT NULL, OrdemTrabalhos VARCHAR(255) NULL, " + _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' This mirrors M_ActasDireccaoCursoOutrosElementos. Disciplina and Professor
                    ' are again stored as text, not keys.
                    Case "M_EquipaPedagogicaActasOutrosElementos"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_EquipaPedagogicaActasOutrosElementos INT IDENTITY PRIMARY KEY, FK_EquipaPedagogicaActas INT NULL, Disciplina VARCHAR(255) NULL, Professor VARCHAR(255) NULL, " + _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "M_AdicaoCurriculoAluno"
                        ' This repeats the 12 per-period columns of M_LinhaMatriculaNotas: four
                        ' per period for periods 1 to 3.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_AdicaoCurriculoAluno INT IDENTITY PRIMARY KEY, FK_Disciplina INT NULL, FK_Aluno INT NULL, FK_Turma INT NULL, FK_Matricula INT NULL, Ordem INT NULL, " + _
                            "FK_TipoAvaliacao INT NULL, FK_SituacaoMatricula INT NULL, DataSituacao DATETIME NULL, FK_AvaliacaoQuantitativaQualitativa1Periodo INT NULL, " + _
                            "FK_Alinea1Periodo INT NULL, FaltasJustificadas1Periodo INT NULL, FaltasInjustificadas1Periodo INT NULL, FK_AvaliacaoQuantitativaQualitativa2Periodo INT NULL, " + _
                            "FK_Alinea2Periodo INT NULL, FaltasJustificadas2Periodo INT NULL, FaltasInjustificadas2Periodo INT NULL, FK_AvaliacaoQuantitativaQualitativa3Periodo INT NULL, " + _
                            "FK_Alinea3Periodo INT NULL, FaltasJustificadas3Periodo INT NULL, FaltasInjustificadas3Periodo INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "D_ExportacaoMISI"
                        ' The school year is stored twice, as INT in AnoLectivoInteiro and as text
                        ' in AnoLetivoTexto. Nothing in the schema keeps the two in agreement.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_ExportacaoMISI INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, AnoLectivoInteiro INT NULL, AnoLetivoTexto VARCHAR (50) NULL, Momento INT NULL, NomeResponsavel VARCHAR(255) NULL, EmailResponsavel VARCHAR(255) NULL, " + _
                            "TelefoneResponsavel VARCHAR(50) NULL, FaxResponsavel VARCHAR(50) NULL, EnvioComSucesso BIT NULL, CaminhoGravouFicheiro VARCHAR(255) NULL, " + _
                            "RelatorioEnvio VARCHAR(255) NULL, DataEnvio DATETIME NULL, VersaoSoftware VARCHAR(50) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, " + _
                             "ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' CodigoEscola and NomeEscola are free text, so the other school is recorded
                    ' by value, and FK_TipologiaEscolaMISI is the only key column apart from
                    ' FK_Matricula.
                    Case "M_MatriculaTransferida"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_MatriculaTransferida INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, FK_TipologiaEscolaMISI INT NULL, CodigoEscola VARCHAR(255) NULL, " + _
                            "NomeEscola VARCHAR(255) NULL, " + _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Each row is for one FK_Professor, FK_Turma, FK_Disciplina and FK_OfertaTurno
                    ' combination. Repeats of that combination are allowed, so totals must sum
                    ' every matching row.
                    Case "P_ProfessorCargaHoraria"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_ProfessorCargaHoraria INT IDENTITY PRIMARY KEY, FK_Professor INT NULL, FK_Turma INT NULL, FK_Disciplina INT NULL, FK_OfertaTurno INT NULL, CargaHoraria FLOAT NULL, " + _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "D_DisciplinaTurmaMISI"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_DisciplinaTurmaMISI INT IDENTITY PRIMARY KEY, FK_Turma INT NULL, FK_Disciplina INT NULL, " + _
                            "CodigoMISI INT NULL, PodeMexerCodMISI BIT NULL, ParametroDisciplinaMISI VARCHAR(255) NULL, " + _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ' The new table is created before anything is removed from C_Disciplina.
                        ' Each drop below first checks that its column still exists. So a database
                        ' where some of the three columns are already gone goes through without
                        ' error, and each drop happens at most once.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                        ' Retirar o campo "Codigo MISI" da tabela C_Disciplina
                        ' Retirar o campo "PodeMexerCodigoMISI" da tabela C_Disciplina
                        ' Retirar o campo "ParametroDisciplinaMISI" da tabela C_Disciplina !!
                        If VerificaExisteCampoTabela("C_Disciplina", "Cod_MISI") Then
                            ' SQL Server refuses to drop a column while a constraint, such as a
                            ' default, is bound to it. That is why the constraint removal comes
                            ' before each DROP COLUMN. The second argument is only the first
                            ' characters of the column name, e.g. "Cod_M" for Cod_MISI.
                            RemoveConstrainDoCampo("C_Disciplina", "Cod_M")
                            ' The DROP names C_Disciplina without a schema, so it resolves through
                            ' the connection's default schema, whereas each CREATE in this method
                            ' names [dbo] explicitly.
                            seq = "ALTER TABLE C_Disciplina DROP COLUMN Cod_MISI"
                            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)
                        End If
                        ' This check runs whether or not Cod_MISI was present. The three column
                        ' checks do not depend on one another.
                        If VerificaExisteCampoTabela("C_Disciplina", "PodeMexerCodMISI") Then
                            RemoveConstrainDoCampo("C_Disciplina", "PodeM")
                            seq = "ALTER TABLE C_Disciplina DROP COLUMN PodeMexerCodMISI"
                            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)
                        End If
                        ' This is the last of the three drops. It runs before
                        ' CriaRegistosTabelaDisciplinaTurmaMISI below is reached.
                        If VerificaExisteCampoTabela("C_Disciplina", "ParametroDisciplinaMISI") Then
                            RemoveConstrainDoCampo("C_Disciplina", "Param")
                            seq = "ALTER TABLE C_Disciplina DROP COLUMN ParametroDisciplinaMISI"
                            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)
                        End If

                        ' This runs after the drops, so C_Disciplina no longer has Cod_MISI,
                        ' PodeMexerCodMISI or ParametroDisciplinaMISI when it is called. Like the
                        ' drops, it runs only on the pass that creates D_DisciplinaTurmaMISI.
                        CriaRegistosTabelaDisciplinaTurmaMISI()

                    ' NIF and CAE are INT, so leading zeros are not kept and any value above
                    ' 2147483647 is rejected. Telefone is text up to 50 characters, and
                    ' Observacoes is TEXT.
                    Case "D_Empresas"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_Empresa INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, DesignacaoSocial VARCHAR(255) NULL, NIF INT NULL, Morada VARCHAR(255) NULL, FK_CodigoPostal INT NULL, Telefone VARCHAR(50) NULL, EMail VARCHAR(255) NULL, NaturezaJuridica VARCHAR(255) NULL, ActividadePrincipal VARCHAR(255) NULL, CAE INT NULL, " + _
                        "Observacoes TEXT NULL, RepresentanteEmpresa VARCHAR(255) NULL, CargoRepresentante VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Each row holds one clause, with Clausula and TituloClausula as text and
                    ' Contrato as TEXT. It carries both FK_Empresa and FK_Protocolo, and nothing
                    ' keeps them consistent with each other.
                    Case "D_ProtocoloEmpresa"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                             "(PK_ProtocoloEmpresa INT IDENTITY PRIMARY KEY, FK_Empresa INT NULL, AnoLectivo INT NULL, Clausula VARCHAR(255) NULL, TituloClausula VARCHAR(255) NULL, Contrato TEXT NULL, FK_Protocolo INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' There is only FK_Empresa and a Protocolo name of up to 255 characters, and
                    ' the key column is PK_Protocolo, singular.
                    Case "D_Protocolos"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_Protocolo INT IDENTITY PRIMARY KEY, FK_Empresa INT NULL, Protocolo VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' The regulation is stored clause by clause, with Clausula and Titulo as text
                    ' and Descricao as TEXT, per FK_Escola. D_RegulamentoPAF further down has
                    ' identical columns apart from its key.
                    Case "D_RegulamentoCEFECT"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_RegulamentoCEFECT INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Clausula VARCHAR(255) NULL, Titulo VARCHAR(255) NULL, Descricao TEXT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' This has the same clause layout as D_ProtocoloEmpresa, keyed by
                    ' FK_MatriculaAlunoCEFECT instead of the company and protocol columns.
                    Case "M_ContratoAlunoEmpresa"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                           "(PK_ContratoAlunoEmpresa INT IDENTITY PRIMARY KEY, FK_MatriculaAlunoCEFECT INT NULL, Clausula VARCHAR(255) NULL, TituloClausula VARCHAR(255) NULL, Contrato TEXT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Data and Horas form one attendance entry. Several entries for the same day
                    ' and the same FK_MatriculaAlunoCEFECT are allowed, so daily totals must be
                    ' summed.
                    Case "M_MatriculaAlunoAssiduidadeCEFECT"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_MatriculaAlunoAssiduidadeCEFECT INT IDENTITY PRIMARY KEY, FK_MatriculaAlunoCEFECT INT NULL, Data DATETIME NULL, Horas FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' There are five INT reference columns, FK_Turma, FK_Aluno, FK_Empresa,
                    ' FK_Monitor and FK_ProfessorOrientador, all nullable, so a row can be saved
                    ' before every party is known.
                    Case "M_MatriculaAlunoCEFECT"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_MatriculaAlunoCEFECT INT IDENTITY PRIMARY KEY, FK_Turma INT NULL, FK_Aluno INT NULL, FK_Empresa INT NULL, FK_Monitor INT NULL, FK_ProfessorOrientador INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' TipoSumario is text up to 50 characters, so the set of allowed kinds is not
                    ' checked by the schema. Sumario is TEXT.
                    Case "M_SumarioOrientadorAluno"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                           "(PK_SumarioOrientadorAluno INT IDENTITY PRIMARY KEY, FK_MatriculaAlunoCEFECT INT NULL, DataSumario DATETIME NULL, Sumario TEXT NULL, TipoSumario VARCHAR(50) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Nome and NomeReduzido allow 255 characters and Telefone 50. Each monitor row
                    ' belongs to one FK_Empresa value.
                    Case "D_MonitorEmpresa"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_MonitorEmpresa INT IDENTITY PRIMARY KEY, FK_Empresa INT NULL, Nome VARCHAR(255) NULL, NomeReduzido VARCHAR(255) NULL, Cargo VARCHAR(255) NULL, Telefone VARCHAR(50) NULL, EMail VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' The columns are identical to D_RegulamentoCEFECT apart from the key name
                    ' PK_RegulamentoPAF.
                    Case "D_RegulamentoPAF"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_RegulamentoPAF INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Clausula VARCHAR(255) NULL, Titulo VARCHAR(255) NULL, Descricao TEXT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "M_Habilitacao"
                        ' The averages and marks are FLOAT, which holds binary approximations. A
                        ' value such as 0.1 is not stored exactly, so equality tests on these
                        ' columns can miss.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_Habilitacao INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, PAF FLOAT NULL, ECT FLOAT NULL, MCD FLOAT NULL, MediaCurso FLOAT NULL, DataCartaCurso DATETIME NULL, " + _
                        "MediaAcessoES FLOAT NULL, TermoLivro INT NULL, TermoFolha INT NULL, AnoLectivoConclusao VARCHAR(50) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Projecto is text up to 255 characters, and DataNota is a nullable DATETIME,
                    ' so a row exists before any mark date is known.
                    Case "M_MatriculaAlunoPAF"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_MatriculaAlunoPAF INT IDENTITY PRIMARY KEY, FK_Turma INT NULL, FK_Aluno INT NULL, FK_ProfessorOrientador INT NULL, Projecto VARCHAR(255) NULL, DataNota DATETIME NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' One row per jury member name, with a FLOAT Nota. Several rows share an
                    ' FK_MatriculaAlunoPAF, so a combined mark has to be computed from them.
                    Case "M_MatriculaAlunoPAFJuri"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_MatriculaAlunoPAFJuri INT IDENTITY PRIMARY KEY, FK_MatriculaAlunoPAF INT NULL, NomeJuri VARCHAR(255) NULL, Nota FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Acta is TEXT, stored per FK_MatriculaAlunoPAF. Nothing limits a student to
                    ' one minute row.
                    Case "M_MatriculaAlunoPAFJuriActa"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_MatriculaAlunoPAFJuriActa INT IDENTITY PRIMARY KEY, FK_MatriculaAlunoPAF INT NULL, Acta TEXT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Each row pairs two turma keys, FK_Turma1Ano and FK_Turma2Ano. Either may be
                    ' NULL, and the same turma may appear in several rows.
                    Case "M_TurmaOfertaCEF"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_TurmaOfertaCEF INT IDENTITY PRIMARY KEY, FK_Turma1Ano INT NULL, FK_Turma2Ano INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "D_LicencaWeb"
                        ' Licenca is TEXT, so like Observacoes it cannot be used with = or ORDER
                        ' BY without a cast.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_LicencaWeb INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Licenca TEXT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Modalidade and Avaliacao are VARCHAR(255) text, not keys. The two recovery
                    ' counts are nullable INT.
                    Case "M_EstatutoAlunoMedidasCorrectivas"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_EstatutoAlunoMedidasCorrectivas INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, FK_MatrizCurricular INT NULL, Data DATETIME NULL, Modalidade VARCHAR(255) NULL, Avaliacao VARCHAR(255) NULL, FaltasJustificadasRecupera INT NULL, FaltasInJustificadasRecupera INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "M_EstatutoAlunoProvasRecuperacao"
                        ' This table has the same columns as M_EstatutoAlunoMedidasCorrectivas.
                        ' Code reading one can read the other with the same mapping.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_EstatutoAlunoProvasRecuperacao INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, FK_MatrizCurricular INT NULL, Data DATETIME NULL, Modalidade VARCHAR(255) NULL, Avaliacao VARCHAR(255) NULL, FaltasJustificadasRecupera INT NULL, FaltasInJustificadasRecupera INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Each row links one FK_ProfessorSumario to one FK_Professor, so several
                    ' professors on one summary means several rows.
                    Case "P_ProfessorPresenteSumario"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_ProfessorPresenteSumario INT IDENTITY PRIMARY KEY, FK_ProfessorSumario INT NULL, FK_Professor INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Rows are keyed by FK_Matricula and Periodo. AulasPrevistas and AulasDadas
                    ' are FLOAT, so a value such as 0.5 can be stored exactly.
                    Case "P_PrevistasDadasPrePriCiclo"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_PrevistasDadasPrePriCiclo INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, Periodo INT NULL, AulasPrevistas FLOAT NULL, AulasDadas FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' This matches P_PrevistasDadasPrePriCiclo except that FK_LinhaMatricula
                    ' replaces FK_Matricula, so counts are stored per M_LinhaMatricula key.
                    Case "P_PrevistasDadasSegTerCiclo"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_PrevistasDadasSegTerCiclo INT IDENTITY PRIMARY KEY, FK_LinhaMatricula INT NULL, Periodo INT NULL, AulasPrevistas FLOAT NULL, AulasDadas FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "D_ExportacaoMISIDadosPreEscolar"
                        ' There are eight count columns, ages 3 to 6 by sex M and F. No constraint
                        ' ties their sum to TotalTurmas or to anything else.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_ExportacaoMISIDadosPreEscolar INT IDENTITY PRIMARY KEY, AnoLectivo INT NULL, Momento INT NULL, FK_Escola INT NULL, FK_EscolaAgrupamento INT NULL, " + _
                        "TotalTurmas INT NULL, Idade3SexoM INT NULL, Idade4SexoM INT NULL, Idade5SexoM INT NULL, Idade6SexoM INT NULL, Idade3SexoF INT NULL, Idade4SexoF INT NULL, " + _
                        "Idade5SexoF INT NULL, Idade6SexoF INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "P_DatasBloqueamentoPropostasAvaliacao"
                        ' Each period gets one nullable DATETIME. A NULL date leaves that period
                        ' without a date in this table.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_DatasBloqueamentoPropostasAvaliacao INT IDENTITY PRIMARY KEY, FK_Turma INT NULL, Data1Periodo DATETIME NULL, Data2Periodo DATETIME NULL, Data3Periodo DATETIME NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "P_SumarioApagado"
                        ' These columns state neither NULL nor NOT NULL. Their nullability
                        ' therefore follows the ANSI_NULL_DFLT settings of the connection and
                        ' database at creation time: with ANSI_NULL_DFLT_ON they are nullable,
                        ' otherwise NOT NULL.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_SumarioApagado INT IDENTITY PRIMARY KEY, FK_ProfessorSumario INT, FK_Professor INT, DataSumario DATETIME, FK_TempoLectivo INT, FK_Turma INT, FK_Disciplina INT, NumeroSumario INT, DescricaoSumario TEXT, DataGravacao DATETIME, " + _
                        "FK_OfertaTurno INT, MateriaDaDisciplina BIT, FK_ProfessorQueFoiSubstituido INT, FK_DisciplinaQueFoiSubstituida INT, FK_OfertaTurnoDiscSubstituida INT, SumarioAulasConjuntas VARCHAR(50), CreatedOn DATETIME, CreatedBy VARCHAR(50), ModifiedOn DATETIME, ModifiedBy VARCHAR(50))"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "D_Log"
                        ' Nullability is left to the connection defaults here too. There are no
                        ' ModifiedOn or ModifiedBy columns. 8000 is the largest length VARCHAR(n)
                        ' accepts, so Descricao holds at most 8000 characters.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_Log INT IDENTITY PRIMARY KEY, IP VARCHAR(50), Tipo VARCHAR(250), Descricao VARCHAR(8000), CreatedOn DATETIME, CreatedBy VARCHAR(50))"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "M_LinhaMatriculaNotasIntercalares"
                        ' Some of these lines end in "+" without "_". VB continues a statement
                        ' implicitly after a binary operator. "+" joins text here only because
                        ' every operand is a String. With a numeric operand "+" would attempt
                        ' addition, which "&" never does.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_LinhaMatriculaNotasIntercalares INT IDENTITY PRIMARY KEY, FK_LinhaMatricula INT NULL, " + _
                        "FK_AvaliacaoQualitativa1Periodo INT NULL, FK_Alinea1Periodo INT NULL, Sintese1Periodo TEXT NULL, FK_PropostaAvaliacao1Periodo INT NULL, " +
                        "FK_AvaliacaoQualitativa2Periodo INT NULL, FK_Alinea2Periodo INT NULL, Sintese2Periodo TEXT NULL, FK_PropostaAvaliacao2Periodo INT NULL, " + _
                        "FK_AvaliacaoQualitativa3Periodo INT NULL, FK_Alinea3Periodo INT NULL, Sintese3Periodo TEXT NULL, FK_PropostaAvaliacao3Periodo INT NULL, " + _
                        "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "P_PrevistasDadasPrePriCicloIntercalares"
                        ' The columns are the same as P_PrevistasDadasPrePriCiclo, keyed by
                        ' FK_Matricula rather than FK_LinhaMatricula.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_PrevistasDadasPrePriCicloIntercalares INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, Periodo INT NULL, AulasPrevistas FLOAT NULL, AulasDadas FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "P_PrevistasDadasSegTerCicloIntercalares"
                        ' The columns are the same as P_PrevistasDadasSegTerCiclo. AulasPrevistas
                        ' and AulasDadas are FLOAT.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_PrevistasDadasSegTerCicloIntercalares INT IDENTITY PRIMARY KEY, FK_LinhaMatricula INT NULL, Periodo INT NULL, AulasPrevistas FLOAT NULL, AulasDadas FLOAT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "M_EquipaPedagogicaSintesesIntercalares"
                        ' This keeps ApreciacaoGlobal and MedidasApoio as TEXT, as
                        ' M_EquipaPedagogicaSinteses does.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_EquipaPedagogicaSintesesIntercalares INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, Periodo INT NULL, ApreciacaoGlobal TEXT NULL, MedidasApoio TEXT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "P_DatasBloqueamentoPropostasAvaliacaoIntercalar"
                        ' The columns are the same as P_DatasBloqueamentoPropostasAvaliacao, one
                        ' nullable date per period.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                        "(PK_DatasBloqueamentoPropostasAvaliacaoIntercalar INT IDENTITY PRIMARY KEY, FK_Turma INT NULL, Data1Periodo DATETIME NULL, Data2Periodo DATETIME NULL, Data3Periodo DATETIME NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Unlike P_ProfessorSintesesDominiosAvaliacao, there is no
                    ' FK_ProfessorSintesePreEscolar column.
                    Case "P_ProfessorSintesesDominiosAvaliacaoIntercalar"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                             "(PK_ProfessorSinteseDominioAvaliacaoIntercalar INT IDENTITY PRIMARY KEY, FK_AreaParametroCurriculoDisciplina INT NULL, " + _
                             "FK_Avaliacao INT NULL, FK_LinhaMatriculaNotasIntercalares INT NULL, Periodo INT NULL, " + _
                             "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ' The intercalar domain rows point at M_LinhaMatriculaNotasIntercalares
                        ' and carry Periodo, so one intercalar line can hold rows for each period.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Unlike P_ProfessorSintesesAvaliacao, there is neither
                    ' FK_ProfessorSintesePreEscolar nor FK_Alinea. Rows hang off
                    ' FK_LinhaMatriculaNotasIntercalares with a Periodo value.
                    Case "P_ProfessorSintesesAvaliacaoIntercalar"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                             "(PK_ProfessorSinteseAvaliacaoIntercalar INT IDENTITY PRIMARY KEY, FK_ParametroCurriculoDisciplina INT NULL, " + _
                             "FK_Avaliacao INT NULL, FK_LinhaMatriculaNotasIntercalares INT NULL, Periodo INT NULL, " + _
                             "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "P_CalendarioReunioes"
                        ' HoraInicio and HoraTermo hold at most five characters, enough for
                        ' "09:30". Because they are text, ordering is by character: "9:30" sorts
                        ' after "10:00" unless the hour is zero-padded.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                             "(PK_CalendarioReunioes INT IDENTITY PRIMARY KEY, Data DATETIME NULL, HoraInicio VARCHAR(5) NULL, HoraTermo VARCHAR(5) NULL, " + _
                             "FK_Sala INT NULL, FK_Turma INT NULL, FK_ProfessorPresidente INT NULL, FK_ProfessorSecretario INT NULL, Momento FLOAT NULL, " + _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Each category row carries FK_Disciplina and AnoLectivo values, so the same
                    ' Descricao can exist once per discipline and year, or more often, since
                    ' nothing is unique.
                    Case "A_CategoriasDificuldades"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                             "(PK_CategoriaDificuldade INT IDENTITY PRIMARY KEY, Descricao VARCHAR(255) NULL, FK_Disciplina INT NULL, " + _
                             "AnoLectivo INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' FK_CategoriaDificuldade has the same name as the key column of
                    ' A_CategoriasDificuldades, PK_CategoriaDificuldade.
                    Case "A_Dificuldades"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                              "(PK_Dificuldade INT IDENTITY PRIMARY KEY, Descricao VARCHAR(255) NULL, FK_CategoriaDificuldade INT NULL, " + _
                              "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Texto is VARCHAR(500). FK_RelatorioApoio is the reference column, while the
                    ' reports table created further down names its key PK_Relatorio.
                    Case "A_DificuldadesRelatorio"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_DificuldadeRelatorio INT IDENTITY PRIMARY KEY, FK_Dificuldade INT NULL, " + _
                                "FK_RelatorioApoio INT NULL, Texto VARCHAR(500) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' The year column here is spelled AnoLetivo, while most tables use AnoLectivo,
                    ' and queries must use this spelling. Editavel is a nullable BIT.
                    Case "A_EpocasLectivas"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_EpocaLectiva INT IDENTITY PRIMARY KEY, DataEpoca DATETIME NULL, " + _
                            "Designacao VARCHAR(255) NULL, AnoLetivo INT NULL, Editavel BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "A_FichaApoio"
                        ' Each of the three Justifcacao columns allows up to 8000 characters, the
                        ' largest VARCHAR(n) length.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_FichaApoio INT IDENTITY PRIMARY KEY, FK_Aluno INT NULL, FK_Disciplina INT NULL, FK_ProfessorApoio INT NULL," + _
                            " Grupo VARCHAR(150) NULL, AnoLectivo INT NULL, EstadoFicha VARCHAR(100) NULL, PropostoEm DATETIME NULL, AvaliadoEm DATETIME NULL," + _
                            " AceiteEm DATETIME NULL, JustifcacaoProfessor VARCHAR(8000) NULL, JustifcacaoDirectorTurma VARCHAR(8000) NULL, " + _
                            "JustifcacaoExecutivo VARCHAR(8000) NULL, TerminadoEm DATETIME NULL, AprovadoExecutivo BIT NULL, " + _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Estado is free text up to 100 characters, and Estrategia allows 8000. Each
                    ' line carries FK_Dificuldade and FK_FichaApoio values.
                    Case "A_LinhasApoio"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                             "(PK_LinhasApoio INT IDENTITY PRIMARY KEY, FK_Dificuldade INT NULL, Estado VARCHAR(100) NULL, Estrategia VARCHAR(8000) NULL, " + _
                             "PropostoEm DATETIME NULL, EncerradoEm DATETIME NULL, FK_FichaApoio INT NULL, " + _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' The key column is PK_Relatorio, not a name derived from the table. Texto
                    ' allows 8000 characters, and each report carries FK_FichaApoio and
                    ' FK_EpocaLectiva values.
                    Case "A_RelatoriosApoios"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                          "(PK_Relatorio INT IDENTITY PRIMARY KEY, Texto VARCHAR(8000) NULL, DataRelatorio DATETIME NULL, FK_FichaApoio INT NULL, FK_EpocaLectiva INT NULL," + _
                          " CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "C_CorrespondenciaTipoDisciplinasSecundario"
                        ' Unlike most tables here, this key constraint is named explicitly and the
                        ' text columns carry a fixed collation. A named constraint has the same
                        ' name in every database, so later scripts can refer to it. The unnamed
                        ' PRIMARY KEY clauses elsewhere get a server-generated name that differs
                        ' from database to database. COLLATE pins these columns to
                        ' SQL_Latin1_General_CP1_CI_AS whatever the database default is. Comparing
                        ' them with columns of another collation can raise a collation conflict.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] ([Pk_CorrespondenciaTipoDisciplina] [int] IDENTITY(1,1) NOT NULL, " + _
                            "[Fk_MatrizCurricular] [int] NOT NULL, " + _
                            "[Fk_TipoDisciplina] [int] NOT NULL, " + _
                            "[CreatedOn] [datetime] NULL, " + _
                            "[CreatedBy] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " + _
                            "[ModifiedOn] [datetime] NULL, " + _
                            "[ModifiedBy] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " + _
                            "CONSTRAINT [PK_C_CorrespondenciaTipoDisciplinasSecundario] PRIMARY KEY CLUSTERED (" + _
                            "[Pk_CorrespondenciaTipoDisciplina] Asc) " + _
                            "ON [PRIMARY]) ON [PRIMARY]"
                        ' The named key constraint is created with the table. If this CREATE
                        ' fails, neither the table nor the constraint exists, and the next call
                        ' tries both again.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)


                    Case "C_TipoDisciplinaSecundario"
                        ' This follows the same named-key and fixed-collation pattern as
                        ' C_CorrespondenciaTipoDisciplinasSecundario. IDENTITY(1,1) gives the same
                        ' seed 1 and step 1 as the bare IDENTITY used elsewhere.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] ([Pk_TipoDisciplina] [int] IDENTITY(1,1) NOT NULL, " + _
                            "[Designacao] [varchar](100) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " + _
                            "[CreatedOn] [datetime] NULL, " + _
                            "[CreatedBy] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " + _
                            "[ModifiedOn] [datetime] NULL, " + _
                            "[ModifiedBy] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " + _
                            "CONSTRAINT [PK_C_TipoDisciplinaSecundario] PRIMARY KEY CLUSTERED (" + _
                            "[Pk_TipoDisciplina] Asc) " + _
                            "ON [PRIMARY]) ON [PRIMARY]"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                        ' The fifteen designations are inserted in list order. On a fresh table,
                        ' keys 1–7 go to the entries without a leading underscore and keys 8–15 to
                        ' those with one. Reordering the list, or inserting into its middle,
                        ' changes which key each designation receives.
                        Dim lista = (New List(Of String)(New String() {"Geral Obrigatoria", _
                                     "Geral Língua Estrangeira", _
                                     "Especifica Obrigatoria", _
                                     "Especifica B", _
                                     "Especifica C", _
                                     "Especifica D", _
                                     "Orientacao Religiosa", _
                                     "_Geral", _
                                     "_Geral Língua Estrangeira", _
                                     "_Cientifica", _
                                     "_TecnologicaA", _
                                     "_TecnologicaB", _
                                     "_TecnologicaC", _
                                     "_TecnologicaD", _
                                     "_Orientacao Religiosa"}))


                        ' This reset is required. seq still holds the CREATE TABLE text, which has
                        ' already run. Appending the inserts to it would send the CREATE again in
                        ' the same batch, and that fails because the table now exists.
                        seq = ""
                        For Each d In lista
                            ' The table name is concatenated into the format pattern itself, so
                            ' {0} is the only placeholder. Each list entry lands between single
                            ' quotes exactly as written, so an entry must not contain a single
                            ' quote. The statements are appended with no separator, which SQL
                            ' Server accepts within one batch.
                            seq += String.Format("INSERT INTO " & nomeTabela & " (Designacao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('{0}', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA')", d)
                        Next
                        ' All fifteen INSERTs go to the server in this single call. Designacao is
                        ' VARCHAR(100), and the longest entry, '_Geral Língua Estrangeira', has 25
                        ' characters.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "C_MatrizExame"
                        ' Fk_MatrizCurricular and TemExame are required. CreatedBy and ModifiedBy
                        ' are NVARCHAR here, where most tables use VARCHAR. The four audit columns
                        ' state no nullability and so follow the connection defaults.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (Pk_MatrizExame int IDENTITY PRIMARY KEY, " + _
                            "Fk_MatrizCurricular int NOT NULL, " + _
                            "TemExame bit NOT NULL, " + _
                            "CreatedOn DATETIME, CreatedBy nvarchar(50), " + _
                            "ModifiedOn DATETIME, ModifiedBy nvarchar(50))"
                        ' Pk_MatrizExame, with its lowercase k, is the key column. TemExame is a
                        ' required BIT, so each row states 0 or 1 explicitly.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "C_OpcaoDisciplinasPorCurso"
                        ' All nine business columns are NOT NULL with no defaults. Every row must
                        ' give a minimum and a maximum for each of the 10Ano, 11Ano and 12Ano
                        ' pairs, so zero has to stand in where NULL cannot.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "](Pk_OpcaoDisciplinasPorCurso int IDENTITY PRIMARY KEY, " + _
                            "Fk_Curso int NOT NULL, " + _
                            "Fk_TipoDisciplina int NOT NULL, " + _
                            "Fk_TipoDisciplinaConjunto int NOT NULL, " + _
                            "Minimo10Ano int NOT NULL, " + _
                            "Maximo10Ano int NOT NULL, " + _
                            "Minimo11Ano int NOT NULL, " + _
                            "Maximo11Ano int NOT NULL, " + _
                            "Minimo12Ano int NOT NULL, " + _
                            "Maximo12Ano int NOT NULL, " + _
                            "CreatedOn datetime NULL, " + _
                            "CreatedBy varchar(50) NULL, " + _
                            "ModifiedOn datetime NULL, " + _
                            "ModifiedBy varchar(50) NULL)"
                        ' No seed follows this CREATE, so the table starts empty, and every later
                        ' insert must supply all nine required values.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "E_FactoresNEE"
                        ' The vbTab pieces put tab characters inside the statement, and SQL Server
                        ' treats them as whitespace. This table has no audit columns.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "]([Pk_FactoresNee] [int] IDENTITY PRIMARY KEY NOT NULL," + _
                            vbTab + "[TipoFactor] [varchar](20) NULL," + _
                            "[Capitulo] [varchar](20) NULL," + _
                            vbTab + "[DescricaoCapitulo] [varchar](400) NULL," + _
                            vbTab + "[SubCapitulo] [varchar](400) NULL," + _
                            vbTab + "[Codigo] [varchar](20) NULL," + _
                            "[DescricaoFuncao] [varchar](400) NULL)"
                        ' E_FactoresNEE has no CreatedOn or ModifiedOn, so routines that stamp
                        ' audit columns cannot be used on it unchanged.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)
                        ' This runs only on the pass that creates E_FactoresNEE, right after the
                        ' CREATE, so the table exists but is still empty when it is called.
                        CriaFactoresNee()

                    Case "E_ProcessoNEE"
                        ' Only FkAluno, AnoLectivo and Fk_ProfessorProposta are NOT NULL, and none
                        ' has a default. Every insert must supply those three, and every other
                        ' column may be left out. This table has no audit columns.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "](" +
                            "[Pk_ProcessoEE] [int] IDENTITY PRIMARY KEY NOT NULL, " +
                            "[FkAluno] [int] NOT NULL, " +
                            "[DataInicio] [datetime] NULL," +
                            vbTab + "[DataFim] [datetime] NULL," +
                            vbTab + "[Estado] [int] NULL, " +
                            "[AnoLectivo] [int] NOT NULL, " +
                            "[ObseracoesFC] [varchar](8000) NULL, " +
                            "[ObseracoesFA] [varchar](8000) NULL, " +
                            "[ObseracoesAP] [varchar](8000) NULL, " +
                            "[TemNecessidadesVisao] [bit] NULL, " +
                            "[TemNecessidadesAudicao] [bit] NULL, " +
                            "[TemNecessidadesMotora] [bit] NULL, " +
                            "[TemNecessidadesCognitiva] [bit] NULL, " +
                            "[TemNecessidadesEmocionalPersonalidade] [bit] NULL, " +
                            "[TemNecessidadesSaude] [bit] NULL," +
                            vbTab + "[TemNecessidadesComunicacional] [bit] NULL," +
                            vbTab + "[NecessidadeConfirmada] [bit] NULL," +
                            vbTab + "[RazoesNecessidade] [varchar](8000) NULL, " +
                            "[DataNecessidadeConfirmada] [datetime] NULL, " +
                            "[MedidasAdoptar] [varchar](8000) NULL," +
                            vbTab + "[DataRelatorioMedidasAdoptar] [datetime] NULL," +
                            "[MedidasAdoptarElaboradoPor] [varchar](8000) NULL," +
                            vbTab + "[TemConcordanciaEE] [bit] NULL," +
                            vbTab + "[DataConcordanciaEE] [datetime] NULL, " +
                            "[DataHomologacao] [datetime] NULL, " +
                            "[CondenadorId] [int] NULL," +
                            "[Fk_ProfessorProposta] [int] NOT NULL)"
                        ' The key column is Pk_ProcessoEE, while the table name ends in NEE. Six
                        ' columns allow 8000 characters each.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)


                    Case "E_LinhasProcessoNEE"
                        ' The three approval and qualification pairs are all nullable, so NULL, 0
                        ' and false stay distinct in the stored values.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "](" +
                            "[Pk_LinhasProcessoNEE] [int] IDENTITY PRIMARY KEY NOT NULL, " +
                            "[Fk_ProcessoNEE] [int] NULL, " +
                            "[DataInico] [datetime] NULL," +
                            vbTab + "[DataTermo] [datetime] NULL, " +
                            "[Qualificacao] [int] NULL," +
                            vbTab + "[AprovadoDirectorTurma] [bit] NULL," +
                            vbTab + "[AprovadoDocente] [bit] NULL," +
                            vbTab + "[Fk_Factor] [int] NULL," +
                            vbTab + "[QualificacaoDirectorTurma] [int] NULL," +
                            vbTab + "[QualificacaoProfessor] [int] NULL)"
                        ' Fk_ProcessoNEE is nullable here, so a line can be stored before it is
                        ' attached to a process row. DataInico is spelled as shown.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "E_RelatoriosNEE"
                        ' Relatorio is VARCHAR(8000), the largest VARCHAR(n) length. This table
                        ' has no audit columns.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "](" +
                              "[Pk_RelatorioNEE] [int] IDENTITY PRIMARY KEY NOT NULL," +
                              "[Relatorio] [varchar](8000) NULL," +
                              "[Fk_ProcessoNEE] [int] NULL," +
                              "[AnoLectivo] [int] NULL," +
                              "[DataRelatorio] [datetime] NULL)"
                        ' Each report row carries Fk_ProcessoNEE and AnoLectivo, so a process can
                        ' have one report per year or more, since nothing is unique.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Codigo is text up to 255 characters for each FK_MatrizCurricular value.
                    Case "D_DisciplinasENEB"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "(PK_DisciplinasENEB INT IDENTITY PRIMARY KEY, Codigo VARCHAR(255) NULL, " +
                            "FK_MatrizCurricular INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "A_SumarioApoioIndividual"
                        ' Grupo is VARCHAR(20) here but INT in P_SumarioApoio. Comparing the two
                        ' makes SQL Server convert the text to INT, which fails on non-numeric
                        ' text.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "([PK_SumarioApoioIndividual] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY ," + _
                            vbTab + "[FK_ProfessorAulasApoioIndividual] [int] NOT NULL," + _
                            vbTab + "[DataSumario] [datetime] NOT NULL," + _
                            vbTab + "[FK_TempoLectivo] [int] NOT NULL," + _
                            vbTab + "[NumeroSumario] [int] NOT NULL," + _
                            vbTab + "[DescricaoSumario] [text] NOT NULL," + _
                            vbTab + "[DataGravacao] [datetime] NOT NULL," + _
                            vbTab + "[Grupo] [varchar](20) NULL," + _
                            vbTab + "[FK_Professor] [int] NOT NULL," + _
                            vbTab + "[FK_Disciplina] [int] NOT NULL, " + _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ' All business columns except Grupo are NOT NULL. Grupo alone may be left
                        ' out.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' The reference column is FK_SumarioApoio, the same name used in
                    ' M_SumarioFaltaApoio, even though the summary table of this pair is
                    ' A_SumarioApoioIndividual with key PK_SumarioApoioIndividual. Every business
                    ' column is required.
                    Case "A_SumarioFaltaApoioIndividual"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " + _
                            "([PK_SumarioFaltaApoioIndividual] [int] IDENTITY(1,1) NOT NULL PRIMARY KEY ," + _
                            vbTab + "[FK_Aluno] [int] NOT NULL," + _
                            vbTab + "[FK_TipoFalta] [int] NOT NULL," + _
                            vbTab + "[FK_Disciplina] [int] NOT NULL," + _
                            vbTab + "[FK_TempoLectivo] [int] NOT NULL," + _
                            vbTab + "[DataFalta] [datetime] NOT NULL, [FK_SumarioApoio] [int] NOT NULL, " + _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "M_LinhaMatriculaNotasSecundario"
                        ' No audit columns. All six grade columns are nullable INT, so fractional
                        ' grades cannot be stored here.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " &
                                   "(Pk_LinhaMatriculaNotasSecundario int IDENTITY PRIMARY KEY, Fk_LinhaMatriculaNotas int NULL, NotaCF int NULL, Nota_CE_1_1 int NULL, Nota_CE_1_2 int NULL, " +
                                   "Nota_CE_2 int NULL, Nota_CIF int NULL, Nota_CFD int NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' The key column ends in AE while the table name ends in EA. The columns copy
                    ' M_LinhaMatricula, but FK_OfertaTurno replaces FK_OfertaCurricular and
                    ' RecuperouInformacao is added.
                    Case "M_LinhaMatriculaApagadaEA"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] " +
                            "(PK_LinhaMatriculaApagadaAE INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, FK_OfertaTurno INT NULL, FK_SituacaoMatricula INT NULL, DataSituacao DATETIME NULL, " +
                            "TransitaAno BIT NULL, RecuperouInformacao BIT NULL, " +
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' This table has no audit columns and no FK_Escola, and Descricao allows 250
                    ' characters.
                    Case "C_TipoAvaliacaoSecundario"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_TipoAvaliacaoSecundario INT IDENTITY PRIMARY KEY, Descricao VARCHAR(250) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)
                        ' Again "=" starts a fresh batch after the CREATE. On a fresh table the
                        ' keys are Progride = 1, Não Progride = 2, Aprovado = 3, Não Aprovado = 4.
                        seq = "INSERT INTO " & nomeTabela & " (Descricao) VALUES ('Progride'); "
                        seq += "INSERT INTO " & nomeTabela & " (Descricao) VALUES ('Não Progride'); "
                        seq += "INSERT INTO " & nomeTabela & " (Descricao) VALUES ('Aprovado'); "
                        seq += "INSERT INTO " & nomeTabela & " (Descricao) VALUES ('Não Aprovado'); "
                        ' The four INSERTs, each ending in "; ", go in this one call, after the
                        ' CREATE has already run in its own call.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "D_InteracaoSIGELOG"
                        ' Neither this table nor D_InteracaoSIGELOGEscolas has audit columns.
                        ' EnderecoIP and Utilizador are free text of up to 255 characters.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_InteracaoSIGELOG INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, AnoLectivo INT NULL, Tipo VARCHAR(255) NULL, DataInteracao DATETIME NULL, Utilizador VARCHAR(255) NULL, EnderecoIP VARCHAR(255) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Rows attach to D_InteracaoSIGELOG through FK_InteracaoSIGELOG and record
                    ' each school's name and abbreviation as text up to 255 characters.
                    Case "D_InteracaoSIGELOGEscolas"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_InteracaoSIGELOGEscola INT IDENTITY PRIMARY KEY, FK_InteracaoSIGELOG INT NULL, FK_EscolaAgrupamento INT NULL, NomeEscola VARCHAR(255) NULL, AbreviaturaEscola VARCHAR(255) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "D_TempoLectivoTurma"
                        ' These times are text too, up to 50 characters, so comparing or ordering
                        ' them depends on a consistent format such as a zero-padded "HH:MM".
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_TempoLectivoTurma INT IDENTITY PRIMARY KEY, FK_Turma INT NULL, Tempo INT NULL, HoraInicio VARCHAR(50) NULL, HoraTermo VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' FK_TurmaPrincipal and FK_TurmaAgrupada pair two turma keys per FK_Escola.
                    ' Nothing stops a turma from being paired with itself or appearing in several
                    ' pairs.
                    Case "M_TurmaAgrupadaParaMISI"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_TurmaAgrupadaParaMISI INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, FK_TurmaPrincipal INT NULL, FK_TurmaAgrupada INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Alvara and AutorDefinitiva are text up to 50 characters, each with its own
                    ' date column, and DataEmissaoDefenitiva is spelled as shown. LotacaoTurmas is
                    ' a nullable INT.
                    Case "D_EscolaCaracterizacaoMISI"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_EscolaCaracterizacaoMISI INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, TipoEntidade INT NULL, DesignacaoEntidade VARCHAR(255) NULL, DataAutProvisoria DATETIME NULL, Alvara VARCHAR(50) NULL, DataEmissaoAlvara DATETIME NULL, AutorDefinitiva VARCHAR(50) NULL, DataEmissaoDefenitiva DATETIME NULL, LotacaoTurmas INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Contrato is an INT here, not text, unlike the Contrato TEXT columns in
                    ' D_ProtocoloEmpresa and C_CursoContratoFormacao.
                    Case "D_EscolaContratoMISI"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_EscolaContratoMISI INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Contrato INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Autonomia is text up to 50 characters with its own NivelEnsino and
                    ' DataAutonomia. D_EscolaParalelismoMISI below has the same layout.
                    Case "D_EscolaAutonomiaMISI"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_EscolaAutonomiaMISI INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Autonomia VARCHAR(50) NULL, NivelEnsino INT NULL, DataAutonomia DATETIME NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' This has the same layout as D_EscolaAutonomiaMISI, with Paralelismo and
                    ' DataParalelismo in place of the autonomy columns.
                    Case "D_EscolaParalelismoMISI"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_EscolaParalelismoMISI INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Paralelismo VARCHAR(50) NULL, NivelEnsino INT NULL, DataParalelismo DATETIME NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Only DesignacaoElemento, up to 255 characters, is stored per FK_Escola.
                    Case "D_EscolaEntidadeElementosMISI"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_EscolaEntidadeElementosMISI INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, DesignacaoElemento VARCHAR (255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Each row joins one FK_ProfessorSumario value to one FK_TempoLectivoTurma
                    ' value, and several rows may share a summary key.
                    Case "P_ProfessorSumarioBlocos"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ProfessorSumarioBlocos INT IDENTITY PRIMARY KEY, FK_ProfessorSumario INT NULL, FK_TempoLectivoTurma INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "P_SumariosNaoIntegradosBlocos"
                        ' The key column is PK_SumariosNaoIntegradosBlocos and the parent
                        ' reference FK_SumariosNaoIntegrados. Both must be used exactly as spelled
                        ' here.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_SumariosNaoIntegradosBlocos INT IDENTITY PRIMARY KEY, FK_SumariosNaoIntegrados INT NULL, FK_TempoLectivoTurma INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Numeracao and Fk_Turma are plain INTs per FK_Matricula. Fk_Turma here uses a
                    ' lowercase k.
                    Case "M_MatriculaSecundarioExtra"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_MatriculaSecundarioExtra INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, Numeracao INT NULL, Fk_Turma INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' This has the same Numeracao and Fk_Turma columns as
                    ' M_MatriculaSecundarioExtra, keyed by FK_LinhaMatricula instead of
                    ' FK_Matricula.
                    Case "M_LinhaCompCurricular"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_LinhaCompCurricular INT IDENTITY PRIMARY KEY, FK_LinhaMatricula INT NULL, Numeracao INT NULL, Fk_Turma INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Each row holds one ParametroDisciplina text of up to 255 characters for an
                    ' FK_DisciplinaTurmaMISI and FK_Matricula pair.
                    Case "D_DisciplinaTurmaMISIAlunos"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_DisciplinaTurmaMISIAluno INT IDENTITY PRIMARY KEY, FK_DisciplinaTurmaMISI INT NULL, FK_Matricula INT NULL, ParametroDisciplina VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)
                        ' This runs only on the creating pass, after D_DisciplinaTurmaMISIAlunos
                        ' exists.
                        ColocaParametrosDisciplinaMISIAlunos()

                    ' This has the same clause layout as D_ProtocoloEmpresa, with Contrato as
                    ' TEXT, keyed by FK_Curso.
                    Case "C_CursoContratoFormacao"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_CursoContratoFormacao INT IDENTITY PRIMARY KEY, FK_Curso INT NULL, Clausula VARCHAR(255) NULL, TituloClausula VARCHAR(255) NULL, Contrato TEXT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' The key column is PK_AlunosFaltasNotasApagadas, with an s after Aluno, while
                    ' the two child tables below refer to it as FK_AlunoFaltasNotasApagadas.
                    Case "M_AlunoFaltasNotasApagadas"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_AlunosFaltasNotasApagadas INT IDENTITY PRIMARY KEY, Fk_Aluno INT NULL, AnoLectivo INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "M_MatriculaFaltasApagadas"
                        ' This table has two sets of audit columns. The ones ending in MFalta are
                        ' separate columns from the table's own CreatedOn, CreatedBy, ModifiedOn
                        ' and ModifiedBy, and nothing here keeps the two sets equal.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_MatriculaFaltasApagadas INT IDENTITY PRIMARY KEY, FK_AlunoFaltasNotasApagadas INT NULL, FK_MatrizCurricular INT NULL, NomeTurma VARCHAR(255) NULL, FK_Ano INT NULL, " + _
                                                                        "FK_TempoLectivo INT NULL, FK_TipoFalta INT NULL, Data DATETIME NULL, CreatedOnMFalta DATETIME NULL, CreatedByMFalta VARCHAR(50) NULL, ModifiedOnMFalta DATETIME NULL, ModifiedByMFalta VARCHAR(50) NULL, " + _
                                                                        "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "M_MatriculaNotasApagadas"
                        ' Like M_MatriculaFaltasApagadas, this has a second audit set (suffix
                        ' LMNota) besides its own. The per-period Sintese columns are TEXT.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_MatriculaNotasApagadas INT IDENTITY PRIMARY KEY, FK_AlunoFaltasNotasApagadas INT NULL, Fk_MatrizCurricular INT NULL, NomeTurma VARCHAR(255) NULL, FK_Ano INT NULL, " & _
                                                                            "FK_AvaliacaoQuantitativaQualitativa1Periodo INT NULL, FK_Alinea1Periodo INT NULL, FK_AvaliacaoQuantitativaQualitativa2Periodo INT NULL, FK_Alinea2Periodo INT NULL, FK_AvaliacaoQuantitativaQualitativa3Periodo INT NULL, FK_Alinea3Periodo INT NULL, " & _
                                                                             "CreatedOnLMNota DATETIME NULL, CreatedByLMNota VARCHAR(50) NULL, ModifiedOnLMNota DATETIME NULL, ModifiedByLMNota VARCHAR(50) NULL, Sintese1Periodo text NULL, FK_PropostaAvaliacao1Periodo INT NULL, " & _
                                                                             "Sintese2Periodo text NULL, FK_PropostaAvaliacao2Periodo INT NULL, Sintese3Periodo text NULL, FK_PropostaAvaliacao3Periodo INT NULL, " & _
                                                                              "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Each test row carries FK_OfertaProfessor, a Data with time-of-day and an
                    ' FK_TipoAvaliacao value.
                    Case "P_ProfessorTeste"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ProfessorTeste INT IDENTITY PRIMARY KEY, FK_OfertaProfessor INT NULL, Data DATETIME NULL, FK_TipoAvaliacao INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Nota is VARCHAR(50), so these marks sort and compare as text, like Nota in
                    ' M_MatriculaRegistoAvaliacao.
                    Case "P_ProfessorTesteNota"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ProfessorTesteNota INT IDENTITY PRIMARY KEY, FK_ProfessorTeste INT NULL, FK_Aluno INT NULL, Nota VARCHAR(50) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "C_ParametroSecundario"
                        ' Parametro and Codigo state no nullability and follow the connection
                        ' defaults. The other columns are explicitly nullable.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ParametroSecundario INT IDENTITY PRIMARY KEY, Fk_Disciplina INT NULL, Fk_GrupoOpcaoDisciplinar INT NULL, Fk_TipoDisciplina INT NULL, Parametro VARCHAR(1000), Codigo VARCHAR(250), Fk_AreaParametro INT NULL, AnoLectivo INT NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' There are only Inicio and Fim, with no audit columns, and both are nullable
                    ' INT.
                    Case "C_ConfiguracaoGraficosSecundario"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ConfiguracaoGraficosSecundario INT IDENTITY PRIMARY KEY, Inicio INT NULL, Fim INT NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)
                        ' These are five range rows with no separator between statements, which
                        ' SQL Server accepts. The ranges 1–7, 8–9, 10–13, 14–17 and 18–20 are
                        ' contiguous and do not overlap, so together they cover every integer from
                        ' 1 to 20 exactly once. Changing one bound breaks that unless the
                        ' neighbouring range moves with it. On a fresh table the keys are 1 to 5
                        ' in this order.
                        seq = "INSERT INTO " & nomeTabela & " (Inicio, Fim) VALUES (1, 7) "
                        seq += "INSERT INTO " & nomeTabela & " (Inicio, Fim) VALUES (8, 9) "
                        seq += "INSERT INTO " & nomeTabela & " (Inicio, Fim) VALUES (10, 13) "
                        seq += "INSERT INTO " & nomeTabela & " (Inicio, Fim) VALUES (14, 17) "
                        seq += "INSERT INTO " & nomeTabela & " (Inicio, Fim) VALUES (18, 20) "
                        ' The five statements go in this one call, after the CREATE has already
                        ' run alone.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "P_CalendarioReunioesOrdemTrabalho"
                        ' Momento is FLOAT here and in P_CalendarioReunioes, while
                        ' P_CalendarioMomento is keyed by INT. Comparing them converts the INT to
                        ' FLOAT.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_CalendarioReunioesOrdemTrabalho INT IDENTITY PRIMARY KEY, Momento FLOAT NULL, AnoLectivo INT NULL, OrdemTrabalho VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "P_CalendarioMomento"
                        ' Designacao allows 1000 characters, Oficial is nullable BIT, and the key
                        ' is INT.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_CalendarioMomento INT IDENTITY PRIMARY KEY, Designacao VARCHAR(1000) NULL, Oficial BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)
                        ' Six rows, with keys 1 to 6 on a fresh table. Odd keys are the intercalar
                        ' moments (1ºP., 2ºP., 3ºP. Intercalar) and even keys are the full
                        ' periods. All six rows have Oficial = 1. The "; " after each statement
                        ' keeps the statements apart within the one batch.
                        seq = "INSERT INTO " & nomeTabela & " (Designacao, Oficial, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('1ºP. Intercalar', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                        seq += "INSERT INTO " & nomeTabela & " (Designacao, Oficial, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('1º Período', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                        seq += "INSERT INTO " & nomeTabela & " (Designacao, Oficial, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('2ºP. Intercalar', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                        seq += "INSERT INTO " & nomeTabela & " (Designacao, Oficial, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('2º Período', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                        seq += "INSERT INTO " & nomeTabela & " (Designacao, Oficial, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('3ºP. Intercalar', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                        seq += "INSERT INTO " & nomeTabela & " (Designacao, Oficial, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('3º Período', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
                        ' The six INSERTs go in one call. Designacao allows 1000 characters, and
                        ' each value carries the º sign in a non-N literal.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "M_ReuniaoEncarregadoEducacao"
                        ' Observacao is VARCHAR(8000), the largest VARCHAR(n) length, rather than
                        ' TEXT, so it can be compared with =.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ReuniaoEncarregadoEducacao INT IDENTITY PRIMARY KEY, FK_Turma INT NULL, Data DATETIME NULL, FK_Sala INT NULL, Observacao VARCHAR(8000) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Each agenda item is one VARCHAR(255) row per FK_ReuniaoEncarregadoEducacao.
                    ' Only the identity key gives an order.
                    Case "M_ReuniaoEncarregadoEducacaoOrdemTrabalho"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ReuniaoEncarregadoEducacaoOrdemTrabalho INT IDENTITY PRIMARY KEY, FK_ReuniaoEncarregadoEducacao INT NULL, OrdemTrabalho VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Email and Impresso are two nullable BIT flags per meeting key and student
                    ' key, so a row can record both, either or neither.
                    Case "M_ReuniaoEncarregadoEducacaoHistorico"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ReuniaoEncarregadoEducacaoHistorico INT IDENTITY PRIMARY KEY, FK_ReuniaoEncarregadoEducacao INT NULL, FK_Aluno INT NULL, Email BIT NULL, Impresso BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "M_MatriculaDecLei357"
                        ' ExportarMISI and Aprovado are nullable BIT, so each has three states: 1,
                        ' 0 and NULL.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_MatriculaDecLei357 INT IDENTITY PRIMARY KEY, FK_Aluno INT NULL, AnoLectivo INT NULL, DataMatricula DATETIME NULL, FK_Modalidade INT NULL, " & _
                            "ExportarMISI BIT NULL, Aprovado BIT NULL, DataFinalCurso DATETIME NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "M_MatriculaDecLei357Disciplina"
                        ' CodigoMISI is VARCHAR(50) here but INT in D_DisciplinaTurmaMISI. A join
                        ' on the two converts the text to INT and fails on any non-numeric code.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_MatriculaDecLei357Disciplina INT IDENTITY PRIMARY KEY, FK_MatriculaDecLei357 INT NULL, FK_DisciplinaMISI INT NULL, CodigoMISI VARCHAR(50) NULL, Parametro VARCHAR(255) NULL, Avaliacao VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Codigo is text up to 50 characters, stored with FK_Disciplina,
                    ' FK_GrupoOpcaoDisciplinar and FK_TipoDisciplina. Nothing makes Codigo unique.
                    Case "C_DisciplinaENES"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_DisciplinaEnes INT IDENTITY PRIMARY KEY, Codigo VARCHAR(50) NULL, FK_Disciplina INT NULL, FK_GrupoOpcaoDisciplinar INT NULL, FK_TipoDisciplina INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Codigo is VARCHAR(50) per FK_Aluno and AnoLectivo. Nothing makes it unique,
                    ' so one student can hold several codes in a year.
                    Case "C_NumeroInternoENES"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_NumeroInternoEnes INT IDENTITY PRIMARY KEY, FK_Aluno INT NULL, Codigo VARCHAR(50) NULL, AnoLectivo INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)
                    Case "M_Manual"
                        ' ISBN13 holds 17 characters: the 13 digits plus the four hyphens of a
                        ' hyphenated ISBN-13, or 13 characters without hyphens.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_Manual INT IDENTITY PRIMARY KEY ,  Titulo varchar(500) NULL, ISBN13 Varchar(17) NULL,   Editora VARCHAR(2000) NULL, Autores VARCHAR(2000) NULL, FK_DistribuicaoCurricular int  NULL,AnoLectivo int NULL,CreatedOn datetime NULL,Preco float NULL ,  " & _
                            "CreatedBy varchar(50) NULL, ModifiedOn datetime NULL, ModifiedBy varchar(50) NULL )"
                        ' Editora and Autores allow 2000 characters each. CreatedOn appears
                        ' mid-list, which changes only column order, so inserts that name their
                        ' columns are unaffected.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "C_BotoesImpressaoVisiveis"
                        ' Cod_Controlo and ReportButton together name one button. Visivel is
                        ' nullable, so a missing value is NULL, not 0.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_BotoesImpressaoVisiveis INT IDENTITY PRIMARY KEY, Cod_Controlo INT NULL, ReportButton VARCHAR(50) NULL, Visivel BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "B_BlocosTempos"
                        ' This table has CreatedBy, ModifiedOn and ModifiedBy but no CreatedOn
                        ' column, so writing CreatedOn to it fails. FK_Blocos states no
                        ' nullability and so follows the connection defaults.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_BlocosTempos INT IDENTITY PRIMARY KEY,FK_Blocos INT,DiaDoAno datetime NULL, HoraInicio varchar(5) NULL,HoraFim varchar(5) NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Bloco and Opcao are nullable INTs. The FK_Blocos columns in B_BlocosTempos
                    ' and B_BlocosTrumasReunioes match this table's key name PK_Blocos.
                    Case "B_Blocos"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_Blocos INT IDENTITY PRIMARY KEY,Bloco INT NULL, Opcao int NULL,CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Turma is text up to 50 characters here, not a key, unlike FK_Turma in
                    ' B_RestricoesTurmaBloco.
                    Case "B_BlocosTrumasReunioes"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_BlocosTrumasReunioes INT IDENTITY PRIMARY KEY,FK_Blocos INT,Turma varchar(50) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "B_RestricoesAnosReunioes"
                        ' The Ativa and foreign-key columns in the B_ restriction tables state no
                        ' nullability and so follow the connection defaults.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_RestricoesAnosReunioes INT IDENTITY PRIMARY KEY,FK_AnoEscolar INT,Ativa BIT, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "B_RestricoesAnosReunioesProfissional"
                        ' This table has the same columns as B_RestricoesAnosReunioes.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_RestricoesAnosReunioesProfissional INT IDENTITY PRIMARY KEY,FK_AnoEscolar INT,Ativa BIT, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' This has the same Ativa layout as B_RestricoesAnosReunioes, with
                    ' FK_Disciplina in place of FK_AnoEscolar.
                    Case "B_RestricoesDisciplinasReunioes"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_RestricoesDisciplinasReunioes INT IDENTITY PRIMARY KEY,FK_Disciplina INT,Ativa BIT, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "B_RestricoesDisciplinasReunioesProfissional"
                        ' This table has the same columns as B_RestricoesDisciplinasReunioes.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_RestricoesDisciplinasReunioesProfissional INT IDENTITY PRIMARY KEY,FK_Disciplina INT,Ativa BIT, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' The block reference here is FK_Bloco, singular, while B_Blocos' key is
                    ' PK_Blocos and other tables use FK_Blocos.
                    Case "B_RestricoesTurmaBloco"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_RestricoesTurmaBloco INT IDENTITY PRIMARY KEY,FK_Turma INT,FK_Bloco INT, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "B_RestricoesTurmaBlocoProfissional"
                        ' This table has the same columns as B_RestricoesTurmaBloco.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_RestricoesTurmaBlocoProfissional INT IDENTITY PRIMARY KEY,FK_Turma INT,FK_Bloco INT, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' This uses FK_ProfessorAplicacao, matching the key column of
                    ' B_ProfessorAplicacao by name, rather than FK_Professor.
                    Case "B_RestricoesProfessorBloco"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_RestricoesProfessorBloco INT IDENTITY PRIMARY KEY,FK_Bloco INT,FK_ProfessorAplicacao INT, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' CodigoAplicacao and FK_Professor are plain INTs. Nothing is unique, so one
                    ' professor key can hold several CodigoAplicacao rows.
                    Case "B_ProfessorAplicacao"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ProfessorAplicacao INT IDENTITY PRIMARY KEY,CodigoAplicacao INT,FK_Professor INT, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "B_RestricoesNumeroTurmaBloco"
                        ' MaximoTurmaBloco is nullable INT. A NULL limit and a limit of 0 are
                        ' stored differently, so readers must tell them apart.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_RestricoesNumeroTurmaBloco INT IDENTITY PRIMARY KEY,FK_Bloco INT,MaximoTurmaBloco INT, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "M_RenovacaoMatricula"
                        ' Telefone holds at most 10 characters. SQL Server rejects or truncates a
                        ' longer value, depending on the connection's ANSI_WARNINGS setting.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_RenovacaoMatricula INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, Transita BIT NULL, FK_EncarregadoEducacao INT NULL, NomeEE VARCHAR(255) NULL, Morada VARCHAR(255) NULL, " &
                            "IDCodigoPostal INT NULL, Telefone VARCHAR(10) NULL, EMR BIT NULL, EMRDesc VARCHAR(50) NULL, LEI INT NULL, " &
                            "LEII INT NULL, IDAreaCurricular INT NULL, AreaCurricularDesc VARCHAR(50) NULL, MudarEscola BIT NULL, MudarEscola1 VARCHAR(255) NULL, MudarEscola2 VARCHAR(255) NULL, IDEscola INT NULL, " &
                                "AnoLectivo INT NULL, AnoTurma INT NULL, TipoEE INT NULL, " &
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)


                    Case "D_EpocasMatriculaElectronica"
                        ' INTEGER is the same type as INT in SQL Server.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_EpocaME INT IDENTITY PRIMARY KEY, AnoCurricular VARCHAR(50) NULL, DataInicio DateTIME NULL, DataFim DATETIME NULL, " &
                            "AnoLectivo INTEGER NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Uso7Ano and Uso8Ano are nullable BIT flags per FK_Disciplina and AnoLectivo.
                    Case "C_DisciplinasOfertaEscola"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_DisciplinaOferta INT IDENTITY PRIMARY KEY, FK_Disciplina INT NULL, Uso7Ano BIT NULL, Uso8Ano BIT NULL, " &
                            "AnoLectivo INTEGER NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' Descricao is VARCHAR(50). The table starts empty until CriaTipos runs below.
                    Case "A_TipoApoio"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_TipoApoio INT IDENTITY PRIMARY KEY, Descricao VARCHAR(50) NULL, " & _
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                        ' CriaTipos runs only when A_TipoApoio was created in this call, so it is
                        ' not repeated on later upgrades.
                        CriaTipos()

                    ' Compared with M_RenovacaoMatricula, this replaces LEI, LEII,
                    ' IDAreaCurricular and AreaCurricularDesc with ID_Curso, LE and Disc1 to
                    ' Disc3, and has four MudarEscola text columns instead of two.
                    Case "M_RenovacaoMatricula9ano"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_RenovacaoMatricula9 INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, Transita BIT NULL, FK_EncarregadoEducacao INT NULL, NomeEE VARCHAR(255) NULL, Morada VARCHAR(255) NULL, " &
                            "IDCodigoPostal INT NULL, Telefone VARCHAR(10) NULL, EMR BIT NULL, EMRDesc VARCHAR(50) NULL, ID_Curso INT NULL, " &
                            "LE VARCHAR(20) NULL, Disc1 VARCHAR(20) NULL, Disc2 VARCHAR(20) NULL, Disc3 VARCHAR(20) NULL, MudarEscola BIT NULL, MudarEscola1 VARCHAR(255) NULL, " &
                            "MudarEscola2 VARCHAR(255) NULL, MudarEscola3 VARCHAR(255) NULL, MudarEscola4 VARCHAR(255) NULL, IDEscola INT NULL, " &
                                "AnoLectivo INT NULL, AnoTurma INT NULL, TipoEE INT NULL, " &
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "M_RenovacaoMatricula10ano"
                        ' M_RenovacaoMatricula10ano and M_RenovacaoMatricula12ano have the same
                        ' column set. M_RenovacaoMatricula9ano lacks MudarCurso.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_RenovacaoMatricula10 INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, Transita BIT NULL, FK_EncarregadoEducacao INT NULL, NomeEE VARCHAR(255) NULL, Morada VARCHAR(255) NULL, " &
                            "IDCodigoPostal INT NULL, Telefone VARCHAR(10) NULL, EMR BIT NULL, EMRDesc VARCHAR(50) NULL, MudarCurso BIT NULL, ID_Curso INT NULL, " &
                            "LE VARCHAR(20) NULL, Disc1 VARCHAR(20) NULL, Disc2 VARCHAR(20) NULL, Disc3 VARCHAR(20) NULL, MudarEscola BIT NULL, MudarEscola1 VARCHAR(255) NULL, " &
                            "MudarEscola2 VARCHAR(255) NULL, MudarEscola3 VARCHAR(255) NULL, MudarEscola4 VARCHAR(255) NULL, IDEscola INT NULL, " &
                                "AnoLectivo INT NULL, AnoTurma INT NULL, TipoEE INT NULL, " &
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "M_PreMatriculasDisciplinas10ano"
                        ' M_PreMatriculasDisciplinas10ano and M_PreMatriculasDisciplinas12ano have
                        ' identical columns, both keyed to a renovation row through
                        ' FK_RenovacaoMatricula.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_PreMatriculasDisciplinas10ano INT IDENTITY PRIMARY KEY, FK_RenovacaoMatricula INT NULL, FK_Disciplina INT NULL, FK_GrupoOpcaoDisciplinar INT NULL, FK_TipoDisciplina INT NULL, " &
                            "AnoEscolarMatriculaDisciplina INT NULL, " &
                             "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "C_DisciplinasSecundarioOfertaEscola"
                        ' Three Uso flags and three Bloq flags, one per year column (10, 11, 12).
                        ' All are nullable, so code reading them must treat NULL separately from
                        ' 0.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (Pk_DisciplinaSecundarioOferta INT IDENTITY PRIMARY KEY, FK_Disciplina INT NULL, Uso10Ano BIT NULL, Uso11Ano BIT NULL, Uso12Ano BIT NULL, Bloq10Ano BIT NULL, Bloq11Ano BIT NULL, Bloq12Ano BIT NULL, Fk_Curso INT NULL, " &
                            "Fk_GrupoOpcaoDisciplinar INT NULL, Fk_TipoDisciplina INT NULL, AnoLectivo INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' The column list equals M_RenovacaoMatricula10ano apart from the key name
                    ' PK_RenovacaoMatricula12.
                    Case "M_RenovacaoMatricula12ano"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_RenovacaoMatricula12 INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, Transita BIT NULL, FK_EncarregadoEducacao INT NULL, NomeEE VARCHAR(255) NULL, Morada VARCHAR(255) NULL, " &
                            "IDCodigoPostal INT NULL, Telefone VARCHAR(10) NULL, EMR BIT NULL, EMRDesc VARCHAR(50) NULL, MudarCurso BIT NULL, ID_Curso INT NULL, " &
                            "LE VARCHAR(20) NULL, Disc1 VARCHAR(20) NULL, Disc2 VARCHAR(20) NULL, Disc3 VARCHAR(20) NULL, MudarEscola BIT NULL, MudarEscola1 VARCHAR(255) NULL, " &
                            "MudarEscola2 VARCHAR(255) NULL, MudarEscola3 VARCHAR(255) NULL, MudarEscola4 VARCHAR(255) NULL, IDEscola INT NULL, " &
                                "AnoLectivo INT NULL, AnoTurma INT NULL, TipoEE INT NULL, " &
                            "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    ' The columns are identical to M_PreMatriculasDisciplinas10ano apart from the
                    ' key name PK_PreMatriculasDisciplinas12ano.
                    Case "M_PreMatriculasDisciplinas12ano"
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_PreMatriculasDisciplinas12ano INT IDENTITY PRIMARY KEY, FK_RenovacaoMatricula INT NULL, FK_Disciplina INT NULL, FK_GrupoOpcaoDisciplinar INT NULL, FK_TipoDisciplina INT NULL, " &
                            "AnoEscolarMatriculaDisciplina INT NULL, " &
                             "CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "M_ExameSecundario"
                        ' The column Reapreciação has non-ASCII letters in its name. Queries and
                        ' mapped classes must use it exactly as spelled here.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ExameSecundario INT IDENTITY PRIMARY KEY, AnoLectivo INT NULL, CodExame VARCHAR(250) NULL, CodDisciplina VARCHAR(250) NULL, FK_Aluno INT NULL, " & _
                            "Interno BIT NULL, Fase INT NULL, ExamePontos INT NULL, Reapreciação VARCHAR(250) NULL, Outras VARCHAR(250) NULL, ExameValores VARCHAR(250) NULL," & _
                            " LinhaENES VARCHAR(8000) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ' LinhaENES allows 8000 characters. ExamePontos is INT while ExameValores
                        ' is text, so the two forms of the mark are not tied together.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "M_LigacaoExameDisciplinaENES"
                        ' CodExame is free text of up to 250 characters, the same length as
                        ' CodExame in M_ExameSecundario.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_LigacaoExameDisciplinaENES INT IDENTITY PRIMARY KEY, FK_DisciplinaENES INT NULL, CodExame VARCHAR(250) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ' Each row links one FK_DisciplinaENES to one CodExame text, and several
                        ' codes per discipline are allowed.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)


                    Case "C_ConficuracaoImpressaoDiploma"
                        ' There are 20 printed fields, each stored as an X and Y Float pair, 40
                        ' position columns in all. A field added later needs both its X and its Y
                        ' column. Like B_BlocosTempos, this table has CreatedBy, ModifiedOn and
                        ' ModifiedBy but no CreatedOn.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_ConficuracaoImpressaoDiploma INT IDENTITY PRIMARY KEY, FK_Nivel INT NULL, CodigoDocumento VARCHAR(255) NULL, " & _
                             "PosicaoNomeAdministrativoX  Float NULL,PosicaoNomeAdministrativoY  Float NULL,  PosicaoCargoAdministrativoX  Float NULL,PosicaoCargoAdministrativoY  Float NULL,  " & _
                             " PosicaoNomeDiplomadoX  Float NULL, PosicaoNomeDiplomadoY  Float NULL,  PosicaoNaturalidadeFeguesiaDiplomadoX  Float NULL, PosicaoNaturalidadeFeguesiaDiplomadoY  Float NULL, " & _
                              " PosicaoNaturalidadeConcelhoDiplomadoParte1X Float NULL, PosicaoNaturalidadeConcelhoDiplomadoParte1Y Float NULL,PosicaoNaturalidadeConcelhoDiplomadoParte2X Float NULL, PosicaoNaturalidadeConcelhoDiplomadoParte2Y Float NULL,  " & _
                                " PosicaoDataNascimentoDiplomadoX Float NULL, PosicaoDataNascimentoDiplomadoY Float NULL, " & _
                                " PosicaoFiliacao1DiplomadoParte1X Float NULL, PosicaoFiliacao1DiplomadoParte1Y Float NULL, PosicaoFiliacao1DiplomadoParte2X Float NULL, PosicaoFiliacao1DiplomadoParte2Y Float NULL, " & _
                                "PosicaoFiliacao2DiplomadoX Float NULL, PosicaoFiliacao2DiplomadoY Float NULL, PosicaoDataDeConclusaoDiaX Float NULL, PosicaoDataDeConclusaoDiaY Float NULL, " & _
                                " PosicaoDataDeConclusaoMesX Float NULL, PosicaoDataDeConclusaoMesY Float NULL,  PosicaoDataDeConclusaoAnoX Float NULL , PosicaoDataDeConclusaoAnoY Float NULL , " & _
                                "PosicaoLivroX Float NULL ,PosicaoLivroY Float NULL , PosicaoFolhaX Float NULL, PosicaoFolhaY Float NULL, PosicaoLocalidadeDiplomaX Float NULL,PosicaoLocalidadeDiplomaY Float NULL,  " & _
                                " PosicaoDiaDataDiplomaX Float NULL, PosicaoDiaDataDiplomaY Float NULL,  PosicaoMesDataDiplomaX Float NULL,PosicaoMesDataDiplomaY Float NULL,  PosicaoAnoDataDiplomaX Float NULL, PosicaoAnoDataDiplomaY Float NULL,  PosicaoCargoCertificadorDiplomaX Float NULL, PosicaoCargoCertificadorDiplomaY Float NULL, " & _
                             "CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

                        ' The statement is a single CREATE with 40 position columns, so it either
                        ' creates the whole table or nothing.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                    Case "M_AvaliacaoMatriculaTurma"
                        ' All three references are nullable INT with no foreign-key constraint.
                        seq = "CREATE TABLE [dbo].[" & nomeTabela & "] (PK_AvaliacaoMatriculaTurma INT IDENTITY PRIMARY KEY, FK_Matricula INT NULL, FK_Turma INT NULL, FK_AvaliacaoMatricula INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                        ' This is the last Case. A name that reaches End Select without a match
                        ' leaves the database unchanged.
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, seq, 0)

                End Select
            End If
        End Sub

    End Class
End Namespace
