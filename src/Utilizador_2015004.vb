' Adds two columns to Utilizador through the inherited CriaCampo helper: SaltedHash as VARCHAR(75)
' and DataAlteracaoPassword as BDs.DataType.DATETIME.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Namespace LorroTix
Friend Class Utilizador_2015004
	Inherits UtilizadorHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Utilizador_Gallerex
		End Get
	End Property

	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2016, 11, 9, 18, 59, 0)
		End Get
	End Property

	Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun()
	End Sub

	Public Overrides Sub ChildRun()

		' CriaCampo is given a literal SQL type here and a BDs.DataType value below. The 2024.001
		' step writes into SaltedHash and relies on this column.
		Me.CriaCampo("SaltedHash", "Utilizador", "VARCHAR(75)", Nothing)
		Me.CriaCampo("DataAlteracaoPassword", "Utilizador", BDs.DataType.DATETIME, Nothing)

	End Sub

	Public Overrides Function Version() As String
		Return "2015.004"
	End Function
End Class

End Namespace
