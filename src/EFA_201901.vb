' Recreates the foreign key FK_S_Ausencia_S_Sumario from s_ausencia.FK_sumario to
' s_sumario.PK_Sumario. ChildRun looks the constraint up in INFORMATION_SCHEMA, drops it if found,
' then adds it again, so a successful run leaves exactly one such constraint. Any failure is
' mailed out with its full text rather than thrown.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class EFA_201901
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 12, 12, 15, 35, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Try
            Dim dt As System.Data.DataTable = SQL.Q(BdItem.InovarMais, "SELECT * FROM INFORMATION_SCHEMA.TABLE_CONSTRAINTS WHERE CONSTRAINT_NAME='FK_S_Ausencia_S_Sumario';", SQL.EmptyParam)
            If (dt.Rows.Count > 0) Then
                ' If this drop succeeds but the add below fails, for instance because some
                ' FK_sumario value has no matching PK_Sumario, the constraint is left absent.
                SQL.X(BdItem.InovarMais, "ALTER TABLE S_Ausencia DROP CONSTRAINT FK_S_Ausencia_S_Sumario;", SQL.EmptyParam)
            End If
            SQL.X(BdItem.InovarMais, "ALTER TABLE s_ausencia ADD CONSTRAINT FK_S_Ausencia_S_Sumario FOREIGN KEY (FK_sumario) REFERENCES s_sumario(PK_Sumario);", SQL.EmptyParam)
        Catch ex As Exception
            Dim email As New Utils.EmailService
            email.Send("Atualização EFA-2019-01", ex.ToString, New Utils.EmailService.EMAILS() {Utils.EmailService.EMAILS.MisaRix})
        End Try
    End Sub

    Public Overrides Function Version() As String
        Return "2019.001"
    End Function

End Class
End Namespace
