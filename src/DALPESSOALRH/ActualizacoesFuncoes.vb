' Shared routines that add or adjust reference rows in the database reached through the
' VencimentosP provider: banks, level/value tables, civil states, teaching groups, situation
' codes, absences, pay items, holidays and deductions. Most Cria* methods build a SELECT on the
' row's natural key and only build the INSERT when the returned DataTable has no rows, so calling
' them again does not add the row twice. Text goes through TextoSql and Double values through CStr
' with commas replaced by points before being concatenated into the SQL. For tables that may lack
' an identity column, the code asks sys.identity_columns and otherwise assigns MAX(ID) + 1 itself.
' Child rows (CodigosGrupo, AbonosFaltasDescontos, AbonosVinculoDescontos) get their parent key by
' re-running the parent lookup after its insert, so that insert must come first.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data


Namespace LorroTix.DALPESSOALRH

    ''' <summary>
    ''' Stateless holder: every member is Shared and no fields are kept, so the methods can be
    ''' called in any order except where one relies on rows another has written.
    ''' </summary>
    Public Class ActualizacoesFuncoes

        ''' <summary>
        ''' Adds a bank only when no row has both the same Codigo and the same Designacao, so the
        ''' same code with a different name is inserted as a new row.
        ''' </summary>
        Public Shared Sub CriaNovoRegistoBP_Bancos(ByVal Codigo As String, ByVal Designacao As String)
            Dim sSql As String = ""

            ' GROUP BY ID gives one row per matching ID; only the row count is used.
            sSql = "SELECT ID FROM BP_Bancos WHERE (Codigo = '" & TextoSql(Codigo) & "') AND (Designacao = '" & TextoSql(Designacao) & "') GROUP BY ID"

            If SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam).Rows.Count = 0 Then
                sSql = "INSERT INTO BP_Bancos (NPC, Codigo, Designacao) "
                ' NPC is always written as an empty string, since no parameter supplies it.
                sSql = sSql & "VALUES ('', '" & TextoSql(Codigo) & "', '" & TextoSql(Designacao) & "')"
                SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
            End If

        End Sub

        ''' <summary>
        ''' Updates the value columns of a level identified by Tipo and Nivel and stamps
        ''' ModifiedON/ModifiedBy, with Versao used as the author. Every row with that Tipo and
        ''' Nivel is changed; if none match, nothing is written.
        ''' </summary>
        Public Shared Sub UpdateTabelaNiveis_2014(ByVal TipoNivel As String, ByVal CodigoNivel As String, ByVal ValorVenc As Double, ByVal ValorHora As Double, ByVal Versao As String)
            Dim sSql As String = "UPDATE TabelaNiveis_2014 SET Valor = " & Replace(CStr(ValorVenc), ",", ".") & ", ModifiedON = GETDATE(), ModifiedBy = '" & TextoSql(Versao) & "' "
            ' A ValorHora of 0 leaves ValorHoraSemanal as it is, so this method cannot set it to
            ' zero. Each fragment ends in a space so the next ", ..." or "WHERE" joins cleanly,
            ' e.g. "SET Valor = 1200.5, ModifiedON = GETDATE(), ModifiedBy = 'v' ,
            ' ValorHoraSemanal = 55.39 WHERE ...".
            If ValorHora <> 0 Then
                sSql = sSql & ", ValorHoraSemanal = " & Replace(CStr(ValorHora), ",", ".") & " "
            End If
            ' Both key parts are quoted text, so Nivel values like "II.1" are compared as strings.
            sSql = sSql & "WHERE (Tipo = '" & TextoSql(TipoNivel) & "') AND (Nivel = '" & TextoSql(CodigoNivel) & "')"
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
        End Sub

        ''' <summary>
        ''' Same update as the five-argument overload, but also writes TempoServico. The SET list is
        ''' built in a different order so that the audit fields come last.
        ''' </summary>
        Public Shared Sub UpdateTabelaNiveis_2014(ByVal TipoNivel As String, ByVal CodigoNivel As String, ByVal ValorVenc As Double, ByVal ValorHora As Double, ByVal Versao As String, ByVal TempoServico As Integer)
            Dim sSql As String = "UPDATE TabelaNiveis_2014 SET Valor = " & Replace(CStr(ValorVenc), ",", ".") & " "
            If ValorHora <> 0 Then
                sSql = sSql & ", ValorHoraSemanal = " & Replace(CStr(ValorHora), ",", ".") & " "
            End If
            ' TempoServico is concatenated without quotes because it is an Integer; CStr on an
            ' Integer yields no decimal separator to replace.
            sSql = sSql & ", TempoServico = " & CStr(TempoServico) & ", ModifiedON = GETDATE(), ModifiedBy = '" & TextoSql(Versao) & "' "
            sSql = sSql & "WHERE (Tipo = '" & TextoSql(TipoNivel) & "') AND (Nivel = '" & TextoSql(CodigoNivel) & "')"
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
        End Sub

        ''' <summary>
        ''' Marks a level as deleted by stamping DeletedON and DeletedBy. The row stays in
        ''' TabelaNiveis_2014, so readers must filter on DeletedON themselves.
        ''' </summary>
        Public Shared Sub DeleteNivelTabelaNiveis_2014(ByVal TipoNivel As String, ByVal CodigoNivel As String, ByVal Versao As String)
            Dim sSql As String = "UPDATE TabelaNiveis_2014 SET DeletedON = GETDATE(), DeletedBy = '" & TextoSql(Versao) & "' "
            sSql = sSql & "WHERE (Tipo = '" & TextoSql(TipoNivel) & "') AND (Nivel = '" & TextoSql(CodigoNivel) & "')"
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
        End Sub

        ''' <summary>
        ''' Seeds the three type II levels. ID is not passed, so PreencheTabelaNiveisValores skips
        ''' its existence check and each call adds three new rows.
        ''' </summary>
        Public Shared Sub CriaNovosRegistosTabelaNiveis_2014_II()
            ' Arguments in order: table, description, type, service time (0, 8, 16), level code,
            ' empty category, value, hourly value, order (1 to 3).
            PreencheTabelaNiveisValores("TabelaNiveis_2014", "DOCENTES NO ENSINO PROFISSIONAL", "II", 0, "II.1", "", 1200, 55.39, 1)
            PreencheTabelaNiveisValores("TabelaNiveis_2014", "DOCENTES NO ENSINO PROFISSIONAL", "II", 8, "II.2", "", 1500, 69.23, 2)
            PreencheTabelaNiveisValores("TabelaNiveis_2014", "DOCENTES NO ENSINO PROFISSIONAL", "II", 16, "II.3", "", 2000, 92.31, 3)
        End Sub

        ''' <summary>
        ''' Seeds the three type III levels with the same service-time steps and ordering as type
        ''' II, but with their own values.
        ''' </summary>
        Public Shared Sub CriaNovosRegistosTabelaNiveis_2014_III()
            PreencheTabelaNiveisValores("TabelaNiveis_2014", "FORMADORES NO ENSINO PROFISSIONAL", "III", 0, "III.1", "", 1100, 50.77, 1)
            PreencheTabelaNiveisValores("TabelaNiveis_2014", "FORMADORES NO ENSINO PROFISSIONAL", "III", 8, "III.2", "", 1300, 60, 2)
            PreencheTabelaNiveisValores("TabelaNiveis_2014", "FORMADORES NO ENSINO PROFISSIONAL", "III", 16, "III.3", "", 1800, 83.08, 3)
        End Sub

        ''' <summary>
        ''' Seeds the three type IV levels; their values match those of type III, only the
        ''' description and codes differ.
        ''' </summary>
        Public Shared Sub CriaNovosRegistosTabelaNiveis_2014_IV()
            PreencheTabelaNiveisValores("TabelaNiveis_2014", "ARTIGO 39.º - A", "IV", 0, "IV.1", "", 1100, 50.77, 1)
            PreencheTabelaNiveisValores("TabelaNiveis_2014", "ARTIGO 39.º - A", "IV", 8, "IV.2", "", 1300, 60, 2)
            PreencheTabelaNiveisValores("TabelaNiveis_2014", "ARTIGO 39.º - A", "IV", 16, "IV.3", "", 1800, 83.08, 3)
        End Sub

        ''' <summary>
        ''' Inserts one level row into the table named by Tabela, without the audit columns that
        ''' CriaRegistoTabelaNiveisValores fills.
        ''' </summary>
        Public Shared Sub PreencheTabelaNiveisValores(ByVal Tabela As String, ByVal Descricao As String, ByVal Tipo As String, ByVal TempoServ As Integer, ByVal Nivel As String, ByVal Categoria As String, ByVal Valor As Double, ByVal ValorHora As Double, ByVal Ordem As Integer, Optional ByVal ID As Long = 0)
            Dim sSql As String = ""

            ' The duplicate check runs only when a non-zero ID is supplied, and it looks only at
            ' ID. The inserted row does not carry that ID, so the check only helps if the database
            ' assigns the same value.
            If ID <> 0 Then
                sSql = "SELECT ID FROM " & NomeTabelaSql(Tabela) & " WHERE (ID = " & ID & ") GROUP BY ID"
                Dim dt_aux As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
                If dt_aux.Rows.Count > 0 Then
                    Return
                End If
            End If

            ' The table name comes from a parameter, so it is bracketed by NomeTabelaSql rather
            ' than quoted like the values.
            sSql = "INSERT INTO " & NomeTabelaSql(Tabela) & " (Descricao, Tipo, TempoServico, Nivel, Categoria, Valor, ValorHoraSemanal, Ordem) "
            ' Doubles are formatted with CStr, which follows the current culture; under a
            ' comma-decimal culture 55,39 becomes "55,39" and Replace turns it into the SQL
            ' literal 55.39.
            sSql = sSql & "VALUES ('" & TextoSql(Descricao) & "', '" & TextoSql(Tipo) & "', " & TempoServ & ", '" & TextoSql(Nivel) & "', '" & TextoSql(Categoria) & "', " & Replace(CStr(Valor), ",", ".") & ", " & Replace(CStr(ValorHora), ",", ".") & ", " & CStr(Ordem) & ")"
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
        End Sub

        ''' <summary>
        ''' Adds a level to TabelaNiveis_2014 only when no row has the same Tipo and Nivel, and
        ''' fills Created/Modified stamps with GETDATE() and LogVersao.
        ''' </summary>
        Public Shared Sub CriaRegistoTabelaNiveisValores(ByVal Descricao As String, ByVal Tipo As String, ByVal TempoServ As Integer, ByVal Nivel As String, ByVal Categoria As String, ByVal Valor As Double, ByVal ValorHora As Double, ByVal Ordem As Integer, ByVal LogVersao As String)
            Dim sSql As String = ""

            ' The key here is Tipo plus Nivel, not Descricao. A level with the same codes but a
            ' new description or value is skipped, not updated; UpdateTabelaNiveis_2014 handles
            ' that case.
            sSql = "SELECT ID FROM TabelaNiveis_2014 WHERE (Tipo = '" & TextoSql(Tipo) & "') AND (Nivel = '" & TextoSql(Nivel) & "') GROUP BY ID"
            Dim dt_aux As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
            If dt_aux.Rows.Count = 0 Then
                ' CreatedOn and ModifiedOn both get GETDATE(), and both "By" columns get
                ' LogVersao, so a new row looks created and modified at the same moment.
                sSql = "INSERT INTO TabelaNiveis_2014 (Descricao, Tipo, TempoServico, Nivel, Categoria, Valor, ValorHoraSemanal, Ordem, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                sSql = sSql & "VALUES ('" & TextoSql(Descricao) & "', '" & TextoSql(Tipo) & "', " & TempoServ & ", '" & TextoSql(Nivel) & "', '" & TextoSql(Categoria) & "', " & Replace(CStr(Valor), ",", ".") & ", " & Replace(CStr(ValorHora), ",", ".") & ", " & CStr(Ordem) & ", GETDATE(), '" & TextoSql(LogVersao) & "', GETDATE(), '" & TextoSql(LogVersao) & "')"
                SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
            End If

        End Sub

        ''' <summary>
        ''' Adds a civil state only when no row matches both EstadoCivil and DescricaoExtra.
        ''' </summary>
        Public Shared Sub CriaNovoEstadoCivil(ByVal Descricao As String, ByVal DescricaoExtra As String)
            Dim sSql As String = ""

            ' An empty DescricaoExtra matches only rows holding an empty string, because the
            ' comparison is plain equality.
            sSql = "SELECT Id_Estado FROM EstadosCivis WHERE (EstadoCivil = '" & TextoSql(Descricao) & "') AND (DescricaoExtra = '" & TextoSql(DescricaoExtra) & "') GROUP BY Id_Estado"
            Dim dt_aux As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
            If dt_aux.Rows.Count = 0 Then
                sSql = "INSERT INTO EstadosCivis (EstadoCivil, DescricaoExtra) VALUES ('" & TextoSql(Descricao) & "', '" & TextoSql(DescricaoExtra) & "')"
                SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
            End If
        End Sub

        ''' <summary>
        ''' Ensures a teaching group exists in ME_GrupoDocencia and a matching row exists in
        ''' CodigosGrupo whose CodME points at that group's Id. Each table is checked by code before
        ''' any insert.
        ''' </summary>
        Public Shared Sub CriaNovoGrupoDocencia(ByVal CodGrupo As String, ByVal Descricao As String)

            '-- verifico se existe o codigo
            Dim sSql As String = ""
            sSql = "SELECT Id FROM ME_GrupoDocencia WHERE (CodGrup = '" & TextoSql(CodGrupo) & "') GROUP BY Id "

            Dim dt_Aux As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
            Dim ID As Integer

            ' The whole ME_GrupoDocencia insert is skipped when the code is already there; the
            ' CodigosGrupo step below still runs.
            If dt_Aux.Rows.Count = 0 Then
                '---Verifico se é identity
                Dim hasIdentity As Boolean = False

                ' If the catalog query throws, the exception is swallowed and hasIdentity stays
                ' False, so the explicit MAX(ID) + 1 path is used.
                Try
                    sSql = "SELECT object_id FROM sys.identity_columns WHERE (OBJECT_NAME(object_id) = 'ME_GrupoDocencia') GROUP BY object_id"
                    dt_Aux = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
                    If dt_Aux.Rows.Count > 0 Then
                        hasIdentity = True
                    End If
                Catch ex As Exception
                End Try

                ' With an identity column the database assigns Id, and supplying one would be
                ' rejected, so only CodGrup and GrupoDocencia are given.
                If hasIdentity = True Then
                    sSql = "INSERT INTO ME_GrupoDocencia (CodGrup, GrupoDocencia) VALUES ('" & TextoSql(CodGrupo) & "', '" & TextoSql(Descricao) & "')"
                    SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
                Else
                    ' Without identity the next ID is computed here: for a current maximum of 41
                    ' the new row gets 42. Try is given 0 as its default for Ultimo.
                    sSql = "SELECT MAX(ID) AS Ultimo FROM ME_GrupoDocencia"
                    Dim cod As Integer = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam).Rows(0).Try("Ultimo", 0) + 1
                    sSql = "INSERT INTO ME_GrupoDocencia (ID, CodGrup, GrupoDocencia) VALUES (" & cod & ", '" & TextoSql(CodGrupo) & "', '" & TextoSql(Descricao) & "')"
                    SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
                End If
            End If

            ' Re-reads the Id after the possible insert so that both a new and an existing group
            ' give the key needed for CodigosGrupo.CodME.
            sSql = "SELECT Id FROM ME_GrupoDocencia WHERE (CodGrup = '" & TextoSql(CodGrupo) & "') GROUP BY Id "
            dt_Aux = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)

            ' If the group still cannot be found, CodigosGrupo is left untouched.
            If dt_Aux.Rows.Count <> 0 Then
                ID = dt_Aux.Rows(0).Try("Id", 0)
                '-- verifico se existe o codigo
                sSql = "SELECT Id FROM CodigosGrupo WHERE (CodGrupo = '" & TextoSql(CodGrupo) & "') GROUP BY Id "
                dt_Aux = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
                ' CodigosGrupo is matched on CodGrupo only, so an existing row keeps its old
                ' description and CodME.
                If dt_Aux.Rows.Count = 0 Then
                    '---Verifico se é identity
                    Dim hasIdentity As Boolean = False
                    Try
                        sSql = "SELECT object_id FROM sys.identity_columns WHERE (OBJECT_NAME(object_id) = 'CodigosGrupo') GROUP BY object_id"
                        dt_Aux = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
                        If dt_Aux.Rows.Count > 0 Then
                            hasIdentity = True
                        End If
                    Catch ex As Exception
                    End Try

                    If hasIdentity = True Then
                        ' CodME receives the ME_GrupoDocencia Id read above, unquoted as it is an
                        ' Integer. The same identity/MAX + 1 choice as for the parent table
                        ' follows.
                        sSql = "INSERT INTO CodigosGrupo (CodGrupo, DescricaoGrupo, CodME) VALUES ('" & TextoSql(CodGrupo) & "', '" & TextoSql(Descricao) & "', " & ID & ")"
                        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
                    Else
                        sSql = "SELECT MAX(ID) AS Ultimo FROM CodigosGrupo"
                        Dim cod As Integer = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam).Rows(0).Try("Ultimo", 0) + 1
                        sSql = "INSERT INTO CodigosGrupo (ID, CodGrupo, DescricaoGrupo, CodME) VALUES (" & cod & ", '" & TextoSql(CodGrupo) & "', '" & TextoSql(Descricao) & "', " & ID & ")"
                        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
                    End If
                End If
            End If

        End Sub

        ''' <summary>
        ''' Adds a situation code only when the Codigo is new. Fixo and Retroativo are written as
        ''' integers into Fixo and Retroactivo.
        ''' </summary>
        Public Shared Sub CriaNovoRegistoCodigoSituacaoCGA(ByVal Codigo As String, ByVal Descricao As String, ByVal Tipo As String, ByVal Fixo As Integer, ByVal Retroativo As Integer)
            Dim sSql As String = "SELECT ID FROM CodigosSituacao WHERE (Codigo = '" & TextoSql(Codigo) & "') GROUP BY ID"
            Dim dt_Aux As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
            If dt_Aux.Rows.Count = 0 Then
                sSql = "INSERT INTO CodigosSituacao (Codigo, Descricao, Tipo, Fixo, Retroactivo) VALUES ('" & TextoSql(Codigo) & "', '" & TextoSql(Descricao) & "', '" & TextoSql(Tipo) & "', " & Fixo & ", " & Retroativo & ")"
                SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
            End If
        End Sub

        ''' <summary>
        ''' Rewrites Descricao, Fixo and Retroactivo for a code but leaves Tipo as it was at insert;
        ''' no row is added if the code is missing.
        ''' </summary>
        Public Shared Sub UpdateCodigoSituacoCGA(ByVal Codigo As String, ByVal Descricao As String, ByVal Fixo As Integer, ByVal Retroativo As Integer)
            Dim sSql As String = "UPDATE CodigosSituacao SET Descricao = '" & TextoSql(Descricao) & "', Fixo = " & Fixo & ", Retroactivo = " & Retroativo & " WHERE (Codigo = '" & TextoSql(Codigo) & "')"
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
        End Sub

        ''' <summary>
        ''' Adds an absence type keyed by CodME and Letra, then makes sure it has one
        ''' AbonosFaltasDescontos row holding the two discount flags.
        ''' </summary>
        Public Shared Sub CriaNovaFalta(ByVal CodME As String, ByVal Letra As String, ByVal Nome As String, ByVal DescontaRemunFixas As Integer, ByVal DescontaSubRef As Integer)
            ' sSql keeps this lookup unchanged because it is run again after the insert to find
            ' the new ID_Falta.
            Dim sSql As String = "SELECT ID_Falta FROM Faltas WHERE (CodME = '" & TextoSql(CodME) & "') AND (Letra = '" & TextoSql(Letra) & "') GROUP BY ID_Falta"
            Dim dt_Aux As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
            If dt_Aux.Rows.Count = 0 Then
                ' Later statements use sSqlAux instead of sSql so that the lookup text above is
                ' still intact when it is re-run.
                Dim sSqlAux As String = ""
                '---Verifico se é identity
                Dim hasIdentity As Boolean = False

                ' A failure while reading sys.identity_columns is ignored and treated as "no
                ' identity column".
                Try
                    sSqlAux = "SELECT object_id FROM sys.identity_columns WHERE (OBJECT_NAME(object_id) = 'Faltas') GROUP BY object_id"
                    dt_Aux = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSqlAux, SQL.EmptyParam)
                    If dt_Aux.Rows.Count > 0 Then
                        hasIdentity = True
                    End If
                Catch ex As Exception
                End Try

                ' Cor, Artigo, DiasUteis and Antigas are always written as 0; only Letra, Descr
                ' and CodME come from the arguments.
                If hasIdentity = True Then
                    sSqlAux = "INSERT INTO Faltas (Letra, Descr, Cor, Artigo, DiasUteis, Antigas, CodME) VALUES ('" & TextoSql(Letra) & "', '" & TextoSql(Nome) & "', 0, 0, 0, 0, '" & TextoSql(CodME) & "')"
                    SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSqlAux, SQL.EmptyParam)
                Else
                    ' The next ID_Falta is the current maximum plus one, e.g. 17 gives 18; Try
                    ' gets 0 as its default for Ultimo.
                    sSqlAux = "SELECT MAX(ID_Falta) AS Ultimo FROM Faltas"
                    dt_Aux = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSqlAux, SQL.EmptyParam)
                    Dim Codigo As Integer = dt_Aux.Rows(0).Try("Ultimo", 0) + 1
                    sSqlAux = "INSERT INTO Faltas (ID_Falta, Letra, Descr, Cor, Artigo, DiasUteis, Antigas, CodME) VALUES (" & Codigo & ", '" & TextoSql(Letra) & "', '" & TextoSql(Nome) & "', 0, 0, 0, 0, '" & TextoSql(CodME) & "')"
                    SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSqlAux, SQL.EmptyParam)
                End If

                ' IDFalta stays 0 when the re-run lookup finds nothing, and that skips the
                ' discount row.
                Dim IDFalta As Integer = 0
                dt_Aux = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
                If dt_Aux.Rows.Count > 0 Then
                    IDFalta = dt_Aux.Rows(0).Try("ID_Falta", 0)
                End If

                ' Only one discount row per absence is written; an existing row keeps its old
                ' RemunFixas and SubRef values.
                If IDFalta <> 0 Then
                    Dim sSqlAbono As String = "SELECT ID FROM AbonosFaltasDescontos WHERE (IDFalta = " & IDFalta & ")  GROUP BY ID"
                    dt_Aux = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSqlAbono, SQL.EmptyParam)
                    If dt_Aux.Rows.Count = 0 Then
                        sSqlAbono = "INSERT INTO AbonosFaltasDescontos (IDFalta, RemunFixas, SubRef) "
                        sSqlAbono = sSqlAbono & "VALUES (" & IDFalta & ", " & DescontaRemunFixas & ", " & DescontaSubRef & ") "
                        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSqlAbono, SQL.EmptyParam)
                    End If
                End If
            End If

        End Sub

        ''' <summary>
        ''' Returns the lowest ID_Falta whose CodME and Descr match. Zero comes back when nothing
        ''' matches or the value is DBNull, since Codigo keeps the Integer default.
        ''' </summary>
        Public Shared Function GetPKFalta(ByVal CodME As Integer, ByVal DescricaoFalta As String) As Integer
            Dim Codigo As Integer
            Dim sSql As String = "SELECT ID_Falta FROM Faltas WHERE (CodME = " & CodME & ") AND (Descr = '" & TextoSql(DescricaoFalta) & "') ORDER BY ID_Falta"
            Dim dt_Aux As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
            ' ORDER BY ID_Falta makes row 0 the smallest ID when several absences share a
            ' description.
            If dt_Aux.Rows.Count <> 0 AndAlso dt_Aux.Rows(0).Item(0) IsNot DBNull.Value Then
                Codigo = CInt(dt_Aux.Rows(0).Item(0))
            End If
            Return Codigo
        End Function

        ''' <summary>
        ''' Adds a pay item to TabelaOrcamentos when its TipoClassificacao is new, then adds one
        ''' AbonosVinculoDescontos row for each of the IDVinculo values 8 to 11.
        ''' </summary>
        Public Shared Sub CriaNovaRubricaVencimento(ByVal TipoClassificacao As String, ByVal Docente As Integer, ByVal ClassifEcon As String, ByVal Designacao As String, ByVal Abreviatura As String, ByVal Retroactivo As Integer, ByVal Capitulo As String, ByVal Divisao As String, ByVal SegurancaSocial As Integer, ByVal Ordem As Integer, ByVal DescIRS As Integer, ByVal CodigoCGA As String, ByVal DescADSE As Integer, ByVal DescSS As Integer, ByVal DescSS10Perc As Integer)
            Dim sSql As String = ""
            ' The lookup keeps its own variable because it is run twice: once as the existence
            ' check and once to read the new ID.
            Dim sSqlPesquisa As String = "SELECT ID FROM TabelaOrcamentos WHERE (TipoClassificacao = '" & TextoSql(TipoClassificacao) & "') GROUP BY ID"
            Dim dt_Aux As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSqlPesquisa, SQL.EmptyParam)
            If dt_Aux.Rows.Count = 0 Then
                sSql = "INSERT INTO TabelaOrcamentos (Docente, TipoClassificacao, ClassificacaoEcon, Designacao, Conteudo, Retroactivo, Capitulo, Divisao, SegurancaSocial, AnoCivil, Privado, Ordem, Abreviatura) "
                ' Designacao is written to both Designacao and Conteudo; Docente, Retroactivo and
                ' SegurancaSocial are unquoted integers.
                sSql = sSql & " VALUES (" & Docente & ", '" & TextoSql(TipoClassificacao) & "', '" & TextoSql(ClassifEcon) & "', '" & TextoSql(Designacao) & "', '" & TextoSql(Designacao) & "', " & Retroactivo & ", '" & TextoSql(Capitulo) & "', '" & TextoSql(Divisao) & "', "
                ' AnoCivil is always written as 2004 and Privado as 1; neither depends on the
                ' arguments.
                sSql = sSql & SegurancaSocial & ", 2004, 1, " & Ordem & ", '" & TextoSql(Abreviatura) & "')"
                SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)

                ' The new ID is read back through the same TipoClassificacao lookup, so the first
                ' row returned is taken as the parent.
                dt_Aux = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSqlPesquisa, SQL.EmptyParam)
                Dim codigoVenci As Integer
                If dt_Aux.Rows.Count <> 0 AndAlso dt_Aux.Rows(0).Item(0) IsNot DBNull.Value Then
                    codigoVenci = CInt(dt_Aux.Rows(0).Item(0))
                    ' Four rows are inserted with identical discount settings (ADSE, CGA code,
                    ' IRS, SS, SS10Perc), differing only in IDVinculo 8, 9, 10 and 11.
                    For i As Integer = 8 To 11 Step 1
                        sSql = "INSERT INTO AbonosVinculoDescontos (IDAbono, IDVinculo, ADSE, CGA, IRS, SS, SS10Perc) "
                        sSql = sSql & "VALUES (" & codigoVenci & ", " & i & ", " & DescADSE & ", '" & TextoSql(CodigoCGA) & "', " & DescIRS & ", " & DescSS & ", " & DescSS10Perc & ")"
                        SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
                    Next
                End If
            End If
        End Sub

        ''' <summary>
        ''' Insere feriado na tabela 
        ''' </summary>
        ''' <param name="Ano">Ano Civil</param>
        ''' <param name="dia">Data de feriado</param>
        ''' <param name="Descricao">Descrição feriado</param>
        ''' <param name="AnulaSab">Anula sabado: 0 = não 1 = sim</param>
        ''' <param name="AnulDom">Anula domingo: 0 = não 1 = sim</param>
        Public Shared Sub CriaFeriado(ByVal Ano As Int32, ByVal dia As Date, ByVal Descricao As String, ByVal AnulaSab As Integer, ByVal AnulDom As Integer, ByVal FeriadoNacional As Integer, ByVal FeriadoMunicipal As Integer, ByVal FeriadoFixo As Integer, ByVal LogVersao As String)

            Dim sSql As String = ""
            ' The key is the pair AnoCivil and DataFeriado; Ano is passed separately from dia, and
            ' both must match an existing row for the insert to be skipped.
            sSql = "SELECT id FROM TabFeriados WHERE (AnoCivil = " & Ano & ") AND (DataFeriado = '" & dia.ToSqlDate & "') GROUP BY id"
            Dim dt_Aux = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
            ' Rows.Count cannot be negative, so "<= 0" acts as "no row found".
            If dt_Aux.Rows.Count <= 0 Then
                sSql = "INSERT INTO TabFeriados (DataFeriado, Descricao, AnulaSab, AnulaDom, AnoCivil, FeriadoNacional, FeriadoMunicipal, FeriadoFixo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                sSql = sSql & "VALUES ('" & dia.ToSqlDate & "', '" & TextoSql(Descricao) & "', " & AnulaSab & ", " & AnulDom & ", " & Ano & ", " & FeriadoNacional & ", " & FeriadoMunicipal & ", " & FeriadoFixo & ", GETDATE() , '" & TextoSql(LogVersao) & "', GETDATE() , '" & TextoSql(LogVersao) & "') "
                SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
            End If

        End Sub

        ''' <summary>
        ''' Adds a deduction when no row matches all of TipoDesconto, Desconto and Descricao.
        ''' Percentagem defaults to "P" and ValorDesconto to 0 when omitted.
        ''' </summary>
        Public Shared Sub CriaNovoDesconto(ByVal TipoDesconto As Integer, ByVal Abreviatura As String, ByVal DescricaoDesconto As String, ByVal Ordem As Integer, Optional ByVal Percentagem As String = "P", Optional ByVal ValorDesconto As Double = 0)

            Dim sSql As String = ""
            sSql = "SELECT ID "
            sSql = sSql & "FROM Descontos "
            ' Changing just the description of an existing deduction makes it count as new and
            ' causes a second row to be inserted.
            sSql = sSql & "WHERE (TipoDesconto =" & TipoDesconto & ") AND (Desconto = '" & TextoSql(Abreviatura) & "') AND (Descricao = '" & TextoSql(DescricaoDesconto) & "') "
            sSql = sSql & "GROUP BY ID"

            Dim dt_Aux As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
            If dt_Aux.Rows.Count = 0 Then
                sSql = "INSERT INTO Descontos (Desconto, Descricao, NConta, Morada, Morada2, IDCodigoPostal, TipoDesconto, NC, NomeGeral, Ordem, Email, DescontaValorPercent, ValorDescontar, Arredondamento) "
                ' Abreviatura fills both Desconto and NomeGeral, the address and account columns
                ' are empty strings with IDCodigoPostal 0, and Arredondamento is always 2.
                sSql = sSql & "VALUES ('" & TextoSql(Abreviatura) & "', '" & TextoSql(DescricaoDesconto) & "', '', '', '', 0, " & TipoDesconto & ", '', '" & TextoSql(Abreviatura) & "', " & Ordem & ", '', '" & TextoSql(Percentagem) & "', " & Replace(CStr(ValorDesconto), ",", ".") & ", 2) "
                SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.VencimentosP, sSql, SQL.EmptyParam)
            End If

        End Sub

        ''' <summary>
        ''' Used for every quoted text value: Nothing becomes an empty string, and each apostrophe
        ''' is doubled so it stays inside the SQL literal.
        ''' </summary>
        Private Shared Function TextoSql(ByVal valor As String) As String
            If valor Is Nothing Then Return ""
            ' Example: "D'Ouro" becomes "D''Ouro", which SQL reads back as D'Ouro.
            Return valor.Replace("'", "''")
        End Function

        ''' <summary>
        ''' Brackets each dot-separated part of a table name so it can be concatenated as an
        ''' identifier, e.g. "dbo.TabelaNiveis_2014" becomes "[dbo].[TabelaNiveis_2014]".
        ''' </summary>
        Private Shared Function NomeTabelaSql(ByVal nome As String) As String
            ' A "]" inside a part is doubled before bracketing, so "a]b" becomes "[a]]b]"; a
            ' Nothing name would fail at Split.
            Dim partes As String() = nome.Split("."c)
            For i As Integer = 0 To partes.Length - 1
                partes(i) = "[" & partes(i).Replace("]", "]]") & "]"
            Next
            Return String.Join(".", partes)
        End Function
    End Class
End Namespace
