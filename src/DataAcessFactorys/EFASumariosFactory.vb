' Reads and writes EFA lesson summaries (Sumario rows in efa_sumario) and their absence records.
' Lookups filter by class, discipline, module or professor. Some checks return a ready-made
' Portuguese message, or an empty string when there is no clash. Summary numbers come from
' counting rows, and another check compares hours already summarised against a planned workload.
' The OrmLite methods each open and dispose their own connection through OpenDbConnection, and the
' rest run parameterised SQL through SQL.Q on BdItem.INOVAR, so no connection is shared between
' calls. Save stamps audit fields and then inserts or updates; SetModuloTodaATurma calls it once
' for each absence it changes.
Imports LorroTix.EFAOrmModel
Imports Sumario = LorroTix.EFAOrmModel.Sumario
Imports Matricula = LorroTix.EFAOrmModel.Matricula
Imports ServiceStack.OrmLite
Imports LorroTix.DataAcessFactorys
Imports LorroTix.DALMISI
Imports LorroTix.DALEducacaoFormacaoAdultos
Imports LorroTix.EFADataConnection
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix.DataAcessFactorys

    Partial Public Class EFASumariosFactory

#Region "STRUCT"

        ''' <summary>
        ''' Holds one student's data for a given summary, as filled by GetAlunosSumario. Ausencia is
        ''' Nothing when the student has no absence for it. SetModuloTodaATurma reads Terminou,
        ''' Avaliacao, Matricula and Ausencia to decide whether that absence is moved to a module.
        ''' </summary>
        Public Class AlunoSumario
            Public Ausencia As SumarioAusencia
            Public Matricula As Matricula
            Public Ident As TORMERIO.IdentAluno
            Public Avaliacao As MatriculaModulo
            Public Terminou As Boolean
        End Class

#End Region

#Region "SELECTS"

        ''' <summary>
        ''' True when at least one summary matches all four ids at once; it only tests that a row
        ''' exists and ignores dates.
        ''' </summary>
        Public Shared Function CheckProfessorTemSumario(idProfesor As Integer, idTurma As Integer, idDisciplina As Integer, idModulo As Integer) As Boolean
            Using db = OpenDbConnection()
                Dim registo = db.FirstOrDefault(Of Sumario)(Function(x) x.IdProfessor = idProfesor AndAlso x.IdTurma = idTurma AndAlso x.IdDisciplina = idDisciplina AndAlso x.IdModulo = idModulo)
                Return Not registo Is Nothing
            End Using
        End Function

        ''' <summary>
        ''' Overlap test on the same day. A stored summary clashes when it starts before the new end
        ''' and ends after the new start. For example, 09:00–10:00 clashes with 09:30–11:00, but not
        ''' with 10:00–11:00, because touching ends pass. An empty string means no clash.
        ''' </summary>
        Public Shared Function ExisteSumarioIgual(data As Date, inicio As Date, fim As Date, idTurma As Integer, idModulo As Integer, idDisciplina As Integer) As String
            Dim strSQL = "select * from efa_sumario "
            strSQL += " Where IdModulo = @pModulo "
            strSQL += " AND IdTurma = @pTurma "
            strSQL += " AND IdDisciplina = @pDisciplina "
            strSQL += " AND Data = @pData "
            strSQL += " AND Inicio < @pFim "
            strSQL += " AND Fim > @pInicio; "


            ' The values are bound as named parameters rather than joined into the SQL text.
            Dim dt = SQL.Q(BdItem.INOVAR, strSQL, SQL.Parameter("pModulo", idModulo),
                       SQL.Parameter("pTurma", idTurma),
                       SQL.Parameter("pDisciplina", idDisciplina),
                       SQL.Parameter("pData", data),
                       SQL.Parameter("pInicio", inicio),
                       SQL.Parameter("pFim", fim))

            If dt.Rows.Count > 0 Then
                ' A module id above zero picks the wording that mentions the module.
                If idModulo > 0 Then Return "Já existe um sumário para esta disciplina/módulo neste intervalo de tempo."
                Return "Já existe um sumário para esta disciplina neste intervalo de tempo."
            End If

            Return ""
        End Function

        ''' <summary>
        ''' Next number is the count of the module's summaries plus one; with 3 stored, it returns
        ''' 4. Dates are ignored, so deleting a row lowers the result.
        ''' </summary>
        Public Shared Function GetProximoNumeroSumario(idModulo As Integer) As Integer
            Dim strSQL = "select count(*) from efa_sumario where IdModulo = @pModulo"
            Dim resultado = SQL.Q(BdItem.INOVAR, strSQL, SQL.Parameter("pModulo", idModulo))
            Return resultado.FirstCell(Of Integer)(0) + 1
        End Function

        ''' <summary>
        ''' Ordinal of a summary starting at dInicio, counted as the summaries of the module
        ''' starting at or before it. With starts at 09:00, 11:00 and 14:00 and dInicio 11:00, it
        ''' gives 2, which includes the row itself once saved.
        ''' </summary>
        Public Shared Function GetNumeroSumario(dInicio As DateTime, idModulo As Integer) As Integer
            Dim strSQL = "select count(*) as Tot from efa_sumario "
            strSQL += " Where IdModulo = @pModulo "
            strSQL += " AND Inicio <= @pData; "

            Dim dt = SQL.Q(BdItem.INOVAR, strSQL, SQL.Parameter("pModulo", idModulo),
                        SQL.Parameter("pData", dInicio))
            Return dt.FirstCell(Of Integer)(0)
        End Function

        ''' <summary>
        ''' Same counting as GetProximoNumeroSumario, but scoped to class and discipline instead of
        ''' module.
        ''' </summary>
        Public Shared Function GetProximoNumeroSumarioDisciplina(idDisciplina As Integer, idTurma As Integer) As Integer
            Dim strSQL = "select count(*) from efa_sumario where IdTurma = @pTurma and IdDisciplina = @pDisciplina"
            Dim resultado = SQL.Q(BdItem.INOVAR, strSQL,
                                    SQL.Parameter("pTurma", idTurma),
                                    SQL.Parameter("pDisciplina", idDisciplina))
            Return resultado.FirstCell(Of Integer)(0) + 1
        End Function

        ''' <summary>
        ''' Same counting as GetNumeroSumario, scoped to class and discipline instead of module.
        ''' </summary>
        Public Shared Function GetNumeroSumarioDisciplina(dInicio As DateTime, idDisciplina As Integer, idTurma As Integer) As Integer
            Dim strSQL = "select count(*) as Tot from efa_sumario "
            strSQL += " Where IdTurma = @pTurma "
            strSQL += " And IdDisciplina = @pdisciplina "
            strSQL += " AND Inicio <= @pData; "

            Dim dt = SQL.Q(BdItem.INOVAR, strSQL,
                            SQL.Parameter("pTurma", idTurma),
                            SQL.Parameter("pdisciplina", idDisciplina),
                            SQL.Parameter("pData", dInicio))
            Return dt.FirstCell(Of Integer)(0)
        End Function

        ''' <summary>
        ''' Returns Nothing when no absence has this id.
        ''' </summary>
        Public Shared Function GetAusenciaById(id As Integer) As SumarioAusencia
            Using db = OpenDbConnection()
                Return db.FirstOrDefault(Of SumarioAusencia)(Function(x) x.Id = id)
            End Using
        End Function

        ''' <summary>
        ''' Tells whether planned hours remain. The planned duration and the set of summaries both
        ''' depend on whether a class module id is given. Otherwise they depend on the discipline
        ''' and class pair.
        ''' </summary>
        Public Shared Function GetTemHorasParaSumariar(idTurmaModulo As Integer, idDisciplina As Integer, idTurma As Integer) As Boolean
            Dim totHorasDuracaoSumariadas As New List(Of Sumario)
            Dim totHorasDuracaoModulo As Integer = 0

            Using db = OpenDbConnection()
                If idTurmaModulo > 0 Then
                    Dim turmaModulo = db.FirstOrDefault(Of TurmaModulo)(Function(x) x.Id = idTurmaModulo)

                    'VAI À DURAÇÃO DO MODULO DA TURMA
                    If turmaModulo.IdModuloEscolar > 0 Then
                        ' When both the school module and the UFCD ids are set, the UFCD workload
                        ' assigned next replaces this one.
                        Dim moduloEscolar = New Modulo(turmaModulo.IdModuloEscolar)
                        totHorasDuracaoModulo = moduloEscolar.CargaHoraria
                    End If

                    If turmaModulo.IdModuloUFCD > 0 Then
                        Dim moduloUfcd = New Cursos_Ufcd(turmaModulo.IdModuloUFCD)
                        totHorasDuracaoModulo = CInt(moduloUfcd.CargaHorariaUnidade)
                    End If

                    'VAI BUSCAR A LISTA DE SUMÁRIOS
                    totHorasDuracaoSumariadas = db.Where(Of Sumario)(Function(x) x.IdModulo = idTurmaModulo)

                    'CASO NORMAL
                Else

                    ' Discipline -1 takes the class's technological training duration. Any other
                    ' discipline sums the workloads of all the class's school modules.
                    If idDisciplina = -1 Then
                        totHorasDuracaoModulo = EFAFactory.DaDuracaoFormacaoTecnologica(idTurma)
                    Else
                        Dim modulos = EFAFactory.GetModulosEscolaresTurma(idTurma)
                        totHorasDuracaoModulo = modulos.Sum(Function(x) x.Item2.CargaHoraria)
                    End If

                    'VAI BUSCAR A LISTA DE SUMÁRIOS
                    totHorasDuracaoSumariadas = db.Where(Of Sumario)(Function(x) x.IdDisciplina = idDisciplina AndAlso x.IdTurma = idTurma)

                End If


            End Using

            Dim tempoDecorrido As New TimeSpan
            Dim tempoSumario As New TimeSpan

            'FAZ A SOMA DE TODOS OS SUMÁRIOS
            For Each sumarioItem In totHorasDuracaoSumariadas
                ' A negative span, such as one that crosses midnight, gets 24 hours added. Inicio
                ' 23:00 and Fim 01:30 give -21:30, so Hours is -21 and Minutes is -30; t becomes
                ' 3, and TimeSpan(3, -30, 0) equals 2:30. Seconds are dropped when this applies.
                tempoSumario = sumarioItem.Fim - sumarioItem.Inicio
                If tempoSumario.Hours < 0 Then
                    Dim t = 24 + tempoSumario.Hours
                    Dim intervalo = New TimeSpan(t, tempoSumario.Minutes, 0)
                    tempoSumario = intervalo
                End If
                tempoDecorrido += tempoSumario
            Next
            ' Strictly less: 50 hours summarised against a 50-hour workload returns False.
            Return tempoDecorrido.TotalHours < totHorasDuracaoModulo
        End Function

        Public Shared Function GetSumarioById(idSumario As Integer) As Sumario
            Using db = OpenDbConnection()
                Return db.FirstOrDefault(Of Sumario)(Function(x) x.Id = idSumario)
            End Using
        End Function

        ''' <summary>
        ''' Matches IdModulo against the class module id.
        ''' </summary>
        Public Shared Function GetSumarioByIdModulo(idTurmaModulo As Integer) As List(Of Sumario)
            Using db = OpenDbConnection()
                Return db.Where(Of Sumario)(Function(x) x.IdModulo = idTurmaModulo)
            End Using
        End Function

        Public Shared Function GetSumarioByIdTurma(idTurma As Integer) As List(Of Sumario)
            Using db = OpenDbConnection()
                Return db.Where(Of Sumario)(Function(x) x.IdTurma = idTurma)
            End Using
        End Function

        Public Shared Function GetSumarioByIdTurmaIdDisciplina(idTurma As Integer, idDisciplina As Integer) As List(Of Sumario)
            Using db = OpenDbConnection()
                Return db.Where(Of Sumario)(Function(x) x.IdTurma = idTurma AndAlso x.IdDisciplina = idDisciplina)
            End Using
        End Function

        Public Shared Function GetSumarioByIdTurmaInicioFim(idTurma As Integer, inicio As Date, fim As Date) As List(Of Sumario)
            Using db = OpenDbConnection()
                Return db.Where(Of Sumario)(Function(x) x.IdTurma = idTurma AndAlso x.Data >= inicio AndAlso x.Data <= fim)
            End Using
        End Function

        ''' <summary>
        ''' Discipline -1 marks the summaries these methods treat as UFCD, matching the -1 branch in
        ''' GetTemHorasParaSumariar.
        ''' </summary>
        Public Shared Function GetSumarioUFCDByIdTurma(idTurma As Integer) As List(Of Sumario)
            Using db = OpenDbConnection()
                Return db.Where(Of Sumario)(Function(x) x.IdTurma = idTurma AndAlso x.IdDisciplina = -1)
            End Using
        End Function

        ''' <summary>
        ''' Any positive discipline id counts here, so the -1 rows are excluded.
        ''' </summary>
        Public Shared Function GetSumarioUCByIdTurma(idTurma As Integer) As List(Of Sumario)
            Using db = OpenDbConnection()
                Return db.Where(Of Sumario)(Function(x) x.IdTurma = idTurma AndAlso x.IdDisciplina > 0)
            End Using
        End Function

        ''' <summary>
        ''' Matches on exact date, start and end; a professor id of 0 drops the professor filter.
        ''' When nothing matches it returns a new, empty Sumario rather than Nothing.
        ''' </summary>
        Public Shared Function GetSumario(FK_Turma As Integer, FK_Disciplina As Integer, dia As Date, HoraInicio As Date, HoraTermo As Date, FK_Professor As Integer) As Sumario
            Dim sumarios As New List(Of Sumario)

            Using db = OpenDbConnection()
                If FK_Professor = 0 Then
                    sumarios = db.Select(Of Sumario)(Function(x) x.IdDisciplina = FK_Disciplina AndAlso x.Data = dia AndAlso x.Inicio = HoraInicio AndAlso x.Fim = HoraTermo AndAlso x.IdTurma = FK_Turma)
                Else
                    sumarios = db.Select(Of Sumario)(Function(x) x.IdDisciplina = FK_Disciplina AndAlso x.Data = dia AndAlso x.Inicio = HoraInicio AndAlso x.Fim = HoraTermo AndAlso x.IdTurma = FK_Turma AndAlso x.IdProfessor = FK_Professor)
                End If

                ' When several rows match, the first one after sorting by Inicio descending is
                ' returned.
                If sumarios.Any Then Return sumarios.OrderByDescending(Function(x) x.Inicio).First()
                Return New Sumario
            End Using
        End Function

        ''' <summary>
        ''' Reads the three keys from the given summary and delegates to the overload below.
        ''' </summary>
        Public Shared Function DaUltimoSumarioDaDisciplina(sumario As Sumario) As String
            Return DaUltimoSumarioDaDisciplina(sumario.IdDisciplina, sumario.IdTurma, sumario.IdModulo)
        End Function

        ''' <summary>
        ''' Returns the text of the latest-starting summary for the discipline, class and module
        ''' triple, or an empty string when there is none.
        ''' </summary>
        Public Shared Function DaUltimoSumarioDaDisciplina(idDisciplina As Integer, idTurma As Integer, idModulo As Integer) As String
            Using db = OpenDbConnection()
                Dim sumarios = db.Select(Of Sumario)(Function(x) x.IdDisciplina = idDisciplina AndAlso x.IdTurma = idTurma AndAlso x.IdModulo = idModulo)
                If sumarios.Any() Then Return sumarios.OrderByDescending(Function(x) x.Inicio).First().Sumario
                Return ""
            End Using
        End Function

        ''' <summary>
        ''' Unlike the six-argument overload, this flags only an exact duplicate: same date, start,
        ''' end, class, discipline and module. Overlapping times are not flagged. The flag only
        ''' selects which message is returned.
        ''' </summary>
        Public Shared Function ExisteSumarioIgual(vData As Date, vInicio As Date, vFim As Date, vIdTurma As Integer, vIdModulo As Integer, vIdDisciplina As Integer, sumariosPorDisciplina As Boolean) As String
            Using db = OpenDbConnection()
                Dim sumarios = db.Select(Of Sumario)(Function(x) x.Data = vData AndAlso x.IdTurma = vIdTurma AndAlso x.Inicio = vInicio AndAlso x.Fim = vFim AndAlso x.IdDisciplina = vIdDisciplina AndAlso x.IdModulo = vIdModulo)
                If sumarios.Any() Then
                    If sumariosPorDisciplina Then Return "Já existe um sumário para esta disciplina neste intervalo de tempo."
                    Return "Já existe um sumário para este módulo."
                End If

                Return ""
            End Using
        End Function

        ''' <summary>
        ''' Moves each eligible student's unjustified absence on this summary to the given module
        ''' and saves it with the user in the audit fields.
        ''' </summary>
        Public Shared Sub SetModuloTodaATurma(sumario As Sumario, idModulo As Integer, user As String)
            Dim fullList As List(Of AlunoSumario) = GetAlunosSumario(sumario)
            ' Global settings record 1; its SumariosPorArea flag decides what makes a student
            ' exempt.
            Dim cfgDiversos As New ConfiguracaoDiversos(1)

            For Each aluno In fullList
                Dim isento As Boolean = False
                ' By area, only finished students are skipped. Otherwise, students already
                ' certified in the module are also skipped.
                If cfgDiversos.SumariosPorArea Then
                    isento = aluno.Terminou
                Else
                    isento = aluno.Terminou OrElse aluno.Avaliacao.Cerificado
                End If

                'SE JÁ TERMINOU NÃO FAZ NADA
                If isento Then Continue For

                ' Only enrolments whose situation is EmCurso are changed.
                If aluno.Matricula.Fk_Situacao <> Enumerados.SituacaoMatricula.EmCurso Then Continue For

                ' Students with no absence, or with a justified one, keep their absence as it is.
                If aluno.Ausencia Is Nothing OrElse aluno.Ausencia.Justificada Then
                    Continue For
                End If

                aluno.Ausencia.IdModulo = idModulo
                ' The absence already exists, so Save takes the update path and refreshes only the
                ' modified stamps.
                Save(aluno.Ausencia, user)
            Next

        End Sub

        Public Shared Function GetListaSumariosByDisciplinaTurma(idTurma As Integer, idDisciplina As Integer) As List(Of Sumario)
            Using db = OpenDbConnection()
                Return db.Select(Of Sumario)(Function(x) x.IdTurma = idTurma And x.IdDisciplina = idDisciplina)
            End Using
        End Function

        Public Shared Function GetListaSumariosByModulo(idModulo As Integer) As List(Of Sumario)
            Using db = OpenDbConnection()
                Return db.Select(Of Sumario)(Function(x) x.IdModulo = idModulo)
            End Using
        End Function

        ''' <summary>
        ''' True when the professor has at least one summary in the module.
        ''' </summary>
        Public Shared Function VerificaProfessorJaSumariou(idModulo As Integer, idProfessor As Integer) As Boolean
            Using db = OpenDbConnection()
                Dim sumarios = db.FirstOrDefault(Of Sumario)(Function(x) x.IdProfessor = idProfessor And x.IdModulo = idModulo)
                Return sumarios IsNot Nothing
            End Using
        End Function

#End Region

#Region "SAVES"

        ''' <summary>
        ''' IsNew chooses between insert and update. Created stamps are set only for new rows, while
        ''' modified stamps are always set, both with local Date.Now. After an insert the generated
        ''' key is copied into p.Id, so the same instance returned to the caller carries its new id.
        ''' </summary>
        Public Shared Function Save(p As OrmBaseWithStatus, user As String) As OrmBaseWithStatus
            If p.IsNew() Then
                p.CreatedOn = Date.Now
                p.CreatedBy = user
            End If
            p.ModifiedOn = Date.Now
            p.ModifiedBy = user

            Using db = OpenDbConnection()
                If p.IsNew() Then
                    db.Insert(p)
                    p.Id = CInt(db.GetLastInsertId())
                Else
                    db.Save(p, "")
                End If
            End Using

            Return p
        End Function

        ''' <summary>
        ''' Deletes the row that matches the given object on its own connection.
        ''' </summary>
        Public Shared Sub Delete(p As OrmBaseWithStatus)

            Using db = OpenDbConnection()
                db.Delete(p)
            End Using
        End Sub

#End Region

    End Class
End Namespace
