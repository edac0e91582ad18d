' Creates curriculum entries for degree courses and attaches them to classes. Each creation method
' finds a course by its internal code and appends a C_MatrizCurricular row after the course's
' current highest Ordem. It then reads back the highest matrix key for that course as the new
' row's key and inserts C_DistribuicaoCurricular rows for it. The existing-course variant repeats
' this for every matching unofficial course, one distribution per semester. It then calls
' ActualizaMatrizNasTurmas to add an offering and a first shift to each matching class of the
' given school year.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports InovarMais.Core.Extensions

Namespace LorroTix
Friend Class RegularLicenciaturaHelper

    ''' <summary>
    ''' Registo de um Item de uma matriz curricular de Licenciatura numa Disciplina
    ''' </summary>    
    Public Shared Sub CriaMatrizEDistribuicaoCurricularLicenciatura(ByVal codigoInterno As Integer, ByVal fkDisciplina As Integer, ByVal fkGrupoOpcao As Integer, ByVal tipo As String, ByVal caracteristicas As String, ByVal horasSemanais As Double _
                                                              , ByVal ano As RegularHelper.AnoLicenciatura, ByVal semestre As Integer, ByVal ects As Double, ByVal idEscola As Integer)
        ' Returns silently when no course matches; if several match, only the first row is used.
        Dim curso As DataTable = SQL.Q(BdItem.Inovar, "SELECT PK_Curso, FK_Escola, FK_NivelEnsino, FK_TipoAvaliacao FROM C_Curso WHERE Codigo_Interno = " & codigoInterno, SQL.EmptyParam)
        If curso.Rows.Count = 0 Then Exit Sub

        Dim fkCurso = curso.Rows(0)("PK_Curso")
        Dim fkTipoAvaliacao = curso.Rows(0)("FK_TipoAvaliacao")

        'Verifica a ordem da matriz
        Dim ordemMatriz As DataTable = SQL.Q(BdItem.Inovar, "SELECT CASE WHEN (MAX(Ordem) IS NULL) THEN 0 ELSE MAX(Ordem) END Ordem FROM C_MatrizCurricular WHERE FK_Curso = " & fkCurso, SQL.EmptyParam)
        Dim ordem As Integer = 1
        ' An aggregate without GROUP BY returns one row, and the CASE turns an empty matrix into
        ' 0, so the first entry gets Ordem 1; with an existing maximum of 4, the new entry gets 5.
        If ordemMatriz.Rows.Count > 0 Then ordem = CInt(ordemMatriz.Rows(0)("Ordem")) + 1

        'Cria Matriz de Disciplina
        SQL.X(BdItem.Inovar, "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal, MostraDisciplinaNaPauta, DisciplinaActiva, CreatedOn, CreatedBy) VALUES (" & fkCurso & ", " & ordem & ", " & fkDisciplina & ", @tipo, @caracteristicas, " & fkGrupoOpcao & ", " & CInt(horasSemanais) & ", 1, 1, GETDATE(), 'INOVAR+AZ')", SQL.Parameter("tipo", If(tipo, "")), SQL.Parameter("caracteristicas", If(caracteristicas, "")))

        'Cria Distribuição de Disciplina
        Dim fkMatriz As Integer = SQL.Q(BdItem.Inovar, "SELECT MAX(PK_MatrizCurricular) PK FROM C_MatrizCurricular WHERE FK_Curso = " & fkCurso, SQL.EmptyParam).Rows(0)("PK")


        ' fkMatriz holds the highest matrix key of the course, read right after the insert, so it
        ' is taken as the row just created; inserting other matrices for the same course between
        ' these two statements would break that.
        Dim SqlString As String
        ' Doubles become text in the current culture, so a comma decimal separator is swapped for
        ' a dot in the SQL literal (1,5 becomes 1.5). CargaHorariaTotal above used CInt, which
        ' rounds half to even: 2.5 gives 2 and 3.5 gives 4.
        SqlString = "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CargaHoraria, CreatedOn, CreatedBy, Semestre, ECTS) VALUES (" & fkMatriz & ", " & idEscola & ", " & ano & ", 1, " & fkTipoAvaliacao & ", " & Replace(horasSemanais, ",", ".") & ", GETDATE(), 'INOVAR+AZ', " & semestre & ", " & Replace(ects, ",", ".") & "); "

        SQL.X(BdItem.Inovar, SqlString, SQL.EmptyParam)
    End Sub

    ''' <summary>
    ''' Adds the matrix entry idMatriz to every class of the given school year that already has an
    ''' offering from a matrix of the same course code and year.
    ''' </summary>
    Public Shared Sub ActualizaMatrizNasTurmas(idMatriz As Integer, codigoInterno As Integer, ano As RegularHelper.AnoLicenciatura, anoLetivo As Integer)
        Dim anoNumber = CInt(ano)

        ' DISTINCT keeps a class that offers several matrix entries to a single new offering.
        Dim turmas As DataTable = SQL.Q(BdItem.Inovar, "select distinct pk_turma from C_curso c join C_MatrizCurricular mc on c.PK_Curso = mc.FK_Curso join M_OfertaCurricular oc on mc.PK_MatrizCurricular = oc.FK_MatrizCurricular join m_turma t on oc.FK_Turma = t.PK_Turma WHERE AnoLectivo = " & anoLetivo & " AND FK_Ano = " & anoNumber & " AND Codigo_Interno = " & codigoInterno, SQL.EmptyParam)

        If turmas.Rows.Count = 0 Then Exit Sub

        For Each row As DataRow In turmas.Rows
            Dim pkTurma As Object = row("pk_turma")
            SQL.I(BdItem.Inovar, "insert into M_OfertaCurricular (FK_MatrizCurricular,fk_turma) Values({0}, {1});".FormatWith(idMatriz, pkTurma), New List(Of SqlClient.SqlParameter))

            'get last ofertaCurricular
            Dim sqlGetLastOferta = "SELECT MAX(PK_OfertaCurricular) PK FROM M_OfertaCurricular WHERE FK_MatrizCurricular ={0} AND fk_turma ={1}".FormatWith(idMatriz, pkTurma)
            ' Reads back the highest offering key for this matrix and class pair as the row just
            ' inserted.
            Dim idOfertaCurricular As Integer = SQL.Q(BdItem.Inovar, sqlGetLastOferta, SQL.EmptyParam).Rows(0)("PK")
            ' Non-positive keys are skipped, so no shift is created without an offering.
            If idOfertaCurricular <= 0 Then Continue For

            ' Each new offering gets shift number 1.
            SQL.I(BdItem.Inovar, "insert into M_OfertaTurno(FK_OfertaCurricular, Numero) Values({0}, 1)".FormatWith(idOfertaCurricular), New List(Of SqlClient.SqlParameter))
        Next
    End Sub

    ''' <summary>
    ''' Regista um Item de uma matriz curricular de Licenciatura numa Disciplina para um curso já existente
    ''' </summary>    
    Public Shared Sub CriaMatrizEDistribuicaoCurricularLicenciaturaCursoExistente(ByVal pkEscola As Integer, ByVal codigoInterno As Integer, ByVal fkDisciplina As Integer, ByVal fkGrupoOpcao As Integer, ByVal tipo As String, ByVal caracteristicas As String, ByVal horasSemanais As Double _
                                                              , ByVal ano As RegularHelper.AnoLicenciatura, ByVal semestres As Integer, ByVal ects As Double, ByVal anoLetivo As Integer)

        ' Wraps the single semester in a one-element list and delegates to the list overload.
        CriaMatrizEDistribuicaoCurricularLicenciaturaCursoExistente(pkEscola, codigoInterno, fkDisciplina, fkGrupoOpcao, tipo, caracteristicas, horasSemanais, ano, {semestres}.ToList(), ects, anoLetivo)
    End Sub

    ''' <summary>
    ''' Regista um Item de uma matriz curricular de Licenciatura numa Disciplina para um curso já existente
    ''' </summary>    
    Public Shared Sub CriaMatrizEDistribuicaoCurricularLicenciaturaCursoExistente(ByVal pkEscola As Integer, ByVal codigoInterno As Integer, ByVal fkDisciplina As Integer, ByVal fkGrupoOpcao As Integer, ByVal tipo As String, ByVal caracteristicas As String, ByVal horasSemanais As Double _
                                                              , ByVal ano As RegularHelper.AnoLicenciatura, ByVal semestres As List(Of Integer), ByVal ects As Double, ByVal anoLetivo As Integer)
        ' Only courses with CursoOficial = 0 are considered, and, unlike the single-course method,
        ' every matching course gets its own matrix entry.
        Dim curso As DataTable = SQL.Q(BdItem.Inovar, "SELECT PK_Curso, FK_Escola, FK_NivelEnsino, FK_TipoAvaliacao FROM C_Curso WHERE CursoOficial =0 AND Codigo_Interno = " & codigoInterno, SQL.EmptyParam)
        If curso.Rows.Count = 0 Then Exit Sub

        For Each row As DataRow In curso.Rows
            Dim fkCurso = row("PK_Curso")
            Dim fkTipoAvaliacao = row("FK_TipoAvaliacao")

            'Verifica a ordem da matriz
            Dim ordemMatriz As DataTable = SQL.Q(BdItem.Inovar, "SELECT CASE WHEN (MAX(Ordem) IS NULL) THEN 0 ELSE MAX(Ordem) END Ordem FROM C_MatrizCurricular WHERE FK_Curso = " & fkCurso, SQL.EmptyParam)
            Dim ordem As Integer = 1
            If ordemMatriz.Rows.Count > 0 Then ordem = CInt(ordemMatriz.Rows(0)("Ordem")) + 1

            'Cria Matriz de Disciplina
            SQL.X(BdItem.Inovar, "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal, MostraDisciplinaNaPauta, DisciplinaActiva, CreatedOn, CreatedBy) VALUES (" & fkCurso & ", " & ordem & ", " & fkDisciplina & ", @tipo, @caracteristicas, " & fkGrupoOpcao & ", " & CInt(horasSemanais) & ", 1, 1, GETDATE(), 'INOVAR+AZ')", SQL.Parameter("tipo", tipo), SQL.Parameter("caracteristicas", caracteristicas))

            'Cria Distribuição de Disciplina
            Dim fkMatriz As Integer = SQL.Q(BdItem.Inovar, "SELECT MAX(PK_MatrizCurricular) PK FROM C_MatrizCurricular WHERE FK_Curso = " & fkCurso, SQL.EmptyParam).Rows(0)("PK")


            ' One distribution row per semester, all pointing at the same matrix entry; semestres
            ' {1, 2} yields two rows with identical hours and ECTS.
            For Each semestre In semestres
                Dim SqlString As String
                SqlString = "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CargaHoraria, CreatedOn, CreatedBy, Semestre, ECTS) VALUES (" & fkMatriz & ", " & pkEscola & ", " & ano & ", 1, " & fkTipoAvaliacao & ", " & Replace(horasSemanais, ",", ".") & ", GETDATE(), 'INOVAR+AZ', " & semestre & ", " & Replace(ects, ",", ".") & "); "

                SQL.X(BdItem.Inovar, SqlString, SQL.EmptyParam)
            Next

            ' Runs once per course after its distributions exist, passing the new matrix key so
            ' existing classes of anoLetivo receive it.
            ActualizaMatrizNasTurmas(fkMatriz, codigoInterno, ano, anoLetivo)
        Next
    End Sub

    ''' <summary>
    ''' obtém a sigla a partir do nome da disciplina
    ''' </summary>
    Public Shared Function TryGetSiglaFromNomeDisciplina(nome As String) As String
        ' Null, empty or whitespace-only names are returned unchanged.
        If String.IsNullOrWhiteSpace(nome) Then Return nome
        Dim nomeProcessado As String = Trim(nome)
        Dim sigla As String = ""

        ' Splits on single spaces; the empty words left by repeated spaces fall under the length
        ' rule and are dropped.
        For Each word In nomeProcessado.Split(" ")
            If word = "I" OrElse word = "II" Then
                sigla &= word
            Else
                ' Words of one or two letters are skipped, as are connectors such as "de" or "e".
                ' For example, "Análise de Dados II" gives "A.D.II".
                If word.Length <= 2 Then Continue For
                sigla &= (word.First() & ".").ToUpper
            End If
        Next
        Return sigla

    End Function

    ''' <summary>
    ''' Data holder for one subject row; its properties line up with the parameters of the creation
    ''' methods. Neither constructor sets Id or IdGrupo, which stay 0.
    ''' </summary>
    Friend Class Disciplina
        Public Property Id As Integer = 0

        Public Property IdGrupo As Integer = 0
        Public Property Nome As String

        Public Property Horas As Double

        Public Property Ano As RegularHelper.AnoLicenciatura

        Public Property Semestre As Integer
        Public Property ECTS As Double

        Public Property Tipo As String

        ''' <summary>
        ''' Defaults to "Colectiva" unless set after construction, since neither constructor assigns
        ''' it.
        ''' </summary>
        Public Property Caracteristicas As String = "Colectiva"

        Public Sub New(nome As String, ano As RegularHelper.AnoLicenciatura, semestre As Integer, horas As Double, ects As Double)
            Me.Nome = nome
            Me.Horas = horas
            Me.Ano = ano
            Me.Semestre = semestre
            Me.ECTS = ects
        End Sub
        ''' <summary>
        ''' Same as the first constructor but also sets Tipo, which the other leaves as Nothing.
        ''' </summary>
        Public Sub New(nome As String, ano As RegularHelper.AnoLicenciatura, semestre As Integer, horas As Double, ects As Double, tipo As String)
            Me.Nome = nome
            Me.Horas = horas
            Me.Ano = ano
            Me.Semestre = semestre
            Me.ECTS = ects
            Me.Tipo = tipo
        End Sub


    End Class
End Class
End Namespace
