' Adds base-value and absence columns to the gratuity and supplement salary tables in the Pessoal
' database. It then seeds each new base column from the existing Valor column. ChildRun keeps a
' fixed order for each table: it creates three columns through CriaCampo, then runs the UPDATE
' that copies Valor into the base column. The whole step is skipped when Versao already holds a
' row for Version().
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix
Friend Class Pessoal_2013161 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.161"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 5, 23, 16, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.161"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim ds As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

        ' Stops early if this version is already listed in Versao, which keeps the copy below from
        ' running twice.
        If ds.Rows.Count > 0 Then Return

        ' VENCIMENTOS - Para permitir as várias referencias
        Me.CriaCampo("ValorBaseGratificacao", "VencimentosGratificacoes", "FLOAT NULL", "0")
        Me.CriaCampo("DiasDeFaltas", "VencimentosGratificacoes", "FLOAT NULL", "0")
        Me.CriaCampo("ValorTotalFaltas", "VencimentosGratificacoes", "FLOAT NULL", "0")

        ' Has no WHERE clause, so every row is copied. For example, a row with Valor 12.5 gets
        ' ValorBaseGratificacao 12.5. It must come after the CriaCampo calls above, which add that
        ' column.
        sql = "UPDATE VencimentosGratificacoes SET ValorBaseGratificacao = Valor"
        X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

        Me.CriaCampo("ValorBaseSuplemento", "VencimentosSuplementos", "FLOAT NULL", "0")
        Me.CriaCampo("DiasDeFaltas", "VencimentosSuplementos", "FLOAT NULL", "0")
        Me.CriaCampo("ValorTotalFaltas", "VencimentosSuplementos", "FLOAT NULL", "0")

        ' Does the same copy for supplements. It must follow the three CriaCampo calls just above,
        ' because it writes ValorBaseSuplemento.
        sql = "UPDATE VencimentosSuplementos SET ValorBaseSuplemento = Valor"
        X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])


    End Sub


End Class
End Namespace
