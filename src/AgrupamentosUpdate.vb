' Reads an embedded CSV of school groupings, turns each semicolon-separated line into an
' Agrupamento, and collects them in a list. It then writes that list into the agrupamentos_misi
' table of the Planeamento database. AgrupamentosMisi loads the list in its constructor, so Save
' can be called at any time afterwards. Save passes the list to AgrupamentosUpdate, which reads
' the current table once. It inserts codes that are not in the table yet, and updates rows whose
' stored name or county code differs from the CSV.
Imports InovarMais
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix

    Class AgrupamentosMisi

        ''' <summary>
        ''' Filled by LoadAgrupamentos during construction and read by Save; it holds every parsed
        ''' line, in file order, including repeated codes.
        ''' </summary>
        Dim l As New List(Of AgrupamentosUpdate.Agrupamento)

        Sub LoadAgrupamentos()


            Dim content As String = EmbededResourceLoader.LoadEmbeddedText("Agrupamentos_14_15.csv")
            ' Splitting on CR alone leaves any LF at the start of the following piece, which is
            ' why GetAgrupamento strips Chr(10) from each field.
            Dim lines = content.Split(vbCr)

            For Each linhaCsv As String In lines
                ' Blank pieces, such as the empty tail after a final line break, are skipped
                ' before parsing.
                If Trim(linhaCsv) = "" Then
                    Continue For
                End If

                Dim linha As AgrupamentosUpdate.Agrupamento = GetAgrupamento(linhaCsv)

                If Not linha Is Nothing Then
                    l.Add(linha)
                End If
            Next

        End Sub

        Private Function GetAgrupamento(ByVal dados As String) As AgrupamentosUpdate.Agrupamento

            Dim linha = dados.Split(";")

            ' A line without any ';' yields Nothing, and LoadAgrupamentos drops it instead of
            ' adding an empty record.
            If linha.Length <= 1 Then
                Return Nothing
            End If

            Dim ag = ""
            Dim no = ""
            Dim co = ""

            Try
                If linha.Length >= 1 Then
                    ' Both CR and LF are removed before trimming, so a field that started with a
                    ' leftover LF still compares cleanly against database values.
                    ag = Trim(Replace(Replace(linha(0), Chr(10), ""), Chr(13), ""))
                End If

                If linha.Length >= 2 Then
                    no = Trim(Replace(Replace(linha(1), Chr(10), ""), Chr(13), ""))
                End If

                ' The county field is optional; a two-field line keeps co as an empty string.
                If linha.Length >= 3 Then
                    co = Trim(Replace(Replace(linha(2), Chr(10), ""), Chr(13), ""))
                End If

            Catch ex As Exception

            End Try

            ' The code text is converted to Integer on assignment because Cod_Agrupamento is an
            ' Integer property; name and county stay as strings.
            Return New AgrupamentosUpdate.Agrupamento() With {.Cod_Agrupamento = ag, .Nome_Agrupamento = no, .Cod_Concelho = co}
        End Function

        Sub Save()
            Dim B As New AgrupamentosUpdate(Core.Shared.BdItem.Planeamento)
            B.Save(l)
        End Sub

        Public Sub New()
            Call LoadAgrupamentos()
        End Sub

    End Class

    Class AgrupamentosUpdate

        Class Agrupamento
            Property Cod_Agrupamento As Integer
            Property Nome_Agrupamento As String
            Property Cod_Concelho As String
        End Class

        Dim BDItem As Core.Shared.BdItem

        Sub Save(lcsv As List(Of Agrupamento))
            ' An empty list returns before the table is read, so no database call is made.
            If lcsv.Count = 0 Then
                Exit Sub
            End If

            ' The table is read once, before the loop, so a code repeated in the CSV is compared
            ' with the rows as they were then, not with rows inserted earlier in this loop.
            Dim lbd As List(Of Agrupamento) = GetListaBd()


            Try

                For Each linha As Agrupamento In lcsv
                    If Not lbd.Exists(Function(x) x.Cod_Agrupamento = linha.Cod_Agrupamento) Then
                        Call InsertAgrupamento(linha)
                    Else
                        ' Stored names carry the "Agrupamento de " prefix that Insert and Update
                        ' add, so the CSV name is prefixed and both sides are uppercased. For
                        ' example, CSV "Escola Sul" matches stored "AGRUPAMENTO DE ESCOLA SUL", so
                        ' an update is issued only if the county code differs.
                        If lbd.Exists(Function(x) x.Cod_Agrupamento = linha.Cod_Agrupamento And (x.Nome_Agrupamento.ToUpper() <> ("Agrupamento de " + linha.Nome_Agrupamento).ToUpper() OrElse x.Cod_Concelho <> linha.Cod_Concelho)) Then
                            Call UpdateAgrupamento(linha)
                        End If
                    End If
                Next
            Catch ex As Exception
                ' Rethrows with the original stack; rows already inserted or updated in earlier
                ' iterations stay written.
                Throw

            End Try

        End Sub

        Private Function GetListaBd() As List(Of Agrupamento)
            Dim l As New List(Of Agrupamento)
            Dim dt As DataTable = SQL.Q(BDItem, "select * from agrupamentos_misi", SQL.EmptyParam)

            For Each r As DataRow In dt.Rows
                ' The table's Concelho column maps to Cod_Concelho; 0 and "" are the fallback
                ' values passed to r.Try for each column.
                l.Add(New Agrupamento() With {.Cod_Agrupamento = r.Try("Cod_Agrupamento", 0), .Nome_Agrupamento = r.Try("Nome_Agrupamento", ""), .Cod_Concelho = r.Try("Concelho", "")})
            Next

            Return l
        End Function

        Private Sub InsertAgrupamento(agrupamento As Agrupamento)
            ' The code goes in unquoted as a number; the two text values are built into string
            ' literals, with single quotes doubled so names containing apostrophes stay inside the
            ' literal.
            Dim query As String = "insert into agrupamentos_misi (cod_agrupamento, nome_agrupamento, concelho) values({0}, '{1}', '{2}')".FormatWith(
                                agrupamento.Cod_Agrupamento,
                                Replace("Agrupamento de " + agrupamento.Nome_Agrupamento, "'", "''"),
                                Replace(agrupamento.Cod_Concelho, "'", "''"))

            SQL.X(BDItem, query, SQL.EmptyParam)
        End Sub

        Private Sub UpdateAgrupamento(agrupamento As Agrupamento)
            ' The row is found and rewritten by the same code, so only the name and concelho
            ' columns actually change.
            Dim query As String = "update agrupamentos_misi set cod_agrupamento = {0}, nome_agrupamento = '{1}', concelho = '{2}' where cod_agrupamento= {3}".FormatWith(
                                agrupamento.Cod_Agrupamento,
                                Replace("Agrupamento de " + agrupamento.Nome_Agrupamento, "'", "''"),
                                Replace(agrupamento.Cod_Concelho, "'", "''"),
                                agrupamento.Cod_Agrupamento)

            SQL.X(BDItem, query, SQL.EmptyParam)
        End Sub

        Public Sub New(bditemTabelaAgrupamentos As Core.Shared.BdItem)
            BDItem = bditemTabelaAgrupamentos
        End Sub
    End Class

End Namespace
