' Update step for the school database that links every discipline found in C_DisciplinaENES with
' fk_disciplina 504 and fk_tipodisciplina 4 to exam code '849' in M_LigacaoExameDisciplinaENES,
' adding only the missing links. Run passes straight to the inherited MotherRun, and ChildRun
' holds the actual change.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Regular_2012450
	Inherits RegularHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Escola
		End Get
	End Property

	Public Overrides Function Version() As String
		Return "2012.450"
	End Function

	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New DateTime(2024, 06, 04, 15, 15, 0)
		End Get
	End Property

	Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub

	Public Overrides Sub ChildRun(pkEscola As Integer)

		Dim disciplinasIncluidas = SQL.Q(BdItem.Escola, "select FK_DisciplinaENES from M_LigacaoExameDisciplinaENES where CodExame = '849'").Distinct()

		Dim disciplinasObrigatorias = SQL.Q(BdItem.Escola, "select PK_DisciplinaEnes from C_DisciplinaENES where fk_disciplina = 504 and fk_tipodisciplina = 4").Distinct()

		' Disciplines already linked to 849 are skipped, so a rerun inserts nothing new: if 849
		' already has 10 and the mandatory set is 10 and 11, only 11 is inserted.
		For Each disciplinaObrigatoria In disciplinasObrigatorias
			If disciplinasIncluidas.Any(Function(x) x = disciplinaObrigatoria) Then
				Continue For
			End If
			SQL.X(BdItem.Escola, "insert into M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame) values (" & CStr(disciplinaObrigatoria) & ", '849');", SQL.EmptyParam)
		Next

	End Sub

End Class
End Namespace
