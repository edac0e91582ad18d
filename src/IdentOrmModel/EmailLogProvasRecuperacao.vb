' OrmLite row type for dbo.E_EmailLogProvasRecuperacao that links an IdProvaRecuperacao to an
' IdEmail, both plain Integers.
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    <[Alias]("E_EmailLogProvasRecuperacao")>
    Public Class EmailLogProvasRecuperacao
        Inherits OrmBase

        Public Property IdProvaRecuperacao As Integer
        Public Property IdEmail As Integer

    End Class

End Namespace
