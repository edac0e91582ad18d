' Maps rows of dbo.EFA_CursoProprioModulo to an OrmLite class. Schema and Alias set the table, and
' each property maps to a column of the same name.
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations

Namespace LorroTix.EFAOrmModel

    <Schema("dbo")>
    <[Alias]("EFA_CursoProprioModulo")>
    Public Class CursoProprioModulo
        Inherits OrmBaseWithStatus

        ' PROPRIEDADES DO 'CursoProprioModulo' 
        Public Property IdCursoProprio As Int32

        Public Property IdCursoProprioArea As Int32

        Public Property Codigo As String

        Public Property Descricao As String

        Public Property Carga As Int32

        Public Property Ativo As Boolean


    End Class
End Namespace
