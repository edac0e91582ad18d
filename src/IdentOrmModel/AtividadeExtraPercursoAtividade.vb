' Maps one dbo-schema record through ServiceStack.OrmLite that links three non-nullable integer
' identifiers with a Boolean flag, and adds no logic of its own.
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
    Public Class AtividadeExtraPercursoAtividade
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
        ''' Non-nullable Integer fields are 0 on a new instance until the caller assigns them.
        ''' </summary>
        Public Property IdPercurso() As Integer

        Public Property IdAtividade() As Integer

        ''' <summary>
        ''' Obrigatoria reads False unless set.
        ''' </summary>
        Public Property Obrigatoria() As Boolean

        Public Property IdPeriodo() As Integer

#End Region

    End Class
End Namespace
