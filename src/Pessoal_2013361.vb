' Adds a MobilizaEscalao column to PessoalAvaliacaoDesempenho and creates the
' PessoalAvaliacaoDesempAulasObs table. While the old AulasObservadas column still exists, it
' moves that column's observed-class marks into the new table. Run hands off to the inherited
' MotherRun, and ChildRun does the work, stopping at once if Versao already holds this update's
' version string. MigraLinhasMesmaData runs first: it collapses a person's several evaluations on
' one day into one kept row, writes that group's observation itself and returns every key it
' touched. ChildRun then copies the remaining flagged evaluations in bulk, skipping those keys,
' and finally renames AulasObservadas.
Imports LorroTix.Interfaces
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared
Imports System.Collections.Generic
Imports System.Data.SqlClient

Namespace LorroTix
Friend Class Pessoal_2013361
    Inherits PessoalHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Written into CreatedBy and ModifiedBy of every row this update inserts or changes, so its
    ''' rows can be told apart from those written elsewhere.
    ''' </summary>
    Dim _LogVersao As String = "Atualização 2013.361"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Bd = BdItem.DadosEscola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            CreatedOn = New Date(2024, 9, 27, 14, 45, 0)
        End Get
    End Property


    ''' <summary>
    ''' Also the value looked up in Versao.Ver, so changing this string changes which recorded
    ''' version makes ChildRun stop early.
    ''' </summary>
    Public Overrides Function Version() As String
        Version = "2013.361"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim _sql As String
        Dim _ver As DataTable

        _sql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        _ver = SQL.Q(BdItem.DadosEscola, _sql, SQL.Parameter("Version", Version))

        ' A Versao row for this version means the update was already applied, so nothing below
        ' runs twice.
        If _ver.Rows.Count > 0 Then Exit Sub

        CriaCampo("MobilizaEscalao", "PessoalAvaliacaoDesempenho", "INT NULL", "0")

        Dim _colunas As New Dictionary(Of String, String)
        _colunas("Fk_PessoalAvaliacaoDesempenho") = "INT"
        _colunas("DataObservacao") = "DATETIME NULL"
        _colunas("EscalaoObservacao") = "INT NULL"
        _colunas("DispensadoObservacao") = "BIT NULL"
        _colunas("MobilizaEscalaoObservacao") = "INT NULL"
        _colunas("OutrasObservacoes") = "VARCHAR(8000) NULL"

        CriaTabela("PessoalAvaliacaoDesempAulasObs", _colunas, "PK_PessoalAvaliacaoDesempAulasObs")

        ' After the rename at the end of this block, the column is no longer found under this
        ' name, so the migration is not repeated even if the version check lets ChildRun through
        ' again.
        If VerificaExisteCampoTabela("PessoalAvaliacaoDesempenho", "AulasObservadas") Then
            ' Must run before the bulk INSERT. It writes the observation for same-day groups
            ' itself and returns all their keys, kept and deactivated, so the INSERT can leave
            ' them out and no group gets a second row.
            Dim _migrados As List(Of Integer) = MigraLinhasMesmaData()


            _sql = "INSERT INTO PessoalAvaliacaoDesempAulasObs (Fk_PessoalAvaliacaoDesempenho, DataObservacao, EscalaoObservacao, DispensadoObservacao, MobilizaEscalaoObservacao, OutrasObservacoes, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy)  "
            _sql &= "SELECT PK_PessoalAvalDesempenho AS FK_PessoalAvalDesempenho, DataAvaliacao as DataObservacao, EscalaoAtual as EscalaoObservacao, 0 AS DispensadoObservacao, 0 AS MobilizaEscalaoObservacao, '' AS OutrasObservacoes, GETDATE() AS CreatedOn, @LogVersao AS CreatedBy, GETDATE() AS ModifiedOn, @LogVersao AS ModifiedBy "
            _sql &= "FROM PessoalAvaliacaoDesempenho "
            ' ISNULL turns a null flag into 0, so only rows with a set, nonzero AulasObservadas
            ' are copied. Each copy takes the row's date and current escalão, with the dispensed
            ' and mobility values set to 0.
            _sql &= "where (ISNULL(AulasObservadas,0) <> 0) "
            ' With an empty list, the NOT IN clause is left out entirely.
            If _migrados.Count > 0 Then
                _sql &= "and (PK_PessoalAvalDesempenho not IN " & BuildIN(_migrados, "-1") & ") "
            End If

            SQL.X(BdItem.DadosEscola, _sql,
                  SQL.Parameter("LogVersao", _LogVersao))

            ' Renamed only after the INSERT above, which reads from this column under its old
            ' name.
            AlteraNomeCampoNaTabela("PessoalAvaliacaoDesempenho", "AulasObservadas", "AulasObservadas_Unused")


        End If

    End Sub

    ''' <summary>
    ''' Finds people with more than one evaluation on the same calendar day. In each such group it
    ''' keeps the row with the lowest EscalaoAtual, stores the group's highest escalão in that row's
    ''' MobilizaEscalao, deactivates the other rows and inserts at most one
    ''' PessoalAvaliacaoDesempAulasObs row. Returns the keys of all rows in those groups, kept ones
    ''' included, or an empty list when there are no duplicates.
    ''' </summary>
    Private Function MigraLinhasMesmaData() As List(Of Integer)
        Dim _sql As String
        Dim _lDados As DataTable

        'Verifica se há mais de uma linha para a mesma pessoa no mesmo dia
        _sql = "SELECT FK_Pessoal, "
        ' DataNumerico is the year followed by the month and day padded to two digits, so month 3
        ' and day 7 end in 0307, and evaluations on one calendar day share the key whatever their
        ' time. The expression is repeated in GROUP BY and HAVING because SQL Server cannot refer
        ' to the alias there.
        _sql &= "(cast(year(DataAvaliacao) AS varchar(10)) + '' + "
        _sql &= "case when (month(DataAvaliacao)) < 10  then '0' + cast(month(DataAvaliacao) AS VARCHAR(10)) else CAST(Month(DataAvaliacao) AS varchar(10)) END + '' + "
        _sql &= "case when (day(DataAvaliacao)) < 10  then '0' + cast(day(DataAvaliacao) AS VARCHAR(10)) else CAST(day(DataAvaliacao) AS varchar(10)) END) AS DataNumerico "
        _sql &= "FROM PessoalAvaliacaoDesempenho "
        _sql &= "group by FK_Pessoal, "
        _sql &= "(cast(year(DataAvaliacao) AS varchar(10)) + '' + "
        _sql &= "case when (month(DataAvaliacao)) < 10  then '0' + cast(month(DataAvaliacao) AS VARCHAR(10)) else CAST(Month(DataAvaliacao) AS varchar(10)) END + '' + "
        _sql &= "case when (day(DataAvaliacao)) < 10  then '0' + cast(day(DataAvaliacao) AS VARCHAR(10)) else CAST(day(DataAvaliacao) AS varchar(10)) END) "
        ' COUNT skips nulls, so evaluations with no DataAvaliacao never form a group.
        _sql &= "having COUNT((cast(year(DataAvaliacao) AS varchar(10)) + '' + "
        _sql &= "case when (month(DataAvaliacao)) < 10  then '0' + cast(month(DataAvaliacao) AS VARCHAR(10)) else CAST(Month(DataAvaliacao) AS varchar(10)) END + '' + "
        _sql &= "case when (day(DataAvaliacao)) < 10  then '0' + cast(day(DataAvaliacao) AS VARCHAR(10)) else CAST(day(DataAvaliacao) AS varchar(10)) END)) > 1 "
        _lDados = SQL.Q(BdItem.DadosEscola, _sql, SQL.EmptyParam)

        MigraLinhasMesmaData = New List(Of Integer)

        If _lDados.Rows.Count = 0 Then Exit Function

        ' The next query loads every evaluation of these people on any date; the per-day filtering
        ' happens in memory below.
        Dim _ids As List(Of Integer) = _lDados.ColumnAsList("FK_Pessoal")

        _sql = "SELECT PK_PessoalAvalDesempenho, FK_Pessoal, (cast(year(DataAvaliacao) AS varchar(10)) + '' + "
        _sql &= "case when (month(DataAvaliacao)) < 10  then '0' + cast(month(DataAvaliacao) AS VARCHAR(10)) else CAST(Month(DataAvaliacao) AS varchar(10)) END + '' + "
        _sql &= "case when (day(DataAvaliacao)) < 10  then '0' + cast(day(DataAvaliacao) AS VARCHAR(10)) else CAST(day(DataAvaliacao) AS varchar(10)) END) AS DataNumerico, AulasObservadas, DataAvaliacao, EscalaoAtual "
        _sql &= "FROM PessoalAvaliacaoDesempenho "
        _sql &= "WHERE (FK_Pessoal IN " & BuildIN(_ids, "-1") & ") "

        Dim _dadosPessoal As DataTable = SQL.Q(BdItem.DadosEscola, _sql, SQL.EmptyParam)

        For Each row As DataRow In _lDados.Rows
            Dim _FKPessoal As Integer = row.Try("FK_Pessoal", 0)
            Dim _DataNumerico As Integer = row.Try("DataNumerico", 0)
            Dim _listToRemove As New List(Of Integer)
            Dim _pkToContinue As Integer = 0

            Dim _Esc1 As Integer = 0
            Dim _Esc2 As Integer = 9999999
            Dim _FKObs As Integer = 0
            Dim _EscObs As Integer = 0
            Dim _DataObs As Date = Date.MinValue

            Dim _EscObs1 As Integer = 0
            Dim _EscObs2 As Integer = 0

            ' Rows of one person and day, lowest escalão first.
            For Each _row In _dadosPessoal.Select("FK_Pessoal = " & _FKPessoal & " AND DataNumerico = " & _DataNumerico, "EscalaoAtual ASC")
                Dim _PKAval As Integer = _row.Try("PK_PessoalAvalDesempenho", 0)
                Dim _EscAtual As Integer = _row.Try("EscalaoAtual", 0)
                Dim _Aulas As Boolean = _row.Try(Of Boolean)("AulasObservadas", False)

                ' _Esc2 starts at 9999999, so only the first row, which has the lowest escalão,
                ' passes this test, because later rows are equal or higher in ascending order.
                ' That first row is the one kept. Example: escalões 3 and 4 keep the row at 3,
                ' leave _Esc1 = 3 and, after the loop, _Esc2 = 4.
                If _EscAtual < _Esc2 Then
                    _pkToContinue = _PKAval
                    _Esc1 = _EscAtual
                End If
                ' After the loop, _Esc2 holds the group's highest escalão, which becomes the kept
                ' row's MobilizaEscalao.
                _Esc2 = _EscAtual

                ' Whichever row carries the flag, the observation is attached to the kept row and
                ' uses the lowest escalão. The date comes from the flagged row, so with several
                ' flagged rows the last one's date wins.
                If _Aulas Then
                    _EscObs1 += 1 'Usado para contar o número de registos com aulas observadas
                    _FKObs = _pkToContinue 'Atualiza a FK
                    _DataObs = _row.Try(Of Date)("DataAvaliacao", New Date(1900, 1, 1)).Date
                    _EscObs = _Esc1

                    ' With two flagged rows at escalões 3 and 4, the observation is recorded as
                    ' escalão 3 with 4 as the mobility value. With one flagged row, _EscObs2 stays
                    ' 0.
                    If _EscObs1 > 1 Then 'Se não for a 1º aula observada, devo verificar o escalão seguinte
                        _EscObs2 = _Esc2
                    End If
                End If

                _listToRemove.Add(_PKAval)
            Next

            ' All keys, the kept one included, go back to ChildRun so its bulk INSERT skips the
            ' whole group.
            MigraLinhasMesmaData.AddRange(_listToRemove)

            'Retira da lista de linhas a desativar a linha que se mantém
            _listToRemove.RemoveAll(Function(x) x = _pkToContinue)

            'Atualiza o campo MobilizaEscalao da linha que se mantém
            _sql = "UPDATE PessoalAvaliacaoDesempenho SET MobilizaEscalao = @MobilizaEscalao, ModifiedON = GETDATE(), ModifiedBy = @LogVersao WHERE (PK_PessoalAvalDesempenho = @PK)"
            SQL.X(BdItem.DadosEscola, _sql,
                  SQL.Parameter("MobilizaEscalao", _Esc2),
                  SQL.Parameter("LogVersao", _LogVersao),
                  SQL.Parameter("PK", _pkToContinue))

            'Desativa as linhas que foram filtradas
            For Each _pk In _listToRemove
                ' Negating FK_Pessoal detaches the row from the person without deleting it; a
                ' person key of 25 becomes -25.
                _sql = "UPDATE PessoalAvaliacaoDesempenho SET FK_Pessoal = -1 * FK_Pessoal, ModifiedON = GETDATE(), ModifiedBy = @LogVersao WHERE (PK_PessoalAvalDesempenho = @PK)"
                SQL.X(BdItem.DadosEscola, _sql,
                      SQL.Parameter("LogVersao", _LogVersao),
                      SQL.Parameter("PK", _pk))
            Next

            'Atualiza a PessoalAvaliacaoDesempAulasObs
            If _FKObs <> 0 Then
                _sql = "INSERT INTO PessoalAvaliacaoDesempAulasObs (Fk_PessoalAvaliacaoDesempenho, DataObservacao, EscalaoObservacao, DispensadoObservacao, MobilizaEscalaoObservacao, OutrasObservacoes, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy)  "
                _sql &= "VALUES (@FK, @Data, @Esc1, 0, @Esc2, '', GETDATE(), @LogVersao, GETDATE(), @LogVersao)"
                SQL.X(BdItem.DadosEscola, _sql,
                      SQL.Parameter("FK", _FKObs),
                      SQL.Parameter("@Data", _DataObs.Date),
                      SQL.Parameter("Esc1", _EscObs),
                      SQL.Parameter("Esc2", If(_EscObs2 = 9999999, 0, _EscObs2)),
                      SQL.Parameter("LogVersao", _LogVersao))
            End If
        Next
    End Function

End Class
End Namespace
