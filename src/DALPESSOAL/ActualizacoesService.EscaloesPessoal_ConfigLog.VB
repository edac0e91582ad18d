Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection
Imports InovarMais.Core
Imports SubSonic
Imports LorroTix.SubSonicHelper
Imports LorroTix.SubSonicHelper.ConnString
Imports System.Collections.Generic
Imports LorroTix.PESSOAL

Namespace LorroTix.DALPESSOAL
Partial Class ActualizacoesService

    Public Class DTOEscaloesPessoal
        Property PK_PessoalEscalao As Integer
        Property FK_Escalao As Integer
        Property Escalao As String
        Property Anos As Integer
        Property Indice As Integer
        Property Vencimento As Double
        Property DataAlteracao As String
        Property DataMudanca As String
        Property Posicao_Remuneratoria As String
        Public Sub New(PKPessoalEscalao As Integer, FKEscalao As Integer, NomeEscalao As String, AnosEscalao As Integer, IndiceEscalao As Integer, VencimentoEscalao As Double, DataAlteracaoEscalao As String, DataMudancaEscalao As String, PosicaoRemuneratoria As String)
            _PK_PessoalEscalao = PKPessoalEscalao
            _FK_Escalao = FKEscalao
            _Escalao = NomeEscalao
            _Anos = AnosEscalao
            _Indice = IndiceEscalao
            _Vencimento = VencimentoEscalao
            _DataAlteracao = DataAlteracaoEscalao
            _DataMudanca = DataMudancaEscalao
            _Posicao_Remuneratoria = PosicaoRemuneratoria
        End Sub
    End Class

    Public Shared Sub CriaCategoriaProfissionalNaoDocente(ID As Integer, Sigla As String, Categoria As String, CodME As Integer, Vencimento As Double, ListaEscaloes As List(Of DTOEscaloesPessoal))

        Dim strSql As String = ""

        strSql = "SELECT PK_CategoriaProfissional FROM CategoriaProfissional WHERE (PK_CategoriaProfissional = @ID) GROUP BY PK_CategoriaProfissional"
        Dim dtCategoriaProfissional As DataTable = SQL.Q(SubsonicProviderHelpers.Pessoal, strSql, SQL.Parameter("ID", ID))

        Dim sqlParam As String
        Dim dt As DataTable

        If dtCategoriaProfissional.Rows.Count = 0 Then
            sqlParam = ""
            sqlParam = "INSERT INTO CategoriaProfissional (SIGLA, CATEGORIA, Docente, CodME) VALUES (@Sigla, @Categoria, 0, @CodME)"
            SQL.X(SubsonicProviderHelpers.Pessoal, sqlParam, SQL.Parameter("Sigla", Sigla), SQL.Parameter("Categoria", Categoria), SQL.Parameter("CodME", CodME))

            If ID = 0 Then
                sqlParam = "SELECT PK_CategoriaProfissional FROM CategoriaProfissional WHERE (SIGLA = @Sigla) AND (CATEGORIA = @Categoria) AND (Docente = 0) GROUP BY PK_CategoriaProfissional"
                dt = SQL.Q(SubsonicProviderHelpers.Pessoal, sqlParam, SQL.Parameter("Sigla", Sigla), SQL.Parameter("Categoria", Categoria))
                If dt.Rows.Count > 0 Then
                    ID = InovarMais.Core.Extensions.Data.DataRows.Try(dt.Rows(0), "PK_CategoriaProfissional", 0)
                End If
            End If

            sqlParam = "INSERT INTO GrupoEscalao (Pessoal, Grupo, Vencimento, IDGrupo, IDCategoria, Observacoes) VALUES ('ND', @Categoria, @Vencimento, 0, @ID, '')"
            SQL.X(SubsonicProviderHelpers.Pessoal, sqlParam, SQL.Parameter("Categoria", Categoria), SQL.Parameter("Vencimento", Vencimento), SQL.Parameter("ID", ID))

            sqlParam = "SELECT Pk_GrupoEscalao FROM GrupoEscalao WHERE (IDCategoria = @ID) GROUP BY Pk_GrupoEscalao"
            Dim DTExisteGrupoEscalao As DataTable = SQL.Q(SubsonicProviderHelpers.Pessoal, sqlParam, SQL.Parameter("ID", ID))

            If DTExisteGrupoEscalao.Rows.Count Then
                Dim IDGrupoEscalao As Integer = DTExisteGrupoEscalao.Rows(0).Item(0)
                Dim Escaloes As Boolean = VerificaExisteCampoTabela("Escaloes", "PosicaoRemuneratoria")

                For Each escalao In ListaEscaloes
                    Dim sqlEscaloes As String = ""
                    If Escaloes Then
                        sqlEscaloes = "INSERT INTO Escaloes (IDGrupoEscalao, Escalao, Indice, Anos, Vencimento, Adicional, PosicaoRemuneratoria) VALUES (@IDGrupoEscalao, @Escalao, @Indice, @Anos, @Vencimento, 0, @PosicaoRemuneratoria)"
                        SQL.X(SubsonicProviderHelpers.Pessoal, sqlEscaloes, SQL.Parameter("IDGrupoEscalao", IDGrupoEscalao), SQL.Parameter("Escalao", escalao.Escalao), SQL.Parameter("Indice", escalao.Indice), SQL.Parameter("Anos", escalao.Anos), SQL.Parameter("Vencimento", escalao.Vencimento), SQL.Parameter("PosicaoRemuneratoria", escalao.Posicao_Remuneratoria))
                    Else
                        sqlEscaloes = "INSERT INTO Escaloes (IDGrupoEscalao, Escalao, Indice, Anos, Vencimento, Adicional) VALUES (@IDGrupoEscalao, @Escalao, @Indice, @Anos, @Vencimento, 0)"
                        SQL.X(SubsonicProviderHelpers.Pessoal, sqlEscaloes, SQL.Parameter("IDGrupoEscalao", IDGrupoEscalao), SQL.Parameter("Escalao", escalao.Escalao), SQL.Parameter("Indice", escalao.Indice), SQL.Parameter("Anos", escalao.Anos), SQL.Parameter("Vencimento", escalao.Vencimento))
                    End If

                Next

            End If
        End If

    End Sub

    Private Sub InsereIndicesEscalao(ListaEscaloes As List(Of DTOEscaloesPessoal))

        For Each escalao In ListaEscaloes
            Dim strSql As String = ""

            strSql = "SELECT PK_Escaloes FROM Escaloes WHERE (PK_Escaloes = @FKEscalao) AND (Indice = 0) GROUP BY PK_Escaloes"
            Dim dtExisteIndice As DataTable = SQL.Q(SubsonicProviderHelpers.Pessoal, strSql, SQL.Parameter("FKEscalao", escalao.FK_Escalao))

            If dtExisteIndice.Rows.Count = 0 Then
                Dim sqlParam As String = "UPDATE Escaloes SET Indice = @Indice, Vencimento = @Vencimento WHERE (PK_Escaloes = @FKEscalao)"
                SQL.X(SubsonicProviderHelpers.Pessoal, sqlParam, SQL.Parameter("Indice", escalao.Indice), SQL.Parameter("Vencimento", escalao.Vencimento), SQL.Parameter("FKEscalao", escalao.FK_Escalao))
            End If

        Next

    End Sub


    Private Sub ApagaIndiceEscalao(IDEscalao As Integer)
        Dim sqlParam As String = "UPDATE Escaloes SET Indice = 0, Anos = 0, Vencimento = 0 WHERE (PK_Escaloes = @IDEscalao)"
        SQL.X(SubsonicProviderHelpers.Pessoal, sqlParam, SQL.Parameter("IDEscalao", IDEscalao))
    End Sub

    Private Sub MudaNomeCategoriaProfissional(IDCategoria As Integer, IDGrupoEscalao As Integer, NomeCategoria As String)
        Dim sqlParam As String = "UPDATE CategoriaProfissional SET Categoria = @NomeCategoria WHERE (PK_CategoriaProfissional = @IDCategoria)"
        SQL.X(SubsonicProviderHelpers.Pessoal, sqlParam, SQL.Parameter("NomeCategoria", NomeCategoria), SQL.Parameter("IDCategoria", IDCategoria))

        sqlParam = "UPDATE GrupoEscalao SET Grupo = @NomeCategoria WHERE (PK_GrupoEscalao = @IDGrupoEscalao)"
        SQL.X(SubsonicProviderHelpers.Pessoal, sqlParam, SQL.Parameter("NomeCategoria", NomeCategoria), SQL.Parameter("IDGrupoEscalao", IDGrupoEscalao))
    End Sub

    Private Sub CriaNovoVinculo(ID As Integer, CodVinc As Integer, Vinculo As String)
        Dim strSql As String = ""

        strSql = "SELECT PK_MEAcessos FROM ME_Acessos WHERE (PK_MEAcessos = @ID) GROUP BY PK_MEAcessos"
        Dim dtMeAcessos As DataTable = SQL.Q(SubsonicProviderHelpers.Pessoal, strSql, SQL.Parameter("ID", ID))

        If dtMeAcessos.Rows.Count = 0 Then
            Dim sqlParam As String = "INSERT INTO ME_Acessos (CodVinc, Vinculo) VALUES (@CodVinc, @Vinculo)"
            SQL.X(SubsonicProviderHelpers.Pessoal, sqlParam, SQL.Parameter("CodVinc", CodVinc), SQL.Parameter("Vinculo", Vinculo))
        End If

    End Sub

    Private Sub CriaNovoVinculo(ID As Integer, CodVinc As Integer, Abreviatura As String, VinculoIlhas As String, VinculoContinente As String)
        Dim strSql As String = ""

        strSql = "SELECT PK_MEAcessos FROM ME_Acessos WHERE (PK_MEAcessos = @ID) GROUP BY PK_MEAcessos"
        Dim dtMeAcessos As DataTable = SQL.Q(SubsonicProviderHelpers.Pessoal, strSql, SQL.Parameter("ID", ID))

        If dtMeAcessos.Rows.Count = 0 Then
            Dim sqlParam As String = "INSERT INTO ME_Acessos (CodVinc, VinculoIlhas, Abreviatura, VinculoContinente) VALUES (@CodVinc, @VinculoIlhas, @Abreviatura, @VinculoContinente)"
            SQL.X(SubsonicProviderHelpers.Pessoal, sqlParam, SQL.Parameter("CodVinc", CodVinc), SQL.Parameter("VinculoIlhas", VinculoIlhas), SQL.Parameter("Abreviatura", Abreviatura), SQL.Parameter("VinculoContinente", VinculoContinente))
        End If

    End Sub

    Private Sub CriaNovaClassificacaoAvalDesemp(Classificacao As String)
        Dim strSql As String
        Dim dt As DataTable
        Try

            strSql = ""
            strSql = "SELECT  AnoCivil, AnoLectivo, Docente FROM TabelaAvaliacaoDesempenho GROUP BY AnoCivil, AnoLectivo, Docente ORDER BY AnoCivil"
            dt = SQL.Q(SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
            For Each row As DataRow In dt.Rows
                Dim sqlParam As String = ""
                Dim Docente As Integer = 0
                If row.Item("Docente") Then
                    Docente = 1
                    sqlParam = "SELECT PK_TabelaAvaliacaoDesempenho FROM TabelaAvaliacaoDesempenho WHERE (AnoCivil = @AnoCivil) AND (Nota = @Classificacao) AND (Docente <> 0) GROUP BY PK_TabelaAvaliacaoDesempenho"
                Else
                    sqlParam = "SELECT PK_TabelaAvaliacaoDesempenho FROM TabelaAvaliacaoDesempenho WHERE (AnoCivil = @AnoCivil) AND (Nota = @Classificacao) AND (Docente = 0) GROUP BY PK_TabelaAvaliacaoDesempenho"
                End If
                Dim dt2 As DataTable = SQL.Q(SubsonicProviderHelpers.Pessoal, sqlParam, SQL.Parameter("AnoCivil", CInt(row.Item("AnoCivil"))), SQL.Parameter("Classificacao", Classificacao))

                If dt2.Rows.Count = 0 Then
                    sqlParam = "INSERT INTO TabelaAvaliacaoDesempenho (AnoCivil, AnoLectivo, Docente, Nota, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (@AnoCivil, @AnoLectivo, @Docente, @Classificacao, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA')"
                    SQL.X(SubsonicProviderHelpers.Pessoal, sqlParam, SQL.Parameter("AnoCivil", CInt(row.Item("AnoCivil"))), SQL.Parameter("AnoLectivo", CStr(row.Item("AnoLectivo"))), SQL.Parameter("Docente", Docente), SQL.Parameter("Classificacao", Classificacao))
                End If

            Next
        Catch ex As Exception
            EscreveLogErro("Criar Nova Classificação Avaliação Desempenho", ex.Message)
        End Try
    End Sub

    Private Sub AlteraNomeFreguesia(IDFreguesia As Integer, Nome As String)
        Dim fre As New Me_Freguesia(IDFreguesia)
        fre.Freguesia = Nome
        fre.Save()
    End Sub

    Private Sub AlteraNomeEscola(IDEscola As Integer, NomeEscola As String)
        Dim escola As New Me_Escola(IDEscola)
        If escola.IsNew = False Then
            escola.Nome = NomeEscola
            escola.Save()
        End If
    End Sub

    Private Sub CriarNovaEscola(CodAgrupamento As Integer, Ilhas As Boolean, CodEscola As Integer, NomeEscola As String, Sede As String, IDFreguesia As Integer)
        Dim rec As New Me_Escola(Me_Escola.Columns.Cod_Escola, CodEscola)
        If rec.IsNew Then
            rec.Cod_Escola = CodEscola
            rec.Agrup_Id = CodAgrupamento
            rec.Nome = NomeEscola
            rec.Freguesia = CStr(IDFreguesia)
            rec.Ilhas = Ilhas
            rec.Save()
        End If
    End Sub


    Private Sub CriarNovoAgrupamento(CodAgrupamento As Integer, NomeAgrupamento As String, Ilhas As Boolean)
        Dim rec As New Me_Agrupamento(Me_Agrupamento.Columns.Cod_Agrupamento, CodAgrupamento)
        If rec.IsNew Then
            rec.Cod_Agrupamento = CodAgrupamento
            rec.Nome_Agrupamento = NomeAgrupamento
            rec.Ilhas = Ilhas
            rec.Save()
        End If
    End Sub

    Private Sub AlteraNomeVinculo(IDVinculo As Integer, Nome As String)

        Dim Existe As Boolean = VerificaExisteCampoTabela("ME_Acessos", "Vinculo")

        If Existe = True Then
            Dim strSql As String = "UPDATE ME_Acessos SET Vinculo = @Nome WHERE (PK_MEAcessos = @IDVinculo)"
            SQL.X(SubsonicProviderHelpers.Pessoal, strSql, SQL.Parameter("Nome", Nome), SQL.Parameter("IDVinculo", IDVinculo))
        End If
    End Sub

    Private Sub AlteraNomeVinculo(IDVinculo As Integer, NomeIlhas As String, NomeContinente As String)
        Dim strSql As String = "UPDATE ME_Acessos SET VinculoIlhas = @NomeIlhas, VinculoContinente = @NomeContinente WHERE (PK_MEAcessos = @IDVinculo)"
        SQL.X(SubsonicProviderHelpers.Pessoal, strSql, SQL.Parameter("NomeIlhas", NomeIlhas), SQL.Parameter("NomeContinente", NomeContinente), SQL.Parameter("IDVinculo", IDVinculo))
    End Sub

    Private Sub CriaNovoGrupoDocencia(IDGrupo As Integer, CodGrupo As String, NomeGrupo As String, CodME As Integer)

        Try
            Dim grupo As New CodigosGrupo(IDGrupo)

            If grupo.IsNew Then
                grupo.CodGrupo = CodGrupo
                grupo.DescricaoGrupo = NomeGrupo
                grupo.CodME = CodME
                grupo.Save()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub AlteraNomeCategoriaProfissional(IDCategoria As Integer, NomeCategoria As String, CodMe As Integer)

        Dim strSql As String = ""
        strSql = "SELECT PK_CategoriaProfissional FROM CategoriaProfissional WHERE (PK_CategoriaProfissional = @IDCategoria) AND (CATEGORIA = @NomeCategoria) GROUP BY PK_CategoriaProfissional"
        Dim dt As DataTable = SQL.Q(SubsonicProviderHelpers.Pessoal, strSql, SQL.Parameter("IDCategoria", IDCategoria), SQL.Parameter("NomeCategoria", NomeCategoria))


        If dt.Rows.Count = 0 Then
            Dim sqlParam As String = ""
            Dim ParList As New List(Of SqlParameter)

            sqlParam = "UPDATE CategoriaProfissional SET CATEGORIA = @NomeCategoria "
            ParList.Add(SQL.Parameter("NomeCategoria", NomeCategoria))

            If CodMe <> 0 Then
                sqlParam &= ", CodME = @CodMe "
                ParList.Add(SQL.Parameter("CodMe", CodMe))
            End If

            sqlParam &= "WHERE (PK_CategoriaProfissional = @IDCategoria) "
            ParList.Add(SQL.Parameter("IDCategoria", IDCategoria))
            SQL.X(SubsonicProviderHelpers.Pessoal, sqlParam, SQL.EmptyParam, ParList.ToArray)
        End If

    End Sub

    Private Sub AlteraCodMECategoriaProfissional(IDCategoria As Integer, CodME As Integer, CodMeNovo As Integer)
        Dim strSql As String = ""
        strSql = "SELECT PK_CategoriaProfissional FROM CategoriaProfissional WHERE (PK_CategoriaProfissional = @IDCategoria) AND (CodME = @CodME) GROUP BY PK_CategoriaProfissional"
        Dim dt As DataTable = SQL.Q(SubsonicProviderHelpers.Pessoal, strSql, SQL.Parameter("IDCategoria", IDCategoria), SQL.Parameter("CodME", CodME))
        If dt.Rows.Count Then
            strSql = ""
            strSql = "UPDATE CategoriaProfissional SET  CodME = @CodMeNovo WHERE (PK_CategoriaProfissional = @IDCategoria) "
            SQL.X(SubsonicProviderHelpers.Pessoal, strSql, SQL.Parameter("CodMeNovo", CodMeNovo), SQL.Parameter("IDCategoria", IDCategoria))
        End If
    End Sub

    Private Function PrecisaActualizar(VersaoPrograma As Integer) As Boolean


    End Function

End Class

<Serializable()>
Public Class ConfigLogCollection
    Inherits ActiveList(Of ConfigLog, ConfigLogCollection)
#Region "Standard Constructor"
    ''' <summary>
    ''' Default ctor.
    ''' </summary>
    Public Sub New()
        ' Nothing at the present time.
    End Sub
#End Region

    Public Function Filter() As ConfigLogCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As ConfigLog = Me(i)
            For Each w As Where In wheres
                Dim IsMatch As Boolean = False

                Dim prop As PropertyInfo = item.[GetType]().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

                If prop.CanRead Then
                    Dim itemVal As Object = prop.GetValue(item, Nothing)

                    Select Case w.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(itemVal, w.ParameterValue) Then
                                IsMatch = True
                            End If
                    End Select
                End If

                If IsMatch Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
