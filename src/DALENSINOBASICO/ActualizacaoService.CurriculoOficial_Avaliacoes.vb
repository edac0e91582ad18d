' Fills the basic-education database with fixed evaluation-scale values and official curricula,
' sending hand-built SQL through ExecuteSQL and GetDataSet on the Basico provider. Creating a
' curriculum runs in order: the course, then its C_MatrizCurricular rows, then one
' C_DistribuicaoCurricular row per year. Each step gets the key made by the step before by
' querying again on the values it just wrote, so those lookups must match what was inserted. No
' state is kept in fields; everything lives in the database, and a check for an existing official
' course keeps reruns from creating the course again.
Imports LorroTix.SubSonicHelper.ConnString
Imports LorroTix.ConfiguracaoGlobalService
Imports LorroTix.Funcoes
Imports InovarMais.Avaliacoes.Avaliacao
Imports InovarMais.Core

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

    ''' <summary>
    ''' Writes two fixed scales into one table: values 1 to 5 under evaluation type 1, then values 0
    ''' to 20 under type 2, each row for school 1 with the same audit user. Reseeding between the
    ''' batches moves the type-2 rows into a key block after 100, and anything inserted later into a
    ''' block after 200.
    ''' </summary>
    Private Sub InsereRegistosTabelaAvaliacaoes()

        Dim SqlString As String = ""

        ' The statements are joined with semicolons into one string, so the five rows reach the
        ' server in a single ExecuteSQL call; the last statement needs no trailing separator.
        SqlString = "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('1', '', 1, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('2', '', 1, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('3', '', 1, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('4', '', 1, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('5', '', 1, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA')"

        ' This batch runs before any reseed, so the type-1 rows take whatever keys the identity
        ' currently gives.
        ExecuteSQL(SubsonicProviderHelpers.Basico, SqlString, 0)

        ' Once the table holds rows, the next generated key after a reseed to 100 is 100 plus the
        ' identity increment, for example 101 with an increment of 1, and the type-2 rows below
        ' start there.
        SqlString = "dbcc checkident(D_TabelaAvaliacaoQuantitativaQualitativa, reseed, 100)"

        ExecuteSQL(SubsonicProviderHelpers.Basico, SqlString, 0)

        ' Twenty-one rows, values 0 through 20, built the same way as the first batch but with
        ' FK_TipoAvaliacao 2.
        SqlString = "INSERT INTO " & _
                   "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                   "VALUES ('0', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('1', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('2', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('3', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('4', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                   "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                   "VALUES ('5', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('6', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('7', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('8', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                   "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                   "VALUES ('9', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('10', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('11', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('12', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                   "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                   "VALUES ('13', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('14', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('15', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('16', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('17', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                   "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                   "VALUES ('18', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('19', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"

        SqlString = SqlString & "INSERT INTO " & _
                    "D_TabelaAvaliacaoQuantitativaQualitativa (Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                    "VALUES ('20', '', 2, 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA')"

        ExecuteSQL(SubsonicProviderHelpers.Basico, SqlString, 0)

        ' Sets the identity to 200, so the next row inserted into this table gets a key past the
        ' block used by the 0 to 20 scale.
        SqlString = "dbcc checkident(D_TabelaAvaliacaoQuantitativaQualitativa, reseed, 200)"

        ExecuteSQL(SubsonicProviderHelpers.Basico, SqlString, 0)

    End Sub

    ''' <summary>
    ''' Moves a table's identity to Seed only when no row already holds a Campo value at or above
    ''' it, so new keys can't be generated onto rows already in that range. Example: with Seed 1000
    ''' and a highest key of 950 the query is empty and the identity is reseeded; if a key of 1000
    ''' or more exists, the table is left as it is. NomeTabela and Campo go into the SQL verbatim,
    ''' so they must be plain table and column names.
    ''' </summary>
    Private Sub AlteraSeedTabela(ByVal NomeTabela As String, ByVal Campo As String, ByVal Seed As Integer)

        Dim SqlString As String = ""
        ' GROUP BY reduces the result to distinct values; only whether any row comes back is used.
        SqlString = "SELECT " & Campo & " FROM " & NomeTabela & " WHERE (" & Campo & " >= " & Seed & ") GROUP BY " & Campo & ""

        Dim oDataSet = GetDataSet(SubsonicProviderHelpers.Basico, SqlString)

        If oDataSet.Tables(0).Rows.Count = 0 Then

            SqlString = "dbcc checkident(" & NomeTabela & ", reseed, " & Seed & ")"
            ExecuteSQL(SubsonicProviderHelpers.Basico, SqlString, 0)

        End If

    End Sub

    ''' <summary>
    ''' Creates one official course and its curriculum unless a course with the same name, decree,
    ''' level and evaluation type already exists, in which case nothing is written. ListaDisciplinas
    ''' holds entries separated by '#', each 'IDDisciplina,Ordem,IDGrupoOpcaoDisciplinar', for
    ''' example '9,1,0#12,2,0'. Every entry gets a C_MatrizCurricular row and one
    ''' C_DistribuicaoCurricular row per year from AnoInicio to AnoFim, with the hours taken from
    ''' CargaHorariaDictionary.
    ''' </summary>
    Private Sub CriaCurriculoOficialAntesVersao2010100(ByVal NomeCurso As String, ByVal DecretoLei As String, ByVal IDNivelEnsino As Integer, ByVal IDTipoAvaliacao As Integer, ByVal ListaDisciplinas As String, ByVal Categoria As String, ByVal SubCategoria As String, ByVal AnoInicio As Integer, ByVal AnoFim As Integer, ByVal CargaHorariaDictionary As System.Collections.Generic.Dictionary(Of String, Double))

        Dim SqlString As String = ""

        ' Single quotes in text values are doubled so they stay inside the SQL literal. The same
        ' query is reused after the insert to fetch the new PK_Curso.
        SqlString = "SELECT PK_Curso FROM C_Curso WHERE (Nome = '" & Replace(NomeCurso, "'", "''") & "') AND (DecretoLei = '" & Replace(DecretoLei, "'", "''") & "') AND (FK_NivelEnsino = " & IDNivelEnsino & ") AND (CursoOficial <> 0) AND (FK_TipoAvaliacao = " & IDTipoAvaliacao & ") GROUP BY PK_Curso"

        If GetDataSet(SubsonicProviderHelpers.Basico, SqlString).Tables(0).Rows.Count > 0 Then
            Exit Sub
        End If

        ' New courses are tied to school 1 and stored with CursoOficial = 1, which is what the
        ' lookup matches through CursoOficial <> 0.
        Dim SqlStringInsert As String = "INSERT INTO C_Curso ( Nome, Abreviatura, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, DecretoLei, FK_NivelEnsino, CursoOficial, FK_TipoAvaliacao) "
        SqlStringInsert = SqlStringInsert & "VALUES ('" & Replace(NomeCurso, "'", "''") & "', '', 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA', '" & Replace(DecretoLei, "'", "''") & "', " & IDNivelEnsino & ", 1, " & IDTipoAvaliacao & ") "

        ExecuteSQL(SubsonicProviderHelpers.Basico, SqlStringInsert, 0)

        ' The insert returns no key, so the new course is found again with the original lookup; if
        ' it can't be found, the curriculum is skipped.
        Dim oDataSet = GetDataSet(SubsonicProviderHelpers.Basico, SqlString)

        If oDataSet.Tables(0).Rows.Count = 0 Then
            Exit Sub
        End If

        Dim IDCurso As Object = oDataSet.Tables(0).Rows(0).Item(0)

        ' IDCurso is an Object, so this comparison is resolved at run time against the value read
        ' from the database.
        If IDCurso = 0 Then
            Exit Sub
        End If

        ' Split on an empty string still gives one empty entry, and CInt rejects an empty field,
        ' so callers must pass at least one complete entry. An entry with fewer than three comma
        ' fields fails on the index below.
        Dim Linha() As String = Split(ListaDisciplinas, "#")
        Dim i As Integer

        For i = 0 To UBound(Linha)

            Dim Campo() As String = Split(Linha(i), ",")
            Dim IDDisciplina As Integer = CInt(Campo(0))
            Dim Ordem As Integer = CInt(Campo(1))
            Dim IDGrupoOpcaoDisciplinar As Integer = CInt(Campo(2))

            SqlString = "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, FK_GrupoOpcaoDisciplinar) "
            SqlString = SqlString & "VALUES (" & IDCurso & ", " & Ordem & ", " & IDDisciplina & ", '" & Replace(Categoria, "'", "''") & "', '" & Replace(SubCategoria, "'", "''") & "', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA', " & IDGrupoOpcaoDisciplinar & ")"

            ExecuteSQL(SubsonicProviderHelpers.Basico, SqlString, 0)

            ' The new matrix key is read back by course, discipline and option group; if two list
            ' entries share those three values, both read the first row returned.
            SqlString = "SELECT PK_MatrizCurricular FROM C_MatrizCurricular WHERE (FK_Curso = " & IDCurso & ") AND (FK_Disciplina = " & IDDisciplina & ") AND (FK_GrupoOpcaoDisciplinar = " & IDGrupoOpcaoDisciplinar & ") GROUP BY PK_MatrizCurricular"

            Dim oDataSet2 = GetDataSet(SubsonicProviderHelpers.Basico, SqlString)

            If oDataSet2.Tables(0).Rows.Count = 0 Then
                Continue For
            End If

            Dim j As Integer

            ' When AnoInicio is greater than AnoFim, no distribution rows are written and the
            ' matrix row is left with no years.
            For j = AnoInicio To AnoFim

                ' Hours are looked up per discipline, year and order: discipline 9 in year 7 at
                ' order 1 uses the key '9#7#1'. A missing key makes the dictionary indexer throw
                ' KeyNotFoundException.
                Dim KeySearch As String = IDDisciplina & "#" & j & "#" & Ordem

                Dim CargaHoraria As Double = CargaHorariaDictionary(KeySearch)

                Dim IDTipoAvaliacaoAux As Integer = IDTipoAvaliacao

                ' At levels 2 and 3, disciplines 9, 10 and 11 get evaluation type 5 instead of the
                ' course's type; every other case keeps IDTipoAvaliacao.
                If IDNivelEnsino = 2 Or IDNivelEnsino = 3 Then

                    If IDDisciplina = 9 Or IDDisciplina = 10 Or IDDisciplina = 11 Then

                        IDTipoAvaliacaoAux = 5

                    End If

                End If

                SqlString = "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, CargaHoraria) "
                ' The Double is turned into text with the current culture, so a comma is replaced
                ' by a dot to give SQL a decimal point; for example 1,5 becomes 1.5.
                SqlString = SqlString & "VALUES (" & oDataSet2.Tables(0).Rows(0).Item(0) & ", 1, " & j & ", " & Ordem & ", " & IDTipoAvaliacaoAux & ", GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA', " & Replace(CargaHoraria, ",", ".") & ")"

                ExecuteSQL(SubsonicProviderHelpers.Basico, SqlString, 0)

            Next

        Next

    End Sub

    ''' <summary>
    ''' Follows the same flow as CriaCurriculoOficialAntesVersao2010100, but the course is also
    ''' matched and stored with Codigo_Interno, and it records activo and acoriano. Every
    ''' distribution row keeps IDTipoAvaliacao, with no per-discipline override.
    ''' </summary>
    Private Sub CriaCurriculoOficialComCodigoInterno(ByVal NomeCurso As String, ByVal DecretoLei As String, ByVal IDNivelEnsino As Integer, ByVal IDTipoAvaliacao As Integer, ByVal ListaDisciplinas As String, ByVal Categoria As String, ByVal SubCategoria As String, ByVal AnoInicio As Integer, ByVal AnoFim As Integer, ByVal CargaHorariaDictionary As System.Collections.Generic.Dictionary(Of String, Double), ByVal CodigoInterno As Integer, ByVal acoriano As Boolean, ByVal activo As Boolean)

        Dim SqlString As String = ""

        ' Codigo_Interno is part of the existence check, so two courses that differ only in that
        ' code are each created.
        SqlString = "SELECT PK_Curso FROM C_Curso WHERE (Nome = '" & Replace(NomeCurso, "'", "''") & "') AND (DecretoLei = '" & Replace(DecretoLei, "'", "''") & "') AND (FK_NivelEnsino = " & IDNivelEnsino & ") AND (CursoOficial <> 0) AND (FK_TipoAvaliacao = " & IDTipoAvaliacao & ") AND (Codigo_Interno = " & CodigoInterno & ") GROUP BY PK_Curso"

        If GetDataSet(SubsonicProviderHelpers.Basico, SqlString).Tables(0).Rows.Count <> 0 Then
            Exit Sub
        End If

        Dim SqlStringInsert As String = "INSERT INTO C_Curso ( Nome, Abreviatura, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, DecretoLei, FK_NivelEnsino, CursoOficial, FK_TipoAvaliacao, Codigo_Interno, FK_CEFAreaFormacao, SaidaProfissional, Desactivado, CurriculoAcores) "
        ' Desactivado stores the inverse of activo (activo True gives 0), while CurriculoAcores
        ' stores acoriano directly as 1 or 0; FK_CEFAreaFormacao is set to 0 and SaidaProfissional
        ' to an empty string.
        SqlStringInsert = SqlStringInsert & "VALUES ('" & Replace(NomeCurso, "'", "''") & "', '', 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA', '" & Replace(DecretoLei, "'", "''") & "', " & IDNivelEnsino & ", 1, " & IDTipoAvaliacao & ", " & CodigoInterno & ", 0, '', " & If(activo, 0, 1) & ", " & If(acoriano, 1, 0) & ") "

        ExecuteSQL(SubsonicProviderHelpers.Basico, SqlStringInsert, 0)

        Dim IDCurso As Integer = 0

        ' The key is read back with the same lookup; CInt makes IDCurso an Integer, so a course
        ' that isn't found leaves it at 0 and the check below ends the method.
        Dim oDataSet = GetDataSet(SubsonicProviderHelpers.Basico, SqlString)

        If oDataSet.Tables(0).Rows.Count <> 0 Then
            IDCurso = CInt(oDataSet.Tables(0).Rows(0).Item(0))
        End If

        If IDCurso = 0 Then
            Exit Sub
        End If

        ' Entries are parsed, inserted and read back exactly as in the method above, with the same
        ' need for three integer fields in every entry.
        Dim Linha() As String = Split(ListaDisciplinas, "#")
        Dim i As Integer

        For i = 0 To UBound(Linha)

            Dim Campo() As String = Split(Linha(i), ",")
            Dim IDDisciplina As Integer = CInt(Campo(0))
            Dim Ordem As Integer = CInt(Campo(1))
            Dim IDGrupoOpcaoDisciplinar As Integer = CInt(Campo(2))

            SqlString = "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, FK_GrupoOpcaoDisciplinar) "
            SqlString = SqlString & "VALUES (" & IDCurso & ", " & Ordem & ", " & IDDisciplina & ", '" & Replace(Categoria, "'", "''") & "', '" & Replace(SubCategoria, "'", "''") & "', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA', " & IDGrupoOpcaoDisciplinar & ")"

            ExecuteSQL(SubsonicProviderHelpers.Basico, SqlString, 0)

            SqlString = "SELECT PK_MatrizCurricular FROM C_MatrizCurricular WHERE (FK_Curso = " & IDCurso & ") AND (FK_Disciplina = " & IDDisciplina & ") AND (FK_GrupoOpcaoDisciplinar = " & IDGrupoOpcaoDisciplinar & ") GROUP BY PK_MatrizCurricular"

            Dim oDataSet2 = GetDataSet(SubsonicProviderHelpers.Basico, SqlString)

            If oDataSet2.Tables(0).Rows.Count = 0 Then
                Continue For
            End If

            Dim j As Integer

            For j = AnoInicio To AnoFim

                Dim KeySearch As String = IDDisciplina & "#" & j & "#" & Ordem

                ' A missing discipline, year and order key throws here just as in the method
                ' above.
                Dim CargaHoraria As Double = CargaHorariaDictionary(KeySearch)

                SqlString = "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, CargaHoraria) "
                SqlString = SqlString & "VALUES (" & oDataSet2.Tables(0).Rows(0).Item(0) & ", 1, " & j & ", " & Ordem & ", " & IDTipoAvaliacao & ", GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA', " & Replace(CargaHoraria, ",", ".") & ")"

                ExecuteSQL(SubsonicProviderHelpers.Basico, SqlString, 0)

            Next

        Next

    End Sub

    ''' <summary>
    ''' For every course at the given level, official or not, calls AssociaDisciplinaCurriculo with
    ''' the course key, the course's evaluation type and one existing C_MatrizCurricular key,
    ''' together with fixed values. Courses with no curriculum rows still get the call, with a
    ''' matrix key of 0.
    ''' </summary>
    Private Sub VerificaDisciplinaHistoriaGeografiaOportunidadeIIIProfisionalizante(ByVal IDNivelEnsino As Integer)

        Dim SqlString As String = ""
        Dim oDataSet As System.Data.DataSet

        SqlString = "SELECT * FROM C_Curso WHERE (FK_NivelEnsino = " & IDNivelEnsino & ")"

        oDataSet = GetDataSet(SubsonicProviderHelpers.Basico, SqlString)

        For Each CursoRow As System.Data.DataRow In oDataSet.Tables(0).Rows

            'verificamos se o curso tem curriculo

            Dim IDMatrizCurricular As Integer = 0

            ' There is no ORDER BY, so for a course with several matrix rows the key passed on is
            ' whichever row the server returns first.
            SqlString = "SELECT Pk_MatrizCurricular FROM C_MatrizCurricular WHERE Fk_Curso = " & CInt(CursoRow("PK_Curso"))

            Dim oDataTableMatrizCurricular As System.Data.DataTable = GetDataSet(SubsonicProviderHelpers.Basico, SqlString).Tables(0)

            If oDataTableMatrizCurricular.Rows.Count > 0 Then

                IDMatrizCurricular = CInt(oDataTableMatrizCurricular.Rows(0)("Pk_MatrizCurricular"))

            End If

            ' CInt throws here if the course row has a null FK_TipoAvaliacao.
            AssociaDisciplinaCurriculo(1, CInt(CursoRow("PK_Curso")), 43, 8, "", "", 8, 8, 0, 2008, CInt(CursoRow("FK_TipoAvaliacao")), IDMatrizCurricular)

        Next

    End Sub

    ''' <summary>
    ''' Replaces one discipline with another in every curriculum row of courses at the given level.
    ''' Only C_MatrizCurricular.FK_Disciplina changes; distribution rows point to the matrix key, so
    ''' they follow the new discipline without being edited. When no row uses IDDisciplinaAntiga,
    ''' nothing is saved.
    ''' </summary>
    Private Sub VerificaTrocaDisciplina_Vocacional_Profissionalizante_OportProfisionalizante(ByVal IDNivelEnsino As Integer, ByVal IDDisciplinaAntiga As Integer, ByVal IDDisciplinaNova As Integer)

        Dim SqlString = ""
        Dim oDataSet As DataSet

        SqlString = "SELECT C_MatrizCurricular.PK_MatrizCurricular "
        SqlString = SqlString & "FROM C_Curso INNER JOIN C_MatrizCurricular ON C_Curso.PK_Curso = C_MatrizCurricular.FK_Curso "
        SqlString = SqlString & "WHERE (C_Curso.FK_NivelEnsino = " & IDNivelEnsino & ") AND (C_MatrizCurricular.FK_Disciplina = " & IDDisciplinaAntiga & ") "

        oDataSet = GetDataSet(SubsonicProviderHelpers.Basico, SqlString)

        For Each row As DataRow In oDataSet.Tables(0).Rows

            ' Each row is loaded by key into the MatrizCurricular entity and saved one at a time,
            ' so the change goes through the entity layer rather than a single UPDATE statement.
            Dim oMatrizCurricular As New MatrizCurricular(CInt(row("PK_MatrizCurricular")))

            oMatrizCurricular.Fk_Disciplina = IDDisciplinaNova

            oMatrizCurricular.Save()

        Next

    End Sub

End Class
End Namespace
