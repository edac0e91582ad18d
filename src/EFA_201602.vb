' Finds the lowest Pk_Ausencia for each Fk_Aluno and Fk_Sumario pair in S_Ausencia and collects
' those keys into a distinct list. If the list is empty, ChildRun returns at once; otherwise the
' body also ends without issuing any further statement.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Namespace LorroTix
Friend Class EFA_201602
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.EFA
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2016, 5, 20, 15, 35, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Grouping on both columns gives one row per pair; for example, absences 7 and 9 recorded
        ' for the same pair produce pk_min 7.
        Dim dt As DataTable = SQL.Q([Shared].BdItem.EFA,
            "select Fk_Aluno, Fk_Sumario, min(Pk_Ausencia) pk_min from S_Ausencia group by Fk_Aluno, Fk_Sumario", SQL.EmptyParam)

        Dim pk_min As List(Of Integer) = Data.DataTables.Distinct(Of Integer)(dt, "pk_min")

        ' When S_Ausencia has no rows, the list is empty and the method returns here.
        If pk_min.Count = 0 Then Return

    End Sub
    Public Overrides Function Version() As String
        Return "2016.002"
    End Function
End Class
End Namespace
