' Re-keys observed-class records by person instead of by evaluation. It creates
' PessoalAulasObservadas, copies into it every PessoalAvaliacaoDesempAulasObs row together with
' the FK_Pessoal of its evaluation, and renames the old table with an _Unused suffix. As in the
' other updates, ChildRun does nothing when Versao already records this version.
Imports LorroTix.Interfaces
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports System.Data.SqlClient

Namespace LorroTix
Friend Class Pessoal_2013362
    Inherits PessoalHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualização 2013.362"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Bd = BdItem.DadosEscola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            CreatedOn = New Date(2024, 10, 1, 15, 50, 0)
        End Get
    End Property


    Public Overrides Function Version() As String
        Version = "2013.362"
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

        Dim _colunas As New Dictionary(Of String, String)
        _colunas("Fk_Pessoal") = "INT"
        _colunas("DataObservacao") = "DATETIME NULL"
        _colunas("EscalaoObservacao") = "INT NULL"
        _colunas("DispensadoObservacao") = "BIT NULL"
        _colunas("MobilizaEscalaoObservacao") = "INT NULL"
        _colunas("OutrasObservacoes") = "VARCHAR(8000) NULL"

        CriaTabela("PessoalAulasObservadas", _colunas, "PK_PessoalAulasObservada")

        _sql = "INSERT INTO PessoalAulasObservadas (Fk_Pessoal, DataObservacao, EscalaoObservacao, DispensadoObservacao, MobilizaEscalaoObservacao, OutrasObservacoes, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy)  "
        ' The audit columns are copied as they were, so CreatedBy still names the update that
        ' first wrote each row. The INNER JOIN leaves out observations whose evaluation row cannot
        ' be found.
        _sql &= "SELECT FK_Pessoal, DataObservacao, EscalaoObservacao, DispensadoObservacao, MobilizaEscalaoObservacao, OutrasObservacoes, PessoalAvaliacaoDesempAulasObs.CreatedOn, PessoalAvaliacaoDesempAulasObs.CreatedBy, PessoalAvaliacaoDesempAulasObs.ModifiedOn, PessoalAvaliacaoDesempAulasObs.ModifiedBy "
        _sql &= "FROM PessoalAvaliacaoDesempAulasObs INNER JOIN PessoalAvaliacaoDesempenho ON Fk_PessoalAvaliacaoDesempenho = PK_PessoalAvalDesempenho "

        SQL.X(BdItem.DadosEscola, _sql,
              SQL.Parameter("LogVersao", _LogVersao))

        ' Renamed only after the copy, since the INSERT reads from this table under its old name.
        AlteraNomeTabela("PessoalAvaliacaoDesempAulasObs", "PessoalAvaliacaoDesempAulasObs_Unused")

    End Sub


End Class
End Namespace
