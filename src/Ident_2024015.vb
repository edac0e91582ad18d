' Sets the school year of each evaluation instrument inside semester criteria to the year of the
' catalogue instrument with the same code and name, for course offers whose classes start in 2022
' or later. ChildRun reads each offer's first and last class year from the student database, loads
' the matching criteria and the whole catalogue from the Ident database, and resolves every
' instrument through GetInstrumentoOriginal: a forward search over the offer's years first, a
' backward one as fallback. Each criteria record with domains is then saved.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared
Imports LorroTix.IdentOrmModel.CriteriosSemestre
Imports ServiceStack.OrmLite
Imports LorroTix.IdentOrmModel.InstrumentosAvaliacao

Namespace LorroTix
Friend Class Ident_2024015
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2024, 11, 19, 12, 20, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2024.015"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim cursosAnoLectivo As New Dictionary(Of Integer, OfertaCursoAnoLetivo)()

        If SQL.CanConnectTo(BdItem.Alunos) Then
            ' Per offer, the earliest and latest class year; e.g. classes in 2022 and 2024 give
            ' start 2022 and end 2024, while an offer first seen in 2021 is dropped by the outer
            ' filter.
            Dim cursos = SQL.Q(BdItem.Alunos, "SELECT * FROM ( " & vbTab & "SELECT NumeroOfertaCurso, MIN(AnoLectivo) AnoLectivoInicio, MAX(AnoLectivo) AnoLectivoFim " & vbTab & "FROM M_Turma " & vbTab & "GROUP BY NumeroOfertaCurso ) X WHERE AnoLectivoInicio >= 2022",
             SQL.EmptyParam
             )

            ' The query already returns one row per offer, so First just takes it; the keys are
            ' matched against IDCurriculo below.
            cursosAnoLectivo = cursos.ToTypedList(Of OfertaCursoAnoLetivo)().GroupBy(Function(x) x.NumeroOfertaCurso).ToDictionary(Function(k) k.Key, Function(v) v.First())
        End If

        ' An unreachable student database or no qualifying offer leaves the dictionary empty, and
        ' nothing is changed.
        If cursosAnoLectivo Is Nothing OrElse Not cursosAnoLectivo.Any() Then
            Return
        End If

        Using db = IdentDataConnection.DBFactory.OpenDbConnection()
            Dim curriculosIds = cursosAnoLectivo.Select(Function(x) x.Key).ToList()
            Dim todosAnosCriterios As List(Of AnosCriteriosAvaliacaoSemestres) = db.SqlList(Of AnosCriteriosAvaliacaoSemestres)($"SELECT * FROM D_AnosCriteriosAvaliacaoSemestres WHERE AplicacaoOrigem = 1 AND IDCurriculo IN ({String.Join(", ", curriculosIds)})")

            If todosAnosCriterios Is Nothing OrElse Not todosAnosCriterios.Any() Then
                Return
            End If

            ' Loaded once, so each lookup below runs in memory instead of querying per instrument.
            Dim instrumentos = db.SqlList(Of Instrumento)("SELECT CodigoInstrumento, Nome, AnoLectivo FROM D_InstrumentosAvaliacao").OrderByDescending(Function(x) x.AnoLectivo).ToList()

            For Each anCurricular In todosAnosCriterios
                If anCurricular.Dominios Is Nothing OrElse Not anCurricular.Dominios.Any() OrElse Not cursosAnoLectivo.ContainsKey(anCurricular.IDCurriculo) Then
                    Continue For
                End If

                Dim cursoAtual = cursosAnoLectivo(anCurricular.IDCurriculo)

                For Each dominio In anCurricular.Dominios
                    If dominio.Instrumentos Is Nothing OrElse Not dominio.Instrumentos.Any() Then
                        Continue For
                    End If

                    For Each instrumento In dominio.Instrumentos
                        'Tenta ano letivo normal
                        Dim intrumentoOriginal = GetInstrumentoOriginal(instrumentos, cursoAtual.AnoLectivoInicio, cursoAtual.AnoLectivoFim, instrumento.CodigoIntrumento, instrumento.Instrumento, False)

                        If intrumentoOriginal Is Nothing Then
                            'Rebai os resultados com o ano letivo descendente para tentar corrigir
                            intrumentoOriginal = GetInstrumentoOriginal(instrumentos, cursoAtual.AnoLectivoInicio, cursoAtual.AnoLectivoFim, instrumento.CodigoIntrumento, instrumento.Instrumento, True)

                            If intrumentoOriginal Is Nothing Then
                                Continue For
                            End If
                        End If

                        ' Only the year is overwritten; code and name already equal the match.
                        instrumento.AnoLetivo = intrumentoOriginal.AnoLectivo
                    Next
                Next

                ' Saved even when no instrument in it was matched, with a note carrying this
                ' update's version.
                db.Save(anCurricular, "Atualização " & Version())
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Returns the first catalogue entry, year by year, with the same numeric code and exact name,
    ''' or Nothing. Forward tries start to end, e.g. 2022, 2023, 2024; backward tries the start year
    ''' down to the oldest catalogue year, e.g. start 2022 and oldest 2019 tries 2022, 2021, 2020,
    ''' 2019.
    ''' </summary>
    Private Function GetInstrumentoOriginal(instrumentos As List(Of Instrumento), anoLetivoInicio As Integer, anoLetivoFim As Integer, codigoInstrumento As String, nomeInstrumento As String, Optional descendente As Boolean = False) As Instrumento
        Dim intrumentoOriginal As Instrumento = Nothing

        If descendente Then
            ' With no catalogue year older than the start year, the backward search is skipped and
            ' Nothing is returned.
            Dim anoLetivoMaisAntigo As Integer = instrumentos.Min(Function(x) x.AnoLectivo)
            'Reduz os tentativas para a menor questionada para não perder cpu
            If anoLetivoMaisAntigo < anoLetivoInicio Then
                For anoLetivo As Integer = anoLetivoInicio To anoLetivoMaisAntigo Step -1
                    'Tentar percorrer o anterior para encontrar o código do instrumento original
                    intrumentoOriginal = instrumentos.FirstOrDefault(Function(x) x.AnoLectivo = anoLetivo AndAlso x.CodigoInstrumento = CInt(codigoInstrumento) AndAlso x.Nome = nomeInstrumento)

                    If intrumentoOriginal IsNot Nothing Then
                        Exit For
                    End If
                Next
            End If
        Else
            For anoLetivo As Integer = anoLetivoInicio To anoLetivoFim
                'Tentar percorrer o posterior para encontrar o código do instrumento original
                intrumentoOriginal = instrumentos.FirstOrDefault(Function(x) x.AnoLectivo = anoLetivo AndAlso x.CodigoInstrumento = CInt(codigoInstrumento) AndAlso x.Nome = nomeInstrumento)

                If intrumentoOriginal IsNot Nothing Then
                    Exit For
                End If
            Next
        End If

        Return intrumentoOriginal
    End Function

    ''' <summary>
    ''' Row shape for the offer query; its property names match that query's column aliases.
    ''' </summary>
    Private Class OfertaCursoAnoLetivo
        Public Property NumeroOfertaCurso As Integer
        Public Property AnoLectivoInicio As Integer
        Public Property AnoLectivoFim As Integer
    End Class

End Class
End Namespace
