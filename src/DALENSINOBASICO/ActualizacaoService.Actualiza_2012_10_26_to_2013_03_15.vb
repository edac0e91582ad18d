Imports LorroTix.SubSonicHelper
Imports LorroTix.SubSonicHelper.ConnString
Imports InovarMais.Core

Imports System.Text.RegularExpressions
Imports System.Data.SqlClient
Imports InovarMais.Core.DBHelpers
Imports ServiceStack.OrmLite
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix.DALENSINOBASICO
    Partial Public Class ActualizacaoService

        ''' <summary>
        ''' Disciplinas 411, 412 and 413 are created first because the Tecnológica matrices below
        ''' refer to them.
        ''' </summary>
        Private Sub Actualiza_2012_10_26_21_20_00()
            ' The three subjects are created with 1 as the last argument, the same value given to
            ' subjects 405 to 410 in the earlier steps.
            CriaNovasDisciplinas(411, "Manutenção de Jardins", "M.J.", "MJ", 1)
            CriaNovasDisciplinas(412, "Infra-Estruturas Básicas e Paisagísticas do Campo de Golfe", "I.E.B.P.C.G.", "IEBPCG", 1)
            CriaNovasDisciplinas(413, "Manutenção do Campo de Golfe", "M.C.G.", "MCG", 1)

            ' Each curriculum block runs only when CriaCurriculosCEF returns True, so a rerun does
            ' not add the matrices again.
            If CriaCurriculosCEF("Manutenção em Campos de Golfe", "Operador/a de Manutenção em Campos de Golfe (Golf Keeper)", 22, 313, 14, 622302, 1, 0) Then
                ' A new list is created for each curriculum and shared by every call inside that
                ' block.
                Dim listaCodigosInternosDisciplinas As New List(Of Double)
                ' Curriculum 313 is paired with 14 in CriaCurriculosCEF, and 314, 315 and 316 with
                ' 15, 16 and 17. Its Sociocultural calls add up to 288 + 4 × 96 + 96 + 192 + 30 +
                ' 192 = 1182 hours.
                CriaMatrizEDistribuicaoCurricular(313, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 288, listaCodigosInternosDisciplinas) 'criou mE e DC

                ' Subjects 13 to 16 pass 21 as the third argument in all four curricula. Every
                ' other call in these blocks passes 0.
                CriaMatrizEDistribuicaoCurricular(313, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(313, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(313, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(313, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, listaCodigosInternosDisciplinas)

                CriaMatrizEDistribuicaoCurricular(313, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, listaCodigosInternosDisciplinas)

                CriaMatrizEDistribuicaoCurricular(313, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(313, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(313, 20, 0, "Sociocultural", "Cidadania e Sociedade", 192, listaCodigosInternosDisciplinas)

                ' The Científica block of curriculum 313 totals 190 + 98 = 288 hours.
                CriaMatrizEDistribuicaoCurricular(313, 65, 0, "Cientifica", "Ciências Aplicadas", 190, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(313, 66, 0, "Cientifica", "Ciências Aplicadas", 98, listaCodigosInternosDisciplinas)

                ' The Tecnológica block is identical in all four curricula: 275 + 325 + 250 = 850
                ' hours. It uses subjects 411 to 413, which the three calls at the top of this
                ' method create.
                CriaMatrizEDistribuicaoCurricular(313, 411, 0, "Tecnológica", "Tecnologias Específicas", 275, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(313, 412, 0, "Tecnológica", "Tecnologias Específicas", 325, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(313, 413, 0, "Tecnológica", "Tecnologias Específicas", 250, listaCodigosInternosDisciplinas)
            End If

            ' Curriculum 314 keeps the subject list of 313 but has lower hours. Its Sociocultural
            ' calls total 90 + 4 × 45 + 45 + 90 + 30 + 45 = 480 hours.
            If CriaCurriculosCEF("Manutenção em Campos de Golfe", "Operador/a de Manutenção em Campos de Golfe (Golf Keeper)", 22, 314, 15, 622302, 1, 0) Then
                Dim listaCodigosInternosDisciplinas As New List(Of Double)
                ' This list is a separate instance from the one in the 313 block, so nothing
                ' collected there carries over.
                CriaMatrizEDistribuicaoCurricular(314, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 90, listaCodigosInternosDisciplinas) 'criou mE e DC

                CriaMatrizEDistribuicaoCurricular(314, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(314, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(314, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(314, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaCodigosInternosDisciplinas)

                CriaMatrizEDistribuicaoCurricular(314, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaCodigosInternosDisciplinas)

                CriaMatrizEDistribuicaoCurricular(314, 72, 0, "Sociocultural", "Cidadania e Sociedade", 90, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(314, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(314, 20, 0, "Sociocultural", "Cidadania e Sociedade", 45, listaCodigosInternosDisciplinas)

                ' The Científica block of curriculum 314 totals 45 + 45 = 90 hours.
                CriaMatrizEDistribuicaoCurricular(314, 65, 0, "Cientifica", "Ciências Aplicadas", 45, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(314, 66, 0, "Cientifica", "Ciências Aplicadas", 45, listaCodigosInternosDisciplinas)

                ' This is the same 850-hour Tecnológica block as in curriculum 313.
                CriaMatrizEDistribuicaoCurricular(314, 411, 0, "Tecnológica", "Tecnologias Específicas", 275, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(314, 412, 0, "Tecnológica", "Tecnologias Específicas", 325, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(314, 413, 0, "Tecnológica", "Tecnologias Específicas", 250, listaCodigosInternosDisciplinas)
            End If

            ' Curriculum 315 gives 192 hours to each of subjects 4 and 13 to 16. Its Sociocultural
            ' calls total 5 × 192 + 96 + 192 + 30 + 96 = 1374 hours.
            If CriaCurriculosCEF("Manutenção em Campos de Golfe", "Operador/a de Manutenção em Campos de Golfe (Golf Keeper)", 22, 315, 16, 622302, 1, 0) Then
                Dim listaCodigosInternosDisciplinas As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(315, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listaCodigosInternosDisciplinas) 'criou mE e DC

                CriaMatrizEDistribuicaoCurricular(315, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(315, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(315, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(315, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 192, listaCodigosInternosDisciplinas)

                CriaMatrizEDistribuicaoCurricular(315, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 96, listaCodigosInternosDisciplinas)

                CriaMatrizEDistribuicaoCurricular(315, 72, 0, "Sociocultural", "Cidadania e Sociedade", 192, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(315, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(315, 20, 0, "Sociocultural", "Cidadania e Sociedade", 96, listaCodigosInternosDisciplinas)

                ' The Científica block of curriculum 315 totals 210 + 123 = 333 hours.
                CriaMatrizEDistribuicaoCurricular(315, 65, 0, "Cientifica", "Ciências Aplicadas", 210, listaCodigosInternosDisciplinas)
                ' Curricula 315 and 316 use disciplina 31 in Ciências Aplicadas, whereas 313 and
                ' 314 use 66.
                CriaMatrizEDistribuicaoCurricular(315, 31, 0, "Cientifica", "Ciências Aplicadas", 123, listaCodigosInternosDisciplinas)

                CriaMatrizEDistribuicaoCurricular(315, 411, 0, "Tecnológica", "Tecnologias Específicas", 275, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(315, 412, 0, "Tecnológica", "Tecnologias Específicas", 325, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(315, 413, 0, "Tecnológica", "Tecnologias Específicas", 250, listaCodigosInternosDisciplinas)
            End If

            ' Curriculum 316 is the smallest of the four. Its Sociocultural calls total 5 × 45 +
            ' 21 + 21 + 30 + 30 = 327 hours.
            If CriaCurriculosCEF("Manutenção em Campos de Golfe", "Operador/a de Manutenção em Campos de Golfe (Golf Keeper)", 22, 316, 17, 622302, 1, 0) Then
                Dim listaCodigosInternosDisciplinas As New List(Of Double)
                CriaMatrizEDistribuicaoCurricular(316, 4, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaCodigosInternosDisciplinas) 'criou mE e DC

                CriaMatrizEDistribuicaoCurricular(316, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(316, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(316, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(316, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 45, listaCodigosInternosDisciplinas)

                CriaMatrizEDistribuicaoCurricular(316, 71, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 21, listaCodigosInternosDisciplinas)

                CriaMatrizEDistribuicaoCurricular(316, 72, 0, "Sociocultural", "Cidadania e Sociedade", 21, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(316, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(316, 20, 0, "Sociocultural", "Cidadania e Sociedade", 30, listaCodigosInternosDisciplinas)

                CriaMatrizEDistribuicaoCurricular(316, 65, 0, "Cientifica", "Ciências Aplicadas", 45, listaCodigosInternosDisciplinas)
                ' The Científica block of curriculum 316 totals 45 + 21 = 66 hours.
                CriaMatrizEDistribuicaoCurricular(316, 31, 0, "Cientifica", "Ciências Aplicadas", 21, listaCodigosInternosDisciplinas)

                CriaMatrizEDistribuicaoCurricular(316, 411, 0, "Tecnológica", "Tecnologias Específicas", 275, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(316, 412, 0, "Tecnológica", "Tecnologias Específicas", 325, listaCodigosInternosDisciplinas)
                CriaMatrizEDistribuicaoCurricular(316, 413, 0, "Tecnológica", "Tecnologias Específicas", 250, listaCodigosInternosDisciplinas)
            End If

        End Sub

        ''' <summary>
        ''' Adds two meeting-related tables and a flag column on M_ReuniaoEncarregadoEducacao.
        ''' Neither CriaTabela nor CriaCampo is checked, so each call is attempted whatever the
        ''' previous ones returned.
        ''' </summary>
        Private Sub Actualiza_2012_10_29_12_20_00()
            ' The keys are column names and the values are the SQL type text. Dictionary.Add
            ' throws on a duplicate key, whereas the indexer assignment used in earlier steps
            ' would overwrite it.
            Dim campos As New Dictionary(Of String, String)
            campos.Add("FK_ReuniaoEncarregadoEducacao", " Int NULL ")
            campos.Add("NumeroMaximoDeParticipantes", " Int NULL ")
            campos.Add("Data", " Datetime NULL ")
            campos.Add("Hora", " Varchar(50) NULL ")

            ' The result is ignored, so the second table is attempted even if this one is not
            ' created.
            CriaTabela("M_BlocosReuniaoEncarregadoEducacao", campos)

            Dim campos1 As New Dictionary(Of String, String)
            campos1.Add("FK_Aluno", " Int NULL ")
            campos1.Add("FK_BlocosReunioesEE", " Int NULL ")
            campos1.Add("DataConfirmacao", " Datetime NULL ")
            campos1.Add("HoraConfirmacao", " Varchar(50) NULL ")

            CriaTabela("M_ConfirmacoesBlocosReuniaoEncarregadoEducacao", campos1)

            ' The column is added to an existing table rather than to either of the two created
            ' above.
            CriaCampo("Encerrada", " M_ReuniaoEncarregadoEducacao ", " bit ")

        End Sub

        ''' <summary>
        ''' A_SumariosSalaDeEstudo gets its FK_Disciplina and FK_Professor columns here.
        ''' Actualiza_2012_11_23 later drops both and adds renamed columns, so this table's final
        ''' shape depends on both steps running in order.
        ''' </summary>
        Private Sub Actualiza_2012_11_02_12_00_00()
            Dim campos As New Dictionary(Of String, String)

            campos.Add("FK_SalaDeEstudo", " INT NULL ")
            campos.Add("FK_Disciplina", " INT NULL ")
            campos.Add("FK_Professor", " INT NULL ")

            campos.Add("DataSumario", " DATETIME NULL ")
            campos.Add("DataGravacao", " DATETIME NULL ")

            campos.Add("Observacoes", " VARCHAR(4000) NULL ")
            campos.Add("HoraInicio", " VARCHAR(50) NULL ")
            campos.Add("HoraFim", " VARCHAR(50) NULL ")
            campos.Add("Texto", " VARCHAR(4000) NULL ")


            ' Every column is declared NULL, so rows can be inserted with any subset of these
            ' values.
            CriaTabela("A_SumariosSalaDeEstudo", campos)


        End Sub

        Private Sub Actualiza_2012_11_08_10_00_00()

            ' Uses the same helper that earlier steps call for other user type names.
            CriaNovoTipoUtilizadorPrograma("Marcação Faltas")

        End Sub

        Private Sub Actualiza_2012_11_16_15_35_00()
            ' The column result is not checked, so the subject rename below runs either way.
            CriaCampo("CalcularAulasPelosSumarios", "C_ConfiguracaoSumarioTurma", "BIT")

            ' Only the name of subject 49 changes. Its id stays the same, so existing references
            ' to it are unaffected.
            CorrigeNomeDisciplina(49, "Classe de Conjunto")

        End Sub

        ''' <summary>
        ''' Each column is dropped and then re-added under a new name, so existing FK_Disciplina and
        ''' FK_Professor values are not carried into the new columns.
        ''' </summary>
        Private Sub Actualiza_2012_11_23_09_50_00()
            ' FK_DisciplinaSalaDeEstudo is the same column name used in
            ' A_SumariosFaltaSalaDeEstudo below. FK_ProfessorDisciplinasSalaDeEstudo likewise
            ' matches the column in A_AlunosProfessorDisciplinasSalaDeEstudo.
            EliminaCampo("FK_Disciplina", "A_SumariosSalaDeEstudo")
            CriaCampo("FK_DisciplinaSalaDeEstudo", "A_SumariosSalaDeEstudo", "INT")

            EliminaCampo("FK_Professor", "A_SumariosSalaDeEstudo")
            CriaCampo("FK_ProfessorDisciplinasSalaDeEstudo", "A_SumariosSalaDeEstudo", "INT")


            Dim campos As New Dictionary(Of String, String)

            campos.Add("FK_SumariosSalaDeEstudo", " INT NULL ")
            campos.Add("FK_Aluno", " INT NULL ")

            campos.Add("DataSumario", " DATETIME NULL ")
            campos.Add("HoraInicio", " VARCHAR(50) NULL ")
            campos.Add("HoraFim", " VARCHAR(50) NULL ")

            campos.Add("FK_SalaDeEstudo", " INT NULL ")
            campos.Add("FK_DisciplinaSalaDeEstudo", " INT NULL ")
            campos.Add("TipoFaltaSalaDeEstudo", " INT NULL ")


            ' Its FK_SalaDeEstudo and FK_DisciplinaSalaDeEstudo columns repeat names found on
            ' A_SumariosSalaDeEstudo, as altered just above.
            CriaTabela("A_SumariosFaltaSalaDeEstudo", campos)

            Dim campos_ As New Dictionary(Of String, String)

            campos_.Add("FK_ProfessorDisciplinasSalaDeEstudo", " INT NULL ")
            campos_.Add("FK_Aluno", " INT NULL ")
            campos_.Add("DataInicio", " DateTime NULL")
            campos_.Add("DataTermo", " DateTime NULL")


            CriaTabela("A_AlunosProfessorDisciplinasSalaDeEstudo", campos_)

            ' A_SalaDeEstudo is created in Actualiza_2012_10_25, so this column can only be added
            ' after that step has run.
            CriaCampo("FK_Turma", "A_SalaDeEstudo", "INT")


        End Sub

        ''' <summary>
        ''' Single quotes in versao are doubled because the value is spliced into a SQL string
        ''' literal. For example, 1.0'b becomes 1.0''b.
        ''' </summary>
        Private Sub Actualiza_2012_11_28_10_50_00(versao As String)
            Dim utilizador As String = "GALMELIO+AZ " + Replace(versao, "'", "''")


            ' The two updates cover disjoint FK_Ano sets: 8 here and 5, 6 and 7 below. Their order
            ' therefore does not change the result.
            SQL.X(SubsonicProviderHelpers.Basico, "UPDATE C_DistribuicaoCurricular SET FK_TipoAvaliacao = 1, ModifiedOn = GETDATE(), ModifiedBy = '" & utilizador & "' " & _
              "FROM C_Curso JOIN C_MatrizCurricular ON PK_Curso = FK_Curso JOIN C_DistribuicaoCurricular ON PK_MatrizCurricular = FK_MatrizCurricular " & _
              "WHERE Codigo_Interno = 275 AND FK_Disciplina IN (168, 5) AND FK_Ano = 8", SQL.EmptyParam)

            ' Both updates filter on Codigo_Interno = 275 and subjects 168 and 5. Rows of that
            ' course with an FK_Ano outside 5 to 8 keep their current FK_TipoAvaliacao.
            SQL.X(SubsonicProviderHelpers.Basico, "UPDATE C_DistribuicaoCurricular SET FK_TipoAvaliacao = 5, ModifiedOn = GETDATE(), ModifiedBy = '" & utilizador & "' " & _
              "FROM C_Curso JOIN C_MatrizCurricular ON PK_Curso = FK_Curso JOIN C_DistribuicaoCurricular ON PK_MatrizCurricular = FK_MatrizCurricular " & _
              "WHERE Codigo_Interno = 275 AND FK_Disciplina in (168, 5) AND FK_Ano IN (5, 6, 7)", SQL.EmptyParam)

        End Sub

        ''' <summary>
        ''' For each matriz with more than one CorrespondenciaTipoDisciplinasSecundario row, one row
        ''' is kept and the rest are deleted.
        ''' </summary>
        Private Sub Actualiza_2012_11_29_13_10_00()
            ' The column and table names come from the generated
            ' CorrespondenciaTipoDisciplinasSecundario and Tables members rather than literals.
            ' Each returned row is a matriz id that has more than one row.
            Dim dataSet = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, " SELECT " & CorrespondenciaTipoDisciplinasSecundario.Columns.Fk_MatrizCurricular & " Fk_MatrizCurricular " & _
                                          "FROM " & Tables.CorrespondenciaTipoDisciplinasSecundario & " " & _
                                          "GROUP BY " & CorrespondenciaTipoDisciplinasSecundario.Columns.Fk_MatrizCurricular & " " & _
                                          "HAVING COUNT(" & CorrespondenciaTipoDisciplinasSecundario.Columns.Fk_MatrizCurricular & ") > 1")
            ' Only the first table of the returned data set is read.
            Dim table = dataSet.Tables(0)

            ' GROUP BY already returns each id once, so Distinct here only turns the column into a
            ' list for BuildIN and the loop.
            Dim listaMCs_ComRecursividade = DataTables.Distinct(table, CorrespondenciaTipoDisciplinasSecundario.Columns.Fk_MatrizCurricular)

            ' These rows are loaded ordered by CreatedOn, and the first row that matches a matriz
            ' is the one kept.
            Using dt = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "SELECT * FROM " & Tables.CorrespondenciaTipoDisciplinasSecundario & " " & _
                                "WHERE " & CorrespondenciaTipoDisciplinasSecundario.Columns.Fk_MatrizCurricular & " IN " & BuildIN(listaMCs_ComRecursividade, "") & " " & _
                                "Order By " & CorrespondenciaTipoDisciplinasSecundario.Columns.CreatedOn).Tables(0)

                ' Each matriz is handled with its own group of rows and its own DELETE, so a
                ' matriz whose statement fails does not change the lists built for the others.
                For Each MC In listaMCs_ComRecursividade
                    Dim grupoFilhosPorMC As DataRow() = dt.Select(CorrespondenciaTipoDisciplinasSecundario.Columns.Fk_MatrizCurricular & " = " & MC)
                    ' A matriz with no rows is skipped, so grupoFilhosPorMC(0) is never read from
                    ' an empty array.
                    If grupoFilhosPorMC.Count = 0 Then Continue For

                    ' The kept row is never deleted or written back. The code only reads its
                    ' position in the group.
                    Dim PaiGuardar As DataRow = grupoFilhosPorMC(0)
                    Dim eliminar As New List(Of Integer)

                    ' Starts at 1 so that row 0 is kept. The HAVING > 1 above guarantees at least
                    ' one entry in eliminar.
                    For f = 1 To grupoFilhosPorMC.Count - 1
                        Dim filho As DataRow = grupoFilhosPorMC(f)
                        ' Only these primary key values decide what is deleted. No other column of
                        ' the extra rows is compared.
                        eliminar.Add(CInt(filho(CorrespondenciaTipoDisciplinasSecundario.Columns.Pk_CorrespondenciaTipoDisciplina)))
                    Next

                    ' AcceptChanges affects only the in-memory DataRow. The database changes
                    ' solely through the DELETE that follows.
                    PaiGuardar.AcceptChanges()

                    ' For a matriz whose matched rows are ids 7, 9 and 12 in that order, 7 is kept
                    ' and this statement deletes 9 and 12.
                    ExecuteSQL(SubsonicProviderHelpers.Basico, "DELETE FROM " & Tables.CorrespondenciaTipoDisciplinasSecundario & " " & _
                               "WHERE " & CorrespondenciaTipoDisciplinasSecundario.Columns.Pk_CorrespondenciaTipoDisciplina & " IN " & BuildIN(eliminar, ""), 0)
                Next
            End Using

            ' These two columns are added after the cleanup above, and they are added whether or
            ' not any duplicates were found.
            CriaCampo("PosicaoNomeEscolaX", "C_ConficuracaoImpressaoDiploma", "FLOAT")
            CriaCampo("PosicaoNomeEscolaY", "C_ConficuracaoImpressaoDiploma", "FLOAT")


            Dim campos As New Dictionary(Of String, String)
            campos.Add("FK_ReuniaoEncarregadoEducacao", " INT NULL ")
            campos.Add("FK_Aluno", " INT NULL ")

            ' Actualiza_2012_11_30 renames this table's FK_ReuniaoEncarregadoEducacao column, so
            ' the two steps must run in this order.
            CriaTabela("M_AlunosBlocosReuniaoEncarregadoEducacao", campos)

        End Sub

        ''' <summary>
        ''' This renames a column of the table created in Actualiza_2012_11_29, so it must run after
        ''' that step.
        ''' </summary>
        Private Sub Actualiza_2012_11_30_13_10_00()
            Me.AlteraNomeCampoNaTabela("M_AlunosBlocosReuniaoEncarregadoEducacao", "FK_ReuniaoEncarregadoEducacao", "FK_BlocoReuniaoEncarregadoEducacao")
        End Sub

        Private Sub Actualiza_2012_12_04_12_00_00()
            ' The result is ignored, so a failure here does not stop later steps.
            CriaCampo("Observacoes", "A_LinhasApoio", "Varchar(2000)")

        End Sub

        ''' <summary>
        ''' Creates the punctuality tables, seeds the types table and adds an exception flag column.
        ''' </summary>
        Private Sub Actualiza_2012_12_07_10_40_00(versao As String)
            Dim camposProfessorSumarioPontualidade As New Dictionary(Of String, String)
            camposProfessorSumarioPontualidade.Add("FK_ProfessorSumario", "INT")
            camposProfessorSumarioPontualidade.Add("HoraInicio", "VARCHAR(50)")
            camposProfessorSumarioPontualidade.Add("HoraTermo", "VARCHAR(50)")
            camposProfessorSumarioPontualidade.Add("FK_TipoPontualidadeSumario", "INT")
            ' These types have no NULL clause, unlike the " INT NULL " strings in other steps, so
            ' the column definitions come down to whatever CriaTabela does with the bare type.
            CriaTabela("P_ProfessorSumarioPontualidade", camposProfessorSumarioPontualidade)

            Dim camposTipoPontualidadeSumario As New Dictionary(Of String, String)
            camposTipoPontualidadeSumario.Add("Abreviatura", "VARCHAR(50)")
            camposTipoPontualidadeSumario.Add("Descricao", "VARCHAR(255)")
            ' The types table must exist before the three InsereTipoPontualidade calls below,
            ' which write into it.
            CriaTabela("P_TipoPontualidadeSumario", camposTipoPontualidadeSumario)

            ' The three punctuality types share the same CreatedBy user, built from versao.
            Dim utilizador As String = "GALMELIO+AZ " + versao
            ' The three types are identified by the abbreviations FH, FHE and DH.
            InsereTipoPontualidade("FH", "Fora da Hora", utilizador)
            InsereTipoPontualidade("FHE", "Fora da Hora com exceção", utilizador)
            InsereTipoPontualidade("DH", "Dentro da Hora", utilizador)

            ' This column goes on M_OfertaCurricular, not on either of the new tables.
            CriaCampo("ExcepcaoPontualidade", "M_OfertaCurricular", "BIT")

        End Sub

        Private Sub Actualiza_2012_12_13_16_10_00()
            ' Only the name of subject 9 changes. Its id stays the same.
            CorrigeNomeDisciplina(9, "Área de Projeto")
        End Sub

        ''' <summary>
        ''' Removes duplicate enrolment lines for AnoLectivo 2012 and FK_Ano 14, 15 and 16. The same
        ''' joins text serves as the filter for both the backup copy and the delete.
        ''' </summary>
        Private Sub Actualiza_2012_12_17_19_00_00()
            Dim joins = "from M_Matricula " +
"join M_LinhaMatricula on PK_Matricula = FK_Matricula " +
"join M_Turma on FK_Turma = PK_Turma " +
"left join M_MatriculaFalta f on PK_LinhaMatricula = f.FK_LinhaMatricula " +
"left join M_LinhaMatriculaNotas n on PK_LinhaMatricula = n.FK_LinhaMatricula " +
"where AnoLectivo = 2012 and FK_Ano in (14, 15, 16)  " +
"and PK_LinhaMatricula not in ( " +
"select min(PK_LinhaMatricula)  " +
"from M_Matricula " +
"join M_LinhaMatricula on PK_Matricula = FK_Matricula " +
"join M_Turma on FK_Turma = PK_Turma " +
"where AnoLectivo = 2012 and FK_Ano in (14, 15, 16) " +
"group by PK_Matricula, fk_ofertaturno " +
"having COUNT(PK_LinhaMatricula) > 1) and  " +
"(cast(FK_Aluno as varchar) + '#'+ cast(fk_ofertaturno as varchar) in ( " +
"select cast(FK_Aluno as varchar) + '#'+ cast(fk_ofertaturno as varchar) as XX " +
"from M_Matricula " +
"join M_LinhaMatricula on PK_Matricula = FK_Matricula " +
"join M_OfertaTurno on FK_OfertaTurno = PK_OfertaTurno " +
"join M_OfertaCurricular o on FK_OfertaCurricular = PK_OfertaCurricular " +
"join M_Turma on o.FK_Turma = PK_Turma " +
"join C_MatrizCurricular on FK_MatrizCurricular = PK_MatrizCurricular " +
"where AnoLectivo = 2012 and FK_Ano in (14, 15, 16) " +
"group by PK_Matricula, FK_Aluno, fk_ofertaturno " +
"having COUNT(fk_ofertaturno) > 1)) " +
"and PK_MatriculaFalta is null  " +
"and (FK_AvaliacaoQuantitativaQualitativa1Periodo is null or FK_AvaliacaoQuantitativaQualitativa1Periodo = 0) " +
"and (FK_AvaliacaoQuantitativaQualitativa2Periodo is null or FK_AvaliacaoQuantitativaQualitativa2Periodo = 0) " +
"and (FK_AvaliacaoQuantitativaQualitativa3Periodo is null or FK_AvaliacaoQuantitativaQualitativa3Periodo = 0) " +
"and (FK_Alinea1Periodo is null or FK_Alinea1Periodo = 0) " +
"and (FK_Alinea2Periodo is null or FK_Alinea2Periodo = 0) " +
"and (FK_Alinea3Periodo is null or FK_Alinea3Periodo = 0) "

            ' SELECT INTO creates the backup table, so this step fails if
            ' tmp_RegistoApagadosSecundarioLinhaMatricula already exists. It must run before the
            ' delete, because afterwards the same filter no longer matches those rows.
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "select M_LinhaMatricula.* into tmp_RegistoApagadosSecundarioLinhaMatricula " + joins, 0)
            ' In a DELETE with a FROM clause only M_LinhaMatricula rows are removed. The joined
            ' tables are read only to filter.
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "delete M_LinhaMatricula " + joins, 0)
        End Sub

        ''' <summary>
        ''' The bare Catch swallows any error from the first statement and then tries a plain
        ''' three-column index with the same name. If the index already exists, the second statement
        ''' fails as well, and that error is not caught.
        ''' </summary>
        Private Sub Actualiza_2013_01_04_19_15_00()
            Try
                ' In this form DataFalta is the only key column, and FK_TipoFalta and
                ' FK_LinhaMatricula are carried as included columns.
                SQL.X(SubsonicProviderHelpers.Basico, "CREATE NONCLUSTERED INDEX Idx_M_MatriculaFalta_DataFalta_FK_TipoFalta_FK_LinhaMatricula ON M_MatriculaFalta (DataFalta) INCLUDE (FK_TipoFalta, FK_LinhaMatricula)", SQL.EmptyParam)
            Catch
                ' The fallback keys the index on all three columns in ascending order and keeps
                ' the same index name.
                SQL.X(SubsonicProviderHelpers.Basico, "CREATE NONCLUSTERED INDEX Idx_M_MatriculaFalta_DataFalta_FK_TipoFalta_FK_LinhaMatricula ON M_MatriculaFalta (DataFalta ASC, FK_TipoFalta ASC, FK_LinhaMatricula ASC)", SQL.EmptyParam)
            End Try
        End Sub

        Private Sub Actualiza_2013_01_09_19_15_00(versao As String)
            ' Subject 414 is created before the secondary types check and does not depend on its
            ' outcome.
            CriaNovasDisciplinas(414, "Introdução à Informática", "Int. à Informática", "I.I.", 1)

            ' In this step the quotes are part of utilizador itself, unlike Actualiza_2012_11_28,
            ' where the SQL text adds them.
            Dim utilizador As String = "'GALMELIO+AZ " + Replace(versao, "'", "''") + "'"


            ' The query matches the three designations exactly, including the accent in
            ' Específica.
            Dim sqlCheck As String = "SELECT * FROM C_TipoDisciplinaSecundario WHERE Designacao IN ('Geral', " +
                                     "'Específica', 'Técnica')"

            ' Only the first table of the data set is read, and only its row count is used.
            Dim dados As DataTable = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sqlCheck).Tables(0)

            ' The three types are inserted only when none of them exist. If one or two are already
            ' present, nothing is inserted.
            If dados.Rows.Count = 0 Then
                sqlCheck = "INSERT INTO C_TipoDisciplinaSecundario (Designacao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES"

                ' sqlCheck is reused as the INSERT prefix, so the three statements run as a single
                ' batch.
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, sqlCheck + " ('Geral', GETDATE(), " + utilizador + ", GETDATE(), " + utilizador + "); " + sqlCheck + " ('Específica', GETDATE(), " + utilizador + ", GETDATE(), " + utilizador + "); " + sqlCheck + " ('Técnica', GETDATE(), " + utilizador + ", GETDATE(), " + utilizador + "); ", 0)
            End If
        End Sub

        Private Sub Actualiza_2013_01_29_11_00_00(versao As String)
            ' The reset to 0 applies to every row, but it runs only when CriaCampo returns True. A
            ' rerun therefore does not overwrite values set later.
            If CriaCampo("UsaValidacaoIp", "C_ConfiguracaoSumarioTurma", "BIT") Then
                ' Setting every row to 0 means the new flag starts off for all configurations,
                ' with no row left null.
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, " UPDATE C_ConfiguracaoSumarioTurma SET UsaValidacaoIp = 0 ", 0)
            End If


            ' Defines the D_GamaIPs columns. The seed row below fills every one of them except
            ' Descricao.
            Dim campos As New Dictionary(Of String, String)
            campos.Add("FK_Escola", "INT")
            campos.Add("IPParte_I_II_III", "VARCHAR(50)")
            campos.Add("IPParte_IV_Inicio", "VARCHAR(50)")
            campos.Add("IPParte_IV_Fim", "VARCHAR(50)")
            campos.Add("Descricao", "VARCHAR(1000)")
            campos.Add("IPFixo", "BIT")
            ' The quotes are part of utilizador, as in Actualiza_2013_01_09, so the INSERT text
            ' inserts it without adding its own.
            Dim utilizador As String = "'GALMELIO+AZ " + Replace(versao, "'", "''") + "'"

            ' The seed row is inserted only for a newly created table, so a rerun does not add it
            ' twice.
            If CriaTabela("D_GamaIPs", campos) Then
                ' The row sets FK_Escola 1, the prefix '127.0.0', 0 and 255 for the two
                ' fourth-part columns, and IPFixo 1.
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "INSERT INTO D_GamaIPs (FK_Escola, IPParte_I_II_III, IPParte_IV_Inicio, IPParte_IV_Fim, IPFixo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, '127.0.0', 0, 255, 1, GETDATE(), " + utilizador + ", GETDATE(), " + utilizador + ")", 0)
            End If
        End Sub

        Private Sub Actualiza_2013_02_15_19_00_00()
            ' Each result is ignored, so all three flags are attempted independently.
            CriaCampo("Publicar1PIntercalar", "C_ConfiguracaoAvaliacaoTurma", "BIT")
            CriaCampo("Publicar2PIntercalar", "C_ConfiguracaoAvaliacaoTurma", "BIT")
            CriaCampo("Publicar3PIntercalar", "C_ConfiguracaoAvaliacaoTurma", "BIT")
        End Sub

        Private Sub Actualiza_2013_02_26_16_00_00()
            ' This is an INT column rather than a BIT like the other configuration flags, so it
            ' can hold more than two values.
            CriaCampo("CalcularFaltasCEFPorCurso", "C_ConfiguracaoSumarioTurma", "INT")
        End Sub

        Private Sub Actualiza_2013_02_27_17_00_00()
            ' Only a program user type is added. No table or column changes in this step.
            CriaNovoTipoUtilizadorPrograma("Docente Educação Especial")
        End Sub

        Private Sub Actualiza_2013_02_28_17_40_00(versao As String)
            ' The quotes are part of user, so the UPDATE text inserts it bare after "ModifiedBy =
            ' ".
            Dim user As String = "'GALMELIO+AZ " + Replace(versao, "'", "''") + "'"

            ' The backfill and the new assessment rows run only when CriaCampo returns True, so
            ' they are not repeated on a rerun.
            If CriaCampo("Oficial", "D_TabelaAvaliacaoQuantitativaQualitativa", "BIT") Then
                ' Only rows with a null Oficial are touched. FK_TipoAvaliacao 5 becomes 0, and
                ' every other value becomes 1.
                SQL.X(SubsonicProviderHelpers.Basico, "UPDATE D_TabelaAvaliacaoQuantitativaQualitativa " + _
                      "SET Oficial = CASE WHEN (FK_TipoAvaliacao = 5) THEN 0 ELSE 1 END, " + _
                      "ModifiedBy = " & user & ", " + _
                      "ModifiedOn = GETDATE() " + _
                      "WHERE Oficial IS NULL", SQL.EmptyParam)

                ' The same array of ciclos is passed to each of the four inserts below.
                Dim TodosCiclosDoSecundario = {1, 2, 3, 4, 14, 15, 16, 17}

                ' Rows 10 to 13 take order values 1 to 4, and only the first passes False. Each
                ' call receives versao itself rather than the quoted user string.
                InsereAvaliacao(10, "I", "Insuficiente", 5, False, 1, versao, TodosCiclosDoSecundario)
                InsereAvaliacao(11, "S", "Suficiente", 5, True, 2, versao, TodosCiclosDoSecundario)
                InsereAvaliacao(12, "B", "Bom", 5, True, 3, versao, TodosCiclosDoSecundario)
                InsereAvaliacao(13, "MB", "Muito Bom", 5, True, 4, versao, TodosCiclosDoSecundario)
            End If

            ' This column on C_Curso is attempted whether or not Oficial was created above.
            CriaCampo("FK_ProfessorDirectorCurso", "C_Curso", "INT")
        End Sub

        Private Sub Actualiza_2013_03_05_15_10_00(versao As String)
            ' Because it sets a fixed 0, this step also covers rows inserted after
            ' Actualiza_2013_02_28 that still have a null Oficial.
            Dim user As String = "'GALMELIO+AZ " + Replace(versao, "'", "''") + "'"
            ' Every row still null at this point becomes 0, regardless of FK_TipoAvaliacao, unlike
            ' the CASE in Actualiza_2013_02_28.
            SQL.X(SubsonicProviderHelpers.Basico, "UPDATE D_TabelaAvaliacaoQuantitativaQualitativa " + _
                      "SET Oficial = 0, " + _
                      "ModifiedBy = " & user & ", " + _
                      "ModifiedOn = GETDATE() " + _
                      "WHERE Oficial IS NULL", SQL.EmptyParam)
        End Sub

        Private Sub Actualiza_2013_03_12_13_00_00(versao As String)
            Dim user As String = "'GALMELIO+AZ " + Replace(versao, "'", "''") + "'"
            ' The CEI backfill runs only when the column is newly created, so values set after the
            ' first run are not recomputed.
            If CriaCampo("CEI", "M_Matricula", "BIT") Then
                '1-13, 18-23,39-41
                Dim nivelsCEI = ForXtoY(1, 13)
                ' The three ranges are appended to one list, which String.Join below writes out as
                ' the comma-separated IN list.
                nivelsCEI.AddRange(ForXtoY(18, 23))
                nivelsCEI.AddRange(ForXtoY(39, 41))
                ' CEI is 1 only when the nivel is in the list and both flags are non-zero. A null
                ' flag makes the comparison unknown, so the CASE falls to ELSE 0. Only 2012
                ' enrolments whose CEI is still null are changed.
                SQL.X(SubsonicProviderHelpers.Basico, "UPDATE M_Matricula " + _
                       "SET CEI = (CASE WHEN (FK_Nivel IN (" + [String].Join(Of Integer)(", ", nivelsCEI) + ") AND CurriculoAlternativo <> 0 AND AlunoComNEE <> 0) THEN 1 ELSE 0 END), " + _
                       "ModifiedBy = " & user & ", " + _
                       "ModifiedOn = GETDATE() " + _
                       "FROM M_Matricula " + _
                      " JOIN M_Turma ON FK_Turma = PK_Turma " + _
                       "WHERE CEI IS NULL AND AnoLectivo = 2012", SQL.EmptyParam)
            End If
        End Sub

        Private Sub Actualiza_2013_03_13_20_30_00(versao As String)
            ' The ciclos are 1–4, 6–17 and 26, 17 values in all. Ciclo 5 and 18–25 are left out.
            Dim allCiclosExceptoEPrimario As New List(Of Integer)
            ' ToArray is called at each InsereAvaliacao call, so each call receives its own copy
            ' of the ciclos.
            allCiclosExceptoEPrimario.AddRange(ForXtoY(1, 4))
            allCiclosExceptoEPrimario.AddRange(ForXtoY(6, 17))
            allCiclosExceptoEPrimario.Add(26)

            ' Rows 14 to 17 follow the pattern of rows 10 to 13 in Actualiza_2013_02_28: order
            ' values 1 to 4, with only the first passing False.
            InsereAvaliacao(14, "NS", "Não Satisfaz", 5, False, 1, versao, allCiclosExceptoEPrimario.ToArray)

            InsereAvaliacao(15, "S", "Satisfaz", 5, True, 2, versao, allCiclosExceptoEPrimario.ToArray)
            InsereAvaliacao(16, "SB", "Satisfaz Bem", 5, True, 3, versao, allCiclosExceptoEPrimario.ToArray)
            InsereAvaliacao(17, "SMB", "Satisfaz Muito Bem", 5, True, 4, versao, allCiclosExceptoEPrimario.ToArray)
        End Sub

        Private Sub Actualiza_2013_03_15_12_00_00()
            ' As in Actualiza_2013_02_27, only a program user type is added.
            CriaNovoTipoUtilizadorPrograma("Consulta Turmas")
        End Sub
    End Class
End Namespace
