' Maps one dbo-schema configuration record through ServiceStack.OrmLite with an integer Estado
' code, a name and an Ativo flag, and adds no logic of its own.
#Region " Imports "

Imports SubSonic.Schema
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports ServiceStack.DataAnnotations
Imports System.ComponentModel.DataAnnotations
Imports System.ComponentModel.DataAnnotations.Schema

#End Region

Namespace LorroTix.IdentOrmModel
    <ServiceStack.OrmLite.SchemaAttribute("dbo")>
    Public Class CandidaturasSubEstadoConfig
        Inherits OrmBaseWithStatus

#Region " Constantes "
#End Region

#Region " Variáveis Internas "
#End Region

#Region " Construtores "

        Public Sub New()

        End Sub

#End Region

#Region " Propriedades "

        Public Property Estado() As Integer
        ''' <summary>
        ''' Caps Nome at 255 characters via StringLength.
        ''' </summary>
        <StringLength(255)>
        Public Property Nome() As String
        ''' <summary>
        ''' Ativo reads False on a new instance until set.
        ''' </summary>
        Public Property Ativo() As Boolean
#End Region

    End Class
End Namespace
