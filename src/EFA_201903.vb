' Clears orphaned absences and then makes sure the foreign key FK_S_Ausencia_S_Sumario exists. The
' orphans are first copied into tmpDeletedAusencias and then deleted, so the ADD CONSTRAINT that
' follows does not fail on rows pointing at missing summaries.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class EFA_201903
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 12, 23, 15, 35, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Try
            ' SELECT INTO creates tmpDeletedAusencias, so it fails if that table already exists,
            ' and then none of the later steps run; rows whose Fk_Sumario is null also meet the
            ' join test and are copied and deleted too.
            SQL.X(BdItem.InovarMais, "select S_Ausencia.* into tmpDeletedAusencias from S_Ausencia left join S_Sumario on Fk_Sumario = Pk_sumario where Pk_sumario is null;", SQL.EmptyParam)
            SQL.X(BdItem.InovarMais, "delete S_Ausencia from S_Ausencia left join S_Sumario on Fk_Sumario = Pk_sumario where Pk_sumario is null;", SQL.EmptyParam)
            Dim dt As System.Data.DataTable = SQL.Q(BdItem.InovarMais, "SELECT * FROM INFORMATION_SCHEMA.TABLE_CONSTRAINTS WHERE CONSTRAINT_NAME='FK_S_Ausencia_S_Sumario';", SQL.EmptyParam)
            If dt.Rows.Count = 0 Then
                SQL.X(BdItem.InovarMais, "ALTER TABLE s_ausencia ADD CONSTRAINT FK_S_Ausencia_S_Sumario FOREIGN KEY (FK_sumario) REFERENCES s_sumario(PK_Sumario);", SQL.EmptyParam)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Overrides Function Version() As String
        Return "2019.003"
    End Function

End Class
End Namespace
