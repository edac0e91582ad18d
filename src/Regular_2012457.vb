' Corrects the subject type stored inside the Disciplina JSON of descriptive assessments for 2024.
' The correction runs only if an active repository configuration with an API key exists. The
' students to consider come from the assessment repository table in the students database. Their
' AvaliacaoDescritiva rows are grouped by class and by JSON text. The expected type for each group
' is looked up in the curricular matrix of that class, and rows whose JSON disagrees are written
' back with the corrected type.
Imports ServiceStack.OrmLite
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Extensions.Collections
Imports InovarMais.Core.Extensions.Data
Imports i9.Services


Namespace LorroTix
Friend Class Regular_2012457
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Shape of the persisted repository configuration; only ApiKey and Ativo are read, and both
    ''' gate whether ChildRun does any work.
    ''' </summary>
    Private Class Model
        Public Property ApiKey As String
        Public Property Ativo As Boolean
    End Class

    ''' <summary>
    ''' One row read from AvaliacaoDescritiva; Disciplina holds JSON text that may be replaced in
    ''' memory and then written back by Id.
    ''' </summary>
    Private Class AvaliacaoTurmaDisciplina
        Public Property Id As Integer
        Public Property Turma As String
        Public Property Disciplina As String
    End Class

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Inovar
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.457"
    End Function

    ''' <summary>
    ''' Shape of the JSON stored in AvaliacaoDescritiva.Disciplina; IdDisciplina and IdGrupo drive
    ''' the lookup, and IdTipo is the value that gets corrected.
    ''' </summary>
    Private Class Disciplina
        Public Property IdDisciplina As Integer
        Public Property IdGrupo As Integer
        Public Property IdTipo As Integer
    End Class

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(year:=2024, month:=11, day:=13, hour:=19, minute:=0, second:=0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        'Lê o model da chave ApiKey do Repositório de Avaliações
        Dim ok = VerificaExisteTabela("_NewModelPersistence", SQL.GetConnectionString(BdItem.Configuracies))
        ' Without the persistence table the configuration cannot be read, so the update ends
        ' without changing anything.
        If Not ok Then
            Exit Sub
        End If

        Dim cfg As Model = Utils.NewModelPersistence.DeSerializeModel(Of Model)("RepositorioAvaliacoes_Config")
        ' Work goes on only when the configuration exists, its ApiKey is not blank and it is
        ' marked active.
        If cfg Is Nothing OrElse String.IsNullOrWhiteSpace(cfg.ApiKey) OrElse Not cfg.Ativo Then
            Exit Sub
        End If

        Dim alunoIds As New List(Of Integer)
        Using scope As IDbConnection = AlunosDataConnection.DBFactory.OpenDbConnection()
            If Not scope.TableExists("D_RepositorioAvaliacao") Then
                Exit Sub
            End If

            ' Distinct students with 2024 repository records that are not deleted, have a positive
            ' student id and carry a subject synthesis.
            Dim expression = scope.CreateExpression(Of AlunosOrmModel.RepositorioAvaliacao) _
                .SelectDistinct(Function(x) x.IdAlunoAvaliacoes) _
                .Where(Function(x) x.DeletedOn = Nothing) _
                .[And](Function(x) x.AnoLetivo = 2024) _
                .[And](Function(x) x.IdAlunoAvaliacoes > 0) _
                .[And](Function(x) x.SinteseDisciplina IsNot Nothing)

            alunoIds = scope.SqlList(Of Integer)(expression.ToSelectStatement())
        End Using

        ' This check also keeps the IN list in the next query from being empty.
        If Not alunoIds.Any Then
            Exit Sub
        End If

        'Variáveis
        Dim sqlText = $"select DISTINCT Id, Turma, Disciplina FROM AvaliacaoDescritiva " &
                  $" WHERE DeletedOn IS NULL AND AnoLectivo = 2024 AND AplicacaoOrigem = 2" &
                  $" AND Ano IN (14,15,16)" &
                  $" AND Aluno IN {$"({alunoIds.ToCsv()})"}"

        Dim query = SQL.Q(BdItem.Inovar, sqlText, SQL.EmptyParam)

        Dim avaliacoes As List(Of AvaliacaoTurmaDisciplina) = query.ToTypedList(Of AvaliacaoTurmaDisciplina)()
        If avaliacoes Is Nothing OrElse Not avaliacoes.Any() Then Exit Sub

        Dim toUpdate As New List(Of AvaliacaoTurmaDisciplina)

        ' Grouping by class and then by the raw JSON text means each distinct subject text runs
        ' the lookup once per class. The result then applies to every row sharing that text.
        For Each gturma In avaliacoes.GroupBy(Function(x) x.Turma)
            Dim turmaId As String = gturma.FirstOrDefault.Turma
            For Each gdisciplina In gturma.GroupBy(Function(x) x.Disciplina)
                Dim avaliacao = gdisciplina.FirstOrDefault
                Dim disciplinaJson As String = avaliacao.Disciplina
                If String.IsNullOrWhiteSpace(disciplinaJson) Then
                    Continue For
                End If

                Dim jsonSerializer As New ServiceStack.Text.JsonSerializer(Of Disciplina)()
                Dim dadosDisciplina As Disciplina = jsonSerializer.DeserializeFromString(disciplinaJson)

                Dim IdLancar As Integer
                If dadosDisciplina Is Nothing Then
                    Continue For

                End If

                Dim idDisciplina = dadosDisciplina.IdDisciplina
                Dim idGrupo = dadosDisciplina.IdGrupo
                Dim idTipoJson = dadosDisciplina.IdTipo

                ' The expected type comes from the correspondence table joined to the matrix
                ' offered to this class for the same subject and option group; no match leaves the
                ' rows untouched.
                Dim idTipoDisciplina As Integer? = DALENSINOBASICO.DB.Select(DALENSINOBASICO.CorrespondenciaTipoDisciplinasSecundario.Columns.Fk_TipoDisciplina & " AS idTipoDisciplina ") _
                    .From(DALENSINOBASICO.MatrizCurricular.Schema) _
                    .InnerJoin(DALENSINOBASICO.OfertaCurricular.Fk_MatrizCurricularColumn, DALENSINOBASICO.MatrizCurricular.Pk_MatrizCurricularColumn) _
                    .InnerJoin(DALENSINOBASICO.CorrespondenciaTipoDisciplinasSecundario.Fk_MatrizCurricularColumn, DALENSINOBASICO.MatrizCurricular.Pk_MatrizCurricularColumn) _
                    .Where(DALENSINOBASICO.MatrizCurricular.Columns.Fk_Disciplina).IsEqualTo(idDisciplina) _
                    .[And](DALENSINOBASICO.MatrizCurricular.Columns.Fk_GrupoOpcaoDisciplinar).IsEqualTo(idGrupo) _
                    .[And](DALENSINOBASICO.OfertaCurricular.Columns.Fk_Turma).IsEqualTo(turmaId) _
                    .ExecuteScalar(Of Integer?)()

                If Not idTipoDisciplina.HasValue Then
                    Continue For
                End If

                IdLancar = idTipoDisciplina.Value

                ' For example, JSON IdTipo 3 with a lookup of 3 is skipped, while a lookup of 5
                ' rewrites the JSON with IdTipo 5 for all rows in the group.
                If IdLancar = idTipoJson Then
                    Continue For
                End If

                dadosDisciplina.IdTipo = IdLancar
                ' Serialized once and shared by every row of the group, so identical input text
                ' yields identical corrected text.
                Dim novaDisciplina As String = jsonSerializer.SerializeToString(dadosDisciplina)
                For Each item In gdisciplina
                    item.Disciplina = novaDisciplina
                    toUpdate.Add(item)
                Next

            Next
        Next

        ' Each changed row is updated by its own parameterized statement keyed on Id, so the JSON
        ' text is never spliced into SQL.
        For Each pk In toUpdate
            SQL.X(BdItem.Inovar,
                  "UPDATE AvaliacaoDescritiva SET Disciplina = @disciplina WHERE Id = @id",
                  SQL.Parameter(Of Integer)("id", pk.Id),
                  SQL.Parameter(Of String)("disciplina", pk.Disciplina)
                  )
        Next

    End Sub

End Class
End Namespace
