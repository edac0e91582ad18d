' Update step for the regular database that fills in a missing year on teacher-test rows by
' copying it from the row's class. Run hands the school key to the inherited MotherRun, and the
' data change itself sits in the ChildRun override.
Imports LorroTix
Imports InovarMais.Core

Namespace LorroTix
Class Regular_2012488 'ex: Regular_2012204
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Propriedades"
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BdRegular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.488"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 10, 21, 18, 40, 0)
        End Get
    End Property
#End Region

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola) ' não apagar esta instrução
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Try
            ' Only rows with aplicacaoOrigem = 2 and a null or zero Fk_Ano are touched, so rows
            ' that already have a year are never overwritten. The empty Catch swallows any error,
            ' so ChildRun returns normally and the data stays as it was.
            InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.BdRegular, "update t 
                                set Fk_Ano = m.FK_Ano
                                FROM P_ProfessorTeste t
                                inner join M_Turma m on fk_turma = pk_turma
                                where aplicacaoOrigem = 2 AND isnull(t.fk_ano,0)= 0", InovarMais.Core.SQL.EmptyParam)
        Catch
        End Try
    End Sub


End Class
End Namespace
