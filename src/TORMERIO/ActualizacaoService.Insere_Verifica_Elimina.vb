' Maintains the database during updates. It rewrites one subject name in stored grade records and
' keeps a copy of each record before the change. It also seeds several lookup tables with fixed
' rows and adds school-year rows with chosen keys. The schema helpers check whether tables and
' columns exist before they drop a column or set a table aside by renaming it, so repeated runs do
' nothing where the change is already in place.
Imports InovarMais.Core
Imports LorroTix.SubSonicHelper.ConnString
Imports InovarMais.Core.SQL

Namespace LorroTix.TORMERIO
Partial Friend Class ActualizacaoService

    ''' <summary>
    ''' Reads from two databases, Ident and Base, and matches the results in memory by FK_Aluno. If
    ''' Base cannot be reached, the method returns before any query runs and nothing changes.
    ''' </summary>
    Private Sub CorrigeNomeFisicoQuimicaHabilitacoes3Ciclo()
        If Not SQL.CanConnectTo([Shared].BdItem.Base) Then Return
        Dim strSql As String = ""

        Dim dataTableNotas As DataTable
        Dim dataTableFK_Alunos As DataTable
        Dim rowFK_Aluno As DataRow

        'Obter todas as notas de FÍSICO-QUÍMICA
        strSql = "SELECT HN.*, FK_Aluno" &
                " FROM D_Habilitacoes3Ciclo" &
                " INNER JOIN D_Habilitacoes3CicloNotas HN ON PK_Habilitacoes3Ciclo = FK_Habilitacoes3Ciclo" &
                " WHERE NomeDisciplina = 'FÍSICA E QUÍMICA'"
        ' Grades come from the Ident database, filtered by the old subject name. FK_Aluno is
        ' selected with them so the loop below can find each student's rows without another query.
        ' Rows already renamed no longer match this filter, so a second run skips them.
        dataTableNotas = SQL.Q([Shared].BdItem.Ident, strSql, SQL.EmptyParam)

        'Obter todos os alunos que frequentam FÍSICO-QUÍMICA
        strSql = "SELECT DISTINCT FK_Aluno FROM C_Curso" &
           " JOIN C_MatrizCurricular ON PK_Curso = FK_Curso" &
           " JOIN M_OfertaCurricular ON PK_MatrizCurricular = FK_MatrizCurricular" &
           " JOIN M_OfertaTurno ON PK_OfertaCurricular = FK_OfertaCurricular" &
           " JOIN M_LinhaMatricula ON PK_OfertaTurno = FK_OfertaTurno" &
           " JOIN M_Matricula ON FK_Matricula = PK_Matricula" &
           " WHERE FK_NivelEnsino = 4 AND FK_Disciplina = 32"
        ' The student list comes from the Base database, filtered by fixed level and subject keys.
        ' DISTINCT means each student is visited once, even if enrolled through several offers.
        dataTableFK_Alunos = SQL.Q([Shared].BdItem.Base, strSql, SQL.EmptyParam)

        'Percorrer todos os alunos que frequentam FÍSICO-QUÍMICA
        For Each rowFK_Aluno In dataTableFK_Alunos.Rows()

            'Procurar notas de FÍSICO-QUÍMICA do aluno
            Dim rowsNotasFQAluno() As DataRow = dataTableNotas.Select("FK_Aluno = " & rowFK_Aluno("FK_Aluno"))
            ' DataTable.Select finds this student's grade rows in the table already loaded. Only
            ' the first match, at index 0, is archived and renamed below; any further rows for the
            ' same student stay unchanged.
            Dim TemNotasFQ As Boolean = rowsNotasFQAluno.Length > 0
            If Not TemNotasFQ Then Continue For 'Se não tem nota passar para o proximo aluno
            'END Procurar notas de FÍSICO-QUÍMICA do aluno

            'Guardar rasto das notas antes de alterar o nome da disciplina
            strSql = "INSERT INTO D_Habilitacoes3CicloNotasRegistosAlteradosFQ (FK_Habilitacoes3CicloNotas, FK_Habilitacoes3Ciclo, FK_Disciplina, NomeDisciplina, Nota7Ano, Nota8Ano, Nota9Ano, NotaExame, RegistoManual, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, Ordem)" &
                    " SELECT PK_Habilitacoes3CicloNotas AS FK_Habilitacoes3CicloNotas, FK_Habilitacoes3Ciclo, FK_Disciplina, NomeDisciplina, Nota7Ano, Nota8Ano, Nota9Ano, NotaExame, RegistoManual, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, Ordem" &
                    " FROM D_Habilitacoes3CicloNotas WHERE PK_Habilitacoes3CicloNotas = " & rowsNotasFQAluno(0)("PK_Habilitacoes3CicloNotas") & "; "
            ' The INSERT and the UPDATE go to the server as one batch. The copy must be taken
            ' first so the archive table keeps the old name; if the UPDATE ran first, the archived
            ' row would hold the new name.
            strSql &= "UPDATE D_Habilitacoes3CicloNotas SET NomeDisciplina = 'Físico-Química' WHERE PK_Habilitacoes3CicloNotas = " & rowsNotasFQAluno(0)("PK_Habilitacoes3CicloNotas")
            ' Runs once per student who has a grade row, so the number of round trips grows with
            ' the number of those students.
            SQL.X([Shared].BdItem.Ident, strSql, SQL.EmptyParam)
            'END Guardar rasto das notas antes de alterar o nome da disciplina

        Next
        'END Percorrer todos os alunos que frequentam FÍSICO-QUÍMICA
    End Sub

    ''' <summary>
    ''' Adds seven rows in one batch and does not check for existing rows, so a second call inserts
    ''' them again. InsereCAEs refers to these rows by the numbers 1 to 7, which follow this order:
    ''' the sixth row, 'dos Açores', is referenced as 6 by '(Nenhum - Açores)'.
    ''' </summary>
    Private Sub InsereDREs()
        Dim sql As String
        sql = "INSERT INTO D_DRE (Descricao) "
        sql &= "VALUES ('do Norte'); "

        sql &= "INSERT INTO D_DRE (Descricao) "
        sql &= "VALUES ('do Centro'); "

        sql &= "INSERT INTO D_DRE (Descricao) "
        sql &= "VALUES ('de Lisboa'); "

        sql &= "INSERT INTO D_DRE (Descricao) "
        sql &= "VALUES ('do Alentejo'); "

        sql &= "INSERT INTO D_DRE (Descricao) "
        sql &= "VALUES ('do Algarve'); "

        sql &= "INSERT INTO D_DRE (Descricao) "
        sql &= "VALUES ('dos Açores'); "

        sql &= "INSERT INTO D_DRE (Descricao) "
        sql &= "VALUES ('da Madeira') "

        ExecuteSQL(SubsonicProviderHelpers.Ident, sql, 0)
    End Sub

    ''' <summary>
    ''' Each row carries a fixed FK_DRE number that points into the rows inserted by InsereDREs.
    ''' This method therefore depends on those rows existing with the keys 1 to 7, for example
    ''' 'Lisboa' and 'Oeste' both pointing to 3.
    ''' </summary>
    Private Sub InsereCAEs()
        Dim sql As String

        sql = "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Aveiro', 1); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Baixo Alentejo e Alentejo Litoral', 4); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Braga', 1); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Bragança', 1); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Castelo Branco', 2); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Coimbra', 2); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Alentejo Central', 4); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Algarve', 5); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Guarda', 2); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Leiria', 2); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Lisboa', 3); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Alto Alentejo', 4); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Porto', 1); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Lezíria e Médio Tejo', 3); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Península de Setúbal', 3); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Viana do Castelo', 1); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Vila Real', 1); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Viseu', 2); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Oeste', 3); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Douro Sul', 1); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Entre Douro e Vouga', 1); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('Tâmega', 1); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('(Nenhum - Açores)', 6); "

        sql &= "INSERT INTO D_CAE (Descricao, FK_DRE) "
        sql &= "VALUES ('(Nenhum - Madeira)', 7) "

        ExecuteSQL(SubsonicProviderHelpers.Ident, sql, 0)
    End Sub

    ''' <summary>
    ''' Three fixed rows in one batch, with no check for rows that already exist.
    ''' </summary>
    Private Sub InsereSAEs()
        Dim sql As String

        sql = "INSERT INTO D_SAE (Descricao) "
        sql &= "VALUES ('Chefe dos Serviços Administrativos'); "

        sql &= "INSERT INTO D_SAE (Descricao) "
        sql &= "VALUES ('Chefe de Repartição'); "

        sql &= "INSERT INTO D_SAE (Descricao) "
        sql &= "VALUES ('Director') "

        ExecuteSQL(SubsonicProviderHelpers.Ident, sql, 0)
    End Sub

    ''' <summary>
    ''' CodigoDAPP is an explicit column value, not the row key, and it is not unique here: 1 is
    ''' used for both 'Presidente do Conselho Directivo' and 'Presidente do Conselho Executivo'.
    ''' Like the other seeding methods, this one does not check for existing rows.
    ''' </summary>
    Private Sub InsereOrgaos()
        Dim sql As String
        sql = "INSERT INTO D_OrgaoGestao (Descricao, CodigoDAPP) "
        sql &= "VALUES ('Presidente do Conselho Directivo', 1); "

        sql &= "INSERT INTO D_OrgaoGestao (Descricao, CodigoDAPP) "
        sql &= "VALUES ('Director', 9); "

        sql &= "INSERT INTO D_OrgaoGestao (Descricao, CodigoDAPP) "
        sql &= "VALUES ('Presidente da Comissão Instaladora', 4); "

        sql &= "INSERT INTO D_OrgaoGestao (Descricao, CodigoDAPP) "
        sql &= "VALUES ('Director Executivo', 2); "

        sql &= "INSERT INTO D_OrgaoGestao (Descricao, CodigoDAPP) "
        sql &= "VALUES ('Director Pedagógico', 8); "

        sql &= "INSERT INTO D_OrgaoGestao (Descricao, CodigoDAPP) "
        sql &= "VALUES ('Entidade Proprietária', 6); "

        sql &= "INSERT INTO D_OrgaoGestao (Descricao, CodigoDAPP) "
        sql &= "VALUES ('Presidente do Conselho Executivo', 1); "

        sql &= "INSERT INTO D_OrgaoGestao (Descricao, CodigoDAPP) "
        sql &= "VALUES ('Presidente da Comissão Executiva Instaladora', 3); "

        sql &= "INSERT INTO D_OrgaoGestao (Descricao, CodigoDAPP) "
        sql &= "VALUES ('Presidente da Comissão Provisória', 5); "

        sql &= "INSERT INTO D_OrgaoGestao (Descricao, CodigoDAPP) "
        sql &= "VALUES ('Director Técnico-Pedagógico', 7); "

        sql &= "INSERT INTO D_OrgaoGestao (Descricao, CodigoDAPP) "
        sql &= "VALUES ('Presidente da Direcção Executiva', 0) "

        ExecuteSQL(SubsonicProviderHelpers.Ident, sql, 0)
    End Sub

    ''' <summary>
    ''' Antes de ser adicionado um campo à tabela D_NomeAnoEscolar
    ''' </summary>
    Private Sub CriaAnoEscolarAntesVersao2010006(IDAnoEscolar As Integer, Descricao As String, OrdemNoNivel As Integer, IDNivelEnsino As Integer)
        Dim strSql As String = ""
        ' The GROUP BY on the key returns at most one row. IDAnoEscolar is used both for this
        ' existence test and as the key of the inserted row.
        strSql = "SELECT PK_NomeAnoEscolar FROM D_NomeAnoEscolar WHERE (PK_NomeAnoEscolar = " & IDAnoEscolar & ") GROUP BY PK_NomeAnoEscolar"
        ' Zero rows means the key is free, so the row is inserted. Otherwise nothing happens,
        ' which makes repeated calls with the same IDAnoEscolar harmless.
        If GetDataSet(SubsonicProviderHelpers.Ident, strSql).Tables(0).Rows.Count = 0 Then
            Dim sql2 As String
            sql2 = ""
            ' An explicit value for the identity column is accepted only while IDENTITY_INSERT is
            ' ON. SQL Server allows only one table per session to have it ON, so it is turned OFF
            ' again in the same batch.
            sql2 &= "SET IDENTITY_INSERT D_NomeAnoEscolar ON; "
            sql2 &= "INSERT INTO D_NomeAnoEscolar (PK_NomeAnoEscolar, Designacao, OrdemNoNivel, FK_NivelEnsino) "
            ' Descricao goes in as a parameter, so quotes in the text cannot break the statement.
            ' The integers are concatenated directly.
            sql2 &= "VALUES (" & IDAnoEscolar & ", @Descricao, " & OrdemNoNivel & ", " & IDNivelEnsino & "); "
            sql2 &= "SET IDENTITY_INSERT D_NomeAnoEscolar OFF"
            SQL.X(SubsonicProviderHelpers.Ident, sql2, SQL.Parameter("Descricao", Descricao))
        End If
    End Sub

    ''' <summary>
    ''' Only base tables count, so a view with the given name returns False. The name is passed as a
    ''' parameter, and any matching row gives True.
    ''' </summary>
    Private Function VerificaExisteTabela(nomeTabela As String) As Boolean
        Dim strSql As String
        strSql = "SELECT * "
        strSql &= "FROM INFORMATION_SCHEMA.TABLES "
        strSql &= "WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = @nomeTabela) "
        strSql &= "ORDER BY TABLE_TYPE "
        Using dt As DataTable = SQL.Q([Shared].BdItem.Ident, strSql, SQL.Parameter("nomeTabela", nomeTabela))
            Return dt.Rows.Count > 0
        End Using
    End Function

    Private Function VerificaExisteCampoTabela(nomeTabela As String, Campo As String) As Boolean
        Dim strSql As String
        ' If the table is missing, the method returns False without running the column query.
        If Not VerificaExisteTabela(nomeTabela) Then Return False

        strSql = "SELECT * "
        strSql &= "FROM INFORMATION_SCHEMA.COLUMNS "
        strSql &= "WHERE (TABLE_NAME = @nomeTabela) AND (COLUMN_NAME = @Campo) "
        Using dt As DataTable = SQL.Q([Shared].BdItem.Ident, strSql, SQL.Parameter("nomeTabela", nomeTabela), SQL.Parameter("Campo", Campo))
            Return dt.Rows.Count > 0
        End Using
    End Function

    ''' <summary>
    ''' The arguments are in the order (campo, tabela), the reverse of VerificaExisteCampoTabela. If
    ''' the column is absent, the method does nothing, so it can be run again safely. Table and
    ''' column names are identifiers, which cannot be passed as SQL parameters, so they are joined
    ''' into the DDL text.
    ''' </summary>
    Private Sub EliminaCampo(campo As String, tabela As String)
        If Not VerificaExisteCampoTabela(tabela, campo) Then Return
        SQL.X([Shared].BdItem.Ident, "ALTER TABLE " & tabela & " DROP COLUMN " & campo, SQL.EmptyParam)
    End Sub

    ''' <summary>
    ''' The table is not dropped; it is renamed so its data is kept. The new name is the table name
    ''' plus "_unused", and underscores are added until the name is free. Example: for "X", if
    ''' "X_unused" exists, the loop tries "X_unused_", then "X_unused__", and so on.
    ''' </summary>
    Private Sub EliminaTabela(tabela As String)
        Dim novoNome As String

        If Not VerificaExisteTabela(tabela) Then Return

        novoNome = tabela & "_unused"

        Do While VerificaExisteTabela(novoNome)
            novoNome &= "_"
        Loop

        AlteraNomeTabela(tabela, novoNome)
    End Sub

    Private Sub AlteraNomeTabela(tabela As String, novoNome As String)
        ' Does nothing if the source table is missing or the target name is already taken, so a
        ' rename never replaces or collides with an existing table. sp_rename receives both names
        ' as parameters.
        If Not VerificaExisteTabela(tabela) Then Return
        If VerificaExisteTabela(novoNome) Then Return
        SQL.X([Shared].BdItem.Ident, "EXEC sp_rename @tabela, @novoNome",
              SQL.Parameter("tabela", tabela),
              SQL.Parameter("novoNome", novoNome))
    End Sub
End Class
End Namespace
