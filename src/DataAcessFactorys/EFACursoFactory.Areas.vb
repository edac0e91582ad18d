Imports LorroTix.EFAOrmModel

Namespace LorroTix.DataAcessFactorys
Partial Public Class EFACursoFactory

    ''' <summary>
    ''' The areas of the given course modules, in the order their first module comes, each with the
    ''' sum of its modules' hours.
    ''' </summary>
    Public Shared Function GetAreasCurso(lModulos As List(Of CursoProprioModulo)) As List(Of Tuple(Of CursoProprioArea, Integer))
        Dim r As New List(Of Tuple(Of CursoProprioArea, Integer))
        For Each g In lModulos.GroupBy(Function(x) x.IdCursoProprioArea)
            Dim area = GetAreaById(g.Key)
            If area Is Nothing Then Continue For
            r.Add(Tuple.Create(area, g.Sum(Function(x) x.Carga)))
        Next
        Return r
    End Function

    ''' <summary>
    ''' As GetAreasCurso, counting only the course modules whose ids are in lIdModulo.
    ''' </summary>
    Public Shared Function GetAreasCursoAndUnidade(idCurso As Integer, lIdModulo As List(Of Integer)) As List(Of Tuple(Of CursoProprioArea, Integer))
        Return GetAreasCurso(GetUnidades(idCurso).FindAll(Function(x) lIdModulo.Contains(x.Id)))
    End Function

    ''' <summary>
    ''' Pairs each module of the class with its course module, for the course modules of area idArea.
    ''' </summary>
    Public Shared Function GetModulosAreaTurma(idTurma As Integer, lModulos As List(Of CursoProprioModulo), idArea As Integer) As List(Of Tuple(Of TurmaModulo, CursoProprioModulo))
        Dim r As New List(Of Tuple(Of TurmaModulo, CursoProprioModulo))
        For Each tm In EFAFactory.GetModulosTurmaByIdTurma(idTurma)
            Dim m = lModulos.FirstOrDefault(Function(x) x.Id = tm.IdModuloProprio AndAlso x.IdCursoProprioArea = idArea)
            If m IsNot Nothing Then r.Add(Tuple.Create(tm, m))
        Next
        Return r
    End Function

End Class
End Namespace
