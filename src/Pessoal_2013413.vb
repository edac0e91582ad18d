' Adds the ProcessoDocente column to the Vencimentos table, behind the same Versao check that
' stops a second run.
Namespace LorroTix
Class Pessoal_2013413
    Inherits PessoalHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualização 2013.413"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 11, 5, 11, 15, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.413"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' verifica se já está aplicada
        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim DT As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.Parameter("Version", Version()))
        If DT.Rows.Count > 0 Then Exit Sub

        ' CriaCampo gets column ProcessoDocente, table Vencimentos, type BIT NULL and Nothing as
        ' the default, unlike the FLOAT columns added elsewhere with "0".
        CriaCampo("ProcessoDocente", "Vencimentos", "BIT NULL", Nothing)

    End Sub
End Class
End Namespace
