' Upgrade routines that seed or repair evaluation, curriculum and subject-code tables, mostly on
' the Basico provider with one lookup on the Misi provider. Each builds SQL text by concatenation
' or String.Format and runs it through GetDataSet and ExecuteSQL, stamping audit columns with
' GETDATE() and a fixed user string. AssociaDisciplinaCurriculo chains inserts where each new key
' is read back with SELECT MAX right after its INSERT, so its steps must stay in that order.
' CriaRegistosTabelaDisciplinaTurmaMISI feeds ColocaCodigosDisciplinasMISI one row per class and
' subject. ColocaRegistosFKMatrizTabelaDisciplinasTurmaMISI then links those rows to matrix
' entries and finally drops FK_Disciplina, which both earlier routines use, so it has to run after
' them.
Imports LorroTix.SubSonicHelper.ConnString
Imports SubSonic
Imports SubSonic.SqlQuery


Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

    ''' <summary>
    ''' Seeds D_AvaliacaoQualitativaNivelEnsino with every pair of an evaluation table of
    ''' FK_TipoAvaliacao 5 and a level id from 1 to 13. For example, 3 such tables give 39 inserts.
    ''' Nothing here checks for existing pairs;
    ''' VerificaSituacaoNotas_AvaliacaoQualitativaNivelEnsino is the variant that skips pairs
    ''' already present.
    ''' </summary>
    Private Sub ColocaValoresTabelaAvaliacaoQualitativaNivelEnsino()

        Dim sSQL As String = ""
        Dim DSValores As New DataSet
        Dim dtValoresPossiveis As New DataTable

        ' The in-memory table only holds the level ids to loop over; no database table is read for
        ' them.
        dtValoresPossiveis.Columns.Add("PK_NivelEnsino", GetType(Integer))
        dtValoresPossiveis.AcceptChanges()

        ' Inclusive range, so exactly 13 rows: ids 1 through 13.
        For i As Integer = 1 To 13 Step 1
            dtValoresPossiveis.Rows.Add(i)
        Next
        dtValoresPossiveis.AcceptChanges()
        DSValores.Tables.Add(dtValoresPossiveis)

        ' Grouping on the primary key just returns each table key once.
        sSQL = "SELECT PK_TabelaAvaliacaoQuantitativaQualitativa " & _
               "FROM D_TabelaAvaliacaoQuantitativaQualitativa " & _
               "WHERE (FK_TipoAvaliacao = 5) " & _
               "GROUP BY PK_TabelaAvaliacaoQuantitativaQualitativa"

        Dim Ds = GetDataSet(SubsonicProviderHelpers.Basico, sSQL)

        For Each Linha As DataRow In Ds.Tables(0).Rows

            For Each LinhaValor As DataRow In DSValores.Tables(0).Rows

                sSQL = ""
                ' One INSERT per pair, with the table key and level id concatenated as numbers.
                sSQL = "INSERT INTO D_AvaliacaoQualitativaNivelEnsino " & _
                       "(FK_TabelaAvaliacaoQuantitativaQualitativa, FK_NivelEnsino, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                       "VALUES (" & Linha("PK_TabelaAvaliacaoQuantitativaQualitativa") & ", " & LinhaValor("PK_NivelEnsino") & ", GETDATE(), " & _
                       "'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA')"

                ExecuteSQL(SubsonicProviderHelpers.Basico, sSQL, 0)

            Next

        Next

    End Sub

    ''' <summary>
    ''' Adds the missing links for a single level. For each evaluation table of IDTipoAvaliacao it
    ''' looks for an existing link to IDNivelEnsino and saves a new AvaliacaoQualitativaNivelEnsino
    ''' only when none is found. Calling it again for the same type and level therefore adds
    ''' nothing.
    ''' </summary>
    Private Sub VerificaSituacaoNotas_AvaliacaoQualitativaNivelEnsino(ByVal IDTipoAvaliacao As Integer, ByVal IDNivelEnsino As Integer)

        Dim sSQL As String = ""
        Dim Ds As New DataSet

        'OBTENHO AS TABELAS DE AVALIACAO QUE EXISTEM
        sSQL = "SELECT * " & _
               "FROM D_TabelaAvaliacaoQuantitativaQualitativa " & _
               "WHERE (FK_TipoAvaliacao = " & IDTipoAvaliacao & ")"

        Ds = GetDataSet(SubsonicProviderHelpers.Basico, sSQL)

        For Each Linha As DataRow In Ds.Tables(0).Rows

            sSQL = ""
            Dim ds1 As New DataSet
            sSQL = "SELECT PK_AvaliacaoQualitativaNivelEnsino " & _
                   "FROM D_AvaliacaoQualitativaNivelEnsino " & _
                   "WHERE (FK_TabelaAvaliacaoQuantitativaQualitativa = " & Linha("PK_TabelaAvaliacaoQuantitativaQualitativa") & ") AND " & _
                   "(FK_NivelEnsino = " & IDNivelEnsino & ") " & _
                   "GROUP BY PK_AvaliacaoQualitativaNivelEnsino"

            ds1 = GetDataSet(SubsonicProviderHelpers.Basico, sSQL)

            ' An empty result means this table has no link to the level yet; an existing link,
            ' even several, leaves it untouched.
            If ds1.Tables(0).Rows.Count = 0 Then

                'NÃO HÁ REFERENCIA A ESTA TABELA DE AVALIACAO PARA ESTE NIVEL DE ENSINO
                Dim AQNE As New AvaliacaoQualitativaNivelEnsino(0)
                AQNE.Fk_TabelaAvaliacaoQuantitativaQualitativa = Linha("PK_TabelaAvaliacaoQuantitativaQualitativa")
                AQNE.Fk_NivelEnsino = IDNivelEnsino
                AQNE.CreatedBy = "INOVAR-TRUNCATURA"
                AQNE.ModifiedBy = "INOVAR-TRUNCATURA"
                AQNE.Save()

            End If


        Next

    End Sub

    ''' <summary>
    ''' Adds IDDisciplina to course IDCurso's curriculum matrix at position OrdemNaMatriz and
    ''' distributes it over years IDAnoInicial to IDAnoFinal for IDEscola. It then gives every class
    ''' from AnoLectivo onward that already offers IDMatrizExistente a new offer and turno for it,
    ''' copying each enrolment's situation onto the new turno.
    ''' </summary>
    Private Sub AssociaDisciplinaCurriculo(ByVal IDEscola As Integer, ByVal IDCurso As Integer, ByVal IDDisciplina As Integer, ByVal OrdemNaMatriz As Integer, ByVal Categoria As String, ByVal SubCategoria As String, ByVal IDAnoInicial As Integer, ByVal IDAnoFinal As Integer, ByVal IDGrupoOpcaoDisciplinar As Integer, ByVal AnoLectivo As Integer, ByVal IDTipoAvaliacao As Integer, ByVal IDMatrizExistente As Integer)

        Dim sSQL As String = "SELECT PK_MatrizCurricular " & _
                             "FROM C_MatrizCurricular " & _
                             "WHERE (FK_Curso = " & IDCurso & ") AND (FK_Disciplina = " & IDDisciplina & ") " & _
                             "GROUP BY PK_MatrizCurricular"

        Dim Ds As DataSet = GetDataSet(SubsonicProviderHelpers.Basico, sSQL)

        ' If the subject is already in this course's matrix, none of the later steps run, so
        ' nothing is shifted, distributed or offered.
        If Ds.Tables(0).Rows.Count > 0 Then
            Exit Sub
        End If

        'COLOCO A DISCIPLINA NA MATRIZ
        Dim SSQLInsertMatriz = "INSERT INTO C_MatrizCurricular " & _
                                 "(FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, " & _
                                 "CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, FK_GrupoOpcaoDisciplinar) " & _
                                 "VALUES ({0}, -1, {1}, '{2}', '{3}', " & _
                                 "GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', {4})"
        ' Ordem -1 keeps the new row out of the shift query below, provided OrdemNaMatriz is not
        ' negative. Single quotes in the category texts are doubled so they stay inside their SQL
        ' string literals.
        ExecuteSQL(SubsonicProviderHelpers.Basico, String.Format(SSQLInsertMatriz, IDCurso, IDDisciplina, Replace(Categoria, "'", "''"), Replace(SubCategoria, "'", "''"), IDGrupoOpcaoDisciplinar), 0)

        ' The new matrix key is taken as the highest key in the table, so this read must follow
        ' the INSERT directly.
        Dim IDMatriz As Integer = GetDataSet(SubsonicProviderHelpers.Basico, "SELECT MAX(Pk_MatrizCurricular) FROM C_MatrizCurricular").Tables(0).Rows(0)(0)

        'ACERTAR ORDENS CORRECTAMENTE
        Dim sSQLMatriz As String = "SELECT * " & _
                             "FROM C_MatrizCurricular " & _
                             "WHERE (FK_Curso = " & IDCurso & ") AND (Ordem >= " & OrdemNaMatriz & ") " & _
                             "ORDER BY Ordem"

        Dim DsMatriz As DataSet = GetDataSet(SubsonicProviderHelpers.Basico, sSQLMatriz)

        ' Every row at or after the target position moves up by one. With OrdemNaMatriz 3, rows at
        ' 3, 4 and 5 become 4, 5 and 6, freeing 3 for the new row.
        For Each Linha As DataRow In DsMatriz.Tables(0).Rows

            Dim sSQLUpdate = "UPDATE C_MatrizCurricular SET Ordem = Ordem + 1 " & _
                             "WHERE (PK_MatrizCurricular = " & Linha("PK_MatrizCurricular") & ")"

            ExecuteSQL(SubsonicProviderHelpers.Basico, sSQLUpdate, 0)

        Next

        'COLOCO AUOMATICAMENTE A NOVA DISCIPLINA NA NOVA ORDEM
        sSQLMatriz = "UPDATE C_MatrizCurricular SET Ordem = " & OrdemNaMatriz & " " & _
               "WHERE (PK_MatrizCurricular = " & IDMatriz & ")"

        ' Moves the new row from -1 into the freed position.
        ExecuteSQL(SubsonicProviderHelpers.Basico, sSQLMatriz, 0)

        'COLOCO AUOMATICAMENTE OS ANOS PARA DISTRIBUIÇÂO
        For Ano As Integer = IDAnoInicial To IDAnoFinal

            ' One distribution row per year id, inclusive at both ends; if IDAnoInicial is greater
            ' than IDAnoFinal, no rows are added. CargaHoraria starts at 0.
            sSQLMatriz = "INSERT INTO C_DistribuicaoCurricular " & _
                     "(FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, " & _
                     "CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, CargaHoraria) " & _
                     "VALUES ({0}, {1}, {2}, {3}, {4}, " & _
                     "GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA', 0)"

            ExecuteSQL(SubsonicProviderHelpers.Basico, String.Format(sSQLMatriz, IDMatriz, IDEscola, Ano, OrdemNaMatriz, IDTipoAvaliacao), 0)

        Next

        'COLOCAR A ORDEM CORRECTA
        sSQLMatriz = "UPDATE C_DistribuicaoCurricular SET C_DistribuicaoCurricular.Ordem = C_MatrizCurricular.Ordem "
        ' Resyncs every distribution row of the course to its matrix row's Ordem. This also
        ' corrects the distributions of the rows shifted up above, which still hold their old
        ' order.
        sSQLMatriz &= "FROM C_MatrizCurricular INNER JOIN C_DistribuicaoCurricular ON C_MatrizCurricular.PK_MatrizCurricular = C_DistribuicaoCurricular.FK_MatrizCurricular "
        sSQLMatriz &= "WHERE (C_MatrizCurricular.FK_Curso = " & IDCurso & ")"

        ExecuteSQL(SubsonicProviderHelpers.Basico, sSQLMatriz, 0)

        'COLOCAR AUTOMATICAMENTE NAS TURMAS
        sSQL = "SELECT M_Turma.PK_Turma "
        sSQL &= "FROM M_Turma INNER JOIN M_OfertaCurricular ON M_Turma.PK_Turma = M_OfertaCurricular.FK_Turma "

        ' Classes whose AnoLectivo is at or after the given one and that offer the existing matrix
        ' entry; grouping returns each class once, even when it has several such offers.
        sSQL &= "WHERE (M_OfertaCurricular.FK_MatrizCurricular = " & IDMatrizExistente & ") AND (M_Turma.AnoLectivo >= " & AnoLectivo & ") "
        sSQL &= "GROUP BY M_Turma.PK_Turma"

        Dim DsTurmas As DataSet = GetDataSet(SubsonicProviderHelpers.Basico, sSQL)

        ' Placeholders {0} and {3} add an optional column and its value together. With
        ' NumMaximoFaltas present they become "NumMaximoFaltas, " and "0, "; otherwise both are
        ' empty, so column and value lists stay the same length.
        Dim SQLInsert As String = "INSERT INTO M_OfertaCurricular (FK_Turma, FK_MatrizCurricular, {0}CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, CargaHorariaSemanal) " & _
                                  "VALUES ({1}, {2}, {3}GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ', 0)"

        Dim ExisteNumMaximoFaltas As Boolean = VerificaExisteCampoTabela("M_OfertaCurricular", "NumMaximoFaltas")

        ' Each new offer gets a single turno numbered 1.
        Dim SSQLInsertOfertaTurno As String = "INSERT INTO M_OfertaTurno (FK_OfertaCurricular,Numero,CreatedOn,CreatedBy,ModifiedOn,ModifiedBy) " & _
                                              "VALUES ({0}, 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA')"

        For Each LinhaTurma As DataRow In DsTurmas.Tables(0).Rows

            Dim StrMax As String = ""

            If ExisteNumMaximoFaltas Then
                StrMax = String.Format(SQLInsert, "NumMaximoFaltas, ", LinhaTurma("PK_Turma"), IDMatriz, "0, ")
            Else
                StrMax = String.Format(SQLInsert, "", LinhaTurma("PK_Turma"), IDMatriz, "")
            End If

            ExecuteSQL(SubsonicProviderHelpers.Basico, StrMax, 0)

            ' The offer key, and then the turno key below, are read back with MAX straight after
            ' their inserts, so the turno must be inserted before its key is read.
            Dim IDOfertaCurricular As Integer = GetDataSet(SubsonicProviderHelpers.Basico, "SELECT MAX(Pk_OfertaCurricular) FROM M_OfertaCurricular").Tables(0).Rows(0)(0)

            ExecuteSQL(SubsonicProviderHelpers.Basico, String.Format(SSQLInsertOfertaTurno, IDOfertaCurricular), 0)

            Dim IDOfertaNova As Integer = GetDataSet(SubsonicProviderHelpers.Basico, "SELECT MAX(Pk_OfertaTurno) FROM M_OfertaTurno").Tables(0).Rows(0)(0)

            'COLOCAR MUDANCA PARA O MESMO ESTADO DE MATRICULA NAS MATRICULAS QUE EXISTEM PARA ESTA OFERTA CURRICULAR ANTIGA
            Dim SSQLMatricula As String = "INSERT INTO M_LinhaMatricula (FK_Matricula, FK_OfertaTurno, FK_SituacaoMatricula, DataSituacao, TransitaAno, " & _
                                          "CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                                          "VALUES ({0}, {1}, {2}, {3}, {4}, " & _
                                          "GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA')"

            ' All enrolments of this class get a line pointing at the new turno.
            sSQL = "SELECT PK_Matricula FROM M_Matricula WHERE (FK_Turma = " & CInt(LinhaTurma("PK_Turma")) & ") GROUP BY PK_Matricula"
            Dim DsMatricula As DataSet = GetDataSet(SubsonicProviderHelpers.Basico, sSQL)

            For Each LinhaMatricula As DataRow In DsMatricula.Tables(0).Rows

                Dim IDMatricula As Integer = LinhaMatricula("PK_Matricula")
                ' Takes the first existing line of the enrolment as the source of situation, date
                ' and TransitaAno. An enrolment with no line is skipped.
                Dim DtLinhasMatricula As DataTable = GetDataSet(SubsonicProviderHelpers.Basico, "SELECT * FROM M_LinhaMatricula WHERE Fk_Matricula = " & IDMatricula).Tables(0)
                If DtLinhasMatricula.Rows.Count = 0 Then
                    Continue For
                End If
                Dim LinhaMatriculaDados As DataRow = DtLinhasMatricula.Rows(0)

                ' A missing date becomes SQL NULL; otherwise the date is written as a quoted
                ' yyyyMMdd literal. For example, 5 March 2021 becomes '20210305'.
                Dim SDataSituacao As String = "NULL"
                If Not LinhaMatriculaDados("DataSituacao") Is DBNull.Value Then
                    SDataSituacao = "'" & CDate(LinhaMatriculaDados("DataSituacao")).ToString("yyyyMMdd") & "'"
                End If

                ExecuteSQL(SubsonicProviderHelpers.Basico, String.Format(SSQLMatricula, IDMatricula, IDOfertaNova, LinhaMatriculaDados("Fk_SituacaoMatricula"), SDataSituacao, LinhaMatriculaDados("TransitaAno")), 0)

            Next


        Next

    End Sub

    ''' <summary>
    ''' Renames motive 1 only while it still reads 'Prog. Cidadania', so a renamed or different
    ''' record 1 is left alone. It then makes sure motives 2 to 6 exist.
    ''' </summary>
    Private Sub VerificaTabelaNaoSujeitoAvaliacao()

        'ESTE METODO APENAS E UTIIZADA PARA VERIFICAR SE A BASE DE DADOS APENAS FOI CRIADA PELO PROCESSO DE NASCER
        'OU SE FOI UMA BASE DE DADOS ANTIGA QUE NAO TEM AS ALTERACOES E COLOCA OS PARAMETROS NUMA NOVA ESTRUTURA SE EXISTIR
        'SERAO APAGADAS CONTRIBUINDO ASSIM PARA AS NOVAS BASES DE DADOS NAO FICAREM COM REFERENCIAS APESAR DE NUM MOMENTO
        'TEREM EXISTIDO ESSAS LIGAÇÕES

        Dim sSQL As String = ""
        Dim Ds As New DataSet

        sSQL = "SELECT PK_MotivoNaoSujeitoAvaliacao " & _
               "FROM D_MotivoNaoSujeitoAvaliacao " & _
               "WHERE (PK_MotivoNaoSujeitoAvaliacao = 1) AND (Motivo = 'Prog. Cidadania') " & _
               "GROUP BY PK_MotivoNaoSujeitoAvaliacao"

        Ds = GetDataSet(SubsonicProviderHelpers.Basico, sSQL)

        If Ds.Tables(0).Rows.Count <> 0 Then
            ' The row can only exist with a non-null key, so this check always passes once a row
            ' is found.
            If Ds.Tables(0).Rows(0)(0) IsNot DBNull.Value Then
                sSQL = "UPDATE D_MotivoNaoSujeitoAvaliacao SET Motivo = 'P. Sócio Educativo' " & _
                       "WHERE (PK_MotivoNaoSujeitoAvaliacao = 1)"
                ExecuteSQL(SubsonicProviderHelpers.Basico, sSQL, 0)
            End If
        End If


        'colocar registos
        InsereMotivoNaoSujeitoAvaliacao(2, "P. Desp. Orien. Vocacional")
        InsereMotivoNaoSujeitoAvaliacao(3, "P. Pré Profissionalização")
        InsereMotivoNaoSujeitoAvaliacao(4, "P. Ocupacional")
        InsereMotivoNaoSujeitoAvaliacao(5, "Unid. A. Educação Surdos")
        InsereMotivoNaoSujeitoAvaliacao(6, "Unid. A. Educação Autistas")

    End Sub

    ''' <summary>
    ''' Loads the record with key ID. Motivo is set and saved only when IsNew reports that no record
    ''' was loaded, so an existing record keeps its text and repeated calls change nothing.
    ''' </summary>
    Private Sub InsereMotivoNaoSujeitoAvaliacao(ByVal ID As Integer, ByVal Motivo As String)

        'VERIFICO SE EXISTE ESTE REGISTO
        Dim MNSA As New MotivoNaoSujeitoAvaliacao(ID)
        If MNSA.IsNew Then
            MNSA.Motivo = Motivo
            MNSA.Save()
        End If

    End Sub

    ''' <summary>
    ''' For each class with FK_Ano above 4, lists the distinct subjects it offers through its
    ''' curriculum matrix. It passes each class and subject pair to ColocaCodigosDisciplinasMISI,
    ''' which writes one D_DisciplinaTurmaMISI row per pair.
    ''' </summary>
    Private Sub CriaRegistosTabelaDisciplinaTurmaMISI()

        Dim SSQL As String = "SELECT * FROM M_Turma WHERE (FK_Ano > 4)"

        Dim Ds As DataSet = GetDataSet(SubsonicProviderHelpers.Basico, SSQL)

        For Each LinhaTurma As DataRow In Ds.Tables(0).Rows

            SSQL = ""
            SSQL = "SELECT C_Disciplina.PK_Disciplina, C_Disciplina.NomeExtenso, C_Disciplina.Oficial, M_Turma.FK_Ano "
            SSQL &= "FROM M_Turma INNER JOIN M_OfertaCurricular ON M_Turma.PK_Turma = M_OfertaCurricular.FK_Turma INNER JOIN C_MatrizCurricular INNER JOIN C_Disciplina ON C_MatrizCurricular.FK_Disciplina = C_Disciplina.PK_Disciplina ON M_OfertaCurricular.FK_MatrizCurricular = C_MatrizCurricular.PK_MatrizCurricular "
            SSQL &= "WHERE (M_OfertaCurricular.FK_Turma = " & CInt(LinhaTurma("PK_Turma")) & ") "
            SSQL &= "GROUP BY C_Disciplina.PK_Disciplina, C_Disciplina.NomeExtenso, C_Disciplina.Oficial, M_Turma.FK_Ano"

            Dim DsDisciplinas As DataSet = GetDataSet(SubsonicProviderHelpers.Basico, SSQL)

            For Each LinhaDisciplina As DataRow In DsDisciplinas.Tables(0).Rows

                ' FK_Ano above 10 selects the first branch in ColocaCodigosDisciplinasMISI; for
                ' example, 11 gives True and 10 gives False.
                Dim Turma3CicloOuMais As Boolean = (CInt(LinhaDisciplina("FK_Ano")) > 10)

                Dim NomeDisciplina As String = Trim(LinhaDisciplina("NomeExtenso"))

                ' A subject that is not Oficial is passed with an empty name. The name lookup then
                ' searches for an empty name, and none of the name cases in
                ' ColocaCodigosDisciplinasMISI can match.
                If Not CBool(LinhaDisciplina("Oficial")) Then
                    NomeDisciplina = ""
                End If

                ColocaCodigosDisciplinasMISI(LinhaTurma("PK_Turma"), LinhaDisciplina("PK_Disciplina"), NomeDisciplina, Turma3CicloOuMais)

            Next

        Next


    End Sub

    ''' <summary>
    ''' Starts from the first CodDisc found in DisciplinasMISI for the upper-cased name, restricted
    ''' to rows flagged 'x' in one of the listed level columns. A match gives PodeMexerMISI 0; no
    ''' match leaves code 0 and PodeMexerMISI -1. The branches below then override these values for
    ''' specific subjects, and one row is inserted per call.
    ''' </summary>
    Private Sub ColocaCodigosDisciplinasMISI(ByVal IDTurma As Integer, ByVal IDDiscipina As Integer, ByVal NomeExtenso As String, ByVal Turma3CicloOuMais As Boolean)

        Dim sSQL As String = ""
        sSQL = "SELECT CodDisc "
        sSQL &= "FROM DisciplinasMISI "
        ' Single quotes in the name become spaces rather than doubled quotes, so a name with a
        ' quote is compared in that altered form.
        sSQL &= "WHERE ({ fn UCASE(Disciplina) } = '" & UCase(Replace(NomeExtenso, "'", " ")) & "') AND ((PreEscolar= 'x') Or (BasReg1C = 'x') Or (BasReg2C = 'x') Or (BasReg3C = 'x') Or (Sec_Regular_CursosGeral = 'x') Or (Cef = 'x'))"
        sSQL &= "GROUP BY CodDisc"

        Dim CodigoMisi As Integer = 0
        Dim PodeMexerMISI As Integer = -1
        Dim ParametroMISI As String = ""

        Dim DsMISI As DataSet = GetDataSet(SubsonicProviderHelpers.Misi, sSQL)

        If DsMISI.Tables(0).Rows.Count <> 0 Then
            CodigoMisi = DsMISI.Tables(0).Rows(0)(0)
            PodeMexerMISI = 0
        End If

        ' In the first branch, subject ids 13 to 16 are reset to code 0 and -1, and id 46 is
        ' forced to 48001 and 0. All other ids keep the lookup result.
        If Turma3CicloOuMais Then

            'TURMA DE 3º CICLO E CUJO RESTANTE ANOS DO ENSINO BÁSICO SEJA DE 3º CICLO TEM AS DISCIPLINAS NORMAIS
            Select Case IDDiscipina
                Case 13, 14, 15, 16
                    'DISCIPLINAS NORMAIS DE 3º CICLO
                    CodigoMisi = 0
                    PodeMexerMISI = -1
                Case 46
                    'COLOCAR AS TICS CENTRO AREA ESCOLA
                    CodigoMisi = 48001
                    PodeMexerMISI = 0
            End Select

        Else

            'RESTANTE TURMAS DO ENSINO BÁSICO DA 5ª CLASSE TEM CÒDIGOS ESPECIAIS

            Select Case UCase(NomeExtenso)
                Case "INGLÊS", "FRANCÊS", "ALEMÃO", "ESPANHOL"
                    'CODIGO ESPECIAL OPCAO
                    CodigoMisi = 99915
                    PodeMexerMISI = -1
                    ' Only the language cases store the name, in its original case, as
                    ' ParametroMISI; every other case inserts an empty string.
                    ParametroMISI = NomeExtenso

                Case "EXPRESSÃO FÍSICO-MOTORAS" 'CODIGO 505 NO INOVAR TABELA DE DISCIPLINAS
                    'CODIGO ESPECIAL OPCAO
                    CodigoMisi = 21232
                    PodeMexerMISI = 0

                Case "HISTÓRIA DA GEOGRAFIA PORTUGUESA" 'CODIGO 509 NO INOVAR TABELA DE DISCIPLINAS
                    'CODIGO ESPECIAL OPCAO
                    CodigoMisi = 22505
                    PodeMexerMISI = 0

                ' Any other name keeps whatever the DisciplinasMISI lookup produced.
                Case Else
                    'DEIXANDO AS DISCIPLINAS MAPEADAS QUE VEM CARREGADAS NA INSTALAÇÃO COM O CÓDIGO 0

            End Select

        End If


        sSQL = ""
        sSQL = "INSERT INTO D_DisciplinaTurmaMISI (FK_Turma, FK_Disciplina, CodigoMISI, PodeMexerCodMISI, ParametroDisciplinaMISI, " & _
               "CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
        sSQL &= "VALUES(" & IDTurma & ", " & IDDiscipina & ", " & CodigoMisi & ", " & PodeMexerMISI & ", '" & ParametroMISI & "', GETDATE(), " & _
                "'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA')"

        ExecuteSQL(SubsonicProviderHelpers.Basico, sSQL, 0)


    End Sub

    ''' <summary>
    ''' Moves D_DisciplinaTurmaMISI from keying on subject to keying on curriculum-matrix row. It
    ''' drops rows for classes that no longer exist and fills FK_MatrizCurricular from each class's
    ''' offers. It then spreads duplicate class and subject rows across option groups 22 and 24,
    ''' deletes rows still at 0 and finally removes FK_Disciplina.
    ''' </summary>
    Private Sub ColocaRegistosFKMatrizTabelaDisciplinasTurmaMISI()

        Dim sSQL As String = ""

        sSQL = "DELETE FROM D_DisciplinaTurmaMISI WHERE (FK_Turma NOT IN (SELECT PK_Turma FROM M_Turma))"
        ExecuteSQL(SubsonicProviderHelpers.Basico, sSQL, 0)

        ' Matches on class and subject through the class's offers. When several matrix rows fit,
        ' the UPDATE...FROM gives each record one of them, without saying which; the duplicate
        ' pass below then reassigns those records.
        sSQL = "UPDATE D_DisciplinaTurmaMISI SET D_DisciplinaTurmaMISI.FK_MatrizCurricular = C_MatrizCurricular.PK_MatrizCurricular "
        sSQL &= "FROM D_DisciplinaTurmaMISI INNER JOIN M_OfertaCurricular ON D_DisciplinaTurmaMISI.FK_Turma = M_OfertaCurricular.FK_Turma INNER JOIN "
        sSQL &= "C_MatrizCurricular ON M_OfertaCurricular.FK_MatrizCurricular = C_MatrizCurricular.PK_MatrizCurricular AND "
        sSQL &= "D_DisciplinaTurmaMISI.FK_Disciplina = C_MatrizCurricular.FK_Disciplina "
        ExecuteSQL(SubsonicProviderHelpers.Basico, sSQL, 0)

        'COLOCAR ESTA PARTE APENAS SE A BASE DE DADOS FOR ANTIGA E AINDA TEM A COLUNA DE DISCIPLINAS NOS REGISTOS A APAGAR
        'APAGAR REGISTOS QUE FICARAM DUplicados
        sSQL = "SELECT FK_Turma, FK_Disciplina "
        sSQL &= "FROM D_DisciplinaTurmaMISI "
        sSQL &= "GROUP BY FK_Turma, FK_Disciplina "
        sSQL &= "HAVING (COUNT(FK_Disciplina) > 1)"

        Dim DSRepetidos As DataSet = GetDataSet(SubsonicProviderHelpers.Basico, sSQL)

        sSQL = "SELECT * FROM D_DisciplinaTurmaMISI "

        ' All records and all offers are loaded once and filtered in memory with DataTable.Select,
        ' so the updates in the loop do not change what the loop reads.
        Dim DSTODOS As DataSet = GetDataSet(SubsonicProviderHelpers.Basico, sSQL)

        sSQL = "SELECT M_OfertaCurricular.PK_OfertaCurricular, M_OfertaCurricular.FK_Turma, M_OfertaCurricular.FK_MatrizCurricular, C_MatrizCurricular.FK_Disciplina, C_MatrizCurricular.FK_GrupoOpcaoDisciplinar "
        sSQL &= "FROM M_OfertaCurricular INNER JOIN C_MatrizCurricular ON M_OfertaCurricular.FK_MatrizCurricular = C_MatrizCurricular.PK_MatrizCurricular "
        sSQL &= "ORDER BY M_OfertaCurricular.FK_Turma"
        Dim DSTodasOfertas As DataSet = GetDataSet(SubsonicProviderHelpers.Basico, sSQL)

        For Each LinhaRepetido As DataRow In DSRepetidos.Tables(0).Rows

            Dim pos As Integer = 0
            ' Ordered by key ascending, so pos 0 is the oldest record of the pair.
            For Each LinhaCursoDisciplinas As DataRow In DSTODOS.Tables(0).Select("FK_Turma = " & CInt(LinhaRepetido("FK_Turma")) & " AND FK_Disciplina = " & CInt(LinhaRepetido("FK_Disciplina")) & "", "PK_DisciplinaTurmaMISI ASC")

                ' The oldest record gets the matrix row in option group 22 and every later one the
                ' row in group 24. Exit For uses only the first matching offer. If a class has no
                ' offer in that group, the record keeps the value from the bulk update.
                If pos = 0 Then

                    'COLOCAR ACTIVIDADES DE PESSOAL (DISCIPLINA DE NAO AVALIACAO DE ALUNOS) DO ENSINO BASICO A SER NORMAL (22)
                    For Each LinhaMatrizCurricular As DataRow In DSTodasOfertas.Tables(0).Select("FK_Turma = " & CInt(LinhaRepetido("FK_Turma")) & " AND FK_Disciplina = " & CInt(LinhaRepetido("FK_Disciplina")) & " AND (FK_GrupoOpcaoDisciplinar = 22)")

                        sSQL = "UPDATE D_DisciplinaTurmaMISI SET FK_MatrizCurricular = " & CInt(LinhaMatrizCurricular("FK_MatrizCurricular")) & " WHERE (PK_DisciplinaTurmaMISI = " & CInt(LinhaCursoDisciplinas("PK_DisciplinaTurmaMISI")) & ")"
                        ExecuteSQL(SubsonicProviderHelpers.Basico, sSQL, 0)

                        Exit For

                    Next

                Else

                    'SEGUNDO OU MAIS REGISTOS VA PARA DISCIPLINAS DE FORMAÇÂO LIVRE 24
                    For Each LinhaMatrizCurricular As DataRow In DSTodasOfertas.Tables(0).Select("FK_Turma = " & CInt(LinhaRepetido("FK_Turma")) & " AND FK_Disciplina = " & CInt(LinhaRepetido("FK_Disciplina")) & " AND (FK_GrupoOpcaoDisciplinar = 24)")

                        sSQL = "UPDATE D_DisciplinaTurmaMISI SET FK_MatrizCurricular = " & CInt(LinhaMatrizCurricular("FK_MatrizCurricular")) & " WHERE (PK_DisciplinaTurmaMISI = " & CInt(LinhaCursoDisciplinas("PK_DisciplinaTurmaMISI")) & ")"
                        ExecuteSQL(SubsonicProviderHelpers.Basico, sSQL, 0)

                        Exit For

                    Next

                End If

                pos = pos + 1

            Next

        Next

        'APAGAR TODOS OS REGISTOS QUE FICARAM SEM DISCIPLINAS CORRECTAS COLOCADAS NA TURMA 
        'ISTO E´DEVIDO AS IMPORTACOES DE PORTUGUES DE 1ª CICLOS QUE FICARAM COM DISCIPLINAS COLOCAR INVALIDAS

        sSQL = "DELETE FROM D_DisciplinaTurmaMISI WHERE (FK_MatrizCurricular = 0)"
        ExecuteSQL(SubsonicProviderHelpers.Basico, sSQL, 0)

        'APAGAR COLUNA DAS DISCIPLAS QUE NÃO SÃO NECESSARIA POR REDUNDANCIA E AGORA COM AS MATRIZES
        sSQL = "ALTER TABLE D_DisciplinaTurmaMISI DROP COLUMN FK_Disciplina"
        ' This comes last because every query above filters or groups on FK_Disciplina. After it
        ' runs, those queries and the insert in ColocaCodigosDisciplinasMISI name a column the
        ' table no longer has.
        ExecuteSQL(SubsonicProviderHelpers.Basico, sSQL, 0)

    End Sub

End Class

End Namespace
