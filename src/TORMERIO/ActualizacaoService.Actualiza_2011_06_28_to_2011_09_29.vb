' Schema and data upgrade steps for the Ident database, one private function per step, built on
' shared helpers of the partial class: CriaCampo, EliminaCampo, CriaTabela, CriaAnoEscolar,
' VerificaExisteCampoTabela, SQL.X and ExecuteSQL. Every step wraps its work in Try. On an
' exception it logs a step code through EscreveLogErro and returns False, and otherwise it returns
' True. Some steps only change structure, adding or dropping columns and tables or registering
' school years. Others also fill data, by building batches of UPDATE or INSERT text from rows read
' beforehand.
Imports System.Data.SqlClient
Imports LorroTix.SubSonicHelper
Imports LorroTix.SubSonicHelper.Models
Imports InovarMais.Core
Imports InovarMais.Core.Language
Imports InovarMais.Core.Logging

Namespace LorroTix.TORMERIO
    Partial Class ActualizacaoService

#Region "Versions"

        ''' <summary>
        ''' When Ident cannot be reached, the step reports success without doing anything, so it
        ''' does not count as a failed upgrade.
        ''' </summary>
        Private Function Actualiza_2011_06_28_14_20_00() As Boolean
            If Not SQL.CanConnectTo([Shared].BdItem.Ident) Then
                Return True
            End If

            Try
                EliminaCampo("AnoConclusao", "D_Habilitacoes2CicloCEF")
                EliminaCampo("AnoConclusao", "D_Habilitacoes3CicloCEF")
                CriaCampo("DataConclusao", "D_Habilitacoes2CicloCEF", "DATETIME")
                CriaCampo("DataConclusao", "D_Habilitacoes3CicloCEF", "DATETIME")
                ' Grades that point at discipline 184 are moved to discipline 168 before any
                ' ordering is applied.
                SQL.X([Shared].BdItem.PassNet, "UPDATE D_HabilitacoesSecundarioNotas SET FK_Disciplina = 168 WHERE FK_Disciplina = 184", SQL.EmptyParam)

                ' Reads the ordering of disciplines that belong to official courses, leaving out
                ' FK_NivelEnsino 5 and rows with no positive Ordem. DISTINCT removes duplicate
                ' rows that the curriculum join would produce when a discipline appears in several
                ' courses with the same values.
                Dim Sql_D As String = _
                    "SELECT DISTINCT PK_Disciplina, NomeExtenso, Ordem, FK_NivelEnsino FROM C_Disciplina JOIN C_MatrizCurricular ON PK_Disciplina = FK_Disciplina" & _
                    " JOIN C_Curso ON FK_Curso = PK_Curso WHERE CursoOficial = 1 AND Ordem > 0 AND FK_NivelEnsino <> 5"
                Dim XDisciplinas As DataTable = Nothing

                Dim SQLX As String
                ' Failures in this inner block are swallowed, so the default ordering at the end
                ' still runs even if nothing here succeeded.
                Try
                    XDisciplinas = SQL.Q([Shared].BdItem.Ident, Sql_D, SQL.EmptyParam)
                    ' The fill runs only when CriaCampo returns True for the new Ordem column.
                    ' Otherwise this table keeps whatever Ordem values it already has.
                    If CriaCampo("Ordem", "D_Habilitacoes2CicloNotas", "INT") Then
                        SQLX = ""
                        For Each R As DataRow In XDisciplinas.Select("FK_NivelEnsino = 3")
                            ' One UPDATE per discipline is appended to a single batch. A row
                            ' matches either by foreign key or by exact name. Apostrophes are
                            ' doubled so the name stays a valid SQL literal, so D'Arte becomes
                            ' 'D''Arte'.
                            SQLX &= "UPDATE D_Habilitacoes2CicloNotas SET Ordem = " & R("Ordem") & " WHERE FK_Disciplina = " & R("PK_Disciplina") & " OR NomeDisciplina = '" & Replace(R("NomeExtenso").ToString(), "'", "''") & "'; "
                        Next
                        If SQLX <> "" Then
                            ' The batch runs with a 60000 timeout and is skipped when no
                            ' discipline exists at that level.
                            SQL.X([Shared].BdItem.PassNet, SQLX, 60000, New List(Of SqlParameter))
                        End If
                    End If
                    If CriaCampo("Ordem", "D_Habilitacoes3CicloNotas", "INT") Then
                        SQLX = ""
                        For Each R As DataRow In XDisciplinas.Select("FK_NivelEnsino = 4")
                            SQLX &= "UPDATE D_Habilitacoes3CicloNotas SET Ordem = " & R("Ordem") & " WHERE FK_Disciplina = " & R("PK_Disciplina") & " OR NomeDisciplina = '" & Replace(R("NomeExtenso").ToString(), "'", "''") & "'; "
                        Next
                        If SQLX <> "" Then
                            SQL.X([Shared].BdItem.PassNet, SQLX, 60000, New List(Of SqlParameter))
                        End If
                    End If

                    If CriaCampo("Ordem", "D_Habilitacoes2CicloNotasCEF", "INT") Then
                        SQLX = ""
                        ' The 2nd-cycle CEF table is filled from two levels. Level 14 is written
                        ' first, without restriction.
                        For Each R As DataRow In XDisciplinas.Select("FK_NivelEnsino = 14")
                            SQLX &= "UPDATE D_Habilitacoes2CicloNotasCEF SET Ordem = " & R("Ordem") & " WHERE FK_Disciplina = " & R("PK_Disciplina") & " OR NomeDisciplina = '" & Replace(R("NomeExtenso").ToString(), "'", "''") & "'; "
                        Next
                        If SQLX <> "" Then
                            SQL.X([Shared].BdItem.PassNet, SQLX, 60000, New List(Of SqlParameter))
                        End If

                        SQLX = ""
                        ' The level 15 pass touches only rows still lacking Ordem, so level 14
                        ' values win. If a discipline gets 3 from level 14 and 7 from level 15, it
                        ' keeps 3.
                        For Each R As DataRow In XDisciplinas.Select("FK_NivelEnsino = 15")
                            SQLX &= "UPDATE D_Habilitacoes2CicloNotasCEF SET Ordem = " & R("Ordem") & " WHERE (FK_Disciplina = " & R("PK_Disciplina") & " OR NomeDisciplina = '" & Replace(R("NomeExtenso").ToString(), "'", "''") & "')" & _
                                " AND Ordem IS NULL; "
                        Next
                        If SQLX <> "" Then
                            SQL.X([Shared].BdItem.PassNet, SQLX, 60000, New List(Of SqlParameter))
                        End If
                    End If
                    If CriaCampo("Ordem", "D_Habilitacoes3CicloNotasCEF", "INT") Then
                        SQLX = ""
                        For Each R As DataRow In XDisciplinas.Select("FK_NivelEnsino = 16")
                            SQLX &= "UPDATE D_Habilitacoes3CicloNotasCEF SET Ordem = " & R("Ordem") & " WHERE FK_Disciplina = " & R("PK_Disciplina") & " OR NomeDisciplina = '" & Replace(R("NomeExtenso").ToString(), "'", "''") & "'; "
                        Next
                        If SQLX <> "" Then
                            SQL.X([Shared].BdItem.PassNet, SQLX, 60000, New List(Of SqlParameter))
                        End If

                        SQLX = ""
                        ' Same precedence as above: level 16 values are kept and level 17 only
                        ' fills rows left NULL.
                        For Each R As DataRow In XDisciplinas.Select("FK_NivelEnsino = 17")
                            SQLX &= "UPDATE D_Habilitacoes3CicloNotasCEF SET Ordem = " & R("Ordem") & " WHERE (FK_Disciplina = " & R("PK_Disciplina") & " OR NomeDisciplina = '" & Replace(R("NomeExtenso").ToString(), "'", "''") & "')" & _
                                " AND Ordem IS NULL; "
                        Next
                        If SQLX <> "" Then
                            SQL.X([Shared].BdItem.PassNet, SQLX, 60000, New List(Of SqlParameter))
                        End If
                    End If

                    XDisciplinas.Dispose()

                Catch
                    'Não há problema se falhar quando actualiza as habilitações antigas...
                End Try

                ' Every grade row still without an order gets 50. This runs outside the inner Try,
                ' so a failure here makes the step return False.
                Dim SqlTempos As String = "UPDATE {0} SET Ordem = 50 WHERE Ordem IS NULL; "
                SQL.X([Shared].BdItem.PassNet, String.Format(SqlTempos, "D_Habilitacoes2CicloNotas") & String.Format(SqlTempos, "D_Habilitacoes3CicloNotas") & _
                         String.Format(SqlTempos, "D_Habilitacoes2CicloNotasCEF") & String.Format(SqlTempos, "D_Habilitacoes3CicloNotasCEF"), 60000, New List(Of SqlParameter))
            Catch ex As Exception
                ' The logged code identifies which step failed.
                EscreveLogErro("Ident - 2010.030", ex.Message)
                Return False
            End Try

            Return True
        End Function

        Private Function Actualiza_2011_07_01_11_00_00() As Boolean
            Try
                'Em 2010.030 foram incluidos campos novos nas tabelas D_Habilitacoes2CicloCEF, D_Habilitacoes2CicloNotas e D_Habilitacoes2CicloNotasCEF
                CriaCampo("MediaDeAcesso", "D_HabilitacoesSecundario", "FLOAT NULL")
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.031", ex.Message)
                Return False
            End Try

            Return True
        End Function

        ''' <summary>
        ''' Registers school years with fixed first-argument values 32 to 38. Years of the same
        ''' programme share the fourth argument and the short name, while the second and third
        ''' arguments count up from 1 within that programme.
        ''' </summary>
        Private Function Actualiza_2011_07_14_18_10_00() As Boolean
            Try
                CriaTabela("D_Habilitacoes3CicloNotasRegistosAlteradosFQ")
                'PF 1
                CriaAnoEscolar(32, "1", 1, 18, "PROFIJ N 1", "Profij Nivel 1")
                'PF 2 T2
                CriaAnoEscolar(33, "1", 1, 19, "PROFIJ N 2 T 2", "Profij Nivel 2 Tipo 2")
                CriaAnoEscolar(34, "2", 2, 19, "PROFIJ N 2 T 2", "Profij Nivel 2 Tipo 2")
                'PF 2 T3
                CriaAnoEscolar(35, "1", 1, 20, "PROFIJ N 2 T 3", "Profij Nivel 2 Tipo 3")
                'PF 3
                CriaAnoEscolar(36, "1", 1, 21, "PROFIJ N 3", "Profij Nivel 3")
                CriaAnoEscolar(37, "2", 2, 21, "PROFIJ N 3", "Profij Nivel 3")
                CriaAnoEscolar(38, "3", 3, 21, "PROFIJ N 3", "Profij Nivel 3")
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.032", ex.Message)
                Return False
            End Try

            Return True
        End Function

        Private Function Actualiza_2011_07_19_11_00_00() As Boolean
            Try
                CriaCampo("ValidadeDocIdent", "I_IdentAluno", "DATETIME")
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.033", ex.Message)
                Return False
            End Try

            Return True
        End Function

        Private Function Actualiza_2011_07_26_15_20_00() As Boolean
            Try
                CriaTabela("E_EmailEnviado")
                CriaTabela("E_EmailApagado")
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.034", ex.Message)
                Return False
            End Try

            Return True
        End Function

        Private Function Actualiza_2011_07_28_20_30_00() As Boolean
            Try
                CriaCampo("CIF", "D_HabilitacoesSecundarioNotas", "FLOAT")
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.035", ex.Message)
                Return False
            End Try

            Return True
        End Function

        Private Function Actualiza_2011_07_29_9_30_00() As Boolean
            Try
                'Parte de emails
                CriaTabela("P_NotificacaoProfessor")
                CriaTabela("P_NotificacaoApagadaProfessorLog")
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.036", ex.Message)
                Return False
            End Try

            Return True
        End Function

        ''' <summary>
        ''' Creates lesson periods for school years that have none. Each gets periods 1 to 17 for
        ''' every school/level row, with times copied from template rows whose
        ''' FK_EscolaAgrupamentoNivelEnsino is 0.
        ''' </summary>
        Private Function Actualiza_2011_08_02_13_50_00() As Boolean
            Try
                'Vamos criar o tempo lectivo em falta
                Dim TAno As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Ident, "SELECT DISTINCT PK_AnoLectivo, PK_AnoLectivoTempoLectivo FROM D_AnoLectivo LEFT JOIN D_AnoLectivoTempoLectivo ON PK_AnoLectivo = FK_AnoLectivo WHERE PK_AnoLectivoTempoLectivo IS NULL").Tables(0)
                ' Nothing to create means success; the other tables are not read.
                If TAno.Rows.Count = 0 Then Return True

                Dim TEscola As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Ident, "SELECT PK_EscolasAgrupamentoNivelEnsino FROM D_EscolasAgrupamentoNivelEnsino").Tables(0)
                Dim TTempos As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Ident, "SELECT * FROM D_AnoLectivoTempoLectivo WHERE FK_EscolaAgrupamentoNivelEnsino = 0").Tables(0)

                Dim SQLX As String
                For Each R As DataRow In TAno.Rows
                    SQLX = ""
                    'Escola
                    For Each RE As DataRow In TEscola.Rows
                        'Tempo
                        For T As Integer = 1 To 17
                            ' The template is looked up by period number. If there is no template
                            ' for a number, the period is inserted with empty start and end times.
                            Dim TR As DataRow() = TTempos.Select("Tempo = " & T)
                            Dim HoraInicio As String = ""
                            Dim HoraTermo As String = ""
                            If TR.Length > 0 Then
                                HoraInicio = TR(0)("HoraInicio")
                                HoraTermo = TR(0)("HoraTermo")
                            End If
                            ' One INSERT per school row and period. With 3 school rows, each year
                            ' gets 51 INSERTs in one batch.
                            SQLX &= "INSERT INTO D_AnoLectivoTempoLectivo (FK_AnoLectivo, Tempo, HoraInicio, HoraTermo, FK_EscolaAgrupamentoNivelEnsino) VALUES (" & R("PK_AnoLectivo") & ", " & T & ", '" & Replace(HoraInicio, "'", "''") & "', '" & Replace(HoraTermo, "'", "''") & "', " & RE("PK_EscolasAgrupamentoNivelEnsino") & "); "
                        Next
                    Next

                    ' The batch is empty only when there are no school rows.
                    If SQLX = "" Then Continue For
                    ' Each year's batch is executed separately. A failure on a later year leaves
                    ' earlier years already inserted and makes the step return False.
                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Ident, SQLX, 6000)
                Next
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.037", ex.Message)
                Return False
            End Try
            Return True
        End Function

        Private Function Actualiza_2011_08_03_09_55_00() As Boolean
            Try
                ' Adds three creche years with fixed first-argument values 39 to 41, all under the
                ' same fourth argument 22.
                CriaAnoEscolar(39, "C0", 1, 22, "Creche", "Creche")
                CriaAnoEscolar(40, "C1", 2, 22, "Creche", "Creche")
                CriaAnoEscolar(41, "C2", 3, 22, "Creche", "Creche")
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.038", ex.Message)
                Return False
            End Try

            Return True
        End Function

        Private Function Actualiza_2011_08_05_11_35_00() As Boolean
            Try
                ' Adds years 42 to 45. The first two share the fourth argument 23, and the other
                ' two have their own.
                CriaAnoEscolar(42, "1", 1, 23, "CEF 5 - 1", "Curso de Educação e Formação Tipo 5")
                CriaAnoEscolar(43, "2", 2, 23, "CEF 5 - 2", "Curso de Educação e Formação Tipo 5")

                CriaAnoEscolar(44, "1", 1, 24, "CEF 6", "Curso de Educação e Formação Tipo 6")
                CriaAnoEscolar(45, "1", 1, 25, "CFC", "Curso de Formação Complementar")
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.039", ex.Message)
                Return False
            End Try

            Return True
        End Function

        ''' <summary>
        ''' This step performs no work and always returns True.
        ''' </summary>
        Private Function Actualiza_2011_08_31_16_33_00() As Boolean
            Try

            Catch ex As Exception
                EscreveLogErro("Ident - 2010.040", ex.Message)
                Return False
            End Try

            Return True
        End Function


        Private Function Actualiza_2011_09_01_18_45_00() As Boolean
            Try
                ' Each column is created only when VerificaExisteCampoTabela reports it missing,
                ' so running the step again does not try to add an existing column.
                If Not VerificaExisteCampoTabela("D_AnoLectivo", "BloquearPropostas1P") Then
                    CriaCampo("BloquearPropostas1P", "D_AnoLectivo", "BIT")
                End If
                If Not VerificaExisteCampoTabela("D_AnoLectivo", "BloquearPropostas2P") Then
                    CriaCampo("BloquearPropostas2P", "D_AnoLectivo", "BIT")
                End If
                If Not VerificaExisteCampoTabela("D_AnoLectivo", "BloquearPropostas3P") Then
                    CriaCampo("BloquearPropostas3P", "D_AnoLectivo", "BIT")
                End If
            Catch ex As Exception
                EscreveLogErro("Ident - 2010.041", ex.Message)
                Return False
            End Try

            Return True
        End Function

        Private Function Actualiza_2011_09_08_09_00_00() As Boolean
            Try
                ' Both columns are nullable text, so existing school rows need no fill.
                CriaCampo("NISS", "D_Escola", "VARCHAR(50) NULL")
                CriaCampo("NCGA", "D_Escola", "VARCHAR(50) NULL")

            Catch ex As Exception
                EscreveLogErro("Ident - 2010.042", ex.Message)
                Return False
            End Try

            Return True
        End Function

        Private Function Actualiza_2011_09_08_18_23_00() As Boolean
            Try
                CriaCampo("EnsinoArticulado", "D_HabilitacoesSecundario", "BIT")
                ' Existing rows get 0 instead of NULL for the new flag. The same is done for both
                ' notification flags below.
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Ident, "UPDATE D_HabilitacoesSecundario SET EnsinoArticulado = 0 WHERE EnsinoArticulado IS NULL", 0)


                CriaCampo("Apagado", "P_NotificacaoProfessor", "BIT")
                CriaCampo("ApagadoDestinatario", "P_NotificacaoProfessor", "BIT")

                ExecuteSQL(ConnString.SubsonicProviderHelpers.Ident, "UPDATE P_NotificacaoProfessor SET Apagado = 0 WHERE Apagado IS NULL", 0)
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Ident, "UPDATE P_NotificacaoProfessor SET ApagadoDestinatario = 0 WHERE ApagadoDestinatario IS NULL", 0)


            Catch ex As Exception
                EscreveLogErro("Ident - 2010.043", ex.Message)
                Return False
            End Try

            Return True
        End Function

        Private Function Actualiza_2011_09_22_15_17_00() As Boolean
            Try

                ' The new flag is set to 0 for every existing grade row that has no value.
                CriaCampo("CompCurricular", "D_HabilitacoesSecundarioNotas", "BIT")
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Ident, "UPDATE D_HabilitacoesSecundarioNotas SET CompCurricular = 0 WHERE CompCurricular IS NULL", 0)


            Catch ex As Exception
                EscreveLogErro("Ident - 2010.044", ex.Message)
                Return False
            End Try

            Return True
        End Function


        Private Function Actualiza_2011_09_26_19_01_00() As Boolean
            Try

                ' The new column is filled so that only each student's highest-numbered secondary
                ' record is active.
                CriaCampo("Activo", "D_HabilitacoesSecundario", "BIT")

                'Todos os registos devolverão o último activado
                Dim TR As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Ident, "SELECT DISTINCT Fk_Aluno, PK_HabilitacoesSecundario FROM D_HabilitacoesSecundario").Tables(0)
                Dim Lista As New List(Of Integer)

                For Each R As DataRow In TR.Rows
                    ' The outer loop runs once per record, not once per student. A student with n
                    ' records is processed n times, each time writing the same values.
                    Dim FK_Aluno As Integer = R("Fk_Aluno")

                    Dim Lista2 As New List(Of Integer)
                    For Each RR As DataRow In TR.Select("Fk_Aluno = " & FK_Aluno)
                        Lista2.Add(RR("PK_HabilitacoesSecundario"))
                    Next
                    ' Sorting ascending puts the highest PK last. With records 12, 7 and 30, the
                    ' order becomes 7, 12, 30, and Contador reaches Count (3) only at 30. So 30
                    ' gets Activo 1, and 7 and 12 get 0.
                    Lista2.Sort()

                    Dim Contador As Integer = 1

                    For Each i As Integer In Lista2
                        ' Each record is updated by its own statement. An exception partway leaves
                        ' some flags set, and the step returns False.
                        ExecuteSQL(ConnString.SubsonicProviderHelpers.Ident, "UPDATE D_HabilitacoesSecundario SET Activo = " & If(Contador = Lista2.Count, 1, 0) & " WHERE PK_HabilitacoesSecundario = " & i, 0)
                        Contador += 1
                    Next
                Next

            Catch ex As Exception
                EscreveLogErro("Ident - 2010.045", ex.Message)
                Return False
            End Try

            Return True
        End Function

        Private Function Actualiza_2011_09_29_15_30_00() As Boolean
            Try
                ' NumID is filled from NumBI only when CriaCampo returns True. A NULL NumBI
                ' becomes '0', and any other value is cast to text.
                If CriaCampo("NumID", "D_Professor", "VARCHAR(255)") Then
                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Ident, "UPDATE D_Professor SET NumID = CASE WHEN(NumBI IS NULL) THEN '0' ELSE CAST(NumBI AS VARCHAR(255)) END", 0)
                End If

                ' The drop has to come after the copy above, or the NumBI values would be lost
                ' before reaching NumID. It runs even when the copy was skipped.
                EliminaCampo("NumBI", "D_Professor")
                ' Sets the description text of the SAE row whose key is 1.
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Ident, "UPDATE D_SAE SET Descricao = 'Chefe dos Serviços da Administração Escolar' WHERE PK_SAE = 1", 0)

            Catch ex As Exception
                EscreveLogErro("Ident - 2010.046", ex.Message)
                Return False
            End Try

            Return True
        End Function

#End Region

    End Class


End Namespace
