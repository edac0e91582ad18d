' Keeps Rascunhos rows (key, value, professor) through OrmLite on the IdentDataConnection
' database, and builds a JSON key string from the fields of a DTOHorario. Save looks a row up by
' key and professor, then inserts or overwrites it. GetRascunhoDoProfessor lists a professor's
' rows, and SetRascunhoConsumido removes one by Id. Each method opens and disposes its own
' connection, so no connection or transaction spans two calls.
Imports LorroTix.IdentOrmModel
Imports System.Data
Imports i9.Services
Imports Newtonsoft.Json
Imports ServiceStack.OrmLite
Imports ServiceStack.Text

Namespace LorroTix.DataAcessFactorys
    Partial Public Class RascunhoFactory
        ''' <summary>
        ''' Copies every argument into a DTOHorario and serializes it with ServiceStack.Text, so
        ''' equal arguments give equal strings. Adding, renaming or reordering DTOHorario properties
        ''' changes the output, and strings built before such a change won't match strings built
        ''' after it.
        ''' </summary>
        Public Shared Function GetKeySumarios(vData As Date, vHoraInicio As String, vHoraTermo As String, vNumeroTurno As Integer, vGrupoApoio As String, vFK_Professor As Integer, vFK_Turma As Integer, vFK_Disciplina As Integer, vFK_GrupoOpcaoDisciplinar As Integer, vFK_ActividadeNaoLectiva As Integer, vFK_TipoDisciplina As Integer, vAplicacaoOrigem As Integer, vFK_ProfessorActividadeNaoLectiva As Integer) As String
            Dim ret As New DTOHorario With {
                .Data = vData,
                .HoraInicio = vHoraInicio,
                .HoraTermo = vHoraTermo,
                .NumeroTurno = vNumeroTurno,
                .GrupoApoio = vGrupoApoio,
                .FK_Professor = vFK_Professor,
                .FK_Turma = vFK_Turma,
                .FK_Disciplina = vFK_Disciplina,
                .FK_GrupoOpcaoDisciplinar = vFK_GrupoOpcaoDisciplinar,
                .FK_ActividadeNaoLectiva = vFK_ActividadeNaoLectiva,
                .FK_TipoDisciplina = vFK_TipoDisciplina,
                .AplicacaoOrigem = vAplicacaoOrigem,
                .FK_ProfessorActividadeNaoLectiva = vFK_ProfessorActividadeNaoLectiva
            }

            Return ret.ToJson
        End Function

        Public Shared Function GetRascunhoDoProfessor(idProfessor As Integer) As List(Of Rascunhos)
            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection

                Return db.Select(Of Rascunhos)(Function(x) x.IdProfessor = idProfessor)
            End Using
        End Function


        Public Shared Sub SetRascunhoConsumido(idRascunho As Integer)
            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection

                ' Consuming a row means deleting it. An Id with no row deletes nothing and raises
                ' no error.
                db.Delete(Of Rascunhos)(Function(x) x.Id = idRascunho)
            End Using

        End Sub

        Public Shared Sub Save(key As String, value As String, idProfessor As Integer)
            ' When GetRascunho returns Nothing, a new Rascunhos is created and db.Save inserts it.
            ' Otherwise the returned row is overwritten in place and saved as an update.
            Dim r As Rascunhos = GetRascunho(key, idProfessor)

            If r Is Nothing Then
                r = New Rascunhos
            End If

            r.Chave = key
            r.Valor = value
            r.IdProfessor = idProfessor

            Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
                db.Save(r)
            End Using
        End Sub

        ''' <summary>
        ''' Holds the values that GetKeySumarios serializes, so its property set and order define
        ''' the shape of the key string.
        ''' </summary>
        Public Class DTOHorario
            Public Property Data As DateTime
            Public Property HoraInicio As String
            Public Property HoraTermo As String
            Public Property NumeroTurno As Integer
            Public Property GrupoApoio As String
            Public Property FK_Professor As Integer
            Public Property FK_Turma As Integer
            Public Property FK_Disciplina As Integer
            Public Property FK_GrupoOpcaoDisciplinar As Integer
            Public Property FK_ActividadeNaoLectiva As Integer
            Public Property FK_TipoDisciplina As Integer
            Public Property AplicacaoOrigem As Integer
            Public Property FK_ProfessorActividadeNaoLectiva As Integer


        End Class

    End Class

End Namespace
