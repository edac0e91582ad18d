' Gives the update mechanism version 2026.006 and the Imagens database without any change of its
' own.
Imports System.Data.SqlClient
Imports InovarMais.Core

Namespace LorroTix
Friend Class Imagens_2026006
    Inherits ImagensHelper
    Implements IUpdateBD

#Region "Propriedades"

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return SQL.BdItem.Imagens
        End Get
    End Property

    ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 7, 1, 14, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.006"
    End Function

#End Region

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' ChildRun is empty, so Run does only what MotherRun does around this hook.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

    End Sub
End Class
End Namespace
