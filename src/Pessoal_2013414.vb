Namespace LorroTix
''' <summary>
''' Registers three new allowance and supplement types. Only the code and the description differ
''' between the calls.
''' </summary>
Class Pessoal_2013414
    Inherits PessoalHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Passed as the last argument to each registration call, so every new record is tagged with
    ''' this text, which differs from the plain string Version() returns.
    ''' </summary>
    Dim _LogVersao As String = "Atualização 2013.414"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' Fixed creation timestamp reported through IUpdateBD; it doesn't change between runs.
            Return New Date(2025, 11, 5, 20, 40, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        ' ChildRun looks up this exact string in the Versao table to decide whether the update has
        ' already been applied.
        Return "2013.414"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' verifica se já está aplicada
        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        ' GROUP BY PK_Versao yields one row per distinct matching key, so the row count only tells
        ' whether any match exists.
        Dim DT As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.Parameter("Version", Version()))
        ' Any matching row means this version is already recorded, so a rerun registers nothing.
        If DT.Rows.Count > 0 Then Exit Sub

        '========NOVAS GRATIFICAÇÕES E SUPLEMENTOS========
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.CriaNovoRegistoTiposGratificacoesSuplementos("D72C", "Distâncias entre 70 km e 200 km (carenciado)", _LogVersao)
        ' The ranges continue from the previous call without overlap: 70–200 km, then 201–300 km.
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.CriaNovoRegistoTiposGratificacoesSuplementos("D23C", "Distâncias entre 201 km e 300 km (carenciado)", _LogVersao)
        ' The last call covers distances over 300 km, completing the set of three.
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.CriaNovoRegistoTiposGratificacoesSuplementos("DS3C", "Distâncias superiores e 300 km (carenciado)", _LogVersao)

    End Sub

End Class
End Namespace
