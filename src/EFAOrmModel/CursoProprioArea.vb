Option Strict On
Option Explicit On

Imports InovarMais.Core
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations

Namespace LorroTix.EFAOrmModel

	<Schema("dbo"), [Alias]("EFA_CursoProprioArea")> Public Class CursoProprioArea : Inherits OrmBaseWithStatus
		Public Property Descricao As String
		''' <summary>
		''' Usado para filtrar a MatrizCurricular no Modal área disciplinar.
		''' </summary>
		Public Property Sigla As String
		''' <summary>
		''' Defaults to False, so a new area stays inactive until this is set.
		''' </summary>
		Public Property Ativo As Boolean
		''' <summary>
		''' Se já estiver no Absoluto, preenche com a Área ou Agrupamento de Oferta usada no DGEstE.
		''' </summary>
		Public Property IdCategoriaAvaliacao As Int32
	End Class


End Namespace
