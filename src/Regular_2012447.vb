' Shrinks eight text columns of the Avaliacao table by copying them into new, shorter columns and
' swapping those in. The flow adds the "2" columns, copies every row with TryUpdate and
' spot-checks the copy with CheckUpdated. It then drops the old columns, renames the copies to the
' old names and rebuilds the index. A failed copy or check is emailed through SendEmail and
' returns before any column is dropped, so the original data stays. Any other exception is also
' emailed and then rethrown.
Imports i9.Services
Imports System.Data.SqlClient
Imports ServiceStack.OrmLite
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports InovarMais.Core.Extensions.Data
Imports LorroTix.Utils

Namespace LorroTix
Class Regular_2012447
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Properties"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Aluno
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.447"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2024, 2, 14, 15, 30, 0)
        End Get
    End Property

#End Region 'Properties

#Region "Methods"

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        'sqlServer check
        Try
            ' COL_LENGTH gives the defined length in bytes of Avaliacao.Professor, and that value
            ' decides whether the migration runs.
            Dim sqllen As Integer = SQL.Q(BdItem.Aluno, "select cast(COL_LENGTH('Avaliacao', 'Professor') as int)", SQL.EmptyParam).FirstCell(Of Integer)(8000)

            ' This check makes the step repeatable. Once the 10-character Professor column has
            ' replaced the old one, COL_LENGTH returns 10, and because 10 > 10 is false nothing
            ' runs again.
            If sqllen > 10 Then
                CriaCampo("Professor2", "Avaliacao", BDs.DataType.VARCHAR_10, Nothing)
                CriaCampo("Aluno2", "Avaliacao", BDs.DataType.VARCHAR_10, Nothing)
                CriaCampo("Turma2", "Avaliacao", BDs.DataType.VARCHAR_10, Nothing)
                CriaCampo("Ano2", "Avaliacao", BDs.DataType.VARCHAR_10, Nothing)
                CriaCampo("Modulo2", "Avaliacao", BDs.DataType.VARCHAR_10, Nothing)
                CriaCampo("Momento2", "Avaliacao", BDs.DataType.VARCHAR_10, Nothing)
                ' Disciplina and Actividade get 255 characters; the other six copies get 10.
                CriaCampo("Disciplina2", "Avaliacao", BDs.DataType.VARCHAR_255, Nothing)
                CriaCampo("Actividade2", "Avaliacao", BDs.DataType.VARCHAR_255, Nothing)

                ' The copy and the check both run while the old and new columns coexist. Only
                ' after both pass are the originals dropped.
                Dim update = TryUpdate(True)
                If Not update.Item1 Then
                    SendEmail(update.Item2)
                    Return
                End If

                Dim checkupdated = Me.CheckUpdated()
                If Not checkupdated Then
                    SendEmail("CheckUpdated")
                    Return
                End If

                ' Drops come before renames because each copy takes the name its original frees.
                EliminaCampo("Professor", "Avaliacao")
                EliminaCampo("Aluno", "Avaliacao")
                EliminaCampo("Turma", "Avaliacao")
                EliminaCampo("Ano", "Avaliacao")
                EliminaCampo("Modulo", "Avaliacao")
                EliminaCampo("Momento", "Avaliacao")
                EliminaCampo("Disciplina", "Avaliacao")
                EliminaCampo("Actividade", "Avaliacao")

                AlteraNomeCampoNaTabela("Avaliacao", "Professor2", "Professor")
                AlteraNomeCampoNaTabela("Avaliacao", "Aluno2", "Aluno")
                AlteraNomeCampoNaTabela("Avaliacao", "Turma2", "Turma")
                AlteraNomeCampoNaTabela("Avaliacao", "Ano2", "Ano")
                AlteraNomeCampoNaTabela("Avaliacao", "Modulo2", "Modulo")
                AlteraNomeCampoNaTabela("Avaliacao", "Momento2", "Momento")
                AlteraNomeCampoNaTabela("Avaliacao", "Disciplina2", "Disciplina")
                AlteraNomeCampoNaTabela("Avaliacao", "Actividade2", "Actividade")

                ' A failed index creation only sends an email; by this point the column swap is
                ' already done and is not undone.
                Try
                    CriaIndex("Avaliacao", "Idx_Avaliacao_AlunoTurma", {"DeletedOn", "AplicacaoOrigem", "Aluno", "Turma", "Momento", "Disciplina", "Actividade"}, {"Data", "Nota", "AnoLectivo", "NotaId", "Escola", "NotaFantasia", "Matricula", "Professor", "Ano", "Modulo"})
                Catch ex As Exception
                    SendEmail("Index:" & ex.ToString)
                End Try

            End If

        Catch ex As Exception
            SendEmail("Geral:" & ex.ToString)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Compares the newest five rows by Id, pairing each original column with its copy, and returns
    ''' False on any mismatch. An empty table returns True, since there is nothing to compare.
    ''' </summary>
    Private Function CheckUpdated() As Boolean

        Dim ultimasAvaliacoes = SQL.Q(BdItem.Aluno, "select top (5) * from avaliacao order by Id desc", SQL.EmptyParam)
        If ultimasAvaliacoes.Rows.Count = 0 Then
            Return True
        End If

        For Each dr As DataRow In ultimasAvaliacoes.Rows
            Dim result = DataRows.Try(dr, "Aluno2") = DataRows.Try(dr, "Aluno") AndAlso DataRows.Try(dr, "Turma2") = DataRows.Try(dr, "Turma") AndAlso DataRows.Try(dr, "Professor2") = DataRows.Try(dr, "Professor") AndAlso DataRows.Try(dr, "Disciplina2") = DataRows.Try(dr, "Disciplina") AndAlso DataRows.Try(dr, "Momento2") = DataRows.Try(dr, "Momento") AndAlso DataRows.Try(dr, "Actividade2") = DataRows.Try(dr, "Actividade") AndAlso DataRows.Try(dr, "Ano2") = DataRows.Try(dr, "Ano")
            If Not result Then
                Return False
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' Copies every row in one statement with a five-minute timeout. On any exception it retries
    ''' once, with retry False and a ten-minute timeout. A second failure returns False together
    ''' with the exception text.
    ''' </summary>
    Private Function TryUpdate(Optional retry As Boolean = True, Optional timeoutSec As Integer = 5 * 60) As Tuple(Of Boolean, String)
        Try
            Dim sb As String = "Update Avaliacao set Professor2= Professor, Aluno2= Aluno,Turma2 = Turma,Ano2 = Ano,Modulo2= Modulo,Momento2 =Momento,Disciplina2 = Disciplina,Actividade2 =Actividade;"
            SQL.X(BdItem.Aluno, sb, timeoutSec, New List(Of SqlParameter)())

            Return Tuple.Create(True, "")
        Catch ex As Exception
            If (retry) Then
                Return TryUpdate(False, 10 * 60)
            End If
            Return Tuple.Create(False, ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Builds a message from the failure title, the NIF and name of school 1, and the error text on
    ''' separate lines, then sends it. Any exception while building or sending is swallowed, so
    ''' reporting a failure never throws.
    ''' </summary>
    Private Sub SendEmail(ByVal erro As String)
        Try
            Dim escola As New TORMERIO.Escola(1)
            Const Assunto As String = "Atualização Básico 2012447"
            Dim Mensagem As String = String.Format("{1}{0}Escola:{2}-{3}{0}Erro:{4}", Environment.NewLine, "Tabela avaliação Update Failed", escola.Nif, escola.NomeEscola, erro)

            Dim emailService As New EmailService
            emailService.Send(Assunto, Mensagem, {"suporte@vendor.example"})

        Catch ex As Exception
        End Try
    End Sub

#End Region 'Methods

End Class
End Namespace
