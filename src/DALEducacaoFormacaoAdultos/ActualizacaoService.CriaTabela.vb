Namespace LorroTix.DALEducacaoFormacaoAdultos
Partial Friend Class ActualizacaoService

    ''' <summary>
    ''' Creates the named table in the Efa database when it does not exist yet, and for the
    ''' reference tables also inserts their standard rows. Names not listed in the Select Case do
    ''' nothing. Several cases also add foreign keys to tables created by other cases, so callers
    ''' must request names in dependency order. C_Curso, C_Disciplina, C_Nivel and C_Modulo must
    ''' exist before C_MatrizModularCurso. M_Turma, M_Matricula and C_Curso must exist before
    ''' M_ModuloUfcdTurma. M_AccaoUfcd, M_ModuloUfcdTurma, M_ModuloTurma and M_LinhaMatricula must
    ''' exist before M_LinhaMatriculaUfcd. M_ProfessorModulo and M_ProfessorUfcd must exist before
    ''' S_Sumario. Nothing is thrown to the caller; every failure ends in the log entry written in
    ''' the Catch.
    ''' </summary>
    Private Sub CriaTabela(ByVal NomeTabela As String)
        ' The statements of each case run as separate ExecuteSQL calls with no transaction around
        ' them. When one throws, every statement before it stays applied and every statement after
        ' it is skipped.
        Try
            ' The existence test looks only at NomeTabela and is the only guard against repeats,
            ' so seed rows and foreign keys are added only in the call that actually creates the
            ' table. If a later step of a case throws after its CREATE TABLE succeeded, a retry
            ' for the same name exits here. The remaining seed rows and constraints of that case
            ' are then never added unless the table is dropped first. A table that exists but is
            ' empty is likewise never seeded.
            If VerificaExisteTabela(NomeTabela) Then Exit Sub

            ' SQL holds one statement at a time. It is overwritten before every ExecuteSQL call,
            ' so no text carries over from one step to the next. The empty start value is never
            ' sent to the database: every case assigns SQL before its first ExecuteSQL, and Case
            ' Else leaves before any call. A new step must assign SQL and call ExecuteSQL as a
            ' pair. Calling ExecuteSQL twice without a new assignment resends the previous
            ' statement, and for an ADD CONSTRAINT that second run throws, because the name
            ' already exists.
            Dim SQL As String = ""

            ' Under the default Option Compare Binary, the name must match a Case literal exactly,
            ' including letter case. A name such as "c_curso" falls to Case Else and returns
            ' without creating anything or writing a log entry.
            Select Case NomeTabela
                '____________________________________________________________________________________
                Case "S_SumarioCargo"
                    ' Sumario is varchar(8000), the largest size a non-max varchar allows, while
                    ' S_Sumario.Sumario holds only 200. HoraInicio and HoraFim are text, so they
                    ' sort as strings: '9:00' comes after '10:00'. This method declares no foreign
                    ' key for Fk_Turma or Fk_Professor.
                    SQL = "CREATE TABLE [dbo].[S_SumarioCargo](" & _
                            "[Pk_SumarioCargo] [int] IDENTITY(1,1) NOT NULL, " & _
                            "[Fk_Turma] [int] NOT NULL, " & _
                            "[Fk_Professor] [int] NOT NULL, " & _
                            "[Data] [datetime] NOT NULL, " & _
                            "[HoraInicio] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " & _
                            "[HoraFim] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " & _
                            "[Sumario] [varchar](8000) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " & _
                            "CONSTRAINT [Pk_SumarioCargo] PRIMARY KEY CLUSTERED ([Pk_SumarioCargo] ASC) ON [PRIMARY]) ON [PRIMARY]"
                    ' S_SumarioCargo neither references nor is referenced by any other table in
                    ' this method, so it can be requested at any point in the order. The case is a
                    ' single statement, so it can never be left half done. Data is datetime NOT
                    ' NULL, so every insert needs a date. SQL Server's datetime cannot hold the
                    ' year-1 value of .NET DateTime.MinValue, so an unset date passed through
                    ' unchanged is refused. Text comparisons on Sumario follow the CI_AS
                    ' collation, so they ignore letter case but not accents.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    '____________________________________________________________________________________
                Case "D_Versao"
                    ' The primary key is declared without a constraint name, so SQL Server
                    ' generates one; dropping or altering it requires looking that name up first.
                    SQL = "CREATE TABLE [dbo].[D_Versao](" & _
                            "[PK_Versao] [int] IDENTITY(1,1) NOT NULL, " & _
                            "[FK_Escola] [int] NULL, " & _
                            "[Versao] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " & _
                            "[CreatedOn] [datetime] NULL, " & _
                            "[CreatedBy] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " & _
                            "[ModifiedOn] [datetime] NULL, " & _
                            "[ModifiedBy] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " & _
                            "PRIMARY KEY CLUSTERED ([PK_Versao] ASC) ON [PRIMARY]) ON [PRIMARY]"
                    ' D_Versao references no other table, and nothing in this method references
                    ' it, so its place in the order is free. Its text columns use the same
                    ' SQL_Latin1_General_CP1_CI_AS collation as the C_ and M_ tables, so Versao
                    ' and the CreatedBy and ModifiedBy values compare without regard to letter
                    ' case. All columns except the key are nullable, so a version row can exist
                    ' with only some fields filled.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    ' A single version row for FK_Escola 1 is written only when this call creates
                    ' the table; an existing D_Versao keeps whatever rows it already has.
                    ' GETDATE() takes the database server's clock, not the client's.
                    SQL = "INSERT INTO [dbo].[D_Versao] (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, '2009.001', GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA' )"
                    ' PK_Versao is left out of the column list, so the identity supplies it, and
                    ' in a table just created with IDENTITY(1,1) this first row gets 1. FK_Escola
                    ' is the literal 1, and no foreign key stands behind it, so nothing ties it to
                    ' a school row. Versao is text. Comparing versions with < or > therefore goes
                    ' character by character, which matches numeric order only while every part
                    ' keeps the same width as '2009.001'.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    '____________________________________________________________________________________
                Case "C_Curso"
                    ' Niveis is text, and the seed rows store it as C_Nivel keys separated by
                    ' spaces. For example, 'B1+2 (Escolar)' has '1 2', meaning C_Nivel rows B1 and
                    ' B2. CargaHorariaDisciplinaExtra is text as well ('40', '85'), so numeric
                    ' sums or comparisons need a conversion. As strings, '100' sorts before '40'.
                    SQL = "CREATE TABLE [dbo].[C_Curso](" & _
                            "[Pk_Curso] [int] IDENTITY(1,1) NOT NULL, " & _
                            "[Designacao] [varchar](200) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " & _
                            "[Niveis] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " & _
                            "[Profissional] [bit] NULL, " & _
                            "[Opcoes] [int] NOT NULL, " & _
                            "[NomeDisciplinaExtra] [varchar](200) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " & _
                            "[CargaHorariaDisciplinaExtra] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " & _
                            "CONSTRAINT [PK_Curso] PRIMARY KEY CLUSTERED ([Pk_Curso] ASC) ON [PRIMARY]) ON [PRIMARY]"
                    ' C_Curso references no other table, so it can run before C_Nivel,
                    ' C_Disciplina and C_Modulo, the other tables the matrix case needs. Foreign
                    ' keys that point at Pk_Curso are added later by other cases:
                    ' FK_MatrizModularCurso_Curso in the matrix case and FK_Turma_Curso in the
                    ' M_ModuloUfcdTurma case. Opcoes is NOT NULL with no default, while
                    ' Profissional is a nullable bit. An insert may therefore leave Profissional
                    ' NULL but must always give Opcoes. The seed gives both for every row, with
                    ' Opcoes values 0, 2 or 3.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    ' The seed is one string of statements joined only by spaces, with no
                    ' semicolons, which T-SQL accepts. Every fragment must keep its trailing
                    ' space, or the next keyword runs into the previous value and the whole string
                    ' fails. NOCHECK CONSTRAINT ALL and DISABLE TRIGGER ALL switch off constraint
                    ' checks and triggers for the inserts, and the last three statements switch
                    ' them back on. IDENTITY_INSERT ON lets the rows take explicit keys. SQL
                    ' Server allows it on only one table per session at a time, so the OFF at the
                    ' end has to run before another table's seed can turn it on.
                    SQL = "ALTER TABLE [dbo].[C_Curso] NOCHECK CONSTRAINT ALL " & _
                                "ALTER TABLE [dbo].[C_Curso] DISABLE TRIGGER    ALL " & _
                                "SET IDENTITY_INSERT [dbo].[C_Curso] ON " & _
                                "INSERT INTO [dbo].[C_Curso] ([Pk_Curso], [Designacao], [Niveis], [Profissional], [Opcoes], [NomeDisciplinaExtra], [CargaHorariaDisciplinaExtra]) VALUES (1, N'B1 (Escolar)', N'1', 0, 0, N'Aprender Com Autonomia', N'40') " & _
                                "INSERT INTO [dbo].[C_Curso] ([Pk_Curso], [Designacao], [Niveis], [Profissional], [Opcoes], [NomeDisciplinaExtra], [CargaHorariaDisciplinaExtra]) VALUES (2, N'B1 (Profissional)', N'1', 1, 0, N'Aprender Com Autonomia', N'40') " & _
                                "INSERT INTO [dbo].[C_Curso] ([Pk_Curso], [Designacao], [Niveis], [Profissional], [Opcoes], [NomeDisciplinaExtra], [CargaHorariaDisciplinaExtra]) VALUES (3, N'B2 (Escolar)', N'2', 0, 0, N'Aprender Com Autonomia', N'40') " & _
                                "INSERT INTO [dbo].[C_Curso] ([Pk_Curso], [Designacao], [Niveis], [Profissional], [Opcoes], [NomeDisciplinaExtra], [CargaHorariaDisciplinaExtra]) VALUES (4, N'B1+2 (Escolar)', N'1 2', 0, 0, N'Aprender Com Autonomia', N'40') " & _
                                "INSERT INTO [dbo].[C_Curso] ([Pk_Curso], [Designacao], [Niveis], [Profissional], [Opcoes], [NomeDisciplinaExtra], [CargaHorariaDisciplinaExtra]) VALUES (6, N'B3 (Escolar)', N'3', 0, 0, N'Aprender Com Autonomia', N'40') " & _
                                "INSERT INTO [dbo].[C_Curso] ([Pk_Curso], [Designacao], [Niveis], [Profissional], [Opcoes], [NomeDisciplinaExtra], [CargaHorariaDisciplinaExtra]) VALUES (7, N'B3 (Profissional)', N'3', 1, 0, N'Aprender Com Autonomia', N'40') " & _
                                "INSERT INTO [dbo].[C_Curso] ([Pk_Curso], [Designacao], [Niveis], [Profissional], [Opcoes], [NomeDisciplinaExtra], [CargaHorariaDisciplinaExtra]) VALUES (8, N'B2+3 (Escolar)', N'2 3', 0, 0, N'Aprender Com Autonomia', N'40') " & _
                                "INSERT INTO [dbo].[C_Curso] ([Pk_Curso], [Designacao], [Niveis], [Profissional], [Opcoes], [NomeDisciplinaExtra], [CargaHorariaDisciplinaExtra]) VALUES (9, N'B2+3 (Profissional)', N'2 3', 1, 0, N'Aprender Com Autonomia', N'40') " & _
                                "INSERT INTO [dbo].[C_Curso] ([Pk_Curso], [Designacao], [Niveis], [Profissional], [Opcoes], [NomeDisciplinaExtra], [CargaHorariaDisciplinaExtra]) VALUES (10, N'S-Tipo A (Escolar)', N'4', 0, 0, N'PRA', N'50') " & _
                                "INSERT INTO [dbo].[C_Curso] ([Pk_Curso], [Designacao], [Niveis], [Profissional], [Opcoes], [NomeDisciplinaExtra], [CargaHorariaDisciplinaExtra]) VALUES (11, N'S-Tipo A (Profissional)', N'4', 1, 2, N'PRA', N'85') " & _
                                "INSERT INTO [dbo].[C_Curso] ([Pk_Curso], [Designacao], [Niveis], [Profissional], [Opcoes], [NomeDisciplinaExtra], [CargaHorariaDisciplinaExtra]) VALUES (13, N'S-Tipo B (Escolar)', N'4', 0, 3, N'PRA', N'25') " & _
                                "INSERT INTO [dbo].[C_Curso] ([Pk_Curso], [Designacao], [Niveis], [Profissional], [Opcoes], [NomeDisciplinaExtra], [CargaHorariaDisciplinaExtra]) VALUES (14, N'S-Tipo B (Profissional)', N'4', 1, 2, N'PRA', N'70') " & _
                                "INSERT INTO [dbo].[C_Curso] ([Pk_Curso], [Designacao], [Niveis], [Profissional], [Opcoes], [NomeDisciplinaExtra], [CargaHorariaDisciplinaExtra]) VALUES (15, N'S-Tipo C (Escolar)', N'4', 0, 3, N'PRA', N'15') " & _
                                "INSERT INTO [dbo].[C_Curso] ([Pk_Curso], [Designacao], [Niveis], [Profissional], [Opcoes], [NomeDisciplinaExtra], [CargaHorariaDisciplinaExtra]) VALUES (16, N'S-Tipo C (Profissional)', N'4', 1, 0, N'PRA', N'65') " & _
                    "SET IDENTITY_INSERT [dbo].[C_Curso] OFF " & _
                    "ALTER TABLE [dbo].[C_Curso] CHECK CONSTRAINT ALL " & _
                    "ALTER TABLE [dbo].[C_Curso] ENABLE TRIGGER    ALL "
                    ' Keys 5 and 12 are not used. An explicit key above the current identity value
                    ' moves the identity up, so the next course inserted without a key gets 17
                    ' (highest seeded key 16 plus 1). These keys are the Fk_Curso values seeded in
                    ' C_MatrizModularCurso, so renumbering a row here breaks those rows.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    '____________________________________________________________________________________
                Case "C_Disciplina"
                    ' C_Disciplina.Niveis is nullable and twice as wide as C_Curso.Niveis (100
                    ' characters against 50). It uses the same space-separated list of C_Nivel
                    ' keys, for example '1 2 3' for subjects at B1, B2 and B3. Because the list is
                    ' plain text, finding the subjects of level 2 means matching '2' inside it. A
                    ' bare LIKE '%2%' would also match a later key such as 12. Designacao and
                    ' Abreviatura are NOT NULL, so both must be given on every insert.
                    SQL = "CREATE TABLE [dbo].[C_Disciplina](" & _
                            "[Pk_Disciplina] [int] IDENTITY(1,1) NOT NULL, " & _
                            "[Designacao] [varchar](200) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " & _
                            "[Abreviatura] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " & _
                            "[Niveis] [varchar](100) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " & _
                            "CONSTRAINT [PK_Disciplina] PRIMARY KEY CLUSTERED ([Pk_Disciplina] ASC) ON [PRIMARY]) ON [PRIMARY]"
                    ' C_Disciplina has no outgoing foreign key. The only constraint that points at
                    ' it, FK_Modulo_Disciplina on C_Modulo, is added in the C_MatrizModularCurso
                    ' case, so this case can run before or after C_Modulo. The seed sent next is a
                    ' separate call, so a successful CREATE stands even if the seed is refused.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)


                    ' Keys 2 to 5 are the subjects for levels '1 2 3', and keys 9 to 11 are those
                    ' for level '4'. Keys 1 and 6 to 8 are unused, and the next generated key is
                    ' 12. C_Modulo.Fk_Disciplina is seeded with exactly these seven keys, so they
                    ' must not change.
                    SQL = "ALTER TABLE [dbo].[C_Disciplina] NOCHECK CONSTRAINT ALL " & _
                                "ALTER TABLE [dbo].[C_Disciplina] DISABLE TRIGGER    ALL " & _
                                "SET IDENTITY_INSERT [dbo].[C_Disciplina] ON " & _
                                "INSERT INTO [dbo].[C_Disciplina] ([Pk_Disciplina], [Designacao], [Abreviatura], [Niveis]) VALUES (2, N'Cidadania e Empregabilidade', N'(CE)', N'1 2 3') " & _
                                "INSERT INTO [dbo].[C_Disciplina] ([Pk_Disciplina], [Designacao], [Abreviatura], [Niveis]) VALUES (3, N'Linguagem e Comunicação', N'(LC)', N'1 2 3') " & _
                                "INSERT INTO [dbo].[C_Disciplina] ([Pk_Disciplina], [Designacao], [Abreviatura], [Niveis]) VALUES (4, N'Matemática para a Vida', N'(MV)', N'1 2 3') " & _
                                "INSERT INTO [dbo].[C_Disciplina] ([Pk_Disciplina], [Designacao], [Abreviatura], [Niveis]) VALUES (5, N'Tecnologias da Informação e Comunicação', N'(TIC)', N'1 2 3') " & _
                                "INSERT INTO [dbo].[C_Disciplina] ([Pk_Disciplina], [Designacao], [Abreviatura], [Niveis]) VALUES (9, N'Cidadania e Profissionalidade', N'(CP)', N'4') " & _
                                "INSERT INTO [dbo].[C_Disciplina] ([Pk_Disciplina], [Designacao], [Abreviatura], [Niveis]) VALUES (10, N'Sociedade, Tecnologia e Ciência', N'(STC)', N'4') " & _
                                "INSERT INTO [dbo].[C_Disciplina] ([Pk_Disciplina], [Designacao], [Abreviatura], [Niveis]) VALUES (11, N'Cultura, Língua, Comunicação', N'(CLC)', N'4') " & _
                    "SET IDENTITY_INSERT [dbo].[C_Disciplina] OFF " & _
                    "ALTER TABLE [dbo].[C_Disciplina] CHECK CONSTRAINT ALL " & _
                    "ALTER TABLE [dbo].[C_Disciplina] ENABLE TRIGGER    ALL "
                    ' The names are written as N'' Unicode literals, but the columns are varchar
                    ' under a Latin1 code-page collation, so SQL Server converts each literal on
                    ' insert. The accented letters used here, such as ç and ã in 'Comunicação' and
                    ' á in 'Matemática', exist in that code page and are stored unchanged. The
                    ' collation is case-insensitive but accent-sensitive. A lookup for 'matemática
                    ' para a vida' finds key 4, while one for 'Matematica para a Vida' finds
                    ' nothing.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    '____________________________________________________________________________________
                Case "C_Nivel"
                    ' C_Nivel holds only a key and a name. C_Modulo.Fk_Nivel points at Pk_Nivel
                    ' through FK_C_Modulo_C_Nivel, which is added in the C_MatrizModularCurso
                    ' case. The Niveis text lists in C_Curso and C_Disciplina refer to the same
                    ' keys with no constraint at all. Once that key is enforced, deleting a level
                    ' still used by a C_Modulo row is refused. Nothing checks the Niveis lists.
                    SQL = "CREATE TABLE [dbo].[C_Nivel](" & _
                            "[Pk_Nivel] [int] IDENTITY(1,1) NOT NULL, " & _
                            "[Designacao] [varchar](100) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " & _
                            "CONSTRAINT [PK_C_Nivel] PRIMARY KEY CLUSTERED ([Pk_Nivel] ASC) ON [PRIMARY]) ON [PRIMARY]"
                    ' Designacao is varchar(100) NOT NULL, but the seeded names are short codes of
                    ' one or two characters. A lookup by name must match 'B1', 'B2', 'B3' or 'S'
                    ' exactly, apart from letter case, which the CI collation ignores.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    ' Keys 1 to 4 (B1, B2, B3, S) are the numbers used in C_Curso.Niveis,
                    ' C_Disciplina.Niveis and C_Modulo.Fk_Nivel, and the next generated key is 5.
                    SQL = "ALTER TABLE [dbo].[C_Nivel] NOCHECK CONSTRAINT ALL " & _
                                "ALTER TABLE [dbo].[C_Nivel] DISABLE TRIGGER    ALL " & _
                                "SET IDENTITY_INSERT [dbo].[C_Nivel] ON " & _
                                "INSERT INTO [dbo].[C_Nivel] ([Pk_Nivel], [Designacao]) VALUES (1, N'B1') " & _
                                "INSERT INTO [dbo].[C_Nivel] ([Pk_Nivel], [Designacao]) VALUES (2, N'B2') " & _
                                "INSERT INTO [dbo].[C_Nivel] ([Pk_Nivel], [Designacao]) VALUES (3, N'B3') " & _
                                "INSERT INTO [dbo].[C_Nivel] ([Pk_Nivel], [Designacao]) VALUES (4, N'S') " & _
                    "SET IDENTITY_INSERT [dbo].[C_Nivel] OFF " & _
                    "ALTER TABLE [dbo].[C_Nivel] CHECK CONSTRAINT ALL " & _
                    "ALTER TABLE [dbo].[C_Nivel] ENABLE TRIGGER    ALL "
                    ' Each INSERT lists Pk_Nivel explicitly, which SQL Server accepts only while
                    ' IDENTITY_INSERT is ON for this table. C_Curso rows 10 to 16 list '4' in
                    ' Niveis, which is the row named 'S' here, while rows 1 to 9 use keys 1 to 3
                    ' alone or in pairs.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    '____________________________________________________________________________________
                Case "C_Modulo"
                    ' C_Modulo is created without foreign keys, even though Fk_Nivel and
                    ' Fk_Disciplina point at C_Nivel and C_Disciplina. Both constraints are added
                    ' in the C_MatrizModularCurso case. Where C_Modulo exists but that case never
                    ' ran or stopped early, the two columns accept any integer. CodigoDesignativo
                    ' has no unique constraint. The seed gives every row a distinct code, but
                    ' nothing refuses a duplicate later.
                    SQL = "CREATE TABLE [dbo].[C_Modulo](" & _
                            "[Pk_Modulo] [int] IDENTITY(1,1) NOT NULL, " & _
                            "[Fk_Nivel] [int] NOT NULL, " & _
                            "[Fk_Disciplina] [int] NOT NULL, " & _
                            "[CodigoDesignativo] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " & _
                            "[CargaHoraria] [int] NOT NULL, " & _
                            "CONSTRAINT [PK_Modulo] PRIMARY KEY CLUSTERED ([Pk_Modulo] ASC) ON [PRIMARY]) ON [PRIMARY]"
                    ' With no constraints on the table yet, the seed that follows does not need
                    ' C_Nivel or C_Disciplina to exist. Its NOCHECK CONSTRAINT ALL and DISABLE
                    ' TRIGGER ALL find nothing to switch off in a table created a moment before.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    ' Modules 1 to 74 are numbered with no gaps, so the next generated key is 75.
                    ' Levels 1 and 2 have four modules A to D per subject. Level 2 and level 3 add
                    ' LC modules LEA and LEB (keys 25, 26, 43, 44). Level 4 has eight CP modules
                    ' and seven each of STC and CLC. CargaHoraria is 25 at levels 1 and 2 and 50
                    ' at levels 3 and 4. That gives level 1: 16 x 25 = 400 hours, level 2: 18 x 25
                    ' = 450, level 3: 18 x 50 = 900, level 4: 22 x 50 = 1100. Pk_Modulo values are
                    ' the Fk_Modulo values seeded in C_MatrizModularCurso.
                    SQL = "ALTER TABLE [dbo].[C_Modulo] NOCHECK CONSTRAINT ALL " & _
                                "ALTER TABLE [dbo].[C_Modulo] DISABLE TRIGGER    ALL " & _
                                "SET IDENTITY_INSERT [dbo].[C_Modulo] ON " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (1, 1, 2, N'CE1A', 25)  " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (2, 1, 2, N'CE1B', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (3, 1, 2, N'CE1C', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (4, 1, 2, N'CE1D', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (5, 1, 3, N'LC1A', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (6, 1, 3, N'LC1B', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (7, 1, 3, N'LC1C', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (8, 1, 3, N'LC1D', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (9, 1, 4, N'MV1A', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (10, 1, 4, N'MV1B', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (11, 1, 4, N'MV1C', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (12, 1, 4, N'MV1D', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (13, 1, 5, N'TIC1A', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (14, 1, 5, N'TIC1B', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (15, 1, 5, N'TIC1C', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (16, 1, 5, N'TIC1D', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (17, 2, 2, N'CE2A', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (18, 2, 2, N'CE2B', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (19, 2, 2, N'CE2C', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (20, 2, 2, N'CE2D', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (21, 2, 3, N'LC2A', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (22, 2, 3, N'LC2B', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (23, 2, 3, N'LC2C', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (24, 2, 3, N'LC2D', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (25, 2, 3, N'LC2LEA', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (26, 2, 3, N'LC2LEB', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (27, 2, 4, N'MV2A', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (28, 2, 4, N'MV2B', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (29, 2, 4, N'MV2C', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (30, 2, 4, N'MV2D', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (31, 2, 5, N'TIC2A', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (32, 2, 5, N'TIC2B', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (33, 2, 5, N'TIC2C', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (34, 2, 5, N'TIC2D', 25) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (35, 3, 2, N'CE3A', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (36, 3, 2, N'CE3B', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (37, 3, 2, N'CE3C', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (38, 3, 2, N'CE3D', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (39, 3, 3, N'LC3A', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (40, 3, 3, N'LC3B', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (41, 3, 3, N'LC3C', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (42, 3, 3, N'LC3D', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (43, 3, 3, N'LC3LEA', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (44, 3, 3, N'LC3LEB', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (45, 3, 4, N'MV3A', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (46, 3, 4, N'MV3B', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (47, 3, 4, N'MV3C', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (48, 3, 4, N'MV3D', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (49, 3, 5, N'TIC3A', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (50, 3, 5, N'TIC3B', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (51, 3, 5, N'TIC3C', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (52, 3, 5, N'TIC3D', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (53, 4, 9, N'CP4A', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (54, 4, 9, N'CP4B', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (55, 4, 9, N'CP4C', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (56, 4, 9, N'CP4D', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (57, 4, 9, N'CP4E', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (58, 4, 9, N'CP4F', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (59, 4, 9, N'CP4G', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (60, 4, 9, N'CP4H', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (61, 4, 10, N'STC4A', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (62, 4, 10, N'STC4B', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (63, 4, 10, N'STC4C', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (64, 4, 10, N'STC4D', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (65, 4, 10, N'STC4E', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (66, 4, 10, N'STC4F', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (67, 4, 10, N'STC4G', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (68, 4, 11, N'CLC4A', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (69, 4, 11, N'CLC4B', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (70, 4, 11, N'CLC4C', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (71, 4, 11, N'CLC4D', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (72, 4, 11, N'CLC4E', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (73, 4, 11, N'CLC4F', 50) " & _
                                "INSERT INTO [dbo].[C_Modulo] ([Pk_Modulo], [Fk_Nivel], [Fk_Disciplina], [CodigoDesignativo], [CargaHoraria]) VALUES (74, 4, 11, N'CLC4G', 50) " & _
                    "SET IDENTITY_INSERT [dbo].[C_Modulo] OFF " & _
                    "ALTER TABLE [dbo].[C_Modulo] CHECK CONSTRAINT ALL " & _
                    "ALTER TABLE [dbo].[C_Modulo] ENABLE TRIGGER    ALL "
                    ' Each CodigoDesignativo is the subject abbreviation without parentheses, then
                    ' the level number, then a letter. Key 47, for example, is 'MV3C':
                    ' Fk_Disciplina 4 is '(MV)', Fk_Nivel 3 is B3, and C is the third module of
                    ' that subject at that level. The rows fall into unbroken key ranges per
                    ' level: 1 to 16 for level 1, 17 to 34 for level 2, 35 to 52 for level 3 and
                    ' 53 to 74 for level 4. That is why the matrix seed can give a course a whole
                    ' level as one run of Fk_Modulo values.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    '____________________________________________________________________________________
                Case "C_MatrizModularCurso"
                    ' Each row links one course to one module, and a course's module list is every
                    ' row with its Fk_Curso. Only Pk_Matriz is unique, so the table accepts a
                    ' second row with the same Fk_Curso and Fk_Modulo pair. A sum of CargaHoraria
                    ' over a course's rows would then count that module twice.
                    SQL = "CREATE TABLE [dbo].[C_MatrizModularCurso](" & _
                            "[Pk_Matriz] [int] IDENTITY(1,1) NOT NULL, " & _
                            "[Fk_Curso] [int] NOT NULL, " & _
                            "[Fk_Modulo] [int] NOT NULL, " & _
                            "CONSTRAINT [PK_MatrizModularCurso] PRIMARY KEY CLUSTERED ([Pk_Matriz] ASC) ON [PRIMARY]) ON [PRIMARY]"
                    ' If this CREATE fails, the table does not exist and none of the ALTER
                    ' statements below run. C_Modulo is then also left without its two foreign
                    ' keys, since they are added only in this case, and a later call for this name
                    ' runs the whole case again.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    ' These two foreign keys belong to C_Modulo, not to the table just created, so
                    ' C_Modulo, C_Nivel and C_Disciplina must already exist. Constraint names are
                    ' unique per schema. If C_Modulo already carries FK_C_Modulo_C_Nivel, for
                    ' instance when only C_MatrizModularCurso was missing, this ADD throws and the
                    ' Catch logs it. In that case neither the matrix's own foreign keys nor its
                    ' seed rows are added.
                    SQL = "ALTER TABLE [dbo].[C_Modulo]  WITH NOCHECK ADD  CONSTRAINT [FK_C_Modulo_C_Nivel] FOREIGN KEY([Fk_Nivel]) " & _
                                "REFERENCES [dbo].[C_Nivel]([Pk_Nivel]) "
                    ' WITH NOCHECK means the existing C_Modulo rows are not compared with C_Nivel
                    ' here. If C_Nivel lacks any of rows 1 to 4, the ADD still succeeds and the
                    ' mismatch stays undetected. If C_Nivel does not exist at all, the ADD throws
                    ' because REFERENCES names a missing table, and the Catch logs it before any
                    ' matrix key is added.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    ' WITH NOCHECK added the constraint without checking existing rows. CHECK
                    ' CONSTRAINT then turns enforcement on for later inserts and updates, but it
                    ' does not recheck existing rows either, so SQL Server keeps the constraint
                    ' marked as not trusted. Every foreign key in this method is added with this
                    ' same two-step pair.
                    SQL = "ALTER TABLE [dbo].[C_Modulo] CHECK CONSTRAINT [FK_C_Modulo_C_Nivel]"
                    ' Once this runs, every later insert into C_Modulo, and every update of its
                    ' Fk_Nivel, must use a key present in C_Nivel. SQL Server's default NO ACTION
                    ' rule also applies in the other direction: deleting a C_Nivel row that a
                    ' C_Modulo row still references is refused.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    ' The second foreign key on C_Modulo is named FK_Modulo_Disciplina, without
                    ' the C_ prefixes used in FK_C_Modulo_C_Nivel. Dropping or checking it needs
                    ' this exact name; a name built from the first constraint's pattern does not
                    ' exist.
                    SQL = "ALTER TABLE [dbo].[C_Modulo]  WITH NOCHECK ADD  CONSTRAINT [FK_Modulo_Disciplina] FOREIGN KEY([Fk_Disciplina]) " & _
                                "REFERENCES [dbo].[C_Disciplina]([Pk_Disciplina]) "
                    ' This runs only after both statements for FK_C_Modulo_C_Nivel succeeded. If
                    ' C_Disciplina is missing, this ADD throws. C_Modulo then keeps the level key
                    ' without the subject key, and the matrix table stays without either of its
                    ' own keys.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    ' After this, inserting a module with Fk_Disciplina 1 fails, because the
                    ' C_Disciplina seed leaves key 1 unused, while Fk_Disciplina 2 is accepted.
                    ' Deleting a subject still used by a module is refused from here on.
                    SQL = "ALTER TABLE [dbo].[C_Modulo] CHECK CONSTRAINT [FK_Modulo_Disciplina]"
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    ' From here on, the statements alter the table created in this case. This is
                    ' the first statement of the case that names C_Curso, so a missing C_Curso
                    ' fails here, after both C_Modulo keys are already in place. The matrix table
                    ' then exists with no foreign keys and no rows.
                    SQL = "ALTER TABLE [dbo].[C_MatrizModularCurso]  WITH NOCHECK ADD  CONSTRAINT [FK_MatrizModularCurso_Curso] FOREIGN KEY([Fk_Curso]) " & _
                                "REFERENCES [dbo].[C_Curso]([Pk_Curso]) "
                    ' If this ADD succeeds and a later one fails, FK_MatrizModularCurso_Curso
                    ' stays on the matrix table even though the case did not finish. The seed rows
                    ' are then never inserted.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    ' With checking on, a later matrix row with Fk_Curso 5 or 12 fails, since the
                    ' C_Curso seed leaves those keys unused, while Fk_Curso 4 is accepted. A
                    ' course still listed in the matrix can no longer be deleted.
                    SQL = "ALTER TABLE [dbo].[C_MatrizModularCurso] CHECK CONSTRAINT [FK_MatrizModularCurso_Curso]"
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    ' Fk_Modulo is tied to C_Modulo, the same table that received two foreign keys
                    ' at the start of this case. Once this key is enabled, a matrix row with
                    ' Fk_Modulo 75 is refused until a module with that key exists, since the
                    ' C_Modulo seed ends at 74.
                    SQL = "ALTER TABLE [dbo].[C_MatrizModularCurso]  WITH NOCHECK ADD  CONSTRAINT [FK_MatrizModularCurso_Modulo] FOREIGN KEY([Fk_Modulo]) " & _
                                "REFERENCES [dbo].[C_Modulo]([Pk_Modulo]) "
                    ' This is the last ADD of the case. When it succeeds, all four foreign keys
                    ' named in this case exist, two on C_Modulo and two on the matrix table.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    SQL = "ALTER TABLE [dbo].[C_MatrizModularCurso] CHECK CONSTRAINT [FK_MatrizModularCurso_Modulo]"
                    ' After this, both keys of the matrix table are enforced. The seed that
                    ' follows switches them off with NOCHECK CONSTRAINT ALL and back on with CHECK
                    ' CONSTRAINT ALL, so they are on again once the seed finishes.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)


                    ' This seed disables the foreign keys added just above, so the rows are not
                    ' checked against C_Curso and C_Modulo. The closing CHECK CONSTRAINT ALL does
                    ' not recheck them either. The rows match only because they use the key values
                    ' seeded in the C_Curso and C_Modulo cases; if those tables already held other
                    ' rows, nothing here detects a dangling Fk_Curso or Fk_Modulo. Courses 1 and 2
                    ' get modules 1 to 16, all of level 1, so 16 x 25 = 400 hours. Course 4 (B1+2)
                    ' gets modules 1 to 34: 16 x 25 + 18 x 25 = 850 hours. Courses 8 and 9 (B2+3)
                    ' get 17 to 52: 18 x 25 + 18 x 50 = 1350 hours. Course 10 gets all 22 level-4
                    ' modules: 22 x 50 = 1100 hours. Courses 11 and 13 to 16 get subsets only;
                    ' course 16, for example, has modules 67 and 74. Pk_Matriz skips 85 to 118,
                    ' 170 to 171 and others, and the next generated key is 338.
                    SQL = "ALTER TABLE [dbo].[C_MatrizModularCurso] NOCHECK CONSTRAINT ALL " & _
                                "ALTER TABLE [dbo].[C_MatrizModularCurso] DISABLE TRIGGER    ALL " & _
                                "SET IDENTITY_INSERT [dbo].[C_MatrizModularCurso] ON " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (1, 1, 1) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (2, 1, 2) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (3, 1, 3) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (4, 1, 4) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (5, 1, 5) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (6, 1, 6) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (7, 1, 7) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (8, 1, 8) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (9, 1, 9) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (10, 1, 10) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (11, 1, 11) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (12, 1, 12) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (13, 1, 13) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (14, 1, 14) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (15, 1, 15) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (16, 1, 16) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (17, 2, 1) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (18, 2, 2) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (19, 2, 3) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (20, 2, 4) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (21, 2, 5) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (22, 2, 6) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (23, 2, 7) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (24, 2, 8) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (25, 2, 9) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (26, 2, 10) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (27, 2, 11) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (28, 2, 12) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (29, 2, 13) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (30, 2, 14) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (31, 2, 15) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (32, 2, 16) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (33, 3, 17) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (34, 3, 18) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (35, 3, 19) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (36, 3, 20) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (37, 3, 21) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (38, 3, 22) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (39, 3, 23) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (40, 3, 24) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (41, 3, 25) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (42, 3, 26) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (43, 3, 27) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (44, 3, 28) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (45, 3, 29) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (46, 3, 30) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (47, 3, 31) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (48, 3, 32) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (49, 3, 33) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (50, 3, 34) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (51, 4, 1) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (52, 4, 2) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (53, 4, 3) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (54, 4, 4) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (55, 4, 5) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (56, 4, 6) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (57, 4, 7) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (58, 4, 8) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (59, 4, 9) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (60, 4, 10) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (61, 4, 11) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (62, 4, 12) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (63, 4, 13) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (64, 4, 14) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (65, 4, 15) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (66, 4, 16) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (67, 4, 17) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (68, 4, 18) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (69, 4, 19) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (70, 4, 20) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (71, 4, 21) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (72, 4, 22) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (73, 4, 23) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (74, 4, 24) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (75, 4, 25) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (76, 4, 26) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (77, 4, 27) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (78, 4, 28) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (79, 4, 29) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (80, 4, 30) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (81, 4, 31) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (82, 4, 32) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (83, 4, 33) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (84, 4, 34) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (119, 6, 35) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (120, 6, 36) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (121, 6, 37) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (122, 6, 38) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (123, 6, 39) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (124, 6, 40) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (125, 6, 41) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (126, 6, 42) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (127, 6, 43) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (128, 6, 44) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (129, 6, 45) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (130, 6, 46) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (131, 6, 47) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (132, 6, 48) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (133, 6, 49) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (134, 6, 50) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (135, 6, 51) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (136, 6, 52) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (137, 7, 35) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (138, 7, 36) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (139, 7, 37) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (140, 7, 38) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (141, 7, 39) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (142, 7, 40) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (143, 7, 41) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (144, 7, 42) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (145, 7, 43) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (146, 7, 44) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (147, 7, 45) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (148, 7, 46) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (149, 7, 47) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (150, 7, 48) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (151, 7, 49) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (152, 7, 50) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (153, 7, 51) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (154, 7, 52) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (155, 8, 17) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (156, 8, 18) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (157, 8, 19) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (158, 8, 20) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (159, 8, 21) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (160, 8, 22) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (161, 8, 23) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (162, 8, 24) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (163, 8, 25) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (164, 8, 26) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (165, 8, 27) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (166, 8, 28) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (167, 8, 29) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (168, 8, 30) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (169, 8, 31) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (172, 8, 32) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (173, 8, 33) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (174, 8, 34) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (175, 8, 35) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (176, 8, 36) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (177, 8, 37) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (178, 8, 38) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (179, 8, 39) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (180, 8, 40) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (181, 8, 41) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (182, 8, 42) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (183, 8, 43) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (184, 8, 44) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (185, 8, 45) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (186, 8, 46) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (187, 8, 47) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (188, 8, 48) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (189, 8, 49) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (190, 8, 50) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (191, 8, 51) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (192, 8, 52) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (193, 9, 17) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (194, 9, 18) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (195, 9, 19) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (196, 9, 20) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (197, 9, 21) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (198, 9, 22) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (199, 9, 23) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (200, 9, 24) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (201, 9, 25) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (202, 9, 26) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (203, 9, 27) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (204, 9, 28) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (205, 9, 29) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (206, 9, 30) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (207, 9, 31) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (208, 9, 32) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (209, 9, 33) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (210, 9, 34) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (211, 9, 35) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (212, 9, 36) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (213, 9, 37) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (214, 9, 38) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (215, 9, 39) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (216, 9, 40) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (217, 9, 41) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (218, 9, 42) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (219, 9, 43) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (220, 9, 44) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (221, 9, 45) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (222, 9, 46) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (223, 9, 47) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (224, 9, 48) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (225, 9, 49) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (226, 9, 50) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (227, 9, 51) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (228, 9, 52) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (229, 10, 53) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (230, 10, 54) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (231, 10, 55) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (232, 10, 56) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (233, 10, 57) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (234, 10, 58) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (235, 10, 59) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (236, 10, 60) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (237, 10, 61) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (238, 10, 62) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (239, 10, 63) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (240, 10, 64) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (241, 10, 65) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (242, 10, 66) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (243, 10, 67) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (244, 10, 68) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (245, 10, 69) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (246, 10, 70) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (247, 10, 71) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (248, 10, 72) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (249, 10, 73) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (250, 10, 74) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (251, 11, 53) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (254, 11, 56) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (255, 11, 57) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (263, 11, 65) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (264, 11, 66) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (265, 11, 67) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (270, 11, 72) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (271, 11, 73) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (272, 11, 74) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (275, 13, 53) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (278, 13, 56) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (279, 13, 57) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (287, 13, 65) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (288, 13, 66) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (289, 13, 67) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (294, 13, 72) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (295, 13, 73) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (296, 13, 74) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (311, 14, 67) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (318, 14, 74) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (319, 15, 53) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (334, 15, 67) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (335, 15, 74) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (336, 16, 67) " & _
                                "INSERT INTO [dbo].[C_MatrizModularCurso] ([Pk_Matriz], [Fk_Curso], [Fk_Modulo]) VALUES (337, 16, 74) " & _
                    "SET IDENTITY_INSERT [dbo].[C_MatrizModularCurso] OFF " & _
                    "ALTER TABLE [dbo].[C_MatrizModularCurso] CHECK CONSTRAINT ALL " & _
                    "ALTER TABLE [dbo].[C_MatrizModularCurso] ENABLE TRIGGER    ALL "
                    ' The batch inserts 239 rows with keys up to 337. Beyond the courses traced
                    ' above, course 3 (B2 Escolar) gets modules 17 to 34, so 18 x 25 = 450 hours.
                    ' Courses 6 and 7 (B3) get 35 to 52, so 18 x 50 = 900 hours. Courses 11 and 13
                    ' get the same nine level-4 modules (53, 56, 57, 65, 66, 67, 72, 73, 74), so 9
                    ' x 50 = 450 hours. Course 15 gets 53, 67 and 74, 150 hours, and course 14
                    ' gets 67 and 74, 100 hours. If this batch fails, the four foreign keys stay
                    ' in place but the matrix has no rows.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    '____________________________________________________________________________________
                Case "EFA_ConfiguracaoDiversos"
                    ' No row is inserted, so this table starts empty. AnoLectivo and
                    ' AnoLectivoActivo default to 0 when an insert omits them. The remaining flags
                    ' are nullable bits, so a reader can get True, False or NULL.
                    SQL = "CREATE TABLE [dbo].[EFA_ConfiguracaoDiversos](" & _
                            "[Pk_ConfiguracaoDiversos] [int] IDENTITY(1,1) NOT NULL, " & _
                            "[AnoLectivo] [int] NOT NULL CONSTRAINT [DF_EFA_ConfiguracaoDiversos_AnoLectivo]  DEFAULT ((0)), " & _
                            "[AnoLectivoActivo] [int] NOT NULL CONSTRAINT [DF_EFA_ConfiguracaoDiversos_AnoLectivoActivo]  DEFAULT ((0)), " & _
                            "[SumariosRegistoDiario] [bit] NULL, " & _
                            "[UsaProgramaWinga] [bit] NULL, " & _
                            "[UsaProgramaGestReq] [bit] NULL, " & _
                            "[UsaProgramaGestReqP] [bit] NULL, " & _
                            "[ServidorSMTP] [varchar](200) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " & _
                            "[LoginSMTP] [varchar](200) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " & _
                            "[PasswordSMTP] [varchar](200) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " & _
                            "[UsaTemposSumario] [bit] NULL, " & _
                            "[UsaHorasSumario] [bit] NULL, " & _
                            "CONSTRAINT [PK_ConfiguracaoDiversos] PRIMARY KEY CLUSTERED ([Pk_ConfiguracaoDiversos] ASC) ON [PRIMARY]) ON [PRIMARY]"
                    ' The table is created empty, so any code that reads these settings finds no
                    ' row until one is inserted elsewhere. Nothing limits it to a single row: the
                    ' identity key accepts any number of inserts, and no unique constraint or
                    ' check covers any column. The SMTP values are plain varchar(200) fields with
                    ' the CI_AS collation, like the other text columns of the C_ and M_ tables.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    '____________________________________________________________________________________
                Case "M_Turma"
                    ' Termo and CodigoReferenciaUFCD are NOT NULL without a default, so every
                    ' insert must supply them. The foreign key from Fk_Curso to C_Curso is added
                    ' only in the M_ModuloUfcdTurma case.
                    SQL = "CREATE TABLE [dbo].[M_Turma](" & _
                            "[Pk_Turma] [int] IDENTITY(1,1) NOT NULL, " & _
                            "[Fk_Curso] [int] NOT NULL, " & _
                            "[LinguaEstrangeira] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " & _
                            "[Designacao] [varchar](200) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " & _
                            "[Inicio] [datetime] NULL, " & _
                            "[Fim] [datetime] NULL, " & _
                            "[Termo] [bit] NOT NULL, " & _
                            "[Nome] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " & _
                            "[CodigoReferenciaUFCD] [int] NOT NULL, " & _
                            "CONSTRAINT [PK_Turma] PRIMARY KEY CLUSTERED ([Pk_Turma] ASC) ON [PRIMARY]) ON [PRIMARY]"
                    ' M_Turma is created with no foreign keys of its own. Several tables point at
                    ' Pk_Turma once later cases run: M_Matricula and M_ModuloUfcdTurma from the
                    ' M_ModuloUfcdTurma case, and M_ModuloTurma from the M_LinhaMatriculaUfcd
                    ' case. Inicio and Fim are nullable datetimes, and no check requires Fim to
                    ' come after Inicio. Designacao uses the CI_AS collation, so 'Turma A' and
                    ' 'turma a' compare equal.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    '____________________________________________________________________________________
                Case "M_Matricula"
                    ' AvaliacaoDisciplinaExtra is NOT NULL without a default, so every insert must
                    ' supply it. The default on HorasLeccionadasDisciplinaExtra is named
                    ' DF_Matricula_HorasLeccionadasAprenderComAutonomia. SQL Server refuses to
                    ' drop or retype that column until this named constraint is dropped. The
                    ' foreign key to M_Turma is added in the M_ModuloUfcdTurma case; this method
                    ' declares none for Fk_Aluno.
                    SQL = "CREATE TABLE [dbo].[M_Matricula](" & _
                            "[Pk_Matricula] [int] IDENTITY(1,1) NOT NULL, " & _
                            "[Fk_Aluno] [int] NOT NULL, " & _
                            "[Fk_Turma] [int] NOT NULL, " & _
                            "[AvaliacaoDisciplinaExtra] [varchar](2000) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " & _
                            "[HorasLeccionadasDisciplinaExtra] [int] NOT NULL CONSTRAINT [DF_Matricula_HorasLeccionadasAprenderComAutonomia]  DEFAULT ((0)), " & _
                            "[InformacoesComInteresse] [varchar](500) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " & _
                            "[Data] [datetime] NULL, " & _
                            "CONSTRAINT [PK_Matricula] PRIMARY KEY CLUSTERED ([Pk_Matricula] ASC) ON [PRIMARY]) ON [PRIMARY]"
                    ' M_Matricula is created bare. M_AccaoUfcd and M_LinhaMatricula get keys
                    ' pointing at Pk_Matricula in the M_LinhaMatriculaUfcd case. No constraint
                    ' makes the pair Fk_Aluno and Fk_Turma unique, so the table accepts two
                    ' enrolment rows for the same pair. HorasLeccionadasDisciplinaExtra is an int
                    ' count, unlike the text CargaHorariaDisciplinaExtra in C_Curso, so comparing
                    ' the two needs a conversion.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    '____________________________________________________________________________________
                Case "M_ModuloUfcdTurma"
                    ' The columns are the same as in M_ModuloTurma. Only Fk_Turma gets a foreign
                    ' key in this case, and this method declares none for Fk_Modulo.
                    SQL = "CREATE TABLE [dbo].[M_ModuloUfcdTurma](" & _
                            "[Pk_ModuloUfcdTurma] [int] IDENTITY(1,1) NOT NULL, " & _
                            "[Fk_Turma] [int] NOT NULL, " & _
                            "[Fk_Modulo] [int] NOT NULL, " & _
                            "[Turno] [int] NOT NULL, " & _
                            "CONSTRAINT [PK_M_ModuloUfcdTurma] PRIMARY KEY CLUSTERED ([Pk_ModuloUfcdTurma] ASC) ON [PRIMARY]) ON [PRIMARY]"
                    ' M_ModuloUfcdTurma must exist before keys can point at it: M_AccaoUfcd's in
                    ' the M_LinhaMatriculaUfcd case and M_ProfessorUfcd's in the S_Sumario or
                    ' M_ProfessorUfcd case. Turno is NOT NULL with no default, so every insert
                    ' must give a Turno value.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    ' The first four statements alter M_Turma and M_Matricula, so those tables and
                    ' C_Curso must already exist. They run in order, and the first ADD that fails
                    ' skips everything after it. That includes the foreign key of the table just
                    ' created, which is added last. An ADD also fails when its constraint name
                    ' already exists on the table.
                    SQL = "ALTER TABLE [dbo].[M_Turma]  WITH NOCHECK ADD  CONSTRAINT [FK_Turma_Curso] FOREIGN KEY([Fk_Curso]) " & _
                                "REFERENCES [dbo].[C_Curso]([Pk_Curso]) "
                    ' FK_Turma_Curso links M_Turma to C_Curso. WITH NOCHECK lets the ADD pass even
                    ' when M_Turma already holds rows whose Fk_Curso has no C_Curso row, and those
                    ' rows remain unchanged.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    ' From here on, a class inserted with Fk_Curso 12 is refused, since the
                    ' C_Curso seed skips that key. A C_Curso row still used by a class can no
                    ' longer be deleted.
                    SQL = "ALTER TABLE [dbo].[M_Turma] CHECK CONSTRAINT [FK_Turma_Curso]"
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    ' This key needs M_Matricula as well as M_Turma. If M_Matricula is missing,
                    ' the ADD throws here after FK_Turma_Curso was already added, and the key for
                    ' the new table below is skipped as well.
                    SQL = "ALTER TABLE [dbo].[M_Matricula]  WITH NOCHECK ADD  CONSTRAINT [FK_Matricula_Turma] FOREIGN KEY([Fk_Turma]) " & _
                                "REFERENCES [dbo].[M_Turma]([Pk_Turma]) "
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    ' After this, deleting a class that still has M_Matricula rows is refused. The
                    ' enrolment rows must be removed or moved to another class first.
                    SQL = "ALTER TABLE [dbo].[M_Matricula] CHECK CONSTRAINT [FK_Matricula_Turma]"
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    ' The new table is still empty at this point, so NOCHECK has no existing rows
                    ' to skip, and the constraint covers every row the table will ever hold.
                    SQL = "ALTER TABLE [dbo].[M_ModuloUfcdTurma]  WITH NOCHECK ADD  CONSTRAINT [FK_M_ModuloUfcdTurma_M_Turma] FOREIGN KEY([Fk_Turma]) " & _
                                "REFERENCES [dbo].[M_Turma]([Pk_Turma]) "
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    ' This is the last statement of the case. Only when it has run are all three
                    ' keys of the case in place.
                    SQL = "ALTER TABLE [dbo].[M_ModuloUfcdTurma] CHECK CONSTRAINT [FK_M_ModuloUfcdTurma_M_Turma]"
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    '____________________________________________________________________________________
                Case "M_AccaoUfcd"
                    ' Both foreign keys of this table, to M_Matricula and to M_ModuloUfcdTurma,
                    ' are added in the M_LinhaMatriculaUfcd case.
                    SQL = "CREATE TABLE [dbo].[M_AccaoUfcd](" & _
                        "[Pk_AccaoUfcd] [int] IDENTITY(1,1) NOT NULL, " & _
                        "[Fk_Matricula] [int] NOT NULL, " & _
                        "[Fk_ModuloUfcdTurma] [int] NOT NULL, " & _
                        "[DataAvaliacao] [datetime] NULL, " & _
                        "[Avaliacao] [varchar](2000) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " & _
                        "CONSTRAINT [PK_AccaoUfcd] PRIMARY KEY CLUSTERED ([Pk_AccaoUfcd] ASC) ON [PRIMARY]) ON [PRIMARY]"
                    ' M_AccaoUfcd has no constraint besides its primary key at creation. Avaliacao
                    ' is NOT NULL text of up to 2000 characters, while DataAvaliacao is nullable.
                    ' An insert may therefore omit DataAvaliacao but must always give Avaliacao,
                    ' even if only ''.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    '____________________________________________________________________________________
                Case "M_Docente"
                    ' Only the primary key is declared; Fk_Professor and Processo are plain NOT
                    ' NULL ints.
                    SQL = "CREATE TABLE [dbo].[M_Docente](" & _
                            "[Pk_Docente] [int] IDENTITY(1,1) NOT NULL, " & _
                            "[Fk_Professor] [int] NOT NULL, " & _
                            "[Processo] [int] NOT NULL, " & _
                            "CONSTRAINT [PK_M_Docente] PRIMARY KEY CLUSTERED ([Pk_Docente] ASC) ON [PRIMARY]) ON [PRIMARY]"
                    ' M_Docente has no foreign key and no unique constraint, so the same
                    ' Fk_Professor can appear with several Processo values, and the same Processo
                    ' with several Fk_Professor values.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    '____________________________________________________________________________________
                Case "M_ModuloTurma"
                    ' The foreign keys to C_Modulo and M_Turma are added in the
                    ' M_LinhaMatriculaUfcd case, not here.
                    SQL = "CREATE TABLE [dbo].[M_ModuloTurma](" & _
                            "[Pk_ModuloTurma] [int] IDENTITY(1,1) NOT NULL, " & _
                            "[Fk_Turma] [int] NOT NULL, " & _
                            "[Fk_Modulo] [int] NOT NULL, " & _
                            "[Turno] [int] NOT NULL, " & _
                            "CONSTRAINT [PK_ModuloTurma] PRIMARY KEY CLUSTERED ([Pk_ModuloTurma] ASC) ON [PRIMARY]) ON [PRIMARY]"
                    ' M_ModuloTurma has the same column layout as M_ModuloUfcdTurma and is
                    ' likewise created bare. Because its keys are added in another case, this case
                    ' depends on no other table and can run early. M_LinhaMatricula and
                    ' M_ProfessorModulo later point at Pk_ModuloTurma.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    '____________________________________________________________________________________
                Case "M_LinhaMatricula"
                    ' Data is varchar(50), so values in it compare as text and are not validated
                    ' as dates. The foreign keys of this table are added in the
                    ' M_LinhaMatriculaUfcd case.
                    SQL = "CREATE TABLE [dbo].[M_LinhaMatricula](" & _
                            "[Pk_LinhaMatricula] [int] IDENTITY(1,1) NOT NULL, " & _
                            "[Fk_Matricula] [int] NOT NULL, " & _
                            "[Fk_ModuloTurma] [int] NOT NULL, " & _
                            "[Certificacao] [bit] NULL, " & _
                            "[Data] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " & _
                            "[AvaliacaoDescritiva] [varchar](500) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " & _
                            "CONSTRAINT [PK_LinhaMatricula] PRIMARY KEY CLUSTERED ([Pk_LinhaMatricula] ASC) ON [PRIMARY]) ON [PRIMARY]"
                    ' AvaliacaoDescritiva is capped at 500 characters, a quarter of the 2000
                    ' allowed for M_AccaoUfcd.Avaliacao. Certificacao is a nullable bit, so a line
                    ' can hold True, False or NULL, and a reader that maps NULL to False does so
                    ' by its own choice.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    '____________________________________________________________________________________
                Case "M_LinhaMatriculaUfcd"
                    ' M_LinhaMatriculaUfcd mirrors M_LinhaMatricula column for column, with
                    ' Fk_ModuloUfcdTurma in place of Fk_ModuloTurma. Since no constraint is ever
                    ' added here, both of its key columns accept any integer.
                    SQL = "CREATE TABLE [dbo].[M_LinhaMatriculaUfcd](" & _
                      "[Pk_LinhaMatriculaUfcd] [int] IDENTITY(1,1) NOT NULL, " & _
                      "[Fk_Matricula] [int] NOT NULL, " & _
                      "[Fk_ModuloUfcdTurma] [int] NOT NULL, " & _
                      "[Certificacao] [bit] NULL, " & _
                      "[Data] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " & _
                      "[AvaliacaoDescritiva] [varchar](500) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " & _
                      "CONSTRAINT [PK_M_LinhaMatriculaUfcd] PRIMARY KEY CLUSTERED ([Pk_LinhaMatriculaUfcd] ASC) ON [PRIMARY]) ON [PRIMARY]"
                    ' Nothing after this statement touches M_LinhaMatriculaUfcd again. Every later
                    ' statement in the case alters another table.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    ' The rest of this case alters M_AccaoUfcd, M_ModuloTurma and
                    ' M_LinhaMatricula. Those tables, and the tables they reference (M_Matricula,
                    ' M_ModuloUfcdTurma, C_Modulo, M_Turma), must already exist. The statements
                    ' run one by one, and the first failing ADD stops all later ones. The table
                    ' created by this case, M_LinhaMatriculaUfcd, gets no foreign key in this
                    ' method.
                    SQL = "ALTER TABLE [dbo].[M_AccaoUfcd]  WITH NOCHECK ADD  CONSTRAINT [FK_AccaoUfcd_Matricula] FOREIGN KEY([Fk_Matricula]) " & _
                "REFERENCES [dbo].[M_Matricula]([Pk_Matricula]) "
                    ' This is the first of six keys added in this case. It needs M_AccaoUfcd and
                    ' M_Matricula; if either is missing it throws, and none of the six is added.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    ' Once this is on, an enrolment that still has M_AccaoUfcd rows can no longer
                    ' be deleted.
                    SQL = "ALTER TABLE [dbo].[M_AccaoUfcd] CHECK CONSTRAINT [FK_AccaoUfcd_Matricula]"
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    ' This constraint name carries the M_ prefix for both tables, unlike
                    ' FK_AccaoUfcd_Matricula just before it. Each name must be used exactly as
                    ' written when dropping the constraint.
                    SQL = "ALTER TABLE [dbo].[M_AccaoUfcd]  WITH NOCHECK ADD  CONSTRAINT [FK_M_AccaoUfcd_M_ModuloUfcdTurma] FOREIGN KEY([Fk_ModuloUfcdTurma]) " & _
                "REFERENCES [dbo].[M_ModuloUfcdTurma]([Pk_ModuloUfcdTurma]) "
                    ' This fails if M_ModuloUfcdTurma is missing. M_AccaoUfcd then keeps only its
                    ' M_Matricula key, and the four keys that follow are skipped.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    SQL = "ALTER TABLE [dbo].[M_AccaoUfcd] CHECK CONSTRAINT [FK_M_AccaoUfcd_M_ModuloUfcdTurma]"
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)


                    ' M_ModuloTurma gets both its keys here. FK_M_ModuloTurma_C_Modulo is the
                    ' second constraint pointing at C_Modulo, after FK_MatrizModularCurso_Modulo.
                    ' A C_Modulo row used by either a matrix row or a class module can then no
                    ' longer be deleted.
                    SQL = "ALTER TABLE [dbo].[M_ModuloTurma]  WITH NOCHECK ADD  CONSTRAINT [FK_M_ModuloTurma_C_Modulo] FOREIGN KEY([Fk_Modulo]) " & _
                                "REFERENCES [dbo].[C_Modulo]([Pk_Modulo]) "
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    ' After this, every class module must name an existing C_Modulo key, either
                    ' one of the seeded keys 1 to 74 or a module added later.
                    SQL = "ALTER TABLE [dbo].[M_ModuloTurma] CHECK CONSTRAINT [FK_M_ModuloTurma_C_Modulo] "
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    ' This key needs M_Turma. Once it is enabled, deleting a class that still has
                    ' M_ModuloTurma rows is refused, in addition to the refusal FK_Matricula_Turma
                    ' gives when the class has enrolments.
                    SQL = "ALTER TABLE [dbo].[M_ModuloTurma]  WITH NOCHECK ADD  CONSTRAINT [FK_M_ModuloTurma_M_Turma] FOREIGN KEY([Fk_Turma]) " & _
                                "REFERENCES [dbo].[M_Turma]([Pk_Turma]) "
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    SQL = "ALTER TABLE [dbo].[M_ModuloTurma] CHECK CONSTRAINT [FK_M_ModuloTurma_M_Turma] "
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    ' M_LinhaMatricula is the last table altered in this case. Its first key
                    ' points at M_Matricula, so an enrolment line can no longer name a missing
                    ' enrolment.
                    SQL = "ALTER TABLE [dbo].[M_LinhaMatricula]  WITH NOCHECK ADD  CONSTRAINT [FK_LinhaMatricula_Matricula] FOREIGN KEY([Fk_Matricula]) " & _
                                "REFERENCES [dbo].[M_Matricula]([Pk_Matricula]) "
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    SQL = "ALTER TABLE [dbo].[M_LinhaMatricula] CHECK CONSTRAINT [FK_LinhaMatricula_Matricula] "
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    ' The final key ties each line to a class module. M_ModuloTurma already had to
                    ' exist for the two ADDs on it just above; here it is the referenced table.
                    SQL = "ALTER TABLE [dbo].[M_LinhaMatricula]  WITH NOCHECK ADD  CONSTRAINT [FK_M_LinhaMatricula_M_ModuloTurma] FOREIGN KEY([Fk_ModuloTurma]) " & _
                                "REFERENCES [dbo].[M_ModuloTurma]([Pk_ModuloTurma]) "
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    ' With this enabled, an M_ModuloTurma row that still has enrolment lines
                    ' cannot be deleted. At this point all six keys of the case are in place.
                    SQL = "ALTER TABLE [dbo].[M_LinhaMatricula] CHECK CONSTRAINT [FK_M_LinhaMatricula_M_ModuloTurma]"
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)


                    '____________________________________________________________________________________
                Case "M_ProfessorModulo"
                    ' The primary key constraint is named PK_M_LinhaProfessor, which is the name
                    ' needed to drop or rebuild it. Inicio and Fim are NOT NULL text without
                    ' defaults. The foreign key to M_ModuloTurma is added in the S_Sumario case, or
                    ' here when S_Sumario already exists.
                    SQL = "CREATE TABLE [dbo].[M_ProfessorModulo](" & _
                            "[Pk_ProfessorModulo] [int] IDENTITY(1,1) NOT NULL, " & _
                            "[Fk_ModuloTurma] [int] NOT NULL, " & _
                            "[Fk_Professor] [int] NULL, " & _
                            "[Inicio] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " & _
                            "[Fim] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " & _
                            "[Activo] [bit] NULL, " & _
                            "CONSTRAINT [PK_M_LinhaProfessor] PRIMARY KEY CLUSTERED ([Pk_ProfessorModulo] ASC) ON [PRIMARY]) ON [PRIMARY]"
                    ' The table is created before the S_Sumario test, so it exists even when the
                    ' foreign key below cannot be added.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    ' The case that adds FK_M_ProfessorModulo_M_ModuloTurma depends on call order.
                    ' If S_Sumario came first, its ADD for this table failed because the table was
                    ' missing, and the Catch logged it. Because S_Sumario now exists, the key is
                    ' added here. If this table comes first, the key is left to the S_Sumario
                    ' case. Only S_Sumario's existence is tested, not M_ModuloTurma's. If
                    ' M_ModuloTurma is missing, the ADD below throws and is logged.
                    If VerificaExisteTabela("S_Sumario") Then
                        ' If this ADD fails, the table stays without the key. The S_Sumario case
                        ' will not run again because S_Sumario exists, and this case will not run
                        ' again because M_ProfessorModulo now exists.
                        SQL = "ALTER TABLE [dbo].[M_ProfessorModulo]  WITH NOCHECK ADD  CONSTRAINT [FK_M_ProfessorModulo_M_ModuloTurma] FOREIGN KEY([Fk_ModuloTurma]) " & _
                                "REFERENCES [dbo].[M_ModuloTurma]([Pk_ModuloTurma]) "
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                        ' Once this is on, M_ProfessorModulo rows must name an existing class
                        ' module, and a class module with professor rows cannot be deleted.
                        SQL = "ALTER TABLE [dbo].[M_ProfessorModulo] CHECK CONSTRAINT [FK_M_ProfessorModulo_M_ModuloTurma]"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    End If
                    '____________________________________________________________________________________
                Case "M_ProfessorUfcd"
                    ' The foreign key to M_ModuloUfcdTurma is added in the S_Sumario case, or here
                    ' when S_Sumario already exists.
                    SQL = "CREATE TABLE [dbo].[M_ProfessorUfcd](" & _
                            "[Pk_ProfessorUfcd] [int] IDENTITY(1,1) NOT NULL, " & _
                            "[Fk_ModuloUfcdTurma] [int] NOT NULL, " & _
                            "[Fk_Professor] [int] NULL, " & _
                            "[Inicio] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " & _
                            "[Fim] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " & _
                            "[Activo] [bit] NULL, " & _
                            "CONSTRAINT [PK_M_ProfessorUfcd] PRIMARY KEY CLUSTERED ([Pk_ProfessorUfcd] ASC) ON [PRIMARY]) ON [PRIMARY]"
                    ' M_ProfessorUfcd repeats M_ProfessorModulo's layout with Fk_ModuloUfcdTurma
                    ' in place of Fk_ModuloTurma. Its primary key, unlike that table's, is named
                    ' after the table itself.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    ' The order rule is the same as for M_ProfessorModulo. This branch also covers
                    ' an S_Sumario call that added the M_ProfessorModulo key but threw at this
                    ' table's ADD because the table was missing. It also covers an S_Sumario call
                    ' that threw at the first ADD, which skipped this pair too.
                    If VerificaExisteTabela("S_Sumario") Then
                        ' This needs M_ModuloUfcdTurma, whose existence is not tested here. If it
                        ' is missing, the ADD throws, and the key is not attempted again, since
                        ' neither this case nor S_Sumario runs a second time.
                        SQL = "ALTER TABLE [dbo].[M_ProfessorUfcd]  WITH NOCHECK ADD  CONSTRAINT [FK_M_ProfessorUfcd_M_ModuloUfcdTurma] FOREIGN KEY([Fk_ModuloUfcdTurma]) " & _
                                "REFERENCES [dbo].[M_ModuloUfcdTurma]([Pk_ModuloUfcdTurma]) "
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                        ' With checking on, M_ProfessorUfcd rows must name an existing
                        ' M_ModuloUfcdTurma row, and such a row cannot be deleted while professor
                        ' rows use it.
                        SQL = "ALTER TABLE [dbo].[M_ProfessorUfcd] CHECK CONSTRAINT [FK_M_ProfessorUfcd_M_ModuloUfcdTurma]"
                        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    End If
                    '____________________________________________________________________________________
                Case "S_Ausencia"
                    ' HorasAusencia is text, so summing absence hours needs a conversion. This
                    ' method declares no foreign key for Fk_Aluno or Fk_Sumario.
                    SQL = "CREATE TABLE [dbo].[S_Ausencia](" & _
                            "[Pk_Ausencia] [int] IDENTITY(1,1) NOT NULL, " & _
                            "[Fk_Aluno] [int] NOT NULL, " & _
                            "[Fk_Sumario] [int] NOT NULL, " & _
                            "[HorasAusencia] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " & _
                            "CONSTRAINT [PK_S_Ausencia] PRIMARY KEY CLUSTERED ([Pk_Ausencia] ASC) ON [PRIMARY]) ON [PRIMARY]"
                    ' S_Ausencia has no constraint besides its primary key, so an absence row can
                    ' name any Fk_Sumario, including one with no S_Sumario row. No unique key
                    ' covers Fk_Aluno and Fk_Sumario together, so two rows with the same pair are
                    ' both kept.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    '____________________________________________________________________________________
                Case "S_Sumario"
                    ' Sumario is limited to 200 characters, and by default SQL Server rejects
                    ' longer values with a truncation error. HoraInicio and HoraFim are text, as
                    ' in S_SumarioCargo. This method declares no foreign key for Fk_Modulo.
                    SQL = "CREATE TABLE [dbo].[S_Sumario](" & _
                        "[Pk_sumario] [int] IDENTITY(1,1) NOT NULL, " & _
                        "[NumSumario] [int] NOT NULL, " & _
                        "[Fk_Modulo] [int] NOT NULL, " & _
                        "[Data] [datetime] NOT NULL, " & _
                        "[HoraInicio] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " & _
                        "[HoraFim] [varchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, " & _
                        "[Tempos] [int] NULL, " & _
                        "[Sumario] [varchar](200) COLLATE SQL_Latin1_General_CP1_CI_AS NOT NULL, " & _
                        "CONSTRAINT [PK_S_Sumario] PRIMARY KEY CLUSTERED ([Pk_sumario] ASC) ON [PRIMARY]) ON [PRIMARY]"
                    ' S_Sumario is created before the two ADDs, so when either ADD fails S_Sumario
                    ' still exists. The M_ProfessorModulo and M_ProfessorUfcd cases test exactly
                    ' that. A professor table created after this call therefore gets its key in
                    ' its own case. A professor table that already existed when this call failed
                    ' keeps no key, since neither case runs again.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    ' These foreign keys belong to M_ProfessorModulo and M_ProfessorUfcd, not to
                    ' S_Sumario. Those two tables must exist, together with M_ModuloTurma and
                    ' M_ModuloUfcdTurma, or the first ADD throws and the second pair is skipped.
                    SQL = "ALTER TABLE [dbo].[M_ProfessorModulo]  WITH NOCHECK ADD  CONSTRAINT [FK_M_ProfessorModulo_M_ModuloTurma] FOREIGN KEY([Fk_ModuloTurma]) " & _
                            "REFERENCES [dbo].[M_ModuloTurma]([Pk_ModuloTurma]) "
                    ' This fails when M_ProfessorModulo or M_ModuloTurma does not exist. The Catch
                    ' logs the failure, and if M_ProfessorModulo is created later, its own case
                    ' supplies this key.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    ' From here on, M_ProfessorModulo rows must name an existing M_ModuloTurma
                    ' row.
                    SQL = "ALTER TABLE [dbo].[M_ProfessorModulo] CHECK CONSTRAINT [FK_M_ProfessorModulo_M_ModuloTurma]"
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    ' This runs only after both M_ProfessorModulo statements succeeded. It needs
                    ' M_ProfessorUfcd and M_ModuloUfcdTurma.
                    SQL = "ALTER TABLE [dbo].[M_ProfessorUfcd]  WITH NOCHECK ADD  CONSTRAINT [FK_M_ProfessorUfcd_M_ModuloUfcdTurma] FOREIGN KEY([Fk_ModuloUfcdTurma]) " & _
                            "REFERENCES [dbo].[M_ModuloUfcdTurma]([Pk_ModuloUfcdTurma]) "
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    ' This is the last statement of the case. From now on, M_ProfessorUfcd rows
                    ' must name an existing M_ModuloUfcdTurma row.
                    SQL = "ALTER TABLE [dbo].[M_ProfessorUfcd] CHECK CONSTRAINT [FK_M_ProfessorUfcd_M_ModuloUfcdTurma]"
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    '____________________________________________________________________________________
                Case "C_LigacaoDisciplinaCodigoMisi"
                    ' Neither this table nor M_CargaHorariaProfessor gets a foreign key in this
                    ' method.
                    SQL = "CREATE TABLE [dbo].[C_LigacaoDisciplinaCodigoMisi](" & _
                    "[Pk_LigacaoDisciplinaCodigoMisi] [int] IDENTITY(1,1) NOT NULL, " & _
                    "[Fk_Turma] [int] NOT NULL, " & _
                    "[Fk_Disciplina] [int] NOT NULL, " & _
                    "[CodigoMisi] [float] NOT NULL, " & _
                    "CONSTRAINT [PK_C_LigacaoDisciplinaCodigoMisi] PRIMARY KEY CLUSTERED ([Pk_LigacaoDisciplinaCodigoMisi] Asc) ON [PRIMARY]) ON [PRIMARY]"
                    ' CodigoMisi is float, an approximate type. Whole numbers up to 2^53 are
                    ' stored exactly, but a fractional code such as 0.1 is not, so an equality
                    ' lookup against a computed fractional value can miss the stored row. No
                    ' unique key covers Fk_Turma and Fk_Disciplina, so one class and subject pair
                    ' can hold several codes.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    '____________________________________________________________________________________
                Case "M_CargaHorariaProfessor"
                    ' CargaHoraria is float here, so fractional hours such as 12.5 are kept,
                    ' unlike the int CargaHoraria of C_Modulo.
                    SQL = "CREATE TABLE [dbo].[M_CargaHorariaProfessor](" & _
                    "[Pk_CargaHorariaProfessor] [int] IDENTITY(1,1) NOT NULL, " & _
                    "[Fk_Turma] [int] NOT NULL, " & _
                    "[Fk_Disciplina] [int] NOT NULL, " & _
                    "[Fk_Professor] [int] NOT NULL, " & _
                    "[CargaHoraria] [float] NOT NULL, " & _
                    "CONSTRAINT [PK_M_CargaHorariaProfessor] PRIMARY KEY CLUSTERED ([Pk_CargaHorariaProfessor] Asc) ON [PRIMARY]) ON [PRIMARY]"
                    ' The three Fk_ columns are plain NOT NULL ints with no constraint, and no
                    ' unique key covers them together. The same Fk_Turma, Fk_Disciplina and
                    ' Fk_Professor can therefore appear in several rows, and a sum of CargaHoraria
                    ' counts each of them. Float sums can also carry rounding: adding 0.1 ten
                    ' times does not give exactly 1.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    '____________________________________________________________________________________
                Case "M_EquipaPedagogicaActas"
                    ' NomeTabela equals the Case literal here, so the concatenated name is fixed.
                    ' This table and the three after it declare an unnamed inline PRIMARY KEY, so
                    ' SQL Server generates the constraint name. They also omit COLLATE, so their
                    ' text columns take the database default collation. When that default differs
                    ' from SQL_Latin1_General_CP1_CI_AS, comparing or joining them with the text
                    ' columns of the tables above raises a collation conflict. Acta is text and
                    ' Anexo is image; SQL Server cannot compare these with = or use them in ORDER
                    ' BY.
                    SQL = "CREATE TABLE [dbo].[" & NomeTabela & "] " & _
                         "(PK_EquipaPedagogicaActas INT IDENTITY PRIMARY KEY, " & _
                         "FK_Turma INT NULL, " & _
                         "Data DATETIME NULL, " & _
                         "Hora VARCHAR(10) NULL, " & _
                         "FK_Presidente INT NULL, " & _
                         "FK_Secretario INT NULL, " & _
                         "Acta Text NULL, " & _
                         "ActaBloqueada Bit NULL, " & _
                         "Anexo Image NULL, " & _
                         "NomeFicheiroAnexo varchar(255) NULL, " & _
                         "CreatedOn DATETIME NULL, " & _
                         "CreatedBy VARCHAR(50) NULL, " & _
                         "ModifiedOn DATETIME NULL, " & _
                         "ModifiedBy VARCHAR(50) NULL)"
                    ' INT IDENTITY with no seed or step is treated by SQL Server as IDENTITY(1,1),
                    ' so the first row gets key 1. Hora is varchar(10), a text time beside the
                    ' datetime Data. FK_Turma, FK_Presidente and FK_Secretario are nullable and
                    ' carry no constraint.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    '____________________________________________________________________________________
                Case "M_EquipaPedagogicaActasOrdemTrabalhos"
                    ' FK_EquipaPedagogicaActas points to M_EquipaPedagogicaActas by value only;
                    ' this method declares no foreign key for it.
                    SQL = "CREATE TABLE [dbo].[" & NomeTabela & "] " & _
                         "(PK_EquipaPedagogicaActasOrdemTrabalhos INT IDENTITY PRIMARY KEY, " & _
                         "FK_EquipaPedagogicaActas INT NULL, " & _
                         "OrdemTrabalhos VARCHAR(255) NULL, " & _
                         "CreatedOn DATETIME NULL, " & _
                         "CreatedBy VARCHAR(50) NULL, " & _
                         "ModifiedOn DATETIME NULL, " & _
                         "ModifiedBy VARCHAR(50) NULL)"
                    ' FK_EquipaPedagogicaActas and OrdemTrabalhos are both nullable, so a row can
                    ' belong to no M_EquipaPedagogicaActas row and hold no text. Deleting an
                    ' M_EquipaPedagogicaActas row leaves its rows here untouched, because no
                    ' constraint links the two tables.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    '____________________________________________________________________________________
                Case "M_EquipaPedagogicaActasOutrosElementos"
                    ' FK_EquipaPedagogicaActas points to M_EquipaPedagogicaActas by value only,
                    ' and Disciplina and Professor are stored as free text rather than keys.
                    SQL = "CREATE TABLE [dbo].[" & NomeTabela & "] " & _
                         "(PK_EquipaPedagogicaActasOutrosElementos INT IDENTITY PRIMARY KEY, " & _
                         "FK_EquipaPedagogicaActas INT NULL, " & _
                         "Disciplina VARCHAR(255) NULL, " & _
                         "Professor VARCHAR(255) NULL, " & _
                         "CreatedOn DATETIME NULL, " & _
                         "CreatedBy VARCHAR(50) NULL, " & _
                         "ModifiedOn DATETIME NULL, " & _
                         "ModifiedBy VARCHAR(50) NULL)"
                    ' As with the previous table, rows here are neither removed nor checked when
                    ' their M_EquipaPedagogicaActas row is deleted. Disciplina and Professor are
                    ' varchar(255) under the database default collation, so matching them with
                    ' C_Disciplina.Designacao can raise the collation conflict noted above.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)
                    '____________________________________________________________________________________
                Case "D_ContratosEFA"
                    ' FK_Matricula and FK_Escola are nullable and have no foreign key declared in
                    ' this method.
                    SQL = "CREATE TABLE [dbo].[" & NomeTabela & "] " & _
                           "(PK_ContratosEFA INT IDENTITY PRIMARY KEY, " & _
                           "FK_Matricula INT NULL, " & _
                           "FK_Escola INT NULL, " & _
                           "Clausula VARCHAR(255) NULL, " & _
                           "Titulo VARCHAR(255) NULL, " & _
                           "Descricao TEXT NULL, " & _
                           "CreatedOn DATETIME NULL, " & _
                           "CreatedBy VARCHAR(50) NULL, " & _
                           "ModifiedOn DATETIME NULL, " & _
                           "ModifiedBy VARCHAR(50) NULL)"
                    ' D_ContratosEFA is the last listed name; any other name reaches Case Else and
                    ' returns without touching the database. Clausula and Titulo are capped at 255
                    ' characters, while Descricao is TEXT and has no such fixed limit.
                    ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, SQL)

                    '____________________________________________________________________________________
                Case Else : Exit Sub
            End Select

        Catch ex As Exception
            ' Only the message text is logged, prefixed with the table name; the stack trace and
            ' any inner exception are not recorded. Statements that ran before the exception stay
            ' applied.
            EscreveLogErro("Criar Tabela '" & NomeTabela & "'", ex.Message)
        End Try
    End Sub



End Class
End Namespace
