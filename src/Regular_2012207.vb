Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Class Regular_2012207
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Inovar
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 2, 3, 20, 2, 0)
        End Get
    End Property
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    ''' <summary>
    ''' The discipline is created first so the matrix rows below can point at 697.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        'Criar nova disciplina com código Interno 697 Desenvolvimento Económico Social
        'Criar matriz curricular com a disciplina
        '14 – Economia A, 15 – Desenvolvimento Económico Social, 16 – História B
        '15 – Economia A, 16 – Desenvolvimento Económico Social
        '15 – Desenvolvimento Económico Social, 16 – História B, 17 – Economia C
        '17 – Desenvolvimento Económico Social, 18 – Matemática A, 19 – Geografia A, 20 – História B
        CriaDisciplina(697, "Desenvolvimento Económico Social", "Des. Eco. Social", "D.E.S.", 1, True)

        ' Distinct on both columns, so a code shared by several courses gives one pass per course,
        ' each getting its own matrix rows.
        Dim dt As DataTable = SQL.Q(BdItem.Inovar, "select distinct pk_curso, codigo_interno from c_curso where codigo_interno in (513,514,515,516)", SQL.EmptyParam)
        For Each dr As DataRow In dt.Rows
            'se quiser fazer mais abaixo basta ir vendo o nome da disciplina associada ao codigo interno do curso (neste caso é 18 Matemática A, tal como está no sisae)
            ' verificar ainda se há alguma turma associada a estes cursos para matriz curricular e os anos associados a estes cursos para distribuição
            Dim pkCurso As Integer = dr.Try("pk_curso", 0)
            ' Codes outside these four cases add nothing. The second argument is the order
            ' position and the third the discipline id.
            Select Case dr.Try("codigo_interno", 0)
                Case 513
                    CriaMatriz(pkCurso, 14, 341)
                    CriaMatriz(pkCurso, 15, 207)
                    CriaMatriz(pkCurso, 16, 70)
                Case 514
                    CriaMatriz(pkCurso, 15, 70)
                    CriaMatriz(pkCurso, 16, 207)
                Case 515
                    CriaMatriz(pkCurso, 15, 192)
                    CriaMatriz(pkCurso, 16, 207)
                    CriaMatriz(pkCurso, 17, 70)
                Case 516
                    CriaMatriz(pkCurso, 17, 192)
                    CriaMatriz(pkCurso, 18, 70)
                    CriaMatriz(pkCurso, 19, 697)
                    CriaMatriz(pkCurso, 20, 207)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Inserts one matrix row as specific training, then its distribution rows. These writes go
    ''' through the Basico provider connection rather than BdItem.Inovar.
    ''' </summary>
    Private Function CriaMatriz(idCurso As Integer, ordem As Integer, idDisc As Integer) As Integer
        Dim SQL1 As String
        SQL1 = "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal, DisciplinaActiva, MostraDisciplinaNaPauta) " &
               "VALUES (" & idCurso & ", " & ordem & ", " & idDisc & ", 'Formação Específica', '', GETDATE(), '" & By() & "', GETDATE(), '" & By() & "', 0, 4, 1, 1)"
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, SQL1, SQL.EmptyParam)

        ' The new key is read back by the course, order, discipline and category just inserted, so
        ' that combination has to identify a single row.
        SQL1 = "SELECT Pk_MatrizCurricular FROM C_MatrizCurricular WHERE FK_Curso = " & idCurso & " AND Ordem = " & ordem & " AND Fk_Disciplina = " & idDisc & " AND Categoria = 'Formação Específica'"
        Dim idMatriz As Integer = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, SQL1, SQL.EmptyParam).FirstCell(Of Integer)(0)

        'criar ano
        '10a (33) = 79, 
        '11o (34) = 80 
        '12o (35) = 81 
        CriaDistribuicaoCurricularSecundario(idMatriz, 1, 79)
        CriaDistribuicaoCurricularSecundario(idMatriz, 1, 80)
    End Function

    ''' <summary>
    ''' Adds one year's distribution for school 1 with evaluation type 2 and a load of 2.
    ''' </summary>
    Private Sub CriaDistribuicaoCurricularSecundario(FK_MatrizCurricular As Integer, Ordem As Integer, Fk_Ano As Integer)
        Dim SQL1 As String
        SQL1 = "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, CargaHoraria) " &
               "VALUES (" & FK_MatrizCurricular & ", 1, " & Fk_Ano & ", " & Ordem & ", 2, GETDATE(), '" & By() & "', GETDATE(), '" & By() & "', 2)"
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, SQL1, SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.207"
    End Function
End Class
End Namespace
