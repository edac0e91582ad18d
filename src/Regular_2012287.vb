' Registers two secondary-level courses, each with its own new subjects and a full curricular
' matrix, through the Basico connection. ChildRun builds course 623 and then course 624. Each
' builder first creates the subjects its matrix refers to with CriaDisciplina, then inserts or
' reuses the course row through CriaCurso, lists its Matriz lines and hands them to CriaMatrizes.
' For each line, CriaMatrizes writes a matrix row, reads back that row's key, links it to a
' subject type, and writes one distribution row per year whose load is nonzero.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Regular_2012287
    Inherits LorroTix.RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Secundario
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 10, 4, 14, 20, 0)
        End Get
    End Property
    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    ''' <summary>
    ''' The two courses do not depend on each other, but inside each builder the subjects must be
    ''' created before CriaMatrizes inserts rows that reference them.
    ''' </summary>
    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        CriaCurso623()
        CriaCurso624()
    End Sub

    ''' <summary>
    ''' One planned matrix line: subject id, option group (0 when none), component stored as
    ''' Categoria, display order, subject type passed to CriaLigacaoTipoDisciplina, and the hour
    ''' loads for the three years, where 0 means that year gets no distribution row.
    ''' </summary>
    Private Class Matriz
        Public Sub New(ByVal idDisciplina As Integer, ByVal idGrupo As Integer, ByVal componente As String, ByVal ordem As Integer, ByVal idTipo As Integer, ByVal carga10 As Integer, ByVal carga11 As Integer, ByVal carga12 As Integer)
            Me.idDisciplina = idDisciplina
            Me.idGrupo = idGrupo
            Me.componente = componente
            Me.ordem = ordem
            Me.idTipo = idTipo
            Me.carga10 = carga10
            Me.carga11 = carga11
            Me.carga12 = carga12
        End Sub

        Public Property idDisciplina As Integer
        Public Property idGrupo As Integer
        Public Property componente As String
        Public Property ordem As Integer
        Public Property idTipo As Integer
        ''' <summary>
        ''' The three loads are summed into CargaHorariaTotal, so for subject 168 with 180, 180 and
        ''' 225 the total stored is 585.
        ''' </summary>
        Public Property carga10 As Integer
        Public Property carga11 As Integer
        Public Property carga12 As Integer
    End Class

    Private Sub CriaCurso623()
        CriaDisciplina(1010, "Programação de Computadores", "Prog. Comp.", "P.C.", 1, True)
        CriaDisciplina(1011, "Eletrónica Analógica e Digital", "Ele. Ano. Dig.", "E.A.D.", 1, True)
        CriaDisciplina(1012, "Automação e computadores", "Aut. comp.", "A.C.", 1, True)

        ' If a course with code 623 already exists, its key is returned and no second course is
        ' created.
        Dim idCurso As Integer = CriaCurso("Curso Científico-Tecnológico de Eletrónica e Computadores", "Portaria n.o 263/2013", 623)

        Dim lDisciplinas As New List(Of Matriz)

        lDisciplinas.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 225))
        ' Português 
        lDisciplinas.Add(New Matriz(13, 25, "Geral", 2, 30, 180, 180, 0))
        lDisciplinas.Add(New Matriz(14, 25, "Geral", 3, 30, 180, 180, 0))
        lDisciplinas.Add(New Matriz(15, 25, "Geral", 4, 30, 180, 180, 0))
        lDisciplinas.Add(New Matriz(16, 25, "Geral", 5, 30, 180, 180, 0))
        ' ING.
        lDisciplinas.Add(New Matriz(13, 26, "Geral", 6, 30, 180, 180, 0))
        lDisciplinas.Add(New Matriz(14, 26, "Geral", 7, 30, 180, 180, 0))
        lDisciplinas.Add(New Matriz(15, 26, "Geral", 8, 30, 180, 180, 0))
        lDisciplinas.Add(New Matriz(16, 26, "Geral", 9, 30, 180, 180, 0))
        ' FIL.
        lDisciplinas.Add(New Matriz(13, 43, "Geral", 10, 30, 180, 180, 0))
        lDisciplinas.Add(New Matriz(14, 43, "Geral", 11, 30, 180, 180, 0))
        lDisciplinas.Add(New Matriz(15, 43, "Geral", 12, 30, 180, 180, 0))
        lDisciplinas.Add(New Matriz(16, 43, "Geral", 13, 30, 180, 180, 0))

        lDisciplinas.Add(New Matriz(185, 0, "Geral", 14, 29, 180, 180, 0))
        lDisciplinas.Add(New Matriz(20, 0, "Geral", 15, 29, 180, 180, 0))

        lDisciplinas.Add(New Matriz(202, 0, "Científica", 16, 32, 270, 270, 270))
        ' Subjects 202 and 215 share order 16; the readback still tells them apart because it also
        ' filters on Fk_Disciplina.
        lDisciplinas.Add(New Matriz(215, 0, "Científica", 16, 32, 270, 270, 270))
        lDisciplinas.Add(New Matriz(186, 0, "Científica", 17, 32, 315, 315, 0))

        lDisciplinas.Add(New Matriz(1010, 0, "Tecnológica", 18, 33, 180, 180, 180))
        lDisciplinas.Add(New Matriz(1011, 0, "Tecnológica", 19, 33, 180, 180, 180))
        lDisciplinas.Add(New Matriz(456, 0, "Tecnológica", 20, 33, 270, 270, 0)) ' opção 
        ' With loads of 0, 0 and 450, only one distribution row is written, for the last year,
        ' with Ordem 1 and a total of 450.
        lDisciplinas.Add(New Matriz(1012, 0, "Tecnológica", 21, 33, 0, 0, 450))
        lDisciplinas.Add(New Matriz(648, 0, "Tecnológica", 22, 33, 0, 0, 90))
        ' With loads of 0, 218 and 327, the distribution rows are numbered from the first nonzero
        ' year: Ordem 1 holds 218 and Ordem 2 holds 327. The total stored is 545.
        lDisciplinas.Add(New Matriz(502, 0, "Tecnológica", 23, 33, 0, 218, 327)) ' opção

        ' The empty component is stored as Categoria '' and is matched as '' by the readback. A
        ' type link with type 0 is still inserted for this line.
        lDisciplinas.Add(New Matriz(12, 0, "", 24, 0, 90, 90, 90))

        CriaMatrizes(idCurso, lDisciplinas)
    End Sub
    Private Sub CriaCurso624()
        CriaDisciplina(1013, "Som e Imagem", "Som Ima.", "S.I.", 1, True)

        ' Both courses use the same decree text, and the first fifteen Geral lines are the same as
        ' in course 623.
        Dim idCurso As Integer = CriaCurso("Curso Científico-Tecnológico de Comunicação Social", "Portaria n.o 263/2013", 624)

        Dim lDisciplinas As New List(Of Matriz)

        lDisciplinas.Add(New Matriz(168, 0, "Geral", 1, 29, 180, 180, 225))
        ' Português 
        lDisciplinas.Add(New Matriz(13, 25, "Geral", 2, 30, 180, 180, 0))
        lDisciplinas.Add(New Matriz(14, 25, "Geral", 3, 30, 180, 180, 0))
        lDisciplinas.Add(New Matriz(15, 25, "Geral", 4, 30, 180, 180, 0))
        lDisciplinas.Add(New Matriz(16, 25, "Geral", 5, 30, 180, 180, 0))
        ' ING.
        lDisciplinas.Add(New Matriz(13, 26, "Geral", 6, 30, 180, 180, 0))
        lDisciplinas.Add(New Matriz(14, 26, "Geral", 7, 30, 180, 180, 0))
        lDisciplinas.Add(New Matriz(15, 26, "Geral", 8, 30, 180, 180, 0))
        lDisciplinas.Add(New Matriz(16, 26, "Geral", 9, 30, 180, 180, 0))
        ' FIL.
        lDisciplinas.Add(New Matriz(13, 43, "Geral", 10, 30, 180, 180, 0))
        lDisciplinas.Add(New Matriz(14, 43, "Geral", 11, 30, 180, 180, 0))
        lDisciplinas.Add(New Matriz(15, 43, "Geral", 12, 30, 180, 180, 0))
        lDisciplinas.Add(New Matriz(16, 43, "Geral", 13, 30, 180, 180, 0))

        lDisciplinas.Add(New Matriz(185, 0, "Geral", 14, 29, 180, 180, 0))
        lDisciplinas.Add(New Matriz(20, 0, "Geral", 15, 29, 180, 180, 0))

        lDisciplinas.Add(New Matriz(208, 0, "Científica", 16, 32, 270, 270, 270))
        '  portugues escientifica
        lDisciplinas.Add(New Matriz(13, 25, "Científica", 17, 32, 180, 180, 0))
        lDisciplinas.Add(New Matriz(14, 25, "Científica", 18, 32, 180, 180, 0))
        lDisciplinas.Add(New Matriz(15, 25, "Científica", 19, 32, 180, 180, 0))
        lDisciplinas.Add(New Matriz(16, 25, "Científica", 20, 32, 180, 180, 0))

        lDisciplinas.Add(New Matriz(13, 26, "Científica", 21, 32, 180, 180, 0))
        lDisciplinas.Add(New Matriz(14, 26, "Científica", 22, 32, 180, 180, 0))
        lDisciplinas.Add(New Matriz(15, 26, "Científica", 23, 32, 180, 180, 0))
        lDisciplinas.Add(New Matriz(16, 26, "Científica", 24, 32, 180, 180, 0))

        lDisciplinas.Add(New Matriz(13, 43, "Científica", 25, 32, 180, 180, 0))
        lDisciplinas.Add(New Matriz(14, 43, "Científica", 26, 32, 180, 180, 0))
        lDisciplinas.Add(New Matriz(15, 43, "Científica", 27, 32, 180, 180, 0))
        lDisciplinas.Add(New Matriz(16, 43, "Científica", 28, 32, 180, 180, 0))

        'Dos Componentes de Formação 
        'Tecnológica 
        lDisciplinas.Add(New Matriz(1013, 0, "Tecnológica", 29, 33, 180, 180, 180))
        ' Loads of 270, 270 and 180 produce a total of 720 and three distribution rows, Ordem 1 to
        ' 3.
        lDisciplinas.Add(New Matriz(488, 0, "Tecnológica", 30, 33, 270, 270, 180))
        lDisciplinas.Add(New Matriz(489, 0, "Tecnológica", 31, 33, 180, 180, 0))
        lDisciplinas.Add(New Matriz(482, 0, "Tecnológica", 32, 33, 0, 0, 450))
        lDisciplinas.Add(New Matriz(648, 0, "Tecnológica", 33, 33, 0, 0, 90))
        lDisciplinas.Add(New Matriz(502, 0, "Tecnológica", 34, 33, 0, 218, 327))

        lDisciplinas.Add(New Matriz(12, 0, "", 35, 0, 90, 90, 90))


        CriaMatrizes(idCurso, lDisciplinas)
    End Sub

    ''' <summary>
    ''' Inserts the course only when no row has the given Codigo_Interno, then returns the key of
    ''' the row that has that code. Calling it again with the same code is harmless. Each created
    ''' course is tied to school 1 and has a start year of 2013.
    ''' </summary>
    Private Function CriaCurso(ByVal curso As String, ByVal DL As String, ByVal codInterno As Integer) As Integer
        DL = "DEC. LEI 139/2012"
        Dim q As String = "IF NOT EXISTS (SELECT * FROM C_Curso WHERE Codigo_Interno = '" & codInterno & "') " & _
        "INSERT INTO C_Curso (Nome, Abreviatura, Fk_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, DecretoLei, FK_NivelEnsino, CursoOficial, FK_TipoAvaliacao, FK_CEFAreaFormacao, Codigo_Interno, SaidaProfissional, CurriculoAcores, AnoLectivoInicio, AnoLectivoFim) " & _
        "VALUES ('" & curso & "', '', 1, GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ', '" & DL & "', 5, 1, 2, 0, " & codInterno & ", '', 0, 2013, 0)"
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, q, SQL.EmptyParam)

        Dim qExiste As String = "SELECT " & DALENSINOBASICO.Curso.Columns.Pk_Curso & " FROM " & DALENSINOBASICO.Tables.Curso & " WHERE " & DALENSINOBASICO.Curso.Columns.Codigo_Interno & " = '" & codInterno & "'"
        ' When several rows share the code, the key is taken from the first cell of the first row
        ' returned.
        Return SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, qExiste, SQL.EmptyParam).FirstCell(Of Integer)(0)
    End Function
    ''' <summary>
    ''' No existence check comes before these inserts, so every call adds new matrix, link and
    ''' distribution rows for every line in the list.
    ''' </summary>
    Private Sub CriaMatrizes(ByVal idCurso As Integer, ByVal lDisciplinas As List(Of Matriz))
        For Each mat As Matriz In lDisciplinas
            Dim Q As String = "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal, DisciplinaActiva, MostraDisciplinaNaPauta) " & _
            "VALUES (" & idCurso & ", " & mat.ordem & ", " & mat.idDisciplina & ", '" & mat.componente & "', '', GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ', " & mat.idGrupo & ", " & mat.carga10 + mat.carga11 + mat.carga12 & ", 1, 1)"
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, Q, SQL.EmptyParam)

            ' The key is found again by course, order, subject, component and group, because the
            ' insert does not return it. The type link and the distributions must point at this
            ' row.
            Q = "SELECT Pk_MatrizCurricular FROM C_MatrizCurricular " & _
            "WHERE FK_Curso = " & idCurso & " AND Ordem = " & mat.ordem & " AND Fk_Disciplina = " & mat.idDisciplina & " " & _
            "AND Categoria = '" & mat.componente & "' AND FK_GrupoOpcaoDisciplinar = " & mat.idGrupo
            Dim idMatriz As Integer = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, Q, SQL.EmptyParam).FirstCell(Of Integer)(0)

            ' The type link is written before the distributions, and both use the key that was
            ' just read back.
            CriaLigacaoTipoDisciplina(idMatriz, mat.idTipo)


            ' Ordem counts only the years that have a load. For loads of 180, 0 and 90, the rows
            ' would be Ordem 1 for the first year and Ordem 2 for the third.
            Dim ordem As Integer = 1

            If mat.carga10 <> 0 Then
                CriaDistribuicaoCurricularSecundario(idMatriz, ordem, mat.carga10, 14) '10 ano
                ordem += 1
            End If
            If mat.carga11 <> 0 Then
                CriaDistribuicaoCurricularSecundario(idMatriz, ordem, mat.carga11, 15) '11 ano
                ordem += 1
            End If

            If mat.carga12 <> 0 Then
                CriaDistribuicaoCurricularSecundario(idMatriz, ordem, mat.carga12, 16) '12ano
            End If
        Next
    End Sub

    ''' <summary>
    ''' The load is passed as a Double and written straight into the SQL text. Replacing the comma
    ''' keeps a decimal written with a comma a valid SQL number, while whole-number loads pass
    ''' through unchanged.
    ''' </summary>
    Private Sub CriaDistribuicaoCurricularSecundario(ByVal FK_MatrizCurricular As Integer, ByVal Ordem As Integer, ByVal CargaHoraria As Double, ByVal Fk_Ano As Integer)
        Dim Q As String = "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, CargaHoraria) " & _
        "VALUES (" & FK_MatrizCurricular & ", 1, " & Fk_Ano & ", " & Ordem & ", 2, GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ', " & Replace(CargaHoraria.ToString(), ",", ".") & ")"
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, Q, SQL.EmptyParam)
    End Sub

    ''' <summary>
    ''' Writes one row linking a matrix line to its subject type. CriaMatrizes calls this once per
    ''' line, right after reading back the line's key.
    ''' </summary>
    Private Sub CriaLigacaoTipoDisciplina(ByVal Fk_MatrizCurricular As Integer, ByVal Fk_TipoDisciplina As Integer)
        Dim Q As String = "INSERT INTO C_CorrespondenciaTipoDisciplinasSecundario (Fk_MatrizCurricular, Fk_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & Fk_MatrizCurricular & ", " & Fk_TipoDisciplina & ", GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ')"
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, Q, SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.287"
    End Function
End Class
End Namespace
