' Registers update 2013.006 for the EFA database with no schema or data change; only Version, Bd,
' CreatedOn and the forwarding to MotherRun have any effect.
Imports InovarMais.Core
Namespace LorroTix
Friend Class EFA_201306
    Inherits EFAHelper
    Implements IUpdateBD

    ''' <summary>
    ''' The empty body means this step sends no SQL at all.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
    End Sub
    Public Overrides Function Version() As String
        Return "2013.006"
    End Function
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.EFA
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 12, 3, 16, 3, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
End Class
End Namespace
