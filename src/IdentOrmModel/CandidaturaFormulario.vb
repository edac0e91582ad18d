' OrmLite mapping for a dbo table that pairs an IdCandidatura with an IdFormulario, plus a date
' and an integer TipoFormulario.
Imports InovarMais.Core
Imports ServiceStack.OrmLite

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    Public Class CandidaturaFormulario
        Inherits OrmBaseWithStatus
        Property Data As Date
        Property IdCandidatura As Integer
        Property IdFormulario As Integer
        Property TipoFormulario As Integer
    End Class
End Namespace
