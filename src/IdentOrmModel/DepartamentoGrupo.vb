' Maps dbo.D_DepartamentoGrupo: one named group within a department, with its coordinator's Id.
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.IdentOrmModel
    <Schema("dbo")>
    <[Alias]("D_DepartamentoGrupo")>
    Public Class DepartamentoGrupo
        Inherits OrmBase
        Property IdDepartamento As Integer
        Property Grupo As String
        Property IdCoordenador As Integer
    End Class

End Namespace
