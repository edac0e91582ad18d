' Maps one dbo-schema record through ServiceStack.OrmLite that pairs an IdPeriodo identifier with
' an integer Tipo code, and has no logic of its own.
#Region " Imports "

Imports SubSonic.Schema
Imports SubSonic
Imports SubSonic.Utilities
Imports ServiceStack.DataAnnotations
Imports System.ComponentModel.DataAnnotations
Imports System.ComponentModel.DataAnnotations.Schema

#End Region

Namespace LorroTix.IdentOrmModel
    <ServiceStack.OrmLite.SchemaAttribute("dbo")>
    Public Class AtividadeExtraPeriodoTipo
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


        Public Property IdPeriodo() As Integer

        ''' <summary>
        ''' Tipo is a bare Integer, so which codes are accepted is not enforced here; an unset value
        ''' reads 0.
        ''' </summary>
        Public Property Tipo() As Integer

#End Region

    End Class
End Namespace
