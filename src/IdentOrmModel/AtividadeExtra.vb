' Defines an OrmLite-mapped row class in the dbo schema whose public properties become columns,
' with StringLength setting the maximum size of the Nome and Descricao columns.
#Region " Imports "

Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.OrmLite

Imports LorroTix.IdentOrmModel

#End Region

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    Public Class AtividadeExtra
        Inherits OrmBaseWithStatus


        <StringLength(250)> Public Property Nome As String
        <StringLength(2000)> Public Property Descricao As String
        Public Property Tipo As Integer
        Public Property AnoLetivo As Integer
        ''' <summary>
        ''' MinInscricoes and MaxInscricoes are independent integers, and nothing in this class
        ''' checks that the minimum stays at or below the maximum.
        ''' </summary>
        Public Property MinInscricoes As Integer
        Public Property MaxInscricoes As Integer
        ''' <summary>
        ''' Decimal keeps exact base-10 values, avoiding binary floating-point rounding.
        ''' </summary>
        Public Property Propina As Decimal
        Public Property EscolhaUnicaHorario As Boolean

    End Class
End Namespace
