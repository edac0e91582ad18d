' Writes curricular data for courses. One method adds a subject to a course's curricular matrix,
' then spreads its hours over the school years of the course's education level. Another formats
' values into a parenthesised SQL list. A third links matrix rows that have no ENEB record yet to
' codes from a dictionary. All SQL is built as text and run on the Basico connection, except the
' school-year lookup, which uses Ident.
Imports Framework.DAL
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Extensions.Data.DataRows
Imports InovarMais.Core.Extensions.StringExt
Imports InovarMais.Core.Iteration
Imports System.Threading.Thread
Imports InovarMais.Core
Imports LorroTix.SubSonicHelper


Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService


    ''' <summary>
    ''' If no course has the given internal code, nothing is written.
    ''' </summary>
    Private Sub CriaMatrizEDistribuicaoCurricular(codigoInterno As Integer, fkDisciplina As Integer, fkGrupoOpcao As Integer, categoria As String, subcategoria As String, cargaTotal As Integer, carga As IEnumerable(Of Double))

        Dim curso As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, "SELECT PK_Curso, FK_Escola, FK_NivelEnsino, FK_TipoAvaliacao FROM C_Curso WHERE Codigo_Interno = " & codigoInterno).Tables(0)
        If (curso.Rows.Count = 0) Then Return
        Dim pkCurso = curso.Rows(0)("PK_Curso")
        Dim fkEscolaCurso = curso.Rows(0)("FK_Escola")
        Dim fkNivelEnsino = curso.Rows(0)("FK_NivelEnsino")
        Dim fkTipoAvaliacao = curso.Rows(0)("FK_TipoAvaliacao")

        ' The CASE turns a course with no matrix rows into 0, so its first subject gets Ordem 1; a
        ' highest Ordem of 4 gives 5.
        Dim matriz = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, "SELECT CASE WHEN (MAX(Ordem) IS NULL) THEN 0 ELSE MAX(Ordem) END Ordem FROM C_MatrizCurricular WHERE FK_Curso = " & pkCurso).Tables(0)
        Dim ordem As Integer = 1
        If (matriz.Rows.Count > 0) Then ordem = CInt(matriz.Rows(0)("Ordem")) + 1

        ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal, MostraDisciplinaNaPauta, DisciplinaActiva, CreatedOn, CreatedBy) VALUES (" & pkCurso & ", " & ordem & ", " & fkDisciplina & ", '" & Replace(categoria, "'", "''") & "', '" & Replace(subcategoria, "'", "''") & "', " & fkGrupoOpcao & ", " & cargaTotal & ", 1, 1, GETDATE(), 'INOVAR-TRUNCATURA')", 0)
        ' The new row's key is read back as the highest key for the course, so this relies on no
        ' other insert for the same course in between.
        Dim pkMatriz As Integer = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, "SELECT MAX(PK_MatrizCurricular) PK FROM C_MatrizCurricular WHERE FK_Curso = " & pkCurso).Tables(0).Rows(0)("PK")

        ' Years come in key order, and each year's position in this list picks its entry from
        ' carga.
        Dim anos As List(Of Integer) = GetDataSet(ConnString.SubsonicProviderHelpers.Ident, "SELECT PK_NomeAnoEscolar FROM D_NomeAnoEscolar WHERE FK_NivelEnsino = " & fkNivelEnsino & " ORDER BY PK_NomeAnoEscolar").Tables(0).Distinct(Of Integer)("PK_NomeAnoEscolar")
        Dim sqlDist As String = ""
        Dim cont As Integer = 0

        For Each ano As Integer In anos
            Dim cargaHor As Double = 0
            ' Years beyond the end of carga get 0 hours; carga {3, 2} over three years gives 3, 2
            ' and 0, with Ordem 1, 2 and 3.
            If cont + 1 <= carga.Count Then cargaHor = carga(cont)
            cont = cont + 1

            ' Replace turns a decimal comma from the double's text into a point, so 2,5 is written
            ' as 2.5. All inserts are batched into one statement.
            sqlDist &= ("INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CargaHoraria, CreatedOn, CreatedBy) VALUES (" & pkMatriz & ", " & fkEscola & ", " & ano & ", " & cont & ", " & fkTipoAvaliacao & ", " & Replace(cargaHor, ",", ".") & ", GETDATE(), 'INOVAR-TRUNCATURA'); ")
        Next

        ' A level with no school years produces no distribution rows.
        If sqlDist = "" Then Return
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sqlDist, 0)
    End Sub

    ''' <summary>
    ''' Values {1, 2} with valuesToInclude "7" give "(1, 2, 7)"; with no values and no extra text,
    ''' the result is "(-1)".
    ''' </summary>
    Private Function BuildIN(values As IEnumerable, Optional valuesToInclude As String = "") As String
        Dim inClause = ""
        For Each value In values
            inClause &= ", " & value
        Next

        If valuesToInclude <> "" Then
            inClause += ", " & valuesToInclude
        End If

        ' Only the empty case is shorter than 3 characters, since any entry adds a leading ", "
        ' that Substring(2) strips.
        If inClause.Length < 3 Then Return "(-1)"
        Return "(" & inClause.Substring(2) & ")"
    End Function

    Private Sub PreencheDisciplinasENEB(pkNivelEnsino As Integer, anoLectivo As Integer, disciplinas As Dictionary(Of Integer, String), versao As String)
        Dim incluiAnosAnteriores = anoLectivo <= 2011 ' Isto por que os planos de curso eram criados no XLS sempre no ano anterior ao ano para o qual estavam a ser criados e depois foram criado na nova UI, sempre para o ano atual

        ' Selects matrix rows of non-official courses for the level that have no ENEB link yet. Up
        ' to 2011 the year filter is <=, and after that it is =.
        Using tblMatrizes = SQL.Q(ConnString.SubsonicProviderHelpers.Basico, "SELECT PK_MatrizCurricular, FK_Disciplina, FK_GrupoOpcaoDisciplinar FROM C_Curso JOIN C_MatrizCurricular ON PK_Curso = FK_Curso LEFT JOIN D_DisciplinasENEB ON PK_MatrizCurricular = FK_MatrizCurricular WHERE FK_NivelEnsino = {0} AND CursoOficial = 0 AND AnoLectivoInicio {1} {2} AND PK_DisciplinasENEB IS NULL".FormatWith(pkNivelEnsino, If(incluiAnosAnteriores, "<=", "="), anoLectivo), SQL.EmptyParam)
            For Each dr As DataRow In tblMatrizes.Rows

                Dim fkDisciplina = dr.Try("FK_Disciplina", 0)
                Dim fkGrupoOpcao = dr.Try("FK_GrupoOpcaoDisciplinar", 0)
                ' The key joins the two numbers as text and converts the result, so subject 12 in
                ' group 3 looks up 123.
                Dim mLookup As Integer = "{0}{1}".FormatWith(fkDisciplina, fkGrupoOpcao)

                If Not disciplinas.ContainsKey(mLookup) Then
                    Continue For
                End If

                Dim codigoENEB = disciplinas(mLookup)
                Dim fkMatrizCurricular = dr.Try("PK_MatrizCurricular", 0)

                ' Single quotes in the code are doubled so the SQL literal stays valid.
                SQL.X(ConnString.SubsonicProviderHelpers.Basico, "INSERT INTO D_DisciplinasENEB (Codigo, FK_MatrizCurricular, CreatedOn, CreatedBy) VALUES ('{0}', {1}, GETDATE(), '{2}')".FormatWith(Replace(codigoENEB, "'", "''"), fkMatrizCurricular, By(versao)), SQL.EmptyParam)
            Next
        End Using
    End Sub

End Class
End Namespace
