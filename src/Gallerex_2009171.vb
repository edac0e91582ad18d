' Data update step for the gallerex database that asks the inherited CriaCampo for an INT column
' NumExtraO on M_Encargo with default "0". Version, Bd and CreatedOn describe the step, and Run
' passes the school key to the inherited MotherRun.
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Gallerex_2009171
    Inherits GallerexHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        CriaCampo("NumExtraO", "M_Encargo", "INT", "0")
    End Sub

    Public Overrides Function Version() As String
        Return "2009.171"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.gallerex
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 12, 9, 9, 5, 0)
        End Get
    End Property
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
End Class
End Namespace
