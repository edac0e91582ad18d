' Upgrade steps for the Basico database schema. Each private Boolean function applies one change:
' it alters or adds a column, renames one, creates tables or an index, or backfills data. Each
' step wraps its work in Try/Catch. On an exception it logs the message under its own step code
' through EscreveLogErro and returns False; otherwise it returns True. Most steps first check
' whether a column or version is already present and return True early, so running a step again
' does nothing. The August steps depend on their order: 2010_8_5 adds FK_SituacaoMatricula, and
' 2010_8_24 only backfills it once it exists.
Imports System.Text.RegularExpressions
Imports ServiceStack.OrmLite
Imports LorroTix.SubSonicHelper

Namespace LorroTix.DALENSINOBASICO
    Partial Public Class ActualizacaoService


        Private Function Actualiza_2010_06_18_15_35_00() As Boolean

            Try

                ' These three column redefinitions have no existence check. If one throws, the
                ' ones after it in the Try are skipped and the step reports failure under
                ' 2010.020.
                AlterarTamanhoCampoNaTabela("C_Curso", "FK_CEFAreaFormacao", "INT NULL")
                AlterarTamanhoCampoNaTabela("C_Curso", "Codigo_Interno", "INT NULL")
                AlterarTamanhoCampoNaTabela("C_Curso", "SaidaProfissional", "VARCHAR(250) NULL")

            Catch ex As Exception
                EscreveLogErro("2010.020", ex.Message)
                Return False
            End Try

            Return True

        End Function

        Private Function Actualiza_2010_6_23_17_36_00() As Boolean

            Try

                ' Or evaluates both checks. If either spelling of the column is present, the
                ' column counts as already added and nothing is created.
                If VerificaExisteCampoTabela("M_Matricula", "RepresentanteDosPais") Or VerificaExisteCampoTabela("M_Matricula", "Representante_dos_Pais") Then
                    Return True
                End If

                CriaCampo("Representante_dos_Pais", "M_Matricula", "BIT NULL")

            Catch ex As Exception
                EscreveLogErro("2010.021", ex.Message)
                Return False
            End Try

            Return True

        End Function


        Private Function Actualiza_2010_6_25_11_29_00() As Boolean

            Try

                ' If the column already has the camel-case name, the rename is done. Otherwise
                ' this step expects the underscore column created by the 2010_6_23 step.
                If VerificaExisteCampoTabela("M_Matricula", "RepresentanteDosPais") Then
                    Return True
                End If

                AlteraNomeCampoNaTabela("M_Matricula", "Representante_dos_Pais", "RepresentanteDosPais")

                ' After the rename, existing rows with no value are set to 0, so the BIT column
                ' reads as false rather than NULL for old enrolments.
                Dim sSQL As String = "UPDATE M_Matricula SET RepresentanteDosPais = 0 WHERE RepresentanteDosPais IS NULL"
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sSQL, 0)


            Catch ex As Exception
                EscreveLogErro("2010.022", ex.Message)
                Return False
            End Try

            Return True

        End Function


        Private Function Actualiza_2010_6_29_10_53_00(ByVal versao As String) As Boolean

            Try

                ' This step is guarded by the version string passed in, not by a column check. The
                ' same string is used as the error log code.
                If VerificaVersaoJaExiste(versao) Then
                    Return True
                End If

                CriaCampo("NotaExame", "M_LinhaMatriculaNotas", "VARCHAR(10) NULL")

            Catch ex As Exception
                EscreveLogErro(versao, ex.Message)
                Return False
            End Try

            Return True

        End Function

        Private Function Actualiza_2010_6_29_14_57_00(ByVal versao As String) As Boolean

            Try

                If VerificaVersaoJaExiste(versao) Then
                    Return True
                End If

                ' The four corrections run in this fixed sequence before the two column changes.
                ' An exception in any of them skips everything after it in the Try.
                CorrigeDistribuicoesCefs(20, 14, 19)
                CorrigeDistribuicoesCefs(19, 15, 20)
                CorrigeDistribuicoesCefs(23, 16, 22)
                CorrigeDistribuicoesCefs(22, 17, 23)

                AlterarTamanhoCampoNaTabela("M_Matricula", "EscalaoAbonoFamilia", "INT NULL")
                AlterarTamanhoCampoNaTabela("M_Matricula", "EscalaoEIniciativas", "VARCHAR(10) NULL")

            Catch ex As Exception
                EscreveLogErro(versao, ex.Message)
                Return False
            End Try

            Return True

        End Function

#Region "CEF"


        Private Function Actualiza_2010_7_8_15_24_00() As Boolean

            Try

                'Tabelas relacionadas com o módulo ceft

                CriaTabela("M_MatriculaAlunoCEFECT")
                CriaTabela("M_MatriculaAlunoAssiduidadeCEFECT")

                CriaTabela("D_ProtocoloEmpresa")

                CriaTabela("D_Empresas")
                CriaTabela("D_Protocolos")
                CriaTabela("M_ContratoAlunoEmpresa")

                CriaTabela("D_RegulamentoCEFECT")
                CriaTabela("M_SumarioOrientadorAluno")
                CriaTabela("D_MonitorEmpresa")


                'proas
                CriaTabela("D_RegulamentoPAF")
                CriaTabela("M_Habilitacao")
                CriaTabela("M_MatriculaAlunoPAF")
                CriaTabela("M_MatriculaAlunoPAFJuri")
                CriaTabela("M_MatriculaAlunoPAFJuriActa")
                CriaTabela("M_TurmaOfertaCEF")

            Catch ex As Exception
                EscreveLogErro("2010.025", ex.Message)
                Return False
            End Try

            Return True

        End Function

#End Region

        Private Function Actualiza_2010_7_21_16_40_00() As Boolean

            Try

                CriaTabela("D_LicencaWeb")

            Catch ex As Exception
                EscreveLogErro("2010.026", ex.Message)
                Return False
            End Try

            Return True

        End Function

        Private Function Actualiza_2010_7_26_18_00_00() As Boolean

            Try

                ' The IF NOT EXISTS lookup in sysIndexes on the table's object id makes the index
                ' creation a no-op when an index with this name already exists.
                Dim sSQL As String = "IF NOT EXISTS (SELECT INDID FROM sysIndexes WHERE ID = OBJECT_ID('M_LinhaMatriculaNotas') AND NAME = 'IDX1_Notas_LinhaMatricula') CREATE INDEX IDX1_Notas_LinhaMatricula ON M_LinhaMatriculaNotas (FK_LinhaMatricula) "
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sSQL, 0)


            Catch ex As Exception
                EscreveLogErro("2010.027", ex.Message)
                Return False
            End Try

            Return True

        End Function

        Private Function Actualiza_2010_8_5_18_28_00() As Boolean

            Try

                ' Either name for the situation column counts as present, so the column is added
                ' only when neither exists.
                If VerificaExisteCampoTabela("M_Matricula", "FK_SituacaoMatricula") Then
                    Return True
                End If

                If VerificaExisteCampoTabela("M_Matricula", "FK_SituacaoDaMatricula") Then
                    Return True
                End If

                CriaCampo("FK_SituacaoMatricula", "M_Matricula", "INT NULL")

            Catch ex As Exception
                EscreveLogErro("2010.028", ex.Message)
                Return False
            End Try

            Return True

        End Function

        Private Function Actualiza_2010_8_24_10_30_00() As Boolean

            Try
                ' The backfill runs only when FK_SituacaoMatricula exists and the alternate
                ' FK_SituacaoDaMatricula name does not.
                If Not VerificaExisteCampoTabela("M_Matricula", "FK_SituacaoMatricula") Then
                    Return True
                End If

                If VerificaExisteCampoTabela("M_Matricula", "FK_SituacaoDaMatricula") Then
                    Return True
                End If

                Dim sSQL As String = "SELECT PK_Matricula FROM M_Matricula WHERE FK_SituacaoMatricula IS NULL"
                Dim ds As DataSet = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, sSQL)
                ' If no enrolment has a NULL situation, the backfill has already run. Returning
                ' here keeps a rerun from overwriting values set since then.
                If ds.Tables(0).Rows.Count = 0 Then
                    'tudo actualizado
                    Return True
                End If

                ' Every enrolment still NULL gets situation 1 first. The line situations read
                ' below then override this value per enrolment where they differ.
                sSQL = "UPDATE M_Matricula SET FK_SituacaoMatricula = 1 WHERE FK_SituacaoMatricula IS NULL"
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sSQL, 0)

                'verifica se alguma das linhas de matricula da matricula ja esta inscrito (sem ser matricula mas com o inscrito + tarde)
                sSQL = "SELECT FK_SituacaoMatricula, FK_Matricula FROM M_LinhaMatricula WHERE FK_SituacaoMatricula <> 1 GROUP BY FK_SituacaoMatricula, FK_Matricula"
                ' GROUP BY yields each distinct pair of situation and enrolment among lines whose
                ' situation is not 1.
                Dim tblSituacoes As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Basico, sSQL).Tables(0)

                sSQL = ""
                ' The loop builds one batch of UPDATE statements. For example, rows (3, 42) and
                ' (5, 42) append only "UPDATE M_Matricula SET FK_SituacaoMatricula = 3 WHERE
                ' PK_Matricula = 42; ", because situation 5 is skipped. If one enrolment has two
                ' distinct values other than 1 and 5, both statements are appended, and the one
                ' later in the batch wins.
                For Each dr As DataRow In tblSituacoes.Rows

                    Dim fk_situacaoMatricula As Integer = CInt(dr("FK_SituacaoMatricula"))

                    If fk_situacaoMatricula = 5 Then
                        'esta é a matricula, portanto continua
                    Else
                        sSQL &= "UPDATE M_Matricula SET FK_SituacaoMatricula = " & fk_situacaoMatricula & " WHERE PK_Matricula = " & CInt(dr("FK_Matricula")) & "; "
                    End If

                Next

                ' An empty string means no line carried a situation other than 1 or 5, so no batch
                ' is sent.
                If sSQL <> "" Then
                    'correr
                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Basico, sSQL, 0)
                End If

            Catch ex As Exception
                EscreveLogErro("2010.029", ex.Message)
                Return False
            End Try

            Return True

        End Function

        Private Function Actualiza_2010_8_25_15_18_00() As Boolean

            Try

                ' The date column is added only when neither of its two possible names exists on
                ' M_Matricula.
                If VerificaExisteCampoTabela("M_Matricula", "DataSituacao") Then
                    Return True
                End If

                If VerificaExisteCampoTabela("M_Matricula", "DataSituacaoDaMatricula") Then
                    Return True
                End If

                CriaCampo("DataSituacao", "M_Matricula", "DATETIME NULL")

            Catch ex As Exception
                EscreveLogErro("2010.030", ex.Message)
                Return False
            End Try

            Return True

        End Function

    End Class


End Namespace
