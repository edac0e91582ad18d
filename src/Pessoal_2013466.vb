' Adds a CodGrupoPai column to CodigosGrupo and then creates six child codes, 530A to 530F, under
' group code '530'. ChildRun reads the CodME of the '530' row once and passes it to
' InserirSubGrupo530 for each child, so every child shares its parent's CodME. The whole update is
' skipped when Versao already holds this version. Only the children are skipped when no '530' row
' exists.
Imports System.Data
Imports SubSonic
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.BDShared
Imports InovarMais.Core.BDShared.Database
Imports InovarMais.Core.ConstantesBaseDados
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Pessoal_2013466 : Inherits LorroTix.PessoalHelper
	Implements LorroTix.IUpdateBD

	'DATA DE COMPILAÇÃO 2026.08.26

	Private _LogVersao As String = "Atualização 2013.466"

	Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
		Get
			Return BdItem.Pessoal
		End Get
	End Property

	Public Overrides Function Version() As String
        Return "2013.466"

    End Function

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
		Get
            Return New Date(2026, 8, 26, 14, 15, 0)

		End Get

    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

		MotherRun(pkEscola)

	End Sub

	Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

		Dim StrSql As String
		Dim dt As DataTable

		'==========================================
		'VERIFICAR SE O SCRIPT JÁ FOI COMPILADO
		'USAR SEMPRE QUE PRETENDA APENAS EXECUTAR 1 VEZ
		'CASO PRETENDA EXECUTAR SEMPRE COLOCAR EM COMENTÁRIOS
		'==========================================
		StrSql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
		dt = SQL.Q(BdItem.Pessoal, StrSql, SQL.Parameter("Version", Version()))
		If dt.Rows.Count > 0 Then Exit Sub
		'==========================================

		CriaCampo("CodGrupoPai", "CodigosGrupo", "VARCHAR(50) NULL", Nothing)

		' The parent is found by the literal code '530', with no parameters; SQL.EmptyParam stands
		' in for them.
		Dim Sqlq = "SELECT CodME FROM CodigosGrupo WHERE CodGrupo = '530'"
		Dim dtq = SQL.Q(BdItem.Pessoal, Sqlq, SQL.EmptyParam)
		' Without a '530' row there is no CodME to inherit, so no child is created, while the new
		' column stays in place.
		If dtq.Rows.Count = 0 Then Exit Sub

		' Only the first row's CodME is used, and CInt raises an exception if that value is
		' DBNull, so the parent row needs a CodME.
		Dim CodMESel = CInt(dtq.Rows(0)("CodME"))

		' Each insert writes CodGrupoPai, so these calls depend on that column having been created
		' at the start of ChildRun.
		InserirSubGrupo530("530A", "Educação Tecnológica - Mecanotecnia", CodMESel)
		InserirSubGrupo530("530B", "Educação Tecnológica - Eletrotecnia", CodMESel)
		InserirSubGrupo530("530C", "Educação Tecnológica - Secretariado", CodMESel)
		InserirSubGrupo530("530D", "Educação Tecnológica - Artes dos Tecidos", CodMESel)
		InserirSubGrupo530("530E", "Educação Tecnológica - Construção Civil e Madeiras", CodMESel)
		InserirSubGrupo530("530F", "Educação Tecnológica - Artes Gráficas", CodMESel)

	End Sub


    ''' <summary>
    ''' Skips a child whose CodGrupo already exists. Only the code is checked, so a changed
    ''' description is not written for a code already present.
    ''' </summary>
    Private Sub InserirSubGrupo530(codGrupo As String, descricao As String, codME As Integer)
        Dim StrSql As String = "SELECT PK_CodigoGrupo FROM CodigosGrupo WHERE CodGrupo = @CodGrupo"
        Dim dt = SQL.Q(BdItem.Pessoal, StrSql, SQL.Parameter("CodGrupo", codGrupo))
        If dt.Rows.Count > 0 Then Return

        ' CodGrupoPai is fixed at '530', so this helper only creates children of that group, each
        ' with the CodME handed in from the parent.
        StrSql = "INSERT INTO CodigosGrupo (CodGrupo, DescricaoGrupo, CodME, CodGrupoPai) VALUES (@CodGrupo, @Descricao, @CodME, '530')"
        SQL.X(BdItem.Pessoal, StrSql,
                  SQL.Parameter("CodGrupo", codGrupo),
                  SQL.Parameter("Descricao", descricao),
                  SQL.Parameter("CodME", codME))
    End Sub

End Class
End Namespace
