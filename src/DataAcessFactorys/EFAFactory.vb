Imports LorroTix.EFAOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix.DataAcessFactorys
Partial Public Class EFAFactory

    ''' <summary>
    ''' The enrolment modules of the class module idModulo: those of its class for the same school,
    ''' own or UFCD module, matched as VerificaModuloEmUso does.
    ''' </summary>
    Public Shared Function GetMatriculaModulos(idModulo As Integer) As List(Of MatriculaModulo)
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            Dim tm = db.FirstOrDefault(Of TurmaModulo)(Function(x) x.Id = idModulo)
            If tm Is Nothing Then Return New List(Of MatriculaModulo)
            If tm.IdModuloEscolar > 0 Then Return db.Where(Of MatriculaModulo)(Function(x) x.IdModuloEscolar = tm.IdModuloEscolar AndAlso x.IdTurma = tm.IdTurma)
            If tm.IdModuloProprio > 0 Then Return db.Where(Of MatriculaModulo)(Function(x) x.IdModuloProprio = tm.IdModuloProprio AndAlso x.IdTurma = tm.IdTurma)
            Return db.Where(Of MatriculaModulo)(Function(x) x.IdModuloUFCD = tm.IdModuloUFCD AndAlso x.IdTurma = tm.IdTurma)
        End Using
    End Function

End Class
End Namespace
