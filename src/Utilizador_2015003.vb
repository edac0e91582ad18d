' Renames three PerfilDaAplicacao entries by matching their old Nome values exactly.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Namespace LorroTix
Friend Class Utilizador_2015003
	Inherits UtilizadorHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Utilizador_Gallerex
		End Get
	End Property

	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2015, 10, 30, 14, 59, 0)
		End Get
	End Property

	Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun()
	End Sub

	Public Overrides Sub ChildRun()
		' Each UPDATE touches only rows whose Nome equals the old text, so once the new names are
		' in place a rerun changes nothing.
		SQL.X(BdItem.Utilizador_Gallerex, "UPDATE PerfilDaAplicacao   SET Nome = 'Marcação Faltas(Alunos)' where Nome = 'Marcação Faltas'", SQL.EmptyParam)
		' The old names in this and the next statement are the ones registered by the 2013.002 and
		' 2015.001 steps; the new names drop the space before the parenthesis.
		SQL.X(BdItem.Utilizador_Gallerex, "UPDATE PerfilDaAplicacao   SET Nome = 'Marcação Faltas(Docente)' where Nome = 'Marcação Faltas (Sala de aula)'", SQL.EmptyParam)
		SQL.X(BdItem.Utilizador_Gallerex, "UPDATE PerfilDaAplicacao   SET Nome = 'Marcação Faltas(Docente entre datas)' where Nome = 'Marcação Faltas (Sala de aula entre datas)'", SQL.EmptyParam)
	End Sub

	Public Overrides Function Version() As String
		Return "2015.003"
	End Function
End Class
End Namespace
