' Runs a sequence of one-off database updates, each a private function that stamps its changes
' through the shared helpers (ExecuteSQL, ExecuteSQLScalar, GetDataSet, CriaCampo, CriaTabela,
' AlterarTamanhoCampoNaTabela, EliminaCampo) against the Basico or Ident connection. Every step
' wraps its work in Try; an exception is logged with that step's own code through EscreveLogErro
' and turns the result into False, otherwise the step returns True. Most steps touch only rows
' whose new column is still NULL, so running them again changes nothing. The largest step copies
' support summaries from P_SumarioApoio, together with their absences from M_SumarioFaltaApoio,
' into the A_ tables and flags each copied source row with Migrado = 1.
Imports LorroTix.SubSonicHelper.ConnString

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

#Region "Actualiza Inovar 2011 10 04 18 50 00"
    ''' <summary>
    ''' Copies each support summary into A_SumarioApoioIndividual, then copies that summary's
    ''' absences into A_SumarioFaltaApoioIndividual, pointing them at the identity value of the new
    ''' summary row. The function has no As clause, so its True or False result is returned as
    ''' Object.
    ''' </summary>
    Private Function Actualiza_2011_10_04_18_50_00()
        Try
            Dim inicioAnoPorAno As Generic.Dictionary(Of Integer, String) = GetInicioAnoByAno()
            ' Adds two counts. DATEDIFF(day, ...) = 0 matches summaries on calendar day regardless
            ' of time, and P.Grupo is converted to VARCHAR(20) so it can be compared with the text
            ' column A.Grupo.
            Dim query As String = "SELECT (SELECT COUNT(*)  FROM A_SumarioApoioIndividual  WHERE  CreatedOn IS NULL AND CreatedBy IS NULL AND ModifiedOn IS NULL AND ModifiedBy IS NULL) + " & _
                                  "(SELECT COUNT(*) FROM P_SumarioApoio P WHERE (P.Migrado = 0 OR P.Migrado IS NULL) AND NOT EXISTS (" & _
                                  "SELECT 1 FROM A_SumarioApoioIndividual A WHERE DATEDIFF(day, A.DataSumario, P.DataSumario) = 0 " & _
                                  "AND A.FK_TempoLectivo = P.FK_TempoLectivo AND A.FK_ProfessorAulasApoioIndividual = P.FK_ProfessorAulasApoio " & _
                                  "AND A.FK_Disciplina = P.FK_Disciplina AND A.Grupo = CONVERT(VARCHAR(20), P.Grupo)))"
            ' The migration runs while A_SumarioApoioIndividual holds rows whose four audit
            ' columns are all null, or while P_SumarioApoio holds unmarked rows with no matching
            ' A_SumarioApoioIndividual row. When there are none, the step returns True and changes
            ' nothing.
            Dim ACriado As Boolean = ExecuteSQLScalar(SubsonicProviderHelpers.Basico, query, 0) <> 0
            If (ACriado = False) Then
                ' se ja estiver criada nao faz mais nada
                Return True
            End If

            ' Rows that this migration inserts always carry 'migrador apoios' and GETDATE() in
            ' their audit columns. Only rows with all four audit columns null are wiped, so a
            ' rerun rebuilds earlier unstamped copies but keeps stamped ones.
            Dim deleteA As String = "DELETE FROM  A_SumarioApoioIndividual WHERE CreatedOn IS NULL AND CreatedBy IS NULL AND ModifiedOn IS NULL AND  ModifiedBy IS NULL"
            Dim deleteD As String = "DELETE FROM  A_SumarioFaltaApoioIndividual WHERE CreatedOn IS NULL AND CreatedBy IS NULL AND ModifiedOn IS NULL AND  ModifiedBy IS NULL"
            Dim updateP As String = "UPDATE P_SumarioApoio SET Migrado = 0 "
            Dim updateM As String = "UPDATE M_SumarioFaltaApoio SET Migrado = 0 "

            ExecuteSQL(SubsonicProviderHelpers.Basico, deleteA, 0)
            ExecuteSQL(SubsonicProviderHelpers.Basico, deleteD, 0)
            ' Clearing Migrado on every source row makes the loop below re-read all of
            ' P_SumarioApoio. The existence check further down is what prevents a second copy of a
            ' summary already present.
            ExecuteSQL(SubsonicProviderHelpers.Basico, updateP, 0)
            ExecuteSQL(SubsonicProviderHelpers.Basico, updateM, 0)


            Dim updateM_AlunoEmApoio As String = "UPDATE M_AlunoEmApoio SET Migrado = 1 "
            Dim updateP_SumarioApoio As String = "UPDATE P_SumarioApoio SET Migrado = 1"
            Dim updateM_sumarioFaltaApoio As String = "UPDATE M_SumarioFaltaApoio SET Migrado = 1"

            ' Because of the reset above, this query returns every P_SumarioApoio row, not only
            ' new ones.
            Dim queryP As String = "SELECT * FROM P_SumarioApoio Where Migrado  = 0 OR Migrado is NULL  "
            Dim tbP As Data.DataTable = GetDataSet(SubsonicProviderHelpers.Basico, queryP).Tables(0)
            For Each rowP In tbP.Rows
                Dim idP As Object = rowP("PK_SumarioApoio")
                Dim fkProfessorAulasApoioIndividual As Object = rowP("FK_ProfessorAulasApoio")
                ' Assigning a DBNull DataSumario or DataGravacao to a Date throws. The Catch then
                ' ends the whole step, and rows processed before it stay migrated.
                Dim dataSumario As Date = rowP("DataSumario")
                Dim fkTempoLectivo As Object = rowP("FK_TempoLectivo")
                Dim numeroSumario As Object = rowP("NumeroSumario")
                ' Single quotes are doubled so the text can sit inside the quoted SQL literal
                ' built below. For example, d'Ana becomes d''Ana.
                Dim descricaoSumario As String = Replace(rowP("DescricaoSumario"), "'", "''")
                Dim dataGravacao As Date = rowP("DataGravacao")

                ' Concatenating with "" turns a DBNull Grupo into an empty string before Replace,
                ' so a null group is stored and matched as ''.
                Dim grupo As Object = Replace(rowP("Grupo") & "", "'", "''")

                Dim fkProfessor As Object = rowP("FK_Professor")
                Dim fkDisciplina As Object = rowP("FK_Disciplina")

                ' Uses the same five matching columns as the counting query, but compares
                ' DataSumario by equality with dataSumario.ToSqlDate instead of DATEDIFF. Grupo is
                ' compared as quoted text.
                Dim querySumario = "Select * from A_SumarioApoioIndividual  " & _
                                    "WHERE DataSumario  = '" & dataSumario.ToSqlDate & "'  " & _
                                    "AND FK_TempoLectivo  = " & fkTempoLectivo & _
                                    " AND FK_ProfessorAulasApoioIndividual = " & fkProfessorAulasApoioIndividual & _
                                    " AND FK_Disciplina = " & fkDisciplina & _
                                    " AND Grupo = '" & grupo & "'"

                ' Any non-zero scalar counts as an existing summary. The Continue For skips the
                ' row before it is flagged, so neither the summary nor its absences are copied or
                ' marked.
                Dim existeSumario As Boolean = ExecuteSQLScalar(SubsonicProviderHelpers.Basico, querySumario, 0) <> 0

                If existeSumario Then
                    Continue For 'vai para o próximo
                End If

                ' The trailing SELECT @@IDENTITY runs in the same batch, so the scalar returned is
                ' the key of the summary row just inserted.
                Dim insertTableA = " INSERT INTO A_SumarioApoioIndividual (" & _
                                        "FK_ProfessorAulasApoioIndividual " & _
                                        ",DataSumario  " & _
                                        ",FK_TempoLectivo " & _
                                        ",NumeroSumario " & _
                                        ",DescricaoSumario  " & _
                                        ",DataGravacao  " & _
                                        ",Grupo  " & _
                                        ",FK_Professor  " & _
                                        ",FK_Disciplina  , CreatedBy, CreatedOn ,ModifiedBy ,ModifiedOn  ) " & _
                                        " VALUES (" & fkProfessorAulasApoioIndividual & _
                                        " , '" & dataSumario.ToSqlDate & "' , " & _
                                        fkTempoLectivo & " ," & _
                                        numeroSumario & " ,'" & _
                                        descricaoSumario & "' ,'" & _
                                        dataGravacao.ToSqlDate & "' ,'" & _
                                        grupo & "' ," & fkProfessor & " ," & fkDisciplina & " ,'migrador apoios' ,getdate(), 'migrador apoios', getdate() ) SELECT @@IDENTITY "

                ' newIdSumarioApoio becomes FK_SumarioApoio for every absence copied in the inner
                ' loop.
                Dim newIdSumarioApoio As Integer = ExecuteSQLScalar(SubsonicProviderHelpers.Basico, insertTableA, 0)
                ' The source summary is flagged Migrado = 1 immediately after the insert, before
                ' any of its absences are copied.
                Dim queryUpdateP As Object = updateP_SumarioApoio & " Where  PK_SumarioApoio = " & idP
                ExecuteSQL(SubsonicProviderHelpers.Basico, queryUpdateP, 0)

                ' Only absences of this summary that are not yet flagged are read. Because of the
                ' earlier reset, that is all of them.
                Dim selectFaltasP As Object = " SELECT PK_SumarioFaltaApoio, FK_Aluno, FK_TipoFalta, FK_Disciplina, FK_TempoLectivo, DataFalta, FK_SumarioApoio FROM  M_SumarioFaltaApoio WHERE FK_SumarioApoio = " & idP & " AND ( Migrado  = 0 OR Migrado is NULL ) "
                Dim tbF As Data.DataTable = GetDataSet(SubsonicProviderHelpers.Basico, selectFaltasP).Tables(0)
                For Each rowF In tbF.Rows
                    Dim fkAluno As Object = rowF("FK_Aluno")
                    Dim fkTipoFalta As Object = rowF("FK_TipoFalta")
                    Dim fkDisciplinaF As Object = rowF("FK_Disciplina")
                    Dim fkTempoLectivoF As Object = rowF("FK_TempoLectivo")
                    Dim dataFalta As Date = rowF("DataFalta")
                    Dim idSumarioFaltaApoio As Object = rowF("PK_SumarioFaltaApoio")

                    ' Text values are not involved here: the keys are concatenated unquoted and
                    ' only DataFalta is quoted. A DBNull key therefore yields an empty value in
                    ' the VALUES list.
                    Dim insertFaltasA As Object = " INSERT INTO A_SumarioFaltaApoioIndividual   (FK_Aluno  ,FK_TipoFalta  ,FK_Disciplina  ,FK_TempoLectivo  ,DataFalta  ,FK_SumarioApoio , CreatedBy, CreatedOn ,ModifiedBy ,ModifiedOn )  VALUES (" & fkAluno & " ," & fkTipoFalta & " ," & fkDisciplinaF & " ," & fkTempoLectivoF & " ,'" & dataFalta.ToSqlDate & "' " & " ," & newIdSumarioApoio & " ,'migrador apoios' ,getdate(), 'migrador apoios', getdate() ) "
                    ExecuteSQL(SubsonicProviderHelpers.Basico, insertFaltasA, 0)

                    ' Each absence is flagged right after its own insert, so a failure part-way
                    ' leaves the earlier absences of that summary marked.
                    Dim updateF As Object = updateM_sumarioFaltaApoio & " WHERE PK_SumarioFaltaApoio = " & idSumarioFaltaApoio
                    ExecuteSQL(SubsonicProviderHelpers.Basico, updateF, 0)

                Next
            Next


        Catch ex As Exception
            EscreveLogErro("2010.122", ex.Message)
            Return False
        End Try
        Return True
    End Function
#End Region

#Region "Actualiza Inovar 2011 10 12 12 22 00"

    ''' <summary>
    ''' Creates the two tables through CriaTabela. Their definitions come from that helper.
    ''' </summary>
    Private Function Actualiza_2011_10_12_12_22_00() As Boolean
        Try
            CriaTabela("D_DisciplinaTurmaMISIAlunos")
            CriaTabela("C_CursoContratoFormacao")
        Catch ex As Exception
            EscreveLogErro("2010.123", ex.Message)
            Return False
        End Try
        Return True
    End Function

#End Region

#Region "Actualiza Inovar 2011 10 13 11 34 00"

    Private Function Actualiza_2011_10_13_11_34_00() As Boolean
        Try
            CriaCampo("MostraTurnoXTurnoZero", "D_Configuracao", "BIT NULL")
        Catch ex As Exception
            EscreveLogErro("2010.124", ex.Message)
            Return False
        End Try
        Return True
    End Function

#End Region

#Region "Actualiza Inovar 2011 10 18 11 52 00"

    Private Function Actualiza_2011_10_18_11_52_00() As Boolean
        Try
            ' The new Activo column starts NULL on existing rows. The UPDATE sets them to 1 and
            ' stamps the audit columns, and its IS NULL filter leaves values already set untouched
            ' on a rerun.
            CriaCampo("Activo", "D_TabelaAvaliacaoQuantitativaQualitativa", "BIT NULL")
            ExecuteSQL(SubsonicProviderHelpers.Basico, _
                       "UPDATE D_TabelaAvaliacaoQuantitativaQualitativa " & _
                       "SET Activo = 1, ModifiedBy = 'INOVAR-TRUNCATURA', ModifiedOn = GETDATE() " & _
                       "WHERE Activo IS NULL", 0)
        Catch ex As Exception
            EscreveLogErro("2010.125", ex.Message)
            Return False
        End Try
        Return True
    End Function

#End Region

#Region "Actualiza Inovar 2011 10 19 15 52 00"

    Private Function Actualiza_2011_10_19_15_52_00() As Boolean
        Try
            ' Widens A_SumarioApoioIndividual.Grupo to VARCHAR(150), the column the migration
            ' above compares against P.Grupo converted to VARCHAR(20).
            AlterarTamanhoCampoNaTabela("A_SumarioApoioIndividual", "Grupo", "VARCHAR(150)")
        Catch ex As Exception
            EscreveLogErro("2010.126", ex.Message)
            Return False
        End Try
        Return True
    End Function

#End Region

#Region "Actualiza Inovar 2011 10 20 19 00 00"

    Private Function Actualiza_2011_10_20_19_00_00() As Boolean
        Try
            Dim isDrePB As Boolean = False
            Using tabela As Data.DataTable = GetDataSet(SubsonicProviderHelpers.Ident, _
                                                        "SELECT FK_DRE FROM D_Escola " & _
                                                        "WHERE PK_Escola = " & fkEscola).Tables(0)
                ' AndAlso short-circuits, so Rows(0) is read only when a row exists and is
                ' compared with 6 only when FK_DRE is not DBNull. A missing school or a null DRE
                ' leaves isDrePB False.
                isDrePB = ((tabela.Rows.Count > 0) AndAlso _
                           (tabela.Rows(0)("FK_DRE") IsNot DBNull.Value) AndAlso _
                           (tabela.Rows(0)("FK_DRE") = 6))
            End Using
            ' The weekly load is multiplied by this factor. With CargaHorariaSemanal = 4,
            ' MaximoFaltas becomes 12 when FK_DRE is 6 and 8 otherwise. A null load gives 0, and
            ' only rows whose MaximoFaltas is still NULL are filled.
            Dim numDisciplinasPorSemana As Integer = If(isDrePB, 3, 2)
            ExecuteSQL(SubsonicProviderHelpers.Basico, _
                       "UPDATE M_OfertaCurricular " & _
                       "SET MaximoFaltas = CASE WHEN (CargaHorariaSemanal IS NULL) " & _
                       "THEN CAST(0 AS FLOAT) ELSE CargaHorariaSemanal END " & _
                       "* " & numDisciplinasPorSemana & ", " & _
                       "ModifiedBy = 'INOVAR-TRUNCATURA', ModifiedOn = GETDATE() " & _
                       "WHERE MaximoFaltas IS NULL", 60 * 1000)

        Catch ex As Exception
            EscreveLogErro("2010.127", ex.Message)
            Return False
        End Try
        Return True
    End Function

#End Region

#Region "Actualiza Inovar 2011 10 21 10 40 00"

    Private Function Actualiza_2011_10_21_10_40_00() As Boolean
        Try

            ' CAMPO SUMÁRIO AULAS CONJUNTAS
            CriaCampo("SumarioAulasConjuntas", "P_SumariosNaoIntegrados", "VARCHAR(50) NULL")
            CriaCampo("SumarioAulasConjuntas", "P_SumariosNaoIntegradosBlocos", "VARCHAR(50) NULL")

            ' The same template is formatted once per table and both statements are sent in one
            ' batch, separated by the semicolon. This turns NULL into '' in the new column.
            Dim strQuery As String = "UPDATE {0} SET SumarioAulasConjuntas = '' WHERE SumarioAulasConjuntas IS NULL; "
            ExecuteSQL(SubsonicProviderHelpers.Basico, _
                       String.Format(strQuery, "P_SumariosNaoIntegrados") & _
                       String.Format(strQuery, "P_SumariosNaoIntegradosBlocos"), 0)

            ' NOVAS TABELAS INOVAR M
            CriaTabela("M_AlunoFaltasNotasApagadas")
            CriaTabela("M_MatriculaFaltasApagadas")
            CriaTabela("M_MatriculaNotasApagadas")

            ' Erro para PB 3.º ciclo
            Dim rstPB As Data.DataSet = GetDataSet(SubsonicProviderHelpers.Basico, _
                                                   "INSERT INTO C_DistribuicaoCurricular (" & _
                                                   "FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, " & _
                                                   "CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, CargaHoraria) " & _
                                                   "SELECT Pk_MatrizCurricular, 1, 14, 1, 5, " & _
                                                   "GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 1 FROM C_Curso " & _
                                                   "JOIN C_MatrizCurricular ON PK_Curso = FK_Curso " & _
                                                   "LEFT JOIN C_DistribuicaoCurricular ON PK_MatrizCurricular = FK_MatrizCurricular " & _
                                                   "WHERE FK_Disciplina = 11 AND Codigo_Interno BETWEEN 200 AND 203 " & _
                                                   "AND PK_DistribuicaoCurricular IS NULL")

            ' Erro nos grupos de AC.
            ExecuteSQL(SubsonicProviderHelpers.Basico, _
                       "DELETE P_GrupoAulasConjuntas FROM P_GrupoAulasConjuntas " & _
                       "LEFT JOIN M_OfertaProfessor ON FK_OfertaProfessor = PK_OfertaProfessor " & _
                       "WHERE PK_OfertaProfessor IS NULL", 0)

            ' Finds each professor and group pair that appears in exactly one
            ' P_GrupoAulasConjuntas row, after the orphan rows have been deleted just above. For
            ' example, professor 7 linked to group 3 through a single offer yields one pair, and
            ' every group-3 link of professor 7 is then deleted.
            Using dtMor As Data.DataTable = GetDataSet(SubsonicProviderHelpers.Basico, _
                                                       "SELECT FK_Professor, Grupo FROM M_OfertaProfessor " & _
                                                       "JOIN P_GrupoAulasConjuntas ON PK_OfertaProfessor = FK_OfertaProfessor " & _
                                                       "GROUP BY FK_Professor, Grupo HAVING COUNT(FK_Professor) = 1").Tables(0)
                Dim strDelete As String = ""
                For Each row As Data.DataRow In dtMor.Rows
                    ' Grupo is concatenated without quotes, so it is used as a numeric value. One
                    ' DELETE per pair is appended to a single semicolon-separated batch.
                    strDelete &= "DELETE P_GrupoAulasConjuntas " & _
                                "FROM P_GrupoAulasConjuntas " & _
                                "JOIN M_OfertaProfessor ON FK_OfertaProfessor = PK_OfertaProfessor " & _
                                "WHERE FK_Professor = " & row("FK_Professor") & _
                                " AND Grupo = " & row("Grupo") & "; "
                Next
                ' Skips the call when no pair was found, so an empty batch is never executed.
                If (strDelete <> "") Then ExecuteSQL(SubsonicProviderHelpers.Basico, strDelete, 0)
            End Using

        Catch ex As Exception
            EscreveLogErro("2010.128", ex.Message)
            Return False
        End Try
        Return True
    End Function

#End Region

#Region "Actualiza Inovar 2011 10 27 18 30 00"

    Private Function Actualiza_2011_10_27_18_30_00() As Boolean
        Try
        Catch ex As Exception
            EscreveLogErro("2010.129", ex.Message)
            Return False
        End Try
        Return True
    End Function

#End Region

#Region "Actualiza Inovar 2011 10 31 16 00 00"

    Private Function Actualiza_2011_10_31_16_00_00() As Boolean
        Try
            ' DATA DE INÍCIO DE CONTRATO
            CriaCampo("DataInicioContrato", "M_Matricula", "DATETIME NULL")
            ' PAUTAS EDUCAÇÃO PRISIONAL
            Dim dataInicio As Date = New Date(2011, 9, 1)
            ' Starts from 1 September 2011 and replaces it with P1DataInicio of the 2011 school
            ' year when Ident has a non-null value that IsDate accepts.
            Using rstAno As Data.DataTable = GetDataSet(SubsonicProviderHelpers.Ident, _
                                                        "SELECT P1DataInicio FROM D_AnoLectivo " & _
                                                        "WHERE Ano = " & dataInicio.Year).Tables(0)
                If (rstAno.Rows.Count > 0) AndAlso _
                   (rstAno.Rows(0)("P1DataInicio") IsNot DBNull.Value) AndAlso _
                   IsDate(rstAno.Rows(0)("P1DataInicio")) Then _
                    dataInicio = rstAno.Rows(0)("P1DataInicio")
            End Using
            ' Writes the first eight characters of dataInicio.ToSqlDateTime into
            ' DataInicioContrato for enrolments whose DataInicioContrato is still NULL. It covers
            ' only classes of year dataInicio.Year and the listed FK_Ano values. If P1DataInicio
            ' falls in another calendar year, the AnoLectivo filter moves with it.
            ExecuteSQL(SubsonicProviderHelpers.Basico, _
                       "UPDATE M_Matricula " & _
                       "SET DataInicioContrato = '" & Left(dataInicio.ToSqlDateTime, 8) & "', " & _
                       "ModifiedBy = 'INOVAR-TRUNCATURA v2010.130 PreCicloUm', ModifiedOn = GETDATE() " & _
                       "FROM M_Turma " & _
                       "JOIN M_Matricula ON PK_Turma = FK_Turma " & _
                       "WHERE AnoLectivo = " & dataInicio.Year & " AND FK_Ano IN (18, 19, 20, 21, " & _
                                                                                 "22, 23, 42, 43, " & _
                                                                                 "44, 45) " & _
                       "AND DataInicioContrato IS NULL", 0)
            ' Widens the listed E_ProcessoNEE columns and E_RelatoriosNEE.Relatorio to
            ' VARCHAR(2000), one helper call per column.
            AlterarTamanhoCampoNaTabela("E_ProcessoNEE", "ObseracoesFC", "VARCHAR(2000)")
            AlterarTamanhoCampoNaTabela("E_ProcessoNEE", "ObseracoesFA", "VARCHAR(2000)")
            AlterarTamanhoCampoNaTabela("E_ProcessoNEE", "ObseracoesAP", "VARCHAR(2000)")
            AlterarTamanhoCampoNaTabela("E_ProcessoNEE", "RazoesNecessidade", "VARCHAR(2000)")
            AlterarTamanhoCampoNaTabela("E_ProcessoNEE", "MedidasAdoptar", "VARCHAR(2000)")
            AlterarTamanhoCampoNaTabela("E_ProcessoNEE", "MedidasAdoptarElaboradoPor", "VARCHAR(2000)")
            AlterarTamanhoCampoNaTabela("E_RelatoriosNEE", "Relatorio", "VARCHAR(2000)")
        Catch ex As Exception
            EscreveLogErro("2010.130", ex.Message)
            Return False
        End Try
        Return True
    End Function

#End Region

#Region "Actualiza Inovar 2011 11 04 15 44 00"

    Private Function Actualiza_2011_11_04_15_44_00() As Boolean
        Try
            ' Existing configuration rows get ConvocatoriaReunioesDT = 1. Only NULL values are
            ' set, so a rerun keeps any value chosen later.
            CriaCampo("ConvocatoriaReunioesDT", "D_Configuracao", "BIT NULL")
            ExecuteSQL(SubsonicProviderHelpers.Basico, _
                       "UPDATE D_Configuracao " & _
                       "SET ConvocatoriaReunioesDT = 1 " & _
                       "WHERE ConvocatoriaReunioesDT IS NULL", 0)
        Catch ex As Exception
            EscreveLogErro("2010.131", ex.Message)
            Return False
        End Try
        Return True
    End Function

#End Region

#Region "Actualiza Inovar 2011 11 08 10 10 00"

    Private Function Actualiza_2011_11_08_10_10_00() As Boolean
        Try
            ' Adds BloqueiaNumTurma and drops FK_ProfessorSubstitui from M_OfertaProfessor before
            ' defaulting the new flag. Unlike the previous step, existing rows here default to 0.
            CriaCampo("BloqueiaNumTurma", "D_Configuracao", "BIT NULL")
            EliminaCampo("FK_ProfessorSubstitui", "M_OfertaProfessor")
            ExecuteSQL(SubsonicProviderHelpers.Basico, _
                       "UPDATE D_Configuracao " & _
                       "SET BloqueiaNumTurma = 0 " & _
                       "WHERE BloqueiaNumTurma IS NULL", 0)
        Catch ex As Exception
            EscreveLogErro("2010.132", ex.Message)
            Return False
        End Try
        Return True
    End Function

#End Region

#Region "Actualiza Inovar 2011 11 11 09 50 00"

    ''' <summary>
    ''' Adds a nullable IMAGE column and a VARCHAR(255) column to M_EquipaPedagogicaActas, then
    ''' widens C_ParametroCurriculoDisciplina.Parametro to VARCHAR(1000). Any exception from these
    ''' calls is logged as 2010.133.
    ''' </summary>
    Private Function Actualiza_2011_11_11_09_50_00() As Boolean
        Try
            ' ANEXO NO M_EquipaPedagogicaActas
            CriaCampo("Anexo", "M_EquipaPedagogicaActas", "IMAGE NULL")
            CriaCampo("NomeFicheiroAnexo", "M_EquipaPedagogicaActas", "VARCHAR(255) NULL")

            ' C_ParametroCurriculoDisciplina - Aumentar campo
            AlterarTamanhoCampoNaTabela("C_ParametroCurriculoDisciplina", "Parametro", "VARCHAR(1000)")

        Catch ex As Exception
            EscreveLogErro("2010.133", ex.Message)
            Return False
        End Try
        Return True
    End Function

#End Region

End Class
End Namespace
