' Reassigns two sectors, each found by its exact description, to group 'R' with sub-sectors
' '40#04' and '40#05', and stamps each changed row with the current server time and this step's
' label. Run passes the school key to the inherited MotherRun, and ChildRun holds the update work.
' Each update is skipped when its lookup finds no sector.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Class Gallerex_2009203
    Inherits GallerexHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Written into ModifiedBy on every row this step changes.
    ''' </summary>
    Private _LogVersao As String = "Atualizacao 2009.203"

    Public Overrides Function Version() As String
        Return "2009.203"
    End Function

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return BD_GALLEREX
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2022, 12, 28, 9, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim sSql As String
        Dim pk As Integer

        ' The match is exact, so the en dash and accented letters must equal the stored text.
        pk = GetIdSetor("Outros apoios – Refeições do Desporto Escolar")
        If pk <> 0 Then
            sSql = "UPDATE E_Sector SET " &
                    "GrupoSector = 'R', " &
                    "SubSector = '40#04', " &
                    "ModifiedON = GETDATE(), " &
                    "ModifiedBy = '" & _LogVersao & "' " &
                    "WHERE (PK_Sector = " & pk & ") "
            SQL.X(BD_GALLEREX, sSql, SQL.EmptyParam)
        End If

        pk = GetIdSetor("Outros apoios – Refeições do Parlamento Jovem")
        If pk <> 0 Then
            sSql = "UPDATE E_Sector SET " &
                    "GrupoSector = 'R', " &
                    "SubSector = '40#05', " &
                    "ModifiedON = GETDATE(), " &
                    "ModifiedBy = '" & _LogVersao & "' " &
                    "WHERE (PK_Sector = " & pk & ") "
            SQL.X(BD_GALLEREX, sSql, SQL.EmptyParam)
        End If
    End Sub

    Private Function GetIdSetor(ByVal Descricao As String) As Integer
        ' Doubling quotes keeps a description such as O'Neil inside the literal as 'O''Neil'.
        Dim sSql As String = "SELECT PK_Sector FROM E_Sector WHERE DescricaoSector='{0}'".FormatWith(Descricao.Replace("'", "''"))
        Dim dt As DataTable = SQL.Q(BD_GALLEREX, sSql, SQL.EmptyParam)
        ' A missing sector yields 0, which ChildRun reads as not found. When several sectors share
        ' the description, only the first row returned is used.
        If dt.Rows.Count = 0 Then Return 0
        Return dt.Rows(0).Try("PK_Sector", 0)
    End Function

End Class
End Namespace
