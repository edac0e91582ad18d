' Runs versioned setup steps against a school's databases and provides idempotent helpers for
' schema changes and for course, subject and curriculum rows. MotherRun stores the school id in
' shared state, asks whether the subclass's Version string is already recorded in D_VersaoProfij
' for that school, runs ChildRun only if it is not, and then records it. The recorded versions are
' cached in a shared HashSet that is dropped when a different school id arrives. Each helper
' checks INFORMATION_SCHEMA or existing rows before it creates, renames, alters or drops anything,
' so a rerun leaves existing objects as they are. The curriculum helpers read and write through
' both ConnString.SubsonicProviderHelpers.Basico and Bd.Service.
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports LorroTix.SubSonicHelper
Imports System.Data.SqlClient
Imports Bd = InovarMais.Core.[Shared].BdItem

Namespace LorroTix
''' <summary>
''' Subclasses supply one setup step each: ChildRun does the work and Version names the step.
''' MotherRun uses that name to decide whether the step runs.
''' </summary>
Friend MustInherit Class ProfijHelper
    ''' <summary>
    ''' Shared by every subclass instance. GetVersoes reads it to load the cache, and GravaVersao
    ''' reads it when inserting a row, so it must be set before either is called.
    ''' </summary>
    Private Shared _pkEscola As Integer
    Public MustOverride Sub ChildRun(pkEscola As Integer)
    Public MustOverride Function Version() As String

    Public Sub MotherRun(pkEscola As Integer)
        ' Clears the cache only when the school changes. After a run for school 3, a call for
        ' school 5 reloads from the database, while a second call for school 5 reuses the set. The
        ' reset happens before _pkEscola is updated, and the lookup on the next line reloads with
        ' the new id.
        If pkEscola <> _pkEscola Then Versoes = Nothing
        _pkEscola = pkEscola
        If VerificaVersaoJaExiste(Version()) Then Return

        Me.ChildRun(pkEscola)
        ' Runs only after ChildRun returns. If ChildRun throws, the version stays unrecorded and
        ' the step runs again next time.
        GravaVersao(Me.Version())
    End Sub

    ''' <summary>
    ''' Returns the version inside a fixed label. For example, a Version of "1.2" gives "INOVAR+AZ
    ''' Profij 1.2".
    ''' </summary>
    Public Function By() As String
        Return "INOVAR+AZ Profij {0}".FormatWith(Me.Version())
    End Function

    ''' <summary>
    ''' Finds the course by internal code and teaching level. It then inserts one matrix row unless
    ''' an identical one exists, and adds distribution rows for the years that belong to the
    ''' course's level.
    ''' </summary>
    Public Sub CriaMatrizEDistribuicaoCurricular(codigoInterno As Integer, ordem As Integer, fkDisciplina As Integer, categoria As String, subCategoria As String, fkGrupoOpcaoDisciplinar As Integer, cargaHorariaTotal As Integer, fk_nivel As Integer)
        Dim query = "SELECT PK_Curso, FK_NivelEnsino FROM C_Curso WHERE Codigo_Interno = " & codigoInterno & " AND FK_NivelEnsino = " & fk_nivel
        Dim dt = SQL.Q(ConnString.SubsonicProviderHelpers.Basico, query)

        ' If no course matches the code and level, the method returns without inserting anything.
        If dt.Rows.Count = 0 Then Return 'Erro - Não foi possível criar os cursos de CEF

        ' Only the first matching row is used, and its stored level drives the year selection
        ' below instead of the fk_nivel argument.
        Dim fkCurso = CInt(dt.Rows(0)("PK_Curso"))
        Dim fkNivel = CInt(dt.Rows(0)("FK_NivelEnsino"))

        '##Inserts da Matriz Curricular
        query =
            "IF NOT EXISTS (SELECT PK_MatrizCurricular FROM C_MatrizCurricular WHERE (FK_Curso = " & fkCurso & ") AND (FK_Disciplina = " & fkDisciplina & ") AND (CargaHorariaTotal = " & cargaHorariaTotal & ") AND (Categoria = @categoria) AND (SubCategoria = @subCategoria) GROUP BY PK_MatrizCurricular) " & _
            "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal,DisciplinaActiva) VALUES (" & fkCurso & ", " & ordem & ", " & fkDisciplina & ", @categoria, @subCategoria, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', " & fkGrupoOpcaoDisciplinar & ", " & cargaHorariaTotal & ",1)"
        ' ExecuteNonQuery returns no positive row count when the IF NOT EXISTS guard found a matching
        ' matrix row. In that case no distribution rows are added for it.
        If ExecuteNonQuery(ConnString.SubsonicProviderHelpers.Basico, query, 0, {SQL.Parameter("categoria", If(categoria, "")), SQL.Parameter("subCategoria", If(subCategoria, ""))}) <= 0 Then Return

        'Foi Criada a MC
        query = "SELECT MAX(PK_MatrizCurricular) FROM C_MatrizCurricular WHERE FK_Curso = " & fkCurso
        ' Takes the highest matrix key for the course as the row just inserted. This relies on no
        ' other row for the course being inserted in between.
        Dim fkMatrizCurricular = SQL.Q(ConnString.SubsonicProviderHelpers.Basico, query).FirstCell(Of Integer)(0)
        ' Every distribution row is written for school 1.
        Dim fkEscola = 1

        '## Inserts da Distribuição Curricular
        Dim anos As New List(Of Integer)

        ' Each level maps to a fixed list of year ids. Any other level leaves the list empty, so
        ' the query stays "" and no distribution rows are inserted. For example, level 21 adds
        ' three years.
        Select Case fkNivel
            Case 18 '2º CEB
                anos.Add(32) '8º
            Case 19 '3º CEB
                anos.Add(33) '9º
                anos.Add(34) '9B - BTEIP
            Case 20 'Secundário
                anos.Add(35) '10º
            Case 21 '10ºANO BTeip + Escola
                anos.Add(36) '10º
                anos.Add(37) '11º
                anos.Add(38) '12º
        End Select

        ' Ordem counts from 1 in list order. For level 21, the three rows get Ordem 1, 2 and 3.
        Dim ordemDist = 1
        query = ""
        For Each ano In anos
            ' All inserts go into one batch separated by semicolons. Each insert has its own IF
            ' NOT EXISTS guard, so a rerun skips the years that are already present.
            query &= _
                "IF NOT EXISTS(SELECT * FROM C_DistribuicaoCurricular WHERE FK_MatrizCurricular = " & fkMatrizCurricular & " AND FK_Escola = " & fkEscola & " AND FK_Ano = " & ano & ") " & _
                "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CargaHoraria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & fkMatrizCurricular & ", " & fkEscola & ", " & ano & ", " & ordemDist & ", 1, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ordemDist += 1
        Next

        If query <> "" Then
            SQL.X(ConnString.SubsonicProviderHelpers.Basico, query)
        End If
    End Sub

    ''' <summary>
    ''' Opens its own connection so the caller gets the affected-row count.
    ''' CriaMatrizEDistribuicaoCurricular uses that count to learn whether the guarded insert ran. A
    ''' blank or whitespace query returns 0 without connecting.
    ''' </summary>
    Private Function ExecuteNonQuery(connectionString As String, query As String, Optional timeOut As Integer = 0, Optional parameters As SqlParameter() = Nothing) As Integer
        If Trim(query) = "" Then Return 0 'Nao executa query vazia.

        Using cn As New SqlConnection(connectionString)
            Using cmd As New SqlCommand(query, cn)
                ' A timeout of 0 or less leaves SqlCommand's default command timeout in place.
                If timeOut > 0 Then
                    cmd.CommandTimeout = timeOut
                End If
                If parameters IsNot Nothing Then
                    cmd.Parameters.AddRange(parameters)
                End If

                cn.Open()
                Return cmd.ExecuteNonQuery()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Returns False without changes if the table already exists, and True after creating it.
    ''' </summary>
    Public Shared Function CriaTabela(tabela As String, schema As Dictionary(Of String, String),
                               Optional identityName As String = "") As Boolean
        If VerificaExisteTabela(tabela) Then Return False

        ' Without an explicit name, the key column is named after the table without its first
        ' underscore prefix. "D_VersaoProfij" gives "PK_VersaoProfij", and a name with no
        ' underscore, such as "Teste", gives "PK_Teste". Replace removes every occurrence of the
        ' prefix, not only the leading one.
        Dim identity = identityName
        If identity = "" Then
            Dim starting = Split(tabela, "_")(0) & "_"
            identity = "PK_" & Replace(tabela, starting, "")
        End If

        ' The table starts with an INT identity primary key. The schema pairs follow as "name
        ' type" in dictionary order, and the six audit columns are appended last.
        Dim query = "CREATE TABLE [dbo].[" & tabela & "] (" & identity & " INT IDENTITY PRIMARY KEY"

        For Each a In schema
            query &= ", " & a.Key & " " & a.Value
        Next
        query &= ", CreatedOn DATETIME NULL, CreatedBy VARCHAR(250) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(250) NULL, DeletedOn DATETIME NULL, DeletedBy VARCHAR(250) NULL)"
        SQL.X(Bd.Service, query)

        Return True
    End Function

    ''' <summary>
    ''' Matches on the table name alone in any schema, and only counts base tables, so a view with
    ''' the same name is not counted.
    ''' </summary>
    Public Shared Function VerificaExisteTabela(table As String) As Boolean
        Dim query = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = @table)"
        Dim tableResults = SQL.Q(Bd.Service, query, SQL.Parameter("table", table)).Rows.Count
        Return (tableResults > 0)
    End Function

    ''' <summary>
    ''' Renames only when the source exists and the target name is free. Otherwise the call does
    ''' nothing.
    ''' </summary>
    Public Sub AlteraNomeTabela(tabela As String, novoNome As String)
        If VerificaExisteTabela(tabela) = False Then Exit Sub
        If VerificaExisteTabela(novoNome) Then Exit Sub

        SQL.X(Bd.Service, "EXEC sp_rename @tabela, @novoNome", SQL.Parameter("tabela", tabela), SQL.Parameter("novoNome", novoNome))
    End Sub

    ''' <summary>
    ''' Does not drop the table. It renames it to the first free name among "_unused", "_unused_",
    ''' "_unused__" and so on. For example, if "T_unused" exists, "T" becomes "T_unused_".
    ''' </summary>
    Private Sub EliminaTabela(tabela As String)
        If VerificaExisteTabela(tabela) = False Then Exit Sub

        Dim novoNome = tabela & "_unused"
        While VerificaExisteTabela(novoNome)
            novoNome &= "_"
        End While
        AlteraNomeTabela(tabela, novoNome)
    End Sub

    ''' <summary>
    ''' Re-checks the cache so the same version is never inserted twice for a school. That check
    ''' also loads Versoes, so it is not Nothing when the new version is added after the insert.
    ''' </summary>
    Private Shared Sub GravaVersao(versao As String)
        If VerificaVersaoJaExiste(versao) Then Exit Sub

        SQL.X(Bd.Service, "INSERT INTO D_VersaoProfij (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & _pkEscola & ", @versao, GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ')", SQL.Parameter("versao", versao))
        Versoes.Add(versao)
    End Sub

    ''' <summary>
    ''' Loaded on first use for the school held in _pkEscola at that moment. Later lookups for that
    ''' school reuse this set, and MotherRun drops it when the school changes.
    ''' </summary>
    Private Shared Versoes As HashSet(Of String)

    ''' <summary>
    ''' Loads the set lazily, once per school. Later calls return the same instance until MotherRun
    ''' clears it.
    ''' </summary>
    Private Shared Function GetVersoes() As HashSet(Of String)
        If Versoes IsNot Nothing Then Return Versoes


        ' Reads the school id held at load time, so the cache belongs to whichever school was
        ' current at that moment.
        Dim dt = SQL.Q(Bd.Service, "SELECT Versao FROM D_VersaoProfij WHERE FK_Escola = " & _pkEscola & "")
        Versoes = New HashSet(Of String)

        For Each dr As DataRow In dt.Rows
            Versoes.Add(CStr(dr(0)))
        Next

        Return Versoes
    End Function

    ''' <summary>
    ''' Answers from the cached set and only queries the database on the first call after a reset.
    ''' </summary>
    Public Shared Function VerificaVersaoJaExiste(version As String) As Boolean
        Dim v = GetVersoes()
        Return v.Contains(version)
    End Function

    ''' <summary>
    ''' Renames only if the old column exists and the new name is unused. With 'COLUMN', sp_rename
    ''' expects the object as "table.column", which is built here.
    ''' </summary>
    Public Sub AlteraNomeCampoNaTabela(tabela As String, campoAntigo As String, campoNovo As String)
        If VerificaExisteCampoTabela(tabela, campoAntigo) = False Then Exit Sub
        If VerificaExisteCampoTabela(tabela, campoNovo) Then Exit Sub

        SQL.X(Bd.Service, "EXEC sp_rename @objName, @campoNovo, 'COLUMN'", SQL.Parameter("objName", (tabela & "." & campoAntigo)), SQL.Parameter("campoNovo", campoNovo))
    End Sub

    ''' <summary>
    ''' A missing table gives False before INFORMATION_SCHEMA.COLUMNS is queried. The column lookup,
    ''' like the table lookup, matches names across all schemas.
    ''' </summary>
    Public Function VerificaExisteCampoTabela(nomeTabela As String, campo As String) As Boolean
        'se tabela nao existe, nao pode existir os campos.
        If VerificaExisteTabela(nomeTabela) = False Then Return False

        Dim query = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE (TABLE_NAME = @nomeTabela) AND (COLUMN_NAME = @campo)"
        Using dt = SQL.Q(Bd.Service, query, SQL.Parameter("nomeTabela", nomeTabela), SQL.Parameter("campo", campo))
            Return dt.Rows.Count > 0
        End Using
    End Function

    ''' <summary>
    ''' Returns False if the column is already present. defaultValue is written into the SQL text as
    ''' it is, so a string value must carry its own quotes. For example, 0 gives "UPDATE T SET C = 0
    ''' WHERE C IS NULL", which fills existing NULLs but adds no default constraint.
    ''' </summary>
    Public Function CriaCampo(campo As String, tabela As String, tipo As String, Optional defaultValue As Object = Nothing) As Boolean
        If VerificaExisteCampoTabela(tabela, campo) Then Return False

        SQL.X(Bd.Service, "ALTER TABLE " & tabela & " ADD " & campo & " " & tipo)
        If defaultValue IsNot Nothing Then
            Dim query = "UPDATE {0} SET {1} = {2} WHERE {1} IS NULL"
            SQL.X(Bd.Service, query.FormatWith(tabela, campo, defaultValue), 120, New List(Of SqlParameter))
        End If
        Return True
    End Function

    Public Sub AlterarTamanhoCampoNaTabela(nomeTabela As String, nomeCampo As String, tamanho As String)
        If Not (VerificaExisteCampoTabela(nomeTabela, nomeCampo)) Then Exit Sub
        ' Compares against DaTipoColuna's upper-case result, so "varchar(50)" matches an existing
        ' VARCHAR(50) and the ALTER is skipped. The argument must be written in that same
        ' "TYPE(length)" form for the comparison to match.
        If DaTipoColuna(nomeTabela, nomeCampo) = tamanho.ToUpper Then Exit Sub

        Dim query = "ALTER TABLE " & nomeTabela & " ALTER COLUMN " & nomeCampo & " " & tamanho
        SQL.X(Bd.Service, query, 60, New List(Of SqlParameter))
    End Sub

    ''' <summary>
    ''' Builds "TYPE(length)" in upper case. An nvarchar with a maximum length of 100 gives
    ''' "NVARCHAR(100)", and an int with a NULL length gives "INT". A missing column gives "".
    ''' </summary>
    Public Function DaTipoColuna(tabela As String, coluna As String) As String
        If Not (VerificaExisteCampoTabela(tabela, coluna)) Then Return ""
        Dim query = "SELECT data_type 'Tipo', character_maximum_length 'Maximum Length' FROM information_schema.columns WHERE table_name = @tabela AND column_name = @coluna"
        Using dt = SQL.Q(Bd.Service, query, SQL.Parameter("tabela", tabela), SQL.Parameter("coluna", coluna))
            If dt.Rows.Count = 0 Then Return ""
            Dim row = dt.Rows(0)
            Dim tipo = row.Item("Tipo")
            Dim maxlen = row.Item("Maximum Length")
            ' character_maximum_length is NULL for types without a length, so the parentheses are
            ' added only when it has a value.
            If maxlen IsNot DBNull.Value Then
                tipo &= "(" & maxlen & ")"
            End If
            Return CStr(tipo).ToUpper()
        End Using
    End Function

    ''' <summary>
    ''' Drops the column only if it exists. A missing table or column does nothing.
    ''' </summary>
    Public Sub EliminaCampo(campo As String, tabela As String)
        If VerificaExisteCampoTabela(tabela, campo) = False Then Exit Sub

        Dim query = "ALTER TABLE " & tabela & " DROP COLUMN " & campo
        SQL.X(Bd.Service, query)
    End Sub

    ''' <summary>
    ''' Both public variants differ only in the DecretoLei text they pass, which is part of the
    ''' duplicate check and is stored on the course.
    ''' </summary>
    Public Function CriaCurriculosProfij_52_2016(nomeCurso As String, saidaPro As String, fkCEFAreaFormacao As Integer, codigoInterno As Integer, idnivelEnsino As Integer, codigoMISI As Integer, Optional curriculoDosAcores As Integer = 0) As Boolean
        Dim decretoLei = "Portaria n.º 52/2016"
        Return CriaCurriculosProfij(nomeCurso, saidaPro, fkCEFAreaFormacao, codigoInterno, idnivelEnsino, codigoMISI, decretoLei, curriculoDosAcores)
    End Function

    Public Function CriaCurriculosProfij_216_97(nomeCurso As String, saidaPro As String, fkCEFAreaFormacao As Integer, codigoInterno As Integer, idnivelEnsino As Integer, codigoMISI As Integer, Optional curriculoDosAcores As Integer = 0) As Boolean
        Dim decretoLei = "Resolução Nº 216/97"
        Return CriaCurriculosProfij(nomeCurso, saidaPro, fkCEFAreaFormacao, codigoInterno, idnivelEnsino, codigoMISI, decretoLei, curriculoDosAcores)
    End Function

    ''' <summary>
    ''' Returns False when an identical official course already exists. Otherwise it guards against
    ''' reuse of the internal code, inserts the course for school 1 with CursoOficial and
    ''' FK_TipoAvaliacao set to 1, and returns True.
    ''' </summary>
    Private Function CriaCurriculosProfij(nomeCurso As String, saidaPro As String, fkCEFAreaFormacao As Integer, codigoInterno As Integer, idnivelEnsino As Integer, codigoMISI As Integer, decretoLei As String, Optional curriculoDosAcores As Integer = 0) As Boolean

        '## Ver se já foi feito
        Dim query = "SELECT PK_Curso FROM C_Curso WHERE Nome = @nomeCurso AND DecretoLei = @decretoLei AND SaidaProfissional = @saidaPro AND FK_NivelEnsino = " & idnivelEnsino & " AND CursoOficial <> 0 AND FK_TipoAvaliacao = 1 AND Codigo_Interno = " & codigoInterno & " GROUP BY PK_Curso"
        If SQL.Q(Bd.Service, query, SQL.Parameter("nomeCurso", nomeCurso), SQL.Parameter("decretoLei", decretoLei), SQL.Parameter("saidaPro", saidaPro)).Rows.Count > 0 Then
            Return False
        End If

        ' Runs after the exact-match check, so rerunning the same course returns False instead of
        ' throwing. A different course with an internal code already used by an official course
        ' raises an exception before any insert.
        Aux_CodigoInternoCurso(codigoInterno)

        '## Criar o curso
        query = 
            "INSERT INTO C_Curso (Nome, Abreviatura, FK_Escola, CreatedOn, CreatedBy, DecretoLei, FK_NivelEnsino, CursoOficial, FK_TipoAvaliacao, FK_CEFAreaFormacao, Codigo_Interno, SaidaProfissional,  CurriculoAcores, AnoLectivoInicio, AnoLectivoFim) " & _
            "VALUES (@nomeCurso, '', 1, GETDATE(), 'INOVAR-TRUNCATURA', @decretoLei, " & idnivelEnsino & ", 1, 1, " & codigoMISI & ", " & codigoInterno & ", @saidaPro, " & curriculoDosAcores & " , 0, 0)"

        SQL.X(Bd.Service, query, SQL.Parameter("nomeCurso", nomeCurso), SQL.Parameter("decretoLei", decretoLei), SQL.Parameter("saidaPro", saidaPro))

        Return True
    End Function

    ''' <summary>
    ''' Throws if the key is already used on the Bd.Service connection, then checks again on the
    ''' Basico connection before inserting. The key is supplied explicitly, so IDENTITY_INSERT is
    ''' switched on in the same batch as the insert and switched off in a separate call afterwards.
    ''' </summary>
    Public Sub CriaDisciplina(pkDisciplina As Integer, nome As String, reduzido As String, abreviatura As String, Optional oficial As Integer = 1)
        Aux_PKDisciplina(pkDisciplina)

        Using dt = SQL.Q(ConnString.SubsonicProviderHelpers.Basico, "SELECT PK_Disciplina FROM C_Disciplina WHERE PK_Disciplina = " & pkDisciplina)
            If dt.Rows.Count > 0 Then Exit Sub
        End Using

        '## Criar a Disciplina
        SQL.X(ConnString.SubsonicProviderHelpers.Basico, "SET IDENTITY_INSERT C_Disciplina ON; INSERT INTO C_Disciplina (PK_Disciplina, NomeExtenso, NomeReduzido, Sigla, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, Oficial) VALUES (" & pkDisciplina & ", @nome, @reduzido, @abreviatura, GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ', " & oficial & ")", SQL.Parameter("nome", If(nome, "")), SQL.Parameter("reduzido", If(reduzido, "")), SQL.Parameter("abreviatura", If(abreviatura, "")))
        SQL.X(ConnString.SubsonicProviderHelpers.Basico, "SET IDENTITY_INSERT C_Disciplina OFF")
    End Sub

    ''' <summary>
    ''' Raises an exception when any official course already holds this internal code, and returns
    ''' quietly otherwise.
    ''' </summary>
    Private Sub Aux_CodigoInternoCurso(cod As Integer)
        Using dt = SQL.Q(Bd.Service, "select pk_curso from c_curso where cursooficial = 1 and codigo_interno = " & cod)
            If dt.Rows.Count = 0 Then Exit Sub
            Throw New Exception("Há tentativas de duplicação de códigos internos: " & cod)
        End Using
    End Sub
    ''' <summary>
    ''' Raises an exception when the subject key is already present, and returns quietly otherwise.
    ''' </summary>
    Private Sub Aux_PKDisciplina(pkDisciplina As Integer)
        Using dt = SQL.Q(Bd.Service, "select pk_disciplina from c_disciplina where pk_disciplina = " & pkDisciplina)
            If dt.Rows.Count = 0 Then Exit Sub
            Throw New Exception("Há tentativas de duplicação de pk_disciplina: " & pkDisciplina)
        End Using
    End Sub


    ''' <summary>
    ''' Takes the course id directly and uses fk_nivel as given. The existence guard does not
    ''' compare CargaHorariaTotal, and there is no row-count check. Because the key lookup filters
    ''' by course and subject, it also finds an existing matrix row, so distribution rows are still
    ''' added to it under their own guards.
    ''' </summary>
    Public Sub CriaMatrizEDistribuicaoCurricularByIdCurso(fkCurso As Integer, ordem As Integer, fkDisciplina As Integer, categoria As String, subCategoria As String, fkGrupoOpcaoDisciplinar As Integer, cargaHorariaTotal As Integer, fk_nivel As Integer)

        '##Inserts da Matriz Curricular
        Dim query =
            "IF NOT EXISTS (SELECT PK_MatrizCurricular FROM C_MatrizCurricular WHERE (FK_Curso = " & fkCurso & ") AND (FK_Disciplina = " & fkDisciplina & ") AND (Categoria = @categoria) AND (SubCategoria = @subCategoria) GROUP BY PK_MatrizCurricular) " & _
            "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal,DisciplinaActiva) VALUES (" & fkCurso & ", " & ordem & ", " & fkDisciplina & ", @categoria, @subCategoria, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', " & fkGrupoOpcaoDisciplinar & ", " & cargaHorariaTotal & ",1)"
        SQL.X(Bd.Service, query, SQL.Parameter("categoria", If(categoria, "")), SQL.Parameter("subCategoria", If(subCategoria, "")))

        'Foi Criada a MC
        query = "SELECT MAX(PK_MatrizCurricular) FROM C_MatrizCurricular WHERE FK_Curso = " & fkCurso & " and FK_Disciplina = " & fkDisciplina
        Dim fkMatrizCurricular = SQL.Q(ConnString.SubsonicProviderHelpers.Basico, query).FirstCell(Of Integer)(0)
        ' Stops when no matrix row is found for the course and subject.
        If fkMatrizCurricular = 0 Then Exit Sub

        Dim fkEscola = 1

        '## Inserts da Distribuição Curricular
        Dim anos As New List(Of Integer)

        Select Case fk_nivel
            Case 18 '2º CEB
                anos.Add(32) '8º
            Case 19 '3º CEB
                anos.Add(33) '9º
                anos.Add(34) '9B - BTEIP
            Case 20 'Secundário
                anos.Add(35) '10º
            Case 21 '10ºANO BTeip + Escola
                anos.Add(36) '10º
                anos.Add(37) '11º
                anos.Add(38) '12º
        End Select

        Dim ordemDist = 1
        query = ""
        For Each ano In anos
            query &= _
                "IF NOT EXISTS(SELECT * FROM C_DistribuicaoCurricular WHERE FK_MatrizCurricular = " & fkMatrizCurricular & " AND FK_Escola = " & fkEscola & " AND FK_Ano = " & ano & ") " & _
                "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CargaHoraria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & fkMatrizCurricular & ", " & fkEscola & ", " & ano & ", " & ordemDist & ", 1, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ordemDist += 1
        Next

        If query <> "" Then
            SQL.X(ConnString.SubsonicProviderHelpers.Basico, query)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the curricular variant for modular tables. fkDisciplina is stored as FK_Modulo and
    ''' fkGrupoOpcaoDisciplinar as FK_GrupoOpcaoModular, and no DisciplinaActiva value is written.
    ''' </summary>
    Public Sub CriaMatrizEDistribuicaoModularByIdCurso(fkCurso As Integer, ordem As Integer, fkDisciplina As Integer, categoria As String, subCategoria As String, fkGrupoOpcaoDisciplinar As Integer, cargaHorariaTotal As Integer, fk_nivel As Integer)

        '##Inserts da Matriz Modular
        Dim query =
            "IF NOT EXISTS (SELECT PK_MatrizModular FROM C_MatrizModular WHERE (FK_Curso = " & fkCurso & ") AND (FK_Modulo = " & fkDisciplina & ") AND (Categoria = @categoria) AND (SubCategoria = @subCategoria) GROUP BY PK_MatrizModular) " & _
            "INSERT INTO C_MatrizModular (FK_Curso, Ordem, FK_Modulo, Categoria, SubCategoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, FK_GrupoOpcaoModular, CargaHorariaTotal) VALUES (" & fkCurso & ", " & ordem & ", " & fkDisciplina & ", @categoria, @subCategoria, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', " & fkGrupoOpcaoDisciplinar & ", " & cargaHorariaTotal & ")"
        SQL.X(Bd.Service, query, SQL.Parameter("categoria", If(categoria, "")), SQL.Parameter("subCategoria", If(subCategoria, "")))

        'Foi Criada a MC
        query = "SELECT MAX(PK_MatrizModular) FROM C_MatrizModular WHERE FK_Curso = " & fkCurso & " and FK_Modulo = " & fkDisciplina
        Dim fkMatrizModular = SQL.Q(ConnString.SubsonicProviderHelpers.Basico, query).FirstCell(Of Integer)(0)
        ' Stops when no modular matrix row exists for the course and module, so no distribution
        ' rows are inserted.
        If fkMatrizModular = 0 Then Exit Sub

        Dim fkEscola = 1

        '## Inserts da Distribuição Modular
        Dim anos As New List(Of Integer)

        ' Uses the same level-to-year mapping as the curricular methods. Any unlisted level
        ' inserts no distribution rows.
        Select Case fk_nivel
            Case 18 '2º CEB
                anos.Add(32) '8º
            Case 19 '3º CEB
                anos.Add(33) '9º
                anos.Add(34) '9B - BTEIP
            Case 20 'Secundário
                anos.Add(35) '10º
            Case 21 '10ºANO BTeip + Escola
                anos.Add(36) '10º
                anos.Add(37) '11º
                anos.Add(38) '12º
        End Select

        Dim ordemDist = 1
        query = ""
        For Each ano In anos
            query &= _
                "IF NOT EXISTS(SELECT * FROM C_DistribuicaoModular WHERE FK_MatrizModular = " & fkMatrizModular & " AND FK_Escola = " & fkEscola & " AND FK_Ano = " & ano & ") " & _
                "INSERT INTO C_DistribuicaoModular (FK_MatrizModular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CargaHoraria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & fkMatrizModular & ", " & fkEscola & ", " & ano & ", " & ordemDist & ", 1, 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
            ordemDist += 1
        Next

        If query <> "" Then
            SQL.X(ConnString.SubsonicProviderHelpers.Basico, query)
        End If
    End Sub
End Class
End Namespace
