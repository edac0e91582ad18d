' Reads and writes yearly structures, their minutes and each minute's participant and
' other-element rows through OrmLite. Most public methods open their own connection and close it
' on exit, while private helpers take an already open connection so that one connection serves a
' whole read. Saving a minute writes the minute first, then replaces its child rows by deleting
' them all and inserting new ones. Deleting a minute removes the child rows before the minute
' inside a transaction. Participation queries combine two joins with UNION, so a user counts
' whether listed as a participant or as an other element.
Imports System.Linq.Expressions
Imports ServiceStack.OrmLite
Imports LorroTix.IdentOrmModel
Imports LorroTix.Models
Imports LorroTix.Utils

Namespace LorroTix.DataAcessFactorys

    Public Class AtasOutrasFactory

        ''' <summary>
        ''' Copies the previous school year's structures into anoLetivoTo and returns how many were
        ''' inserted. Ok is False only when the source year has no structures; when every structure
        ''' already exists, the result is Ok with zero.
        ''' </summary>
        Public Shared Function ImportarEstruturas(anoLetivoTo As Integer, user As String, ip As String) As Result
            ' The audit string is built once and stamped on every inserted row.
            Dim strUser = UtilService.BuildBySubSonic(user, ip, 250)
            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection()

                ' The source is always the year immediately before the target: importing into 2024
                ' reads 2023.
                Dim anoLetivoFrom = anoLetivoTo - 1
                Dim listToImport = db.Select(Of AtasOutras_Estrutura)(Function(x) x.AnoLetivo = anoLetivoFrom)
                If Not listToImport.Any() Then
                    Return New Result With {.Ok = False, .Mensagem = "Não existem estruturas a importar."}
                End If

                Dim listActuais = db.Select(Of AtasOutras_Estrutura)(Function(x) x.AnoLetivo = anoLetivoTo)

                Dim total = 0
                For Each est In listToImport
                    Dim designacao = Trim(est.Designacao).ToUpper()
                    ' Matching ignores case and surrounding spaces: " Conselho " in the source is
                    ' skipped when "CONSELHO" already exists in the target year. The check is made
                    ' only against rows loaded before the loop.
                    If listActuais.Any(Function(x) Trim(x.Designacao).ToUpper = designacao) Then Continue For
                    ' The key is cleared so the row is inserted as a new record under the target
                    ' year, and the source-year row is left untouched.
                    est.Id = 0
                    est.AnoLetivo = anoLetivoTo
                    est.User = strUser
                    db.Insert(est)
                    total += 1
                Next

                Return New Result With {.Ok = True, .Mensagem = $"Foram importadas {total} estruturas."}
            End Using
        End Function

#Region " ESTRUTURAS PERMANENTES "

        ''' <summary>
        ''' True only when the structure with this id names this user as its president.
        ''' </summary>
        Public Shared Function IsPresidenteEstrutura(idEstrutura As Integer, idUtilizador As Integer) As Boolean
            Return IdentDataConnection.Any(Of AtasOutras_Estrutura)(Function(x) x.Id = idEstrutura AndAlso x.IdUtilizadorPresidente = idUtilizador)
        End Function

        Public Shared Function GetIdPresidente(idEstrutura As Integer) As Integer
            Return IdentDataConnection.GetScalar(Of AtasOutras_Estrutura, Integer)(Function(x) x.IdUtilizadorPresidente, Function(w) w.Id = idEstrutura)
        End Function

        Public Shared Function [Get](anoLetivo As Integer) As List(Of AtasOutras_Estrutura)
            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection()
                Return db.Select(Of AtasOutras_Estrutura)(Function(x) x.AnoLetivo = anoLetivo)
            End Using
        End Function

        Public Shared Function GetById(idEstrutura As Integer) As AtasOutras_Estrutura
            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection()
                Return db.FirstOrDefault(Of AtasOutras_Estrutura)(Function(x) x.Id = idEstrutura)
            End Using
        End Function

        Public Shared Function GetEstruturasPresidente(anoLetivo As Integer, idUtilizador As Integer) As List(Of AtasOutras_Estrutura)
            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection()
                Return db.Select(Of AtasOutras_Estrutura)(Function(x) x.AnoLetivo = anoLetivo AndAlso x.IdUtilizadorPresidente = idUtilizador)
            End Using
        End Function

        ''' <summary>
        ''' Appends the president to the structure's participant list and returns that same list. It
        ''' holds every listed participant plus the president, with no duplicate check.
        ''' </summary>
        Public Shared Function GetParticipantesEstrutura(idEstrutura As Integer) As List(Of Integer)
            Dim est = GetById(idEstrutura)
            Dim lst = est.ParticipantesIdsUtilizadores
            lst.Add(est.IdUtilizadorPresidente)
            Return lst
        End Function


        Public Shared Sub Save(obj As AtasOutras_Estrutura, user As String)
            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection()
                db.Save(obj, user)
            End Using
        End Sub

        Public Shared Sub DeleteEstrutura(obj As AtasOutras_Estrutura)
            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection()
                db.Delete(obj)
            End Using
        End Sub


        ''' <summary>
        ''' True when at least one minute references the structure.
        ''' </summary>
        Public Shared Function EstruturaTemAtas(idEstrutura As Integer) As Boolean
            Return IdentDataConnection.Any(Of AtasOutras_Ata)(Function(x) x.IdEstruturaAta = idEstrutura)
        End Function

#End Region

#Region " ATAS "

        ''' <summary>
        ''' The minute is saved first because both child tables below are keyed by ata.Id.
        ''' </summary>
        Public Shared Sub SaveAta(ata As AtasOutras_Ata, user As String)
            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection()
                db.Save(ata, user)

                ' Participants are replaced wholesale, so an empty Participantes list leaves the
                ' minute with no participant rows.
                db.Delete(Of AtasOutras_Participante)(Function(x) x.IdAta = ata.Id)
                If ata.Participantes.Any Then
                    Dim lst = From z In ata.Participantes Select New AtasOutras_Participante With {.IdAta = ata.Id, .IdUtilizador = z}
                    db.InsertAll(lst)
                End If

                db.Delete(Of AtasOutras_OutrosElementos)(Function(x) x.IdAta = ata.Id)
                ' Each other element gets Id 0 and the current minute id, so it is saved as a new
                ' row after the old rows were deleted.
                For Each ele In ata.OutrosElementos
                    ele.Id = 0
                    ele.IdAta = ata.Id
                    db.Save(ele, user)
                Next
            End Using
        End Sub

        ''' <summary>
        ''' Child rows go before the minute inside one transaction. Any exception rolls everything
        ''' back and returns False, so a minute is never left half deleted.
        ''' </summary>
        Public Shared Function DeleteAta(idAta As Integer) As Boolean
            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection()
                Using trans = db.OpenTransaction()
                    Try
                        db.Delete(Of AtasOutras_Participante)(Function(x) x.IdAta = idAta)
                        db.Delete(Of AtasOutras_OutrosElementos)(Function(x) x.IdAta = idAta)
                        db.DeleteByIdParam(Of AtasOutras_Ata)(idAta)
                        trans.Commit()
                        Return True
                    Catch ex As Exception
                        trans.Rollback()
                        Return False
                    End Try
                End Using
            End Using
        End Function

        Public Shared Function GetAtaById(id As Integer) As AtasOutras_Ata
            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection()
                Dim obj = db.FirstOrDefault(Of AtasOutras_Ata)(Function(x) x.Id = id)
                ' Child rows are loaded with the same open connection before it is closed.
                GetAndFillElementosAta(obj, db)
                Return obj
            End Using
        End Function

        Public Shared Function GetAtas(idEstrutura As Integer) As List(Of AtaSimples)
            Return GetAtasListagem(Function(x) x.IdEstruturaAta = idEstrutura)
        End Function

        Private Shared Function GetAtasListagem(where As Expression(Of Func(Of AtasOutras_Ata, Boolean))) As List(Of AtaSimples)
            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection()
                Return GetAtasListagem(db, where)
            End Using
        End Function

        ''' <summary>
        ''' Projects only the listing columns and maps them straight onto AtaSimples, so full minute
        ''' rows are not loaded. The caller's filter is appended to the same statement; GetAtas
        ''' passes a structure-id filter.
        ''' </summary>
        Private Shared Function GetAtasListagem(db As IDbConnection, where As Expression(Of Func(Of AtasOutras_Ata, Boolean))) As List(Of AtaSimples)
            Dim listagemExp = db.CreateExpression(Of AtasOutras_Ata).Select(Function(x) New With {x.Id, x.Data, x.Encerrada, x.IdEstruturaAta, x.IdUtilizadorPresidente, x.IdsAnexos})
            listagemExp.Where(where)
            Return db.SqlList(Of AtaSimples)(listagemExp.ToSelectStatement())
        End Function

        Private Shared Sub GetAndFillElementosAta(ByRef ata As AtasOutras_Ata, db As IDbConnection)
            Dim idAta = ata.Id
            ' Copied to a local so the lambda captures a plain integer rather than the object's
            ' property.
            ata.OutrosElementos = db.Select(Of AtasOutras_OutrosElementos)(Function(x) x.IdAta = idAta)
            ata.Participantes = GetIdsUserParticipantesAta(idAta, db)
        End Sub

        ''' <summary>
        ''' Fills each minute in place and returns the same list instance.
        ''' </summary>
        Private Shared Function GetAndFillElementosAtas(atas As List(Of AtasOutras_Ata), db As IDbConnection) As List(Of AtasOutras_Ata)
            For Each ata In atas
                GetAndFillElementosAta(ata, db)
            Next
            Return atas
        End Function

        Public Shared Function GetIdsUserParticipantesAta(idAta As Integer) As List(Of Integer)
            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection()
                Return GetIdsUserParticipantesAta(idAta, db)
            End Using
        End Function

        Public Shared Function GetIdsUserParticipantesAta(idAta As Integer, db As IDbConnection) As List(Of Integer)
            ' Builds a SELECT of user ids from the participant table for one minute and returns
            ' just those ids.
            Dim exp = db.CreateExpression(Of AtasOutras_Participante)().Select(Function(x) x.IdUtilizador).Where(Function(x) x.IdAta = idAta)
            Return db.SqlList(Of Integer)(exp.ToSelectStatement)
        End Function

        Public Shared Sub SaveParticipantesAta(idAta As Integer, idsUsersParticipantes As List(Of Integer))
            ' Nothing means "leave participants unchanged", whereas an empty list deletes them
            ' all.
            If idsUsersParticipantes Is Nothing Then Exit Sub
            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection()

                db.Delete(Of AtasOutras_Participante)(Function(x) x.IdAta = idAta)
                If idsUsersParticipantes.Any Then
                    Dim lst = From z In idsUsersParticipantes Select New AtasOutras_Participante With {.IdAta = idAta, .IdUtilizador = z}
                    db.InsertAll(lst)
                End If
            End Using
        End Sub

#End Region


#Region " OUTRAS "
        Public Shared Function GetEstruturasParticipanteAtas(anoLetivo As Integer, idUtilizador As Integer) As List(Of AtasOutras_Estrutura)
            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection()
                Dim ids = GetIdsEstruturasParticipante(anoLetivo, idUtilizador, db)
                ' Returns early with an empty list when the user appears in no minute, so GetByIds
                ' is never called with an empty id list.
                If Not ids.Any Then Return New List(Of AtasOutras_Estrutura)
                Return db.GetByIds(Of AtasOutras_Estrutura)(ids)
            End Using
        End Function

        Private Shared Function GetIdsEstruturasParticipante(anoLetivo As Integer, idUtilizador As Integer, db As IDbConnection) As List(Of Integer)
            ' Passing Nothing for idEstrutura means no structure filter is added.
            Return GetFieldFromAtasByParticipante(Of Integer)(Function(x) x.IdEstruturaAta, anoLetivo, Nothing, idUtilizador, db)
        End Function
        Private Shared Function GetIdsAtasParticipante(anoLetivo As Integer, idEstrutura As Integer, idUtilizador As Integer, db As IDbConnection) As List(Of Integer)
            Return GetFieldFromAtasByParticipante(Of Integer)(Function(x) x.Id, anoLetivo, idEstrutura, idUtilizador, db)
        End Function
        ''' <summary>
        ''' Returns the chosen minute column for minutes whose structure belongs to anoLetivo and
        ''' that list the user either as a participant or as an other element. For example, user 7
        ''' is a participant in minute 10 and an other element in minute 12, both under structure 3.
        ''' Asked for structure ids, it returns 3 once, because UNION removes duplicates. Asked for
        ''' minute ids, it returns 10 and 12.
        ''' </summary>
        Private Shared Function GetFieldFromAtasByParticipante(Of T)(field As Expression(Of Func(Of AtasOutras_Ata, Object)),
                                                                     anoLetivo As Integer,
                                                                     idEstrutura As Integer?,
                                                                     idUtilizador As Integer, db As IDbConnection) As List(Of T)
            ' First branch: minute joined to its structure and to its participant rows, filtered
            ' by the structure's year and the user.
            Dim exp As JoinSqlBuilder(Of AtasOutras_Ata, AtasOutras_Ata) =
                New JoinSqlBuilder(Of AtasOutras_Ata, AtasOutras_Ata)().Select(Of AtasOutras_Ata)(field _
                      ).Join(Of AtasOutras_Ata, AtasOutras_Estrutura)(Function(x) x.IdEstruturaAta, Function(z) z.Id _
                      ).Join(Of AtasOutras_Ata, AtasOutras_Participante)(Function(x) x.Id, Function(z) z.IdAta _
                      ).Where(Of AtasOutras_Estrutura)(Function(x) x.AnoLetivo = anoLetivo _
                      ).And(Of AtasOutras_Participante)(Function(x) x.IdUtilizador = idUtilizador).SelectDistinct

            ' Second branch: the same join shape, but through the other-elements table, so users
            ' recorded only there are also found.
            Dim exp2 As JoinSqlBuilder(Of AtasOutras_Ata, AtasOutras_Ata) =
               New JoinSqlBuilder(Of AtasOutras_Ata, AtasOutras_Ata)().Select(Of AtasOutras_Ata)(field _
                     ).Join(Of AtasOutras_Ata, AtasOutras_Estrutura)(Function(x) x.IdEstruturaAta, Function(z) z.Id _
                     ).Join(Of AtasOutras_Ata, AtasOutras_OutrosElementos)(Function(x) x.Id, Function(z) z.IdAta _
                     ).Where(Of AtasOutras_Estrutura)(Function(x) x.AnoLetivo = anoLetivo _
                     ).And(Of AtasOutras_OutrosElementos)(Function(x) x.IdUtilizador = idUtilizador).SelectDistinct

            If idEstrutura.HasValue Then
                ' The structure filter is added to both branches so that the two halves of the
                ' UNION select the same set of minutes.
                exp.And(Of AtasOutras_Estrutura)(Function(x) x.Id = idEstrutura)
                exp2.And(Of AtasOutras_Estrutura)(Function(x) x.Id = idEstrutura)
            End If

            ' Both branches select the same single column, which UNION needs. The union also makes
            ' the combined result distinct.
            Dim sql = exp.ToSql() & " UNION " & exp2.ToSql()
            Return db.SqlList(Of T)(sql)
        End Function

#End Region

    End Class

End Namespace
