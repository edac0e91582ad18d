' Maps the D_TemplatePlanoTurma table, which stores a named plan template per school year, and
' helps callers tell unsaved templates from stored ones.
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.IdentOrmModel

    <[Alias]("D_TemplatePlanoTurma")>
    Public Class TemplatePlanoTurma
        Inherits OrmBase

        <StringLength(1000)>
        Public Property NomeTemplate As String
        Public Property AnoLetivo As Integer

        ''' <summary>
        ''' Returns True while Id is still the Integer default of 0, as it is on a freshly
        ''' constructed instance.
        ''' </summary>
        Public Function IsNew() As Boolean
            Return Me.Id = 0
        End Function

    End Class
End Namespace
