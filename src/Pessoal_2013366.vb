' Marks long teacher service-time periods as accumulated: rows with an end date whose DATEDIFF in
' years exceeds 1 get Ano = -1 and AnoDescricao 'Acumulado'. Before they change, their key,
' person, year, description and dates are copied into Tmp_TempoServAcumulado. Nothing runs when
' Versao already records this version.
Imports LorroTix.Interfaces
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports System.Data.SqlClient

Namespace LorroTix
Friend Class Pessoal_2013366
    Inherits PessoalHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualização 2013.366"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Bd = BdItem.DadosEscola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            CreatedOn = New Date(2024, 10, 14, 21, 20, 0)
        End Get
    End Property


    Public Overrides Function Version() As String
        Version = "2013.366"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim _sql As String
        Dim _ver As DataTable

        _sql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        _ver = SQL.Q(BdItem.DadosEscola, _sql, SQL.Parameter("Version", Version))

        If _ver.Rows.Count > 0 Then Exit Sub

        ' The snapshot must come before the UPDATE, because setting Ano to -1 takes these rows out
        ' of the shared filter. The existence check keeps an earlier snapshot in place, since
        ' SELECT INTO can only create a new table.
        If Not PessoalHelper.VerificaExisteTabela("Tmp_TempoServAcumulado") Then
            _sql = "SELECT PK_PessoalTempoServico, FK_Pessoal, Ano, AnoDescricao, DataInicio, DataFim "
            _sql &= "INTO dbo.Tmp_TempoServAcumulado "
            _sql &= "FROM PessoalTempoServico inner join Pessoal on pk_pessoal = fk_pessoal "
            _sql &= "where  (Ano <> -1) and (Pessoal.Docente = 'S') and (not DataFim is null) and  (Datediff(year,datainicio,datafim) > 1)"
            SQL.X(BdItem.DadosEscola, _sql, SQL.EmptyParam)
        End If

        _sql = "UPDATE PessoalTempoServico "
        _sql &= "SET PessoalTempoServico.Ano = -1, PessoalTempoServico.AnoDescricao = 'Acumulado', PessoalTempoServico.ModifiedON = GETDATE(), PessoalTempoServico.ModifiedBy = '" & _LogVersao & "' "
        _sql &= "FROM PessoalTempoServico inner join Pessoal on pk_pessoal = fk_pessoal "
        ' DATEDIFF(year) counts calendar-year boundaries, so a period from December of one year to
        ' January two years later counts 2 and qualifies. Ano <> -1 keeps rows that are already
        ' marked out of the UPDATE.
        _sql &= "where  (Ano <> -1) and (Pessoal.Docente = 'S') and (not DataFim is null) and  (Datediff(year,datainicio,datafim) > 1)"
        SQL.X(BdItem.DadosEscola, _sql, SQL.EmptyParam)
    End Sub


End Class
End Namespace
