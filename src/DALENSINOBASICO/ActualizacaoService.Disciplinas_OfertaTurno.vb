' Private helpers of ActualizacaoService that upgrade the schema and data of the database reached
' through ConnString.SubsonicProviderHelpers.Basico. Each one builds SQL text by concatenation and
' either sends it through ExecuteSQL or reads rows with GetDataSet and then issues one statement
' per row. The column rename, the column resize and the disciplina creation check first and can be
' repeated. The others insert or update without checking, so another run adds another set of rows.
' CriaRegistosTabelaOfertaTurno has to run before ColocaOfertaTurnoSumarios, because the latter
' joins on M_OfertaProfessor.FK_OfertaTurno, a column that only the former creates by renaming.
Imports VB = Microsoft.VisualBasic
Imports System.Text.RegularExpressions
Imports System.Security.Cryptography

Imports LorroTix.SubSonicHelper
Imports SubSonic

Imports LorroTix.Utils

Namespace LorroTix.DALENSINOBASICO

    Partial Public Class ActualizacaoService

        ''' <summary>
        ''' Renames a column only when the old name exists and the new one does not yet exist. After
        ''' one successful run, later calls do nothing. Any exception from sp_rename is logged under
        ''' "Alterar Nome Campos" and swallowed, so the caller carries on with the column unchanged.
        ''' </summary>
        Private Sub AlteraNomeCampoNaTabela(ByVal tabela As String, ByVal campoAntigo As String, ByVal campoNovo As String)

            If (VerificaExisteCampoTabela(tabela, campoAntigo)) Then
                If (VerificaExisteCampoTabela(tabela, campoNovo) = False) Then
                    Try
                        ' sp_rename takes the column as 'table.column' and the new name without
                        ' the table prefix. The 'COLUMN' argument tells it the object is a column.
                        ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, "EXEC sp_rename '" & tabela & "." & campoAntigo & "', '" & campoNovo & "', 'COLUMN'", 0)
                    Catch ex As Exception
                        EscreveLogErro("Alterar Nome Campos", ex.Message)
                    End Try
                End If
            End If

        End Sub

        ''' <summary>
        ''' tamanho is the full type text that goes after the column name, for example
        ''' "VARCHAR(50)". Nothing happens when the column is missing.
        ''' </summary>
        Private Sub AlterarTamanhoCampoNaTabela(nomeTabela As String, nomeCampo As String, tamanho As String)

            If VerificaExisteCampoTabela(nomeTabela, nomeCampo) Then
                Dim sTamanho As String = DaTipoColuna(nomeTabela, nomeCampo)
                ' The current type from DaTipoColuna is compared with the upper-cased request.
                ' "varchar(50)" therefore matches only if DaTipoColuna returns "VARCHAR(50)" in
                ' exactly that form; any other spelling makes the ALTER run again on each call.
                If (sTamanho = tamanho.ToUpper) Then
                    Exit Sub
                End If
                Dim sSql As String = "ALTER TABLE " & nomeTabela & " ALTER COLUMN " & nomeCampo & " " & tamanho
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sSql, 60000)
            End If
        End Sub

        ''' <summary>
        ''' Creates a disciplina with a caller-chosen primary key, and only when no row with that
        ''' key exists yet. Repeating the call with the same IDDisciplina changes nothing. The text
        ''' arguments go between single quotes as they are, so they must not contain an apostrophe.
        ''' </summary>
        Private Sub CriaNovasDisciplinas(ByVal IDDisciplina As Integer, ByVal Disciplina As String, ByVal NomeRed As String, ByVal Abrev As String, Optional ByVal Oficial As Integer = 1)
            Dim sSQL As String = ""

            sSQL = "SELECT PK_Disciplina "
            sSQL &= "FROM C_Disciplina "
            ' Only the number of rows returned is used. Zero rows means the key is free.
            sSQL &= "WHERE (PK_Disciplina = " & IDDisciplina & ") GROUP BY PK_Disciplina"
            Dim ds As DataSet = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, sSQL)
            If ds.Tables(0).Rows.Count = 0 Then
                ' IDENTITY_INSERT has to be ON in the same batch as the INSERT, otherwise SQL
                ' Server rejects an explicit value for the identity column PK_Disciplina.
                sSQL = "SET IDENTITY_INSERT C_Disciplina ON; "
                sSQL &= "INSERT INTO C_Disciplina (PK_Disciplina, NomeExtenso, NomeReduzido, Sigla, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, Oficial) VALUES (" & IDDisciplina & ", '" & Disciplina & "', '" & NomeRed & "', '" & Abrev & "', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA', " & Oficial & ") "
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sSQL, 0)
                ' SQL Server allows only one table per session to have IDENTITY_INSERT ON, so it
                ' is switched off straight after the insert.
                sSQL = "SET IDENTITY_INSERT C_Disciplina OFF"
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sSQL, 0)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites only NomeExtenso. An IDDisciplina with no row updates nothing. Nome must not
        ''' contain an apostrophe, because it is placed between quotes as it is.
        ''' </summary>
        Private Sub CorrigeNomeDisciplina(ByVal IDDisciplina As Integer, ByVal Nome As String)
            Dim sSQL As String = ""

            sSQL = "UPDATE C_Disciplina SET NomeExtenso = '" & Nome & "' "
            sSQL &= "WHERE (PK_Disciplina = " & IDDisciplina & ") "
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sSQL, 0)
        End Sub

        ''' <summary>
        ''' Copies each matrícula's turma year into its FK_Nivel. For example, a matrícula whose
        ''' turma has FK_Ano 5 gets FK_Nivel 5. Matrículas whose FK_Turma matches no turma are left
        ''' out by the inner join and keep their value.
        ''' </summary>
        Private Sub ColocaNiveisMatricula()
            Dim sSQL As String = ""

            sSQL = "SELECT M_Matricula.PK_Matricula, M_Turma.FK_Ano "
            sSQL &= "FROM M_Matricula INNER JOIN M_Turma ON M_Matricula.FK_Turma = M_Turma.PK_Turma"

            Dim ds As DataSet = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, sSQL)

            For Each dRow As DataRow In ds.Tables(0).Rows
                ' CInt requires FK_Ano to be non-null. A null would throw and stop the loop,
                ' leaving the earlier rows already updated.
                sSQL = "UPDATE M_Matricula SET FK_Nivel = " & CInt(dRow("FK_Ano")) & " WHERE (PK_Matricula = " & dRow("PK_Matricula") & ") "
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sSQL, 0)
            Next

        End Sub

        ''' <summary>
        ''' Renames the official courses (CursoOficial &lt;&gt; 0) of one school whose DecretoLei
        ''' equals NomeAntigo. Both Nome and DecretoLei receive NovoNome, so after one run the
        ''' filter no longer matches, and a repeat does nothing unless the two names are equal.
        ''' </summary>
        Private Sub RectificaNomeCurriculo(ByVal IDEscola As Integer, ByVal NomeAntigo As String, ByVal NovoNome As String)
            Dim sSQL As String = ""

            sSQL = "SELECT PK_Curso "
            sSQL &= "FROM C_Curso "
            sSQL &= "WHERE (FK_Escola = " & IDEscola & ") AND (DecretoLei = '" & NomeAntigo & "') AND (CursoOficial <> 0) GROUP BY PK_Curso"

            Dim ds As DataSet = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, sSQL)

            For Each dRow As DataRow In ds.Tables(0).Rows
                sSQL = "UPDATE C_Curso SET Nome = '" & NovoNome & "', DecretoLei = '" & NovoNome & "' WHERE (PK_Curso = " & CInt(dRow("PK_Curso")) & ") "
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sSQL, 0)
            Next

        End Sub

        ''' <summary>
        ''' Writes one C_DistribuicaoCurricular row per year and per matriz row of the course,
        ''' copying Ordem from the matriz. For example, AnoInicio 5, AnoFim 6 and three matriz rows
        ''' give six inserts. When AnoInicio &gt; AnoFim nothing is inserted. FK_Escola is always 1.
        ''' </summary>
        Private Sub ColocaRegistosDistribuicaoCurricular(ByVal IDCurso As Integer, ByVal AnoInicio As Integer, ByVal AnoFim As Integer, ByVal IDTipoAvaliacao As Integer)
            Dim sSQL As String = ""

            sSQL = "SELECT * FROM C_MatrizCurricular WHERE (FK_Curso = " & IDCurso & ")"

            Dim ds As DataSet = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, sSQL)

            ' The matriz rows are read once before the loops, and the same rows are reused for
            ' every year in the inclusive range.
            For ano As Integer = AnoInicio To AnoFim
                For Each dRow As DataRow In ds.Tables(0).Rows
                    sSQL = "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & dRow("PK_MatrizCurricular") & ", 1, " & ano & ", " & dRow("Ordem") & ", " & IDTipoAvaliacao & ", GETDATE(), 'TRUNCATURA', GETDATE(), 'TRUNCATURA') "
                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sSQL, 0)
                Next
            Next

        End Sub

        ''' <summary>
        ''' Adds a turno level between oferta curricular and the tables that pointed at it. Each
        ''' oferta gets one turno, and professor and matrícula lines are then repointed from the
        ''' oferta key to the turno key. Finally their column is renamed to FK_OfertaTurno.
        ''' </summary>
        Private Sub CriaRegistosTabelaOfertaTurno()
            Dim sSQL As String = ""

            sSQL = "SELECT * "
            sSQL &= "FROM M_OfertaCurricular"
            Dim ds As DataSet = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, sSQL)

            ' Every oferta curricular gets exactly one turno with Numero 1, whether or not it
            ' already had any.
            For Each dRow As DataRow In ds.Tables(0).Rows
                sSQL = "INSERT INTO M_OfertaTurno (FK_OfertaCurricular, Numero, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & dRow("PK_OfertaCurricular") & ", 1, GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA')"
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sSQL, 0)
            Next

            ' The join maps each professor row to the turno of its oferta. The mapping is
            ' one-to-one only while each oferta has a single turno, which holds when M_OfertaTurno
            ' started empty. With several matches, each UPDATE runs in turn and the last one
            ' stays.
            sSQL = "SELECT M_OfertaProfessor.PK_OfertaProfessor, M_OfertaTurno.PK_OfertaTurno "
            sSQL &= "FROM M_OfertaProfessor INNER JOIN M_OfertaTurno ON M_OfertaProfessor.FK_OfertaCurricular = M_OfertaTurno.FK_OfertaCurricular"
            Dim ds1 As DataSet = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, sSQL)
            For Each dRow As DataRow In ds1.Tables(0).Rows
                ' The column still has its old name at this point but receives turno keys. The
                ' rename comes after the updates because the UPDATE statements refer to the old
                ' name.
                sSQL = "UPDATE M_OfertaProfessor SET FK_OfertaCurricular = " & dRow("PK_OfertaTurno") & " WHERE (PK_OfertaProfessor = " & dRow("PK_OfertaProfessor") & ")"
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sSQL, 0)
            Next
            ' From here on the column is called FK_OfertaTurno, and its values are turno keys.
            sSQL = "EXEC sp_rename 'M_OfertaProfessor.[FK_OfertaCurricular]', 'FK_OfertaTurno', 'COLUMN'"
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sSQL, 0)

            ' The same remapping and rename for enrolment lines, with the same dependency on one
            ' turno per oferta.
            sSQL = "SELECT M_LinhaMatricula.PK_LinhaMatricula, M_OfertaTurno.PK_OfertaTurno "
            sSQL &= "FROM M_LinhaMatricula INNER JOIN M_OfertaTurno ON M_LinhaMatricula.FK_OfertaCurricular = M_OfertaTurno.FK_OfertaCurricular"
            Dim ds2 As DataSet = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, sSQL)
            For Each dRow As DataRow In ds2.Tables(0).Rows
                sSQL = "UPDATE M_LinhaMatricula SET FK_OfertaCurricular = " & dRow("PK_OfertaTurno") & " WHERE (PK_LinhaMatricula = " & dRow("PK_LinhaMatricula") & ")"
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sSQL, 0)
            Next
            sSQL = "EXEC sp_rename 'M_LinhaMatricula.[FK_OfertaCurricular]', 'FK_OfertaTurno', 'COLUMN'"
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sSQL, 0)


        End Sub

        ''' <summary>
        ''' Links each sumário to a turno of an oferta in the sumário's turma that is taught by the
        ''' sumário's professor. When several turnos qualify, MAX keeps the highest key. For
        ''' example, turnos 40 and 41 both taught by the same professor in that turma give 41.
        ''' Sumários with no matching turno are not updated.
        ''' </summary>
        Private Sub ColocaOfertaTurnoSumarios()
            Dim sSQL As String = ""
            sSQL = "SELECT P_ProfessorSumario.PK_ProfessorSumario, MAX(M_OfertaTurno.PK_OfertaTurno) AS IDTurno "
            sSQL &= "FROM P_ProfessorSumario INNER JOIN M_OfertaCurricular ON P_ProfessorSumario.FK_Turma = M_OfertaCurricular.FK_Turma INNER JOIN M_OfertaTurno ON M_OfertaCurricular.PK_OfertaCurricular = M_OfertaTurno.FK_OfertaCurricular INNER JOIN M_OfertaProfessor ON M_OfertaTurno.PK_OfertaTurno = M_OfertaProfessor.FK_OfertaTurno AND P_ProfessorSumario.FK_Professor = M_OfertaProfessor.FK_Professor "
            sSQL &= "GROUP BY P_ProfessorSumario.PK_ProfessorSumario "
            Dim ds As DataSet = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, sSQL)
            For Each dRow As DataRow In ds.Tables(0).Rows
                ' CInt is safe here because MAX over an inner join that produced the row is never
                ' null.
                sSQL = "UPDATE P_ProfessorSumario SET FK_OfertaTurno = " & CInt(dRow("IDTurno")) & " WHERE (PK_ProfessorSumario = " & dRow("PK_ProfessorSumario") & ") "
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sSQL, 0)
            Next
        End Sub

        ''' <summary>
        ''' Inserts a fixed list of 22 non-teaching activities for escola 1, all in one batch.
        ''' Nothing checks for existing rows, so each call adds all 22 again.
        ''' </summary>
        Private Sub ColocaActividadesNaoLectivas()

            Dim sSQL As String = "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Presidente do CE / Presidente da Comissão Executiva Instaladora / Director executivo', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Vice-Presidente do CE / Vice-presidente da Comissão Executiva Instaladora / Adjunto de Director Executivo', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Assessor do CE - diurno', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Assessor do CE - nocturno', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Presidente do Conselho Pedagógico', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Presidente da Assembleia de Escola', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Coordenador de departamento', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Coordenador de Directores de turma', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Representante (ou Delegado) de Grupo/disciplina', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Director de instalações', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Director de Turma', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Coordenador de estabelecimento de ensino integrado em agrupamento', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Coordenador do Conselho de docentes', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Responsável por grupo/equipa do desporto escolar', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Coordenador da equipa da Biblioteca Escolar', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Orientador da prática pedagógica', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Acompanhamento de docentes em profissionalização', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Director de centro de formação', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Coordenador da Educação para a Saúde', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Coordenador de ano, ciclo ou curso', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Coordenador do desporto escolar', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA');"
            ' The last statement has no trailing semicolon, which is fine as the end of the batch.
            ' The activity text keeps its trailing space as stored.
            sSQL &= "INSERT INTO D_ActividadesNaoLectivas (FK_Escola, Actividade, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Coordenador de clubes e ou projectos ', GETDATE(), 'INOVARTRUNCATURA', GETDATE(), 'INOVARTRUNCATURA')"

            ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sSQL, 0)

        End Sub

        ''' <summary>
        ''' Sets a fixed Ordem for specific C_MatrizCurricular keys in a single batch. Key 28 is
        ''' placed sixth, between 17 and 18, and key 23 is moved near the end. Ordem 11 is not
        ''' assigned to any of these keys. Keys that match no row update nothing.
        ''' </summary>
        Private Sub RectificaOrdemDisciplinas2Ciclo()
            Dim sSQL As String = ""

            sSQL = "UPDATE C_MatrizCurricular SET Ordem =  1 WHERE PK_MatrizCurricular = 13; "
            sSQL &= "UPDATE C_MatrizCurricular SET Ordem =  2 WHERE PK_MatrizCurricular = 14; "
            sSQL &= "UPDATE C_MatrizCurricular SET Ordem =  3 WHERE PK_MatrizCurricular = 15; "
            sSQL &= "UPDATE C_MatrizCurricular SET Ordem =  4 WHERE PK_MatrizCurricular = 16; "
            sSQL &= "UPDATE C_MatrizCurricular SET Ordem =  5 WHERE PK_MatrizCurricular = 17; "
            sSQL &= "UPDATE C_MatrizCurricular SET Ordem =  6 WHERE PK_MatrizCurricular = 28; "
            sSQL &= "UPDATE C_MatrizCurricular SET Ordem =  7 WHERE PK_MatrizCurricular = 18; "
            sSQL &= "UPDATE C_MatrizCurricular SET Ordem =  8 WHERE PK_MatrizCurricular = 19; "
            sSQL &= "UPDATE C_MatrizCurricular SET Ordem =  9 WHERE PK_MatrizCurricular = 20; "
            sSQL &= "UPDATE C_MatrizCurricular SET Ordem = 10 WHERE PK_MatrizCurricular = 21; "
            ' From here the Ordem values continue at 12, so positions run 1 to 10 and then 12 to
            ' 16.
            sSQL &= "UPDATE C_MatrizCurricular SET Ordem = 12 WHERE PK_MatrizCurricular = 24; "
            sSQL &= "UPDATE C_MatrizCurricular SET Ordem = 13 WHERE PK_MatrizCurricular = 25; "
            sSQL &= "UPDATE C_MatrizCurricular SET Ordem = 14 WHERE PK_MatrizCurricular = 26; "
            sSQL &= "UPDATE C_MatrizCurricular SET Ordem = 15 WHERE PK_MatrizCurricular = 23; "
            sSQL &= "UPDATE C_MatrizCurricular SET Ordem = 16 WHERE PK_MatrizCurricular = 27"

            ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sSQL, 0)

        End Sub

    End Class

End Namespace
