' Maintenance routines that correct data in the Gallerex database and copy reference data into it
' from the Ident database. Most routines read rows through GetDataSet or a parameterised SELECT,
' then write changes one row at a time. InsereValorDepositoSeguinteEmContaGerencia recomputes each
' account's next deposit, and the Altera and Update methods rename sector data.
' CheckCopiouManuaisParaTabelasDoIdent calls CopiaRegistosManuaisDoAse before it renames the
' manual table. EscreveLogErro writes each error to the Windows event log and adds a mail-ready
' copy to ListaErrosActualizacaoWeb.
Imports InovarMais.Avaliacoes
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix.DALSASE

Partial Friend Class ActualizacaoService


#Region "METODOS ACTUALIZACAO WEB"

#Region "Afinações"

    ''' <summary>
    ''' For each account, the sector values are summed in two groups by the Debito flag.
    ''' GerenciaSeguinteDeposito is set to debits minus credits, rounded to two decimals. For
    ''' example, debits of 150.456 and credits of 50 store 100.46. An account with no sector rows is
    ''' skipped and keeps its current value.
    ''' </summary>
    Private Sub InsereValorDepositoSeguinteEmContaGerencia()

        Dim strSQL As String
        Dim dtsGeral As DataTable
        Dim IDContaGerencia As Integer
        Dim drwContaGerencia As DataRow
        Dim Query As String
        Dim dtsQuery As DataTable
        Dim drwQuery As DataRow

        Dim ValorDebito As Double
        Dim ValorCredito As Double
        Dim ValorSeguinteDeposito As Double
        Dim StrOK As String


        strSQL = "SELECT  C_ContaGerencia.PK_ContaGerencia FROM C_ContaGerencia"
        dtsGeral = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, strSQL).Tables(0)


        For Each drwContaGerencia In dtsGeral.Rows

            IDContaGerencia = drwContaGerencia.Try("PK_ContaGerencia", 0)

            Query = "SELECT SUM(Valor) AS Total, Debito FROM C_ContaGerenciaSectores WHERE (FK_ContaGerencia = " & IDContaGerencia & ") GROUP BY Debito"

            dtsQuery = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, Query).Tables(0)

            ' With no sector rows there is nothing to subtract, so the account is left unchanged
            ' instead of being set to zero.
            If dtsQuery.Rows.Count = 0 Then Continue For


            ' The totals are reset for each account, so an account with only debit rows gets a
            ' credit of zero instead of the previous account's credit.
            ValorDebito = 0
            ValorCredito = 0

            For Each drwQuery In dtsQuery.Rows
                ' A row whose Debito value cannot be read falls back to True, so its total counts
                ' as a debit.
                If (drwQuery.Try(Of Boolean)("Debito", True)) Then
                    ValorDebito = drwQuery.Try(Of Double)("Total", 0)
                Else
                    ValorCredito = drwQuery.Try(Of Double)("Total", 0)
                End If
            Next

            ' Because of the GROUP BY there is at most one total per flag, so each assignment in
            ' the loop sets a value once rather than adding to it.
            ValorSeguinteDeposito = Math.Round(ValorDebito - ValorCredito, 2)

            ' The number is concatenated into the SQL text. Under a culture that uses a comma as
            ' decimal separator it would read "100,46", so the comma is replaced to give the SQL
            ' decimal literal 100.46.
            StrOK = "UPDATE C_ContaGerencia SET GerenciaSeguinteDeposito = " + Replace(ValorSeguinteDeposito, ",", ".") + " WHERE PK_ContaGerencia = " & IDContaGerencia
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, StrOK)

        Next


    End Sub

    ''' <summary>
    ''' Looks up sectors by old description, type and subsector, and renames only the first key
    ''' returned. If several sectors match, the others keep the old name. If none match, nothing is
    ''' written.
    ''' </summary>
    Public Sub AlteraNomeSetor(ByVal SubSector As String, ByVal TipoSector As String, ByVal NomeAntigo As String, ByVal NovoNome As String)
        Dim Query, qUpdate As String
        Dim dtbQuery As DataTable

        Query = "SELECT PK_Sector FROM E_Sector WHERE (DescricaoSector = @NomeAntigo) AND (TipoSector = @TipoSector) AND (SubSector = @SubSector) GROUP BY PK_Sector"
        dtbQuery = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, Query,
                    SQL.Parameter(Of String)("NomeAntigo", NomeAntigo),
                    SQL.Parameter(Of String)("TipoSector", TipoSector),
                    SQL.Parameter(Of String)("SubSector", SubSector))

        ' No matching sector means there is nothing to rename.
        If dtbQuery.Rows.Count = 0 Then Exit Sub

        qUpdate = "UPDATE E_Sector SET DescricaoSector = @NovoNome WHERE (PK_Sector = @PkSector)"
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, qUpdate,
                SQL.Parameter(Of String)("NovoNome", NovoNome),
                SQL.Parameter(Of Integer)("PkSector", dtbQuery.Rows(0).Try("PK_Sector", 0)))

    End Sub

    ''' <summary>
    ''' Same pattern as AlteraNomeSetor, but it changes the type. Only the first sector found with
    ''' the old type in that subsector gets the new type.
    ''' </summary>
    Public Sub AlteraTipoSetor(ByVal SubSector As String, ByVal TipoSectorAntigo As String, ByVal TipoSectorNovo As String)
        Dim Query, qUpdate As String
        Dim dtbQuery As DataTable

        Query = "SELECT PK_Sector FROM E_Sector WHERE (TipoSector = @TipoSectorAntigo) AND (SubSector = @SubSector) GROUP BY PK_Sector"
        dtbQuery = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, Query,
                    SQL.Parameter(Of String)("TipoSectorAntigo", TipoSectorAntigo),
                    SQL.Parameter(Of String)("SubSector", SubSector))

        If dtbQuery.Rows.Count = 0 Then Exit Sub

        qUpdate = "UPDATE E_Sector SET TipoSector = @TipoSectorNovo WHERE (PK_Sector = @PkSector)"
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, qUpdate,
                SQL.Parameter(Of String)("TipoSectorNovo", TipoSectorNovo),
                SQL.Parameter(Of Integer)("PkSector", dtbQuery.Rows(0).Try("PK_Sector", 0)))

    End Sub

    ''' <summary>
    ''' Flips the sign of negative quantities and values on composite product exits with a negative
    ''' external movement and AnoEconomico above 2013. Each UPDATE filters on its own column being
    ''' negative, so a row with only a negative value keeps its quantity as it is. A second run
    ''' finds nothing left to change.
    ''' </summary>
    Public Sub CheckSaidasProdutosCompostosNegativos()
        Dim StrOK As String

        StrOK = "UPDATE P_ProdutoSaida SET QuantidadeSaida = -1 * QuantidadeSaida WHERE (Fk_SaidaProdutoPrincipal > 0) AND (FK_MovimentoProgramaExterno < 0) AND (AnoEconomico > 2013) AND (QuantidadeSaida < 0) "
        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, StrOK)

        StrOK = "UPDATE P_ProdutoSaida SET ValorTotalSaida = -1 * ValorTotalSaida WHERE (Fk_SaidaProdutoPrincipal > 0) AND (FK_MovimentoProgramaExterno < 0) AND (AnoEconomico > 2013) AND (ValorTotalSaida < 0) "
        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, StrOK)

    End Sub


    ''' <summary>
    ''' The copy only runs when the Gallerex manual table exists and still has rows. An empty table
    ''' is taken as already converted or removed.
    ''' </summary>
    Public Sub CheckCopiouManuaisParaTabelasDoIdent()
        Dim StrOK As String

        If VerificaExisteTabela("ME_ManualEscolar") Then
            StrOK = "SELECT PK_ManualEscolar FROM ME_ManualEscolar GROUP BY PK_ManualEscolar "
            Dim dt As DataTable
            dt = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, StrOK).Tables(0)

            If dt.Rows.Count() = 0 Then
                'Não faz nada porque não existem manuais, já foi convertido ou foi removido'
            Else
                ' copia manuais e faz rename da tabela ME_ManualEscolar para ME_ManualEscolar_Unused
                CopiaRegistosManuaisDoAse("ME_ManualEscolar")
                ' The rename comes after the copy because the copy inserts into this table under
                ' its original name.
                StrOK = "EXEC sp_rename 'ME_ManualEscolar', 'ME_ManualEscolar_Unused'"

                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, StrOK)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Renames a sector description on the sector rows of every account that starts in Ano or
    ''' later, and only where category, sector abbreviation and old description all match. For
    ''' example, with Ano = 2020 an account starting 2019-09-01 is untouched, while one starting
    ''' 2020-01-01 is updated.
    ''' </summary>
    Public Sub UpdateDescricaoContaGerencia(ByVal Ano As Integer, ByVal Categoria As String, ByVal Setor As String, ByVal DescricaoAntiga As String, ByVal DescricaoNova As String)
        Dim qUpdate As String

        qUpdate = "UPDATE C_ContaGerenciaSectores SET C_ContaGerenciaSectores.Descriminacao = @DescricaoNova "
        qUpdate &= "FROM C_ContaGerenciaSectores INNER JOIN C_ContaGerencia ON C_ContaGerenciaSectores.FK_ContaGerencia = C_ContaGerencia.PK_ContaGerencia "
        qUpdate &= "WHERE (C_ContaGerenciaSectores.Descriminacao = @DescricaoAntiga) AND (C_ContaGerenciaSectores.NomeCategoria = @Categoria) AND "
        qUpdate &= "(C_ContaGerenciaSectores.AbreviaturaSector = @Setor) AND (YEAR(C_ContaGerencia.DataInicio) >= @Ano)"

        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, qUpdate,
              SQL.Parameter(Of String)("DescricaoNova", DescricaoNova),
              SQL.Parameter(Of String)("DescricaoAntiga", DescricaoAntiga),
              SQL.Parameter(Of String)("Categoria", Categoria),
              SQL.Parameter(Of String)("Setor", Setor),
              SQL.Parameter(Of Integer)("Ano", Ano))

    End Sub

    ''' <summary>
    ''' Reads every manual from Ident and builds two SQL batches against Gallerex. One batch inserts
    ''' each manual whose key is not yet there. The other inserts a year row for each year, manual
    ''' and school combination that is missing. The manual batch runs first, so a year row's manual
    ''' is written before the year row itself.
    ''' </summary>
    Private Sub CopiaRegistosManuaisDoAse(ByVal TabelaDestino As String)
        Dim strOK As String
        Dim drwManual As DataRow
        Dim dts As DataTable = SQL.Q(BdItem.Ident, "select * from ME_ManualEscolar", SQL.EmptyParam)
        Dim PrimeiroAnoLectivoDoGallerex As Integer = 2013

        Dim StrOKManual As String = ""
        Dim StrOKManualAnoLectivo As String = ""

        Dim StrOKBuilderManual As New System.Text.StringBuilder
        Dim StrOKBuilderManualAnoLectivo As New System.Text.StringBuilder

        For Each drwManual In dts.Rows
            Dim IdManual As Integer = drwManual.Try(Of Integer)("Pk_ManualEscolar", 0)
            Dim TemManual As String
            ' The manual's existence is checked in Gallerex, so a rerun skips manuals already copied
            ' instead of inserting duplicate keys.
            TemManual = " select PK_ManualEscolar from ME_ManualEscolar where PK_ManualEscolar = " & IdManual & " GROUP BY PK_ManualEscolar  "

            If SQL.Q(BdItem.Gallerex, TemManual, SQL.EmptyParam).Rows.Count = 0 Then
                ' The column order here must match the order of the values array below, because
                ' the two are joined position by position.
                Dim Campos As String = "PK_ManualEscolar,Titulo,Editora,ISBN,Autores,Codigo,PrecoReferencia,Disciplina,FK_AnoEscolar,CreatedOn,CreatedBy,ModifiedOn,ModifiedBY"
                Dim values() As String = {IdManual,
                             "'" & drwManual.Try("Titulo").EscapeToSql() & "'",
                             "'" & drwManual.Try("Editora").EscapeToSql() & "'",
                             "'" & drwManual.Try("Isbn").EscapeToSql() & "'",
                             "'" & drwManual.Try("Autores").EscapeToSql() & "'",
                             "'" & drwManual.Try("Codigo").EscapeToSql() & "'",
                             drwManual.Try(Of Double)("PrecoReferencia", 0).ToString().Replace(",", "."),
                             "'" & drwManual.Try("Disciplina").EscapeToSql() & "'",
                             drwManual.Try("AnoEscolar", 0),
                             "GETDATE()",
                             "'Atualização GALLEREX 2009.143'",
                             "GETDATE()",
                             "'Atualização GALLEREX 2009.143'"
                }
                Dim value As String = String.Join(",", values)
                ' Each statement ends with "; ", so all the missing manuals go into the database
                ' in one batch.
                StrOKBuilderManual.Append("Insert into [dbo].[" & TabelaDestino & "] (" & Campos & ") values(" & String.Join(",", values) & "); ")
            Else
                ' já existem manuais
            End If

            Dim FK_AnoEscolar As Integer = drwManual.Try("AnoEscolar", 0)
            Dim FK_EscolaAgrupamento As Integer = drwManual.Try("Fk_EscolaAgrupamento", 0)
            Dim UnidadesIniciais As Integer = drwManual.Try("UnidadesIniciais", 0)
            ' Ativo falls back to True and is later written as 1 or 0.
            Dim Ativo As Boolean = drwManual.Try(Of Boolean)("Ativo", True)

            Dim TemManualAnoLetivo As String
            TemManualAnoLetivo = " select * from ME_ManualEscolarAnoLetivo where AnoLectivo = {0} and FK_ManualEscolar = {1} and FK_EscolaAgrupamento = {2}  "
            ' A year row is keyed by year, manual and school. It is checked apart from the manual
            ' itself, so a manual already in Gallerex still gets its missing year row. Year rows
            ' always use PrimeiroAnoLectivoDoGallerex.
            Dim DejaTemAnoLetivo As Boolean = (SQL.Q(BdItem.Gallerex, TemManualAnoLetivo.FormatWith(PrimeiroAnoLectivoDoGallerex.ToString(),
                                                                                                IdManual.ToString(),
                                                                                                FK_EscolaAgrupamento), SQL.EmptyParam)).Rows.Count <> 0

            If DejaTemAnoLetivo Then
                ' já existe o AnoLetivo
            Else
                ' Profissional and Recorrente are always written as 0. CreatedOn and ModifiedOn
                ' use the server's GETDATE().
                StrOKManualAnoLectivo = " insert into {0} ({1}) values ({2}) ".FormatWith(
                                               "ME_ManualEscolarAnoLetivo",
                                               String.Join(",",
                                               {"AnoLectivo",
                                               "FK_ManualEscolar",
                                               "FK_EscolaAgrupamento",
                                               "UnidadesIniciais",
                                               "Ativo",
                                               "Profissional",
                                               "Recorrente",
                                               "CreatedOn",
                                               "CreatedBy",
                                               "ModifiedOn",
                                               "ModifiedBy"}),
                                              String.Join(",",
                                               {PrimeiroAnoLectivoDoGallerex.ToString(),
                                               IdManual.ToString(),
                                               FK_EscolaAgrupamento,
                                               UnidadesIniciais,
                                               IIf(Ativo, 1, 0),
                                               0, 0, "GETDATE()",
                                               "'Atualização GALLEREX 2009.143'",
                                               "GETDATE()",
                                               "'Atualização GALLEREX 2009.143'"})
                                          )
                StrOKBuilderManualAnoLectivo.Append(StrOKManualAnoLectivo)

            End If
        Next

        StrOKManual = StrOKBuilderManual.ToString()
        ' The manual inserts supply explicit PK_ManualEscolar values, so the batch turns
        ' IDENTITY_INSERT on around them and off again at the end. This keeps the Ident keys that
        ' the year rows refer to.
        strOK = " SET IDENTITY_INSERT [dbo].[" & TabelaDestino & "] ON;"
        strOK = strOK & StrOKManual
        strOK = strOK & " SET IDENTITY_INSERT [dbo].[" & TabelaDestino & "] OFF"

        SQL.X(BdItem.Gallerex, strOK, SQL.EmptyParam)
        SQL.X(BdItem.Gallerex, StrOKBuilderManualAnoLectivo.ToString(), SQL.EmptyParam)

    End Sub


    ''' <summary>
    ''' Copies each school's code into CodigoEscolaMISI of the warehouses linked to that school. The
    ''' warehouses come from Gallerex and the school rows from Ident. A warehouse whose school is
    ''' not found in Ident keeps its current code.
    ''' </summary>
    Public Sub ColocaCodigoEscolaMISIArmazens()
        ' String que verifica se existem Armazens com Fk_EscolaAgrupamento e codigoEscolaMISI vazio'
        Dim Query As String
        Dim dtsArmazem As DataTable
        Dim drwArmazem As DataRow
        Dim FK_EscolaAgrupamento As Integer

        Dim Query02 As String
        Dim dtsEscolas As DataTable
        Dim drwEscolas As DataRow

        Query = "SELECT PK_Armazem, FK_EscolaAgrupamento "
        Query &= "FROM D_Armazem "
        ' Only warehouses linked to a school are read. The school code comes from the Ident
        ' database and is written to Gallerex.
        Query &= "WHERE (FK_EscolaAgrupamento > 0) "

        dtsArmazem = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, Query).Tables(0)

        For Each drwArmazem In dtsArmazem.Rows
            ' The key read from Gallerex is used directly as PK_EscolaAgrupamento in the Ident
            ' query, so both databases must share school keys.
            FK_EscolaAgrupamento = drwArmazem.Try("FK_EscolaAgrupamento", 0)
            Query02 = "SELECT CodigoEscola FROM D_EscolasAgrupamento WHERE (PK_EscolaAgrupamento = " & FK_EscolaAgrupamento & ") "

            dtsEscolas = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident, Query02).Tables(0)

            For Each drwEscolas In dtsEscolas.Rows
                Query = "UPDATE D_Armazem SET CodigoEscolaMISI = @CodigoEscola WHERE (PK_Armazem = @PkArmazem)"
                ' A missing CodigoEscola falls back to an empty string rather than leaving the
                ' column untouched.
                SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, Query,
                      SQL.Parameter(Of String)("CodigoEscola", drwEscolas.Try(Of String)("CodigoEscola", "")),
                      SQL.Parameter(Of Integer)("PkArmazem", drwArmazem.Try("PK_Armazem", 0)))
                ' Only the first school row returned is used.
                Exit For
            Next

        Next

    End Sub

    ''' <summary>
    ''' Tries CDate first and falls back to manual parsing. With dashes, a first part above 100 is
    ''' read as year-month-day, and the day is cut before any space, so "2015-03-07 10:00" gives 7
    ''' March 2015. Otherwise the string is read as day-month-year. With slashes it is read as
    ''' month/day/year. A year part longer than four characters keeps its first four, so "07-03-2015
    ''' 00:00" gives 2015. A string with neither separator returns the default Date. A non-numeric
    ''' part makes CInt throw out of the Catch.
    ''' </summary>
    Friend Shared Function CDateMinha(ByVal Data As String) As Date
        Dim DataPassadoAse As Date

        Try
            DataPassadoAse = New Date(2009, 8, 31)
            CDateMinha = CDate(Data)
        Catch ex As Exception
            'se não der para fazer cast de CDate normal, então é porque 
            'a data não está no formato certo

            Dim Dia, Mes, Ano As Integer


            Dim arrDatas() As String = Nothing
            Dim ResultDate As Date

            Ano = 0
            Mes = 0
            Dia = 0

            If InStr(Data, "-", CompareMethod.Text) <> 0 Then

                arrDatas = Split(Data, "-")
                If CInt(arrDatas(0)) > 100 Then
                    'o formato que usamos há uns tempos atras
                    Dia = CInt(Split(Trim(arrDatas(2)), " ")(0))
                    Mes = CInt(arrDatas(1))
                    If Len(arrDatas(0)) > 4 Then Ano = CInt(Mid(arrDatas(0), 1, 4)) Else Ano = CInt(arrDatas(0))
                Else
                    'o formato possivelmente proveniente do ident
                    Dia = CInt(arrDatas(0))
                    Mes = CInt(arrDatas(1))

                    If Len(arrDatas(2)) > 4 Then Ano = CInt(Mid(arrDatas(2), 1, 4)) Else Ano = CInt(arrDatas(2))

                End If

                ' An impossible day or month, such as 31-02-2015, makes this constructor throw.
                ResultDate = New Date(Ano, Mes, Dia)


            ElseIf InStr(Data, "/", CompareMethod.Text) <> 0 Then

                arrDatas = Split(Data, "/")

                If Len(arrDatas(2)) > 4 Then Ano = CInt(Mid(arrDatas(2), 1, 4)) Else Ano = CInt(arrDatas(2))
                ResultDate = New Date(Ano, CInt(arrDatas(0)), CInt(arrDatas(1)))
            End If

            CDateMinha = ResultDate

        End Try
    End Function

    ''' <summary> 
    ''' Writes to desired log new entry 
    ''' </summary> 
    ''' <param name="Entry">The text to write</param> 
    ''' <param name="AppName">The application name</param> 
    ''' <param name="EventType">Type of the event</param> 
    ''' <param name="LogName">Log name (System, Security, etc.)</param> 
    ''' <returns>Boolean (success)</returns> 
    Private Function WriteToEventLog(
                  ByVal Entry As String, _
                  Optional ByVal AppName As String = "VB.NET Application", _
                  Optional ByVal EventType As EventLogEntryType = EventLogEntryType.Error, _
                  Optional ByVal LogName As String = "Application" _
                 ) As Boolean
        ' Creates the event source on first use and returns False instead of throwing when any
        ' step fails. The EventLog instance is disposed in Finally on both paths.
        Dim objEventLog As New EventLog
        Try
            'Register the App as an Event Source 
            If Not EventLog.SourceExists(AppName) Then
                EventLog.CreateEventSource(AppName, LogName)
            End If

            objEventLog.Source = AppName
            objEventLog.WriteEntry(Entry, EventType)
            Return True
        Catch ex As Exception
            Return False
        Finally
            objEventLog.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Writes the same error in two forms. A one-line, " // "-separated entry goes to the
    ''' Application event log under GALLEREX_Site. A timestamped body with blank lines goes into
    ''' ListaErrosActualizacaoWeb. The event log result is ignored, so the list entry is added even
    ''' when the log write fails.
    ''' </summary>
    Private Sub EscreveLogErro(ByVal Tipo As String, ByVal Erro As String)
        Dim Log As String = ""

        Log = Now & " // " & Tipo & " // " & Erro
        Dim MailBody As String = Now & " » GALLEREX - " & Tipo & vbCrLf & vbCrLf & Erro
        WriteToEventLog(Log, "GALLEREX_Site", EventLogEntryType.Error, "Application")
        ListaErrosActualizacaoWeb.Add(MailBody)

    End Sub

    ''' <summary>
    ''' Returns the school's highest version after removing dots and casting to an integer. For
    ''' example, "2.1.5" becomes 215. Dotted strings with different part lengths can rank
    ''' differently than expected: "1.10" gives 110 and "2.1" gives 21, so 110 is the maximum. A
    ''' school with no versions gets 0 from the CASE.
    ''' </summary>
    Private Function DaVersaoBaseDados(ByVal IDEscola As Integer) As Integer
        Dim Query As String = ""
        Dim dts As New DataSet

        Query = "SELECT CASE WHEN (MAX(Versao) IS NULL) THEN 0 ELSE MAX(CAST(REPLACE(Versao, '.', '') AS INT)) END AS Versao "
        Query &= "FROM D_Versao "
        Query &= "WHERE (FK_Escola = " & IDEscola & ") "
        dts = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, Query)
        If dts.Tables(0).Rows.Count = 0 Then
            Return 0
        Else
            Return CInt(dts.Tables(0).Rows(0).Item(0))
        End If

    End Function

    ''' <summary>
    ''' Returns True when a row with exactly this version text exists for the school. "2.1" and
    ''' "2.10" count as different versions.
    ''' </summary>
    Private Function VerificaVersaoWebExiste(ByVal Versao As String, ByVal IDEscola As Integer) As Boolean
        'True = Existe      False = Não Existe
        Dim QueryStr As String = ""
        Dim blnExiste As Boolean = False

        QueryStr = "SELECT Versao FROM D_Versao WHERE (Versao = @Versao) AND (FK_Escola = @IDEscola) GROUP BY Versao"
        Return SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, QueryStr, _
                    SQL.Parameter(Of String)("Versao", Versao), _
                    SQL.Parameter(Of Integer)("IDEscola", IDEscola)).Rows.Count <> 0
    End Function

    ''' <summary>
    ''' Fill opens and closes the connection by itself, and each result set of the query becomes one
    ''' table in the returned DataSet.
    ''' </summary>
    Private Function GetDataSet(ByVal connectionString As String, ByVal query As String) As DataSet
        Dim myDataSet As New DataSet
        Dim myAdapter As New SqlClient.SqlDataAdapter(query, connectionString)
        myAdapter.Fill(myDataSet)
        Return myDataSet
    End Function

    Private Sub ExecuteSQL(ByVal connectionString As String, ByVal query As String)
        ' The Using blocks close the connection and command even when ExecuteNonQuery throws, and
        ' the exception still reaches the caller.
        Using conn As New SqlClient.SqlConnection(connectionString)
            Using command As New SqlClient.SqlCommand(query, conn)
                conn.Open()
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Builds a parenthesised SQL list by prefixing each item with ", " and stripping the first
    ''' separator at the end. For example, {3, 5} with "7" gives "(3, 5, 7)". With no items and
    ''' nothing extra, the text is shorter than three characters and "(-1)" is returned, so an IN
    ''' clause stays valid.
    ''' </summary>
    Private Function BuildIN(ByVal values As System.Collections.IEnumerable, Optional ByVal valuesToInclude As String = "") As String
        Dim result As String = ""
        For Each pk As Object In values
            result &= ", " & pk
        Next
        If valuesToInclude <> "" Then result += ", " & valuesToInclude
        If result.Length < 3 Then
            Return "(-1)"
        Else
            Return "(" & result.Substring(2) & ")"
        End If
    End Function

#End Region

#End Region


End Class
End Namespace
