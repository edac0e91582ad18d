' Adds two FLOAT fields to C_ContaGerencia and fills them for each account, walking the accounts
' in DataInicio order. The first account takes both values from the D_AnoEconomico opening
' balances of its start year. Each later account takes its cash value from the same place, but
' builds its deposit value from the sector lines of the account handled just before it. Because of
' this, the ORDER BY decides which account counts as previous. Registos keeps the processed keys
' so that predecessor can be found.
Imports InovarMais.Core.Extensions.Data
Namespace LorroTix
Friend Class Gallerex_2009146
    Inherits GallerexHelper
    Implements IUpdateBD
    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("GerenciaAnteriorCofre", "C_ContaGerencia", "FLOAT", 0)
        CriaCampo("GerenciaAnteriorDeposito", "C_ContaGerencia", "FLOAT", 0)
        CalculaValores()
    End Sub
    Private Sub CalculaValores()
        '1ºFrente=Saldo do ano economico a seguir ao Inicio da conta).
        '2ºFrente=Saldo das contas anteriores .


        'Cofre=Numerario Inicial do ano economico em que ocorre a data inicio da conta gerencia
        'Deposito=Numerario inicial+(duas frentes(soma adicoes-soma das subtracoes))
        Dim sql = ""
        Dim dt As DataTable = New DataTable
        sql = "SELECT PK_ContaGerencia, DataInicio "
        sql += "FROM C_ContaGerencia "
        sql += "ORDER BY DataInicio"
        dt = InovarMais.Core.SQL.Q(Bd, sql, InovarMais.Core.SQL.EmptyParam)

        Dim Registos As List(Of Integer) = New List(Of Integer)
        For Each dr As DataRow In dt.Rows
            Dim PkConta As Integer = dr.Try("PK_ContaGerencia", 0)
            ' A start date that cannot be read falls back to year 1900. When no year row matches,
            ' both values stay at 0.
            Dim DataInicio As Date = dr.Try(Of Date)("DataInicio", New Date(1900, 1, 1))
            Dim NovaGerenciaCofre As Double = 0
            Dim NovaGerenciaDeposito As Double = 0
            ' Registos is empty only while the first account in date order is being handled.
            If Registos.Count = 0 Then
                '1#
                sql = "SELECT SaldoInicialDeposito, SaldoInicialNumerario FROM D_AnoEconomico " & "WHERE (AnoEconomico = " & DataInicio.Year & ") GROUP BY SaldoInicialDeposito, SaldoInicialNumerario"
                Dim dt2 = InovarMais.Core.SQL.Q(Bd, sql, InovarMais.Core.SQL.EmptyParam)
                ' The GROUP BY merges identical balance rows. If several distinct rows remain,
                ' only the first is used.
                If dt2.Rows.Count <> 0 Then
                    NovaGerenciaCofre = dt2.Rows(0).Try(Of Double)("SaldoInicialNumerario", 0)
                    NovaGerenciaDeposito = dt2.Rows(0).Try(Of Double)("SaldoInicialDeposito", 0)
                End If
            Else
                ' Later accounts start the deposit at 0 rather than at the opening deposit
                ' balance, so it comes only from the sector sums.
                sql = "SELECT SaldoInicialDeposito, SaldoInicialNumerario FROM D_AnoEconomico " & "WHERE (AnoEconomico = " & DataInicio.Year & ") GROUP BY SaldoInicialDeposito, SaldoInicialNumerario"
                Dim dt2 = InovarMais.Core.SQL.Q(Bd, sql, InovarMais.Core.SQL.EmptyParam)
                If dt2.Rows.Count <> 0 Then
                    NovaGerenciaCofre = dt2.Rows(0).Try(Of Double)("SaldoInicialNumerario", 0)
                End If
                '2#
                sql = "SELECT Valor, AbreviaturaSector AS abv, Debito as deb "
                sql += "FROM C_ContaGerenciaSectores "
                ' The last entry of Registos is the account processed just before this one.
                sql += "WHERE (FK_ContaGerencia = " & Registos(Registos.Count - 1) & ") "
                Dim dt3 = InovarMais.Core.SQL.Q(Bd, sql, InovarMais.Core.SQL.EmptyParam)

                ' Only these seven sector abbreviations are summed; lines carrying any other
                ' abbreviation are ignored.
                Dim sect As List(Of String) = (New String() {"A", "B", "P", "R", "S", "T", "L"}).ToList
                For Each secto In sect
                    Dim PreAdicao = dt3.Select("abv = '" & secto & "' and deb <> 0")
                    Dim PreSub = dt3.Select("abv = '" & secto & "' and not deb <> 0")
                    ' A sector with neither debit nor credit lines is skipped. For example,
                    ' debits of 100 and 50 with a credit of 30 add 120.
                    If PreAdicao.Count = 0 AndAlso PreSub.Count = 0 Then
                        Continue For
                    End If
                    NovaGerenciaDeposito += PreAdicao.Sum(Function(x) x.Try(Of Double)("valor", 0)) - PreSub.Sum(Function(x) x.Try(Of Double)("valor", 0))
                Next
            End If
            ' Replace turns a culture decimal comma into a point so SQL parses the number. The
            ' deposit is rounded to two places, so 120.456 is written as 120.46, while the cash
            ' value is written unrounded.
            sql = "UPDATE C_ContaGerencia SET GerenciaAnteriorCofre = " & Replace(NovaGerenciaCofre, ",", ".") & ", GerenciaAnteriorDeposito = " & Replace(Math.Round(NovaGerenciaDeposito, 2), ",", ".") & " " &
                        "WHERE (PK_ContaGerencia = " & PkConta & ") "
            InovarMais.Core.SQL.X(Bd, sql, InovarMais.Core.SQL.EmptyParam)
            ' The key is added after the update, so the next account sees this one as its
            ' predecessor.
            Registos.Add(PkConta)
        Next
    End Sub
    Public Overrides Function Version() As String
        Return "2009.146"
    End Function


    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2014, 8, 1, 12, 35, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
End Class
End Namespace
