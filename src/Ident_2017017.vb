' Describes one database update step for the IUpdateBD contract: the target database item, when it
' was created and its version string. Running it hands the school key to the inherited MotherRun.
Imports InovarMais.Core.Shared
Imports LorroTix

Namespace LorroTix
Partial Friend Class Ident_2017017
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem._9_AlfaBetaTango
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 11, 29, 14, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2017.017"
    End Function

    ''' <summary>
    ''' Adds no work of its own; whatever the update does happens inside MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
End Class
End Namespace
