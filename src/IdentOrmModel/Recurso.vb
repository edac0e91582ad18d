' OrmLite row type for dbo.gr_Recurso with a Nome, authorization and return flags, a Desativado
' flag, notes, an optional inventory number and Local, Edificio, Piso and Sala text.
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    <[Alias]("gr_Recurso")>
    Public Class Recurso

        Inherits OrmBaseWithStatusAndDeletedBy

        ''' <summary>
        ''' Nullable, so a row without a value stores NULL instead of 0.
        ''' </summary>
        Public Property IdPai As Integer?
        Public Property IsRecurso As Boolean
        Public Property Nome As String
        Public Property RequerAutorizacao As Boolean
        Public Property RequerDevolucao As Boolean
        Public Property Desativado As Boolean
        Public Property Observacao As String
        ''' <summary>
        ''' Also nullable; an absent number stays NULL rather than 0.
        ''' </summary>
        Public Property NumInventario As Integer?
        Public Property Local As String
        Public Property Edificio As String
        Public Property Piso As String
        Public Property Sala As String

    End Class

End Namespace
