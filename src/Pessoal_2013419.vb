' Adds eight FLOAT NULL hours columns, each with "0" as the default, to
' PessoalHorasExtraordinarias, behind the Versao check.
Namespace LorroTix
Class Pessoal_2013419
    Inherits PessoalHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualização 2013.419"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 12, 6, 16, 14, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.419"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' verifica se já está aplicada
        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim DT As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.Parameter("Version", Version()))
        ' If this version is already recorded, none of the eight columns is requested again.
        If DT.Rows.Count > 0 Then Exit Sub

        ' The names match the Horas columns Pessoal_2013418 adds to
        ' VencimentosHorasExtraordinarias, but no Valor columns are added to this table.
        CriaCampo("Horas1D_L", "PessoalHorasExtraordinarias", "FLOAT NULL", "0")
        CriaCampo("Horas2D_L", "PessoalHorasExtraordinarias", "FLOAT NULL", "0")
        CriaCampo("Horas1N_L", "PessoalHorasExtraordinarias", "FLOAT NULL", "0")
        CriaCampo("Horas2N_L", "PessoalHorasExtraordinarias", "FLOAT NULL", "0")
        CriaCampo("Horas1D_LR", "PessoalHorasExtraordinarias", "FLOAT NULL", "0")
        CriaCampo("Horas2D_LR", "PessoalHorasExtraordinarias", "FLOAT NULL", "0")
        CriaCampo("Horas1N_LR", "PessoalHorasExtraordinarias", "FLOAT NULL", "0")
        CriaCampo("Horas2N_LR", "PessoalHorasExtraordinarias", "FLOAT NULL", "0")

    End Sub

End Class
End Namespace
