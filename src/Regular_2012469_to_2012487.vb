' Holds a series of numbered database update steps. Each step is a class that exposes its target
' database through Bd, its version string through Version and a fixed creation timestamp through
' CreatedOn. Run hands control to the inherited MotherRun, and the step's own work sits in its
' ChildRun override. The steps add or resize columns, insert a default row, move email settings
' and per-class JSON configuration, delete exam subjects, create course curricula with their
' subject matrices, create tables from ORM models, and remove duplicate synthesis rows. Helpers
' inherited from RegularHelper and the SQL.Q / SQL.X query and execute calls carry out the
' database work.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports LorroTix.SubSonicHelper.ConnString
Imports LorroTix.BDs.BDItemMethods
Imports LorroTix.DALENSINOBASICO
Imports ServiceStack
Imports ServiceStack.Text
Imports ServiceStack.OrmLite
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Extensions.Data.DataTables

Namespace LorroTix

#Region "2012.469"
    ''' <summary>
    ''' Adds a hidden print-button entry for one control code and report button, and only when no
    ''' matching entry exists yet.
    ''' </summary>
    Friend Class Regular_2012469
        Inherits RegularHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Reports the database this step targets, which is BASICO here and in every other step in
        ''' the document.
        ''' </summary>
        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BASICO
            End Get
        End Property
        ''' <summary>
        ''' Version string that identifies this step among the numbered updates.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2012.469"
        End Function
        ''' <summary>
        ''' Fixed creation timestamp, exposed to IUpdateBD callers as a read-only auto-property.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date = New Date(2025, 04, 3, 12, 00, 00) Implements IUpdateBD.CreatedOn

        ''' <summary>
        ''' IUpdateBD entry point; it passes the school key unchanged to the inherited MotherRun.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Holds this version's change: a lookup followed by a conditional insert, so running the
        ''' step again adds nothing.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim codControlo = 1007
            Dim ReportButton = "EnsinoBasico.EB210c"

            ' Looks up the key of an existing row with the same control code and report button;
            ' the nullable result has no value when no row matches.
            Dim pk = DB.Select(BotoesImpressaoVisivei.Columns.Pk_BotoesImpressaoVisiveis).From(BotoesImpressaoVisivei.Schema).Where(BotoesImpressaoVisivei.Columns.Cod_Controlo).IsEqualTo(codControlo).And(BotoesImpressaoVisivei.Columns.ReportButton).IsEqualTo(ReportButton).ExecuteScalar(Of Integer?)
            ' A match means the entry is already there, so the step ends without writing.
            If pk.HasValue Then
                Return
            End If

            ' Inserts the entry with Visivel set to 0, fills both created and modified stamps with
            ' the server time, and leaves Certificacao NULL; both values are passed as parameters.
            SQL.X(BdItem.BASICO, "insert into C_BotoesImpressaoVisiveis (Cod_Controlo, ReportButton, Visivel, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, Certificacao)
                                values (@codControlo, @reportButton, 0, GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ', NULL) ",
                  SQL.Parameter(Of Integer)("codControlo", codControlo),
                  SQL.Parameter(Of String)("reportButton", ReportButton))
        End Sub
    End Class
#End Region

#Region "2012.476"
    ''' <summary>
    ''' Moves the configured sender address into a new reply-to column and puts the school's display
    ''' name in the sender column, for each configuration row whose reply-to is still empty.
    ''' </summary>
    Friend Class Regular_2012476
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BASICO
            End Get
        End Property
        Public Overrides Function Version() As String
            Return "2012.476"
        End Function
        Public ReadOnly Property CreatedOn As Date = New Date(2025, 06, 17, 14, 40, 00) Implements IUpdateBD.CreatedOn

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Adds the reply-to column as a nullable 200-character text before any row is read or
            ' updated, since the queries below refer to it.
            CriaCampo("EmailResponderPara", "D_Configuracao", "VARCHAR(200) NULL", "")
            Dim nomeDESC As String = ""
            Dim email As String = ""
            Dim query As String = "SELECT NomeEscola, NomeImpressao, EMAIL FROM D_Escola"
            ' School data comes from the INOVARTOOLS database, and only the first row is used;
            ' with no rows, the name and email stay empty and the updates below still run with
            ' empty values.
            Dim dtDesc = SQL.Q(BdItem.INOVARTOOLS, query, SQL.EmptyParam)
            If dtDesc.Rows.Count > 0 Then
                ' The display name is the print name, and the step falls back to the school name
                ' when the print name is blank or only spaces.
                nomeDESC = dtDesc.Rows(0).Try(Of String)("NomeImpressao", "")
                If Trim(nomeDESC) = "" Then
                    nomeDESC = dtDesc.Rows(0).Try(Of String)("NomeEscola", "")
                End If

                ' The query returns the column as EMAIL while the lookup uses "Email"; DataTable
                ' column lookup accepts this because it ignores case when there is no exact match.
                email = dtDesc.Rows(0).Try(Of String)("Email", "")
            End If

            ' Selects only rows whose reply-to is NULL or empty, so rows already handled by an
            ' earlier run are left alone.
            query = "SELECT PK_Configuracao, EmailRemetente FROM D_Configuracao WHERE (ISNULL(EmailResponderPara,'') = '')"

            Dim dt = SQL.Q(BdItem.BASICO, query, SQL.EmptyParam)
            ' For each row, the reply-to value is the row's own sender address if it looks valid,
            ' otherwise the school email; in both cases the sender column is overwritten with the
            ' school display name.
            For Each row As DataRow In dt.Rows
                Dim pk = row.Try(Of Integer)("PK_Configuracao", 0)
                Dim emailRemetente = row.Try(Of String)("EmailRemetente", "")
                If EmailValido(emailRemetente) Then
                    query = "UPDATE D_Configuracao SET EmailResponderPara = @Remetente, EmailRemetente = @Escola WHERE (PK_Configuracao = @PK)"
                    SQL.X(BdItem.BASICO, query, SQL.Parameter(Of String)("Remetente", emailRemetente), SQL.Parameter(Of String)("Escola", nomeDESC), SQL.Parameter(Of Integer)("PK", pk))
                Else
                    ' Same statement as the valid branch; only the value bound to @Remetente
                    ' differs.
                    query = "UPDATE D_Configuracao SET EmailResponderPara = @Remetente, EmailRemetente = @Escola WHERE (PK_Configuracao = @PK)"
                    SQL.X(BdItem.BASICO, query, SQL.Parameter(Of String)("Remetente", email), SQL.Parameter(Of String)("Escola", nomeDESC), SQL.Parameter(Of Integer)("PK", pk))
                End If
            Next
        End Sub

        ''' <summary>
        ''' Performs a light shape check rather than full address validation: after trimming, the
        ''' text must be non-empty and the part between the first and second "@" must contain a dot.
        ''' </summary>
        Private Function EmailValido(email As String) As Boolean
            email = Trim(email)

            ' E-mail vazio é inválido
            If email = "" Then Return False

            ' Deve conter pelo menos um "@"
            Dim partes = email.Split("@"c)
            If partes.Length < 2 Then Return False

            ' Verifica se a parte após o "@" contém pelo menos um "."
            Return partes(1).Contains(".")
        End Function
    End Class
#End Region
#Region "2012.478"
    ''' <summary>
    ''' Moves a class's unnamed JSON configuration entry under a named key chosen by the
    ''' configuration type it deserializes into, for classes of the 2024 and 2025 school years in
    ''' both the basic and the secondary databases.
    ''' </summary>
    Friend Class Regular_2012478
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BASICO
            End Get
        End Property
        Public Overrides Function Version() As String
            Return "2012.478"
        End Function
        Public ReadOnly Property CreatedOn As Date = New Date(2025, 07, 08, 19, 00, 00) Implements IUpdateBD.CreatedOn

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Try
                'Atualiais os dados extra de apenas os anos que interessam, para não ter de varrer todas as turmas
                Dim dt = SQL.Q(BdItem.BASICO, "SELECT PK_Turma, DadosExtra FROM M_Turma where AnoLectivo In (2024,2025)", SQL.EmptyParam)
                ' Processes the basic-database classes fully before the secondary ones are
                ' queried; a failure from the queries or the update calls is rethrown by the
                ' surrounding Catch and stops the step.
                UpdateDadosExtra(BdItem.BASICO, dt)

                Dim dt2 = SQL.Q(BdItem.ENSINOSECUNDARIO, "SELECT PK_Turma, DadosExtra FROM M_Turma where AnoLectivo In (2024,2025)", SQL.EmptyParam)
                UpdateDadosExtra(BdItem.ENSINOSECUNDARIO, dt2)
            Catch
                Throw
            End Try
        End Sub

        ''' <summary>
        ''' DadosExtra holds a JSON object of string keys to string values, and the step handles the
        ''' entry stored under the empty key. The candidate target keys depend on the database: the
        ''' basic database only knows the class-plan config, while the secondary one also tries
        ''' statistics and print configs.
        ''' </summary>
        Private Sub UpdateDadosExtra(bd As BdItem, turmas As DataTable)
            Dim dConfig As New Dictionary(Of Type, String)
            dConfig.Add(GetType(DataStructRegular.ConfigTurmaPlano), "ConfigPlanoTurma")
            ' These two extra types are added after the plan type, so UpdateConfig tries them only
            ' after the plan type.
            If bd = BdItem.ENSINOSECUNDARIO Then
                dConfig.Add(GetType(DataStructRegular.ConfigTurmaEstatistica), NameOf(DataStructRegular.ConfigTurmaEstatistica))
                dConfig.Add(GetType(DataStructRegular.ConfigTurmaImpressao), "ConfigImpressoes")
            End If

            For Each turma As DataRow In turmas.Rows
                Dim pkTurma = turma.Try(Of Integer)("PK_Turma", 0)
                Dim dExtra = turma.Try("DadosExtra")
                ' A class with no DadosExtra or with JSON that does not yield a dictionary gives
                ' Nothing and is skipped by the next check.
                Dim config = dExtra.FromJson(Of Dictionary(Of String, String))
                ' Classes without the unnamed entry need no migration.
                If config Is Nothing OrElse Not config.ContainsKey("") Then
                    Continue For
                End If

                Dim cfSemChave = config("")
                If cfSemChave Is Nothing Then Continue For
                Try
                    ' On no match, the row is left exactly as read and nothing is written for it.
                    Dim ok = UpdateConfig(config, cfSemChave, dConfig)
                    If Not ok Then Continue For

                    ' The unnamed entry is removed only after UpdateConfig has copied its value
                    ' under the named key, so the value is kept under the new name.
                    config.Remove("")
                    ' Writes the whole dictionary back as JSON. Example: {"": "{...}"} in the
                    ' basic database becomes {"ConfigPlanoTurma": "{...}"}, and other keys stay as
                    ' they were.
                    SQL.X(bd, "update m_turma set dadosextra = @DadosExtra where pk_turma = " & pkTurma,
                      SQL.Parameter("DadosExtra", config.ToJson))
                Catch ex As Exception
                End Try
            Next
        End Sub

        ''' <summary>
        ''' Tries each candidate type in the order the dictionary enumerates them, and the first
        ''' type whose deserialization of the unnamed value returns a non-null object decides the
        ''' key. That key gets the raw string, not a re-serialized object, and replaces any value
        ''' already stored under it.
        ''' </summary>
        Private Function UpdateConfig(ByRef config As Dictionary(Of String, String), cfSemChave As String, dConfig As Dictionary(Of Type, String)) As Boolean
            For Each pair In dConfig
                Dim configLida As Object = JsonSerializer.DeserializeFromString(cfSemChave, pair.Key)
                If configLida Is Nothing Then Continue For

                'Encontrámo-lo, agora updatamos.
                config(pair.Value) = cfSemChave
                Return True
            Next

            'Não foi possível fazer update de nada :(
            Return False
        End Function
    End Class
#End Region
#Region "2012.481"
    ''' <summary>
    ''' Adds two nullable 50-character alternative-level columns to the enrolment table.
    ''' </summary>
    Friend Class Regular_2012481
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BASICO
            End Get
        End Property
        Public Overrides Function Version() As String
            Return "2012.481"
        End Function
        Public ReadOnly Property CreatedOn As Date = New Date(2025, 08, 29, 16, 00, 00) Implements IUpdateBD.CreatedOn

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Nothing is passed as the fourth argument of both calls, unlike the steps that pass
            ' explicit values such as 2 or 0.
            CriaCampo("EscalaoAlternativo1", "M_Matricula", BDs.DataType.VARCHAR_50, Nothing)
            CriaCampo("EscalaoAlternativo2", "M_Matricula", BDs.DataType.VARCHAR_50, Nothing)
        End Sub
    End Class
#End Region
#Region "2012.480"
    ''' <summary>
    ''' Removes the two ENES subjects with codes N300 and N305 together with their exam links.
    ''' </summary>
    Friend Class Regular_2012480
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BASICO
            End Get
        End Property
        Public Overrides Function Version() As String
            Return "2012.480"
        End Function
        Public ReadOnly Property CreatedOn As Date = New Date(2025, 07, 31, 15, 15, 00) Implements IUpdateBD.CreatedOn

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The link rows are deleted first because they reference the subjects through
            ' FK_DisciplinaENES; removing the subjects first would leave the links pointing at
            ' missing rows, or be refused by a foreign key.
            SQL.X(SubsonicProviderHelpers.Basico, "delete M_LigacaoExameDisciplinaENES
             from M_LigacaoExameDisciplinaENES 
             join C_DisciplinaENES on FK_DisciplinaENES = PK_DisciplinaEnes
             where Codigo = 'N300' or Codigo = 'N305'
            ", SQL.EmptyParam)

            ' Deletes the subjects themselves once nothing in the link table refers to them.
            SQL.X(SubsonicProviderHelpers.Basico, "delete C_DisciplinaENES
             from C_DisciplinaENES 
             where Codigo = 'N300' or Codigo = 'N305'
            ", SQL.EmptyParam)
        End Sub
    End Class
#End Region
#Region "2012.479"
    ''' <summary>
    ''' Creates four CEF course curricula, one level-16 and one level-17 variant for each of two
    ''' training areas, each with its curriculum matrix and distribution.
    ''' </summary>
    Friend Class Regular_2012479
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BASICO
            End Get
        End Property
        Public Overrides Function Version() As String
            Return "2012.479"
        End Function
        Public ReadOnly Property CreatedOn As Date = New Date(2025, 07, 22, 19, 00, 00) Implements IUpdateBD.CreatedOn

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Any exception stops the remaining courses and is passed on to the caller.
            Try
                CriaCursosCEF()

            Catch ex As Exception
                Throw
            End Try
        End Sub

#Region "Criação de Cursos CEF"
        ''' <summary>
        ''' The same carga list instance is passed to every matrix call in every curriculum built
        ''' here.
        ''' </summary>
        Private Sub CriaCursosCEF()
            Dim carga As New List(Of Double)

            ' Internal course codes are handed out in sequence starting at this value.
            Dim CODIGO_CURSO As Integer = 9129

            ' The code advances only when a curriculum is actually created. If every call
            ' succeeds, the four curricula get 9129, 9130, 9131 and 9132; if the first fails, the
            ' second reuses 9129.
            If CriaCurriculoMatrizDistribuicaoCEF2("Tratador/a / Desbastador/a de Equinos", "Produção Agrícola e Animal", 621, CODIGO_CURSO, 16, 621157, carga) Then CODIGO_CURSO += 1
            If CriaCurriculoMatrizDistribuicaoCEF3("Tratador/a / Desbastador/a de Equinos", "Produção Agrícola e Animal", 621, CODIGO_CURSO, 17, 621157, carga) Then CODIGO_CURSO += 1

            If CriaCurriculoMatrizDistribuicaoCEF2("Operador/a de Jardinagem", "Floricultura e Jardinagem", 622, CODIGO_CURSO, 16, 622161, carga) Then CODIGO_CURSO += 1
            If CriaCurriculoMatrizDistribuicaoCEF3("Operador/a de Jardinagem", "Floricultura e Jardinagem", 622, CODIGO_CURSO, 17, 622161, carga) Then CODIGO_CURSO += 1

        End Sub

        ''' <summary>
        ''' Builds the level-16 variant. When CriaCurriculosCEF reports failure, no matrix rows are
        ''' created and False is returned, so the caller keeps the same course code for the next
        ''' curriculum.
        ''' </summary>
        Private Function CriaCurriculoMatrizDistribuicaoCEF2(curso As String, saidaProfissional As String, fkCEFAreaFormacao As Integer, codigoInterno As Integer, fkNivelEnsino As Integer, codigoMISI As Integer, carga As List(Of Double)) As Boolean
            ' The numeric arguments 1 and 0, the True flag and the legal reference text are the
            ' same for both variants.
            If Not CriaCurriculosCEF(curso, saidaProfissional, fkCEFAreaFormacao, codigoInterno, fkNivelEnsino, codigoMISI, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then Return False
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, carga, 0)
            ' Entries 13 to 16 pass 21 as the third argument, while every other entry passes 0.
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, carga, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, carga, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, carga, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, carga, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, carga, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, carga, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, carga, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, carga, 0)

            ' The last two entries fall under the Cientifica component instead of Sociocultural.
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 65, 0, "Cientifica", "Ciências Aplicadas", 210, carga, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 31, 0, "Cientifica", "Ciências Aplicadas", 123, carga, 0)
            Return True
        End Function

        ''' <summary>
        ''' Builds the level-17 variant with the same subjects, components and areas as the level-16
        ''' one. Only the sixth argument of each matrix call changes, for example 45 instead of 192
        ''' for the first entry.
        ''' </summary>
        Private Function CriaCurriculoMatrizDistribuicaoCEF3(curso As String, saidaProfissional As String, fkCEFAreaFormacao As Integer, codigoInterno As Integer, fkNivelEnsino As Integer, codigoMISI As Integer, carga As List(Of Double)) As Boolean
            If Not CriaCurriculosCEF(curso, saidaProfissional, fkCEFAreaFormacao, codigoInterno, fkNivelEnsino, codigoMISI, 1, 0, True, "Despacho Conjunto Nº 453/2004") Then Return False
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, carga, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, carga, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, carga, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, carga, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, carga, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, carga, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, carga, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, carga, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, carga, 0)

            CriaMatrizEDistribuicaoCurricular(codigoInterno, 65, 0, "Cientifica", "Ciências Aplicadas", 45, carga, 0)
            CriaMatrizEDistribuicaoCurricular(codigoInterno, 31, 0, "Cientifica", "Ciências Aplicadas", 21, carga, 0)
            Return True
        End Function
#End Region
    End Class
#End Region
#Region "2012.482"
    ''' <summary>
    ''' Sets two text columns of the export log table to the VARCHAR_100 data type.
    ''' </summary>
    Friend Class Regular_2012482
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BASICO
            End Get
        End Property
        Public Overrides Function Version() As String
            Return "2012.482"
        End Function
        Public ReadOnly Property CreatedOn As Date = New Date(2025, 09, 01, 11, 20, 00) Implements IUpdateBD.CreatedOn

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The helper takes the table name first, then the column and the new type.
            AlterarTamanhoCampoNaTabela("D_ExportacaoIGEFELog", "VersaoSoftware", BDs.DataType.VARCHAR_100)
            AlterarTamanhoCampoNaTabela("D_ExportacaoIGEFELog", "NomeFicheiro", BDs.DataType.VARCHAR_100)
        End Sub
    End Class
#End Region
#Region "2012.483"
    ''' <summary>
    ''' Adds an integer AppItem column with value 2 to seven curriculum-parameter and
    ''' teacher-synthesis tables, and a NumeroOfertaCurso column with value 0 to one of them.
    ''' </summary>
    Friend Class Regular_2012483
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BASICO
            End Get
        End Property
        Public Overrides Function Version() As String
            Return "2012.483"
        End Function
        Public ReadOnly Property CreatedOn As Date = New Date(2025, 09, 04, 13, 00, 00) Implements IUpdateBD.CreatedOn

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The two intercalar synthesis tables given AppItem here are the ones the 2012.486
            ' step deduplicates, and that step sets the still-NULL rows of the 2025 school year to
            ' the same value 2.
            CriaCampo("AppItem", "C_ParametroCurriculoDisciplina", BDs.DataType.INT, 2)
            CriaCampo("NumeroOfertaCurso", "C_ParametroCurriculoDisciplina", BDs.DataType.INT, 0)
            CriaCampo("AppItem", "C_ParametroAvaliacao", BDs.DataType.INT, 2)
            CriaCampo("AppItem", "C_ParametroCurriculoDisciplinaAnoEscolar", BDs.DataType.INT, 2)
            CriaCampo("AppItem", "P_ProfessorSintesesAvaliacao", BDs.DataType.INT, 2)
            CriaCampo("AppItem", "P_ProfessorSintesesDominiosAvaliacao", BDs.DataType.INT, 2)
            CriaCampo("AppItem", "P_ProfessorSintesesAvaliacaoIntercalar", BDs.DataType.INT, 2)
            CriaCampo("AppItem", "P_ProfessorSintesesDominiosAvaliacaoIntercalar", BDs.DataType.INT, 2)
        End Sub
    End Class
#End Region
#Region "2012.484"
    ''' <summary>
    ''' Creates two tables from ORM model classes in the students database when they are absent.
    ''' </summary>
    Friend Class Regular_2012484
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BASICO
            End Get
        End Property
        Public Overrides Function Version() As String
            Return "2012.484"
        End Function
        Public ReadOnly Property CreatedOn As Date = New Date(2025, 09, 22, 16, 00, 00) Implements IUpdateBD.CreatedOn

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' The connection comes from the students database factory, not from the BASICO
            ' connection reported by Bd, and the Using block disposes it after both tables are
            ' handled.
            Using dbSQL As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection
                ' CreateTableIfNotExists leaves an existing table as it is, so running the step
                ' again changes nothing.
                dbSQL.CreateTableIfNotExists(Of AlunosOrmModel.TurmasDGEstE)()
                dbSQL.CreateTableIfNotExists(Of AlunosOrmModel.TurmasIgefe)()
            End Using
        End Sub
    End Class
#End Region
#Region "2012.485"
    ''' <summary>
    ''' Adds three nullable BIT columns to the secondary grade lines table.
    ''' </summary>
    Friend Class Regular_2012485
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BASICO
            End Get
        End Property
        Public Overrides Function Version() As String
            Return "2012.485"
        End Function
        Public ReadOnly Property CreatedOn As Date = New Date(2025, 10, 02, 15, 15, 00) Implements IUpdateBD.CreatedOn

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            CriaCampo("Faltou1Fase", "M_LinhaMatriculaNotasSecundario", BDs.DataType.BIT, Nothing)
            CriaCampo("Faltou2Fase", "M_LinhaMatriculaNotasSecundario", BDs.DataType.BIT, Nothing)
            CriaCampo("TemRegistoExame", "M_LinhaMatriculaNotasSecundario", BDs.DataType.BIT, Nothing)
        End Sub
    End Class
#End Region
#Region "2012.486"
    ''' <summary>
    ''' Removes duplicate teacher intercalar synthesis rows of the 2025 school year and marks the
    ''' rows that remain with AppItem 2, first for the discipline syntheses and then for the domain
    ''' syntheses.
    ''' </summary>
    Friend Class Regular_2012486
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BASICO
            End Get
        End Property
        Public Overrides Function Version() As String
            Return "2012.486"
        End Function
        Public ReadOnly Property CreatedOn As Date = New Date(2025, 10, 16, 22, 30, 00) Implements IUpdateBD.CreatedOn

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Holds an exception from the first block so that the second block still runs before
            ' the error is reported.
            Dim erro As Exception = Nothing
            Try
                ' Among rows with AppItem NULL in the 2025 school year, groups by discipline
                ' parameter, grade line and period and deletes every row except the highest key.
                ' Example: three rows with keys 10, 11 and 15 for the same group lose 10 and 11,
                ' and 15 is kept.
                Dim deleteQuery = "DELETE t 
	                                FROM p_professorsintesesavaliacaointercalar t 
	                                INNER JOIN (
		                                SELECT fk_parametrocurriculodisciplina, fk_linhamatriculanotasintercalares, periodo, max(pk_professorsinteseavaliacaointercalar) AS maxpk 
		                                FROM p_professorsintesesavaliacaointercalar 
		                                JOIN m_linhamatriculanotasintercalares ON p_professorsintesesavaliacaointercalar.fk_linhamatriculanotasintercalares = pk_linhamatriculanotasintercalares 
		                                JOIN m_linhamatricula ON m_linhamatriculanotasintercalares.fk_linhamatricula = pk_linhamatricula 
		                                JOIN m_matricula ON m_linhamatricula.fk_matricula = pk_matricula 
		                                JOIN m_turma ON m_matricula.fk_turma = pk_turma 
		                                WHERE appitem is null and anolectivo = @anoLectivo
		                                GROUP BY fk_parametrocurriculodisciplina, fk_linhamatriculanotasintercalares, periodo 
	                                ) dup 
	                                ON t.fk_parametrocurriculodisciplina = dup.fk_parametrocurriculodisciplina 
	                                AND t.fk_linhamatriculanotasintercalares = dup.fk_linhamatriculanotasintercalares 
	                                AND t.periodo = dup.periodo 
	                                AND t.pk_professorsinteseavaliacaointercalar <> dup.maxpk 
	                                JOIN m_linhamatriculanotasintercalares ON t.fk_linhamatriculanotasintercalares = pk_linhamatriculanotasintercalares 
	                                JOIN m_linhamatricula ON m_linhamatriculanotasintercalares.fk_linhamatricula = pk_linhamatricula 
	                                JOIN m_matricula ON m_linhamatricula.fk_matricula = pk_matricula 
	                                JOIN m_turma ON m_matricula.fk_turma = pk_turma 
	                                WHERE t.appitem IS NULL AND anolectivo = @anoLectivo; "

                ' Joined into the same batch after the delete: once AppItem is 2, rows would no
                ' longer match the NULL filter. The delete must therefore run first, or the
                ' duplicates would stay.
                deleteQuery += "UPDATE t SET t.AppItem = 2 FROM p_professorsintesesavaliacaointercalar t
                                                    JOIN m_linhamatriculanotasintercalares ON t.fk_linhamatriculanotasintercalares = pk_linhamatriculanotasintercalares 
                                                    JOIN m_linhamatricula ON m_linhamatriculanotasintercalares.fk_linhamatricula = pk_linhamatricula 
                                                    JOIN m_matricula ON m_linhamatricula.fk_matricula = pk_matricula 
		                                            JOIN m_turma ON m_matricula.fk_turma = pk_turma 
		                                            WHERE appitem IS NULL AND anolectivo = @anoLectivo"

                ' Runs both statements as one batch, with the school year bound as a parameter
                ' used by both.
                SQL.X(BdItem.BASICO, deleteQuery, SQL.Parameter(Of Integer)("anoLectivo", 2025))
            Catch e As Exception
                ' Stores the failure instead of rethrowing it, so the domain-synthesis cleanup
                ' below is still attempted.
                erro = e
            End Try

            Try
                ' Same delete-then-mark pattern as the first block, but on the domain table,
                ' grouped by area parameter instead of discipline parameter.
                Dim deleteQuery As String = "DELETE t 
                        FROM P_ProfessorSintesesDominiosAvaliacaoIntercalar t 
                        INNER JOIN (
	                        SELECT FK_AreaParametroCurriculoDisciplina, fk_linhamatriculanotasintercalares, periodo, max(PK_ProfessorSinteseDominioAvaliacaoIntercalar) AS maxpk 
	                        FROM P_ProfessorSintesesDominiosAvaliacaoIntercalar 
	                        JOIN m_linhamatriculanotasintercalares ON P_ProfessorSintesesDominiosAvaliacaoIntercalar.fk_linhamatriculanotasintercalares = pk_linhamatriculanotasintercalares 
	                        JOIN m_linhamatricula ON m_linhamatriculanotasintercalares.fk_linhamatricula = pk_linhamatricula 
	                        JOIN m_matricula ON m_linhamatricula.fk_matricula = pk_matricula 
	                        JOIN m_turma ON m_matricula.fk_turma = pk_turma 
	                        WHERE appitem is null and anolectivo = @anoLectivo 
	                        GROUP BY FK_AreaParametroCurriculoDisciplina, fk_linhamatriculanotasintercalares, periodo 
                        ) dup 
                        ON t.FK_AreaParametroCurriculoDisciplina = dup.FK_AreaParametroCurriculoDisciplina 
                        AND t.fk_linhamatriculanotasintercalares = dup.fk_linhamatriculanotasintercalares 
                        AND t.periodo = dup.periodo 
                        AND t.PK_ProfessorSinteseDominioAvaliacaoIntercalar <> dup.maxpk 
                        JOIN m_linhamatriculanotasintercalares ON t.fk_linhamatriculanotasintercalares = pk_linhamatriculanotasintercalares 
                        JOIN m_linhamatricula ON m_linhamatriculanotasintercalares.fk_linhamatricula = pk_linhamatricula 
                        JOIN m_matricula ON m_linhamatricula.fk_matricula = pk_matricula 
                        JOIN m_turma ON m_matricula.fk_turma = pk_turma 
                        WHERE t.appitem IS NULL AND anolectivo = @anoLectivo; "

                deleteQuery += "UPDATE t SET t.AppItem = 2 FROM P_ProfessorSintesesDominiosAvaliacaoIntercalar t
                                                    JOIN m_linhamatriculanotasintercalares ON t.fk_linhamatriculanotasintercalares = pk_linhamatriculanotasintercalares 
                                                    JOIN m_linhamatricula ON m_linhamatriculanotasintercalares.fk_linhamatricula = pk_linhamatricula 
                                                    JOIN m_matricula ON m_linhamatricula.fk_matricula = pk_matricula 
		                                            JOIN m_turma ON m_matricula.fk_turma = pk_turma 
		                                            WHERE appitem IS NULL AND anolectivo = @anoLectivo"

                SQL.X(BdItem.BASICO, deleteQuery, SQL.Parameter(Of Integer)("anoLectivo", 2025))
            Catch ex As Exception
                ' A failure here leaves the method at once, so when both blocks fail, this
                ' exception is the one reported and the stored one is not.
                Throw
            End Try
            ' Rethrows the first block's stored exception with its original stack trace once the
            ' second block has finished without error.
            If erro IsNot Nothing Then System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(erro).Throw()
        End Sub
    End Class
#End Region
#Region "2012.487"
    ''' <summary>
    ''' Adds a nullable integer Fk_Ano column to the teacher test table.
    ''' </summary>
    Friend Class Regular_2012487
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BASICO
            End Get
        End Property
        Public Overrides Function Version() As String
            Return "2012.487"
        End Function
        Public ReadOnly Property CreatedOn As Date = New Date(2025, 10, 17, 13, 15, 00) Implements IUpdateBD.CreatedOn

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            CriaCampo("Fk_Ano", "P_ProfessorTeste", BDs.DataType.INT, Nothing)
        End Sub
    End Class
#End Region
End Namespace
