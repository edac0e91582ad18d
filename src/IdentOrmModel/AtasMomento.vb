' OrmLite maps this class to the table dbo.A_AtasMomento. Each row links an IdAta to an IdMomento
' for a given Tipo and App value.
Imports InovarMais.Core
Imports InovarMais.Avaliacoes
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Namespace LorroTix.IdentOrmModel
<Schema("dbo")>
<[Alias]("A_AtasMomento")>
Public Class AtasMomento
	Inherits OrmBaseWithStatusAndDeletedBy

	Public Property Tipo As Atas.TipoAta
	Public Property App As Integer
	Public Property IdAta As Integer
	Public Property IdMomento As Integer

End Class
End Namespace
