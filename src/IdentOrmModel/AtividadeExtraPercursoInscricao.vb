' Maps one dbo-schema record through ServiceStack.OrmLite that pairs two non-nullable integer
' identifiers, with no behaviour beyond what OrmBaseWithStatus supplies.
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
    Public Class AtividadeExtraPercursoInscricao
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
        ''' Both properties are plain Integer, so an unassigned one reads as 0, not Nothing.
        ''' </summary>
        Public Property IdAtividadePercurso() As Integer

        Public Property IdAluno() As Integer

#End Region

    End Class
End Namespace
