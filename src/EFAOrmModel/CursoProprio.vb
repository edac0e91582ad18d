' Maps the dbo.EFA_CursoProprio table through OrmLite; its four columns are added to those
' inherited from OrmBaseWithStatus.
Option Strict On
Option Explicit On

Imports InovarMais.Core
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations

Namespace LorroTix.EFAOrmModel
	<Schema("dbo"), [Alias]("EFA_CursoProprio")> Public Class CursoProprio : Inherits OrmBaseWithStatus
		Public Property Area As String
		Public Property Nivel As Int32
		Public Property ReferencialQualificacao As String
		Public Property IdTipologia As Int32
	End Class
End Namespace
