' Cleanup step that leaves one D_SumarioPlanificacao row per FK_Sumario, keeping the row with the
' highest PK_SumarioPlanificacao. The database itself writes one DELETE statement for each
' duplicated sumario, and the code sends those statements back in batches.
Imports InovarMais.Core

Namespace LorroTix
Friend Class Ident_2017012
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 10, 23, 17, 30, 00)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim Q As String
        ' For FK_Sumario 7 with rows 10, 12 and 15, the query column reads 'delete from
        ' D_SumarioPlanificacao where fk_sumario = 7 and PK_SumarioPlanificacao <> 15'. The HAVING
        ' clause leaves out sumarios with a single row.
        Q = "select FK_Sumario, count(PK_SumarioPlanificacao), max(PK_SumarioPlanificacao) manter , " &
            "'delete from D_SumarioPlanificacao where fk_sumario = ' + cast(FK_Sumario as varchar(500)) + ' and PK_SumarioPlanificacao <> '+ " &
            "cast(max(PK_SumarioPlanificacao) as varchar(500))  query " &
            "from D_SumarioPlanificacao  " &
            "group by FK_Sumario " &
            "having count(pk_sumarioplanificacao) > 1"

        Dim Dt As DataTable = SQL.Q(InovarMais.Core.Shared.BdItem.Escola, Q, SQL.EmptyParam)
        If Dt.Rows.Count = 0 Then Exit Sub
        Dim Lista As List(Of String) = InovarMais.Core.Extensions.Data.DataTables.Distinct(Of String)(Dt, "query")
        If Lista.Any Then

            ' Stepping by 100 joins up to 100 statements with semicolons per call, so 250
            ' statements go out as three calls of 100, 100 and 50.
            For i As Integer = 0 To Lista.Count - 1 Step 100
                Dim valorCortado = Lista.Skip(i).Take(100)
                Dim comando As String = String.Join(";", valorCortado)
                SQL.X(InovarMais.Core.Shared.BdItem.Escola, comando, SQL.EmptyParam)
            Next

        End If

    End Sub

    Public Overrides Function Version() As String
        Return "2017.012"
    End Function
End Class
End Namespace
