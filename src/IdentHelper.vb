' Gives the Ident update steps a common base. MotherRun looks up the step's Version in the
' per-school D_Versao table, runs the subclass's ChildRun only when that version is absent, and
' then records it, so each step applies once per school. GetVersoes reads a school's versions into
' a shared set once, and GravaVersao adds to both the table and the set, so later checks in the
' process need no query. The shared _pkEscola must be set, by MotherRun or CriaTabelaVersao,
' before any check. The other methods are SQL-building helpers that ChildRun bodies call.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports LorroTix.TORMERIO

Namespace LorroTix

    Friend MustInherit Class IdentHelper : Inherits DBHelper

        ''' <summary>
        ''' School key used by every D_Versao read and write. It is Shared, so the value from the
        ''' latest MotherRun or CriaTabelaVersao applies to every subclass instance.
        ''' </summary>
        Private Shared _pkEscola As Integer
        ''' <summary>
        ''' Cache of recorded versions. GetVersoes loads it on first use for a school and GravaVersao
        ''' adds to it, so the table is not read again for that school.
        ''' </summary>
        Private Shared Versoes As HashSet(Of String)
        ''' <summary>
        ''' School whose rows are held in Versoes. When it differs from _pkEscola, GetVersoes
        ''' reloads: a set loaded for school 3 is rebuilt on the first check after MotherRun(5).
        ''' </summary>
        Private Shared _versoesEscola As Integer

        ''' <summary>
        ''' Empty by default, so a subclass that does not override it still has its version recorded
        ''' by MotherRun.
        ''' </summary>
        Overridable Overloads Sub ChildRun(pkEscola As Integer)
        End Sub
        ''' <summary>
        ''' A match for the current school makes MotherRun skip ChildRun, so each step needs its own
        ''' value.
        ''' </summary>
        MustOverride Function Version() As String

#Region "Run"

        Sub New()
            MyBase.New(InovarMais.Core.Shared.BdItem.Ident)
        End Sub

        ''' <summary>
        ''' Sets the school first so the check loads that school's versions. The version is written
        ''' only after ChildRun returns, so if ChildRun throws, nothing is recorded and the step
        ''' runs again on the next call.
        ''' </summary>
        Overloads Sub MotherRun(pkEscola As Integer)
            _pkEscola = pkEscola
            If VerificaVersaoJaExiste(Version()) Then Exit Sub
            ChildRun(pkEscola)
            GravaVersao(Version())
        End Sub

        ''' <summary>
        ''' For version "2013.005" this gives "GALMELIO+AZ - Ident - 2013.005".
        ''' </summary>
        Function By() As String
            Return "GALMELIO+AZ - Ident - {0}".FormatWith(Version)
        End Function

#End Region

#Region "Versao"

        ''' <summary>
        ''' Creates D_Versao with an INT school column and a VARCHAR(50) version column, then seeds
        ''' the baseline version for pkEscola. When CriaTabela returns False, the seeding is
        ''' skipped.
        ''' </summary>
        Shared Sub CriaTabelaVersao(pkEscola As Integer)
            _pkEscola = pkEscola

            Dim dic As New Dictionary(Of String, String)
            dic("FK_Escola") = "INT"
            dic("Versao") = "VARCHAR(50)"

            Dim h As New DBHelper(InovarMais.Core.Shared.BdItem.Ident)
            Dim res As Boolean = h.CriaTabela("D_Versao", dic, "")
            If Not res Then Exit Sub

            ' Written through GravaVersao so the baseline also enters the cache and is not
            ' inserted a second time.
            GravaVersao("2009.001")
        End Sub


        ''' <summary>
        ''' The check first loads Versoes for _pkEscola, so the Add below always has a set, and it
        ''' returns early on a known version. The school key is inlined into the SQL while the
        ''' version goes as a parameter.
        ''' </summary>
        Private Shared Sub GravaVersao(versao As String)
            If VerificaVersaoJaExiste(versao) Then Exit Sub
            SQL.X(InovarMais.Core.Shared.BdItem.Ident, "INSERT INTO D_Versao (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & _pkEscola & ", @Versao, GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ')", SQL.Parameter("Versao", versao))
            Versoes.Add(versao)
        End Sub

        Private Shared Function GetVersoes() As HashSet(Of String)
            If Versoes IsNot Nothing AndAlso _versoesEscola = _pkEscola Then Return Versoes

            Dim dt As DataTable = SQL.Q(InovarMais.Core.Shared.BdItem.Ident, "SELECT Versao FROM D_Versao WHERE FK_Escola = " & _pkEscola & "", SQL.EmptyParam)

            ' The set is replaced and tagged only after the query returns, so a failing query
            ' leaves the old set and tag as they were.
            Versoes = New HashSet(Of String)
            _versoesEscola = _pkEscola
            For Each row As DataRow In dt.Rows
                Versoes.Add(row(0))
            Next

            Return Versoes
        End Function

        Public Shared Function VerificaVersaoJaExiste(version As String) As Boolean
            Return GetVersoes().Contains(version)
        End Function

#End Region

        ''' <summary>
        ''' Adds a D_NomeAnoEscolar row with an explicit key and does nothing if that key is already
        ''' present. IDENTITY_INSERT is turned on in the same batch as the insert and off in a
        ''' second call. Null text becomes empty and single quotes are doubled before inlining, so
        ''' d'Arte is sent as 'd''Arte'.
        ''' </summary>
        Sub CriaAnoEscolar(pkAnoEscolar As Integer, descricao As String, ordemNoNivel As Integer, fkNivelEnsino As Integer, nomeAbreviado As String, nomeExtenso As String)
            Dim res As DataTable = SQL.Q(InovarMais.Core.Shared.BdItem.Ident, "SELECT PK_NomeAnoEscolar FROM D_NomeAnoEscolar WHERE PK_NomeAnoEscolar = " & pkAnoEscolar, SQL.EmptyParam)
            If res.Rows.Count > 0 Then Exit Sub
            SQL.X(InovarMais.Core.Shared.BdItem.Ident, "SET IDENTITY_INSERT D_NomeAnoEscolar ON;" _
             & " INSERT INTO D_NomeAnoEscolar (PK_NomeAnoEscolar, Designacao, OrdemNoNivel, FK_NivelEnsino, NomeAbreviadoParaTurma, NomeExtensoParaTurma) VALUES(" & pkAnoEscolar & ", '" & If(descricao, "").Replace("'", "''") & "', " & ordemNoNivel & ", " & fkNivelEnsino & ", '" & If(nomeAbreviado, "").Replace("'", "''") & "', '" & If(nomeExtenso, "").Replace("'", "''") & "')", SQL.EmptyParam)
            SQL.X(InovarMais.Core.Shared.BdItem.Ident, "SET IDENTITY_INSERT D_NomeAnoEscolar OFF", SQL.EmptyParam)
        End Sub


        ''' <summary>
        ''' Copies every ME_ManualEscolar row from the Ase database into TabelaDestino with its own
        ''' key. For each manual and school group without a link row for the year in anoLetivo, it
        ''' adds an ME_ManualEscolarAnoLetivo row. Manual inserts run as one batch inside
        ''' IDENTITY_INSERT ON/OFF, then all link inserts run as a second batch, so the manuals are
        ''' written before their links.
        ''' </summary>
        Sub CopiaRegistosManuaisDoAse(TabelaDestino As String)

            Dim dt As DataTable = SQL.Q(InovarMais.Core.Shared.BdItem.Ase, "select * from ME_ManualEscolar", SQL.EmptyParam)
            Dim anoLetivo As Integer = 2013

            Dim valores As String = ""
            Dim sbValores As New Text.StringBuilder
            Dim sbsToInsert As New Text.StringBuilder

            For Each dr As DataRow In dt.Rows

                Dim defaultInserts As String = "PK_ManualEscolar,Titulo,Editora,ISBN,Autores,Codigo,PrecoReferencia,Disciplina,FK_AnoEscolar,CreatedOn,CreatedBy,ModifiedOn,ModifiedBY"
                Dim pkManualEscolar As Integer = dr.Try("Pk_ManualEscolar", 0)
                ' Each entry is already SQL text: text fields are escaped and quoted, and the
                ' price's comma becomes a dot, so 12,5 is written 12.5. The audit columns get
                ' GETDATE() and a fixed label.
                Dim values() As String = {pkManualEscolar, "'" & dr.Try("Titulo").EscapeToSql & "'", "'" & dr.Try("Editora").EscapeToSql & "'", "'" & dr.Try("Isbn").EscapeToSql & "'", "'" & dr.Try("Autores").EscapeToSql & "'", "'" & dr.Try("Codigo").EscapeToSql & "'", dr.Try("PrecoReferencia", 0.0).ToString.Replace(",", "."), "'" & dr.Try("Disciplina").EscapeToSql & "'", dr.Try("AnoEscolar", 0), "GETDATE()", "'Atualização Ident 2014.008'", "GETDATE()", "'Atualização Ident 2014.008'"}

                Dim valoresString As String = String.Join(",", values)
                ' Appended before the link check, so a manual is copied even when its link row
                ' already exists.
                sbValores.Append("Insert into [dbo].[" & TabelaDestino & "] (" & defaultInserts & ") values(" & String.Join(",", values) & "); ")

                Dim fkAnoEscolar As Integer = dr.Try("AnoEscolar", 0)
                Dim fk_ee As Integer = dr.Try("Fk_EscolaAgrupamento", 0)
                Dim unidadesIniciais As Integer = dr.Try("UnidadesIniciais", 0)
                Dim ativo As Boolean = dr.Try("Ativo", True)

                Dim sqlTest As String = " select * from ME_ManualEscolarAnoLetivo where AnoLectivo = {0} and FK_ManualEscolar = {1} and FK_EscolaAgrupamento = {2}  "
                Dim existeManual As Boolean = SQL.Q(InovarMais.Core.Shared.BdItem.Ident,
                sqlTest.FormatWith(anoLetivo.ToString, pkManualEscolar.ToString, fk_ee), SQL.EmptyParam).Rows.Count <> 0
                Dim insertManualAnoLetivo As String

                If existeManual Then Continue For

                ' Ativo is written as 1 or 0 via IIf. Profissional and Recorrente are always 0.
                insertManualAnoLetivo = " insert into {0} ({1}) values ({2}) ".FormatWith("ME_ManualEscolarAnoLetivo",
                                                                              String.Join(",", { _
                                                                                          "AnoLectivo",
                                                                                          "FK_ManualEscolar",
                                                                                          "FK_EscolaAgrupamento",
                                                                                          "UnidadesIniciais",
                                                                                          "Ativo",
                                                                                          "Profissional",
                                                                                          "Recorrente"
                                                                                          }), _
                                                                              String.Join(",", New Object() _
                                                                                          {
                                                                                            anoLetivo.ToString,
                                                                                            pkManualEscolar.ToString,
                                                                                            fk_ee,
                                                                                            unidadesIniciais,
                                                                                            IIf(ativo, 1, 0),
                                                                                            0,
                                                                                            0 '  Recorrente - false
                                                                                           }))

                sbsToInsert.Append(insertManualAnoLetivo)

            Next

            valores = sbValores.ToString()

            ' Identity insert is on only around the manual batch, because those inserts supply
            ' PK_ManualEscolar themselves.
            Dim sqlInsertMany As String = " SET IDENTITY_INSERT [dbo].[" & TabelaDestino & "] ON;"
            sqlInsertMany &= valores
            sqlInsertMany &= " SET IDENTITY_INSERT [dbo].[" & TabelaDestino & "] OFF"

            SQL.X(InovarMais.Core.Shared.BdItem.Ident, sqlInsertMany, SQL.EmptyParam)
            SQL.X(InovarMais.Core.Shared.BdItem.Ident, sbsToInsert.ToString, SQL.EmptyParam)

        End Sub

        ''' <summary>
        ''' Joins the values unquoted into a SQL IN list, appending valuesToInclude when it is not
        ''' empty, and Substring(2) drops the leading ", ". For example, {3, 7} with "9" gives (3,
        ''' 7, 9). With nothing to join, the text is under 3 characters and (-1) is returned, so the
        ''' IN clause still has an entry.
        ''' </summary>
        Function BuildIN(values As IEnumerable, Optional valuesToInclude As String = "") As String
            Dim result As String = ""
            For Each val As Object In values
                result &= ", " & val
            Next

            If valuesToInclude <> "" Then
                result &= ", " & valuesToInclude
            End If

            If result.Length < 3 Then Return "(-1)"
            Return "(" & result.Substring(2) & ")"
        End Function

        ''' <summary>
        ''' Cuts the list into consecutive chunks of count items, with the last chunk taking the
        ''' rest: 4500 items with the default 2000 give 2000, 2000 and 500. An empty list yields no
        ''' chunks, and count must be positive.
        ''' </summary>
        Overloads Shared Function GetSplittedList(Of T)(list As IEnumerable(Of T), Optional count As Integer = 2000) As List(Of List(Of T))
            Dim l As List(Of T) = list.ToList
            Dim result As New List(Of List(Of T))
            For i As Integer = 0 To l.Count - 1 Step count
                Dim toGet As Integer = Math.Min(count, l.Count - i)
                result.Add(l.GetRange(i, toGet))
            Next

            Return result
        End Function


        ''' <summary>
        ''' Changes a column to NVARCHAR(tamanho) by copying: it adds nomeColuna_temp with an ''
        ''' default, copies every value, drops the original and renames the copy into its place. The
        ''' copy must come before the drop, and the drop before the rename, which needs the name
        ''' free. Blank names, names with a single quote, or a size of 0 or less return with no
        ''' change.
        ''' </summary>
        Public Sub MudaColunaTipoDados_NVARCHAR(tabela As String, nomeColuna As String, tamanho As Integer)

            If String.IsNullOrWhiteSpace(tabela) OrElse String.IsNullOrWhiteSpace(nomeColuna) OrElse tabela.Contains("'") OrElse nomeColuna.Contains("'") Then
                Return
            End If

            If tamanho <= 0 Then
                Return
            End If

            Dim nomeTemporario As String = String.Format("{0}_temp", nomeColuna)
            Dim tipoDados As String = String.Format("NVARCHAR({0})", tamanho)

            CriaCampo(nomeTemporario, tabela, tipoDados, "''")

            Dim sqlUpdate = String.Format("UPDATE {0} SET {1}={2}", tabela, nomeTemporario, nomeColuna)
            SQL.X(InovarMais.Core.Shared.BdItem.Ident, sqlUpdate, SQL.EmptyParam)

            EliminaCampo(nomeColuna, tabela)
            AlteraNomeCampoNaTabela(tabela, nomeTemporario, nomeColuna)

        End Sub

    End Class

End Namespace
