' Each class is one numbered update step for the school database (BdItem.Escola). It reports its
' target database, creation time and version, and its Run passes the school key to the inherited
' MotherRun. The step's own work sits in its ChildRun override. The steps add columns and tables,
' delete H_Horario rows with no professor, fill NumeroTurno on HorasExtraImportadas from schedule
' data in the school or Profissional database, set issuing-country columns for new document
' fields, and insert two kinship rows.
Imports LorroTix.IdentHelper
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports InovarMais.Core.Extensions.Data
Imports ServiceStack.OrmLite

Namespace LorroTix

    Class Ident_2026027
        Inherits IdentHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Every class in this namespace returns BdItem.Escola here, so all of these steps target
        ''' the school database.
        ''' </summary>
        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Escola
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2026, 10, 7, 12, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2026.027"
        End Function

        ''' <summary>
        ''' Run adds no logic of its own: it forwards pkEscola to the base MotherRun, exactly as
        ''' every other class below does.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Adds two columns to AtividadeExtraConfigTipo and two to AtividadeExtraAvaliacao,
            ' passing 0, True and Nothing as the last argument of the respective calls.
            CriaCampo("IdTipoAvaliacao", "AtividadeExtraConfigTipo", BDs.DataType.INT, 0)
            CriaCampo("RegistoAvaliacao", "AtividadeExtraConfigTipo", BDs.DataType.BIT, True)
            CriaCampo("Nota", "AtividadeExtraAvaliacao", BDs.DataType.VARCHAR_50, Nothing)
            CriaCampo("NotaDescricao", "AtividadeExtraAvaliacao", BDs.DataType.VARCHAR_255, Nothing)
        End Sub

    End Class

    Class Ident_2026028
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Escola
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2026, 10, 7, 15, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2026.028"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Both new BIT columns on AtividadeExtraConfigTipo receive False as the last argument.
            CriaCampo("NaoPermiteCancelar", "AtividadeExtraConfigTipo", BDs.DataType.BIT, False)
            CriaCampo("EscolhaUnicaDiaHora", "AtividadeExtraConfigTipo", BDs.DataType.BIT, False)
        End Sub

    End Class

    Class Ident_2026029
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Escola
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2026, 10, 8, 12, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2026.029"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ApagaManchasSemDocente()
        End Sub

        Private Sub ApagaManchasSemDocente()
            ' Rows whose PK_Horario is missing or not positive are dropped by the Where. The ORDER
            ' BY leaves the id list ascending, which the BETWEEN ranges below rely on.
            Dim ids = (From r As DataRow In SQL.Q(BdItem.Escola, "SELECT PK_Horario FROM H_Horario WHERE FK_Professor = 0 ORDER BY PK_Horario", SQL.EmptyParam).Rows Select DataRows.Try(r, "PK_Horario", 0)).Where(Function(x) x > 0).ToList
            ' Executar em blocos de 1000 para evitar problemas de desempenho
            Dim texto = "DELETE FROM H_Horario WHERE FK_Professor = 0 AND PK_Horario BETWEEN @de AND @ate"
            ' Each group becomes one range delete from its first to its last id, provided the
            ' groups keep the ascending order. The FK_Professor = 0 test in the DELETE keeps rows
            ' with a professor that fall inside a range. For example, ids 5, 9 and 40 in one group
            ' delete 5 to 40 with that filter, sparing a row 20 that has a professor.
            For Each groupIds In GetSplittedList(Of Integer)(ids, 1000)
                Dim spsIds As New List(Of SqlClient.SqlParameter)
                spsIds.Add(SQL.Parameter("de", groupIds.First))
                spsIds.Add(SQL.Parameter("ate", groupIds.Last))
                ' Apagar manchas sem docente
                SQL.X(BdItem.Escola, texto, 300, spsIds)
            Next
        End Sub

    End Class

    Class Ident_2026030
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Escola
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2026, 10, 16, 12, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2026.030"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Each fill runs in its own Try with an empty Catch, so an error in the regular fill
            ' still lets the professional fill run. Errors from either are discarded.
            Try : PreencheTurnoRegular() : Catch : End Try
            Try : PreencheTurnoProfissional() : Catch : End Try
        End Sub

        ''' <summary>
        ''' The join matches HorasExtraImportadas.Data to the schedule by day and start time. Style
        ''' 112 strips the time to give midnight, to compare with Dia. Style 108 cut to 5 characters
        ''' gives HH:mm, to compare with HoraInicio as text. Because the group keeps only a single
        ''' distinct NumeroTurno, MIN returns that turno: turnos {2, 2} give 2, while {1, 2} drop
        ''' the key.
        ''' </summary>
        Private Sub PreencheTurnoRegular()
            ' AppItem = 2: recupera o turno a partir do H_Horario, pela chave
            ' (professor, dia, hora de início, turma, disciplina). Chaves com
            ' mais de um turno são ignoradas e não sofrem alteração.
            SQL.X(BdItem.Escola, "UPDATE h " _
                               & "SET h.NumeroTurno = x.Turno " _
                               & "FROM HorasExtraImportadas h " _
                               & "INNER JOIN (" _
                               & "SELECT ho.FK_Professor, ho.Dia, ho.HoraInicio, ho.FK_Turma, ho.FK_Disciplina, " _
                               & "MIN(ho.NumeroTurno) AS Turno " _
                               & "            FROM H_Horario ho " _
                               & "            WHERE ho.AplicacaoOrigem = 2 AND ho.NumeroTurno > 0 AND ISNULL(ho.HoraInicio, '') <> '' " _
                               & "            AND ISNULL(ho.FK_ActividadeNaoLectiva, 0) = 0 AND ISNULL(ho.GrupoApoio, '') = '' " _
                               & "            GROUP BY ho.FK_Professor, ho.Dia, ho.HoraInicio, ho.FK_Turma, ho.FK_Disciplina " _
                               & "            HAVING COUNT(DISTINCT ho.NumeroTurno) = 1" _
                               & ") x " _
                               & "    ON x.FK_Professor = h.IdProfessor " _
                               & "    AND x.Dia = CAST(CONVERT(varchar(10), h.Data, 112) AS datetime) " _
                               & "    AND x.HoraInicio = CONVERT(varchar(5), h.Data, 108) " _
                               & "    AND x.FK_Turma = h.IdTurma " _
                               & "    AND x.FK_Disciplina = h.IdDisciplina " _
                               & "WHERE h.AppItem = 2 AND h.NumeroTurno = 0 AND h.DeletedOn IS NULL", 300, New List(Of SqlClient.SqlParameter))
        End Sub

        ''' <summary>
        ''' Works in memory across two databases: reads pending AppItem = 1 rows from the school
        ''' database, reads unambiguous turnos from the Profissional database, matches them by
        ''' ChaveAula, then writes the turnos back in batches.
        ''' </summary>
        Private Sub PreencheTurnoProfissional()
            Dim BdProf = BdItem.Profissional
            ' Verifica apenas ligação com bd de profissional
            If Not SQL.CanConnectTo(BdProf) Then Exit Sub
            ' Only rows with NumeroTurno = 0 that are not deleted are read, and the later UPDATE
            ' repeats these conditions. A second run therefore only touches rows still pending.
            Dim dt = SQL.Q(BdItem.Escola, "SELECT Id, IdProfessor, Data, IdTurma, IdDisciplina " _
                                        & "FROM HorasExtraImportadas " _
                                        & "WHERE AppItem = 1 AND NumeroTurno = 0 AND DeletedOn IS NULL", SQL.EmptyParam)
            ' Nothing to fill, so the Profissional database is not queried.
            If dt.Rows.Count = 0 Then Exit Sub
            ' These dates bound the query below to [earliest day, day after the latest). For
            ' example, dates of 2026-10-05 14:00 and 2026-10-09 09:00 give @inicio 2026-10-05 and
            ' @fim 2026-10-10. A row without Data counts as Date.MinValue and is left out of
            ' these bounds.
            Dim datas = (From r As DataRow In dt.Rows Select DataRows.Try(Of Date)(r, "Data", Date.MinValue).Date).Where(Function(x) x > Date.MinValue).ToList
            ' Every pending row lacks Data, so no date range can be built.
            If datas.Count = 0 Then Exit Sub
            ' Apenas aulas únicas (professor, dia, hora início, turma, disciplina) numa OT,
            ' para o turno ser determinado.
            Dim dtOH = SQL.Q(BdProf, "SELECT hp.FK_Professor, hd.Data, hd.HoraInicio, hd.FK_Turma, mc.FK_Disciplina, MIN(ot.Numero) AS Turno " _
                                   & "FROM H_HorarioDatas hd " _
                                   & "INNER JOIN H_HorarioProfessores hp ON hp.FK_HorarioDatas = hd.PK_HorarioDatas AND hp.DeletedOn IS NULL " _
                                   & "INNER JOIN M_OfertaTurno ot ON ot.PK_OfertaTurno = hd.FK_OfertaTurno " _
                                   & "INNER JOIN M_OfertaCurricular oc ON oc.PK_OfertaCurricular = hd.FK_OfertaCurricular " _
                                   & "INNER JOIN C_DistribuicaoCurricular dc ON dc.PK_DistribuicaoCurricular = oc.FK_DistribuicaoCurricular " _
                                   & "INNER JOIN C_MatrizCurricular mc ON mc.PK_MatrizCurricular = dc.FK_MatrizCurricular " _
                                   & "WHERE ot.Numero > 0 AND ISNULL(hd.HoraInicio, '') <> '' " _
                                   & "AND hd.Data >= @inicio AND hd.Data < @fim " _
                                   & "GROUP BY hp.FK_Professor, hd.Data, hd.HoraInicio, hd.FK_Turma, mc.FK_Disciplina " _
                                   & "HAVING COUNT(DISTINCT ot.Numero) = 1",
                          SQL.Parameter("inicio", datas.Min),
                          SQL.Parameter("fim", datas.Max.AddDays(1)))
            ' turnoPorChave keeps the first turno seen for each key. chavesRepetidas marks keys
            ' that later show a different turno.
            Dim turnoPorChave As New Dictionary(Of String, Integer)
            Dim chavesRepetidas As New HashSet(Of String)
            ' SQL grouping uses the raw Data and HoraInicio values. Different raw values can still
            ' collapse into one ChaveAula once the day is formatted and the time is parsed, and
            ' this loop catches those collisions.
            For Each ohRow As DataRow In dtOH.Rows
                Dim horaInicio As TimeSpan
                ' Rows whose HoraInicio cannot be parsed as a TimeSpan never produce a key.
                If Not TimeSpan.TryParse(ohRow.Try("HoraInicio", ""), horaInicio) Then Continue For
                Dim chave = ChaveAula(ohRow.Try("FK_Professor", 0), ohRow.Try("Data", Date.MinValue), horaInicio, ohRow.Try("FK_Turma", 0), ohRow.Try("FK_Disciplina", 0))
                Dim turno = ohRow.Try("Turno", 0)
                Dim turnoExistente As Integer
                ' A repeated key with the same turno is harmless. With a different turno, the key
                ' is marked ambiguous, and its first value stays in the dictionary but is never
                ' used.
                If turnoPorChave.TryGetValue(chave, turnoExistente) Then
                    If turnoExistente <> turno Then chavesRepetidas.Add(chave)
                Else
                    turnoPorChave(chave) = turno
                End If
            Next
            ' Ids are grouped by turno so that each UPDATE can set a single @turno value for a
            ' whole list of ids.
            Dim porTurno As New Dictionary(Of Integer, List(Of Integer))
            For Each r As DataRow In dt.Rows
                Dim d = DataRows.Try(Of Date)(r, "Data", Date.MinValue)
                ' The start time comes from the time part of Data. A row without Data uses
                ' Date.MinValue, whose day cannot fall inside the queried range, so it finds no
                ' match.
                Dim chave = ChaveAula(DataRows.Try(r, "IdProfessor", 0), d, d.TimeOfDay, DataRows.Try(r, "IdTurma", 0), DataRows.Try(r, "IdDisciplina", 0))
                Dim turno As Integer
                ' Ambiguous keys and keys with no match in the Profissional schedule are skipped,
                ' leaving NumeroTurno at 0.
                If chavesRepetidas.Contains(chave) OrElse Not turnoPorChave.TryGetValue(chave, turno) Then Continue For
                If Not porTurno.ContainsKey(turno) Then porTurno(turno) = New List(Of Integer)
                porTurno(turno).Add(DataRows.Try(r, "Id", 0))
            Next
            ' Ids are integers read from the row, so joining them into the IN list produces only
            ' digits and commas. Batches of up to 1000 ids per statement are passed to
            ' GetSplittedList as its size argument.
            For Each grupo In porTurno
                For Each ids In GetSplittedList(Of Integer)(grupo.Value, 1000)
                    SQL.X(BdItem.Escola, "UPDATE HorasExtraImportadas SET NumeroTurno = @turno " _
                                       & "WHERE AppItem = 1 AND NumeroTurno = 0 AND DeletedOn IS NULL AND Id IN (" & String.Join(",", ids) & ")", 300,
                                        New List(Of SqlClient.SqlParameter) From {SQL.Parameter("turno", grupo.Key)})
                Next
            Next
        End Sub

        ''' <summary>
        ''' The key drops seconds and the time of day of the date. For example, professor 12 at
        ''' 14:30 with turma 3 and disciplina 7 gives 12|day as yyyyMMdd|14|30|3|7.
        ''' </summary>
        Private Shared Function ChaveAula(idProfessor As Integer, dia As Date, hora As TimeSpan, idTurma As Integer, idDisciplina As Integer) As String
            Return String.Join("|", idProfessor, dia.ToString("yyyyMMdd"), hora.Hours, hora.Minutes, idTurma, idDisciplina)
        End Function

    End Class

    Class Ident_2026031
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Escola
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2026, 10, 21, 12, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2026.031"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The culture check runs once and is reused for all four columns.
            Dim ehPortugal = EscolaDePortugal()
            ' CriaCampo is the left operand of AndAlso, so it is always called and each column is
            ' always requested. The UPDATE runs only when CriaCampo returns True and ehPortugal
            ' holds. Swapping the operands would skip the column calls whenever ehPortugal is
            ' False.
            If CriaCampo("ID_PaisEmissorDoc", "I_IdentAluno", BDs.DataType.INT, Nothing) AndAlso ehPortugal Then
                SQL.X(BdItem.Escola, "UPDATE I_IdentAluno SET ID_PaisEmissorDoc = 620 WHERE ID_TipoDocIdent IN (1, 4, 5)", SQL.EmptyParam)
            End If
            If CriaCampo("ID_PaisEmissorDoc_Pai", "I_IdentAluno", BDs.DataType.INT, Nothing) AndAlso ehPortugal Then
                SQL.X(BdItem.Escola, "UPDATE I_IdentAluno SET ID_PaisEmissorDoc_Pai = 620 WHERE IdTipoDocPai IN (1, 4, 5)", SQL.EmptyParam)
            End If
            If CriaCampo("ID_PaisEmissorDoc_Mae", "I_IdentAluno", BDs.DataType.INT, Nothing) AndAlso ehPortugal Then
                SQL.X(BdItem.Escola, "UPDATE I_IdentAluno SET ID_PaisEmissorDoc_Mae = 620 WHERE IdTipoDocMae IN (1, 4, 5)", SQL.EmptyParam)
            End If
            If CriaCampo("FK_PaisEmissorDoc", "D_EncarregadoEducacao", BDs.DataType.INT, Nothing) AndAlso ehPortugal Then
                SQL.X(BdItem.Escola, "UPDATE D_EncarregadoEducacao SET FK_PaisEmissorDoc = 620 WHERE IdTipoDoc IN (1, 4, 5)", SQL.EmptyParam)
            End If
        End Sub

        ''' <summary>
        ''' Returns False only when the UI culture, in lower case, contains pt-br or es-mx. For
        ''' example, pt-PT gives True and pt-BR gives False.
        ''' </summary>
        Private Shared Function EscolaDePortugal() As Boolean
            Dim cultura As String = ""
            Try
                ' Reads UICulture from the web configuration's globalization section. Any
                ' exception, such as when no web configuration is available, is swallowed and the
                ' culture stays empty.
                Dim seccaoGlobalizacao = TryCast(System.Web.Configuration.WebConfigurationManager.GetSection("system.web/globalization"), System.Web.Configuration.GlobalizationSection)
                If seccaoGlobalizacao IsNot Nothing Then cultura = seccaoGlobalizacao.UICulture
            Catch
            End Try
            ' When the configuration gives no culture, the current thread's UI culture name is
            ' used instead.
            If String.IsNullOrEmpty(cultura) Then cultura = System.Threading.Thread.CurrentThread.CurrentUICulture.Name
            cultura = cultura.ToLower()
            Return (Not cultura.Contains("pt-br")) AndAlso (Not cultura.Contains("es-mx"))
        End Function

    End Class

    Class Ident_2026032
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Escola
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2026, 10, 24, 12, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2026.032"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The connection from IdentDataConnection.DBFactory is disposed when the Using block
            ' ends, after the three columns are added and the two tables are created.
            Using dbx = IdentDataConnection.DBFactory.OpenDbConnection()
                ' Campos de mancha horária
                dbx.AddColumnIfNotExists(Of IdentOrmModel.ManchaHoraria)(Function(x) x.Periodicidade, Nothing, "", True)
                dbx.AddColumnIfNotExists(Of IdentOrmModel.ManchaHoraria)(Function(x) x.Ocorrencias, Nothing, "", True)
                dbx.AddColumnIfNotExists(Of IdentOrmModel.ManchaHoraria)(Function(x) x.FK_ProfessorTitular, Nothing, "", True)
                ' Tabelas de estado e de envios de uma mancha
                dbx.CreateTableIfNotExists(Of IdentOrmModel.ManchaHorariaEstado)()
                dbx.CreateTableIfNotExists(Of IdentOrmModel.ManchaHorariaEnvio)()
            End Using
        End Sub

    End Class

    Class Ident_2026033
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Escola
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2026, 10, 26, 12, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2026.033"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Passing the id and description together lets InsereParentesco keep an existing row
            ' with the same description and add a new row only when that description is missing.
            InsereParentesco(14, "Primo")
            InsereParentesco(15, "Prima")
        End Sub

        ''' <summary>
        ''' The description is checked first, so a rerun never adds a duplicate description. If the
        ''' id is free, the row is inserted with that explicit id, using IDENTITY_INSERT ON and then
        ''' OFF in the same batch. If the id is taken, for example 14 already used by another
        ''' description, the row is inserted without an id and the identity assigns the next value.
        ''' </summary>
        Private Shared Sub InsereParentesco(id As Integer, descricao As String)
            SQL.X(BdItem.Escola, "IF NOT EXISTS (SELECT 1 FROM U_Parentesco WHERE Descricao = @descricao) " _
                               & "BEGIN " _
                               & "IF NOT EXISTS (SELECT 1 FROM U_Parentesco WHERE PK_Parentesco = @id) " _
                               & "BEGIN " _
                               & "SET IDENTITY_INSERT U_Parentesco ON; " _
                               & "INSERT INTO U_Parentesco (PK_Parentesco, Descricao) VALUES (@id, @descricao); " _
                               & "SET IDENTITY_INSERT U_Parentesco OFF; " _
                               & "END " _
                               & "ELSE " _
                               & "INSERT INTO U_Parentesco (Descricao) VALUES (@descricao); " _
                               & "END",
                  SQL.Parameter("id", id),
                  SQL.Parameter("descricao", descricao))
        End Sub

    End Class

End Namespace
