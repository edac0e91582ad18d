' Applies dated schema and data changes to the EFA database, together with the query, logging and
' SQL-building helpers those changes use. Each Actualiza_ method first checks INFORMATION_SCHEMA
' for its target column or table, or for a column's type, and only then sends ALTER, CREATE,
' UPDATE and INSERT batches through ExecuteSQL. When a later statement needs a generated key, it
' reads that key back with GetDataSet. Exceptions inside each guarded block go to EscreveLogErro,
' which writes to the Windows event log and appends a message to ListaErrosActualizacaoWeb; they
' are not rethrown. Every statement targets the connection string SubsonicProviderHelpers.Efa.
Imports System.Data.SqlClient
Imports LorroTix.SubSonicHelper.ConnString

Namespace LorroTix.DALEducacaoFormacaoAdultos
Partial Friend Class ActualizacaoService

    ''' <summary>
    ''' Adds Designacao to C_Modulo and sets Designacao and CodigoDesignativo for a fixed list of
    ''' PK_Modulo values. The updates run only on the pass that adds the column, so once the column
    ''' exists a rerun leaves edited designations alone.
    ''' </summary>
    Private Sub Actualiza_2010_09_21()
        Dim query As String

        If Not VerificaExisteCampoTabela("C_Modulo", "Designacao") Then
            Try
                query = "ALTER TABLE C_Modulo ADD Designacao VARCHAR(500) NULL"

                ' The ALTER is sent as its own batch before the updates. SQL Server compiles a
                ' batch as a whole, so an UPDATE naming Designacao in the same batch as the ADD
                ' would fail to compile.
                ExecuteSQL(SubsonicProviderHelpers.Efa, query)

                ' Each call returns one UPDATE ending in a space, so appending them builds a
                ' single multi-statement batch; this first one targets PK_Modulo 1 with code
                ' CE_B1_A.
                query = DaQueryComEdicaoC_Modulo(1, "Organização política dos estados democráticos", "CE_B1_A")
                query &= DaQueryComEdicaoC_Modulo(2, "Organização económica dos estados democráticos", "CE_B1_B")
                query &= DaQueryComEdicaoC_Modulo(3, "Educação/formação, profissão e trabalho/emprego", "CE_B1_C")
                query &= DaQueryComEdicaoC_Modulo(4, "Ambiente e saúde", "CE_B1_D")

                ' Ids are numbered by level rather than by code group: level B1 of CE, LC, MV and
                ' TIC takes 1 to 16, so CE_B2_A starts again at 17 after TIC_B1_D at 16.
                query &= DaQueryComEdicaoC_Modulo(17, "Organização política dos estados democráticos", "CE_B2_A")
                query &= DaQueryComEdicaoC_Modulo(18, "Organização económica dos estados democráticos", "CE_B2_B")
                query &= DaQueryComEdicaoC_Modulo(19, "Educação/formação, profissão e trabalho/emprego", "CE_B2_C")
                query &= DaQueryComEdicaoC_Modulo(20, "Ambiente e saúde", "CE_B2_D")

                query &= DaQueryComEdicaoC_Modulo(35, "Organização política dos estados democráticos", "CE_B3_A")
                query &= DaQueryComEdicaoC_Modulo(36, "Organização económica dos estados democráticos", "CE_B3_B")
                query &= DaQueryComEdicaoC_Modulo(37, "Educação/formação, profissão e trabalho/emprego", "CE_B3_C")
                query &= DaQueryComEdicaoC_Modulo(38, "Ambiente e saúde", "CE_B3_D")

                query &= DaQueryComEdicaoC_Modulo(5, "Interpretar e produzir enunciados orais de carácter lúdico e informativo-funcional", "LC_B1_A")
                query &= DaQueryComEdicaoC_Modulo(6, "Interpretar textos simples, de interesse para a vida quotidiana", "LC_B1_B")
                query &= DaQueryComEdicaoC_Modulo(7, "Produzir textos com finalidades informativo-funcionais", "LC_B1_C")
                query &= DaQueryComEdicaoC_Modulo(8, "Interpretar e produzir as principais linguagens não verbais utilizadas no quotidiano", "LC_B1_D")

                query &= DaQueryComEdicaoC_Modulo(21, "Interpretar e produzir enunciados orais adequados a diferentes contextos", "LC_B2_A")
                query &= DaQueryComEdicaoC_Modulo(22, "Interpretar textos de carácter informativo e reflexivo", "LC_B2_B")
                query &= DaQueryComEdicaoC_Modulo(23, "Produzir textos de acordo com técnicas e finalidades específicas", "LC_B2_C")
                query &= DaQueryComEdicaoC_Modulo(24, "Interpretar e produzir linguagem não verbal adequada a finalidades variadas", "LC_B2_D")
                ' LC at B2 and B3 has six entries (the extra LE_A and LE_B), which is why B2 runs
                ' from 17 to 34 and B3 from 35 to 52.
                query &= DaQueryComEdicaoC_Modulo(25, "Compreender e usar expressões familiares e/ou quotidianas", "LC_B2_LE_A")
                query &= DaQueryComEdicaoC_Modulo(26, "Compreender frases isoladas e expressões frequentes relacionadas com áreas de prioridade imediata; Comunicar em tarefas simples e em rotinas que exigem apenas uma troca de informações simples e directa sobre assuntos que lhe são familiares", "LC_B2_LE_B")

                query &= DaQueryComEdicaoC_Modulo(39, "Interpretar e produzir enunciados orais adequados a diferentes contextos, fundamentando opiniões", "LC_B3_A")
                query &= DaQueryComEdicaoC_Modulo(40, "Interpretar textos de carácter informativo-reflexivo, argumentativo e literário", "LC_B3_B")
                query &= DaQueryComEdicaoC_Modulo(41, "Produzir textos informativos, reflexivos e persuasivos", "LC_B3_C")
                query &= DaQueryComEdicaoC_Modulo(42, "Interpretar e produzir linguagem não verbal adequada a contextos diversificados, de carácter restrito ou universal", "LC_B3_D")
                query &= DaQueryComEdicaoC_Modulo(43, "Compreender, quando a linguagem é clara e estandardizada, assuntos familiares e de seu interesse; Produzir um discurso simples e coerente sobre assuntos familiares e de seu interesse", "LC_B3_LE_A")
                query &= DaQueryComEdicaoC_Modulo(44, "Compreender as ideias principais de textos relativamente complexos sobre assuntos concretos; Comunicar experiências e expor brevemente razões e justificações para uma opinião ou um projecto", "LC_B3_LE_B")

                query &= DaQueryComEdicaoC_Modulo(9, "Interpretar, organizar, analisar e comunicar informação utilizando processos e procedimentos matemáticos", "MV_B1_A")
                query &= DaQueryComEdicaoC_Modulo(10, "Usar a matemática para analisar e resolver problemas e situações problemáticas", "MV_B1_B")
                query &= DaQueryComEdicaoC_Modulo(11, "Compreender e usar conexões matemáticas em contextos de vida", "MV_B1_C")
                query &= DaQueryComEdicaoC_Modulo(12, "Raciocinar matematicamente de forma indutiva e de forma dedutiva", "MV_B1_D")

                query &= DaQueryComEdicaoC_Modulo(27, "Interpretar, organizar, analisar e comunicar informação utilizando processos e procedimentos matemáticos", "MV_B2_A")
                query &= DaQueryComEdicaoC_Modulo(28, "Usar a matemática para analisar e resolver problemas e situações problemáticas", "MV_B2_B")
                query &= DaQueryComEdicaoC_Modulo(29, "Compreender e usar conexões matemáticas em contextos de vida", "MV_B2_C")
                query &= DaQueryComEdicaoC_Modulo(30, "Raciocinar matematicamente de forma indutiva e de forma dedutiva", "MV_B2_D")

                query &= DaQueryComEdicaoC_Modulo(45, "Interpretar, organizar, analisar e comunicar informação utilizando processos e procedimentos matemáticos", "MV_B3_A")
                query &= DaQueryComEdicaoC_Modulo(46, "Usar a matemática para analisar e resolver problemas e situações problemáticas", "MV_B3_B")
                query &= DaQueryComEdicaoC_Modulo(47, "Compreender e usar conexões matemáticas em contextos de vida", "MV_B3_C")
                query &= DaQueryComEdicaoC_Modulo(48, "Raciocinar matematicamente de forma indutiva e de forma dedutiva", "MV_B3_D")

                query &= DaQueryComEdicaoC_Modulo(13, "Operar, em segurança, equipamento tecnológico, usado no quotidiano", "TIC_B1_A")
                query &= DaQueryComEdicaoC_Modulo(14, "Realizar operações básicas no computador", "TIC_B1_B")
                query &= DaQueryComEdicaoC_Modulo(15, "Utilizar as funções básicas de um programa de processamento de texto", "TIC_B1_C")
                query &= DaQueryComEdicaoC_Modulo(16, "Usar a Internet para obter e transmitir informação", "TIC_B1_D")

                query &= DaQueryComEdicaoC_Modulo(31, "Operar, em segurança, equipamento tecnológico diverso", "TIC_B2_A")
                query &= DaQueryComEdicaoC_Modulo(32, "Realizar, em segurança, operações várias no computador", "TIC_B2_B")
                query &= DaQueryComEdicaoC_Modulo(33, "Utilizar um programa de processamento de texto", "TIC_B2_C")
                query &= DaQueryComEdicaoC_Modulo(34, "Usar a Internet para obter e transmitir informação", "TIC_B2_D")

                query &= DaQueryComEdicaoC_Modulo(49, "Operar, em segurança, equipamento tecnológico, designadamente o computador", "TIC_B3_A")
                query &= DaQueryComEdicaoC_Modulo(50, "Utilizar uma aplicação de folhas de cálculo", "TIC_B3_B")
                query &= DaQueryComEdicaoC_Modulo(51, "Utilizar um programa de processamento de texto e de apresentação de informação", "TIC_B3_C")
                query &= DaQueryComEdicaoC_Modulo(52, "Usar a Internet para obter, transmitir e publicar informação", "TIC_B3_D")

                ' CP, STC and CLC use one code level with a running number and take ids 53 to 74
                ' in sequence.
                query &= DaQueryComEdicaoC_Modulo(53, "Liberdade e responsabilidade democráticas", "CP_1")
                query &= DaQueryComEdicaoC_Modulo(54, "Processos sociais de mudança", "CP_2")
                query &= DaQueryComEdicaoC_Modulo(55, "Reflexão e critica", "CP_3")
                query &= DaQueryComEdicaoC_Modulo(56, "Processos identitários", "CP_4")
                query &= DaQueryComEdicaoC_Modulo(57, "Deontologia e princípios éticos", "CP_5")
                query &= DaQueryComEdicaoC_Modulo(58, "Tolerância e mediação", "CP_6")
                query &= DaQueryComEdicaoC_Modulo(59, "Processos e técnicas de negociação", "CP_7")
                query &= DaQueryComEdicaoC_Modulo(60, "Construção de projectos pessoais e sociais", "CP_8")

                query &= DaQueryComEdicaoC_Modulo(61, "Equipamentos - princípios de funcionamento", "STC_1")
                query &= DaQueryComEdicaoC_Modulo(62, "Sistemas ambientais", "STC_2")
                query &= DaQueryComEdicaoC_Modulo(63, "Saúde - comportamentos e instituições", "STC_3")
                query &= DaQueryComEdicaoC_Modulo(64, "Relações económicas", "STC_4")
                query &= DaQueryComEdicaoC_Modulo(65, "Redes de informação e comunicação", "STC_5")
                query &= DaQueryComEdicaoC_Modulo(66, "Modelos de urbanismo e mobilidade", "STC_6")
                query &= DaQueryComEdicaoC_Modulo(67, "Sociedade, tecnologia e ciência - fundamentos", "STC_7")

                query &= DaQueryComEdicaoC_Modulo(68, "Equipamentos - impactos culturais e comunicacionais", "CLC_1")
                query &= DaQueryComEdicaoC_Modulo(69, "Culturas ambientais", "CLC_2")
                query &= DaQueryComEdicaoC_Modulo(70, "Saúde - língua e comunicação", "CLC_3")
                query &= DaQueryComEdicaoC_Modulo(71, "Comunicação nas organizações", "CLC_4")
                query &= DaQueryComEdicaoC_Modulo(72, "Cultura, comunicação e média", "CLC_5")
                query &= DaQueryComEdicaoC_Modulo(73, "Culturas de urbanismo e mobilidade", "CLC_6")
                query &= DaQueryComEdicaoC_Modulo(74, "Fundamentos de cultura língua e comunicação", "CLC_7")

                ' The whole list goes to the server in one ExecuteSQL call. If it throws, the
                ' Designacao column from the earlier batch is already present, so the guard at the
                ' top keeps later runs from sending the updates again.
                ExecuteSQL(SubsonicProviderHelpers.Efa, query)

            Catch ex As Exception
                ' The label is passed as Tipo, so it becomes the heading of both the event-log
                ' entry and the list entry.
                EscreveLogErro("Altera designações modulos", ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Adds the nullable integer Cod_MISI to M_Turma when it is missing; existing rows get NULL.
    ''' </summary>
    Private Sub Actualiza_2010_10_22()
        Dim query As String

        If Not VerificaExisteCampoTabela("M_Turma", "Cod_MISI") Then
            Try
                ' M_turma - Cod_MISI
                query = "ALTER TABLE M_Turma ADD Cod_MISI INT NULL"
                ExecuteSQL(SubsonicProviderHelpers.Efa, query)

            Catch ex As Exception
                EscreveLogErro("Adiciona coluna Cod_Misi", ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Three separately guarded steps, each with its own Try, so a failure in one does not stop the
    ''' next. The guard calls themselves run outside the Try blocks.
    ''' </summary>
    Private Sub Actualiza_2010_10_25()
        Dim query As String = ""
        ' This check gates only the new column. The date conversion below is gated on the type of
        ' Fim, so if the conversion failed, a later run tries it again.
        If (Not VerificaExisteCampoTabela("M_Turma", "Fk_ProfessorDirectorTurma")) Then
            Try

                query = "ALTER TABLE M_Turma ADD FK_ProfessorDirectorTurma INT NULL"

                ExecuteSQL(SubsonicProviderHelpers.Efa, query)

            Catch ex As Exception
                EscreveLogErro("Adiciona Fk_ProfessorDirectorTurma e muda colunas para datetime.", ex.Message)
            End Try
        End If
        ' DaTipoColuna returns the upper-cased type name, for example datetime becomes DATETIME.
        ' It returns "" when the column is absent, so a missing Fim column also enters this
        ' branch.
        If DaTipoColuna("M_Turma", "Fim") <> "DATETIME" Then
            Try

                ' CONVERT style 105 reads day-month-year text separated by dashes. The values are
                ' rewritten first so that the later ALTER COLUMN meets convertible data. A value
                ' that does not parse makes ExecuteSQL throw, and the type changes below are then
                ' not sent.
                query = "UPDATE M_Turma SET Inicio = CONVERT(DATETIME, Inicio, 105) "
                query &= "UPDATE M_Turma SET Fim = CONVERT(DATETIME, Fim, 105)"
                ExecuteSQL(SubsonicProviderHelpers.Efa, query)

                ' The guard tests only Fim, so Inicio is treated as converted whenever Fim already
                ' has the DATETIME type.
                query = "ALTER TABLE M_Turma ALTER COLUMN Inicio DATETIME "
                query &= "ALTER TABLE M_Turma ALTER COLUMN Fim DATETIME"
                ExecuteSQL(SubsonicProviderHelpers.Efa, query)

            Catch ex As Exception
                EscreveLogErro("Adiciona Fk_ProfessorDirectorTurma e muda colunas para datetime.", ex.Message)
            End Try
        End If
        ' The presence of DataSituacao stands in for all six columns added below; the other five
        ' are never checked one by one.
        If (Not VerificaExisteCampoTabela("M_Matricula", "DataSituacao")) Then

            Try
                ' The six ADD statements form one batch. Fk_Situacao is set in a separate batch
                ' afterwards so that the new column exists when that UPDATE compiles.
                query = "ALTER TABLE M_Matricula ADD DataSituacao DATETIME NULL "
                query &= "ALTER TABLE M_Matricula ADD Fk_Situacao INT NULL "
                query &= "ALTER TABLE M_Matricula ADD DataFinalizacaoCurso DATETIME NULL "
                query &= "ALTER TABLE M_Matricula ADD TemComputador BIT NULL "
                query &= "ALTER TABLE M_Matricula ADD TemInternet BIT NULL "
                query &= "ALTER TABLE M_Matricula ADD FK_EncarregadoEduc INT NULL"
                ExecuteSQL(SubsonicProviderHelpers.Efa, query)

                ' Every existing enrolment gets Fk_Situacao 1. The column has no default, so rows
                ' inserted later get whatever the inserting code supplies.
                query = "UPDATE M_Matricula SET Fk_Situacao = 1"
                ExecuteSQL(SubsonicProviderHelpers.Efa, query)

                ' Same style 105 rewrite as for M_Turma, done before Data's type changes. If it
                ' throws, the six new columns already exist, and the guard above skips this whole
                ' block on later runs.
                query = "UPDATE M_Matricula SET Data = CONVERT(DATETIME, Data, 105) "
                ExecuteSQL(SubsonicProviderHelpers.Efa, query)

                query = "ALTER TABLE M_Matricula ALTER COLUMN Data DATETIME"
                ExecuteSQL(SubsonicProviderHelpers.Efa, query)

            Catch ex As Exception
                EscreveLogErro("Adiciona colunas a matricula.", ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Creates the Aprender com Autonomia tables, seeds three modules and links them to qualifying
    ''' classes, then separately adds S_Sumario.TipoModulo. Because the Exit Sub tests the first
    ''' table, the TipoModulo step is also skipped on every run once that table exists.
    ''' </summary>
    Private Sub Actualiza_2010_11_03()
        Dim query As String

        If VerificaExisteTabela("C_Modulos_AprenderComAutonomia") Then Exit Sub

        Try

            ' C_Modulos_AprenderComAutonomia
            query = "CREATE TABLE [dbo].[C_Modulos_AprenderComAutonomia](" &
                "[Pk_Modulo_AprenderComAutonomia] [int] IDENTITY(1,1) NOT NULL, " &
                "[Designacao] [nvarchar](250) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " &
                "[CargaHoraria] [float] NULL, " &
                "CONSTRAINT [PK_C_Modulos_AprenderComAutonomia] PRIMARY KEY CLUSTERED " &
                "(" &
                "[Pk_Modulo_AprenderComAutonomia] Asc" &
                ") ON [PRIMARY]" &
                ") ON [PRIMARY]"
            ExecuteSQL(SubsonicProviderHelpers.Efa, query)

            ' The three modules are inserted with CargaHoraria 0 in one batch. Their identity
            ' values are then looked up by Designacao instead of being assumed.
            query = "INSERT INTO C_Modulos_AprenderComAutonomia (Designacao, CargaHoraria) VALUES ('Integração', 0) "
            query &= "INSERT INTO C_Modulos_AprenderComAutonomia (Designacao, CargaHoraria) VALUES ('Relacionamento Interpessoal', 0) "
            query &= "INSERT INTO C_Modulos_AprenderComAutonomia (Designacao, CargaHoraria) VALUES ('Aprender a Aprender', 0)"
            ExecuteSQL(SubsonicProviderHelpers.Efa, query)
            'aprender com autonomia
            Dim Integracao As Integer = CInt(GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Modulo_AprenderComAutonomia FROM C_Modulos_AprenderComAutonomia WHERE Designacao = 'Integração'").Tables(0).Rows(0).Item(0))
            Dim RelacionamentoInterpessoal As Integer = CInt(GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Modulo_AprenderComAutonomia FROM C_Modulos_AprenderComAutonomia WHERE Designacao = 'Relacionamento Interpessoal'").Tables(0).Rows(0).Item(0))
            Dim AprenderAAprender As Integer = CInt(GetDataSet(SubsonicProviderHelpers.Efa, "SELECT Pk_Modulo_AprenderComAutonomia FROM C_Modulos_AprenderComAutonomia WHERE Designacao = 'Aprender a Aprender'").Tables(0).Rows(0).Item(0))


            ' One row per class, module and Turno; the loop below fills it.
            query = "CREATE TABLE [dbo].[M_ModuloTurma_AprenderComAutonomia](" &
                "[Pk_ModuloTurmaAprenderComAutonomia] [int] IDENTITY(1,1) NOT NULL, " &
                "[Fk_Turma] [int] NOT NULL, " &
                "[Fk_Modulo_AprenderComAutonomia] [int] NOT NULL, " &
                "[Turno] [int] NOT NULL, " &
                "CONSTRAINT [PK_M_ModuloTurma_AprenderComAutonomia] PRIMARY KEY CLUSTERED " &
                "(" &
                "[Pk_ModuloTurmaAprenderComAutonomia] Asc" &
                ") ON [PRIMARY]" &
                ") ON [PRIMARY]"
            ExecuteSQL(SubsonicProviderHelpers.Efa, query)

            ' Holds teacher assignments per class module with Inicio and Fim. It is created empty.
            query = "CREATE TABLE [dbo].[M_ProfessorModulo_AprenderComAutonomia](" &
                "[Pk_ProfessorModulo_AprenderComAutonomia] [int] IDENTITY(1,1) NOT NULL, " &
                "[Fk_ModuloTurma_AprenderComAutonomia] [int] NOT NULL, " &
                "[Fk_Professor] [int] NULL, " &
                "[Inicio] [datetime] NOT NULL, " &
                "[Fim] [datetime] NOT NULL, " &
                "[Activo] [bit] NULL, " &
                "CONSTRAINT [PK_Table_1] PRIMARY KEY CLUSTERED " &
                "(" &
                "[Pk_ProfessorModulo_AprenderComAutonomia] Asc" &
                ") ON [PRIMARY]" &
                ") ON [PRIMARY]"
            ExecuteSQL(SubsonicProviderHelpers.Efa, query)

            ' Picks classes whose course has Niveis other than '4'. A course with NULL Niveis is
            ' excluded as well, because a comparison with NULL is not true.
            query = "SELECT * FROM M_Turma WHERE Fk_Curso IN (SELECT Pk_Curso FROM C_Curso WHERE Niveis <> '4')"
            Dim dt As DataTable = GetDataSet(SubsonicProviderHelpers.Efa, query).Tables(0)

            ' Each qualifying class gets three rows, one per seeded module, all with Turno 1. For
            ' class 7 and module ids 1, 2 and 3 this inserts (7,1,1), (7,2,1) and (7,3,1). Each
            ' class is sent as its own batch, so a failure partway leaves the earlier classes
            ' linked.
            For Each dr As DataRow In dt.Rows
                query = "INSERT INTO M_ModuloTurma_AprenderComAutonomia (Fk_Turma, Fk_Modulo_AprenderComAutonomia, Turno) VALUES (" & CInt(dr("Pk_Turma")) & ", " & Integracao & ", 1) "
                query &= "INSERT INTO M_ModuloTurma_AprenderComAutonomia (Fk_Turma, Fk_Modulo_AprenderComAutonomia, Turno) VALUES (" & CInt(dr("Pk_Turma")) & ", " & RelacionamentoInterpessoal & ", 1) "
                query &= "INSERT INTO M_ModuloTurma_AprenderComAutonomia (Fk_Turma, Fk_Modulo_AprenderComAutonomia, Turno) VALUES (" & CInt(dr("Pk_Turma")) & ", " & AprenderAAprender & ", 1)"
                ExecuteSQL(SubsonicProviderHelpers.Efa, query)

            Next

            ' Created last, with Data stored as varchar(50) rather than datetime. If an earlier
            ' statement in this Try fails, this table is not created, and the table check at the
            ' top prevents a retry.
            query = "CREATE TABLE [dbo].[M_LinhaMatriculaAprenderComAutonomia](" &
                "[Pk_LinhaMatriculaAprenderComAutonomia] [int] IDENTITY(1,1) NOT NULL, " &
                "[Fk_Matricula] [int] NOT NULL, " &
                "[Fk_ModuloTurma_AprenderComAutonomia] [int] NOT NULL, " &
                "[Certificacao] [bit] NULL, " &
                "[Data] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " &
                "[AvaliacaoDescritiva] [varchar](500) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " &
                "CONSTRAINT [PK_LinhaMatriculaAprenderComAutonomia] PRIMARY KEY CLUSTERED " &
                "(" &
                "[Pk_LinhaMatriculaAprenderComAutonomia] Asc" &
                ") ON [PRIMARY]" &
                ") ON [PRIMARY]"
            ExecuteSQL(SubsonicProviderHelpers.Efa, query)

        Catch ex As Exception
            EscreveLogErro("Adiciona modulos Aprender com Autunomia", ex.Message)
        End Try

        Try

            ' Runs in its own Try, so it still runs when the table block above has thrown.
            If Not VerificaExisteCampoTabela("S_Sumario", "TipoModulo") Then
                ' S_Sumario - TipoModulo
                query = "ALTER TABLE S_Sumario ADD TipoModulo NVARCHAR (250) NULL"
                ExecuteSQL(SubsonicProviderHelpers.Efa, query)
            End If

        Catch ex As Exception
            EscreveLogErro("Adiciona TipoModulo", ex.Message)
        End Try

    End Sub

#Region "Funçoes Auxiliares"

    Private Function DaQueryComEdicaoC_Modulo(ByVal Pk_Modulo As Integer, ByVal Designcao As String, ByVal Abreviatura As String) As String
        ' Builds one UPDATE with a trailing space so that several can be joined into one batch.
        ' Designcao and Abreviatura are placed between single quotes exactly as given, so they
        ' must not contain a single quote.
        DaQueryComEdicaoC_Modulo = "UPDATE C_Modulo SET Designacao = '" & Designcao & "', CodigoDesignativo = '" & Abreviatura & "' WHERE (PK_Modulo = " & Pk_Modulo & ") "
    End Function

    ''' <summary>
    ''' Looks up a base table of that exact name in INFORMATION_SCHEMA.TABLES, so views do not
    ''' count, passing the name as a parameter. No schema filter is applied, so a matching table in
    ''' any schema returns True.
    ''' </summary>
    Private Function VerificaExisteTabela(ByVal nomeTabela As String) As Boolean
        Dim Query As String = "SELECT * "
        Query &= "FROM INFORMATION_SCHEMA.TABLES "
        Query &= "WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = @NomeTabela) "
        ' The ORDER BY does not affect the row count that decides the result.
        Query &= "ORDER BY TABLE_TYPE "

        Dim dt As DataTable = InovarMais.Core.SQL.Q(SubsonicProviderHelpers.Efa, Query, InovarMais.Core.SQL.Parameter(Of String)("NomeTabela", nomeTabela))

        Return dt.Rows.Count <> 0

    End Function

    ''' <summary>
    ''' Reads DATA_TYPE for the column from INFORMATION_SCHEMA.COLUMNS. Maximum Length is selected
    ''' but never read. If tables of that name exist in several schemas, the first row returned
    ''' decides.
    ''' </summary>
    Private Function DaTipoColuna(tabela As String, coluna As String) As String
        Dim Query As String = "SELECT data_type 'Tipo', character_maximum_length 'Maximum Length' FROM information_schema.columns WHERE table_name = @Tabela AND column_name = @Coluna"

        Dim dt As DataTable = InovarMais.Core.SQL.Q(SubsonicProviderHelpers.Efa, Query, InovarMais.Core.SQL.Parameter(Of String)("Tabela", tabela), InovarMais.Core.SQL.Parameter(Of String)("Coluna", coluna))

        ' "" never equals an upper-cased type name, so callers comparing against a type treat a
        ' missing column as a mismatch.
        If dt.Rows.Count = 0 Then Return ""

        Dim dr As DataRow = dt.Rows(0)
        Dim Tipo = dr("Tipo")

        Return CStr(Tipo).ToUpper
    End Function

    ''' <summary>
    ''' Returns True when at least one row in INFORMATION_SCHEMA.COLUMNS matches both the table name
    ''' and the column name.
    ''' </summary>
    Private Function VerificaExisteCampoTabela(ByVal nomeTabela As String, ByVal Campo As String) As Boolean
        Dim Query As String = "SELECT * "
        Query &= "FROM INFORMATION_SCHEMA.COLUMNS "
        Query &= "WHERE (TABLE_NAME = @NomeTabela) AND (COLUMN_NAME = @Campo) "
        Try

            Dim dt As DataTable = InovarMais.Core.SQL.Q(SubsonicProviderHelpers.Efa, Query, InovarMais.Core.SQL.Parameter(Of String)("NomeTabela", nomeTabela), InovarMais.Core.SQL.Parameter(Of String)("Campo", Campo))

            If dt.Rows.Count = 0 Then
                Return False
            End If

            Return True

        Catch ex As Exception
            ' An exception during the lookup is reported as the column existing, so callers that
            ' add missing columns skip the ALTER instead of attempting it.
            Return True
        End Try
    End Function


    ''' <summary>
    ''' Adds Campo to Tabela using Tamanho as the full type text, for example "INT NULL", and
    ''' returns True only when it sent the ALTER. The names are concatenated into the SQL, and
    ''' exceptions from ExecuteSQL propagate to the caller.
    ''' </summary>
    Private Function CriaCampo(ByVal Campo As String, ByVal Tabela As String, ByVal Tamanho As String) As Boolean
        If VerificaExisteCampoTabela(Tabela, Campo) = True Then
            CriaCampo = False
        Else
            Dim Query As String = ""

            ' Campo 
            Query = "ALTER TABLE " & Tabela & " ADD " & Campo & "  " & Tamanho & " "
            ExecuteSQL(SubsonicProviderHelpers.Efa, Query)

            CriaCampo = True
        End If
    End Function

    ''' <summary>
    ''' Renames a column with sp_rename using the COLUMN object type and "Tabela.CampoAntigo" as the
    ''' object name. It does nothing when the old column is not found, and errors are logged rather
    ''' than thrown.
    ''' </summary>
    Private Sub AlteraNomeCampoNaTabela(ByVal NomeTabela As String, NomeCampoAntigo As String, NomeCampoNovo As String)
        Try


            If VerificaExisteCampoTabela(NomeTabela, NomeCampoAntigo) Then
                Dim query As String = "EXEC sp_rename @ObjName, @NewName, 'COLUMN'"
                InovarMais.Core.SQL.X(SubsonicProviderHelpers.Efa, query, InovarMais.Core.SQL.Parameter(Of String)("ObjName", NomeTabela & "." & NomeCampoAntigo), InovarMais.Core.SQL.Parameter(Of String)("NewName", NomeCampoNovo))
            End If

        Catch ex As Exception
            EscreveLogErro("Alterar Nome Campos", ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Moves a table's identity seed to Seed only when no existing row has Campo at or above Seed.
    ''' For example, Seed 1000 with an existing key of 1200 leaves the identity unchanged.
    ''' </summary>
    Private Sub AlteraSeedTabela(ByVal NomeTabela As String, ByVal Campo As String, ByVal Seed As Integer)
        Dim Query As String
        Dim MyData As DataSet
        Dim Total As Integer

        ' Verificar a o ultimo valor da tabela
        Query = "SELECT " & Campo & " FROM " & NomeTabela & " WHERE (" & Campo & " >= " & Seed & ") GROUP BY " & Campo & ""
        MyData = GetDataSet(SubsonicProviderHelpers.Efa, Query)
        Total = MyData.Tables(0).Rows.Count

        If Total = 0 Then
            ' Alterar o Seed da tabela
            Query = "dbcc checkident(" & NomeTabela & ", reseed, " & Seed & ")"
            ExecuteSQL(SubsonicProviderHelpers.Efa, Query)
        End If

    End Sub

    ''' <summary>
    ''' Writes Entry to a Windows event log, registering AppName as a source of LogName the first
    ''' time it is used. Any exception, including one from source creation, is swallowed and
    ''' returned as False.
    ''' </summary>
    Private Function WriteToEventLog(ByVal Entry As String, Optional ByVal AppName As String = "VB.NET Application", Optional ByVal EventType As EventLogEntryType = EventLogEntryType.Error, Optional ByVal LogName As String = "Application") As Boolean
        Dim objEventLog As New EventLog()
        Try
            'Register the App as an Event Source
            If Not EventLog.SourceExists(AppName) Then
                EventLog.CreateEventSource(AppName, LogName)
            End If

            objEventLog.Source = AppName

            objEventLog.WriteEntry(Entry, EventType)
            Return True
        Catch Ex As Exception
            Return False
        Finally
            ' The EventLog component is disposed whether or not the write succeeded.
            objEventLog.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Returns the highest Versao for the school, with the dots removed and the result cast to an
    ''' integer, or 0 when the school has no rows. A Versao containing characters other than digits
    ''' and dots makes the cast throw.
    ''' </summary>
    Private Function DaVersaoBaseDados(ByVal IDEscola As Integer) As Integer
        Dim Query As String
        Dim MyData As DataSet

        Query = "SELECT CASE WHEN (MAX(Versao) IS NULL) THEN 0 ELSE MAX(CAST(REPLACE(Versao, '.', '') AS INT)) END AS Versao "
        Query &= "FROM D_Versao "
        Query &= "WHERE (FK_Escola = " & IDEscola & ") "

        MyData = GetDataSet(SubsonicProviderHelpers.Efa, Query)
        If MyData.Tables(0).Rows.Count = 0 Then
            Return 0
        Else
            Return CInt(MyData.Tables(0).Rows(0).Item(0))
        End If
    End Function

    ''' <summary>
    ''' Fills a new DataSet from the query. SqlDataAdapter.Fill opens and closes the connection
    ''' itself when it is closed. Callers read Tables(0).
    ''' </summary>
    Private Function GetDataSet(ByVal connectionString As String, ByVal query As String) As System.Data.DataSet
        'Create the DataAdapter and DataSet
        Dim da As New SqlClient.SqlDataAdapter(query, connectionString)
        Dim ds As New DataSet
        ' Fill the DataSet
        da.Fill(ds)

        Return ds
    End Function

    ''' <summary>
    ''' Opens a new connection per call and runs the text with ExecuteNonQuery, so a string holding
    ''' several statements goes to the server as one batch. The Using blocks dispose the command and
    ''' connection even when it throws, and the exception reaches the caller.
    ''' </summary>
    Private Sub ExecuteSQL(ByVal connectionString As String, ByVal query As String)

        'Create the connection object
        Using dbConn As New SqlClient.SqlConnection(connectionString)
            'Create the command object
            Using dbComm As New SqlClient.SqlCommand(query, dbConn)
                'Open the connection 
                dbConn.Open()
                'Execute the query 
                dbComm.ExecuteNonQuery()
                'Close the connection   
                dbConn.Close()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Builds two messages that both start with Date.Now in the current culture's format: a
    ''' single-line one separated by " // " for the event log, and one with a blank line between
    ''' heading and error for ListaErrosActualizacaoWeb.
    ''' </summary>
    Private Sub EscreveLogErro(ByVal Tipo As String, ByVal Erro As String)
        Dim Mensagem As String = Date.Now & " // " & Tipo & " // " & Erro
        Dim MsgErro As String = Date.Now & " » EFA - " & Tipo & vbNewLine & vbNewLine & Erro

        WriteToEventLog(Mensagem, "EFA", EventLogEntryType.Error)

        ListaErrosActualizacaoWeb.Add(MsgErro)
    End Sub


    ''' <summary>
    ''' Builds a SQL IN list by prefixing every integer with ", ", appending valuesToInclude as
    ''' given, and then dropping the first two characters. For example, {3, 5} with "9" gives "(3,
    ''' 5, 9)".
    ''' </summary>
    Private Shared Function BuildIN(values As IEnumerable(Of Integer), Optional valuesToInclude As String = "") As String
        Dim val As String = ""
        For Each i As Integer In values
            val &= ", " & i
        Next

        If valuesToInclude <> "" Then
            val &= ", " & valuesToInclude
        End If

        ' With no values and nothing to include, val is "", so the method returns "(-1)" and the
        ' IN clause stays syntactically valid. A single value such as ", 7" has length 3 and
        ' passes.
        If val.Length < 3 Then
            Return "(-1)"
        End If

        Return "(" & val.Substring(2) & ")"
    End Function

#End Region

End Class

End Namespace
