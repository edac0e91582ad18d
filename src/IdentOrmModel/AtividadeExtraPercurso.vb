' Maps one dbo-schema record through ServiceStack.OrmLite with a name, two required integers and
' an optional lower and upper count. No code checks that the minimum stays at or below the
' maximum.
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
    Public Class AtividadeExtraPercurso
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

        <StringLength(250)>
        Public Property Nome() As String

        Public Property IdAno() As Integer
        Public Property AnoLetivo() As Integer
        ''' <summary>
        ''' Nullable bounds: Nothing means no value was set, which is distinct from a stored 0.
        ''' </summary>
        Public Property MinInscricoes() As Integer?
        Public Property MaxInscricoes() As Integer?

#End Region

    End Class
End Namespace
