Imports LorroTix.EFAOrmModel
Imports Sumario = LorroTix.EFAOrmModel.Sumario
Imports Matricula = LorroTix.EFAOrmModel.Matricula
Imports ServiceStack.OrmLite

Namespace LorroTix.DataAcessFactorys
Partial Public Class EFASumariosFactory

    ''' <summary>
    ''' One entry per absence on the summary: the student's enrolment in the summary's class, identity,
    ''' evaluation in the summary's module (a new one when there is none) and whether the course
    ''' ended on or before the summary's date.
    ''' </summary>
    Public Shared Function GetAlunosSumario(sumario As Sumario) As List(Of AlunoSumario)
        Dim r As New List(Of AlunoSumario)
        Dim avaliacoes = EFAFactory.GetMatriculaModulos(sumario.IdModulo)
        Using db = EFADataConnection.OpenDbConnection()
            Dim matriculas = db.Where(Of Matricula)(Function(x) x.IdTurma = sumario.IdTurma)
            For Each a In db.Where(Of SumarioAusencia)(Function(x) x.IdSumario = sumario.Id)
                Dim m = matriculas.FirstOrDefault(Function(x) x.IdAluno = a.IdAluno)
                If m Is Nothing Then Continue For
                r.Add(New AlunoSumario With {
                    .Ausencia = a,
                    .Matricula = m,
                    .Ident = New TORMERIO.IdentAluno(a.IdAluno),
                    .Avaliacao = If(avaliacoes.FirstOrDefault(Function(x) x.IdMatricula = m.Id), New MatriculaModulo),
                    .Terminou = m.DataFinalizacaoCurso.HasValue AndAlso m.DataFinalizacaoCurso.Value <= sumario.Data})
            Next
        End Using
        Return r
    End Function

End Class
End Namespace
