Imports InovarMais.Core.Shared

Namespace LorroTix
Class Ident_2023021
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            ' Fifteen minutes after 2023.020.
            Return New DateTime(2023, 10, 23, 16, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        ' The version string is still returned even though ChildRun does nothing.
        Return "2023.021"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Run still calls MotherRun, so whatever the inherited MotherRun does happens for this
        ' version too; only ChildRun is empty.
        Me.MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' ChildRun is empty, so this version makes no schema change of its own.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
    End Sub
End Class
End Namespace
