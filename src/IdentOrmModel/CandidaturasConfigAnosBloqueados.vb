' OrmLite mapping for a dbo table of AnoLetivo values, each with an AnoEscolar that may be NULL.
Imports InovarMais.Core
Imports ServiceStack.OrmLite

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    Public Class CandidaturasConfigAnosBloqueados
        Inherits OrmBaseWithStatus

        Public Property AnoLetivo As Integer
        Public Property AnoEscolar As Integer?

    End Class

End Namespace
