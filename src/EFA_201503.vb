' Adds a nullable ExportarMISI flag to M_Matricula and then sets it to 1 on every row where it is
' null, so existing rows start out flagged.
Imports InovarMais.Core
Namespace LorroTix
Friend Class EFA_201503
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.EFA
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2015, 7, 24, 15, 35, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("ExportarMISI", "M_Matricula", "BIT NULL", Nothing)
        ' This has to run after CriaCampo because the UPDATE names the new column; the IS NULL
        ' filter means a rerun leaves rows already set to 0 unchanged.
        SQL.X([Shared].BdItem.EFA, "UPDATE M_Matricula SET ExportarMISI = 1 WHERE ExportarMISI IS NULL", SQL.EmptyParam)
    End Sub
    Public Overrides Function Version() As String
        Return "2015.003"
    End Function
End Class
End Namespace
