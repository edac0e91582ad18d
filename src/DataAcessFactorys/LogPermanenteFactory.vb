' Stores and lists permanent log entries in the Ident database through OrmLite. The convenience
' Save overload builds an entry from the user, text and type and hands it to the entity Save,
' which writes it and fills in the id. TiposLog supplies the fixed type keys that callers pass as
' the type.
Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix.DataAcessFactorys

  Public Class LogPermanenteFactory

    Public Shared Function GetAll() As List(Of LogPermanente)
      Using identDb As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
        Dim lista = identDb.Select(Of LogPermanente)()
        'NOTA: REMOVER OS REGISTOS DO i9_SERVICE 
        lista.RemoveAll(Function(x) x.CreatedBy.ToUpper.Contains("I9_"))
        Return lista
      End Using
    End Function

    Public Shared Sub Save(org As LogPermanente)
      Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
        db.Save(Of LogPermanente)(org)
        ' If the id is still 0 after Save, the key is read with GetLastInsertId on the same
        ' connection and written back onto the caller's object.
        If org.Id = 0 Then
          org.Id = db.GetLastInsertId
        End If
      End Using
    End Sub

    Public Shared Sub Save(user As String, log As String, tipo As String)
      Dim logp As New LogPermanente
      logp.CreatedBy = user
      logp.TipoLog = tipo
      ' CreatedOn uses the server's local clock (Now), not UTC.
      logp.CreatedOn = Now
      logp.LogValue = log
      Save(logp)
    End Sub

    ''' <summary>
    ''' Type keys are stored exactly as given in TipoLog, and their formats differ, so callers
    ''' should use these constants instead of retyping the strings.
    ''' </summary>
    Public Class TiposLog
      Public Const MigracaoTurmas As String = "6C71B2A215FB405F89DD75689D5848E9"
      Public Const AgrupamentosEscolasMISI As String = "2F1B6543E0CB40309AD6A799700EA38C"
      Public Const MatriculaNumProcessoComFaturasPorPagar As String = "319926EC8CC74783B4BF3938A6E44D69"
      Public Const ImportacaoDiplomaCertificado As String = "861918F9-4ECF-4A20-A0DF-C98665ED23AE"
      Public Const IGEFE_AtivarExpAutomatica As String = "F49BD17A-6E60-4CE6-A6C4-E703B4F712F6"
      Public Const Utilizadores_RolesChanged As String = "3dda8be1-511c-412a-85cb-bd0892c6171d"
      Public Const AlterarAnosCreche As String = "858513CD-4AA0-4A2A-B260-1A072CF84CD7"
      Public Const EliminarPercursoManual As String = "52D6180B-11CD-4A2A-8F26-7F494F27B063"
      Public Const DisponibilidadeAnosLetivosAlunosConsulta As String = "9457E468-4507-42A5-BF00-7A6C3CD88E3B"
      Public Const ComunicacaoSupervisorExterna As String = "9DF428FB-28DC-4BA5-92F4-3816433F410F"
      Public Const TratarSituacaoMatriculaAluno As String = "A7548434-BF42-4E26-AEC0-3CCFA437F498"
      Public Const AlterarAlineaAverbamento As String = "ABCDA443-E927-49D8-9C69-1738B04235E3"
      Public Const AlterarMatrizArtistico As String = "ARTISTICO#MATRIZ#ALTERACAO#MANUAL"
      Public Const AtribuirNumeroInternoConfiguracao As String = "ATRIBUIR#NUMERO#INTERNO#CONFIGURACAO"
      Public Const AlterarPasswordEmailFalhado As String = "ALTERAR#PASSWORD#EMAIL#FALHADO"
      Public Const AlterarRegrasPasswords As String = "ALTERAR#REGRAS#PASSWORDS"
      Public Const ImportacaoDocentes As String = "IMPORTACAO_DOCENTES_INOVARALUNOS"
    End Class

  End Class

End Namespace
