' Applies the SQL script embedded as UpdateMISI2019.sql to the Formacao database. Its text is
' split into lines, grouped through MisiHelper.GetSplittedList with a size of 2000, and each group
' is rejoined with CRLF and sent as one SQL.X call.
Imports InovarMais.Core

Namespace LorroTix
Class Misi_2019006
	Inherits MisiHelper
	Implements IUpdateBD


	Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
		Get
			Return InovarMais.Core.Shared.BdItem.Formacao
		End Get
	End Property
	Public Overrides Function Version() As String
		Return "2019.006"
	End Function
	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2019, 9, 12, 15, 0, 0)
		End Get
	End Property
	Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub
	Public Overrides Sub ChildRun(pkEscola As Integer)
		Dim fullSql As String = EmbeddedResourceLoader.LoadEmbeddedText("UpdateMISI2019.sql")
		' CChar keeps only the first character of Environment.NewLine, so the split uses that
		' single character.
		Dim lines = fullSql.Split(CChar(Environment.NewLine))
		Dim sqlList As List(Of String) = lines.ToList()

		For Each items As List(Of String) In MisiHelper.GetSplittedList(Of String)(sqlList, 2000)
			SQL.X(InovarMais.Core.Shared.BdItem.Formacao, String.Join(vbCrLf, items), SQL.EmptyParam)
		Next
	End Sub
End Class
End Namespace
