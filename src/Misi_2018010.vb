' Adds one Ensino Recorrente row to the nivelensino table in the master database as update
' 2018.010. Run defers to the base MotherRun, and ChildRun holds the single insert.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Misi_2018010
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Master
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2018.010"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 9, 14, 15, 0, 0)
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Mybase.MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' With no column list, the four values bind by the table's column order.
        SQL.X(BdItem.Master, "insert into nivelensino values ('Ensino Recorrente', 'Rec', 430, 3900)", SQL.EmptyParam)
    End Sub
End Class
End Namespace
