' Maps one dbo-schema record through ServiceStack.OrmLite, holding an integer year field, a date
' range, one flag and a pair of count bounds. It has no logic of its own, so nothing checks the
' range or the bounds.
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
    Public Class AtividadeExtraConfigPeriodo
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

        Public Property AnoLetivo() As Int32

        ''' <summary>
        ''' Value-type dates read DateTime.MinValue when unset, and nothing here requires Inicio to
        ''' come before Fim.
        ''' </summary>
        Public Property Inicio() As Date
        Public Property Fim() As Date

        Public Property DisponivelPercursos() As Boolean

        Public Property MinAtividades() As Int32
        Public Property MaxAtividades() As Int32

#End Region

    End Class
End Namespace
