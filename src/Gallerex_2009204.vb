' Marks as unavailable every fiscal-year availability row of the sector described exactly as
' "Outros apoios", for year 2022 and later. It finds the sector key first, reads the matching
' availability keys, then updates each row one at a time by its key. Run passes the school key to
' the inherited MotherRun, and ChildRun does the work.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Class Gallerex_2009204
    Inherits GallerexHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualizacao 2009.204"

    Public Overrides Function Version() As String
        Return "2009.204"
    End Function

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return BD_GALLEREX
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2022, 12, 30, 16, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim pk As Integer
        Dim sSql As String

        pk = GetIdSetor("Outros apoios")
        ' No update runs when the sector is not found.
        If pk <> 0 Then
            ' The >= comparison takes 2022 and later years, so a 2021 row stays available.
            sSql = "SELECT PK_DisponibilidadeSector FROM E_DisponibilidadeSectorAnoEconomico WHERE FK_Sector={0} AND AnoEconomico>={1}"
            sSql = sSql.FormatWith(pk, 2022)
            Dim dt As DataTable = SQL.Q(BD_GALLEREX, sSql, SQL.EmptyParam)
            ' Each row gets its own UPDATE. When no rows match, nothing is written.
            For Each row As DataRow In dt.Rows
                sSql = "UPDATE E_DisponibilidadeSectorAnoEconomico SET " &
                        "Disponivel = 0, " &
                        "ModifiedON = GETDATE(), " &
                        "ModifiedBy = '" & _LogVersao & "' " &
                        "WHERE (PK_DisponibilidadeSector = " & row.Try("PK_DisponibilidadeSector", 0) & ") "
                SQL.X(BD_GALLEREX, sSql, SQL.EmptyParam)
            Next
        End If
    End Sub

    Private Function GetIdSetor(ByVal Descricao As String) As Integer
        ' Equality, not LIKE, so the longer "Outros apoios – …" sectors do not match here.
        Dim sSql As String = "SELECT PK_Sector FROM E_Sector WHERE DescricaoSector='{0}'".FormatWith(Descricao.Replace("'", "''"))
        Dim dt As DataTable = SQL.Q(BD_GALLEREX, sSql, SQL.EmptyParam)
        If dt.Rows.Count = 0 Then Return 0
        Return dt.Rows(0).Try("PK_Sector", 0)
    End Function

End Class
End Namespace
