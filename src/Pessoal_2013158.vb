' Corrects one salary-scale amount in the Pessoal database as a one-off update step. Run hands off
' to the inherited MotherRun. ChildRun first looks in the Versao table for a row whose Ver equals
' Version() and skips all work when one exists. Otherwise it selects every Escaloes row with index
' 199, step '5', no additional and amount 683.18 whose GrupoEscalao has Pessoal = 'ND'. For each
' such row it writes a D_LOG entry and then sets the amount to 683.13.
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Pessoal_2013158 : Inherits PessoalHelper : Implements IUpdateBD
    ''' <summary>
    ''' Written into CreatedBy and ModifiedBy of the D_LOG row, which ties each logged change to
    ''' this update step.
    ''' </summary>
    Private _LogVersao As String = "Atualização 2013.158"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 3, 27, 18, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.158"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim ds As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

        ' Any row at all means this version is already recorded, so the step exits without
        ' touching data. An empty result lets it go on.
        If ds.Rows.Count > 0 Then Return

        'pontuação no indice 
        'se o escalão 5 1º nível docente tiver o valor 683.18, passa a 683.13 
        sql = "SELECT Escaloes.PK_Escaloes, Escaloes.Vencimento "
        sql &= "FROM Escaloes INNER JOIN "
        sql &= "GrupoEscalao ON Escaloes.IDGrupoEscalao = GrupoEscalao.PK_GrupoEscalao "
        ' Matching the exact old amount means a second pass finds nothing, because rows that were
        ' already updated now hold 683.13.
        sql &= "WHERE (Escaloes.Indice = 199) AND (Escaloes.Escalao = '5') AND (Escaloes.Adicional = 0) AND (Escaloes.Vencimento = 683.18) AND (GrupoEscalao.Pessoal = 'ND') "

        ds = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

        For Each row As DataRow In ds.Rows
            Dim PK_Escaloes As Integer = row.Try("PK_Escaloes", 0)
            Dim Valor As Double = row.Try(Of Double)("Vencimento", 0)

            sql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            ' The log row is written before the UPDATE so the amount read into Valor is kept. For
            ' example, a row holding 683.18 is logged as 'De: 683.18 Para:683.13' against its
            ' PK_Escaloes.
            sql &= "VALUES (2019, 'CORRECAO VALOR INDICE 199', 'Alterou PKEscalao:" & PK_Escaloes & " De: " & Valor & " Para:683.13', NULL, GETDATE(), '" & Me._LogVersao & "', GETDATE(), '" & Me._LogVersao & "')"
            X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

            sql = "UPDATE Escaloes SET Vencimento = 683.13 WHERE (PK_Escaloes = " & PK_Escaloes & ")"
            X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])
        Next

    End Sub

End Class
End Namespace
