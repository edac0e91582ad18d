' Widens the Actividade correction of Pessoal_2013421 to several Mes values and to the categories
' created by Pessoal_2013423. ChildRun exits if Versao lists this Version. Otherwise it loads
' recent salary records still at Actividade 514, together with each person's category id and
' SIGLA. It resolves a target activity once per category and rewrites each record that differs
' with a single-row UPDATE.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Pessoal_2013424
    Inherits PessoalHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualização 2013.424"

    Public ReadOnly Property Bd As InovarMais.Core.[Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 12, 15, 14, 15, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.424"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim sqlText As String
        sqlText = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q([Shared].BdItem.escola, sqlText, SQL.Parameter(Of String)("Version", Version))
        If dt.Rows.Count > 0 Then Exit Sub

        sqlText = "select vencimentos.PK_Vencimento, vencimentos.Actividade, Pessoal.ID_Categoria, CategoriaProfissional.SIGLA "
        sqlText += "From vencimentos inner join Pessoal on PK_Pessoal = FK_Pessoal inner join CategoriaProfissional on PK_CategoriaProfissional = Pessoal.ID_Categoria "
        ' Loads only records of the listed Mes values that were created after the cut-off in the
        ' query and still hold Actividade 514.
        sqlText += "where (ano = 2025) and (mes in (12, 212, 312, 412, 512, 612, 712)) and (vencimentos.CreatedOn > '20251214') and (Actividade = 514) "
        dt = SQL.Q([Shared].BdItem.escola, sqlText, SQL.EmptyParam)
        Dim Dic As New Generic.Dictionary(Of Integer, Integer)

        For Each dr As DataRow In dt.Rows
            Dim pk As Integer = dr.Try("PK_Vencimento", 0)
            Dim idC As Integer = dr.Try("ID_Categoria", 0)
            ' SIGLA lets categories outside the numeric lists still be classified; the empty
            ' fallback sends such a row to the skip branch.
            Dim Sigla As String = dr.Try("Sigla", "")

            ' The id lists match Pessoal_2013421. Results are cached per ID_Categoria, including
            ' results found through Sigla, so later rows of the same category skip the Select.
            If Not Dic.ContainsKey(idC) Then
                Select Case idC

                    Case 259, 260, 261, 262, 263, 264, 289, 292, 295, 348, 349
                        Dic.Add(idC, 509)

                    Case 265, 266, 267, 268, 269, 270, 290, 293, 296, 350, 351
                        Dic.Add(idC, 510)

                    Case 180 To 183, 271, 272, 291, 294, 297, 332 To 341, 352, 353
                        Dic.Add(idC, 510)

                    Case Else

                        ' Example: a category id missing from the lists with SIGLA D40 is cached
                        ' as 510, and one with D39 as 509; any other SIGLA skips the row without
                        ' caching it.
                        Select Case Sigla
                            Case "D39"
                                Dic.Add(idC, 509)
                            Case "D40", "D41"
                                Dic.Add(idC, 510)
                            Case Else
                                Continue For
                        End Select
                End Select
            End If

            Dim actividade As Integer = Dic.Item(idC)
            ' Rows that already carry the target activity are left without an UPDATE.
            If dr.Try("Actividade", 0) = actividade Then Continue For

            sqlText = "UPDATE Vencimentos SET Actividade = " & actividade & " WHERE (PK_Vencimento = " & pk & ")"
            SQL.X(BdItem.Escola, sqlText, SQL.EmptyParam)

        Next
    End Sub
End Class
End Namespace
