' Moves active staff at indices 167 to 370 from specific old RemuneracaoTransitoria amounts to new
' ones in the Pessoal database for version 2013.248. ChildRun returns early if Versao already has
' this version, or if the first Escola NC equals one specific value. Otherwise it calls
' UpdateIndiceEVencimento once per old/new pair. That method logs each matched row to D_LOG,
' tagged with _LogVersao, and only then writes the new amount.
Imports System.Data.SqlClient
Imports InovarMais.Avaliacoes.DAL
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix


    Friend Class Pessoal_2013248
        Inherits PessoalHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Written as CreatedBy and ModifiedBy in each D_LOG row inserted here.
        ''' </summary>
        Private _LogVersao As String = "Atualização 2013.248"

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2022, 1, 4, 11, 50, 0)
            End Get
        End Property

        ''' <summary>
        ''' Matched against Versao.Ver to detect that this update already ran.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2013.248"
        End Function

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            Me.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            Dim query = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL:=query, p:=SQL.EmptyParam)
            ' Any Versao row for this version ends the update before any change.
            If dt.Rows.Count > 0 Then Exit Sub

            query = "SELECT NC FROM Escola GROUP BY NC"
            dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL:=query, p:=SQL.EmptyParam)
            ' A match on the first NC skips everything below; an empty Escola table does not.
            If dt.Rows.Count > 0 Then If dt.Rows(0).Try("NC", "0") = "600063500" Then Return

            Call UpdateIndiceEVencimento(167, 1523.19, 1536.9)
            Call UpdateIndiceEVencimento(188, 1714.73, 1730.16)
            Call UpdateIndiceEVencimento(205, 1869.78, 1886.61)
            Call UpdateIndiceEVencimento(218, 1988.35, 2006.25)
            Call UpdateIndiceEVencimento(235, 2143.41, 2162.7)
            Call UpdateIndiceEVencimento(245, 2234.61, 2254.72)
            ' Index 245 is called with two old amounts, 2234.61 and 2171.64, so staff holding
            ' either one end at 2254.72.
            Call UpdateIndiceEVencimento(245, 2171.64, 2254.72)
            Call UpdateIndiceEVencimento(299, 2650.28, 2751.69)
            Call UpdateIndiceEVencimento(340, 3013.69, 3129.01)

            ' Several pairs from the first block are repeated here; on the second call they find
            ' no rows, because the matched rows now hold the new amount. The pairs for 272 and
            ' 370, and the different old amounts for 299 and 340, are new.
            Call UpdateIndiceEVencimento(167, 1523.19, 1536.9)
            Call UpdateIndiceEVencimento(188, 1714.73, 1730.16)
            Call UpdateIndiceEVencimento(205, 1869.78, 1886.61)
            Call UpdateIndiceEVencimento(218, 1988.35, 2006.25)
            Call UpdateIndiceEVencimento(235, 2143.41, 2162.7)
            Call UpdateIndiceEVencimento(245, 2234.61, 2254.72)
            Call UpdateIndiceEVencimento(272, 2480.88, 2503.21)
            Call UpdateIndiceEVencimento(299, 2727.15, 2751.69)
            Call UpdateIndiceEVencimento(340, 3101.1, 3129.01)
            Call UpdateIndiceEVencimento(370, 3374.72, 3405.09)


        End Sub

        ''' <summary>
        ''' Selects active rows at Indice holding exactly ValorAntigo, then for each one writes a
        ''' D_LOG line with its PK and current amount before setting ValorNovo. Replace keeps the
        ''' SQL literal dot-decimal under a comma culture, so 1714.73 is never sent as "1714,73".
        ''' </summary>
        Private Sub UpdateIndiceEVencimento(Indice As Int32, ValorAntigo As Double, ValorNovo As Double)

            Dim query As String = "SELECT PK_Pessoal, RemuneracaoTransitoria FROM Pessoal WHERE (Indice = " & Indice & ") AND (RemuneracaoTransitoria = " & Replace(ValorAntigo, ",", ".") & ") AND (Activo <> 0) "
            Dim dt As DataTable = SQL.Q(bd:=SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL:=query, p:=SQL.EmptyParam)
            For Each item As DataRow In dt.Rows

                Dim pk As Integer = item.Try("PK_Pessoal", 0)
                Dim remun As Double = item.Try("RemuneracaoTransitoria", 0.0)
                Dim logregisto As String = "PK:" & pk & ", Remun:" & remun & " "

                'LOG
                query = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                ' The log is written before the UPDATE, so it records the amount being replaced.
                query += "VALUES (2022, 'ATUALIZACAO UPADTEINDICEEVENCIMENTO PESSOAL', '" & logregisto & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
                SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, query, SQL.EmptyParam)

                query = "UPDATE Pessoal SET RemuneracaoTransitoria = " & Replace(ValorNovo, ",", ".") & " WHERE (PK_Pessoal = " & pk & ")"
                SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, query, SQL.EmptyParam)

            Next

        End Sub

    End Class


End Namespace
