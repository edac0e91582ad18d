' Backfills teachers' service-time rows for years before 2023 from their 2023 data. One query
' groups the 2023 rows per teacher, giving HS as the summed hours of the three financing sources,
' HC as the largest HorarioCompleto and the largest FK_Grupo. The loop then builds up to three
' UPDATE statements per teacher and sends them as one batch. Each UPDATE only touches earlier rows
' where that value is still empty, so history that is already filled in is left alone. Nothing
' runs when Versao already records this version.
Option Explicit On
Option Strict On

Imports LorroTix.Interfaces
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared
Imports System.Collections.Generic

Namespace LorroTix
Friend Class Pessoal_2013363
    Inherits PessoalHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualização 2013.363"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Bd = BdItem.DadosEscola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            CreatedOn = New Date(2024, 10, 4, 13, 50, 0)
        End Get
    End Property


    Public Overrides Function Version() As String
        Version = "2013.363"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

#Disable Warning IDE0060
    Public Overrides Sub ChildRun(pkEscola As Integer)
#Enable Warning IDE0060
        Dim _sql As String
        Dim _ver As DataTable

        _sql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        _ver = SQL.Q(BdItem.DadosEscola, _sql, SQL.Parameter("Version", Version))

        If _ver.Rows.Count > 0 Then Exit Sub

        ' ISNULL inside the SUM counts a missing source as 0, so a teacher whose 2023 rows hold
        ' 10, 4 and no value in the three sources gets HS = 14.
        _sql = "SELECT PessoalTempoServico.fk_pessoal, SUM(ISNULL(PessoalTempoServico.HorarioFonteFinanc111,0) + ISNULL(PessoalTempoServico.HorarioFonteFinanc242,0) + ISNULL( PessoalTempoServico.HorarioFonteFinanc123,0)) AS HS, MAX(PessoalTempoServico.HorarioCompleto) AS HC, "
        _sql &= "MAX(PessoalTempoServico.FK_Grupo) AS FK_Grupo "
        _sql &= "FROM PessoalTempoServico INNER JOIN Pessoal ON PessoalTempoServico.FK_Pessoal = Pessoal.PK_Pessoal "
        _sql &= "WHERE (PessoalTempoServico.Ano = 2023) AND (Pessoal.DOCENTE = 'S') "
        _sql &= "group by  PessoalTempoServico.fk_pessoal"

        Dim _listaPessoal As DataTable = SQL.Q(BdItem.DadosEscola, _sql, SQL.EmptyParam)

        For Each _row As DataRow In _listaPessoal.Rows
            Dim _FKPessoal As Integer = _row.Try("FK_Pessoal", 0)
            Dim _HC As Integer = _row.Try("HC", 0)
            Dim _HS As Integer = _row.Try("HS", 0)
            Dim _FKGrupo As Integer = _row.Try("FK_Grupo", 0)

            Dim _listaSQL As New List(Of String)

            ' A zero or missing 2023 value adds no statement, so no earlier row is overwritten
            ' with 0.
            If _HS > 0 Then
                ' The whole HS sum goes into HorarioFonteFinanc111 only, and only on rows whose
                ' three sources add up to 0. In the example, an earlier year with all three empty
                ' gets 111 = 14 and the other two stay untouched.
                _listaSQL.Add("UPDATE PessoalTempoServico SET HorarioFonteFinanc111 = " & _HS & ", ModifiedON = GETDATE(), ModifiedBy = '" & _LogVersao & "' WHERE (FK_Pessoal = " & _FKPessoal & ") AND (Ano < 2023) AND (ISNULL(PessoalTempoServico.HorarioFonteFinanc111,0) + ISNULL(PessoalTempoServico.HorarioFonteFinanc242,0) + ISNULL( PessoalTempoServico.HorarioFonteFinanc123,0) = 0)")
            End If

            If _HC > 0 Then
                _listaSQL.Add("UPDATE PessoalTempoServico SET HorarioCompleto = " & _HC & ", ModifiedON = GETDATE(), ModifiedBy = '" & _LogVersao & "' WHERE (FK_Pessoal = " & _FKPessoal & ") AND (Ano < 2023) AND (ISNULL(PessoalTempoServico.HorarioCompleto,0) = 0)")
            End If

            If _FKGrupo > 0 Then
                _listaSQL.Add("UPDATE PessoalTempoServico SET FK_Grupo = " & _FKGrupo & ", ModifiedON = GETDATE(), ModifiedBy = '" & _LogVersao & "' WHERE (FK_Pessoal = " & _FKPessoal & ") AND (Ano < 2023) AND (ISNULL(PessoalTempoServico.FK_Grupo,0) = 0)")
            End If

            If _listaSQL.Count > 0 Then
                ' Joined with semicolons so that one SQL.X call sends this teacher's statements
                ' together; the count check skips teachers with nothing to fill.
                _sql = String.Join(";", _listaSQL)
                SQL.X(BdItem.DadosEscola, _sql, SQL.EmptyParam)
            End If

        Next

    End Sub
End Class
End Namespace
