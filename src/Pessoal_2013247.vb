' Applies a one-off salary-table update to the Pessoal database for version 2013.247. The update
' is skipped when the Versao table already records that version, or when the first NC read from
' Escola equals one specific value. Run hands off to the inherited MotherRun, and ChildRun does
' the work in a fixed order: three 2022 reference values are rectified through
' ActualizacoesFuncoes, then staff at three indices are moved to new amounts, then Escaloes steps
' at eleven indices in two categories get fixed Vencimento values. Each row changed by the two
' private methods gets a D_LOG entry before it is changed.
Imports System.Data.SqlClient
Imports InovarMais.Avaliacoes.DAL
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix


    Friend Class Pessoal_2013247
        Inherits PessoalHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Tag written as CreatedBy and ModifiedBy in each D_LOG row this class inserts, and passed
        ''' to the rectify calls, so the changes can be traced to this update.
        ''' </summary>
        Private _LogVersao As String = "Atualização 2013.247"

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2022, 1, 3, 16, 10, 0)
            End Get
        End Property

        ''' <summary>
        ''' ChildRun uses this to look up the update's row in Versao, so it must match Versao.Ver
        ''' exactly or the already-applied check never triggers.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2013.247"
        End Function

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            ' Delegates to the inherited PessoalHelper.MotherRun; the update work itself is in
            ' ChildRun.
            Me.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' Guard against reapplying: any Versao row whose Ver equals this version ends the
            ' method before anything is written.
            Dim query = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL:=query, p:=SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub


            query = "SELECT NC FROM Escola GROUP BY NC"
            dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL:=query, p:=SQL.EmptyParam)
            ' Only the first NC row is compared, and the whole update is skipped when it matches.
            ' When Escola has no rows, the check is passed over and the update goes ahead.
            If dt.Rows.Count > 0 Then If dt.Rows(0).Try("NC", "0") = "600063500" Then Return

            ' Three 2022 reference values are rectified by name, each tagged with _LogVersao,
            ' before any per-row update below.
            Call LorroTix.DALPESSOAL.ActualizacoesFuncoes.RectificaValoresTabelaDadosGeraisVencimentos(2022, "Indice100Docentes", 912.91, _LogVersao)
            Call LorroTix.DALPESSOAL.ActualizacoesFuncoes.RectificaValoresTabelaDadosGeraisVencimentos(2022, "Indice100NDocentes", 344.62, _LogVersao)
            Call LorroTix.DALPESSOAL.ActualizacoesFuncoes.RectificaValoresTabelaDadosGeraisVencimentos(2022, "Indice100HorasExtras", 886.13, _LogVersao)

            ' Each call moves active staff at the given index from the exact old amount to the new
            ' one. For example, index 126 rows holding 1149.23 become 1159.57, while rows at any
            ' other amount are left alone.
            Call UpdateIndiceEVencimento(126, 1149.23, 1159.57)
            Call UpdateIndiceEVencimento(151, 1377.25, 1389.65)
            Call UpdateIndiceEVencimento(167, 1523.19, 1536.9)

            ' Category -1 block: each Escaloes step at the index whose Vencimento differs from the
            ' target is set to it. The same eleven index/amount pairs are repeated below for
            ' category -2.
            Call UpdateValoresTabelaEscaloes_D(167, -1, 1536.9)
            Call UpdateValoresTabelaEscaloes_D(188, -1, 1730.16)
            Call UpdateValoresTabelaEscaloes_D(205, -1, 1886.61)
            Call UpdateValoresTabelaEscaloes_D(218, -1, 2006.25)
            Call UpdateValoresTabelaEscaloes_D(235, -1, 2162.7)
            Call UpdateValoresTabelaEscaloes_D(245, -1, 2254.72)
            Call UpdateValoresTabelaEscaloes_D(272, -1, 2503.21)
            Call UpdateValoresTabelaEscaloes_D(223, -1, 2052.26)
            Call UpdateValoresTabelaEscaloes_D(299, -1, 2751.69)
            Call UpdateValoresTabelaEscaloes_D(340, -1, 3129.01)
            Call UpdateValoresTabelaEscaloes_D(370, -1, 3405.09)

            Call UpdateValoresTabelaEscaloes_D(167, -2, 1536.9)
            Call UpdateValoresTabelaEscaloes_D(188, -2, 1730.16)
            Call UpdateValoresTabelaEscaloes_D(205, -2, 1886.61)
            Call UpdateValoresTabelaEscaloes_D(218, -2, 2006.25)
            Call UpdateValoresTabelaEscaloes_D(235, -2, 2162.7)
            Call UpdateValoresTabelaEscaloes_D(245, -2, 2254.72)
            Call UpdateValoresTabelaEscaloes_D(272, -2, 2503.21)
            Call UpdateValoresTabelaEscaloes_D(223, -2, 2052.26)
            Call UpdateValoresTabelaEscaloes_D(299, -2, 2751.69)
            Call UpdateValoresTabelaEscaloes_D(340, -2, 3129.01)
            Call UpdateValoresTabelaEscaloes_D(370, -2, 3405.09)
        End Sub

        ''' <summary>
        ''' Finds active Pessoal rows at Indice whose RemuneracaoTransitoria equals ValorAntigo
        ''' exactly, logs each one and then overwrites it with ValorNovo. Once a row is moved it no
        ''' longer matches the old-amount filter, so repeating a call changes nothing.
        ''' </summary>
        Private Sub UpdateIndiceEVencimento(Indice As Int32, ValorAntigo As Double, ValorNovo As Double)

            ' Replace turns the culture-formatted Double into an SQL numeric literal: under a
            ' comma-decimal culture, 1149.23 renders as "1149,23" and becomes "1149.23". Activo <>
            ' 0 also drops rows where Activo is NULL, because a NULL comparison is never true in
            ' SQL.
            Dim query As String = "SELECT PK_Pessoal, RemuneracaoTransitoria FROM Pessoal WHERE (Indice = " & Indice & ") AND (RemuneracaoTransitoria = " & Replace(ValorAntigo, ",", ".") & ") AND (Activo <> 0) "
            Dim dt As DataTable = SQL.Q(bd:=SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL:=query, p:=SQL.EmptyParam)
            For Each item As DataRow In dt.Rows

                Dim pk As Integer = item.Try("PK_Pessoal", 0)
                Dim remun As Double = item.Try("RemuneracaoTransitoria", 0.0)
                ' remun is concatenated without the comma replacement, so the log text shows the
                ' amount in the current culture's format.
                Dim logregisto As String = "PK:" & pk & ", Remun:" & remun & " "

                'LOG
                query = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                ' The D_LOG insert comes before the UPDATE, so the logged amount is the value
                ' being replaced.
                query += "VALUES (2022, 'ATUALIZACAO UPADTEINDICEEVENCIMENTO PESSOAL', '" & logregisto & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
                SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, query, SQL.EmptyParam)

                query = "UPDATE Pessoal SET RemuneracaoTransitoria = " & Replace(ValorNovo, ",", ".") & " WHERE (PK_Pessoal = " & pk & ")"
                SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, query, SQL.EmptyParam)

            Next

        End Sub

        ''' <summary>
        ''' Sets Escaloes.Vencimento to NovoValor for each step at Indice whose group belongs to
        ''' IDCategoria, logging the old and new values first. Steps already at NovoValor are
        ''' filtered out in the query, so a second run logs and updates nothing.
        ''' </summary>
        Private Sub UpdateValoresTabelaEscaloes_D(Indice As Int32, IDCategoria As Integer, NovoValor As Double)

            Dim query As String = "SELECT Escaloes.PK_Escaloes, Escaloes.Escalao, Escaloes.Indice, Escaloes.Anos, Escaloes.Vencimento "
            query += "FROM Escaloes INNER JOIN "
            query += "GrupoEscalao ON Escaloes.IDGrupoEscalao = GrupoEscalao.PK_GrupoEscalao "
            query &= "WHERE (GrupoEscalao.IDCategoria = " & IDCategoria & ") AND (Escaloes.Indice = " & Indice & ") AND (Escaloes.Vencimento <> " & Replace(NovoValor, ",", ".") & ") "
            Dim dt = SQL.Q(bd:=[Shared].BdItem.Pessoal, strSQL:=query, p:=SQL.EmptyParam)

            ' No rows means every matching step already holds NovoValor, or no step exists for
            ' this category and index.
            If dt.Rows.Count = 0 Then Exit Sub

            For Each item As DataRow In dt.Rows

                Dim pk As Integer = item.Try("PK_Escaloes", 0)
                Dim val As Double = item.Try("Vencimento", 0.0)

                ' Both amounts go through Replace, so the log reads like "De:<old>; Para:1536.9"
                ' whatever the culture.
                Dim logregisto As String = "Atualizou PK:" & pk & "; IDCategoria:" & IDCategoria & "; Indice:" & Indice & "; De:" & Replace(val, ",", ".") & "; Para:" & Replace(NovoValor, ",", ".") & ""

                'LOG
                query = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                query &= "VALUES (2022, 'ATUALIZACAO TABELA ESCALOES D 2022', '" & logregisto & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
                SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, query, SQL.EmptyParam)

                ' The update is keyed on PK_Escaloes alone, so only the step selected above
                ' changes.
                query = "UPDATE Escaloes SET Vencimento = " & Replace(NovoValor, ",", ".") & " WHERE (PK_Escaloes = " & pk & ") "
                SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, query, SQL.EmptyParam)
            Next

        End Sub

    End Class


End Namespace
