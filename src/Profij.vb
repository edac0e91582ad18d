' Four database update steps for the management database, each a Friend class that derives from
' ProfijHelper and implements IUpdateBD. Run hands the school key to the inherited MotherRun, and
' each class puts its own work in its ChildRun override. The 2013.08 step removes repeated
' curricular and modular matrix rows and then attaches two modules to matching courses. The
' 2013.09 and 2013.10 steps copy grade tables to tmp_ tables, then fill new grade columns from
' D_TabelaAvaliacaoQuantitativaQualitativa. The 2013.11 step builds a course curriculum and its
' matrix. The classes hold no fields and share no state; they share only inherited helpers and the
' SQL calls.
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.Extensions

Namespace LorroTix
''' <summary>
''' Update step labelled "2013.08": it deletes repeated matrix rows in official courses, then adds
''' two modules to a set of non-official courses.
''' </summary>
Friend Class Profij_201308
    Inherits ProfijHelper
    Implements IUpdateBD

    ''' <summary>
    ''' All reads and writes of this class go to GESTAO, except the two module lookups in
    ''' CriaModuloEmFalta, which read another BdItem.
    ''' </summary>
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GESTAO
        End Get
    End Property

    ''' <summary>
    ''' Constant timestamp exposed through IUpdateBD.CreatedOn, so every call returns the same
    ''' instant.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2013, 10, 14, 19, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' Entry point required by IUpdateBD; it passes the school key unchanged to the inherited
    ''' MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Disciplines are deduplicated before modules, and modules are created last. The deletions
    ''' only touch courses with CursoOficial = 1 and the creation only targets CursoOficial = 0, so
    ''' the new rows never fall into the deletion pass.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        '------------------------------------------------------
        'RemoveDuplicacaoDisciplinas
        '------------------------------------------------------

        RemoveDuplicacaoDisciplinas()

        '------------------------------------------------------
        'RemoveDuplicacaoModulos
        '------------------------------------------------------

        RemoveDuplicacaoModulos()

        '------------------------------------------------------
        'CriaModuloEmFalta
        '------------------------------------------------------
        CriaModuloEmFalta()

    End Sub

#Region "Cursos Cientificos Humanisticos - Tecnologica"

    ''' <summary>
    ''' Inside each official course group, keeps one C_MatrizCurricular row per discipline and
    ''' deletes the others, after copying the doomed rows into Temp_MatrizCurricular.
    ''' </summary>
    Public Sub RemoveDuplicacaoDisciplinas()

        ' SELECT INTO creates Temp_MatrizCurricular from the rows about to be deleted; {0}
        ' receives the comma-joined list of IDs.
        Dim sqlBackup = " select * into Temp_MatrizCurricular from C_MatrizCurricular where C_MatrizCurricular.PK_MatrizCurricular in({0}) "

        Dim sqlProfij As String
        ' Lists the official courses at levels 18 to 21; each result row drives one group query
        ' below.
        sqlProfij = "select Codigo_Interno , FK_NivelEnsino from C_Curso where FK_NivelEnsino in(18, 19, 20, 21) and C_Curso.CursoOficial = 1 "

        ' The group is keyed by Codigo_Interno and FK_NivelEnsino rather than PK_Curso, so matrix
        ' rows of several official courses that share both values are compared as one set.
        Dim sqlCursosProfij = "select  Codigo_Interno ,  PK_MatrizCurricular,FK_Disciplina ,CargaHorariaTotal  from  C_Curso  inner join C_MatrizCurricular on C_Curso.PK_Curso = C_MatrizCurricular.FK_Curso where(Codigo_Interno = {0} And FK_NivelEnsino = {1} and C_Curso.CursoOficial = 1 )"
        Dim duplicadosID As New List(Of Integer)

        Dim sqlDelete = " delete from C_MatrizCurricular where PK_MatrizCurricular = {0} "
        Dim sqlselect = " select *  from C_MatrizCurricular where PK_MatrizCurricular = {0} "

        ' When several courses share a code and level, this loop fetches the same group again and
        ' adds the same IDs again. The later delete for a repeated ID then matches no row.
        For Each row In SQL.Q([Shared].BdItem.GESTAO, sqlProfij, SQL.EmptyParam).Rows

            Dim codigoInterno = Data.DataRows.Try(row, "Codigo_Interno", 0)
            Dim nivelEnsino = Data.DataRows.Try(row, "FK_NivelEnsino", 0)

            Dim dtCursosProfij = SQL.Q([Shared].BdItem.GESTAO, sqlCursosProfij.FormatWith(codigoInterno, nivelEnsino), SQL.EmptyParam)

            ' Each distinct discipline in the group is examined on its own.
            Dim listDisciplina = Data.DataTables.Distinct(dtCursosProfij, "FK_Disciplina")

            For Each disciplina In listDisciplina

                Dim rows = dtCursosProfij.Select(" FK_Disciplina = {0} ".FormatWith(disciplina))

                ' A discipline that appears once in the group has no duplicate, so nothing is
                ' collected for it.
                If rows.Count < 2 Then
                    Continue For
                End If

                If rows.Count > 0 Then

                    ' The row with the highest PK_MatrizCurricular survives. For example, with
                    ' rows 10, 14 and 22 for one discipline, 22 is kept and 10 and 14 are
                    ' collected.
                    Dim idCompetir = rows.OrderByDescending(Function(x) x("PK_MatrizCurricular")).ElementAtOrDefault(0)("PK_MatrizCurricular")

                    ' Every row of the discipline except the survivor is added, so a discipline
                    ' with n rows contributes n − 1 IDs.
                    For Each row1 In rows.Where(Function(x) x("FK_Disciplina") = disciplina AndAlso x("PK_MatrizCurricular") <> idCompetir)
                        duplicadosID.Add(Data.DataRows.Try(row1, "PK_MatrizCurricular", 0))
                    Next

                Else
                    Continue For
                End If

            Next

        Next

        ' With no duplicates, both the backup and the deletes are skipped, so no empty IN () list
        ' is ever sent.
        If duplicadosID.Count > 0 Then

            ' The copy must run before the deletes, because afterwards the rows no longer exist to
            ' be saved.
            SQL.Q([Shared].BdItem.GESTAO, sqlBackup.FormatWith(String.Join(",", duplicadosID)), SQL.EmptyParam)

            ' Each ID is deleted with its own statement.
            For Each id In duplicadosID
                SQL.X([Shared].BdItem.GESTAO, sqlDelete.FormatWith(id), SQL.EmptyParam)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Same procedure as RemoveDuplicacaoDisciplinas, applied to C_MatrizModular grouped by
    ''' FK_Modulo, with the removed rows saved in Temp_MatrizModular.
    ''' </summary>
    Public Sub RemoveDuplicacaoModulos()

        Dim sqlBackup = " select * into Temp_MatrizModular from C_MatrizModular where C_MatrizModular.PK_MatrizModular in({0}) "

        Dim sqlProfij As String
        sqlProfij = "select Codigo_Interno , FK_NivelEnsino from C_Curso where FK_NivelEnsino in(18, 19, 20, 21) and C_Curso.CursoOficial = 1 "

        ' As in the discipline pass, the comparison spans every official course that shares
        ' Codigo_Interno and FK_NivelEnsino.
        Dim sqlCursosProfij = "select  Codigo_Interno ,  PK_MatrizModular ,FK_Modulo ,CargaHorariaTotal  from  C_Curso  inner join C_MatrizModular on C_Curso.PK_Curso = C_MatrizModular.FK_Curso where(Codigo_Interno = {0} And FK_NivelEnsino = {1} and C_Curso.CursoOficial = 1 )"
        Dim sqlDelete = " delete from C_MatrizModular where PK_MatrizModular = {0} "
        Dim duplicadosID As New List(Of Integer)

        For Each row In SQL.Q([Shared].BdItem.GESTAO, sqlProfij, SQL.EmptyParam).Rows

            Dim codigoInterno = Data.DataRows.Try(row, "Codigo_Interno", 0)
            Dim nivelEnsino = Data.DataRows.Try(row, "FK_NivelEnsino", 0)

            Dim dtCursosProfij = SQL.Q([Shared].BdItem.GESTAO, sqlCursosProfij.FormatWith(codigoInterno, nivelEnsino), SQL.EmptyParam)

            Dim listDisciplina = Data.DataTables.Distinct(dtCursosProfij, "FK_Modulo")

            For Each disciplina In listDisciplina
                Dim rows = dtCursosProfij.Select(" FK_Modulo = {0} ".FormatWith(disciplina))

                ' A module that appears only once in the group is left alone.
                If rows.Count < 2 Then
                    Continue For
                End If

                If rows.Count > 0 Then

                    ' The highest PK_MatrizModular is kept. For example, with rows 5 and 9 for one
                    ' module, row 5 is scheduled for deletion.
                    Dim idCompetir = rows.OrderByDescending(Function(x) x("PK_MatrizModular")).ElementAtOrDefault(0)("PK_MatrizModular")

                    For Each row1 In rows.Where(Function(x) x("FK_Modulo") = disciplina AndAlso x("PK_MatrizModular") <> idCompetir)
                        duplicadosID.Add(Data.DataRows.Try(row1, "PK_MatrizModular", 0))
                    Next

                Else
                    Continue For
                End If
            Next

        Next

        ' The backup runs once with all collected IDs, then each ID is deleted on its own; with an
        ' empty list neither step runs.
        If duplicadosID.Count > 0 Then
            SQL.Q([Shared].BdItem.GESTAO, sqlBackup.FormatWith(String.Join(",", duplicadosID)), SQL.EmptyParam)
            For Each id In duplicadosID
                SQL.X([Shared].BdItem.GESTAO, sqlDelete.FormatWith(id), SQL.EmptyParam)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Attaches two fixed modules, read from another database, to each course returned by the
    ''' C_Curso query.
    ''' </summary>
    Public Sub CriaModuloEmFalta()
        '-----------------------------------------------------------------------------
        'CRIA MÓDULO EM FALTA
        'Profij_201308.sql
        Dim dtProfijCursosPorCriarModulo As System.Data.DataTable
        ' Holds the single module row looked up by the first UFCD code, area and reference.
        Dim dtModulosProfij As System.Data.DataTable
        Dim dtModulosCarlos As System.Data.DataTable
        Dim row As System.Data.DataRow
        Dim pkCurso As Integer
        ' Target courses are the non-official courses with this code and level; with none
        ' returned, both loops below do nothing.
        dtProfijCursosPorCriarModulo = SQL.Q([Shared].BdItem.GESTAO, "SELECT PK_Curso FROM C_Curso where Codigo_Interno = 295 and CursoOficial = 0 and FK_NivelEnsino = 20  ", SQL.EmptyParam)
        ' Each lookup matches on UFCD code, area and reference as strings; only the first matching
        ' row is used later.
        dtModulosProfij = SQL.Q([Shared].BdItem.CARLOS, "SELECT PK_Curso_UFCD  FROM Cursos_UFCD  where CodigoUFCD = '7846' and CodigoArea = '341' and CodigoReferencia  ='341026'  ", SQL.EmptyParam)
        dtModulosCarlos = SQL.Q([Shared].BdItem.CARLOS, "SELECT PK_Curso_UFCD  FROM Cursos_UFCD  where CodigoUFCD = '0779' and CodigoArea = '481' and CodigoReferencia  ='481038'  ", SQL.EmptyParam)

        ' When a lookup returns no row, that module is skipped for every course and the other
        ' module is still processed.
        If dtModulosProfij.Rows.Count > 0 Then
            row = dtModulosProfij.Rows(0)
            For Each rowCurso As System.Data.DataRow In dtProfijCursosPorCriarModulo.Rows
                pkCurso = Data.DataRows.Try(rowCurso, "PK_Curso", 0)
                ' Same category, area and last argument as the second module; the two calls differ
                ' only in the module key and in 50 versus 25.
                Me.CriaMatrizEDistribuicaoModularByIdCurso(pkCurso, 0, row("PK_Curso_UFCD"), "Tecnológica", "Ciências Informáticas", 0, 50, 21)
            Next
        End If
        If dtModulosCarlos.Rows.Count > 0 Then
            row = dtModulosCarlos.Rows(0)
            For Each rowCurso As System.Data.DataRow In dtProfijCursosPorCriarModulo.Rows
                pkCurso = Data.DataRows.Try(rowCurso, "PK_Curso", 0)
                Me.CriaMatrizEDistribuicaoModularByIdCurso(pkCurso, 0, row("PK_Curso_UFCD"), "Tecnológica", "Ciências Informáticas", 0, 25, 21)
            Next
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Label returned for this step through the base Version override.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2013.08"
    End Function

End Class
''' <summary>
''' Update step labelled "2013.09": it saves three grade tables, then fills text, description and
''' pass-flag columns from the evaluation lookup table.
''' </summary>
Friend Class Profij_201309
    Inherits ProfijHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GESTAO
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2014, 2, 19, 11, 38, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Per-period grades come first, then proposed grades, then the two P_ syntheses tables. Each
    ''' update runs only if its columns pass CriaCampo.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Passed as the timeout argument to every update in this method.
        Dim timeOut As Integer = (120)
        Dim fieldNameNotaP As Tuple(Of String, String)
        Dim fieldNameNotaPDescricao As Tuple(Of String, String)
        Dim fieldNameNotaPPositiva As Tuple(Of String, String)

        ' Copies each table to tmp_<table>_vProfij201309 before any column changes. Any exception
        ' is swallowed: it ends the copying of the remaining tables, and the updates below still
        ' run.
        Try

            Dim tables = {"M_LinhaMatriculaNotasModulo", "P_ProfessorSintesesDominiosAvaliacaoModulos", "P_ProfessorSintesesAvaliacaoModulo"}
            Dim z As Integer
            For z = 0 To tables.Length - 1
                Dim tableName = tables(z)
                SQL.X([Shared].BdItem.GESTAO, "SELECT * INTO dbo.tmp_{0}_vProfij201309 FROM {0}".FormatWith(tableName), SQL.EmptyParam)
            Next

        Catch : End Try


        ' Periods 1 to 3 each get their own column trio and their own update.
        For i As Integer = 1 To 3

            fieldNameNotaP = Tuple.Create("Nota{0}P".FormatWith(i), "VARCHAR(50)")
            fieldNameNotaPDescricao = Tuple.Create("Nota{0}PDescricao".FormatWith(i), "VARCHAR(250)")
            fieldNameNotaPPositiva = Tuple.Create("Nota{0}PPositiva".FormatWith(i), "BIT")

            ' If CriaCampo returns False for any of the three columns, that period's update is
            ' skipped and the next period is tried.
            If Not CriaCampo(fieldNameNotaP.Item1, "M_LinhaMatriculaNotasModulo", fieldNameNotaP.Item2, Nothing) Then Continue For
            If Not CriaCampo(fieldNameNotaPDescricao.Item1, "M_LinhaMatriculaNotasModulo", fieldNameNotaPDescricao.Item2, Nothing) Then Continue For
            If Not CriaCampo(fieldNameNotaPPositiva.Item1, "M_LinhaMatriculaNotasModulo", fieldNameNotaPPositiva.Item2, Nothing) Then Continue For

            ' For i = 2, this sets Nota2P = Valor, Nota2PPositiva = NotaPositiva and
            ' Nota2PDescricao = Descricao, or Valor when Descricao is null or empty. Rows are
            ' joined through FK_AvaliacaoQuantitativaQualitativa2Periodo. Note that {3} is the
            ' description column and {2} is the period number.
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico,
                  "UPDATE M_LinhaMatriculaNotasModulo SET {0} = Valor, {1} = NotaPositiva, {3} = CASE WHEN (ISNULL(Descricao, '') = '') THEN Valor ELSE Descricao END, ModifiedOn = GETDATE(), ModifiedBy = @ModifiedBy FROM D_TabelaAvaliacaoQuantitativaQualitativa JOIN M_LinhaMatriculaNotasModulo ON PK_TabelaAvaliacaoQuantitativaQualitativa = FK_AvaliacaoQuantitativaQualitativa{2}Periodo".FormatWith(
                                fieldNameNotaP.Item1,
                                fieldNameNotaPPositiva.Item1,
                                i,
                                fieldNameNotaPDescricao.Item1),
                          timeOut,
                          New List(Of SqlParameter) From {New SqlParameter("@ModifiedBy", By())})
        Next

        ' Same pattern for proposed grades, with NotaProposta{p}P columns.
        For p As Integer = 1 To 3

            Dim fieldNameNotaPropostaP = Tuple.Create("NotaProposta{0}P".FormatWith(p), "VARCHAR(50)")
            Dim fieldNameNotaPropostaPDescricao = Tuple.Create("NotaProposta{0}PDescricao".FormatWith(p), "VARCHAR(250)")
            Dim fieldNameNotaPropostaPPositiva = Tuple.Create("NotaProposta{0}PPositiva".FormatWith(p), "BIT")

            If Not CriaCampo(fieldNameNotaPropostaP.Item1, "M_LinhaMatriculaNotasModulo", fieldNameNotaPropostaP.Item2, Nothing) Then Continue For
            If Not CriaCampo(fieldNameNotaPropostaPDescricao.Item1, "M_LinhaMatriculaNotasModulo", fieldNameNotaPropostaPDescricao.Item2, Nothing) Then Continue For
            If Not CriaCampo(fieldNameNotaPropostaPPositiva.Item1, "M_LinhaMatriculaNotasModulo", fieldNameNotaPropostaPPositiva.Item2, Nothing) Then Continue For

            ' For p = 1, the join column becomes FK_PropostaAvaliacao1Periodo, and the three
            ' NotaProposta1P… columns are filled as in the loop above.
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico,
                  "UPDATE M_LinhaMatriculaNotasModulo SET {0} = Valor, {1} = NotaPositiva, {3} = CASE WHEN (ISNULL(Descricao, '') = '') THEN Valor ELSE Descricao END, ModifiedOn = GETDATE(), ModifiedBy = @ModifiedBy FROM D_TabelaAvaliacaoQuantitativaQualitativa JOIN M_LinhaMatriculaNotasModulo ON PK_TabelaAvaliacaoQuantitativaQualitativa = FK_PropostaAvaliacao{2}Periodo".FormatWith(
                                fieldNameNotaPropostaP.Item1,
                                fieldNameNotaPropostaPPositiva.Item1,
                                p,
                                fieldNameNotaPropostaPDescricao.Item1),
                          timeOut,
                          New List(Of SqlParameter) From {New SqlParameter("@ModifiedBy", By())})

        Next


        '************************************
        '*   P_ProfessorSintesesDominiosAvaliacaoModulos *
        '************************************
        If CriaCampo("Nota", "P_ProfessorSintesesDominiosAvaliacaoModulos", "VARCHAR(50)", Nothing) AndAlso
            CriaCampo("NotaDescricao", "P_ProfessorSintesesDominiosAvaliacaoModulos", "VARCHAR(250)", Nothing) AndAlso
            CriaCampo("NotaPositiva", "P_ProfessorSintesesDominiosAvaliacaoModulos", "BIT", Nothing) Then
            ' The source is aliased as N, and NotaPositiva is qualified with N because the target
            ' table now has a NotaPositiva column of its own. The update runs only when all three
            ' CriaCampo calls return True; AndAlso stops at the first False.
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico,
                  "UPDATE P_ProfessorSintesesDominiosAvaliacaoModulos SET Nota = Valor, NotaPositiva = N.NotaPositiva, NotaDescricao = CASE WHEN (ISNULL(Descricao, '') = '') THEN Valor ELSE Descricao END, ModifiedOn = GETDATE(), ModifiedBy = @ModifiedBy FROM D_TabelaAvaliacaoQuantitativaQualitativa N JOIN P_ProfessorSintesesDominiosAvaliacaoModulos ON PK_TabelaAvaliacaoQuantitativaQualitativa = FK_Avaliacao",
                  timeOut,
                  New List(Of SqlParameter) From {New SqlParameter("@ModifiedBy", By())})
        End If
        '************************************
        '*   P_ProfessorSintesesAvaliacaoModulo *
        '************************************
        If CriaCampo("Nota", "P_ProfessorSintesesAvaliacaoModulo", "VARCHAR(50)", Nothing) AndAlso
            CriaCampo("NotaDescricao", "P_ProfessorSintesesAvaliacaoModulo", "VARCHAR(250)", Nothing) AndAlso
            CriaCampo("NotaPositiva", "P_ProfessorSintesesAvaliacaoModulo", "BIT", Nothing) Then
            ' Same statement for P_ProfessorSintesesAvaliacaoModulo, joined on FK_Avaliacao.
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico,
                  "UPDATE P_ProfessorSintesesAvaliacaoModulo SET Nota = Valor, NotaPositiva = N.NotaPositiva, NotaDescricao = CASE WHEN (ISNULL(Descricao, '') = '') THEN Valor ELSE Descricao END, ModifiedOn = GETDATE(), ModifiedBy = @ModifiedBy FROM D_TabelaAvaliacaoQuantitativaQualitativa N JOIN P_ProfessorSintesesAvaliacaoModulo ON PK_TabelaAvaliacaoQuantitativaQualitativa = FK_Avaliacao",
                  timeOut,
                  New List(Of SqlParameter) From {New SqlParameter("@ModifiedBy", By())})
        End If

    End Sub

    ''' <summary>
    ''' Label returned for this step through the base Version override.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2013.09"
    End Function

End Class
''' <summary>
''' Update step labelled "2013.10": it saves two qualification tables, then fills Nota,
''' NotaDescricao and NotaPositiva from the evaluation lookup table.
''' </summary>
Friend Class Profij_201310
    Inherits ProfijHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GESTAO
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2014, 4, 7, 10, 18, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim timeOut As Integer = (120)

        ' Copies go to tmp_<table>_vProfij201309. Any exception is swallowed and ends the copying
        ' of the remaining tables.
        Try

            Dim tables = {"A_LinhaHabilitacaoDisciplina", "A_LinhaHabilitacaoModulo"}
            For z As Integer = 0 To tables.Length - 1
                Dim tableName = tables(z)
                SQL.X([Shared].BdItem.GESTAO, "SELECT * INTO dbo.tmp_{0}_vProfij201309 FROM {0}".FormatWith(tableName), SQL.EmptyParam)
            Next

        Catch : End Try

        '************************************
        '*   A_LinhaHabilitacaoDisciplina *
        '************************************
        If CriaCampo("Nota", "A_LinhaHabilitacaoDisciplina", "VARCHAR(50)", Nothing) AndAlso
            CriaCampo("NotaDescricao", "A_LinhaHabilitacaoDisciplina", "VARCHAR(250)", Nothing) AndAlso
            CriaCampo("NotaPositiva", "A_LinhaHabilitacaoDisciplina", "BIT", Nothing) Then
            ' Sets Nota to Valor, takes NotaPositiva from the lookup row N, and uses Valor for
            ' NotaDescricao when Descricao is null or empty. Rows are joined on
            ' FK_AvaliacaoQuantitativaQualitativa.
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico,
                  "UPDATE A_LinhaHabilitacaoDisciplina SET Nota = Valor, NotaPositiva = N.NotaPositiva, NotaDescricao = CASE WHEN (ISNULL(Descricao, '') = '') THEN Valor ELSE Descricao END, ModifiedOn = GETDATE(), ModifiedBy = @ModifiedBy FROM D_TabelaAvaliacaoQuantitativaQualitativa N JOIN A_LinhaHabilitacaoDisciplina ON PK_TabelaAvaliacaoQuantitativaQualitativa = FK_AvaliacaoQuantitativaQualitativa",
                  timeOut,
                  New List(Of SqlParameter) From {New SqlParameter("@ModifiedBy", By())})
        End If

        '************************************
        '*   A_LinhaHabilitacaoModulo *
        '************************************
        If CriaCampo("Nota", "A_LinhaHabilitacaoModulo", "VARCHAR(50)", Nothing) AndAlso
            CriaCampo("NotaDescricao", "A_LinhaHabilitacaoModulo", "VARCHAR(250)", Nothing) AndAlso
            CriaCampo("NotaPositiva", "A_LinhaHabilitacaoModulo", "BIT", Nothing) Then
            ' Same update for module qualification lines; it runs only when all three CriaCampo
            ' calls return True.
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico,
                  "UPDATE A_LinhaHabilitacaoModulo SET Nota = Valor, NotaPositiva = N.NotaPositiva, NotaDescricao = CASE WHEN (ISNULL(Descricao, '') = '') THEN Valor ELSE Descricao END, ModifiedOn = GETDATE(), ModifiedBy = @ModifiedBy FROM D_TabelaAvaliacaoQuantitativaQualitativa N JOIN A_LinhaHabilitacaoModulo ON PK_TabelaAvaliacaoQuantitativaQualitativa = FK_AvaliacaoQuantitativaQualitativa",
                  timeOut,
                  New List(Of SqlParameter) From {New SqlParameter("@ModifiedBy", By())})
        End If

    End Sub

    ''' <summary>
    ''' Label returned for this step through the base Version override.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2013.10"
    End Function

End Class
''' <summary>
''' Update step labelled "2013.11": it creates one course curriculum and then its matrix rows.
''' </summary>
Friend Class Profij_201311
    Inherits ProfijHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GESTAO
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2014, 7, 23, 16, 10, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The course data is fixed in local variables; idModulo and idNivelEnsino are passed again to
    ''' each matrix call.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim area = "Construção e Reparação de Veículos a Motor"
        Dim curso = "Mecânico/a de Serviços Rápidos"
        Dim idAreaFormacao = 524
        Dim idModulo = 469
        Dim idNivelEnsino = 19
        Dim PKAnoEscolaridade = 525090
        Dim CursoOficial = True

        ' The eight matrix entries are created only when CriaCurriculosProfij_216_97 returns True;
        ' otherwise the method adds nothing.
        If CriaCurriculosProfij_216_97(area, curso, idAreaFormacao, idModulo, idNivelEnsino, PKAnoEscolaridade, CursoOficial) Then
            ' Each call passes the same idModulo and level. Only the following arguments vary: two
            ' numeric keys, the component and area text, a 0 or 21, and a load value (192, 96, 30,
            ' 150 or 333).
            CriaMatrizEDistribuicaoCurricular(idModulo, 1, 4, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 192, idNivelEnsino)
            CriaMatrizEDistribuicaoCurricular(idModulo, 2, 13, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 192, idNivelEnsino)
            CriaMatrizEDistribuicaoCurricular(idModulo, 6, 71, "Sociocultural", "Línguas, Cultura e Comunicação", 0, 96, idNivelEnsino)
            CriaMatrizEDistribuicaoCurricular(idModulo, 7, 72, "Sociocultural", "Cidadania e Sociedade", 0, 192, idNivelEnsino)
            CriaMatrizEDistribuicaoCurricular(idModulo, 8, 73, "Sociocultural", "Cidadania e Sociedade", 0, 30, idNivelEnsino)
            CriaMatrizEDistribuicaoCurricular(idModulo, 9, 20, "Sociocultural", "Cidadania e Sociedade", 0, 150, idNivelEnsino)
            CriaMatrizEDistribuicaoCurricular(idModulo, 10, 65, "Cientifica", "Ciências Aplicadas", 0, 333, idNivelEnsino)
            CriaMatrizEDistribuicaoCurricular(idModulo, 11, 431, "Cientifica", "Ciências Aplicadas", 0, 333, idNivelEnsino)
        End If

    End Sub

    ''' <summary>
    ''' Label returned for this step through the base Version override.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2013.11"
    End Function

End Class


End Namespace
