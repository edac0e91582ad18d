' Maps one dbo-schema record through ServiceStack.OrmLite holding two integer identifiers and a
' minimum and maximum count, all non-nullable.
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
    Public Class AtividadeExtraPercursoPeriodo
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

        Public Property IdPercurso() As Integer

        ''' <summary>
        ''' Unlike the nullable bounds in AtividadeExtraPercurso, these cannot be empty. Unset, they
        ''' read 0, and nothing here keeps MinAtividades at or below MaxAtividades.
        ''' </summary>
        Public Property MinAtividades() As Integer

        Public Property MaxAtividades() As Integer

#End Region

    End Class
End Namespace
