' Copies each guardian's address and postal code into a student's father or mother address fields
' in the Ident database, filling only fields that are still blank. Enrolments come from the Ed
' database, guardians and students from Ident, and postal codes from ModuloInscricoes. Each source
' is read once per batch and rows are then matched in memory with DataTable.Select. Guardians are
' handled in batches, and the shared processado list stops a student from being updated more than
' once across batches. Nothing happens when Ed cannot be reached or no enrolment names a guardian.
Imports Newtonsoft.Json
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Ident_2016016
    Inherits IdentHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 8, 24, 18, 40, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        If Not SQL.CanConnectTo(BdItem.Ed) Then Return

        ' Returns one row per year, student and guardian, with guardian 0 left out. Ordering by
        ' year descending puts each student's most recent enrolment first, and that order decides
        ' which guardian a student gets.
        Dim dt As DataTable = SQL.Q(BdItem.Ed, "select distinct " & DALENSINOBASICO.Turma.Columns.AnoLectivo & ", " & _
                                    DALENSINOBASICO.Matricula.Columns.Fk_Aluno & ", " & _
                                    DALENSINOBASICO.Matricula.Columns.Fk_EncarregadoEducacao & " from " & _
                                    DALENSINOBASICO.Tables.Turma & " join " & DALENSINOBASICO.Tables.Matricula & _
                                    " on " & DALENSINOBASICO.Turma.Columns.Pk_Turma & " = " & DALENSINOBASICO.Matricula.Columns.Fk_Turma & _
                                    " where " & DALENSINOBASICO.Matricula.Columns.Fk_EncarregadoEducacao & " <> 0" & _
                                    " order by " & DALENSINOBASICO.Turma.Columns.AnoLectivo & " desc, " & _
                                    DALENSINOBASICO.Matricula.Columns.Fk_Aluno & " desc", SQL.EmptyParam)

        ' These guardian keys drive the batching. An empty list means no enrolment has a guardian,
        ' so nothing is done.
        Dim uniqueIdsEncarregados As List(Of Integer) = dt.Distinct(DALENSINOBASICO.Matricula.Columns.Fk_EncarregadoEducacao)

        If uniqueIdsEncarregados.Count = 0 Then Return

        ' Holds the student keys already given a guardian's address. It lives outside the batch
        ' loop so that it spans every batch.
        Dim processado As New List(Of Integer)

        ' Each list that GetSplittedList returns for a size of 2000 becomes the IN list of one
        ' guardian query.
        For Each splitted As List(Of Integer) In GetSplittedList(uniqueIdsEncarregados, 2000)

            ' Collects the update statements for this batch, which are sent together after all
            ' rows are visited.
            Dim sqls As New List(Of String)()

            Dim dtEncarregados As DataTable = SQL.Q(BdItem.Ident, "select " & TORMERIO.EncarregadoEducacao.Columns.Pk_EncarregadoEducacao & ", " & _
                                                                    TORMERIO.EncarregadoEducacao.Columns.Residencia & ", " & _
                                                                    TORMERIO.EncarregadoEducacao.Columns.Fk_CodigoPostal & ", " & _
                                                                    TORMERIO.EncarregadoEducacao.Columns.Tipo & " from " & _
                                                                    TORMERIO.Tables.EncarregadoEducacao & " where " & _
                                                                    TORMERIO.EncarregadoEducacao.Columns.Pk_EncarregadoEducacao & _
                                                                    " in (" & String.Join(", ", splitted) & ")", SQL.EmptyParam)


            ' These are the postal-code keys of this batch's guardians, which are looked up in the
            ' ModuloInscricoes code table.
            Dim codigosPk As List(Of Integer) = dtEncarregados.Distinct(TORMERIO.EncarregadoEducacao.Columns.Fk_CodigoPostal)

            'caso nao tenha fica 0
            codigosPk.Add(-1)

            ' The added -1 keeps the IN list from being empty, so the query stays valid when no
            ' guardian in the batch has a code. A code that matches no row leaves the four postal
            ' values blank.
            Dim dtCodigosPostais As DataTable = SQL.Q(BdItem.ModuloInscricoes, "select * from " & DALMISI.Tables.T_Codigos_Postai & _
                                                      " where " & DALMISI.T_Codigos_Postai.Columns.Id & _
                                                      " in (" & String.Join(", ", codigosPk) & ")", SQL.EmptyParam)

            ' Student keys come from all of dt, not only from this batch, so dtAlunos holds every
            ' enrolled student on each pass.
            Dim uniqueIdsAlunos As List(Of Integer) = dt.Distinct(DALENSINOBASICO.Matricula.Columns.Fk_Aluno)

            Dim dtAlunos As DataTable = SQL.Q(BdItem.Ident, "select " & TORMERIO.IdentAluno.Columns.Pk_IdentAluno & ", " & _
                                                            TORMERIO.IdentAluno.Columns.MoradaPai & ", " & _
                                                            TORMERIO.IdentAluno.Columns.MoradaMae & ", " & _
                                                            TORMERIO.IdentAluno.Columns.CP4Pai & ", " & _
                                                            TORMERIO.IdentAluno.Columns.CP3Pai & ", " & _
                                                            TORMERIO.IdentAluno.Columns.CPLocalidadePai & ", " & _
                                                            TORMERIO.IdentAluno.Columns.CP4Mae & ", " & _
                                                            TORMERIO.IdentAluno.Columns.CP3Mae & ", " & _
                                                            TORMERIO.IdentAluno.Columns.CPLocalidadeMae & " from " & _
                                                            TORMERIO.Tables.IdentAluno & " where " & _
                                                            TORMERIO.IdentAluno.Columns.Pk_IdentAluno & _
                                                            " in (" & String.Join(",", uniqueIdsAlunos) & ")", SQL.EmptyParam)

            ' Every enrolment row is visited on each batch. Rows whose guardian is outside the
            ' batch find no match below, which leaves the student open for a later batch.
            For Each dr As DataRow In dt.Rows
                Dim aluno As Integer = dr.Try(DALENSINOBASICO.Matricula.Columns.Fk_Aluno, 0)
                Dim encarregado As Integer = dr.Try(DALENSINOBASICO.Matricula.Columns.Fk_EncarregadoEducacao, 0)

                ' A student marked in an earlier row or batch is skipped, so within a batch the
                ' first matching row in year-descending order wins.
                If processado.Contains(aluno) Then Continue For

                Dim drsEncarregado As DataRow() = dtEncarregados.Select(TORMERIO.EncarregadoEducacao.Columns.Pk_EncarregadoEducacao & " = " & encarregado)

                Dim residencia As String = ""
                Dim codigopostal4 As String = ""
                Dim codigopostal3 As String = ""
                Dim localidade As String = ""

                If drsEncarregado.Length > 0 Then

                    ' The student is marked as soon as the guardian is found, even if no update is
                    ' produced further down.
                    processado.Add(aluno)

                    residencia = drsEncarregado.First().Try(TORMERIO.EncarregadoEducacao.Columns.Residencia)

                    Dim codigoPostal As Integer = drsEncarregado.First().Try(TORMERIO.EncarregadoEducacao.Columns.Fk_CodigoPostal, 0)

                    Dim drsCodigoPostal As DataRow() = dtCodigosPostais.Select(DALMISI.T_Codigos_Postai.Columns.Id & " = " & codigoPostal)

                    ' Without a matching code row, codigopostal4, codigopostal3 and localidade
                    ' stay as empty strings and are written that way into any blank fields.
                    If drsCodigoPostal.Length > 0 Then
                        codigopostal4 = drsCodigoPostal.First().Try(DALMISI.T_Codigos_Postai.Columns.Codigo)
                        codigopostal3 = drsCodigoPostal.First().Try(DALMISI.T_Codigos_Postai.Columns.CP3)
                        localidade = drsCodigoPostal.First().Try(DALMISI.T_Codigos_Postai.Columns.Localidade)
                    End If

                    ' Tipo picks the parent side: 1 writes the father fields and 2 the mother
                    ' fields. Any other value builds no assignments, so the student gets no
                    ' update.
                    Dim tipo As Integer = drsEncarregado.First().Try(TORMERIO.EncarregadoEducacao.Columns.Tipo, 0)

                    Dim drs As DataRow() = dtAlunos.Select(TORMERIO.IdentAluno.Columns.Pk_IdentAluno & " = " & aluno)

                    If drs.Length > 0 Then

                        Dim moradaPai As String = drs.First().Try(TORMERIO.IdentAluno.Columns.MoradaPai)
                        Dim cp4Pai As String = drs.First().Try(TORMERIO.IdentAluno.Columns.CP4Pai)
                        Dim cp3Pai As String = drs.First().Try(TORMERIO.IdentAluno.Columns.CP3Pai)
                        Dim localidadePai As String = drs.First().Try(TORMERIO.IdentAluno.Columns.CPLocalidadePai)

                        Dim moradaMae As String = drs.First().Try(TORMERIO.IdentAluno.Columns.MoradaMae)
                        Dim cp4Mae As String = drs.First().Try(TORMERIO.IdentAluno.Columns.CP4Mae)
                        Dim cp3Mae As String = drs.First().Try(TORMERIO.IdentAluno.Columns.CP3Mae)
                        Dim localidadeMae As String = drs.First().Try(TORMERIO.IdentAluno.Columns.CPLocalidadeMae)

                        Dim alunoSq As New List(Of String)

                        ' Each field is set only when its current value is empty, so data already
                        ' present is not overwritten. Values pass through EscapeToSql because they
                        ' are placed inside quoted literals.
                        If tipo = 1 Then
                            'pai
                            If moradaPai = "" Then
                                alunoSq.Add(TORMERIO.IdentAluno.Columns.MoradaPai & " = '" & residencia.EscapeToSql() & "'")
                            End If

                            If cp4Pai = "" Then
                                alunoSq.Add(TORMERIO.IdentAluno.Columns.CP4Pai & " = '" & codigopostal4.EscapeToSql() & "'")
                            End If

                            If cp3Pai = "" Then
                                alunoSq.Add(TORMERIO.IdentAluno.Columns.CP3Pai & " = '" & codigopostal3.EscapeToSql() & "'")
                            End If

                            If localidadePai = "" Then
                                alunoSq.Add(TORMERIO.IdentAluno.Columns.CPLocalidadePai & " = '" & localidade.EscapeToSql() & "'")
                            End If

                        ElseIf tipo = 2 Then
                            'mae
                            If moradaMae = "" Then
                                alunoSq.Add(TORMERIO.IdentAluno.Columns.MoradaMae & " = '" & residencia.EscapeToSql() & "'")
                            End If

                            If cp4Mae = "" Then
                                alunoSq.Add(TORMERIO.IdentAluno.Columns.CP4Mae & " = '" & codigopostal4.EscapeToSql() & "'")
                            End If

                            If cp3Mae = "" Then
                                alunoSq.Add(TORMERIO.IdentAluno.Columns.CP3Mae & " = '" & codigopostal3.EscapeToSql() & "'")
                            End If

                            If localidadeMae = "" Then
                                alunoSq.Add(TORMERIO.IdentAluno.Columns.CPLocalidadeMae & " = '" & localidade.EscapeToSql() & "'")
                            End If
                        End If

                        ' Example: with tipo 2, a blank MoradaMae and the three mother postal
                        ' fields filled, the result is one update that sets only MoradaMae. With
                        ' all four filled, alunoSq stays empty and no statement is added.
                        If alunoSq.Count > 0 Then
                            sqls.Add("update " & TORMERIO.Tables.IdentAluno & " set " & String.Join(", ", alunoSq) & " where " & TORMERIO.IdentAluno.Columns.Pk_IdentAluno & " = " & aluno & "; ")
                        End If
                    End If

                End If
            Next

            If sqls.Count > 0 Then
                ' The batch's statements are joined with line breaks and passed in one SQL.Q call
                ' against Ident.
                SQL.Q(BdItem.Ident, String.Join(vbCrLf, sqls), SQL.EmptyParam)
            End If

        Next


    End Sub

    Public Overrides Function Version() As String
        Return "2016.016"
    End Function
End Class
End Namespace
