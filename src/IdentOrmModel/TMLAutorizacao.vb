' OrmLite row class in schema dbo with no alias, so its table takes the class name. It pairs an
' IdAluno with an AnoLetivo.
Imports InovarMais.Core
Imports InovarMais.Avaliacoes
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Namespace LorroTix.IdentOrmModel
<Schema("dbo")>
Public Class TMLAutorizacao
	Inherits OrmBaseWithStatusAndDeletedBy

	Public Property IdAluno As Integer
	Public Property AnoLetivo As Integer

End Class
End Namespace
