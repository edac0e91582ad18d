' Maps one imported record per row of the dbo.HorasExtraImportadas table for ServiceStack OrmLite;
' it holds only properties and has no behavior.
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.PessoalOrmModel
	''' <summary>
	''' Schema and Alias make OrmLite read and write this class as dbo.HorasExtraImportadas instead
	''' of a table named after the class.
	''' </summary>
	<Schema("dbo")>
	<[Alias]("HorasExtraImportadas")>
	Public Class HoraExtraImportada
		Inherits OrmBaseWithStatusAndDeletedBy

		Public Property IdEscola As Integer

		Public Property IdPessoal As Integer

		Public Property Data As Date

		Public Property Letiva As Boolean

		Public Property Noturna As Boolean

		Public Property PrimeiraHoraSemana As Boolean

		Public Property Importado As Boolean

		Public Property AtribuidaHorario As Boolean

		Public Property Paga As Boolean

		Public Property AnoProcessamento As Integer

		Public Property MesProcessamento As Integer

		Public Property Estado As Integer

		Public Property ValorCabimentar As Double

		''' <summary>
		''' Integer? properties map to nullable columns, so Nothing is stored as NULL, whereas plain
		''' Integer properties default to 0.
		''' </summary>
		Public Property IdTurma As Integer?

		Public Property IdDisciplina As Integer?

		Public Property Categoria As String

		Public Property NumeroTurno As Integer

		Public Property FkTipoDisciplina As Integer

		Public Property GrupoApoio As String

		Public Property IdAtividadeNaoLectiva As Integer?

		Public Property IdProfessorAtividadeNaoLectiva As Integer?

		''' <summary>
		''' Long? allows values beyond the Integer range, or NULL.
		''' </summary>
		Public Property IdHoraAgse As Long?

		Public Property AppItem As Integer

		Public Property IdGrupoOpcaoDisciplinar As Integer?

	End Class
End Namespace
