' Static methods that add, edit, soft-delete and query lesson annotations, each opening and
' disposing its own database connection, so calls share no state and need no set order.
Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite
Imports SubSonic
Imports i9.Services
Imports LorroTix.Security

Namespace LorroTix.DataAcessFactorys

    Public Class AnotacaoDeAulaFactory

        Public Shared Sub Add(ByVal anotacao As AnotacaoDeAula, ByVal user As String)
            Using db = IdentDataConnection.DBFactory.OpenDbConnection()
                db.Insert(anotacao, user)
            End Using
        End Sub

        Public Shared Sub Edit(ByVal anotacao As AnotacaoDeAula, ByVal user As String)
            Using db = IdentDataConnection.DBFactory.OpenDbConnection()
                ' The cast makes the call bind by the base type, so the Save overload for that
                ' type is used.
                db.Save(CType(anotacao, OrmBaseWithStatus), user)
            End Using
        End Sub

        Public Shared Sub SoftDelete(ByVal anotacao As AnotacaoDeAula, ByVal user As String)
            Using db = IdentDataConnection.DBFactory.OpenDbConnection()
                db.SoftDelete(anotacao, user)
            End Using
        End Sub

        Public Shared Function GetTextByAlunoAndDisciplinaBetweenDates(ByVal idAluno As System.Int32, ByVal idDisciplina As System.Int32, ByVal idGrupo As System.Int32, ByVal idTipo As System.Int32, ByVal dataInicio As DateTime, ByVal dataFim As DateTime) As List(Of String)
            Using db = IdentDataConnection.DBFactory.OpenDbConnection()
                ' A row matches only if its whole span lies inside the range: with the range 1 to
                ' 10, a row running 5 to 10 matches but 5 to 11 does not.
                Dim lista = db.Where(Of AnotacaoDeAula)(Function(x) x.IdAluno = idAluno AndAlso x.IdDisciplina = idDisciplina AndAlso x.IdGrupo = idGrupo AndAlso x.IdTipo = idTipo AndAlso x.DataInicio >= dataInicio AndAlso x.DataFim <= dataFim AndAlso x.DeletedOn = Nothing).ToList()
                ' Only the annotation texts are returned, and the list is empty when no row
                ' matches.
                Return lista.Select(Function(x) x.Anotacao).ToList()
            End Using
        End Function

    End Class

End Namespace
