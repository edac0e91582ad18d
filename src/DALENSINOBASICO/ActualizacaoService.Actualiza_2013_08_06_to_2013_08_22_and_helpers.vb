' Two dated update steps and the helper methods they share, all writing catalogue rows (courses,
' curricular matrices, per-year distributions, evaluation entries, punctuality types, log lines)
' through SQL built as text against the Basico connection. Most helpers look for an existing row
' before inserting, which lets the same step run again without duplicating data. Curricula are
' built in a fixed chain: the course row first, then a matrix row per discipline, then the row
' linking that matrix to a component type, then one distribution row per school year. New keys are
' found by re-reading the table after each insert rather than being returned by the insert itself.
Imports System.Collections.Generic
Imports System.Linq
Imports System.Web
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports LorroTix.SubSonicHelper.ConnString
Imports ServiceStack.Text
Imports System.Configuration.ConfigurationManager


Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data.Common
Imports System.Security.Cryptography
Imports System.Web.Configuration


Namespace LorroTix.DALENSINOBASICO


Partial Public Class ActualizacaoService

    ''' <summary>
    ''' Creates three disciplines and then two courses with their curricula. The disciplines must
    ''' exist first, because the matrix calls below reference their ids: 523 and 524 for the first
    ''' course, and 524 and 525 for the second. Each course's matrices are written only when
    ''' CriaCurriculosCEF returns True.
    ''' </summary>
    Private Sub Actualiza_2013_08_06_12_00_00()

        'Notas Alteração: Criadas 3 novas disciplina de carater técnico artistico
        CriaNovasDisciplinas(523, "Práticas Oficinais", "Pra. Ofic.", "PO", 1)
        CriaNovasDisciplinas(524, "Tecnologia e Processos", "Tec. Proc.", "TP", 1)
        CriaNovasDisciplinas(525, "Electricidade e Electronica", "Elec. Elec.", "EE", 1)

        'Produção - 2015-03-11 09:00
        'Criado novo curso técnico


        '********************************************************************************************
        '* Mecatrónica Automóvel
        '********************************************************************************************
        If CriaCurriculosCEF("Mecatrónica Automóvel (Escola Modelo)", "Técnico/a de Mecatrónica Automóvel",
                             15, 368, 23, 52507, 2, 0) = True Then

            ' A fresh list for this course, passed to every matrix call below, so anything the
            ' callee adds is shared across all of this course's disciplines.
            Dim Ticks As New List(Of Double)
            ' Matches the fourth argument passed to CriaCurriculosCEF above. The matrix rows must
            ' point at that same course id.
            Dim idCurso As Integer = 368

            '551 (168)	4.º 5.º e 6.º	LP (Português) 	        Sociocultural	LCC
            CriaMatrizEDistribuicaoCurricular(idCurso, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, Ticks)

            '473 (13)	    	    ING (Inglês)	                    Sociocultural	LCC
            CriaMatrizEDistribuicaoCurricular(idCurso, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, Ticks)
            '474 (14)	 	    ALE (Alemão)	                        Sociocultural	LCC
            CriaMatrizEDistribuicaoCurricular(idCurso, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, Ticks)
            '475 (15)	 	    ESP (Espanhol) 	                        Sociocultural	LCC
            CriaMatrizEDistribuicaoCurricular(idCurso, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, Ticks)
            '476 (16)	 	    FRA (Francês)	                        Sociocultural	LCC
            CriaMatrizEDistribuicaoCurricular(idCurso, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, Ticks)

            '566 (340)	    4.º 5.º e 6.º	EMRC	                    Sociocultural	C&S
            CriaMatrizEDistribuicaoCurricular(idCurso, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, Ticks)
            '487 (71)	    4.º 5.º e 6.º	DPIE (EDIP**)***        Sociocultural	C&S
            CriaMatrizEDistribuicaoCurricular(idCurso, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, Ticks)
            '489 (73)	    4.º 5.º e 6.º	EDE	                    Sociocultural	C&S
            CriaMatrizEDistribuicaoCurricular(idCurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, Ticks)
            '478 (20)	    4.º 5.º e 6.º	Ed. Física	            Sociocultural	C&S
            CriaMatrizEDistribuicaoCurricular(idCurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, Ticks)

            '556 (65)	4.º 5.º e 6.º	Matemática Aplicada às Ciências S.	    Cientifica	CA
            CriaMatrizEDistribuicaoCurricular(idCurso, 65, 0, "Cientifica", "Ciências Aplicadas", 192, Ticks)
            '610 (190)	4.º 5.º e 6.º	Física	                                Cientifica	CA
            CriaMatrizEDistribuicaoCurricular(idCurso, 190, 0, "Cientifica", "Ciências Aplicadas", 96, Ticks)
            '611 (191)	4.º 5.º e 6.º	Química	                                Cientifica	CA
            CriaMatrizEDistribuicaoCurricular(idCurso, 191, 0, "Cientifica", "Ciências Aplicadas", 96, Ticks)

            '626 (523)	5.º e 6.º	        Práticas Oficinais	                Tecnológica	TE
            CriaMatrizEDistribuicaoCurricular(idCurso, 523, 0, "Tecnológica", "Tecnologias Específicas", 609, Ticks)
            '627 (524)	        6.º	        Tecnologia e Processos	            Tecnológica	TE
            CriaMatrizEDistribuicaoCurricular(idCurso, 524, 0, "Tecnológica", "Tecnologias Específicas", 498, Ticks)
            '586 (129)	4.º 5.º e 6.º	Geometria Descritiva A *	            Tecnológica	TE
            CriaMatrizEDistribuicaoCurricular(idCurso, 129, 0, "Tecnológica", "Tecnologias Específicas", 125, Ticks)

            '1337      	                Estágio**	                            Tecnológica	TE


        End If

        '********************************************************************************************
        '* Instalações Electricas
        '********************************************************************************************
        If CriaCurriculosCEF("Instalações Electricas (Escola Modelo)", "Técnico/a de Instalações Electricas",
                             12, 369, 23, 52507, 2, 0) = True Then

            ' A separate list from the first course's, so nothing accumulated for course 368
            ' reaches course 369.
            Dim Ticks As New List(Of Double)
            ' Matches the fourth argument of the CriaCurriculosCEF call for this course.
            Dim idCurso As Integer = 369

            '551 (168)	4.º 5.º e 6.º	LP (Português) 	        Sociocultural	LCC
            CriaMatrizEDistribuicaoCurricular(idCurso, 168, 0, "Sociocultural", "Línguas, Cultura e Comunicação", 192, Ticks)

            '473 (13)	    	    ING (Inglês)	                    Sociocultural	LCC
            CriaMatrizEDistribuicaoCurricular(idCurso, 13, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, Ticks)
            '474 (14)	 	    ALE (Alemão)	                        Sociocultural	LCC
            CriaMatrizEDistribuicaoCurricular(idCurso, 14, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, Ticks)
            '475 (15)	 	    ESP (Espanhol) 	                        Sociocultural	LCC
            CriaMatrizEDistribuicaoCurricular(idCurso, 15, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, Ticks)
            '476 (16)	 	    FRA (Francês)	                        Sociocultural	LCC
            CriaMatrizEDistribuicaoCurricular(idCurso, 16, 21, "Sociocultural", "Línguas, Cultura e Comunicação", 96, Ticks)

            '566 (340)	    4.º 5.º e 6.º	EMRC	                    Sociocultural	C&S
            CriaMatrizEDistribuicaoCurricular(idCurso, 340, 0, "Sociocultural", "Cidadania e Sociedade", 21, Ticks)
            '487 (71)	    4.º 5.º e 6.º	DPIE (EDIP**)***        Sociocultural	C&S
            CriaMatrizEDistribuicaoCurricular(idCurso, 71, 0, "Sociocultural", "Cidadania e Sociedade", 21, Ticks)
            '489 (73)	    4.º 5.º e 6.º	EDE	                    Sociocultural	C&S
            CriaMatrizEDistribuicaoCurricular(idCurso, 73, 0, "Sociocultural", "Cidadania e Sociedade", 30, Ticks)
            '478 (20)	    4.º 5.º e 6.º	Ed. Física	            Sociocultural	C&S
            CriaMatrizEDistribuicaoCurricular(idCurso, 20, 0, "Sociocultural", "Cidadania e Sociedade", 90, Ticks)

            '556 (65)	4.º 5.º e 6.º	Matemática Aplicada às Ciências S.	    Cientifica	CA
            CriaMatrizEDistribuicaoCurricular(idCurso, 65, 0, "Cientifica", "Ciências Aplicadas", 192, Ticks)
            '610 (190)	4.º 5.º e 6.º	Física	                                Cientifica	CA
            CriaMatrizEDistribuicaoCurricular(idCurso, 190, 0, "Cientifica", "Ciências Aplicadas", 96, Ticks)
            '611 (191)	4.º 5.º e 6.º	Química	                                Cientifica	CA
            CriaMatrizEDistribuicaoCurricular(idCurso, 191, 0, "Cientifica", "Ciências Aplicadas", 96, Ticks)

            '625         	    5.º e 6.º	Tecnologia e Processos	            Tecnológica	TE
            CriaMatrizEDistribuicaoCurricular(idCurso, 524, 0, "Tecnológica", "Tecnologias Específicas", 423, Ticks)
            '874 (456)  	    5.º e 6.º	Desenho Técnico A *	                Tecnológica	TE
            CriaMatrizEDistribuicaoCurricular(idCurso, 456, 0, "Tecnológica", "Tecnologias Específicas", 232, Ticks)
            '814 (423)          5.º e 6.º	Desenho Projectivo *	            Tecnológica	TE
            CriaMatrizEDistribuicaoCurricular(idCurso, 423, 0, "Tecnológica", "Tecnologias Específicas", 166, Ticks)
            '628 (525)  	    4.º 5.º e 6.º	Elétricidade e Eletrónica A *	    Tecnológica	TE
            CriaMatrizEDistribuicaoCurricular(idCurso, 525, 0, "Tecnológica", "Tecnologias Específicas", 411, Ticks)

            '2070      	                Estágio	                            Tecnológica	TE

        End If


    End Sub

    ''' <summary>
    ''' Runs CriaCampo before the loop that writes the Manuais column of M_Manual. It then creates
    ''' the M_MatriculaRefeicoes table with a registration key and five weekday integer columns.
    ''' </summary>
    Private Sub Actualiza_2013_08_22_12_00_00()

        'Notas Alteração: Manuais quatro novos campos
        'Produção - 2016-02-10 09:00 
        'Alterar tabela de Manuais
        CriaCampo("Manuais", "M_Manual", "text")

        'Notas Alteração: Manuais que existem
        Dim oD As DataTable = SQL.Q(SubsonicProviderHelpers.Basico, "select PK_Manual ,Titulo ,ISBN13,Editora ,Autores ,Preco from M_Manual where ISBN13 is not null and Titulo is not null ", SQL.EmptyParam)
        ' The select only returns manuals that have both an ISBN13 and a Titulo. Each row is
        ' handled on its own.
        For Each item In oD.Rows
            ' Wraps the single manual in a one-element list, so the stored JSON is an array, for
            ' example [{"Titulo":...}], rather than a bare object.
            Dim lManuais As List(Of ManuaisEscolares.Manual) = {New ManuaisEscolares.Manual With {.Autores = item("Autores"),
                                                                                                  .Editora = item("Editora"),
                                                                                                  .ISBN = item("ISBN13"),
                                                                                                  .Preco = item("Preco"),
                                                                                                  .Titulo = item("Titulo")
                                                                                                  }}.ToList
            ' The JSON text is placed inside single quotes in the statement, so it is escaped
            ' first. PK_Manual is appended unquoted as a number.
            SQL.X(SubsonicProviderHelpers.Basico, "update M_Manual  " &
                  " set Manuais = '" & lManuais.ToJson.EscapeToSql & "'" &
                  " where PK_Manual = " & item("PK_Manual"), SQL.EmptyParam)
        Next

        'Notas Alteração: Criada nova tabela para marcar as refeições feitas pelos alunos 
        'Produção - 2014-01-10 12:00 
        Dim dCampos As New Dictionary(Of String, String)
        ' Maps each column name to the SQL type given to CriaTabela. FK_Matricula comes first,
        ' followed by one integer column per weekday from Monday to Friday.
        dCampos("FK_Matricula") = "int"
        dCampos("RefeicaoSegunda") = "int "
        dCampos("RefeicaoTerca") = "int "
        dCampos("RefeicaoQuarta") = "int "
        dCampos("RefeicaoQuinta") = "int "
        dCampos("RefeicaoSexta") = "int "
        CriaTabela("M_MatriculaRefeicoes", dCampos)
    End Sub

    ''' <summary>
    ''' Creates an artistic course and returns its PK_Curso. It returns -1 when a course with the
    ''' same Codigo_Interno already exists, so callers can skip building its matrices. The escola,
    ''' level, evaluation type and start year are fixed values.
    ''' </summary>
    Private Function CriaCursoArtistico(ByVal codInterno As String, ByVal nome As String) As Integer
        Dim sqlCmd, sqlCheck As String
        Dim rDv As DataTable

        ' Single quotes are doubled so the code stays inside the literal: O'A becomes 'O''A'. The
        ' same text is reused after the insert.
        sqlCheck = "SELECT PK_Curso FROM C_Curso WHERE Codigo_Interno = '" & Replace(codInterno, "'", "''") & "'"
        rDv = GetDataSet(SubsonicProviderHelpers.Basico, sqlCheck).Tables(0)

        ' Any existing row with this code stops the method before the insert, so Codigo_Interno is
        ' never duplicated by this helper.
        If (rDv.Rows.Count > 0) Then
            Return -1
        End If

        sqlCmd = "INSERT INTO C_Curso (Nome, Abreviatura, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, " & _
                                    "ModifiedBy, DecretoLei, FK_NivelEnsino, CursoOficial, FK_TipoAvaliacao, " & _
                                    "FK_CEFAreaFormacao, Codigo_Interno, SaidaProfissional, CurriculoAcores, AnoLectivoInicio, AnoLectivoFim) " & _
             "VALUES ('" & Replace(nome, "'", "''") & "', '', 1, GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ', " & _
                     "'', 5, 1, 2, " & _
                     "0, '" & Replace(codInterno, "'", "''") & "', '', 0, 2007, 0)"
        ' The insert does not return the new key. It is fetched by re-running the check query
        ' below.
        ExecuteSQL(SubsonicProviderHelpers.Basico, sqlCmd, 0)

        ' Because the earlier check found no row, the only row this query can now return is the
        ' one just inserted.
        rDv = GetDataSet(SubsonicProviderHelpers.Basico, sqlCheck).Tables(0)

        ' The first column of the first row is PK_Curso. It is converted implicitly to Integer on
        ' return.
        Return rDv.Rows(0)(0)
    End Function

    ''' <summary>
    ''' Adds one discipline to an artistic course's matrix. It writes the matrix row, its link to
    ''' component type idComponente, and one distribution row per entry in nAnos, taking each year's
    ''' load from lCargas in the same position. It returns early when the same course, discipline,
    ''' group and component combination already exists.
    ''' </summary>
    Private Sub CriaMatrizArtistico(ByVal idCurso As Integer, ByVal ordem As Integer, ByVal idDisciplina As Integer, ByVal idComponente As String, ByVal idGrupo As Integer, ByVal nAnos As List(Of Integer), ByVal lCargas As List(Of Integer))
        Dim sqlCmd As String
        Dim nAno As Integer
        Dim categoria As String = ""
        Dim rDv As DataTable
        Dim idMatriz As Integer
        Dim nOrdem As Integer

        ' The existence check joins through the correspondence table. A matrix row only counts as
        ' present once it has been linked to this component type.
        sqlCmd = "SELECT PK_MatrizCurricular FROM C_MatrizCurricular " & _
                " JOIN C_CorrespondenciaTipoDisciplinasSecundario ON PK_MatrizCurricular = Fk_MatrizCurricular " & _
               "WHERE FK_Curso = " & idCurso & " AND FK_Disciplina = " & idDisciplina & " AND FK_GrupoOpcaoDisciplinar = " & idGrupo & " AND " & _
                     "FK_TipoDisciplina = " & idComponente
        rDv = GetDataSet(SubsonicProviderHelpers.Basico, sqlCmd).Tables(0)

        ' Makes the method repeatable: a second call with the same arguments inserts nothing.
        If (rDv.Rows.Count > 0) Then Return

        ' idComponente is a String compared with integer cases. Component values come in pairs,
        ' and both values of a pair give the same category text, already quoted for the insert.
        Select Case idComponente
            Case 21, 22 : categoria = "'Geral'"
            Case 23, 24 : categoria = "'Científica'"
            Case 25, 26 : categoria = "'Técnica-Artística'"
            Case 27, 28 : categoria = "''"
        End Select

        ' CargaHorariaTotal is stored as 0. The actual hours go into the per-year distribution
        ' rows written at the end.
        sqlCmd = "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, CreatedOn, CreatedBy, ModifiedOn, " & _
                                              "ModifiedBy, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal, MostraDisciplinaNaPauta, " & _
                                              "DisciplinaActiva, ComplementoCurricular) " & _
               "VALUES (" & idCurso & ", " & ordem & ", " & idDisciplina & ", " & categoria & ", '', GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ', " & _
                      idGrupo & ", 0, 1, 1, 0)"
        ExecuteSQL(SubsonicProviderHelpers.Basico, sqlCmd, 0)

        ' Takes the highest key for this course, discipline and group, which is the row just
        ' inserted while keys increase.
        rDv = GetDataSet(SubsonicProviderHelpers.Basico, "SELECT MAX(PK_MatrizCurricular) FROM C_MatrizCurricular " & _
                                               "WHERE FK_Curso = " & idCurso & " AND FK_Disciplina = " & idDisciplina & " AND " & _
                                                     "FK_GrupoOpcaoDisciplinar = " & idGrupo).Tables(0)
        idMatriz = rDv.Rows(0)(0)

        ' Writes the link that the check at the top of the method looks for, so later calls find
        ' this matrix and return early.
        sqlCmd = "INSERT INTO C_CorrespondenciaTipoDisciplinasSecundario (Fk_MatrizCurricular, Fk_TipoDisciplina, " & _
                                                                      "CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
               "VALUES (" & idMatriz & ", " & idComponente & ", GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ')"
        ExecuteSQL(SubsonicProviderHelpers.Basico, sqlCmd, 0)

        ' Ordem counts from 1 and also indexes lCargas from 0. With nAnos {10, 11, 12} and lCargas
        ' {4, 4, 3}, the rows get (10, 1, 4), (11, 2, 4) and (12, 3, 3). lCargas must have at
        ' least as many items as nAnos, or the indexer throws.
        nOrdem = 1
        For Each nAno In nAnos
            CriaDistribuicaoArtistico(idMatriz, nAno, nOrdem, lCargas(nOrdem - 1))
            nOrdem += 1
        Next
    End Sub

    ''' <summary>
    ''' Inserts one distribution row for a matrix and year, with escola 1, evaluation type 2, the
    ''' given order and the given weekly load.
    ''' </summary>
    Private Sub CriaDistribuicaoArtistico(ByVal idMatriz As Integer, ByVal idAno As Integer, ByVal ordem As Integer, ByVal carga As Integer)
        Dim sqlCmd As String

        sqlCmd = "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CreatedOn, CreatedBy, ModifiedOn, " & _
                                                    "ModifiedBy, CargaHoraria) " & _
               "VALUES (" & idMatriz & ", 1, " & idAno & ", " & ordem & ", 2, GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ', " & carga & ")"
        ExecuteSQL(SubsonicProviderHelpers.Basico, sqlCmd, 0)
    End Sub

    ''' <summary>
    ''' Same flow as CriaCursoArtistico: it returns -1 when Codigo_Interno exists, otherwise inserts
    ''' the course and re-reads its key. It differs only in the DecretoLei text and the school-year
    ''' range, 1989 to 2004.
    ''' </summary>
    Private Function CriaCurso8904(ByVal codInterno As String, ByVal nome As String) As Integer
        Dim sqlCmd, sqlCheck As String
        Dim rDv As DataTable

        ' Quote doubling keeps codInterno inside the literal. The query is reused after the insert
        ' to find the new key.
        sqlCheck = "SELECT PK_Curso FROM C_Curso WHERE Codigo_Interno = '" & Replace(codInterno, "'", "''") & "'"
        rDv = GetDataSet(SubsonicProviderHelpers.Basico, sqlCheck).Tables(0)

        If (rDv.Rows.Count > 0) Then
            Return -1
        End If

        sqlCmd = "INSERT INTO C_Curso (Nome, Abreviatura, FK_Escola, CreatedOn, CreatedBy, ModifiedOn, " & _
                                    "ModifiedBy, DecretoLei, FK_NivelEnsino, CursoOficial, FK_TipoAvaliacao, " & _
                                    "FK_CEFAreaFormacao, Codigo_Interno, SaidaProfissional, CurriculoAcores, AnoLectivoInicio, AnoLectivoFim) " & _
             "VALUES ('" & Replace(nome, "'", "''") & "', '', 1, GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ', " & _
                     "'DL nº286/89', 5, 1, 2, " & _
                     "0, '" & Replace(codInterno, "'", "''") & "', '', 0, 1989, 2004)"
        ' The key of the new course is not returned by the insert, so the check query is run again
        ' below.
        ExecuteSQL(SubsonicProviderHelpers.Basico, sqlCmd, 0)

        rDv = GetDataSet(SubsonicProviderHelpers.Basico, sqlCheck).Tables(0)

        ' Returns PK_Curso of the row just created; it is the only row matching the code.
        Return rDv.Rows(0)(0)
    End Function

    ''' <summary>
    ''' Same chain as CriaMatrizArtistico: check, matrix row, component link, then distribution. It
    ''' uses its own component-to-category mapping and takes no load list, because every
    ''' distribution row gets a fixed load.
    ''' </summary>
    Private Sub CriaMatriz8904(ByVal idCurso As Integer, ByVal ordem As Integer, ByVal idDisciplina As Integer, ByVal idComponente As String, ByVal idGrupo As Integer, ByVal nAnos As List(Of Integer))
        Dim sqlCmd As String
        Dim nAno As Integer
        Dim categoria As String = ""
        Dim rDv As DataTable
        Dim idMatriz As Integer
        Dim nOrdem As Integer

        ' Existence requires the matrix row and its component link together, the same rule as in
        ' the artistic variant.
        sqlCmd = "SELECT PK_MatrizCurricular FROM C_MatrizCurricular " & _
                " JOIN C_CorrespondenciaTipoDisciplinasSecundario ON PK_MatrizCurricular = Fk_MatrizCurricular " & _
               "WHERE FK_Curso = " & idCurso & " AND FK_Disciplina = " & idDisciplina & " AND FK_GrupoOpcaoDisciplinar = " & idGrupo & " AND " & _
                     "FK_TipoDisciplina = " & idComponente
        rDv = GetDataSet(SubsonicProviderHelpers.Basico, sqlCmd).Tables(0)

        If (rDv.Rows.Count > 0) Then Return

        ' Component 16 maps to Geral; 17, 19 and 20 to Específica; 18 to Técnica. The quoted text
        ' is inserted as is.
        Select Case idComponente
            Case 16 : categoria = "'Geral'"
            Case 17, 19, 20 : categoria = "'Específica'"
            Case 18 : categoria = "'Técnica'"
        End Select

        sqlCmd = "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, CreatedOn, CreatedBy, ModifiedOn, " & _
                                              "ModifiedBy, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal, MostraDisciplinaNaPauta, " & _
                                              "DisciplinaActiva, ComplementoCurricular) " & _
               "VALUES (" & idCurso & ", " & ordem & ", " & idDisciplina & ", " & categoria & ", '', GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ', " & _
                      idGrupo & ", 0, 1, 1, 0)"
        ExecuteSQL(SubsonicProviderHelpers.Basico, sqlCmd, 0)

        ' Recovers the new matrix key as the highest key for the course, discipline and group
        ' combination.
        rDv = GetDataSet(SubsonicProviderHelpers.Basico, "SELECT MAX(PK_MatrizCurricular) FROM C_MatrizCurricular " & _
                                               "WHERE FK_Curso = " & idCurso & " AND FK_Disciplina = " & idDisciplina & " AND " & _
                                                     "FK_GrupoOpcaoDisciplinar = " & idGrupo).Tables(0)
        idMatriz = rDv.Rows(0)(0)

        ' This link is what makes the check at the top skip the discipline on a later run.
        sqlCmd = "INSERT INTO C_CorrespondenciaTipoDisciplinasSecundario (Fk_MatrizCurricular, Fk_TipoDisciplina, " & _
                                                                      "CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
               "VALUES (" & idMatriz & ", " & idComponente & ", GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ')"
        ExecuteSQL(SubsonicProviderHelpers.Basico, sqlCmd, 0)

        ' Order starts at 1 and follows the order of nAnos, so {7, 8, 9} gives orders 1, 2 and 3.
        nOrdem = 1
        For Each nAno In nAnos
            CriaDistribuicao8904(idMatriz, nAno, nOrdem)
            nOrdem += 1
        Next
    End Sub

    ''' <summary>
    ''' Same row as CriaDistribuicaoArtistico, but CargaHoraria is always 1.
    ''' </summary>
    Private Sub CriaDistribuicao8904(ByVal idMatriz As Integer, ByVal idAno As Integer, ByVal ordem As Integer)
        Dim sqlCmd As String

        sqlCmd = "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CreatedOn, CreatedBy, ModifiedOn, " & _
                                                    "ModifiedBy, CargaHoraria) " & _
               "VALUES (" & idMatriz & ", 1, " & idAno & ", " & ordem & ", 2, GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ', 1)"
        ExecuteSQL(SubsonicProviderHelpers.Basico, sqlCmd, 0)
    End Sub

    ''' <summary>
    ''' Builds the CreatedBy text for a version: By("x") gives "INOVAR+AZ x".
    ''' </summary>
    Private Function By(ByVal version As String) As String
        Return "INOVAR+AZ {0}".FormatWith(version)
    End Function
    ''' <summary>
    ''' Writes a D_Log row with IP 127.0.0.1. Quotes are doubled in all three inputs before
    ''' substitution, because FormatWith places them inside quoted literals. CreatedBy carries the
    ''' version the same way By does.
    ''' </summary>
    Private Sub SetLog(ByVal tipo As String, ByVal descricao As String, ByVal versao As String)
        SQL.X(conn:=SubsonicProviderHelpers.Basico, Sql:="INSERT INTO D_Log (IP, Tipo, Descricao, CreatedOn, CreatedBy) " &
                                               "VALUES ('127.0.0.1', '{0}', '{1}', GETDATE(), 'INOVAR+AZ {2}')".FormatWith(Replace(tipo, "'", "''"), Replace(descricao, "'", "''"), Replace(versao, "'", "''")), P:=SQL.EmptyParam)
    End Sub
    ''' <summary>
    ''' Returns the integers from x to y inclusive: ForXtoY(3, 5) gives {3, 4, 5}. When x is greater
    ''' than y the loop does not run and the list is empty.
    ''' </summary>
    Private Function ForXtoY(ByVal x As Integer, ByVal y As Integer) As List(Of Integer)
        Dim lista = New List(Of Integer)
        For i As Integer = x To y
            lista.Add(i)
        Next
        Return lista
    End Function
    ''' <summary>
    ''' Inserts one evaluation scale entry with an explicit key and then links it to each level in
    ''' fkNivelEnsino. It returns immediately when an entry with that key exists, and in that case
    ''' no links are added either. With no levels passed, only the entry is written.
    ''' </summary>
    Private Sub InsereAvaliacao(pk As Integer, ByVal valor As String, ByVal descricao As String, ByVal fkTipoAvaliacao As Integer, ByVal positiva As Boolean, ByVal ordem As Integer, ByVal versao As String, ParamArray fkNivelEnsino As Integer())
        Dim criadoPor As String
        Using dt = SQL.Q(SubsonicProviderHelpers.Basico, "SELECT PK_TabelaAvaliacaoQuantitativaQualitativa FROM D_TabelaAvaliacaoQuantitativaQualitativa WHERE PK_TabelaAvaliacaoQuantitativaQualitativa = " & pk, SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Return
        End Using

        ' Kept quoted and escaped once, then reused for the entry insert and for every link row.
        criadoPor = "'INOVAR+AZ " & Replace(versao, "'", "''") & "'"
        ' IDENTITY_INSERT ON is sent in the same batch as the insert so the explicit key can be
        ' written into the identity column.
        SQL.X(conn:=SubsonicProviderHelpers.Basico, Sql:="SET IDENTITY_INSERT D_TabelaAvaliacaoQuantitativaQualitativa ON; " &
                 "INSERT INTO D_TabelaAvaliacaoQuantitativaQualitativa (PK_TabelaAvaliacaoQuantitativaQualitativa, Valor, Descricao, FK_TipoAvaliacao, FK_Escola, CreatedOn, CreatedBy, NotaPositiva, Ordem, Activo, Oficial) " &
                 "VALUES (" & pk & ", '" & Replace(valor, "'", "''") & "', '" & Replace(descricao, "'", "''") & "', " & fkTipoAvaliacao & ", 1, GETDATE(), " & criadoPor & ", " & If(positiva, 1, 0) & ", " & ordem & ", 1, 1)", P:=SQL.EmptyParam)
        ' SQL Server allows IDENTITY_INSERT ON for only one table per session at a time, so it is
        ' switched off straight after the insert.
        SQL.X(conn:=SubsonicProviderHelpers.Basico, Sql:="SET IDENTITY_INSERT D_TabelaAvaliacaoQuantitativaQualitativa OFF", P:=SQL.EmptyParam)

        ' When pk is 0, the key used for the links is re-read as the table's highest key.
        If pk = 0 Then
            pk = SQL.Q(conn:=SubsonicProviderHelpers.Basico, Sql:="SELECT MAX(PK_TabelaAvaliacaoQuantitativaQualitativa) FROM D_TabelaAvaliacaoQuantitativaQualitativa", P:=SQL.EmptyParam).FirstCell(Of Integer)(0)
        End If

        ' One link row per level. For example, levels 3 and 4 give two rows that share the same
        ' entry key.
        For Each item In fkNivelEnsino
            SQL.X(conn:=SubsonicProviderHelpers.Basico, Sql:="INSERT INTO D_AvaliacaoQualitativaNivelEnsino (FK_TabelaAvaliacaoQuantitativaQualitativa, FK_NivelEnsino, CreatedOn, CreatedBy) " &
                     "VALUES (" & pk & ", " & item & ", GETDATE(), " & criadoPor & ")", P:=SQL.EmptyParam)
        Next
    End Sub
    ''' <summary>
    ''' Links a level to every scale entry of one evaluation type with a single INSERT…SELECT. It
    ''' does nothing if the level already has any link, whatever the type, so with a type holding 5
    ''' entries a fresh level receives 5 rows.
    ''' </summary>
    Private Sub InsereAvaliacaoNivelEnsino(ByVal pkNivelEnsino As Integer, ByVal pkTipoAvaliacao As Integer, ByVal versao As String)
        Dim criadoPor As String = "INOVAR+AZ " & Replace(versao, "'", "''")
        ' This lookup passes the level as a named parameter, unlike the insert below, which
        ' concatenates the numbers into the text.
        Using dt = SQL.Q(SubsonicProviderHelpers.Basico, "SELECT * FROM D_AvaliacaoQualitativaNivelEnsino WHERE FK_NivelEnsino =@pkNivelEnsino ", SQL.Parameter("pkNivelEnsino", pkNivelEnsino))
            If dt.Rows.Count > 0 Then Return
            ' The SELECT supplies one row per entry of pkTipoAvaliacao. If the type has no
            ' entries, nothing is inserted.
            SQL.Q(conn:=SubsonicProviderHelpers.Basico, Sql:="INSERT INTO D_AvaliacaoQualitativaNivelEnsino (FK_NivelEnsino, FK_TabelaAvaliacaoQuantitativaQualitativa, CreatedOn, CreatedBy) " &
                                                   "SELECT " & pkNivelEnsino & ", PK_TabelaAvaliacaoQuantitativaQualitativa, GETDATE(), '" & criadoPor & "' FROM D_TabelaAvaliacaoQuantitativaQualitativa WHERE FK_TipoAvaliacao = " & pkTipoAvaliacao, P:=SQL.EmptyParam)
        End Using
    End Sub
    ''' <summary>
    ''' Adds a punctuality type unless one already exists with the same description or the same
    ''' abbreviation; a match on either one is enough to skip.
    ''' </summary>
    Private Sub InsereTipoPontualidade(ByVal abreviatura As String, ByVal descricao As String, ByVal criadoPor As String)
        Using dt = SQL.Q(SubsonicProviderHelpers.Basico, "SELECT PK_TipoPontualidadeSumario FROM P_TipoPontualidadeSumario WHERE Descricao = '" & Replace(descricao, "'", "''") & "' OR Abreviatura = '" & Replace(abreviatura, "'", "''") & "'", SQL.EmptyParam)
            ' A positive key from the lookup means an entry already uses this text, and the method
            ' returns without inserting.
            Dim idTipoPontualidade = dt.FirstCell(Of Integer)(0)
            If idTipoPontualidade > 0 Then Return
            SQL.X(conn:=SubsonicProviderHelpers.Basico, Sql:="INSERT INTO P_TipoPontualidadeSumario (Descricao, Abreviatura, CreatedOn, CreatedBy) VALUES ('" & Replace(descricao, "'", "''") & "', '" & Replace(abreviatura, "'", "''") & "', GETDATE(), '" & Replace(criadoPor, "'", "''") & "')", P:=SQL.EmptyParam)
        End Using
    End Sub


    ''' <summary>
    '''  Faz a Alteração do schema para dbo, porque no login do SQL aponta com o nome do login
    ''' </summary>
    ''' <param name="table"></param>
    Private Sub AlterarSchema(table As String)
        ' GetSchema gives the owner of the named object. An empty owner means the object was not
        ' found, and nothing is changed.
        Dim schema As String
        schema = GetSchema(table)
        If schema = "" Then
            Return
        End If
        ' sp_changeobjectowner moves the object to dbo. Any error it raises is discarded and the
        ' method returns normally, so the update continues.
        Try
            ExecuteSQL(SubsonicProviderHelpers.Basico, "EXEC sp_changeobjectowner '" & Replace(schema, "'", "''") & "." & Replace(table, "'", "''") & "', 'dbo'", 0)
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Looks up the owning user of an object by name in sysObjects. It returns an empty string when
    ''' there is no match, and the owner from the first row otherwise.
    ''' </summary>
    Private Function GetSchema(table As String) As String
        ' The name is escaped by doubling quotes because it is placed inside a literal in the
        ' query text.
        Using dt = GetDataSet(SubsonicProviderHelpers.Basico, "Select User_Name(uid) sschema from sysObjects where Object_Name(id) = '" & Replace(table, "'", "''") & "'").Tables(0)
            If dt.Rows.Count = 0 Then
                Return ""

            End If
            ' When several objects share the name, only the owner in the first returned row is
            ' used.
            Return dt.Rows(0)("sschema")
        End Using
    End Function

End Class


End Namespace
