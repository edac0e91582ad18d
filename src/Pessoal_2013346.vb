' Registers one bank entry, code 1350 plus its name, through the shared routine
' CriaNovoRegistoBP_Bancos, provided this update's version is missing from Versao. Run passes the
' school key on to the inherited MotherRun.
Imports InovarMais

Namespace LorroTix
Friend Class Pessoal_2013346
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.346"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(year:=2024, month:=5, day:=9, hour:=22, minute:=35, second:=0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.346"
    End Function

    Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        Dim sql As String
        Dim tbVersao As DataTable

        ' If the version is already recorded, the bank entry is not requested again.
        sql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        tbVersao = Core.SQL.Q(Core.Shared.BdItem.Pessoal, sql, Core.SQL.Parameter("Version", Version))
        If (tbVersao.Rows.Count > 0) Then
            Exit Sub
        End If

        ' The version guard above is the only check this class makes before the call, and this
        ' call is the class's only data change.
        DALPESSOAL.ActualizacoesFuncoes.CriaNovoRegistoBP_Bancos("1350", "CREDIT AGRICOLE - FRANCE")

    End Sub

End Class
End Namespace
