' Static data-access helpers for classes (Turma), their modules (TurmaModulo) and enrolments
' (Matricula, MatriculaModulo). Rows of these types are read and written through OrmLite
' connections opened per call from EFADataConnection.DBFactory, while catalogue data (school
' modules, disciplines, UFCD units, course matrices) comes from SubSonic collections and raw SQL
' queries. SaveTurma is the main write path: it persists the class, seeds its TurmaModulo rows
' from the course type, and then writes discipline-to-code links. SaveMatricula persists an
' enrolment and reconciles its module rows against a requested list. Every Save or Delete call
' opens its own connection, and the multi-step methods open no transaction of their own.
Imports LorroTix.DALMISI
Imports LorroTix.DALEducacaoFormacaoAdultos
Imports LorroTix.EFAOrmModel
Imports Turma = LorroTix.EFAOrmModel.Turma
Imports Matricula = LorroTix.EFAOrmModel.Matricula
Imports InovarMais.Core.Extensions.Collections
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite

Namespace LorroTix.DataAcessFactorys
Partial Public Class EFAFactory

    ''' <summary>
    ''' Collects the distinct non-null dates from the rows returned by GetMatriculaModulos. Distinct
    ''' compares the full Date value, so two rows on the same day with different times give two
    ''' entries. Order follows the first appearance in the loaded list.
    ''' </summary>
    Public Shared Function GetListaDatasAvaliacaoModulo(idModulo As Integer) As List(Of Date)
        Dim lista = GetMatriculaModulos(idModulo)
        Return lista.FindAll(Function(x) x.Data.HasValue).[Select](Function(x) x.Data.Value).Distinct().ToList()
    End Function

    ''' <summary>
    ''' Resets all four certification fields on one enrolment module. If no row has this id, m is
    ''' Nothing and the first assignment throws a NullReferenceException.
    ''' </summary>
    Public Shared Sub ClearDadosCertificacao(idMatriculaModulo As Integer)
        Dim m = GetMatriculaModuloById(idMatriculaModulo)
        m.Cerificado = False
        m.Data = Nothing
        m.Avaliacao = ""
        m.Habilitacao = False
        Save(m)
    End Sub

    ''' <summary>
    ''' Cerificado is always set to True. Habilitacao changes only when fromHabilitacao is True, and
    ''' then follows whether a description was given: ("Apto", True) sets it True, ("", True) sets
    ''' it False, and (anything, False) keeps the stored value.
    ''' </summary>
    Public Shared Sub SaveDadosCertificacao(idMatriculaModulo As Integer, Data As System.Nullable(Of Date), AvaliacaoDescritiva As String, fromHabilitacao As Boolean)
        Dim m = GetMatriculaModuloById(idMatriculaModulo)
        m.Cerificado = True
        m.Data = Data
        m.Avaliacao = AvaliacaoDescritiva
        If fromHabilitacao = True Then
            m.Habilitacao = Not String.IsNullOrEmpty(AvaliacaoDescritiva)
        End If
        Save(m)
    End Sub

    ''' <summary>
    ''' Loads the whole TurmaModuloProfessor table and removes duplicates in memory, so a professor
    ''' teaching several modules appears once.
    ''' </summary>
    Public Shared Function GetAllIdProfessores() As List(Of Integer)
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            Dim l = db.Select(Of TurmaModuloProfessor)()
            Return l.[Select](Function(x) x.IdProfessor).Distinct().ToList()
        End Using
    End Function

    ''' <summary>
    ''' GetMatricula takes the class id first and the student id second, the reverse of this
    ''' method's parameters. If no enrolment matches, m is Nothing and the assignment throws.
    ''' </summary>
    Public Shared Sub LimpaDataConclusao(idAluno As Integer, idTurma As Integer)
        Dim m = GetMatricula(idTurma, idAluno)
        m.DataFinalizacaoCurso = Nothing
        Save(m)
    End Sub

    ''' <summary>
    ''' Tells whether any enrolment module of the class points at the same catalogue module as the
    ''' given class-module row. Only one id kind is checked, in the order school module, own module,
    ''' UFCD unit; the first positive id decides. A missing class-module row returns False.
    ''' </summary>
    Public Shared Function VerificaModuloEmUso(idModuloTurma As Integer, idTurma As Integer) As Boolean
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            Dim moduloTurma = db.FirstOrDefault(Of TurmaModulo)(Function(x) x.Id = idModuloTurma)
            If moduloTurma Is Nothing Then Return False
            If moduloTurma.IdModuloEscolar > 0 Then
                Dim modulo = db.FirstOrDefault(Of MatriculaModulo)(Function(x) x.IdModuloEscolar = moduloTurma.IdModuloEscolar AndAlso x.IdTurma = idTurma)
                Return Not modulo Is Nothing
            End If
            If moduloTurma.IdModuloProprio > 0 Then
                Dim modulo = db.FirstOrDefault(Of MatriculaModulo)(Function(x) x.IdModuloProprio = moduloTurma.IdModuloProprio AndAlso x.IdTurma = idTurma)
                Return Not modulo Is Nothing
            End If
            ' Reached only when both the school and own module ids are 0. If IdModuloUFCD is also
            ' 0, this matches any enrolment module in the class whose UFCD id is 0.
            Dim imodulo = db.FirstOrDefault(Of MatriculaModulo)(Function(x) x.IdModuloUFCD = moduloTurma.IdModuloUFCD AndAlso x.IdTurma = idTurma)
            Return Not imodulo Is Nothing
        End Using
    End Function

    ''' <summary>
    ''' Zero CodReferencial values are dropped first; the rest are matched against CodigoReferencia at
    ''' the given level.
    ''' </summary>
    Public Shared Function GetCursosDasMatriculas(idTurma As Integer, idNivel As Integer) As List(Of Tuple(Of Integer, String))
        ' Returns the (code, description) pairs of the reference courses used by the class's
        ' enrolments. When no non-zero code remains, the single placeholder (0, "<Escolar>") is
        ' returned and no query runs.
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            Dim l = db.Where(Of Matricula)(Function(x) x.IdTurma = idTurma)
            Dim lUc = l.[Select](Function(x) x.CodReferencial).Distinct().ToList()
            lUc.RemoveAll(Function(x) x = 0)
            Dim tuples = New List(Of Tuple(Of Integer, String))()
            If Not lUc.Any() Then
                tuples.Add(Tuple.Create(0, "<Escolar>"))
                Return tuples
            End If
            ' The codes and the level are integers written straight into the SQL text, with the
            ' codes joined into the IN list. For example, enrolment codes 0, 123 and 123 become
            ' lUc = {123} and the filter IN (123). DISTINCT yields one row per code and
            ' description pair.
            Dim dt = InovarMais.Core.SQL.Q(BdItem.SIIE, "SELECT DISTINCT CodigoReferencia, Referencial FROM Cursos_UFCD WHERE CodigoReferencia IN (" & lUc.ToCsv & ") AND Nivel = " & idNivel, InovarMais.Core.SQL.EmptyParam)
            For Each r As DataRow In dt.Rows
                tuples.Add(Tuple.Create(r.Try("CodigoReferencia", 0), r.Try("Referencial")))
            Next

            Return tuples
        End Using
    End Function


    ''' <summary>
    ''' Returns Nothing when the student has no enrolment in the class. Callers such as
    ''' SaveMatricula rely on this to detect a new enrolment.
    ''' </summary>
    Public Shared Function GetMatricula(idTurma As Integer, idAluno As Integer) As Matricula
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            Return db.FirstOrDefault(Of Matricula)(Function(x) x.IdAluno = idAluno And x.IdTurma = idTurma)
        End Using
    End Function

    Public Shared Function GetMatriculaById(idMatricula As Integer) As Matricula
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            Return db.FirstOrDefault(Of Matricula)(Function(x) x.Id = idMatricula)
        End Using
    End Function


    ''' <summary>
    ''' Filtered in SQL, and returned in whatever order the database gives.
    ''' </summary>
    Public Shared Function GetMatriculasTurma(idTurma As Integer) As List(Of Matricula)
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            Return db.Where(Of Matricula)(Function(x) x.IdTurma = idTurma)
        End Using
    End Function

    ''' <summary>
    ''' All module rows of one enrolment. SaveMatricula diffs against this list.
    ''' </summary>
    Public Shared Function GetModulosMatricula(idMatricula As Integer) As List(Of MatriculaModulo)
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            Return db.Where(Of MatriculaModulo)(Function(x) x.IdMatricula = idMatricula)
        End Using
    End Function

    Public Shared Function GetTurmasDaEscola(idEscola As Integer) As List(Of Turma)
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            ' The filter is applied in the query.
            Return db.Select(Of Turma)(Function(x) x.IdEscola = idEscola).ToList
        End Using
    End Function
    ''' <summary>
    ''' Reads the whole Turma table. The date-range overload filters this list in memory.
    ''' </summary>
    Public Shared Function GetTurmas() As List(Of Turma)
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            Return db.Select(Of Turma).ToList
        End Using
    End Function

    ''' <summary>
    ''' Keeps the classes whose Inicio..Fim period overlaps the given window, including the
    ''' endpoints. For a class running 10 Jan to 1 Mar and a window of 1 Mar to 1 Apr, neither
    ''' Inicio &gt; fim nor Fim &lt; inicio holds, so the class is kept.
    ''' </summary>
    Public Shared Function GetTurmas(inicio As Date, fim As Date) As List(Of Turma)
        Dim l = GetTurmas()
        l.RemoveAll(Function(x) x.Inicio > fim OrElse x.Fim < inicio)
        Return l
    End Function

    ''' <summary>
    ''' Loads the class's modules and delegates to the list overload.
    ''' </summary>
    Public Shared Function DaDuracaoFormacaoTecnologica(Pk_Turma As Integer) As Integer
        Dim lModulosTurma = GetModulosTurmaByIdTurma(Pk_Turma)
        Return DaDuracaoFormacaoTecnologica(lModulosTurma)
    End Function
    ''' <summary>
    ''' Sums the hours of the distinct UFCD units linked to the class. A unit linked twice counts
    ''' once, and a class with no UFCD rows returns 0 without querying.
    ''' </summary>
    Public Shared Function DaDuracaoFormacaoTecnologica(lModulosTurma As List(Of TurmaModulo)) As Integer

        Dim lUc = lModulosTurma.[Select](Function(x) x.IdModuloUFCD).Distinct().ToList()
        lUc.RemoveAll(Function(x) x = 0)

        If Not lUc.Any Then Return 0

        Dim s = "SELECT SUM(CargaHorariaUnidade) FROM dbo.Cursos_UFCD WHERE PK_Curso_UFCD IN (" & lUc.ToCsv & ")"
        ' CInt rounds the Double sum to the nearest integer, with ties going to the even value. A
        ' sum of 25.5 becomes 26, while 24.5 becomes 24.
        Return CInt(InovarMais.Core.SQL.Q(BdItem.SIIE, s, InovarMais.Core.SQL.EmptyParam).FirstCell(Of Double)(0))
    End Function

    ''' <summary>
    ''' Own-course classes pass Nothing for the module list, which the overload never reads on that
    ''' branch. If no class has this id, turma is Nothing and the property read throws.
    ''' </summary>
    Public Shared Function GetAreasDaTurma(idTurma As Integer) As List(Of Tuple(Of String, Integer, Integer))
        Dim turma = GetTurmaById(idTurma)
        If turma.IdCursoProprio > 0 Then
            Return GetAreasDaTurma(turma, Nothing)
        End If

        Dim lModulos = GetModulosEscolaresDaTurma(GetModulosTurmaByIdTurma(idTurma))
        Return GetAreasDaTurma(turma, lModulos)
    End Function

    ''' <summary>
    ''' Returns (description, hours, id) per area. For own courses the areas and hours come from
    ''' EFACursoFactory.GetAreasCurso. Otherwise modules are grouped by discipline with their
    ''' CargaHoraria summed, and disciplines totalling zero hours are dropped.
    ''' </summary>
    Public Shared Function GetAreasDaTurma(turmaEFA As Turma, lModulos As List(Of Modulo)) As List(Of Tuple(Of String, Integer, Integer))

        Dim r As New List(Of Tuple(Of String, Integer, Integer))
        If turmaEFA.IdCursoProprio > 0 Then
            Dim lAreasCurso = EFACursoFactory.GetAreasCurso(turmaEFA.IdCursoProprio)
            For Each t In lAreasCurso
                r.Add(Tuple.Create(t.Item1.Descricao, t.Item2, t.Item1.Id))
            Next
            Return r
        End If

        Dim lDisicplinas = lModulos.[Select](Function(x) x.Fk_Disciplina).Distinct.ToList
        Dim disciplinas As New List(Of Disciplina)
        ' Guards against running the IN query with an empty list. With no modules the loop below
        ' does nothing and an empty list is returned.
        If lModulos.Any Then
            disciplinas = (New DisciplinaCollection).Where(Disciplina.Columns.Pk_Disciplina, SubSonic.Comparison.In, lDisicplinas).Load.ToList
        End If

        Dim CargaH As Integer
        For Each disciplina In disciplinas
            ' For example, modules (discipline 5, 30h), (5, 20h) and (7, 0h) give (name of 5, 50,
            ' 5), and discipline 7 is skipped because its total is 0.
            Dim q = lModulos.Where(Function(m) m.Fk_Disciplina = disciplina.Pk_Disciplina)
            CargaH = q.Sum(Function(m) m.CargaHoraria)
            If CargaH = 0 Then Continue For
            r.Add(Tuple.Create(disciplina.Designacao, CargaH, disciplina.Pk_Disciplina))
        Next

        Return r
    End Function

    ''' <summary>
    ''' Like GetAreasDaTurma, but limited to the class modules the given professor is assigned to. A
    ''' professor id of 0 means no restriction and delegates to the unfiltered version.
    ''' </summary>
    Public Shared Function GetAreasDaTurmaEProfessor(turma As Turma, idProfessor As Integer) As List(Of Tuple(Of String, Integer, Integer))
        If idProfessor = 0 Then
            Return GetAreasDaTurma(turma.Id)
        End If
        Dim l As New List(Of Tuple(Of String, Integer, Integer))
        Dim lModulosTurma = GetModulosTurmaByIdTurma(turma.Id)
        Dim lIdModulosTurma = lModulosTurma.[Select](Function(x) x.Id).ToList
        Dim lProfessores As New List(Of TurmaModuloProfessor)
        ' One query per class module, so the number of round trips grows with the module count.
        lIdModulosTurma.ForEach(Sub(x) lProfessores.AddRange(GetProfessoresDoModulo(x)))
        lProfessores.RemoveAll(Function(x) x.IdProfessor <> idProfessor)
        ' After this step lModulosTurma holds only the modules where this professor appears at
        ' least once.
        lModulosTurma.RemoveAll(Function(x) Not lProfessores.Any(Function(f) f.IdTurmaModulo = x.Id))

        If turma.IdCursoProprio > 0 Then
            Dim lIdModulo = lModulosTurma.[Select](Function(x) x.IdModuloProprio).Distinct().ToList()
            Dim lAreasCurso = EFACursoFactory.GetAreasCursoAndUnidade(turma.IdCursoProprio, lIdModulo)
            For Each t In lAreasCurso
                l.Add(Tuple.Create(t.Item1.Descricao, t.Item2, t.Item1.Id))
            Next
        Else
            ' Hours come from the catalogue Modulo rows, so a school module linked twice to the
            ' class is counted once in its discipline total.
            Dim lIdModulos = lModulosTurma.[Select](Function(x) x.IdModuloEscolar).Distinct().ToList()
            Dim lModulos = (New ModuloCollection).Where(Modulo.Columns.Pk_Modulo, SubSonic.Comparison.In, lIdModulos).Load.ToList
            Dim lIdDisciplinas = lModulos.[Select](Function(x) x.Fk_Disciplina).Distinct.ToList
            Dim lDisciplina = (New DisciplinaCollection).Where(Disciplina.Columns.Pk_Disciplina, SubSonic.Comparison.In, lIdDisciplinas).Load.ToList
            Dim CargaH As Integer
            For Each disciplina In lDisciplina
                Dim q = lModulos.Where(Function(m) m.Fk_Disciplina = disciplina.Pk_Disciplina)
                CargaH = q.Sum(Function(m) m.CargaHoraria)
                If CargaH = 0 Then Continue For
                l.Add(Tuple.Create(disciplina.Designacao, CargaH, disciplina.Pk_Disciplina))
            Next
        End If

        Return l
    End Function

    ''' <summary>
    ''' Returns Nothing when no row matches, and the certification helpers above dereference the
    ''' result without a check.
    ''' </summary>
    Public Shared Function GetMatriculaModuloById(id As Integer) As MatriculaModulo
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            Return db.FirstOrDefault(Of MatriculaModulo)(Function(x) x.Id = id)
        End Using
    End Function

    Public Shared Function GetTurmaById(id As Integer) As Turma
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            Return db.FirstOrDefault(Of Turma)(Function(x) x.Id = id)
        End Using
    End Function

    Public Shared Function GetModulosTurmaByIdTurma(idTurma As Integer) As List(Of TurmaModulo)
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            Return db.Where(Of TurmaModulo)(Function(x) x.IdTurma = idTurma)
        End Using
    End Function

    Public Shared Function GetModulosTurmaByIdTurmaIdModuloBase(idTurma As Integer, idModuloBase As Integer) As List(Of TurmaModulo)
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            ' Matches on the school-module id only, and is used to skip inserting a module the
            ' class already has.
            Return db.Where(Of TurmaModulo)(Function(x) x.IdTurma = idTurma And x.IdModuloEscolar = idModuloBase)
        End Using
    End Function

    Public Shared Function GetModulosTurmaById(id As Integer) As TurmaModulo
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            Return db.FirstOrDefault(Of TurmaModulo)(Function(x) x.Id = id)
        End Using
    End Function


    Public Shared Function GetModulosEscolaresTurma(idTurma As Integer) As List(Of Tuple(Of Integer, LorroTix.DALEducacaoFormacaoAdultos.Modulo))
        Return GetModulosEscolaresTurma(GetModulosTurmaByIdTurma(idTurma))
    End Function

    ''' <summary>
    ''' Pairs each class-module row id with its catalogue Modulo. Rows without a school module are
    ''' skipped, and a row whose module is missing from the catalogue still yields a tuple with
    ''' Nothing as its module.
    ''' </summary>
    Public Shared Function GetModulosEscolaresTurma(lModulosTurma As List(Of TurmaModulo)) As List(Of Tuple(Of Integer, LorroTix.DALEducacaoFormacaoAdultos.Modulo))

        Dim r As New List(Of Tuple(Of Integer, LorroTix.DALEducacaoFormacaoAdultos.Modulo))

        Dim lIds = lModulosTurma.[Select](Function(x) x.IdModuloEscolar).Distinct()
        Dim lModulos = (New LorroTix.DALEducacaoFormacaoAdultos.ModuloCollection).Where(LorroTix.DALEducacaoFormacaoAdultos.Modulo.Columns.Pk_Modulo, SubSonic.Comparison.In, lIds).Load.ToList

        For Each m In lModulosTurma
            If m.IdModuloEscolar = 0 Then Continue For
            Dim modulo = lModulos.FirstOrDefault(Function(x) x.Pk_Modulo = m.IdModuloEscolar)
            r.Add(Tuple.Create(m.Id, modulo))
        Next

        Return r
    End Function

    Public Shared Function GetModulosEscolaresTurmaDisciplina(idTurma As Integer, idDisciplina As Integer) As List(Of Tuple(Of Integer, LorroTix.DALEducacaoFormacaoAdultos.Modulo))
        Dim l = GetModulosTurmaByIdTurma(idTurma)
        Return GetModulosEscolaresTurmaDisciplina(l, GetModulosEscolaresDaTurma(l), idDisciplina)
    End Function


    ''' <summary>
    ''' Keeps only the school-module rows whose catalogue module belongs to the given discipline.
    ''' UFCD rows are skipped up front, and rows with no match in lModulos are skipped silently.
    ''' </summary>
    Public Shared Function GetModulosEscolaresTurmaDisciplina(lModulosTurma As List(Of TurmaModulo), lModulos As List(Of Modulo), idDisciplina As Integer) As List(Of Tuple(Of Integer, LorroTix.DALEducacaoFormacaoAdultos.Modulo))

        Dim r As New List(Of Tuple(Of Integer, LorroTix.DALEducacaoFormacaoAdultos.Modulo))

        If Not lModulos.Any Then Return r

        For Each m In lModulosTurma
            If m.IdModuloUFCD > 0 Then Continue For
            Dim modulo = lModulos.FirstOrDefault(Function(x) x.Pk_Modulo = m.IdModuloEscolar)
            If modulo Is Nothing OrElse modulo.Fk_Disciplina <> idDisciplina Then Continue For
            r.Add(Tuple.Create(m.Id, modulo))
        Next

        Return r
    End Function


    ''' <summary>
    ''' Returns an empty list without querying when the class has no school modules. GetAreasDaTurma
    ''' depends on this to avoid an empty IN query.
    ''' </summary>
    Public Shared Function GetModulosEscolaresDaTurma(lModulosTurma As List(Of TurmaModulo)) As List(Of Modulo)

        Dim lIds = lModulosTurma.[Select](Function(x) x.IdModuloEscolar).Distinct().ToList()
        lIds.RemoveAll(Function(x) x = 0)
        If lIds.Count = 0 Then Return New List(Of Modulo)
        Return (New LorroTix.DALEducacaoFormacaoAdultos.ModuloCollection).Where(LorroTix.DALEducacaoFormacaoAdultos.Modulo.Columns.Pk_Modulo, SubSonic.Comparison.In, lIds).Load.ToList

    End Function


    Public Shared Function GetModulosProfissionaisTurma(idTurma As Integer) As List(Of Tuple(Of Integer, Cursos_Ufcd))
        Dim l = GetModulosTurmaByIdTurma(idTurma)
        Return GetModulosProfissionaisTurma(l)
    End Function

    ''' <summary>
    ''' Pairs each class row that has a UFCD unit with its catalogue entry. Two rows for the same
    ''' unit give two tuples that share one Cursos_Ufcd object, and a unit missing from the
    ''' catalogue gives Nothing.
    ''' </summary>
    Public Shared Function GetModulosProfissionaisTurma(lModulosTurma As List(Of TurmaModulo)) As List(Of Tuple(Of Integer, Cursos_Ufcd))
        Dim r As New List(Of Tuple(Of Integer, Cursos_Ufcd))

        Dim lIds = lModulosTurma.[Select](Function(x) x.IdModuloUFCD).Distinct().ToList()
        lIds.RemoveAll(Function(x) x = 0)

        If lIds.Count = 0 Then Return r

        Dim lModulos = (New Cursos_UfcdCollection).Where(Cursos_Ufcd.Columns.Pk_Curso_Ufcd, SubSonic.Comparison.In, lIds).Load.ToList

        For Each m In lModulosTurma.FindAll(Function(x) x.IdModuloUFCD > 0)
            Dim modulo = lModulos.FirstOrDefault(Function(x) x.Pk_Curso_Ufcd = m.IdModuloUFCD)
            r.Add(Tuple.Create(m.Id, modulo))
        Next

        Return r
    End Function

    Public Shared Function GetProfessoresDoModulo(idModuloTurma As Integer) As List(Of TurmaModuloProfessor)
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            Return db.Where(Of TurmaModuloProfessor)(Function(x) x.IdTurmaModulo = idModuloTurma)
        End Using
    End Function

    ''' <summary>
    ''' Lists the catalogue UFCD units whose reference code and level both match. SaveTurma uses
    ''' this to seed the units of professional courses.
    ''' </summary>
    Public Shared Function GetModulosProfissional(codReferencial As String, nivel As Integer) As List(Of Cursos_Ufcd)
        Return LorroTix.DALMISI.DB.Select().From(Cursos_Ufcd.Schema).Where(Cursos_Ufcd.Columns.CodigoReferencia).IsEqualTo(codReferencial).And(Cursos_Ufcd.Columns.Nivel).IsEqualTo(nivel).ExecuteAsCollection(Of Cursos_UfcdCollection)().ToList

    End Function

    ''' <summary>
    ''' Resolves a course's school modules through its MatrizModularCurso rows. It returns an empty
    ''' list early when the course has no matrix rows, so no IN query runs with an empty list.
    ''' </summary>
    Public Shared Function GetModulosEscolares(idCurso As Integer) As List(Of LorroTix.DALEducacaoFormacaoAdultos.Modulo)
        Dim lMatrizModular = (New LorroTix.DALEducacaoFormacaoAdultos.MatrizModularCursoCollection).Where(LorroTix.DALEducacaoFormacaoAdultos.MatrizModularCurso.Columns.Fk_Curso, idCurso).Load.ToList

        If lMatrizModular.Count = 0 Then Return New List(Of LorroTix.DALEducacaoFormacaoAdultos.Modulo)

        Return (New LorroTix.DALEducacaoFormacaoAdultos.ModuloCollection).Where(LorroTix.DALEducacaoFormacaoAdultos.Modulo.Columns.Pk_Modulo, SubSonic.Comparison.In, lMatrizModular.[Select](Function(x) x.Fk_Modulo).Distinct.ToList).Load.ToList

    End Function

    ''' <summary>
    ''' Loads the discipline whose CodigoInterno is 10, then the module whose Fk_Disciplina is that
    ''' discipline's key. SubSonic's column-and-value constructors load the first matching record.
    ''' </summary>
    Public Shared Function GetModuloFCT() As LorroTix.DALEducacaoFormacaoAdultos.Modulo
        Dim d As New LorroTix.DALEducacaoFormacaoAdultos.Disciplina(LorroTix.DALEducacaoFormacaoAdultos.Disciplina.Columns.CodigoInterno, 10)
        Return New LorroTix.DALEducacaoFormacaoAdultos.Modulo(LorroTix.DALEducacaoFormacaoAdultos.Modulo.Columns.Fk_Disciplina, d.Pk_Disciplina)
    End Function


    Public Shared Function SaveTurma(t As Turma) As Turma

        ' The class is saved first so that t.Id is set before any TurmaModulo row points at it.
        t = DirectCast(EFAFactory.Save(t), Turma)
        Dim c As New LorroTix.DALEducacaoFormacaoAdultos.Curso(t.IdTipologia)
        ' Course designations in this list get a fixed set of modules and return early. They skip
        ' the FCT, course-matrix, foreign-language, professional and code-link steps below.
        If c.Designacao.IsIn(New String() {"PPT - A1", "PPT - A2", "PPT - B1", "PPT - B2", "B1+2 - PFOL",
            "A1+2 - PFOL", "B1 - PLA", "B2 - PLA", "A1 - PLA", "A2 - PLA", "B1+2 - PLA", "A1+2 - PLA",
            "AFCB", "CCD - nível básico", "CCD - nível intermédio", "CCD - nível avançado"}) Then


            ' The three CCD cases match school modules by CodigoDesignativo through CriaModulosUC.
            ' All other cases match UFCD units by CodigoUFCD through CriaModulos.
            Select Case c.Designacao

                Case "PPT - A1"
                    AddModPPTA1(t.Id)

                Case "PPT - A2"
                    AddModPPTA2(t.Id)

                Case "PPT - B1"
                    AddModPPTB1(t.Id)

                Case "PPT - B2"
                    AddModPPTB2(t.Id)

                Case "B1+2 - PFOL"
                    AddModB12PFOL(t.Id)

                Case "A1+2 - PFOL"
                    AddModA12PFOL(t.Id)

                Case "B1 - PLA"
                    AddModB1PFOL(t.Id)

                Case "B2 - PLA"
                    AddModB2PFOL(t.Id)

                Case "A1 - PLA"
                    AddModA1PFOL(t.Id)

                Case "A2 - PLA"
                    AddModA2PFOL(t.Id)

                Case "B1+2 - PLA"
                    AddModB12PLA(t.Id)

                Case "A1+2 - PLA"
                    AddModA12PLA(t.Id)

                Case "AFCB"
                    AddModAFCB(t.Id)

                Case "CCD - nível básico"
                    AddModulosCD_Basico(t.Id)

                Case "CCD - nível intermédio"
                    AddModulosCD_Intermedio(t.Id)

                Case "CCD - nível avançado"
                    AddModulosCD_Avancado(t.Id)


            End Select
            Return t
        End If

        ' The FCT module is added only if the class does not already have it, so repeated saves
        ' keep a single FCT row.
        If t.FCT Then
            Dim modulo = GetModuloFCT()
            Dim lModulosTurma = GetModulosTurmaByIdTurmaIdModuloBase(t.Id, modulo.Pk_Modulo)
            If Not lModulosTurma.Any Then
                Dim tm As New TurmaModulo
                tm.IdModuloEscolar = modulo.Pk_Modulo
                tm.IdTurma = t.Id
                Save(tm)
            End If

        End If

        ' Unlike the FCT step, no existence check is made here or in the language and professional
        ' steps, so each call inserts one new row per module found.
        Dim l = GetModulosEscolares(c.Pk_Curso)
        For Each m In l
            Dim tm As New TurmaModulo
            tm.IdModuloEscolar = m.Pk_Modulo
            tm.IdTurma = t.Id
            Save(tm)
        Next

        ' Courses whose Niveis is "4" also get the two foreign-language modules chosen by t.LE. An
        ' LE value outside the four listed leaves lUC empty.
        If c.Niveis.Trim = "4" Then
            Dim lUC As New List(Of String)
            If t.LE = "Ingles" Then
                lUC.Add("CLC_LEI_Inglês")
                lUC.Add("CLC_LEC_Inglês")
            ElseIf t.LE = "Frances" Then
                lUC.Add("CLC_LEI_Francês")
                lUC.Add("CLC_LEC_Francês")
            ElseIf t.LE = "Espanhol" Then
                lUC.Add("CLC_LEI_Espanhol")
                lUC.Add("CLC_LEC_Espanhol")
            ElseIf t.LE = "Alemao" Then
                lUC.Add("CLC_LEI_Alemao")
                lUC.Add("CLC_LEC_Alemao")
            End If
            Dim lModulosLE = LorroTix.DALEducacaoFormacaoAdultos.DB.Select().From(LorroTix.DALEducacaoFormacaoAdultos.Modulo.Schema).Where(LorroTix.DALEducacaoFormacaoAdultos.Modulo.Columns.CodigoDesignativo).In(lUC).ExecuteAsCollection(Of LorroTix.DALEducacaoFormacaoAdultos.ModuloCollection)()
            For Each m In lModulosLE
                Dim tm As New TurmaModulo
                tm.IdModuloEscolar = m.Pk_Modulo
                tm.IdTurma = t.Id
                Save(tm)
            Next

        End If

        ' Professional courses add a UFCD row for every catalogue unit that matches the class's
        ' reference code and level.
        If c.Profissional Then
            Dim lProfissional = GetModulosProfissional(t.CodReferencial, t.NivelReferencial)
            For Each modulo In lProfissional
                Dim tm As New TurmaModulo
                tm.IdModuloUFCD = modulo.Pk_Curso_Ufcd
                tm.IdTurma = t.Id
                Save(tm)
            Next
        End If

        ' Maps a discipline's CodigoInterno to the CodigoMisi stored on each link. Codes absent
        ' from the table are given the fallback 0 passed to Try.
        Dim convertionTable = New Dictionary(Of Integer, Integer)
        convertionTable.Add(1, 91002)
        convertionTable.Add(2, 91008)
        convertionTable.Add(3, 91009)
        convertionTable.Add(4, 48002)
        convertionTable.Add(5, 91004)
        convertionTable.Add(6, 91011)
        convertionTable.Add(7, 91007)
        convertionTable.Add(8, 91001)
        convertionTable.Add(9, 91010)
        convertionTable.Add(10, 99909)

        ' Lists the distinct (discipline, internal code) pairs reached through the class's school
        ' modules. The inner joins on IdModuloEscolar drop UFCD and own-module rows.
        Dim q = "SELECT DISTINCT " & LorroTix.DALEducacaoFormacaoAdultos.Modulo.Columns.Fk_Disciplina & ", " & LorroTix.DALEducacaoFormacaoAdultos.Disciplina.Columns.CodigoInterno & " "
        q &= "FROM EFA_TurmaModulo "
        q &= "INNER JOIN " & LorroTix.DALEducacaoFormacaoAdultos.Tables.Modulo & " ON IdModuloEscolar = " & LorroTix.DALEducacaoFormacaoAdultos.Modulo.Columns.Pk_Modulo & " "
        q &= "INNER JOIN " & LorroTix.DALEducacaoFormacaoAdultos.Tables.Disciplina & " ON " & LorroTix.DALEducacaoFormacaoAdultos.Modulo.Columns.Fk_Disciplina & " = " & LorroTix.DALEducacaoFormacaoAdultos.Disciplina.Columns.Pk_Disciplina & " "
        q &= "WHERE EFA_TurmaModulo.IdTurma = @IdTurma "

        ' The class id is bound as a query parameter rather than concatenated into the text.
        Dim dt = InovarMais.Core.SQL.Q(LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers.Efa, q, InovarMais.Core.SQL.Parameter("IdTurma", t.Id))
        Dim col As New LorroTix.DALEducacaoFormacaoAdultos.LigacaoDisciplinaCodigoMisiCollection
        For Each r As DataRow In dt.Rows
            Dim idDisciplina = CInt(r.Item(LorroTix.DALEducacaoFormacaoAdultos.Modulo.Columns.Fk_Disciplina))
            Dim codInterno = CInt(r.Item(LorroTix.DALEducacaoFormacaoAdultos.Disciplina.Columns.CodigoInterno))
            ' The id 0 marks each link as a new record, and BatchSave writes the whole collection
            ' in one call.
            Dim item = New LorroTix.DALEducacaoFormacaoAdultos.LigacaoDisciplinaCodigoMisi(0)
            item.Fk_Disciplina = idDisciplina
            item.Fk_Turma = t.Id
            item.CodigoMisi = convertionTable.Try(codInterno, 0)
            col.Add(item)
        Next
        col.BatchSave()

        Return t

    End Function

    ''' <summary>
    ''' Each AddMod method hands a fixed list of CodigoUFCD values to CriaModulos. A code with no
    ''' catalogue row is skipped silently.
    ''' </summary>
    Private Shared Sub AddModPPTA1(idTurma As Integer)

        Dim lUC = New String() {"6452", "6453", "6454"}
        CriaModulos(lUC, idTurma)

    End Sub

    Private Shared Sub AddModPPTA2(idTurma As Integer)

        Dim lUC = New String() {"6455", "6456", "6457"}
        CriaModulos(lUC, idTurma)

    End Sub

    Private Shared Sub AddModPPTB1(idTurma As Integer)

        Dim lUC = New String() {"6397UI", "6398UI", "6399UI"}
        CriaModulos(lUC, idTurma)

    End Sub

    Private Shared Sub AddModPPTB2(idTurma As Integer)

        Dim lUC = New String() {"6400UI", "6401UI"}
        CriaModulos(lUC, idTurma)

    End Sub

    Private Shared Sub AddModB12PFOL(idTurma As Integer)

        Dim lUC = New String() {"6397UI", "6398UI", "6399UI", "6400UI", "6401UI"}
        CriaModulos(lUC, idTurma)

    End Sub

    Private Shared Sub AddModB2PFOL(idTurma As Integer)

        Dim lUC = New String() {"6400UI", "6401UI", "10647"}
        CriaModulos(lUC, idTurma)

    End Sub

    Private Shared Sub AddModB1PFOL(idTurma As Integer)

        Dim lUC = New String() {"6397UI", "6398UI", "6399UI", "10647"}
        CriaModulos(lUC, idTurma)

    End Sub

    Private Shared Sub AddModA12PFOL(idTurma As Integer)

        ' A code repeated in the list still creates one row, because the IN match returns each
        ' catalogue row once.
        Dim lUC = New String() {"6452", "6453", "6454", "6455", "6456", "6456", "6457"}
        CriaModulos(lUC, idTurma)

    End Sub

    Private Shared Sub AddModA2PFOL(idTurma As Integer)

        Dim lUC = New String() {"6455", "6456", "6457", "10647"}
        CriaModulos(lUC, idTurma)

    End Sub

    Private Shared Sub AddModA1PFOL(idTurma As Integer)

        Dim lUC = New String() {"6452", "6453", "6454", "10647"}
        CriaModulos(lUC, idTurma)

    End Sub


    Private Shared Sub AddModB12PLA(idTurma As Integer)

        Dim lUC = New String() {"6397UI", "6398UI", "6399UI", "6400UI", "6401UI", "10647"}
        CriaModulos(lUC, idTurma)

    End Sub

    Private Shared Sub AddModA12PLA(idTurma As Integer)

        Dim lUC = New String() {"6452", "6453", "6454", "6455", "6456", "6456", "6457", "10647"}
        CriaModulos(lUC, idTurma)

    End Sub

    Private Shared Sub AddModAFCB(idTurma As Integer)

        Dim lUC = New String() {"6737", "6738", "6739", "6740", "6741", "6742"}
        CriaModulos(lUC, idTurma)

    End Sub

    ''' <summary>
    ''' The CCD lists hold school-module CodigoDesignativo values, so these methods use
    ''' CriaModulosUC instead of CriaModulos.
    ''' </summary>
    Private Shared Sub AddModulosCD_Basico(idTurma As Integer)

        Dim lUC = New String() {"CD_B2_A", "CD_B2_B", "CD_B2_C", "CD_B2_D"}
        CriaModulosUC(lUC, idTurma)

    End Sub

    Private Shared Sub AddModulosCD_Intermedio(idTurma As Integer)

        Dim lUC = New String() {"CD_B3_A", "CD_B3_B", "CD_B3_C", "CD_B3_D"}
        CriaModulosUC(lUC, idTurma)

    End Sub

    Private Shared Sub AddModulosCD_Avancado(idTurma As Integer)

        Dim lUC = New String() {"CD_A_1", "CD_A_2", "CD_A_3", "CD_A_4", "CD_A_5"}
        CriaModulosUC(lUC, idTurma)

    End Sub

    ''' <summary>
    ''' Creates one TurmaModulo per school module whose CodigoDesignativo is in the list. No
    ''' existence check is made.
    ''' </summary>
    Private Shared Sub CriaModulosUC(lUC As IEnumerable(Of String), idTurma As Integer)
        Dim lModulos = (New LorroTix.DALEducacaoFormacaoAdultos.ModuloCollection).Where(LorroTix.DALEducacaoFormacaoAdultos.Modulo.Columns.CodigoDesignativo, SubSonic.Comparison.In, lUC).Load
        For Each modulo In lModulos
            Dim tm As New TurmaModulo
            tm.IdModuloEscolar = modulo.Pk_Modulo
            tm.IdTurma = idTurma
            Save(tm)
        Next
    End Sub

    ''' <summary>
    ''' Creates one TurmaModulo per catalogue unit whose CodigoUFCD is in the list. If several units
    ''' share a code, each one gets its own row.
    ''' </summary>
    Private Shared Sub CriaModulos(lCodUfcd As IEnumerable(Of String), idTurma As Integer)
        Dim lModulos = (New Cursos_UfcdCollection).Where(Cursos_Ufcd.Columns.CodigoUFCD, SubSonic.Comparison.In, lCodUfcd).Load
        For Each modulo In lModulos
            Dim tm As New TurmaModulo
            tm.IdModuloUFCD = modulo.Pk_Curso_Ufcd
            tm.IdTurma = idTurma
            Save(tm)
        Next
    End Sub

    ''' <summary>
    ''' Inserts the optional school module only when the class does not already hold it, so repeated
    ''' calls leave a single row.
    ''' </summary>
    Public Shared Sub SaveModuloOpcional(idTurma As Integer, idModulo As Integer)
        Dim lModulosTurma = GetModulosTurmaByIdTurmaIdModuloBase(idTurma, idModulo)
        If lModulosTurma.Any() Then Return
        Dim tm As New TurmaModulo
        tm.IdModuloEscolar = idModulo
        tm.IdTurma = idTurma
        Save(tm)
    End Sub

    ''' <summary>
    ''' Saves the enrolment, then makes its stored module rows match lUC_UFCD. Entries are compared
    ''' by the triple of school, UFCD and own module ids.
    ''' </summary>
    Public Shared Function SaveMatricula(m As Matricula, lUC_UFCD As List(Of MatriculaModulo)) As Matricula
        Dim matriculaDb = GetMatricula(m.IdTurma, m.IdAluno)
        ' A new enrolment first gets a guardian record built from the student's own contact data,
        ' then takes fixed defaults and its course and reference code from the class. matriculaDb
        ' is used only for this check, and the object saved below is m, with no fields merged from
        ' the stored row.
        If matriculaDb Is Nothing OrElse matriculaDb.IsNew Then
            Dim aluno As New LorroTix.TORMERIO.IdentAluno(m.IdAluno)
            Dim ee As New LorroTix.TORMERIO.EncarregadoEducacao()

            ee.Fax = aluno.Fax
            ee.Fk_CodigoPostal = aluno.Id_Codigo_Postal
            ee.Fk_FormacaoProfissional = 0
            ee.Fk_Nacionalidade = aluno.Id_Nacionalidade
            ee.Fk_Naturalidade = aluno.Id_NaturalidadePais
            ee.Fk_Profissao = 0
            ee.Fk_SituacaoEmprego = 0
            ee.Nif = aluno.NFiscal
            ee.Nome = aluno.Nome
            ee.Residencia = aluno.Residencia
            ee.Telefone = aluno.TELEFONE1
            ee.Telemovel = aluno.Telemovel
            ee.Tipo = 9
            ' The guardian is saved before its key is read, because Pk_EncarregadoEducacao is
            ' assigned by the save.
            ee.Save()
            ' If no class has m.IdTurma, t is Nothing and the Curso lookup throws before the
            ' enrolment is saved.
            Dim t = GetTurmaById(m.IdTurma)
            Dim c = New LorroTix.DALEducacaoFormacaoAdultos.Curso(t.IdTipologia)
            m.IdEncarregadoEduc = ee.Pk_EncarregadoEducacao
            m.TipoContratoME = 6
            m.ExportarMISI = True
            m.Fk_Situacao = Enumerados.SituacaoMatricula.EmCurso
            m.DataMatricula = Date.Now
            m.IdTipologia = c.Pk_Curso
            m.CodReferencial = t.CodReferencial

        End If
        ' Saving before the reconciliation ensures m.Id exists for a new enrolment, since the
        ' added module rows take it as their IdMatricula.
        m = DirectCast(Save(m), Matricula)
        Dim lMatriculaModulos = GetModulosMatricula(m.Id)
        ' For example, stored triples {(5,0,0), (0,12,0)} and requested {(0,12,0), (0,0,3)} delete
        ' (5,0,0), add (0,0,3), and leave (0,12,0) as it is.
        Dim lDelete = lMatriculaModulos.FindAll(Function(x) Not lUC_UFCD.Any(Function(f) x.IdModuloEscolar = f.IdModuloEscolar And x.IdModuloUFCD = f.IdModuloUFCD And x.IdModuloProprio = f.IdModuloProprio))
        Dim lAdd = lUC_UFCD.FindAll(Function(x) Not lMatriculaModulos.Any(Function(f) x.IdModuloEscolar = f.IdModuloEscolar And x.IdModuloUFCD = f.IdModuloUFCD And x.IdModuloProprio = f.IdModuloProprio))

        lDelete.ForEach(AddressOf Delete)
        ' The passed-in objects are modified: they are stamped with this enrolment and its class
        ' before each is saved.
        lAdd.ForEach(Sub(x)
                         x.IdTurma = m.IdTurma
                         x.IdMatricula = m.Id
                         Save(x)
                     End Sub)
        Return m
    End Function

    ''' <summary>
    ''' Copies only NumOrdem onto the stored rows, so other fields in the passed objects are
    ''' ignored. Ids with no stored row are skipped, and each Save opens a further connection while
    ''' db stays open.
    ''' </summary>
    Public Shared Sub SaveOrdem(lMatricula As List(Of Matricula))
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            For Each m In lMatricula
                Dim mDb = db.FirstOrDefault(Of Matricula)(Function(x) x.Id = m.Id)
                If mDb Is Nothing Then Continue For
                mDb.NumOrdem = m.NumOrdem
                Save(mDb)
            Next
        End Using
    End Sub

    Public Shared Sub DeleteTurmaModuloById(id As Integer)
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            db.Delete(Of TurmaModulo)(Function(x) x.Id = id)
        End Using
    End Sub
    ''' <summary>
    ''' Removes the enrolment and then all its module rows, in two separate statements on the same
    ''' connection.
    ''' </summary>
    Public Shared Sub DeleteMatriculaById(id As Integer)
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            db.Delete(Of Matricula)(Function(x) x.Id = id)
            db.Delete(Of MatriculaModulo)(Function(x) x.IdMatricula = id)
        End Using
    End Sub

    ''' <summary>
    ''' Passing Nothing clears the completion date. As in the other load-and-modify helpers, an
    ''' unknown id throws.
    ''' </summary>
    Public Shared Sub UpdateDataFinal(idMatricula As Integer, d As Date?)
        Dim m = GetMatriculaById(idMatricula)
        m.DataFinalizacaoCurso = d
        Save(m)
    End Sub

    ''' <summary>
    ''' Returns the same instance it received, so callers DirectCast the result back to their
    ''' concrete type and read the Id set by the save.
    ''' </summary>
    Public Shared Function Save(p As OrmBaseWithStatus) As OrmBaseWithStatus
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            OrmObjectsExtensions.Save(db, p, "")
        End Using
        Return p
    End Function
    Public Shared Sub Delete(p As OrmBaseWithStatus)
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            db.Delete(p)
        End Using
    End Sub

    ''' <summary>
    ''' Module rows are deleted before the enrolment itself, which is the reverse of the order in
    ''' DeleteMatriculaById.
    ''' </summary>
    Public Shared Sub DeleteMatricula(m As Matricula)
        Using db = EFADataConnection.DBFactory.OpenDbConnection
            db.Delete(Of MatriculaModulo)(Function(x) x.IdMatricula = m.Id)
            db.Delete(m)
        End Using
    End Sub

End Class
End Namespace
