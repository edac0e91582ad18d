' Adds one column to a table of the basic-education database during a version upgrade, then
' backfills the rows that already exist. CriaCampo first asks VerificaExisteCampoTabela whether
' the column is there and stops if it is. Otherwise it runs the ALTER TABLE and then picks a
' seeding step by table name and then by column name. Some steps call other Coloca… procedures of
' the class, and some read columns added by earlier calls. That means callers must create related
' columns in dependency order.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports SubSonic
Imports LorroTix.Utils
Imports LorroTix.SubSonicHelper
Imports System.Web
Imports InovarMais.Core.Extensions
Imports LorroTix.SubSonicHelper.ConnString

Namespace LorroTix.DALENSINOBASICO

    Partial Public Class ActualizacaoService


#Region "Procedimentos especificos da Actualizacao da base de dados para uma nova versao"

        ''' <summary>
        ''' Returns False when the column already exists and nothing is run. Returns True after the
        ''' column has been added and any matching backfill has been executed. Tamanho carries the
        ''' whole type clause and is appended verbatim after the column name.
        ''' </summary>
        Private Function CriaCampo(ByVal Campo As String, ByVal Tabela As String, ByVal Tamanho As String) As Boolean


            ' This guard makes a repeated upgrade pass skip the column. Both the ALTER and the
            ' backfill are skipped, so data already stored in an existing column is never reset to
            ' the defaults below.
            If VerificaExisteCampoTabela(Tabela, Campo) Then Return False

            ' For example, Campo "Oficial", Tabela "C_Disciplina" and Tamanho "bit" build "ALTER
            ' TABLE C_Disciplina ADD Oficial  bit ". The extra spaces are harmless to the SQL
            ' parser.
            Dim strSQL As String = "ALTER TABLE " & Tabela & " ADD " & Campo & "  " & Tamanho & " "

            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)


            ' The nested Select Case matches exact table and column names. A pair with no matching
            ' branch gets only the ALTER, so existing rows keep whatever the column definition
            ' gives them.
            Select Case Tabela
                Case "C_Curso"
                    Select Case Campo
                        Case "DecretoLei"
                            ' Existing courses get an empty string rather than NULL in the new
                            ' text column.
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = '' "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)
                        Case "FK_NivelEnsino", "Desactivado", "CurriculoAcores"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)
                        Case "CursoOficial"
                            ' Running this branch needs DecretoLei and FK_NivelEnsino to exist
                            ' already, so both must be created before CursoOficial. The four
                            ' UPDATEs go to the server as one semicolon-separated batch. They
                            ' touch only courses 1 to 4, and other courses keep the column's
                            ' initial value.
                            strSQL = "UPDATE " & Tabela & " SET DecretoLei = 'Lei Nº 5/97', FK_NivelEnsino = 1, CursoOficial = 1 WHERE (PK_Curso = 1); "
                            strSQL = strSQL & "UPDATE " & Tabela & " SET DecretoLei = 'Decreto Lei Nº 6/2001', FK_NivelEnsino = 2, CursoOficial = 1 WHERE (PK_Curso = 2); "
                            strSQL = strSQL & "UPDATE " & Tabela & " SET DecretoLei = 'Decreto Lei Nº 6/2001', FK_NivelEnsino = 3, CursoOficial = 1 WHERE (PK_Curso = 3); "
                            strSQL = strSQL & "UPDATE " & Tabela & " SET DecretoLei = 'Decreto Lei Nº 6/2001', FK_NivelEnsino = 4, CursoOficial = 1 WHERE (PK_Curso = 4); "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)
                        Case "FK_TipoAvaliacao"
                            ' Courses 1 and 2 get type 5 and courses 3 and 4 get type 1. Any other
                            ' course is left as the ALTER created it.
                            strSQL = "UPDATE " & Tabela & " SET FK_TipoAvaliacao = 5 WHERE (PK_Curso IN (1, 2))"
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)
                            strSQL = "UPDATE " & Tabela & " SET FK_TipoAvaliacao = 1 WHERE (PK_Curso IN (3, 4))"
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case Else
                    End Select

                Case "M_Matricula"
                    Select Case Campo
                        Case "FK_Nivel", "AlunoComNEE", "FK_AnoNaTurma", "HorasSPO", "NaoSujeitoAvaliacao", "FK_MotivoNaoSujeitoAvaliacao"
                            ' Every listed column starts at 0 on all enrolment rows. The two
                            ' follow-up steps below then work from that zeroed state.
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                            ' ColocaNiveisMatricula runs only when FK_Nivel itself is the new
                            ' column, and it runs after the reset to 0.
                            If Campo = "FK_Nivel" Then ColocaNiveisMatricula()


                            If Campo = "FK_AnoNaTurma" Then
                                ' This overwrites the 0 just written with each row's FK_Nivel. A
                                ' row whose FK_Nivel is 7 ends with FK_AnoNaTurma 7. FK_Nivel must
                                ' therefore have been created, and ideally filled, by an earlier
                                ' call.
                                strSQL = "UPDATE " & Tabela & " SET FK_AnoNaTurma = FK_Nivel "
                                ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)
                            End If

                        Case "EscalaoEIniciativas"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = '' "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case "Despacho50_2005", "EscalaoAbonoFamilia", "CurriculoAlternativo", "AlunoPIEF", "FK_AlineaAverbamento"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case "DataSituacao"

                            ' The query takes each distinct enrolment and date pair from
                            ' M_LinhaMatricula, skipping NULL dates, sorted by date ascending.
                            ' Later statements in the batch overwrite earlier ones for the same
                            ' enrolment. So if an enrolment has lines dated D1 and a later D2, its
                            ' final DataSituacao is D2, the most recent date.
                            strSQL = "SELECT FK_Matricula, DataSituacao FROM M_LinhaMatricula WHERE NOT(DataSituacao IS NULL) GROUP BY FK_Matricula, DataSituacao ORDER BY DataSituacao"

                            Dim strExecuta As String = ""
                            For Each aRow As DataRow In GetDataSet(SubsonicProviderHelpers.Basico, strSQL).Tables(0).Rows
                                ' One UPDATE per row is appended to a single string. The date goes
                                ' through ToSqlDate and the key through CInt, so non-numeric or
                                ' NULL values in these columns would raise a conversion error
                                ' here.
                                strExecuta = strExecuta & "UPDATE M_Matricula SET DataSituacao = '" & CDate(aRow("DataSituacao")).ToSqlDate() & "' WHERE PK_Matricula = " & CStr(CInt(aRow("FK_Matricula"))) & "; "
                            Next

                            ' If no line has a date, the batch is empty and no call is made. The
                            ' new column then keeps its initial value on every enrolment.
                            If strExecuta <> "" Then
                                ExecuteSQL(SubsonicProviderHelpers.Basico, strExecuta, 0)
                            End If

                        Case "FK_TipoContratoME"
                            ' Every enrolment first gets contract type 6.
                            ' ColocaTipoContratoMEMatriculaAlunos then runs against that uniform
                            ' starting value.
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 6 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                            ColocaTipoContratoMEMatriculaAlunos()

                        Case Else
                    End Select

                Case "D_Configuracao"
                    Select Case Campo
                        Case "SumariosObrigatoriosFaltas", "DTPodeApagarFaltasDiscMaterial", "TotalAulasFaltasPorPeriodo", "MostraCFNasPautas"
                            ' These configuration flags start switched on for the existing
                            ' configuration rows, while the group below starts switched off.
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 1 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case "UsaSige2", "UsaSige3", "OrdenarPautasAlfabeticamente", "RestringeDatasSumario", "RestringeAplicacaoDTeAdmin"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case "Sige3WebServiceURL"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = '' "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case "SMTPUseDefaultCredentials", "MostraConfigSMTP"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case "PortaSMTP"
                            ' Adding PortaSMTP also rewrites the server, login and password
                            ' columns on every configuration row. SMTP, LoginSMTP and PasswSMTP
                            ' must already exist when this column is created, and any values
                            ' previously stored there are replaced.
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = '587' "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                            strSQL = "UPDATE " & Tabela & " SET SMTP = 'smtp.gmail.com', LoginSMTP = 'noreply.mailer@mail.example', PasswSMTP = 'SMTP_PASSWORD_PLACEHOLDER' "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case "SMTPEnableSSL"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 1 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case Else
                    End Select

                Case "C_MatrizCurricular"
                    Select Case Campo
                        Case "FK_GrupoOpcaoDisciplinar"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case "MostraDisciplinaNaPauta"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 1 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case Else
                    End Select

                Case "C_Disciplina"
                    Select Case Campo
                        Case "Oficial"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 1 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)
                        Case Else
                    End Select

                Case "P_ProfessorSumario"
                    Select Case Campo
                        Case "FK_OfertaTurno", "FK_ProfessorQueFoiSubstituido", "FK_DisciplinaQueFoiSubstituida", "FK_OfertaTurnoDiscSubstituida"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)
                            ' Only FK_OfertaTurno triggers ColocaOfertaTurnoSumarios. The other
                            ' three foreign keys in this branch simply stay at 0.
                            If Campo = "FK_OfertaTurno" Then ColocaOfertaTurnoSumarios()

                        Case "MateriaDaDisciplina"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 1 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case "SumarioAulasConjuntas"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = '' "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case Else
                    End Select

                Case "M_MatriculaFalta"
                    Select Case Campo
                        Case "FK_LinhaMatricula"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)
                        Case Else
                    End Select

                Case "M_OfertaCurricular"
                    Select Case Campo
                        Case "CargaHorariaSemanal"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)
                        Case Else
                    End Select

                Case "P_SumariosActividadesNaoLectivas"
                    Select Case Campo
                        Case "FK_TempoLectivo"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)
                        Case Else
                    End Select

                Case "P_ProfessorSintesesPreEscolar"
                    Select Case Campo
                        Case "FK_TipoAvaliacaoSintese"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)
                        Case Else
                    End Select


                Case "M_MatriculaComportamentoAluno"
                    Select Case Campo
                        Case "FK_Disciplina"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)
                        Case Else
                    End Select

                Case "C_ParametroCurriculoDisciplina"

                    Select Case Campo
                        Case "FK_AreaParametroCurriculoDisciplina"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case "AnoLectivoParametro"
                            ' Existing curriculum parameters are all stamped with one fixed school
                            ' year, the same constant used for the area parameters and assessment
                            ' items below.
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 2008 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case Else
                    End Select

                Case "C_DistribuicaoCurricular"

                    Select Case Campo
                        Case "CargaHoraria"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case Else
                    End Select

                Case "C_AreaParametroCurriculoDisciplina"

                    Select Case Campo
                        Case "FK_NivelEnsino"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 1 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case "AnoLectivoAreaParametro"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 2008 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case Else
                    End Select

                Case "D_TabelaAvaliacaoAlineas"

                    Select Case Campo
                        Case "AnoLectivoAlinea"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 2008 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case Else
                    End Select

                Case "P_SumariosAulasApoio"

                    Select Case Campo
                        Case "GrupoTurmas"
                            ' The table is read in full so that each existing row can receive its
                            ' own value, which a single set-based UPDATE could not do.
                            strSQL = "SELECT * FROM P_SumariosAulasApoio "

                            Dim acds As DataSet = GetDataSet(SubsonicProviderHelpers.Basico, strSQL)

                            For Each Row As DataRow In acds.Tables(0).Rows
                                ' A new GUID per row means no two existing rows share a group
                                ' value. N rows cost N separate round trips to the database.
                                strSQL = "UPDATE P_SumariosAulasApoio SET " & Campo & " = '" & System.Guid.NewGuid.ToString() & "' WHERE (PK_SumarioAulasApoio = " & Row("PK_SumarioAulasApoio") & ") "

                                ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)
                            Next

                        Case Else
                    End Select

                Case "M_EquipaPedagogicaActas"

                    Select Case Campo
                        Case "ActaBloqueada"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case Else
                    End Select

                Case "D_TabelaAvaliacaoQuantitativaQualitativa"

                    Select Case Campo
                        Case "NotaPositiva"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                            ' This must follow the reset to 0. The listed primary keys become 1
                            ' and every other row stays 0. Running the two statements in the
                            ' opposite order would leave every row at 0.
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 1 " & _
                                    "WHERE (PK_TabelaAvaliacaoQuantitativaQualitativa IN (3, 4, 5, 111, 112, 113, 114, 115, 116, 117, 118, 119, 120, 121)) "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)
                        Case Else
                    End Select

                Case "M_LinhaMatriculaNotas"

                    Select Case Campo
                        Case "NotaExame"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)
                        Case Else
                    End Select

                Case "D_DisciplinaTurmaMISI"

                    Select Case Campo
                        Case "FK_MatrizCurricular"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                            ' The column is zeroed first, and
                            ' ColocaRegistosFKMatrizTabelaDisciplinasTurmaMISI then runs against
                            ' rows that all hold 0.
                            ColocaRegistosFKMatrizTabelaDisciplinasTurmaMISI()

                        Case "ExportarParaMISI"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 1 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case Else
                    End Select

                Case "M_TurmaAgrupadaParaMISI"

                    Select Case Campo
                        Case "Regular"
                            ' Existing grouped classes are marked Regular (1), while the
                            ' Profissional branch below marks them not professional (0).
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 1 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case "Profissional"
                            strSQL = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                            ExecuteSQL(SubsonicProviderHelpers.Basico, strSQL, 0)

                        Case Else
                    End Select

                Case Else
            End Select

            ' This point is reached only after the ALTER and every backfill call for the pair have
            ' returned. A caller can therefore read True as "column newly created".
            Return True

        End Function


#End Region


    End Class

End Namespace
