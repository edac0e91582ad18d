' OrmLite row class for dbo.S_SumarioRecursoLink. It stores a described link attached to a
' sumario, which is identified by IdSumario and TipoSumario. It also holds an optional thumbnail
' and LusoInfo fields. The StringLength attributes declare maximum lengths for the text columns.
Imports InovarMais.Core
Imports InovarMais.Avaliacoes
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Namespace LorroTix.IdentOrmModel
<Schema("dbo")>
<[Alias]("S_SumarioRecursoLink")>
Public Class SumarioRecursoLink
	Inherits OrmBaseWithStatusAndDeletedBy

	Public Sub New()

	End Sub

	Public Property IdSumario As Integer
	Public Property TipoSumario As Integer
	Public Property App As Integer

	<System.ComponentModel.DataAnnotations.StringLength(50)>
	Public Property SumarioAulasConjuntas As String

	<System.ComponentModel.DataAnnotations.StringLength(500)>
	Public Property Descricao As String

	<System.ComponentModel.DataAnnotations.StringLength(2000)>
	Public Property Link As String

	Public Property Data As DateTime
	Public Property Origem As Integer
	''' <summary>
	''' Has no length attribute, unlike the other strings, so the base64 text is not given a
	''' declared size.
	''' </summary>
	Public Property ThumbnailBase64 As String
	Public Property IsLusoInfo As Boolean

	<System.ComponentModel.DataAnnotations.StringLength(255)>
	Public Property LusoInfoId As String

End Class
End Namespace
