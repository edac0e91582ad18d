' Adds sixteen FLOAT NULL columns to VencimentosHorasExtraordinarias, each with "0" passed as the
' default, unless Versao already lists this version. They come in Horas and Valor pairs for the
' variants 1D, 2D, 1N and 2N, each variant once with suffix _L and once with _LR.
Namespace LorroTix
Class Pessoal_2013418
    Inherits PessoalHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualização 2013.418"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 12, 5, 17, 5, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.418"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' verifica se já está aplicada
        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim DT As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.Parameter("Version", Version()))
        If DT.Rows.Count > 0 Then Exit Sub

        ' Arguments follow the order used elsewhere: column name, table, SQL type, default text;
        ' only the name changes between these calls.
        CriaCampo("Horas1D_L", "VencimentosHorasExtraordinarias", "FLOAT NULL", "0")
        CriaCampo("Valor1D_L", "VencimentosHorasExtraordinarias", "FLOAT NULL", "0")

        CriaCampo("Horas2D_L", "VencimentosHorasExtraordinarias", "FLOAT NULL", "0")
        CriaCampo("Valor2D_L", "VencimentosHorasExtraordinarias", "FLOAT NULL", "0")

        CriaCampo("Horas1N_L", "VencimentosHorasExtraordinarias", "FLOAT NULL", "0")
        CriaCampo("Valor1N_L", "VencimentosHorasExtraordinarias", "FLOAT NULL", "0")

        CriaCampo("Horas2N_L", "VencimentosHorasExtraordinarias", "FLOAT NULL", "0")
        CriaCampo("Valor2N_L", "VencimentosHorasExtraordinarias", "FLOAT NULL", "0")

        ' The _LR set repeats the four _L variants with the same type and default.
        CriaCampo("Horas1D_LR", "VencimentosHorasExtraordinarias", "FLOAT NULL", "0")
        CriaCampo("Valor1D_LR", "VencimentosHorasExtraordinarias", "FLOAT NULL", "0")

        CriaCampo("Horas2D_LR", "VencimentosHorasExtraordinarias", "FLOAT NULL", "0")
        CriaCampo("Valor2D_LR", "VencimentosHorasExtraordinarias", "FLOAT NULL", "0")

        CriaCampo("Horas1N_LR", "VencimentosHorasExtraordinarias", "FLOAT NULL", "0")
        CriaCampo("Valor1N_LR", "VencimentosHorasExtraordinarias", "FLOAT NULL", "0")

        CriaCampo("Horas2N_LR", "VencimentosHorasExtraordinarias", "FLOAT NULL", "0")
        ' Last of the sixteen; PessoalHorasExtraordinarias gets only the eight Horas names of this
        ' set, in Pessoal_2013419.
        CriaCampo("Valor2N_LR", "VencimentosHorasExtraordinarias", "FLOAT NULL", "0")


    End Sub

End Class
End Namespace
