' Update steps that add two disciplines and three official curricula, each with per-discipline
' distribution entries, then create a table and correct existing distribution rows with direct
' SQL. Disciplines 380 and 381 are created first because the curricula below reference them. A
' curriculum's entries are written only when CriaCurriculoOficial returns True. The SQL updates
' change only rows that already exist, so each one runs after the inserts it targets. The later
' step reaches curricula 275, 276 and 277 again by their internal codes.
Option Strict Off

Imports LorroTix.SubSonicHelper.ConnString
Imports LorroTix.SharedEnums
Imports System.Data.SqlClient
Imports SubSonic
Imports InovarMais.Core.Utils
Imports InovarMais.Avaliacoes.DAL
Imports LorroTix.Extensions
Imports i9.Services
Imports Newtonsoft.Json

Namespace LorroTix.DALENSINOBASICO
Partial Public Class ActualizacaoService

    Private Sub Actualiza_2012_07_10_00_30_00()

        CriaNovasDisciplinas(380, "Educação p/a Cidadania", "Edu. Cid.", "EC", 1)
        CriaNovasDisciplinas(381, "Apoio ao Estudo", "A. Estudo", "AE", 1)

        ' novos curriculos
        If CriaCurriculoOficial("1º Ciclo Ensino Básico", "Decreto Lei Nº 139/2012", CInt(TipoLectivoEnum.EnsinoBasico1Ciclo), 5, 275, False, 1) Then
            ' Each call names curriculum 275 and a discipline code. Every list in this block has
            ' four values, while the blocks for 276 and 277 use two and three, so a new entry
            ' should match the length used by its block.
            CriaMatrizEDistribuicaoCurricular(275, 168, 0, "", "", 0, New List(Of Double) From {9, 9, 9, 9})  ' port
            CriaMatrizEDistribuicaoCurricular(275, 5, 0, "", "", 0, New List(Of Double) From {9, 9, 9, 9})   ' mat
            CriaMatrizEDistribuicaoCurricular(275, 6, 0, "", "", 0, New List(Of Double) From {5, 5, 5, 5})  ' est
            CriaMatrizEDistribuicaoCurricular(275, 171, 0, "", "", 0, New List(Of Double) From {1, 1, 1, 1})    ' RP
            CriaMatrizEDistribuicaoCurricular(275, 8, 0, "", "", 0, New List(Of Double) From {1, 1, 1, 1})  ' TIC
            CriaMatrizEDistribuicaoCurricular(275, 9, 0, "", "", 0, New List(Of Double) From {0, 0, 0, 0})  ' ingles
            CriaMatrizEDistribuicaoCurricular(275, 10, 0, "", "", 0, New List(Of Double) From {0, 0, 0, 0})  ' Expressões
            CriaMatrizEDistribuicaoCurricular(275, 380, 0, "", "", 0, New List(Of Double) From {0, 0, 0, 0})  ' Edu Cid
            CriaMatrizEDistribuicaoCurricular(275, 12, 0, "", "", 0, New List(Of Double) From {1, 1, 1, 1})  ' activi
            ' Sets FK_TipoAvaliacao to 1 for disciplines 168 and 5 of official course 275. The
            ' joins only find rows that the calls above have just created, so moving this ahead of
            ' them would leave those rows unchanged.
            ExecuteSQL(SubsonicProviderHelpers.Basico, "UPDATE C_DistribuicaoCurricular SET FK_TipoAvaliacao = 1, ModifiedOn = GETDATE(), ModifiedBy = 'INOVAR+AZ' FROM C_Curso JOIN C_MatrizCurricular ON PK_Curso = FK_Curso JOIN C_DistribuicaoCurricular ON PK_MatrizCurricular = FK_MatrizCurricular WHERE Codigo_Interno = 275 AND CursoOficial = 1 AND FK_Disciplina IN (168, 5)", 0)
        End If

        ' The third argument is 22 for disciplines 13 to 16 and 0 for the rest. The value is
        ' passed through as it stands.
        If CriaCurriculoOficial("2º Ciclo Ensino Básico", "Decreto Lei Nº 139/2012", CInt(TipoLectivoEnum.EnsinoBasico2Ciclo), 1, 276, False, 1) Then
            CriaMatrizEDistribuicaoCurricular(276, 168, 0, "", "", 0, New List(Of Double) From {6, 6}) ' port
            CriaMatrizEDistribuicaoCurricular(276, 13, 22, "", "", 0, New List(Of Double) From {3, 3}) ' ELP
            CriaMatrizEDistribuicaoCurricular(276, 14, 22, "", "", 0, New List(Of Double) From {0, 0})  ' EHG
            CriaMatrizEDistribuicaoCurricular(276, 15, 22, "", "", 0, New List(Of Double) From {0, 0})  ' EEG
            CriaMatrizEDistribuicaoCurricular(276, 16, 22, "", "", 0, New List(Of Double) From {0, 0})  ' ECR
            CriaMatrizEDistribuicaoCurricular(276, 36, 0, "", "", 0, New List(Of Double) From {3, 3})  ' MAT
            CriaMatrizEDistribuicaoCurricular(276, 5, 0, "", "", 0, New List(Of Double) From {6, 6}) ' Natureza
            CriaMatrizEDistribuicaoCurricular(276, 17, 0, "", "", 0, New List(Of Double) From {3, 3}) ' TIC
            CriaMatrizEDistribuicaoCurricular(276, 33, 0, "", "", 0, New List(Of Double) From {2, 2}) ' EV
            CriaMatrizEDistribuicaoCurricular(276, 34, 0, "", "", 0, New List(Of Double) From {2, 2}) ' ef
            CriaMatrizEDistribuicaoCurricular(276, 19, 0, "", "", 0, New List(Of Double) From {2, 2}) ' DM
            CriaMatrizEDistribuicaoCurricular(276, 20, 0, "", "", 0, New List(Of Double) From {3, 3})   ' EP
            CriaMatrizEDistribuicaoCurricular(276, 12, 0, "", "", 0, New List(Of Double) From {0, 0})  ' Activid
            ' Code 381 is the discipline created at the top of this method.
            CriaMatrizEDistribuicaoCurricular(276, 381, 0, "", "", 0, New List(Of Double) From {5, 5})
        End If

        ' The block runs only if creating curriculum 277 succeeds, as with the two before it.
        If CriaCurriculoOficial("3º Ciclo Ensino Básico", "Decreto Lei Nº 139/2012", CInt(TipoLectivoEnum.EnsinoBasico3Ciclo), 1, 277, False, 1) Then

            CriaMatrizEDistribuicaoCurricular(277, 168, 0, "", "", 0, New List(Of Double) From {5, 5, 5}) ' port
            ' Disciplines 13 to 16 are added twice for curriculum 277, once with 22 and once with
            ' 24. The two sets differ only in that argument and in the hours of discipline 13, {3,
            ' 2, 3} against {3, 3, 2}.
            CriaMatrizEDistribuicaoCurricular(277, 13, 22, "", "", 0, New List(Of Double) From {3, 2, 3})  ' novo
            CriaMatrizEDistribuicaoCurricular(277, 14, 22, "", "", 0, New List(Of Double) From {0, 0, 0})
            CriaMatrizEDistribuicaoCurricular(277, 15, 22, "", "", 0, New List(Of Double) From {0, 0, 0})
            CriaMatrizEDistribuicaoCurricular(277, 16, 22, "", "", 0, New List(Of Double) From {0, 0, 0})

            CriaMatrizEDistribuicaoCurricular(277, 13, 24, "", "", 0, New List(Of Double) From {3, 3, 2}) ' novo
            CriaMatrizEDistribuicaoCurricular(277, 14, 24, "", "", 0, New List(Of Double) From {0, 0, 0})
            CriaMatrizEDistribuicaoCurricular(277, 15, 24, "", "", 0, New List(Of Double) From {0, 0, 0})
            CriaMatrizEDistribuicaoCurricular(277, 16, 24, "", "", 0, New List(Of Double) From {0, 0, 0})

            CriaMatrizEDistribuicaoCurricular(277, 29, 0, "", "", 0, New List(Of Double) From {2, 3, 2})    ' hist
            CriaMatrizEDistribuicaoCurricular(277, 30, 0, "", "", 0, New List(Of Double) From {2, 3, 3})   ' geo
            CriaMatrizEDistribuicaoCurricular(277, 5, 0, "", "", 0, New List(Of Double) From {5, 5, 5})   ' cn
            CriaMatrizEDistribuicaoCurricular(277, 31, 0, "", "", 0, New List(Of Double) From {3, 3, 3}) ' tic
            CriaMatrizEDistribuicaoCurricular(277, 32, 0, "", "", 0, New List(Of Double) From {3, 3, 3}) ' ef
            CriaMatrizEDistribuicaoCurricular(277, 33, 0, "", "", 0, New List(Of Double) From {2, 2, 3})  ' ev
            CriaMatrizEDistribuicaoCurricular(277, 20, 0, "", "", 0, New List(Of Double) From {3, 3, 3})   'ep
            CriaMatrizEDistribuicaoCurricular(277, 12, 0, "", "", 0, New List(Of Double) From {0, 0, 0})  ' atividades
            CriaMatrizEDistribuicaoCurricular(277, 71, 0, "", "", 0, New List(Of Double) From {2, 2, 0})  ' ap
        End If

    End Sub


    Private Sub Actualiza_2012_07_10_10_10_00()
        ' Creates the named table, with its name passed exactly as spelled.
        CriaTabela("C_ConficuracaoImpressaoDiploma")
    End Sub

    Private Sub Actualiza_2012_07_10_20_40_00()
        ' The exam correction for 2011 runs before the hours update, and the two steps are
        ' independent of each other.
        RetificaExamesBasico(2011)
        ' Sets CargaHoraria to 1 for discipline 12 in official courses 275, 276 and 277, whatever
        ' the creation calls wrote. If a curriculum was never created, the join finds no rows for
        ' it and nothing is changed.
        ExecuteSQL(SubsonicProviderHelpers.Basico, "UPDATE C_DistribuicaoCurricular SET CargaHoraria = 1 FROM C_DistribuicaoCurricular JOIN C_MatrizCurricular ON FK_MatrizCurricular = PK_MatrizCurricular JOIN C_Curso ON FK_Curso = PK_Curso WHERE CursoOficial = 1 AND Codigo_Interno IN (275, 276, 277) AND FK_Disciplina = 12", 0)
    End Sub

End Class
End Namespace
