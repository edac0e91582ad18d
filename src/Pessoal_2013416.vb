' Creates one bank record with code "3560" and a bank name through CriaNovoRegistoBP_Bancos,
' unless Versao shows this update already ran.
Namespace LorroTix
Class Pessoal_2013416
    Inherits PessoalHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualização 2013.416"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 11, 7, 12, 15, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.416"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' verifica se já está aplicada
        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim DT As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.Parameter("Version", Version()))
        ' Returning here is what stops a second request for the bank record; ChildRun itself does
        ' no check on the bank code.
        If DT.Rows.Count > 0 Then Exit Sub

        'Actualizar Bancos com Revolut
        LorroTix.DALPESSOAL.ActualizacoesFuncoes.CriaNovoRegistoBP_Bancos("3560", "BANCO REVOLUT PT")

    End Sub
End Class
End Namespace
