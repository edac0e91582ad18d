' Renames one column and adds nine on SE_SinistroNormalDetalhes, adds N_BENEF to SE_Sinistro, then
' fills N_BENEF on existing SE_Sinistro rows from I_IdentAluno. ChildRun runs these steps in order
' and ends by calling CopiaNumeroBenef. CopiaNumeroBenef reads claim rows from the Schema database
' and looks up each student's N_BENEF in the SecEdu database. It then writes the values back in a
' single batch. Run hands pkEscola to the inherited MotherRun.
Imports System.Text
Imports InovarMais
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Class Gallerex_2009150
	Inherits GallerexHelper
	Implements IUpdateBD
#Region "Actualizacao de Base de Dados"
	Public Overrides Sub ChildRun(pkEscola As Integer)
		AlteraNomeCampoNaTabela("SE_SinistroNormalDetalhes", "NomeTestemunhas", "TestemunhaProfessor")
		CriaCampo("TestemunhaAluno", "SE_SinistroNormalDetalhes", "VARCHAR(255)", "''")
		CriaCampo("TestemunhaOutro", "SE_SinistroNormalDetalhes", "VARCHAR(255)", "''")
		CriaCampo("EnderecoTerceiro", "SE_SinistroNormalDetalhes", "VARCHAR(255)", "''")
		CriaCampo("IdadeTerceiro", "SE_SinistroNormalDetalhes", "INT", 0)
		CriaCampo("DeficienciaInstalacao", "SE_SinistroNormalDetalhes", "BIT", "0")
		CriaCampo("FaltaVigilancia", "SE_SinistroNormalDetalhes", "BIT", "0")
		CriaCampo("DescricaoDeficiencia", "SE_SinistroNormalDetalhes", "VARCHAR(255)", "''")
		CriaCampo("MedidasPrevencao", "SE_SinistroNormalDetalhes", "VARCHAR(255)", "''")
		CriaCampo("OcorreuDevidoOutros", "SE_SinistroNormalDetalhes", "VARCHAR(255)", "''")

		' N_BENEF must exist before CopiaNumeroBenef runs, because its UPDATE statements write
		' that column.
		CriaCampo("N_BENEF", "SE_Sinistro", "VARCHAR(20)", "''")
		CopiaNumeroBenef()


	End Sub


	Public Sub CopiaNumeroBenef()
		Dim consulta = "SELECT Pk_Sinistro,FK_Aluno FROM SE_Sinistro"
		Dim tabelaSinistros = SQL.Q(BdItem.Schema, consulta, SQL.EmptyParam)

		If tabelaSinistros.Rows.Count = 0 Then Return

		' These are the distinct FK_Aluno values, and -1 is appended so the IN list always holds
		' at least one value.
		Dim estudantes = CType(tabelaSinistros.Select.Distinct("FK_Aluno"), IEnumerable(Of Integer)).ToList
		estudantes.Add(-1)
		consulta = "SELECT PK_IdentAluno, N_BENEF FROM I_IdentAluno WHERE PK_IdentAluno IN " & BuildIN(estudantes, "")

		Dim dicEstudantes = SQL.Q(BdItem.SecEdu, consulta, SQL.EmptyParam).ToDictionary(Of Integer, String)("PK_IdentAluno", "N_BENEF")

		Dim b As New StringBuilder

		For Each row As DataRow In tabelaSinistros.Rows
			Dim pkSinistro = row.Try("Pk_Sinistro", 0)
			Dim pkAluno = row.Try("FK_Aluno", 0)
			Dim nBenef As String = ""
			' Rows whose key is zero or missing are skipped. A student absent from the dictionary
			' is also skipped, because TryGetValue then sets nBenef to Nothing.
			If pkSinistro > 0 And pkAluno > 0 Then
				dicEstudantes.TryGetValue(pkAluno, nBenef)

				If nBenef Is Nothing Then
					Continue For
				End If

				' Single quotes are stripped, not escaped, before the value goes into the SQL
				' literal. For example, Pk_Sinistro 7 with N_BENEF AB'12 gives UPDATE SE_Sinistro
				' SET N_BENEF='AB12' WHERE Pk_Sinistro=7;
				Dim update = "UPDATE SE_Sinistro SET N_BENEF='" & Replace(nBenef, "'", "") & "' WHERE Pk_Sinistro=" & pkSinistro & ";"
				b.Append(update)
			End If
		Next

		' All the collected updates run as one semicolon-separated batch in a single call.
		SQL.X(BdItem.Schema, b.ToString, SQL.EmptyParam)
	End Sub

	Public Overrides Function Version() As String
		Return "2009.150"
	End Function

	Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
		Get
			Return Core.Shared.BdItem.Schema
		End Get
	End Property

	Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
		Get
			Return New DateTime(2014, 11, 26, 9, 15, 0)
		End Get
	End Property

	Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub

#End Region

End Class
End Namespace
