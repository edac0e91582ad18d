' Maps one dbo-schema record through ServiceStack.OrmLite holding an integer identifier, a date, a
' Decimal amount, an integer type code and a string document identifier.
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
    Public Class CandidaturasPagamento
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

        Public Property IdCandidatura() As Int32
        Public Property Data() As Date
        ''' <summary>
        ''' Decimal holds exact base-10 values, which avoids the rounding that floating-point types
        ''' would bring to amounts.
        ''' </summary>
        Public Property Valor() As Decimal
        Public Property Tipo() As Int32
        ''' <summary>
        ''' IdDocumento is a String with no StringLength annotation, unlike the integer Id fields in
        ''' the other classes.
        ''' </summary>
        Public Property IdDocumento() As String

#End Region

    End Class
End Namespace
