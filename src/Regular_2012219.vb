' Inserts discipline 857 and then builds curricular matrices for the official courses with
' internal codes 278 to 281. Each matrix is given per-year hour distributions and a
' discipline-type link. CriaMatriz returns the new matrix key, and CriaDistribuicao and CriaTipo
' both need that key, so each matrix must be created before its rows. Run passes the school key to
' the inherited MotherRun, and the data changes themselves are in the ChildRun override.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Class Regular_2012219
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 7, 2, 12, 18, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The id 857 is also hardcoded in CriaMatriz's insert and lookup, so the three places must
        ' agree.
        CriaDisciplina(857, "Mandarim", "Mand.", "M.", 1, True)

        '* Cada aluno pode repetir Mandarim no 10, 11 ou 12ano, dependendo se já fez ou não no 7 ou 10
        With SQL.Q(BdItem.InovarMais, "SELECT Pk_Curso, Codigo_Interno FROM C_Curso WHERE Codigo_Interno IN (278, 279, 280, 281) AND CursoOficial = 1", SQL.EmptyParam)
            For Each row As DataRow In .Rows

                ' A null or missing Pk_Curso gives 0, and the matrices would then be attached to
                ' course 0.
                Dim idC As Integer = row.Try("Pk_Curso", 0)
                ' If several official courses share one of these codes, each of them gets its own
                ' set of matrices. Any other code would fall through with no action.
                Select Case row.Try("Codigo_Interno", 0)
                    Case 278 '   CIVP
                        ' Geral
                        Dim idM As Integer = CriaMatriz(idC, 14, "Geral", 8)
                        CriaDistribuicao(idM, 4, 14, 1)  ' Manhã
                        CriaDistribuicao(idM, 4, 15, 2)  ' Tarde
                        CriaTipo(idM, 2)
                        ' Específica
                        Dim idM2 As Integer = CriaMatriz(idC, 45, "Específica", 4)
                        CriaDistribuicao(idM2, 4, 16, 1)
                        CriaTipo(idM2, 6)
                    Case 279 '   CIVN
                        ' Geral
                        Dim idM As Integer = CriaMatriz(idC, 14, "Geral", 8)
                        CriaDistribuicao(idM, 4, 14, 1)  ' Manhã
                        CriaDistribuicao(idM, 4, 15, 2)  ' Tarde
                        CriaTipo(idM, 2)
                        ' Específica
                        Dim idM2 As Integer = CriaMatriz(idC, 42, "Específica", 4)
                        CriaDistribuicao(idM2, 4, 16, 1)
                        CriaTipo(idM2, 6)
                    Case 280 '   CIVS
                        ' Geral
                        Dim idM As Integer = CriaMatriz(idC, 14, "Geral", 8)
                        CriaDistribuicao(idM, 4, 14, 1)  ' Manhã
                        CriaDistribuicao(idM, 4, 15, 2)  ' Tarde
                        CriaTipo(idM, 2)
                        ' Específica 1
                        Dim idM2 As Integer = CriaMatriz(idC, 31, "Específica", 12)
                        CriaDistribuicao(idM2, 6, 14, 1)
                        CriaDistribuicao(idM2, 6, 15, 2)
                        CriaTipo(idM2, 4)
                        ' Específica 2
                        Dim idM3 As Integer = CriaMatriz(idC, 48, "Específica", 4)
                        CriaDistribuicao(idM3, 4, 16, 1)
                        CriaTipo(idM3, 6)
                    Case 281
                        ' Geral
                        Dim idM As Integer = CriaMatriz(idC, 14, "Geral", 8)
                        CriaDistribuicao(idM, 4, 14, 1)  ' Manhã
                        CriaDistribuicao(idM, 4, 15, 2)  ' Tarde
                        CriaTipo(idM, 2)
                        ' Específica
                        Dim idM2 As Integer = CriaMatriz(idC, 44, "Específica", 4)
                        CriaDistribuicao(idM2, 4, 16, 1)
                        CriaTipo(idM2, 6)
                End Select

            Next
        End With
    End Sub

    ''' <summary>
    ''' Inserts the row with option group 43 and then reads its key back by course, discipline 857,
    ''' group 43, categoria and ordem. If that combination already exists, the select matches more
    ''' than one row and only its first cell is returned.
    ''' </summary>
    Private Function CriaMatriz(idCurso As Integer, ordem As Integer, categoria As String, carga As Integer) As Integer
        SQL.X(BdItem.InovarMais, "insert into C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal, DisciplinaActiva) values (" & idCurso & ", " & ordem & ", 857, '" & categoria & "', 43, " & carga & ", 1)", SQL.EmptyParam)
        Return SQL.Q(BdItem.InovarMais, "select pk_matrizcurricular from C_MatrizCurricular where fk_curso = " & idCurso & " and fk_disciplina = 857 and fk_grupoopcaodisciplinar = 43 and categoria = '" & categoria & "' and ordem = " & ordem, SQL.EmptyParam).FirstCell(Of Integer)(0)
    End Function

    ''' <summary>
    ''' Parameters are (matrix, load, year, ordem), and callers pass the load before the year.
    ''' School 1 and evaluation type 2 are fixed.
    ''' </summary>
    Private Sub CriaDistribuicao(idMatriz As Integer, carga As Integer, idAno As Integer, ordem As Integer)
        SQL.X(BdItem.InovarMais, "insert into C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CargaHoraria) values (" & idMatriz & ", 1, " & idAno & ", " & ordem & ", 2, " & carga & ")", SQL.EmptyParam)
    End Sub

    ''' <summary>
    ''' The callers pass type 2 for the general matrices, 6 for the four-hour specific ones and 4
    ''' for the twelve-hour CIVS matrix.
    ''' </summary>
    Private Sub CriaTipo(idMatriz As Integer, idTipo As Integer)
        SQL.X(BdItem.InovarMais, "insert into C_CorrespondenciaTipoDisciplinasSecundario (Fk_MatrizCurricular, Fk_TipoDisciplina) values (" & idMatriz & ", " & idTipo & ")", SQL.EmptyParam)
    End Sub

    ''' <summary>
    ''' Returns the same digits as the class name.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.219"
    End Function

End Class
End Namespace
