Imports InovarMais.Core

Namespace LorroTix
Class Gallerex_2009205
    Inherits GallerexHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualizacao 2009.205"

    Public Overrides Function Version() As String
        Return "2009.205"
    End Function

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return BD_GALLEREX
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2024, 04, 11, 19, 15, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The whole step is handed to AnonimizadorBDs against the BD_GALLEREX database. This class adds no
    ''' SQL of its own.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        AnonimizadorBDs.UpdateScript(BD_GALLEREX)
    End Sub

End Class
End Namespace
