' Writes a fixed value, passed as the @pw parameter, into saltedhash for the Utilizador row whose
' login is admin in any letter case.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Namespace LorroTix
Friend Class Utilizador_2024001
	Inherits UtilizadorHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Utilizador_Gallerex
		End Get
	End Property

	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2024, 5, 27, 16, 30, 0)
		End Get
	End Property

	Public Overrides Function Version() As String
		Return "2024.001"
	End Function

	Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun()
	End Sub

	Public Overrides Sub ChildRun()
		' LOWER(login) lets "Admin" or "ADMIN" match as well. With no such login the UPDATE
		' changes nothing; if several logins differ only by case, all of them are set.
		SQL.X(BdItem.Utilizador_Gallerex, "Update Utilizador set saltedhash = @pw Where LOWER(login)='admin'", SQL.Parameter("pw", "<ADMIN_PASSWORD_HASH>"))
	End Sub
End Class
End Namespace
