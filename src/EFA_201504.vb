' Adds a VARCHAR(100) NumAta column to M_EquipaPedagogicaActas through CriaCampo; the other
' members identify update 2015.004 on the EFA database and pass the school key to MotherRun.
Imports InovarMais.Core
Namespace LorroTix
Friend Class EFA_201504
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.EFA
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2015, 12, 2, 12, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' With no NULL clause given, the column's nullability follows the database default.
        CriaCampo("NumAta", "M_EquipaPedagogicaActas", "VARCHAR(100)", Nothing)
    End Sub
    Public Overrides Function Version() As String
        Return "2015.004"
    End Function
End Class
End Namespace
