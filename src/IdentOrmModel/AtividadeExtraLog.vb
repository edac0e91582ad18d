' Maps one dbo-schema record through ServiceStack.OrmLite, pairing up to three optional integer
' references with a text description of at most 500 characters.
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
    Public Class AtividadeExtraLog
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

        ''' <summary>
        ''' All three Id properties are nullable, so a row can leave any of them empty (Nothing)
        ''' instead of holding 0.
        ''' </summary>
        Public Property IdAluno() As Integer?
        Public Property IdAtividade() As Integer?
        Public Property IdPercurso() As Integer?
        <StringLength(500)>
        Public Property Descricao() As String

#End Region

    End Class
End Namespace
