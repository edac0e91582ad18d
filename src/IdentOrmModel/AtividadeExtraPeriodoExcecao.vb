' Maps one dbo-schema record through ServiceStack.OrmLite that joins two integer identifiers,
' IdAtividade and IdPeriodo, and carries no other data or logic.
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
    Public Class AtividadeExtraPeriodoExcecao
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
        ''' Both are non-nullable and read 0 until assigned.
        ''' </summary>
        Public Property IdAtividade() As Integer
        Public Property IdPeriodo() As Integer

#End Region

    End Class
End Namespace
