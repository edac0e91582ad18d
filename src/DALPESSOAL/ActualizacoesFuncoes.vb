' Data-access helpers and one-off seeding routines for the personnel database. GetDataSet and the
' two ExecuteSQL overloads run SQL text against a connection string given by the caller, and each
' one opens and closes its own connection per call. ParametrosListaIN turns a literal list such as
' "(1, 2)" into named SqlParameter placeholders, for use with the parameterised ExecuteSQL
' overload. FazTextoSQL rewrites quote and line-break characters so a value can sit inside a
' quoted SQL literal. The CriaRegistos routines build fixed INSERT statements and send them
' through ExecuteSQL on the Pessoal connection string, with no state shared between calls.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Namespace LorroTix.DALPESSOAL
    Partial Public Class ActualizacoesFuncoes
        ''' <summary>
        ''' Case-insensitive set of three field names, so a lookup of "indice100docentes" matches
        ''' "Indice100Docentes"; being Shared and ReadOnly, one set exists for the class and the
        ''' field cannot be reassigned.
        ''' </summary>
        Private Shared ReadOnly CamposValidosTabelaDadosGeraisVencimentos As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "Indice100Docentes", "Indice100NDocentes", "Indice100HorasExtras"
        }

        'Converte query num DataSet
        Public Shared Function GetDataSet(ByVal connectionString As String, ByVal query As String) As DataSet
            ' The DataSet starts empty, and Fill adds one DataTable per result set the query
            ' returns, named Table, Table1 and so on.
            Dim ds As New DataSet
            ' Built from a connection string rather than an open connection, so the adapter
            ' creates its own SqlConnection; Fill opens it for the read and closes it again.
            Dim adaptador As New SqlDataAdapter(query, connectionString)
            ' A query that returns no rows still yields a table with its columns and zero rows;
            ' SQL errors surface here as SqlException.
            adaptador.Fill(ds)
            Return ds
        End Function

        'Executa SQL numa ligação à BD
        Public Shared Sub ExecuteSQL(ByVal connectionString As String, ByVal query As String)
            ' Each call gets a fresh connection that the Using blocks close and dispose on exit,
            ' even when ExecuteNonQuery throws, so no connection outlives the call.
            Using connection As New SqlConnection(connectionString)
                Using command As New SqlCommand(query, connection)
                    ' The connection is opened only after the command is built and just before
                    ' execution, keeping it open for the shortest span; the row count
                    ' ExecuteNonQuery returns is discarded.
                    connection.Open()
                    ' A text holding several statements separated by semicolons runs as one batch
                    ' in a single round trip, which is how CriaRegistosTabelaRubricas sends dozens
                    ' of INSERTs at once.
                    command.ExecuteNonQuery()
                End Using
            End Using
        End Sub

        Public Shared Sub ExecuteSQL(ByVal connectionString As String, ByVal query As String, ByVal parametros As IEnumerable(Of SqlParameter))
            Using connection As New SqlConnection(connectionString)
                Using command As New SqlCommand(query, connection)
                    ' ToArray copies the sequence so AddRange receives an array; a Nothing
                    ' sequence fails here with ArgumentNullException before any connection is
                    ' opened.
                    command.Parameters.AddRange(parametros.ToArray())
                    connection.Open()
                    command.ExecuteNonQuery()
                End Using
            End Using
        End Sub

        Private Shared Function ParametrosListaIN(ByVal lista As String,
                                                  ByVal prefixo As String,
                                                  ByVal numerico As Boolean,
                                                  ByVal parametros As List(Of SqlParameter)) As String
            ' Strips outer spaces and every leading "(" and trailing ")" before splitting on
            ' commas. An empty list or "()" leaves one empty item, which both branches below
            ' reject, so the method never returns "()".
            Dim itens = lista.Trim().TrimStart("("c).TrimEnd(")"c).Split(","c)
            Dim placeholders As New List(Of String)

            For i = 0 To itens.Length - 1
                ' Surrounding spaces and single quotes are removed from each item, so "'AB'" and "
                ' AB " both become AB.
                Dim raw As String = itens(i).Trim().Trim("'"c)

                ' Parameter names carry no "@"; the "@" appears only in the placeholder text added
                ' to the SQL.
                Dim nome = prefixo & i
                If numerico Then
                    Dim valor As Integer
                    ' Integer.TryParse accepts a sign, so "-5" passes; any item that is not a
                    ' 32-bit integer, such as "1.5" or "abc", makes the whole call throw, and
                    ' parameters already added for earlier items stay in the caller's list.
                    If Not Integer.TryParse(raw, valor) Then Throw New ArgumentException("Valor invalido na lista: " & lista)
                    ' The value is stored as Integer, so the parameter is typed from the number
                    ' rather than sent as text.
                    parametros.Add(New SqlParameter(nome, valor))
                Else
                    ' Only letters A-Z/a-z and digits 0-9 are allowed, at least one of them, so an
                    ' item with a space, hyphen or accented letter (for example "A B" or "é")
                    ' throws.
                    If Not System.Text.RegularExpressions.Regex.IsMatch(raw, "^[A-Za-z0-9]+$") Then Throw New ArgumentException("Valor invalido na lista: " & lista)
                    parametros.Add(New SqlParameter(nome, raw))
                End If
                placeholders.Add("@" & nome)
            Next

            ' Placeholders are joined in item order, so @p0 always corresponds to the first list
            ' item.
            Return "(" + String.Join(", ", placeholders) + ")"
        End Function

        'Altera os caracteres especiais de uma String para poder ser interpretada por SQL
        Public Shared Function FazTextoSQL(ByVal txt As String) As String
            ' Works on a copy of the reference; the caller's string is not changed, since strings
            ' are immutable.
            Dim str As String = txt
            ' Each single quote becomes a close-quote, a concatenation of char(39) and a reopened
            ' quote. Example: O'Neil becomes O' + char(39) + 'Neil, which inside surrounding
            ' quotes evaluates on the server back to O'Neil.
            str = Replace(str, "'", "' + char(39) + '")
            ' Runs after the single-quote step on purpose: the text inserted here contains single
            ' quotes, and if this step came first the previous Replace would rewrite those quotes
            ' too.
            str = Replace(str, """", "' + char(34) + '")
            ' Only the CR+LF pair is rewritten; a lone CR or lone LF is left as it is in the
            ' returned text.
            str = Replace(str, Chr(13) + Chr(10), "' + char(13) + char(10) + '")
            Return str
        End Function

        ''' <summary>
        ''' Inserts one FaltasDescontaTempoServico row for each Faltas row except PK_Falta 1 and 3,
        ''' with every flag set to 0 and audit columns stamped with GETDATE() and a fixed user tag.
        ''' Nothing checks for existing rows, so each call inserts another full set, or fails if the
        ''' table has a unique constraint on FK_Falta.
        ''' </summary>
        Public Shared Sub CriaRegistosTabelaFaltasDescontaTempoServico()
            Dim Sql As String = ""
            Sql = "INSERT INTO FaltasDescontaTempoServico (FK_Falta, Antig30Mais, AntigTotal, Prog30Mais, ProgTotal, AposentTotal, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            ' INSERT ... SELECT binds values to the column list by position, not by alias, so the
            ' SELECT must keep the same order and count as the column list above.
            Sql = Sql & "SELECT PK_Falta AS FK_Falta, 0 AS Antig30Mais, 0 AS AntigTotal, 0 AS Prog30Mais, 0 AS ProgTotal, 0 AS AposentTotal, GETDATE() AS CreatedOn, 'GALMELIO-TRUNCATURA' AS CreatedBy, GETDATE() AS ModifiedOn, 'GALMELIO-TRUNCATURA' AS ModifiedBy "
            ' The whole insert is one statement, so on SQL Server either every qualifying Faltas
            ' row gets a row or none does.
            Sql = Sql & "FROM Faltas WHERE (NOT (PK_Falta IN (1, 3))) "
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Sql)
        End Sub

        ''' <summary>
        ''' Same pattern as the routine above, for FaltasDescontaVencimento: one row per Faltas row
        ''' other than PK_Falta 1 and 3, all values 0, and FK_Escola fixed at 1, so only that school
        ''' gets rows.
        ''' </summary>
        Public Shared Sub CriaRegistosTabelaFaltasDescontaVencimento()
            Dim Sql As String = ""
            Sql = "INSERT INTO FaltasDescontaVencimento (FK_Escola, FK_Falta, RC_SubRef, RC_Vencimento, RC_Injustificada, RC_CGA, RC_ADSE, RSS_SubRef, RSS_Vencimento, RSS_Injustificada, RSS_SS, RSS_ADSE, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            ' Values go to columns by position: the sixteen SELECT expressions fill the sixteen
            ' listed columns in order, whatever their aliases say.
            Sql = Sql & "SELECT 1 AS FK_Escola, PK_Falta AS FK_Falta, 0 AS RC_SubRef, 0 AS RC_Vencimento, 0 AS RC_Injustificada, 0 AS RC_CGA, 0 AS RC_ADSE, 0 AS RSS_SubRef, 0 AS RSS_Vencimento, 0 AS RSS_Injustificada, 0 AS RSS_SS, 0 AS RSS_SS, GETDATE() AS CreatedOn, 'GALMELIO-TRUNCATURA' AS CreatedBy, GETDATE() AS ModifiedOn, 'GALMELIO-TRUNCATURA' AS ModifiedBy "
            Sql = Sql & "FROM Faltas WHERE (NOT (PK_Falta IN (1, 3))) "
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Sql)
        End Sub

        ''' <summary>
        ''' Seeds TabelaRubricas in two batches: 57 rows with Docente 0 and codes ND10 to ND570,
        ''' then 42 rows with Docente 1 and codes D10 to D420. Every row is a fixed literal value
        ''' list, and no existing rows are checked first.
        ''' </summary>
        Public Shared Sub CriaRegistosTabelaRubricas()
            Dim Sql As String = ""
            Dim Registos As New List(Of String)

            ' Each string is a VALUES tuple matched by position to the column list at the INSERT
            ' below: code, Docente flag, economic classification, description, Retroactivo,
            ' Entidade, TipoAbono, then the four audit values. Across the rows, Retroactivo is 1
            ' exactly on the "(Anos Anteriores)" entries, and Entidade is 1 on the contribution
            ' and insurance entries.
            Registos.Add("'ND10', 0, '010103 A0B0', 'Pessoal dos Quadros',	0, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND20', 0, '010103 A0B9', 'Pessoal dos Quadros (Anos Anteriores)', 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND30', 0, '010103 B0B0', 'Alterações Obrigatórias de Posicionamento Remuneratório', 0, 0, 21, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND40', 0, '010103 C0B0', 'Alterações Facultativas de Posicionamento Remuneratório',	0, 0, 21, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND50', 0, '010104 A0B0', 'Pessoal Contrato Individual de Trabalho', 0, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND60', 0, '010104 A0B9', 'Pessoal Contrato Individual de Trabalho (Anos Anteriores)', 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND70', 0, '010104 B0B0', 'Alterações Obrigatórias de Posicionamento Remuneratório', 0, 0, 22, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND80', 0, '010104 C0B0', 'Alterações Facultativas de Posicionamento Remuneratório', 0, 0, 22, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND90', 0, '010104 D0B0', 'Recrutamento de Pessoal para Novos Postos', 0, 0, 23, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND100', 0, '010105 A0B0', 'Pessoal além dos Quadros', 0, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND110', 0, '010105 A0B9', 'Pessoal além dos Quadros (Anos Anteriores)', 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND120', 0, '010106 A0B0', 'Pessoal Contratado a Termo', 0, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND130', 0, '010106 A0B9', 'Pessoal Contratado a Termo (Anos Anteriores)', 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND140', 0, '010108 A0B0', 'Pessoal Aguardando Aposentação', 0, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND150', 0, '010108 A0B9', 'Pessoal Aguardando Aposentação (Anos Anteriores)', 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND160', 0, '010109 A0B0', 'Pessoal noutra situação - pessoal de limpeza', 0, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND170', 0, '010109 A0B9', 'Pessoal noutra situação - pessoal de limpeza (Anos Anteriores)', 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND180', 0, '010113 A0B0', 'Subsídio de Refeição', 0, 0, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND190', 0, '010113 A0B9', 'Subsídio de Refeição (Anos Anteriores)', 1, 0, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND200', 0, '010113 D0B0', 'Subsídio de Refeição (Pessoal Novos Postos)', 0, 0, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND210', 0, '010114 A0B0', 'Subsídios de Férias e de Natal', 0, 0, 3, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND220', 0, '010114 A0B9', 'Subsídios de Férias e de Natal (Anos Anteriores)', 1, 0, 3, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND230', 0, '010114 B0B0', 'Alterações Obrigatórias de Posicionamento Remuneratório (SFN)', 0, 0, 3, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND240', 0, '010114 C0B0', 'Alterações Facultativas de Posicionamento Remuneratório (SFN)', 0, 0, 3, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND250', 0, '010114 D0B0', 'Subsídio de Férias e Natal (Pessoal Novos Postos)', 0, 0, 3, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND260', 0, '010115 A0B0', 'Remunerações por Doença e Maternidade/Paternidade', 0, 0, 4, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND270', 0, '010115 A0B9', 'Remunerações por Doença e Maternidade/Paternidade (Anos Anteriores)', 1, 0, 4, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND280', 0, '010202 B000', 'Horas Extraordinárias', 0, 0, 5, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND290', 0, '010202 B009', 'Horas Extraordinárias (Anos Anteriores)', 1, 0, 5, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND300', 0, '010205 B000', 'Abono para Falhas', 0, 0, 6, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND310', 0, '010205 B009', 'Abono para Falhas (Anos Anteriores)', 1, 0, 6, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND320', 0, '010210 B000', 'Subsídio de Trabalho Nocturno', 0, 0, 7, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND330', 0, '010210 B009', 'Subsídio de Trabalho Nocturno (Anos Anteriores)', 1, 0, 7, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND340', 0, '010212 B000', 'Indemnizações por Cessação de Funções', 0, 0, 8, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND350', 0, '010212 B009', 'Indemnizações por Cessação de Funções (Anos Anteriores)', 1, 0, 8, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND360', 0, '010213 PDB0', 'Prémio de Desempenho', 0, 0, 9, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND370', 0, '010213 PDB9', 'Prémio de Desempenho (Anos Anteriores)', 1, 0, 9, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND380', 0, '010214 B000', 'Outros Abonos em Numerário ou Espécie', 0, 0, 10, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND390', 0, '010214 B009', 'Outros Abonos em Numerário ou Espécie (Anos Anteriores)', 1, 0, 10, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND400', 0, '010303 B000', 'Subsídio Familiar a Crianças e Jovens', 0, 0, 11, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND410', 0, '010303 B009', 'Subsídio Familiar a Crianças e Jovens (Anos Anteriores)', 1, 0, 11, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND420', 0, '010303 C000', 'Bolsa de Estudo', 0, 0, 12, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND430', 0, '010303 C009', 'Bolsa de Estudo (Anos Anteriores)', 1, 0, 12, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND440', 0, '010304 B000', 'Outras Prestações Familiares', 0, 0, 13, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND450', 0, '010304 B009', 'Outras Prestações Familiares (Anos Anteriores)', 1, 0, 13, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND460', 0, '010305 A0AB', 'Contribuições para a C.G.A (Ent. Patronal)', 0, 1, 14, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND470', 0, '010305 A0F9', 'Contribuições para a C.G.A (Ent. Patronal) (Anos Anteriores)', 1, 1, 14, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND480', 0, '010305 A0BB', 'Contribuições para a Segurança Social (Ent. Patronal)', 0, 1, 15, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND490', 0, '010305 A0E9', 'Contribuições para a Segurança Social (Ent. Patr.-Anos Anteriores)', 1, 1, 15, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND500', 0, '010308 B000', 'Outras Pensões', 0, 0, 16, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND510', 0, '010308 B009', 'Outras Pensões (Anos Anteriores)', 1, 0, 16, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND520', 0, '010309 B000', 'Seguros', 0, 1, 17, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND530', 0, '010309 B009', 'Seguros (Anos Anteriores)', 1, 1, 17, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND540', 0, '010310 P0B0', 'Parentalidade', 0, 0, 18, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND550', 0, '010310 P0B9', 'Parentalidade (Anos Anteriores)', 1, 0, 18, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND560', 0, '040802 B000', 'Contrato Emprego Inserção', 0, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'ND570', 0, '040802 B009', 'Contrato Emprego Inserção (Anos Anteriores)', 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")

            ' One column list is shared by both batches, so every tuple in both lists must keep
            ' the same eleven-value order.
            Sql = "INSERT INTO TabelaRubricas (CodigoInterno, Docente, ClassificacaoEconomica, Designacao, Retroactivo, Entidade, TipoAbono, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            Dim Comando As String = ""
            ' Joins the tuples into one multi-statement text. Example: with two tuples a and b it
            ' produces "INSERT ... VALUES (a); INSERT ... VALUES (b)". Each VALUES clause is its
            ' own statement, so each tuple inserts exactly one row.
            For i = 0 To Registos.Count - 1
                ' The empty check keeps the first statement from starting with a stray "; ", and
                ' later statements are prefixed with it.
                If Trim(Comando) = "" Then Comando = Sql & " VALUES (" & Registos(i) & ")" Else Comando = Comando & "; " & Sql & " VALUES (" & Registos(i) & ")"
            Next

            ' The first batch goes out in one round trip. No transaction is opened, so each INSERT
            ' commits on its own; if a statement fails, the rows inserted before it stay.
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Comando)
            ' Clearing both the command text and the list is required: without it the second batch
            ' would resend every ND statement and insert those rows a second time.
            Comando = ""
            Registos = New List(Of String)
            ' Second batch: the same layout with Docente set to 1. Its codes and classifications
            ' differ from the first batch, and it adds TipoAbono 19 and 20 entries that the first
            ' batch lacks.
            Registos.Add("'D10', 1, '010103 A0A0', 'Pessoal dos Quadros', 0, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D20', 1, '010103 A0A9', 'Pessoal dos Quadros (Anos Anteriores)', 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D30', 1, '010104 A0A0', 'Pessoal Contrato Individual de Trabalho', 0, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D40', 1, '010104 A0A9', 'Pessoal Contrato Individual de Trabalho (Anos Anteriores)', 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D50', 1, '010105 A0A0', 'Pessoal além dos Quadros', 0, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D60', 1, '010105 A0A9', 'Pessoal além dos Quadros (Anos Anteriores)', 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D70', 1, '010106 A0A0', 'Pessoal Contratado a Termo', 0, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D80', 1, '010106 A0A9', 'Pessoal Contratado a Termo (Anos Anteriores)', 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D90', 1, '010108 A0A0', 'Pessoal Aguardando Aposentação', 0, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D100', 1, '010108 A0A9', 'Pessoal Aguardando Aposentação (Anos Anteriores)', 1, 0, 1, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D110', 1, '010110 A0A0', 'Gratificações', 0, 0, 19, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D120', 1, '010110 A0A9', 'Gratificações (Anos Anteriores)', 1, 0, 19, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D130', 1, '010112 A0A0', 'Suplementos e Prémios', 0, 0, 20, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D140', 1, '010112 A0A9', 'Suplementos e Prémios (Anos Anteriores)', 1, 0, 20, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D150', 1, '010113 A0A0', 'Subsídio de Refeição', 0, 0, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D160', 1, '010113 A0A9', 'Subsídio de Refeição (Anos Anteriores)', 1, 0, 2, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D170', 1, '010114 A0A0', 'Subsídios de Férias e de Natal', 0, 0, 3, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D180', 1, '010114 A0A9', 'Subsídios de Férias e de Natal (Anos Anteriores)', 1, 0, 3, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D190', 1, '010115 A0A0', 'Remunerações por Doença e Maternidade/Paternidade', 0, 0, 4, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D200', 1, '010115 A0A9', 'Remunerações por Doença e Maternidade/Paternidade (Anos Anteriores)', 1, 0, 4, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D210', 1, '010202 A000', 'Horas Extraordinárias', 0, 0, 5, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D220', 1, '010202 A009', 'Horas Extraordinárias (Anos Anteriores)', 1, 0, 5, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D230', 1, '010212 A000', 'Indemnizações por Cessação de Funções', 0, 0, 8, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D240', 1, '010212 A009', 'Indemnizações por Cessação de Funções (Anos Anteriores)', 1, 0, 8, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D250', 1, '010213 PD00', 'Prémio de Desempenho', 0, 0, 9, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D260', 1, '010213 PD09', 'Prémio de Desempenho (Anos Anteriores)', 1, 0, 9, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D270', 1, '010214 A0A0', 'Outros Abonos em Numerário ou Espécie', 0, 0, 10, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D280', 1, '010214 A0A9', 'Outros Abonos em Numerário ou Espécie (Anos Anteriores)', 1, 0, 10, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D290', 1, '010303 A000', 'Subsídio Familiar a Crianças e Jovens', 0, 0, 11, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D300', 1, '010303 A009', 'Subsídio Familiar a Crianças e Jovens (Anos Anteriores)', 1, 0, 11, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D310', 1, '010304 A000', 'Outras Prestações Familiares', 0, 0, 13, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D320', 1, '010304 A009', 'Outras Prestações Familiares (Anos Anteriores)', 1, 0, 13, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D330', 1, '010305 A0AA', 'Contribuições para a C.G.A (Ent. Patronal)', 0, 1, 14, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D340', 1, '010305 A0A9', 'Contribuições para a C.G.A (Ent. Patronal) (Anos Anteriores)', 1, 1, 14, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D350', 1, '010305 A0BA', 'Contribuições para a Segurança Social  (Ent. Patronal)', 0, 1, 15, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D360', 1, '010305 A0D9', 'Contribuições para a Segurança Social (Ent. Patr.-Anos Anteriores)', 1, 1, 15, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D370', 1, '010308 A000', 'Outras Pensões', 0, 0, 16, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D380', 1, '010308 A009', 'Outras Pensões (Anos Anteriores)', 1, 0, 16, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D390', 1, '010309 A000', 'Seguros', 0, 1, 17, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D400', 1, '010309 A009', 'Seguros (Anos Anteriores)', 1, 1, 17, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D410', 1, '010310 P0A0', 'Parentalidade', 0, 0, 18, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")
            Registos.Add("'D420', 1, '010310 P0A9', 'Parentalidade (Anos Anteriores)', 1, 0, 18, GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'")

            ' Same joining rule as the first loop, restarting from the empty Comando set above.
            For i = 0 To Registos.Count - 1
                If Trim(Comando) = "" Then Comando = Sql & " VALUES (" & Registos(i) & ")" Else Comando = Comando & "; " & Sql & " VALUES (" & Registos(i) & ")"
            Next

            ' Runs separately from the first batch, so if this call throws, the 57 rows from the
            ' first batch are already saved, and running the routine again inserts them again.
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, Comando)
        End Sub

    End Class
End Namespace
