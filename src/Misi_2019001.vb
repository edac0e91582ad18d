' Adjusts the nationality lookup in the Formacao database: the CS row is renamed in place to
' RS/Serbia, an ME/Montenegro row is added when none exists, and the text of the OE row is
' rewritten. Run passes control to the inherited MotherRun, and the data changes sit in ChildRun
' in that order.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Class Misi_2019001
	Inherits MisiHelper
	Implements IUpdateBD

	Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
		Get
			Return InovarMais.Core.Shared.BdItem.Formacao
		End Get
	End Property
	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2019, 7, 12, 12, 40, 0)
		End Get
	End Property
	Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub

	Public Overrides Sub ChildRun(pkEscola As Integer)
		'Em 2019 a nacionalidades tinham código CS (Serbia e Montenegro) a partir de 2019 tem de ser separado
		Dim nac = Sql.Q(InovarMais.Core.Shared.BdItem.Formacao, "select * from Nacionalidade_MISI where Sigla = 'CS'", Sql.EmptyParam)
		' Renaming in place keeps the row's primary key; only the first CS row found is changed,
		' and with no CS row, as on a second run, this step is skipped.
		If (nac.Rows.Count > 0) Then
			Sql.X(InovarMais.Core.Shared.BdItem.Formacao, "update nacionalidade_misi set sigla = 'RS', nacionalidade = 'Serbia' where pk_nacionalidademisi = " & nac.FirstCell(Of Integer)(0), Sql.EmptyParam)
		End If
		'Criar registo em Nacionalidade_MISI para Montenegro (com sigla ME)
		Dim nac2 = Sql.Q(InovarMais.Core.Shared.BdItem.Formacao, "select * from Nacionalidade_MISI where Sigla = 'ME'", Sql.EmptyParam)
		' The existence check keeps a second run from adding a duplicate ME row.
		If (nac2.Rows.Count = 0) Then
			Sql.X(InovarMais.Core.Shared.BdItem.Formacao, "insert into nacionalidade_misi (sigla, nacionalidade) values ('ME', 'Montenegro')", Sql.EmptyParam)
		End If
		' This runs unconditionally; with no OE row it changes nothing.
		Dim nacOE = Sql.Q(InovarMais.Core.Shared.BdItem.Formacao, "update nacionalidade_misi set nacionalidade = 'Outros países Europeus (não aceite pelo IGeFE)' where Sigla = 'OE'", Sql.EmptyParam)
	End Sub

	Public Overrides Function Version() As String
		Return "2019.001"
	End Function
End Class
End Namespace
