Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Imports i9.Services
Imports InovarMais.Core.Extensions

Namespace LorroTix
''' <summary>
''' Sets TS_BeneficiaDL74 from the existing TS_NumDiasArt74 counts.
''' </summary>
Class Pessoal_2013391
    Inherits PessoalHelper
    Implements IUpdateBD
    ''' <summary>
    ''' Label for this update's log entries.
    ''' </summary>
    Private _LogVersao As String = "Atualização 2013.391"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 3, 21, 18, 40, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        ' ChildRun passes this string as @Version, so it must match the Ver value that marks the
        ' update as applied in Versao.
        Return "2013.391"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Run hands off to the inherited MotherRun; this class's own update work is in the
        ' ChildRun override.
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim Rst As DataTable
        Dim Qry As String

        Qry = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        ' GROUP BY folds duplicate Versao rows together, and only whether any row comes back
        ' matters.
        Rst = SQL.Q(Bd, Qry, SQL.Parameter("Version", Version))

        ' If this version is already recorded, nothing is changed, so repeated runs don't reapply
        ' the update.
        If Rst.Rows.Count > 0 Then Exit Sub

        ' Actualizar campo do Ts BeneficiaDL74
        Qry = "UPDATE Pessoal SET TS_BeneficiaDL74 = 1 " &
                " WHERE (ISNULL(TS_NumDiasArt74, 0) > 0) "
        ' ISNULL treats a missing day count as 0, so only rows with a positive TS_NumDiasArt74 get
        ' the flag set to 1; other rows keep their current value.
        SQL.Q(Bd, Qry, EmptyParam)

    End Sub

End Class
End Namespace
