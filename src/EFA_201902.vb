Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class EFA_201902
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 12, 17, 15, 35, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Try
            Dim dt As System.Data.DataTable = SQL.Q(BdItem.InovarMais, "SELECT * FROM INFORMATION_SCHEMA.TABLE_CONSTRAINTS WHERE CONSTRAINT_NAME='FK_S_Ausencia_S_Sumario';", SQL.EmptyParam)
            ' One or more matching rows means the constraint is already there; returning here
            ' skips the ALTER, which would otherwise fail on the duplicate constraint name.
            If (dt.Rows.Count > 0) Then
                Return
            End If
            SQL.X(BdItem.InovarMais, "ALTER TABLE s_ausencia ADD CONSTRAINT FK_S_Ausencia_S_Sumario FOREIGN KEY (FK_sumario) REFERENCES s_sumario(PK_Sumario);", SQL.EmptyParam)
        Catch ex As Exception
            Dim email As New Utils.EmailService
            email.Send("Atualização EFA-2019-02", ex.ToString, New Utils.EmailService.EMAILS() {Utils.EmailService.EMAILS.MisaRix})
        End Try
    End Sub

    Public Overrides Function Version() As String
        Return "2019.002"
    End Function

End Class
End Namespace
