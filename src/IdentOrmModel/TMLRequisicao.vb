' OrmLite row in schema dbo under the class name. It records the JSON sent and received for one
' student and school year, along with an error flag.
Imports InovarMais.Core
Imports InovarMais.Avaliacoes
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Namespace LorroTix.IdentOrmModel
<Schema("dbo")>
Public Class TMLRequisicao
	Inherits OrmBaseWithStatus

	Public Property Data As DateTime
	Public Property AnoLetivo As Integer
	Public Property IdAluno As Integer
	Public Property EnvioJson As String
	Public Property RespostaJson As String
	Public Property Erro As Boolean

	''' <summary>
	''' Ignore keeps this property and the next two out of the table. They exist only on the object.
	''' </summary>
	<Ignore>
	Public Property ErroDescricao As String

	<Ignore>
	Public Property NomeAluno As String

	<Ignore>
	Public Property Processo As String

End Class
End Namespace
