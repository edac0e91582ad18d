' Adds two BIT NULL flags to the Pessoal table, each passed "0" as its default argument, for
' receiving the holiday and Christmas subsidies in multi-currency payroll. Run defers to the
' inherited MotherRun. ChildRun does nothing when Versao already records Version().
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix
Friend Class Pessoal_2013162 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.162"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 6, 21, 9, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.162"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim ds As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

        ' An existing Versao row for this version ends the step here, before either column call.
        If ds.Rows.Count > 0 Then Return

        ' Em multimoeda já se pode receber o subsidio de ferias !!! 
        Me.CriaCampo("RecebeSubFeriasMultimoeda", "Pessoal", "BIT NULL", "0")
        Me.CriaCampo("RecebeSubNatalMultimoeda", "Pessoal", "BIT NULL", "0")

    End Sub


End Class
End Namespace
