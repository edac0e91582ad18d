' Update step for the Gallerex database. ChildRun creates an ActualizacaoService and calls its
' manuals check, Version, Bd and CreatedOn describe the step, and Run passes the school key to the
' inherited MotherRun.
Imports InovarMais.Core

Namespace LorroTix
Partial Class Gallerex_2009143
    Inherits GallerexHelper
    Implements IUpdateBD


    ''' <summary>
    ''' pkEscola is not read here, because the service call takes no arguments.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        'ENTRE MANUAIS
        Dim service As New DALSASE.ActualizacaoService
        service.CheckCopiouManuaisParaTabelasDoIdent()

    End Sub


    Public Overrides Function Version() As String
        Return "2009.143"
    End Function

    Public ReadOnly Property Bd() As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Gallerex
        End Get
    End Property

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 07, 15, 14, 26, 00)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class

End Namespace
