' Reassigns the Actividade of salary records for one year and Mes in the escola database, as a
' one-off update step. Run passes control to the inherited MotherRun, and ChildRun does the work.
' ChildRun exits at once if the Versao table already lists this step's Version. Otherwise it loads
' the matching Vencimentos rows with each person's ID_Categoria and rewrites Actividade to 509 or
' 510, depending on the category.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Pessoal_2013421
    Inherits PessoalHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualização 2013.421"

    Public ReadOnly Property Bd As InovarMais.Core.[Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 12, 9, 16, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.421"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim sqlText As String
        sqlText = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q([Shared].BdItem.escola, sqlText, SQL.Parameter(Of String)("Version", Version))
        ' Any row in Versao for this version means the step is already recorded, so no record is
        ' changed again.
        If dt.Rows.Count > 0 Then Exit Sub

        sqlText = "select PK_Vencimento, FK_Pessoal, Actividade, ID_Categoria "
        sqlText += "from vencimentos inner join Pessoal on PK_Pessoal = FK_Pessoal "
        ' Only records that still hold Actividade 514 are loaded; records of the same year and Mes
        ' with other activities are left alone.
        sqlText += "where ano =2025 and mes=312 and Actividade= 514"
        dt = SQL.Q([Shared].BdItem.escola, sqlText, SQL.EmptyParam)
        ' Caches the target Actividade per ID_Categoria so each category is classified once;
        ' categories that fall to Case Else are never added and are checked again on every row.
        Dim Dic As New Generic.Dictionary(Of Integer, Integer)

        For Each dr As DataRow In dt.Rows
            Dim pk As Integer = dr.Try("PK_Vencimento", 0)
            Dim idC As Integer = dr.Try("ID_Categoria", 0)

            If Not Dic.ContainsKey(idC) Then
                ' Example: ID_Categoria 262 maps to 509, and 336 falls in 332 To 341 and maps to
                ' 510; a category read as the fallback 0 hits Case Else and the row is skipped.
                Select Case idC
                    Case 259, 260, 261, 262, 263, 264, 289, 292, 295, 348, 349
                        Dic.Add(idC, 509)
                    Case 265, 266, 267, 268, 269, 270, 290, 293, 296, 350, 351
                        Dic.Add(idC, 510)
                    Case 180 To 183, 271, 272, 291, 294, 297, 332 To 341, 352, 353
                        Dic.Add(idC, 510)
                    Case Else
                        Continue For
                End Select
            End If

            Dim actividade As Integer = Dic.Item(idC)
            ' Rows whose Actividade already equals the target get no UPDATE.
            If dr.Try("Actividade", 0) = actividade Then Continue For
            sqlText = "UPDATE Vencimentos SET Actividade = " & actividade & " WHERE (PK_Vencimento = " & pk & ")"
            SQL.X(BdItem.Escola, sqlText, SQL.EmptyParam)
        Next
    End Sub
End Class
End Namespace
