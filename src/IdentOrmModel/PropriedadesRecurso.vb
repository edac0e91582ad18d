' OrmLite row type for dbo.gr_PropriedadesRecurso storing one Nome and Valor string pair per row
' against an IdRecurso.
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    <[Alias]("gr_PropriedadesRecurso")>
    Public Class PropriedadesRecurso
        Inherits OrmBase

        Public Property IdRecurso As Integer
        Public Property Nome As String
        Public Property Valor As String

    End Class

End Namespace
