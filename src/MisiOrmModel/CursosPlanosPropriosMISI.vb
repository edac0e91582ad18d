Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Imports System.Linq.Expressions
Imports LorroTix
Imports ServiceStack.OrmLite.OrmLiteUtils

Namespace LorroTix.MisiOrmModel

    ''' <summary>
    ''' Declares no key of its own; its Id comes from OrmBaseWithStatus, the type that
    ''' MisiDataConnection.Save accepts.
    ''' </summary>
    <ServiceStack.OrmLite.SchemaAttribute("dbo")>
    <ServiceStack.DataAnnotations.Alias("CursosPlanosPropriosMISI")>
    Public Class CursosPlanosPropriosMISI
        Inherits OrmBaseWithStatus

        Public Property CodCurso As Integer
        <StringLength(255)> Public Property Curso As String
        Public Property CodEscola As Integer
        <StringLength(255)> Public Property Escola As String

        Public Sub New()
        End Sub

    End Class

End Namespace
