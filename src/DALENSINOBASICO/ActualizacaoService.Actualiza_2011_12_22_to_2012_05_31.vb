Option Strict Off
Imports System.Data.SqlClient
Imports System.Web
Imports LorroTix.com.inovarmais.www.GalmelioMais.Core.Servicos

Imports System.Text.RegularExpressions
Imports ServiceStack.Text
Imports System.Web.UI.WebControls
Imports System.ComponentModel.DataAnnotations


Imports System.Runtime.InteropServices
Imports System.Runtime.CompilerServices
Imports LorroTix.SubSonicHelper.ConnString
Imports ServiceStack.OrmLite

Namespace LorroTix.DALENSINOBASICO

Partial Public Class ActualizacaoService

#Region "LISTAGEM DOS METODOS PARA IDENTIFICAÇÃO DAS VERSÕES"

  ''' <summary>
  ''' Com correções na base da IE
  ''' </summary>
  ''' <remarks></remarks>
  Private Function Actualiza_2011_12_22_12_30_00() As Boolean
    ' If one CriaTabela throws, the tables after it are not created. The step logs its code and
    ' returns False.
    Try
      'Criação da tabelas Reunies com encarregados de Educação
      CriaTabela("M_ReuniaoEncarregadoEducacao")
      CriaTabela("M_ReuniaoEncarregadoEducacaoOrdemTrabalho")
      CriaTabela("M_ReuniaoEncarregadoEducacaoHistorico")
    Catch ex As Exception
      EscreveLogErro("2010.149", ex.Message)
      Return False
    End Try
    Return True
  End Function

  ''' <summary>
  ''' Com correções na base da IE
  ''' </summary>
  ''' <remarks></remarks>
  Private Function Actualiza_2012_01_12_21_40_00() As Boolean
    Try
      'Criação da tabela do D.L. 357
      CriaTabela("M_MatriculaDecLei357")
      CriaTabela("M_MatriculaDecLei357Disciplina")
    Catch ex As Exception
      EscreveLogErro("2010.150", ex.Message)
      Return False
    End Try
    Return True
  End Function

  ''' <summary>
  ''' Numa BD de uma escola estava duplicada a linha de matricula
  ''' e não apresentava uma turma associada
  ''' </summary>
  ''' <remarks></remarks>
  Private Function Actualiza_2012_01_25_10_00_00() As Boolean
    Try
      Dim query As String
      query = "SELECT Pk_Matricula "
      ' The inner query yields one row per distinct class that an enrolment's lines reach through
      ' their shift offers, limited to years 14, 15 and 16 of school year 2011. The HAVING keeps
      ' only enrolments whose lines reach more than one class.
      query &= "FROM (SELECT M_LinhaMatricula.FK_Matricula AS Pk_Matricula, M_Matricula.FK_Turma AS TurmaNaMatricula, M_Turma.PK_Turma AS XPTO2 "
      query &= "FROM M_Matricula INNER JOIN "
      query &= "M_LinhaMatricula ON M_Matricula.PK_Matricula = M_LinhaMatricula.FK_Matricula INNER JOIN "
      query &= "M_OfertaTurno ON M_LinhaMatricula.FK_OfertaTurno = M_OfertaTurno.PK_OfertaTurno INNER JOIN "
      query &= "M_OfertaCurricular AS o ON M_OfertaTurno.FK_OfertaCurricular = o.PK_OfertaCurricular INNER JOIN "
      query &= "M_Turma ON o.FK_Turma = M_Turma.PK_Turma "
      query &= "WHERE (M_Turma.FK_Ano IN (14, 15, 16)) AND (M_Turma.AnoLectivo = 2011) "
      query &= "GROUP BY M_LinhaMatricula.FK_Matricula, M_Matricula.FK_Turma, M_Turma.PK_Turma, M_Turma.AnoLectivo) AS derivedtbl_1 "
      query &= "GROUP BY Pk_Matricula "
      query &= "HAVING(COUNT(Pk_Matricula) > 1) "

      Dim ds As DataTable = GetDataSet(SubsonicProviderHelpers.Basico, query).Tables(0)

      ' If no enrolment matches, nothing is updated and the step still returns True.
      For Each dr As DataRow In ds.Rows


        ' Option Strict Off lets the Object from the row convert to Integer implicitly. A
        ' non-numeric or null value would throw and end the whole step.
        Dim pkMatricula As Integer = dr("Pk_Matricula")
        ' This lists every class the enrolment's lines reach, with no year or school-year filter.
        ' Ordering by FK_Ano descending puts the class of the highest year first. For example, if
        ' the lines reach classes of years 15 and 16, the enrolment is set to the year-16 class.
        ' When two classes share the top FK_Ano, their order is not defined.
        Dim query2 As String = "SELECT M_Matricula.FK_Turma AS TurmaNaMatricula, PK_Turma, FK_Ano "
        query2 &= "FROM M_Matricula "
        query2 &= "JOIN M_LinhaMatricula ON PK_Matricula = FK_Matricula "
        query2 &= "JOIN M_OfertaTurno ON FK_OfertaTurno = PK_OfertaTurno "
        query2 &= "JOIN M_OfertaCurricular o ON FK_OfertaCurricular = PK_OfertaCurricular "
        query2 &= "JOIN M_Turma ON o.FK_Turma = PK_Turma "
        ' pkMatricula is an Integer, so only digits are concatenated into the statement.
        query2 &= "WHERE PK_Matricula = " & pkMatricula
        query2 &= " GROUP BY M_Matricula.FK_Turma, PK_Turma, FK_Ano "
        query2 &= "ORDER BY FK_Ano desc"

        Dim drs As DataTable = GetDataSet(SubsonicProviderHelpers.Basico, query2).Tables(0)

        'Se não existir turma para lhe associar, nao tocamos lhe na turma e se 
        'juntarmos as duas linhas de matricula vamos ter a possibilidade de ficar 
        'com um total de 5 disciplinas. 
        'Deve resolver este caso manualmente.
        If drs.Rows.Count < 1 Then
          Continue For
        End If

        ' The enrolment is always moved to the class in row 0, even if it already points there.
        Dim pkTurma As Integer = drs.Rows(0)("PK_Turma")
        ExecuteSQL(SubsonicProviderHelpers.Basico, "UPDATE M_Matricula SET Fk_Turma = " & pkTurma & " WHERE Pk_Matricula = " & pkMatricula & "", 0)

      Next
    Catch ex As Exception
      ' A failure stops the loop. Enrolments after the failing one are not processed in this run.
      EscreveLogErro("2010.151", ex.Message)
      Return False
    End Try
    Return True
  End Function

  ''' <summary>
  ''' Correções na base da IE
  ''' </summary>
  ''' <remarks></remarks>
  Private Function Actualiza_2012_02_29_11_45_00() As Boolean
    Try

      'Para os sumários nao lectivos
      CriaCampo("NumeroMaximoDiasParaFazerSumarioNaoLetivo", "D_Configuracao", "INT NULL")
      ' The results of CriaCampo are ignored. The cleanup below runs whatever they return.
      CriaCampo("NumeroMaximoMinutosParaFazerSumarioNaoLetivo", "D_Configuracao", "INT NULL")

      'Limpeza da tabela D_Configuracao
      ExecuteSQL(SubsonicProviderHelpers.Basico, "UPDATE D_Configuracao SET SMTP = '', LoginSMTP = '', PasswSMTP = '' WHERE SMTP = 'smtp.gmail.com' AND LoginSMTP = 'noreply@mailer.example' AND PasswSMTP = '<password>'", 0)
    Catch ex As Exception
      ' The password literal used in the UPDATE is masked before logging, in case it appears in
      ' the exception message.
      EscreveLogErro("2010.152", Replace(ex.Message, "<password>", "<pass>"))
      Return False
    End Try
    Return True
  End Function

  '''<summary>
  'Após análise comprovou-se que só existia alterações ao nível do Ensino Secundário
  'para cumprir RCM 5/ 2011
  '''</summary>
  Private Function Actualiza_2012_03_05_10_00_00() As Boolean
    Try

      ' The links are inserted only when this call creates C_DisciplinaENES. If the table already
      ' exists, the whole block is skipped. A run that fails partway leaves the table in place, so
      ' a later run adds none of the missing links.
      If Not VerificaExisteTabela("C_DisciplinaENES", "") Then
        CriaTabela("C_DisciplinaENES")
        '------------------
        '---- Regente -----
        '------------------
        CriaLigacaoDisciplinaEnes("N186", 168, 0, 1)

        '-------------------
        '---- Disciplinas --
        '-------------------
        '-- DES Português Língua Não Materna --
        CriaLigacaoDisciplinaEnes("N301", 15, 25, 2)
        CriaLigacaoDisciplinaEnes("N302", 16, 25, 2)
        CriaLigacaoDisciplinaEnes("N303", 14, 25, 2)
        CriaLigacaoDisciplinaEnes("N304", 13, 25, 2)
        '-- DES Português Língua Segunda --
        CriaLigacaoDisciplinaEnes("N301", 15, 26, 2)
        CriaLigacaoDisciplinaEnes("N302", 16, 26, 2)
        CriaLigacaoDisciplinaEnes("N303", 14, 26, 2)
        CriaLigacaoDisciplinaEnes("N304", 13, 26, 2)
        '-- DES Português Estrangeiro --
        CriaLigacaoDisciplinaEnes("N306", 15, 43, 2)
        CriaLigacaoDisciplinaEnes("N307", 16, 43, 2)
        CriaLigacaoDisciplinaEnes("N308", 14, 43, 2)
        CriaLigacaoDisciplinaEnes("N309", 13, 43, 2)
        '-- Matemática B --
        CriaLigacaoDisciplinaEnes("N096", 185, 0, 1)
        '-- TIC --
        CriaLigacaoDisciplinaEnes("N048", 20, 0, 1)

        '-------------------
        '----- Opções ------
        '-------------------
        '-- Regentes --
        CriaLigacaoDisciplinaEnes("N162", 202, 0, 0)
        CriaLigacaoDisciplinaEnes("N100", 186, 0, 0)
        CriaLigacaoDisciplinaEnes("N014", 203, 0, 0)
        CriaLigacaoDisciplinaEnes("N118", 189, 0, 0)
        CriaLigacaoDisciplinaEnes("N018", 187, 0, 0)
        CriaLigacaoDisciplinaEnes("N104", 190, 0, 0)
        CriaLigacaoDisciplinaEnes("N222", 191, 0, 0)
        CriaLigacaoDisciplinaEnes("N116", 188, 0, 0)
        CriaLigacaoDisciplinaEnes("N002", 192, 0, 0)
        CriaLigacaoDisciplinaEnes("N009", 193, 0, 0)
        CriaLigacaoDisciplinaEnes("N022", 194, 0, 0)
        CriaLigacaoDisciplinaEnes("N024", 195, 0, 0)
        CriaLigacaoDisciplinaEnes("N036", 196, 0, 0)
        CriaLigacaoDisciplinaEnes("N044", 197, 0, 0)
        CriaLigacaoDisciplinaEnes("N098", 198, 0, 0)
        CriaLigacaoDisciplinaEnes("N114", 199, 0, 0)
        CriaLigacaoDisciplinaEnes("N126", 200, 0, 0)

        '-- 3 do cunhoneirismo --
        '-- DES Português Língua Não Materna --
        CriaLigacaoDisciplinaEnes("N311", 15, 25, 6)
        CriaLigacaoDisciplinaEnes("N312", 16, 25, 6)
        CriaLigacaoDisciplinaEnes("N313", 14, 25, 6)
        CriaLigacaoDisciplinaEnes("N314", 13, 25, 6)
        '-- DES Português Língua Segunda --
        CriaLigacaoDisciplinaEnes("N311", 15, 26, 6)
        CriaLigacaoDisciplinaEnes("N312", 16, 26, 6)
        CriaLigacaoDisciplinaEnes("N313", 14, 26, 6)
        CriaLigacaoDisciplinaEnes("N314", 13, 26, 6)
        '-- DES Português Estrangeiro --
        CriaLigacaoDisciplinaEnes("N311", 15, 43, 6)
        CriaLigacaoDisciplinaEnes("N312", 16, 43, 6)
        CriaLigacaoDisciplinaEnes("N313", 14, 43, 6)
        CriaLigacaoDisciplinaEnes("N314", 13, 43, 6)
        '-- Restantes --
        CriaLigacaoDisciplinaEnes("N220", 201, 0, 0)
        CriaLigacaoDisciplinaEnes("N040", 204, 0, 0)
        CriaLigacaoDisciplinaEnes("N110", 205, 0, 0)
        CriaLigacaoDisciplinaEnes("N132", 206, 0, 0)
        CriaLigacaoDisciplinaEnes("N044", 197, 0, 0)
        CriaLigacaoDisciplinaEnes("N114", 199, 0, 0)
        CriaLigacaoDisciplinaEnes("N230", 207, 0, 0)
        CriaLigacaoDisciplinaEnes("N130", 208, 0, 0)
        CriaLigacaoDisciplinaEnes("N144", 209, 0, 0)

        '-- 4 do cunhoneirismo --
        '-- DES Português Língua Não Materna --
        CriaLigacaoDisciplinaEnes("N331", 15, 25, 4)
        CriaLigacaoDisciplinaEnes("N332", 16, 25, 4)
        CriaLigacaoDisciplinaEnes("N333", 14, 25, 4)
        CriaLigacaoDisciplinaEnes("N334", 13, 25, 4)
        '-- DES Português Língua Segunda --
        CriaLigacaoDisciplinaEnes("N331", 15, 26, 4)
        CriaLigacaoDisciplinaEnes("N332", 16, 26, 4)
        CriaLigacaoDisciplinaEnes("N333", 14, 26, 4)
        CriaLigacaoDisciplinaEnes("N334", 13, 26, 4)
        '-- DES Português Estrangeiro --
        CriaLigacaoDisciplinaEnes("N331", 15, 43, 4)
        CriaLigacaoDisciplinaEnes("N332", 16, 43, 4)
        CriaLigacaoDisciplinaEnes("N333", 14, 43, 4)
        CriaLigacaoDisciplinaEnes("N334", 13, 43, 4)
        '-- Restantes --
        CriaLigacaoDisciplinaEnes("N150", 210, 0, 0)
        CriaLigacaoDisciplinaEnes("N156", 211, 0, 0)
        CriaLigacaoDisciplinaEnes("N148", 212, 0, 0)

        '-- 5 do cunhoneiro --
        '-- DES Português Língua Não Materna --
        CriaLigacaoDisciplinaEnes("N311", 15, 25, 5)
        CriaLigacaoDisciplinaEnes("N312", 16, 25, 5)
        CriaLigacaoDisciplinaEnes("N313", 14, 25, 5)
        CriaLigacaoDisciplinaEnes("N314", 13, 25, 5)
        '-- DES Português Língua Segunda --
        CriaLigacaoDisciplinaEnes("N311", 15, 26, 5)
        CriaLigacaoDisciplinaEnes("N312", 16, 26, 5)
        CriaLigacaoDisciplinaEnes("N313", 14, 26, 5)
        CriaLigacaoDisciplinaEnes("N314", 13, 26, 5)
        CriaLigacaoDisciplinaEnes("N311", 15, 43, 5)
        CriaLigacaoDisciplinaEnes("N312", 16, 43, 5)
        CriaLigacaoDisciplinaEnes("N313", 14, 43, 5)
        CriaLigacaoDisciplinaEnes("N314", 13, 43, 5)
        '-- Restantes --
        CriaLigacaoDisciplinaEnes("N154", 213, 0, 0)
        CriaLigacaoDisciplinaEnes("N030", 214, 0, 0)
        CriaLigacaoDisciplinaEnes("N164", 215, 0, 0)
        CriaLigacaoDisciplinaEnes("N128", 216, 0, 0)
        CriaLigacaoDisciplinaEnes("N174", 217, 0, 0)
        CriaLigacaoDisciplinaEnes("N180", 218, 0, 0)
        CriaLigacaoDisciplinaEnes("N168", 219, 0, 0)

      End If
    Catch ex As Exception
      EscreveLogErro("2010.153", ex.Message)
      Return False
    End Try
    Return True
  End Function

  Private Function Actualiza_2012_03_09_10_20_00() As Boolean
    Try
      ' The value 2011 is written only when CriaCampo returns True. The UPDATE has no WHERE, so
      ' every D_Configuracao row gets it.
      If CriaCampo("AnoLectivoInicioPrograma", "D_Configuracao", "INT NULL") Then
        ExecuteSQL(SubsonicProviderHelpers.Basico, "UPDATE D_Configuracao SET AnoLectivoInicioPrograma = 2011", 0)
      End If
    Catch ex As Exception
      EscreveLogErro("2010.154", ex.Message)
      Return False
    End Try

    Return True
  End Function

  ''' <summary>
  ''' This is a Sub with no Try. An exception goes to the caller unlogged, and no success value is
  ''' returned.
  ''' </summary>
  Private Sub Actualiza_2012_03_15_10_00_00()
    CriaTabela("C_NumeroInternoENES")
  End Sub

  Private Function Actualiza_2012_03_23_14_05_00() As Boolean
    Try
      'Adicionar o campo PermiteImpressoesWord na Configuração
      CriaCampo("PermiteImpressoesWord", "D_Configuracao", "BIT NULL")
    Catch ex As Exception
      EscreveLogErro("2010.156", ex.Message)
      Return False
    End Try
    Return True
  End Function

  Private Function Actualiza_2012_03_27_11_05_00() As Boolean
    Try
      'Criar tabela que suportará a janela para fazer manuais
      CriaTabela("M_Manual")
    Catch ex As Exception
      EscreveLogErro("2010.157", ex.Message)
      Return False
    End Try
    Return True
  End Function

  Private Function Actualiza_2012_04_05_15_40_00() As Boolean
    Try
      'Criar tabela que suportará os Botões de impressão visiveis
      CriaTabela("C_BotoesImpressaoVisiveis")
    Catch ex As Exception
      EscreveLogErro("2010.158", ex.Message)
      Return False
    End Try
    Return True
  End Function

  Private Function Actualiza_2012_04_13_12_30_00() As Boolean
    Try
      'Uma escola secundária nao representa a disciplina Oferta da Escola (Região madeira)
      'nas suas matrizes para uso quando o aluno administra essa disciplina.
      'Correr a IQuery para corrigir o erro

      '---
      '--ETAPA 1. Amarração tipo 3 de uma disciplina de outra area (nesta caso Oferta da Escola)
      ' - A tabela C_CorrespondenciaTipoDisciplinasSecundário deve estar no Tipo de disciplina
      '   Com valor de 2 (que está mal)
      Dim sql As String

      ' This uses SQL Server's UPDATE ... FROM join form. Only correspondence rows for discipline
      ' 214 in curricula of courses with Codigo_Interno 203 are set to type 3.
      sql = "UPDATE C_CorrespondenciaTipoDisciplinasSecundario SET Fk_TipoDisciplina = 3 "
      sql &= "FROM C_Curso "
      sql &= "JOIN C_MatrizCurricular on PK_Curso = FK_Curso "
      sql &= "JOIN C_CorrespondenciaTipoDisciplinasSecundario on PK_MatrizCurricular = Fk_MatrizCurricular "
      sql &= "WHERE FK_Disciplina = 214 AND Codigo_Interno = 203"

      ExecuteSQL(SubsonicProviderHelpers.Basico, sql, 0)
    Catch ex As Exception
      EscreveLogErro("2010.159", ex.Message)
      Return False
    End Try
    Return True
  End Function

  Private Function Actualiza_2012_04_13_15_30_00() As Boolean
    Try
      '--ETAPA 2. Amarração tipo 3 de uma disciplina de outra area (nesta caso Oferta da Escola)
      ' - A tabela C_CorrespondenciaTipoDisciplinasSecundário deve estar a TIPO 3
      '   Com valor de 2 (que está mal)
      Dim sql As String

      ' This is the same correction as the previous step, for discipline 208 in courses with
      ' Codigo_Interno 202. Running it again only writes 3 over 3.
      sql = "UPDATE C_CorrespondenciaTipoDisciplinasSecundario SET Fk_TipoDisciplina = 3 "
      sql &= "FROM C_Curso "
      sql &= "JOIN C_MatrizCurricular on PK_Curso = FK_Curso "
      sql &= "JOIN C_CorrespondenciaTipoDisciplinasSecundario on PK_MatrizCurricular = Fk_MatrizCurricular "
      sql &= "WHERE FK_Disciplina = 208 AND Codigo_Interno = 202"

      ExecuteSQL(SubsonicProviderHelpers.Basico, sql, 0)
    Catch ex As Exception
      EscreveLogErro("2010.160", ex.Message)
      Return False
    End Try
    Return True
  End Function

  Private Function Actualiza_2012_04_19_10_00_00() As Boolean
    Try
      'Elimina avaliações quantitativas qualitativas que não tenham nota qualitativa quando a tabela 
      'em questão é qualitativa
      Dim sql As String
      ' {0} is replaced by the period number. For example, String.Format(sql, "1") targets
      ' FK_AvaliacaoQuantitativaQualitativa1Periodo. Values not found among the tables with
      ' FK_TipoAvaliacao 2 or 5 are reset to 0. The "<> 0" test skips rows already at 0.
      sql = "UPDATE M_LinhaMatriculaNotas SET FK_AvaliacaoQuantitativaQualitativa{0}Periodo = 0 "
      sql &= "FROM M_Turma "
      sql &= "JOIN M_Matricula ON PK_Turma = FK_Turma "
      sql &= "JOIN M_LinhaMatricula ON PK_Matricula = FK_Matricula "
      sql &= "JOIN M_LinhaMatriculaNotas ON PK_LinhaMatricula = FK_LinhaMatricula "
      sql &= "WHERE FK_Ano IN (14, 15, 16) AND FK_AvaliacaoQuantitativaQualitativa{0}Periodo NOT IN ( "
      sql &= "SELECT DISTINCT PK_TabelaAvaliacaoQuantitativaQualitativa "
      sql &= "FROM D_TabelaAvaliacaoQuantitativaQualitativa "
      sql &= "WHERE FK_TipoAvaliacao IN (2, 5)) AND FK_AvaliacaoQuantitativaQualitativa{0}Periodo <> 0"

      Dim avalPer1 As String = String.Format(sql, "1")
      Dim avalPer2 As String = String.Format(sql, "2")
      Dim avalPer3 As String = String.Format(sql, "3")

      ' The three periods run as separate statements. If period 2 fails, period 1 stays changed
      ' and period 3 is not run.
      ExecuteSQL(SubsonicProviderHelpers.Basico, avalPer1, 0)
      ExecuteSQL(SubsonicProviderHelpers.Basico, avalPer2, 0)
      ExecuteSQL(SubsonicProviderHelpers.Basico, avalPer3, 0)
    Catch ex As Exception
      EscreveLogErro("2010.161", ex.Message)
      Return False
    End Try
    Return True
  End Function

  ''' <summary>
  ''' This step logs under the versao string passed in, not under a fixed 2010.x code.
  ''' </summary>
  Private Function Actualiza_2012_04_24_20_00_00(ByVal versao As String) As Boolean
    Try

      '-- ENEB --
      Dim listCodAG As New Dictionary(Of Integer, String)
      'Artes Visuais
      listCodAG(40) = "B901"
      ' The indexer assigns rather than adds. A repeated key would silently replace the earlier
      ' code instead of throwing. Several keys may share one code, as 40 and 1680 do here.
      listCodAG(1680) = "B901"
      'Artes do Espectáculo
      listCodAG(1522) = "B902"
      listCodAG(1524) = "B906"
      'Audiovisuais
      listCodAG(1622) = "B903"
      listCodAG(1624) = "B907"
      'Design
      listCodAG(1422) = "B904"
      listCodAG(1424) = "B908"
      'Multimédia
      listCodAG(1322) = "B905"
      listCodAG(1324) = "B909"
      'Construções
      listCodAG(290) = "B910"
      listCodAG(300) = "B911"
      'Desenho
      listCodAG(50) = "B912"
      'Instalações e Equipamentos
      listCodAG(310) = "B913"
      'Processamento de Madeiras / Mobiliário
      listCodAG(320) = "B914"
      'Processamento Cerâmico
      listCodAG(330) = "B915"
      'Eletrónica e Telecomunicações
      listCodAG(190) = "B916"
      'Mecatrónica
      listCodAG(340) = "B917"
      'Energia
      listCodAG(200) = "B918"
      'Manutenção de Veículos
      listCodAG(460) = "B919"
      'Climatização e Refrigeração
      listCodAG(90) = "B920"
      'Comunicação Visual e Audiovisuais
      listCodAG(110) = "B922"
      'Comunicação Visual e Multimédia
      listCodAG(120) = "B923"

      ' Only the codes in listCodAG are passed on. Keys absent from the map get no code from this
      ' call.
      PreencheDisciplinasENEB(4, 2011, listCodAG, versao)
      '-----------
    Catch ex As Exception
      EscreveLogErro(versao, ex.Message)
      Return False
    End Try
    Return True
  End Function

  Private Function Actualiza_2012_04_27_21_55_00() As Boolean
    Try
      ' The new column is BIT NULL, so existing configuration rows get NULL until they are set.
      CriaCampo("ApenasAdminNaAreaGestao", "D_Configuracao", "BIT NULL")
    Catch ex As Exception
      EscreveLogErro("2010.163", ex.Message)
      Return False
    End Try
    Return True
  End Function

  Private Function Actualiza_2012_04_30_14_35_00() As Boolean
    Try

      ' Only rows still at type 8 are moved to 10, so running this again changes nothing more.
      ' BETWEEN includes both 204 and 213.
      ExecuteSQL(SubsonicProviderHelpers.Basico, "UPDATE C_CorrespondenciaTipoDisciplinasSecundario SET Fk_TipoDisciplina = 10, ModifiedBy = 'GALMELIO+AZ', ModifiedOn = GETDATE() WHERE Pk_CorrespondenciaTipoDisciplina IN (SELECT DISTINCT Pk_CorrespondenciaTipoDisciplina FROM C_Curso JOIN C_MatrizCurricular ON PK_Curso = FK_Curso JOIN C_Disciplina ON FK_Disciplina = PK_Disciplina JOIN C_CorrespondenciaTipoDisciplinasSecundario ON PK_MatrizCurricular = Fk_MatrizCurricular WHERE Codigo_Interno BETWEEN 204 AND 213 AND FK_Disciplina IN (221, 222, 215, 236, 229, 230, 241, 270, 259, 260) AND Fk_TipoDisciplina = 8)", 0)

    Catch ex As Exception
      EscreveLogErro("2010.164", ex.Message)
      Return False
    End Try
    Return True
  End Function

  Private Function Actualiza_2012_05_04_14_20_00() As Boolean
    Try

      'Elimina alunos EAD que não frequentaram o curso para as linhas de matrículas deste alunos.
      'Note: A Linha de matricula pode ser o resultado da passagem de um aluno ou turma pode ser
      'a linha de matrícula de um aluno que entrou num curso mas nunca mais compareceu.

      ExecuteSQL(SubsonicProviderHelpers.Basico, "Update M_LinhaMatricula SET FK_SituacaoMatricula = 3 FROM M_LinhaMatricula JOIN M_Matricula ON FK_Matricula = PK_Matricula JOIN M_Turma ON FK_Turma = PK_Turma WHERE PK_LinhaMatricula IN ( SELECT PK_LinhaMatricula FROM M_LinhaMatricula JOIN M_Matricula ON FK_Matricula = PK_Matricula WHERE FK_SituacaoDaMatricula = 3) AND FK_Ano IN (14, 15, 16)", 0)

      ' Both statements go in one batch separated by ";". They clear the situation date on
      ' enrolment lines and on enrolments whose situation is 1. The 60000 is passed as the third
      ' argument, where the other calls pass 0.
      Dim sql As String = "UPDATE M_LinhaMatricula SET DataSituacao = NULL WHERE PK_LinhaMatricula IN ( "
      sql &= "SELECT PK_LinhaMatricula FROM M_LinhaMatricula WHERE FK_SituacaoMatricula = 1); "
      sql &= "UPDATE M_Matricula SET DataSituacaoDaMatricula = NULL "
      sql &= "WHERE PK_Matricula IN (SELECT PK_Matricula FROM M_Matricula WHERE FK_SituacaoDaMatricula = 1)"
      ExecuteSQL(SubsonicProviderHelpers.Basico, sql, 60000)

      ' The INSERT does not set the key, so the table decides which key the new row gets. The
      ' check only prevents a second insert once a row with key 5 exists.
      sql = "SELECT * FROM C_TipoAvaliacaoSecundario WHERE PK_TipoAvaliacaoSecundario = 5"
      Dim ds As DataTable = GetDataSet(SubsonicProviderHelpers.Basico, sql).Tables(0)
      If ds.Rows.Count = 0 Then
        ExecuteSQL(SubsonicProviderHelpers.Basico, "INSERT INTO C_TipoAvaliacaoSecundario (Descricao) VALUES ('Admitido a Exame')", 60000)
      End If
    Catch ex As Exception
      EscreveLogErro("2010.165", ex.Message)
      Return False
    End Try
    Return True
  End Function

  Private Function Actualiza_2012_05_10_10_10_00() As Boolean
    Try

      'Adiciona campos para Delegado e Subdelegado de Turma
      CriaCampo("DelegadoTurma", "M_Matricula", "BIT NULL")
      ' Both flags are BIT NULL, so existing enrolments start as NULL, not 0.
      CriaCampo("SubdelegadoTurma", "M_Matricula", "BIT NULL")

      'Port. Sec. 10/2012 de 12 de Abril
      'Define a utilização da
      'Escala de Avaliação Numérica para todos alunos do Ensino Secundário
      '--------------------------------------------------------------------- 
      'Numerica -> Cursos
      ExecuteSQL(SubsonicProviderHelpers.Basico, "UPDATE C_Curso SET FK_TipoAvaliacao = 2, ModifiedBy = 'GALMELIO+AZ', ModifiedOn = GETDATE() WHERE FK_NivelEnsino IN (23, 24, 25)", 0)
      'Numerica -> Distribuição Curricular Anual
      ExecuteSQL(SubsonicProviderHelpers.Basico, "UPDATE C_DistribuicaoCurricular SET FK_TipoAvaliacao = 2, ModifiedBy = 'GALMELIO+AZ', ModifiedOn = GETDATE() FROM C_DistribuicaoCurricular JOIN C_MatrizCurricular ON FK_MatrizCurricular = PK_MatrizCurricular JOIN C_Curso ON FK_Curso = PK_Curso WHERE FK_NivelEnsino IN (23, 24, 25)", 0)

    Catch ex As Exception
      EscreveLogErro("2010.166", ex.Message)
      Return False
    End Try
    Return True
  End Function

  Private Function Actualiza_2012_05_14_12_20_00() As Boolean
    Try
      ' Both columns become VARCHAR(50). If the first change fails, the second is not attempted.
      AlterarTamanhoCampoNaTabela("M_LinhaMatriculaNotasSecundario", "NotaCF", "VARCHAR(50)")
      AlterarTamanhoCampoNaTabela("M_LinhaMatriculaNotasSecundario", "Nota_CFD", "VARCHAR(50)")
    Catch ex As Exception
      EscreveLogErro("2010.167", ex.Message)
      Return False
    End Try
    Return True
  End Function

  Private Function Actualiza_2012_05_15_17_50_00() As Boolean
    ' The tables are created in this order. A failure leaves the later ones uncreated and returns
    ' False under 2010.168.
    Try
      CriaTabela("B_BlocosTempos")
      CriaTabela("B_Blocos")
      CriaTabela("B_BlocosTrumasReunioes")
      CriaTabela("B_RestricoesAnosReunioes")
      CriaTabela("B_RestricoesAnosReunioesProfissional")
      CriaTabela("B_RestricoesDisciplinasReunioes")
      CriaTabela("B_RestricoesDisciplinasReunioesProfissional")
      CriaTabela("B_RestricoesTurmaBloco")
      CriaTabela("B_RestricoesTurmaBlocoProfissional")
      CriaTabela("B_RestricoesProfessorBloco")
      CriaTabela("B_ProfessorAplicacao")
      CriaTabela("B_RestricoesNumeroTurmaBloco")
    Catch ex As Exception
      EscreveLogErro("2010.168", ex.Message)
      Return False
    End Try
    Return True
  End Function

  Private Function Actualiza_2012_05_16_09_05_00() As Boolean
    Try
      ' A failure on one table skips the ones after it in this list.
      CriaTabela("M_RenovacaoMatricula")
      CriaTabela("D_EpocasMatriculaElectronica")
      CriaTabela("C_DisciplinasOfertaEscola")
    Catch ex As Exception
      EscreveLogErro("2010.169", ex.Message)
      Return False
    End Try
    Return True
  End Function

  ''' <summary>
  ''' This has no Try. If the fill throws, the rename and the delete below do not run, and nothing
  ''' is logged here.
  ''' </summary>
  Private Sub Actualiza_2012_05_28_12_45_00(ByVal versao As String)
    '-- ENEB --
    Dim listCodAG As New Dictionary(Of Integer, String)
    ' This map reuses keys from the earlier ENEB step, such as 1622 and 1324, but with B6xx codes.
    ' It is a separate dictionary, so nothing from that step carries over.
    listCodAG(40) = "B601" 'Artes Visuais
    listCodAG(1680) = "B601" 'Artes Visuais
    listCodAG(1621) = "B607" 'Audiovisuais e Produção Dos Media
    listCodAG(1421) = "B608" 'Design de Comunicação
    listCodAG(1321) = "B609" '3-D e Animação
    listCodAG(1622) = "B607" 'Audiovisuais e Produção Dos Media
    listCodAG(1422) = "B608" 'Design de Comunicação
    listCodAG(1322) = "B609" '3-D e Animação
    listCodAG(1625) = "B607" 'Audiovisuais e Produção Dos Media
    listCodAG(1425) = "B608" 'Design de Comunicação
    listCodAG(1325) = "B609" '3-D e Animação
    listCodAG(1623) = "B607" 'Audiovisuais e Produção Dos Media
    listCodAG(1423) = "B608" 'Design de Comunicação
    listCodAG(1323) = "B609" '3-D e Animação
    listCodAG(1624) = "B607" 'Audiovisuais e Produção Dos Media
    listCodAG(1424) = "B608" 'Design de Comunicação
    listCodAG(1324) = "B609" '3-D e Animação
    listCodAG(1626) = "B607" 'Audiovisuais e Produção Dos Media
    listCodAG(1426) = "B608" 'Design de Comunicação
    listCodAG(1326) = "B609" '3-D e Animação
    listCodAG(360) = "B610" 'Comunicação Gráfica
    listCodAG(50) = "B612" 'Desenho
    listCodAG(170) = "B613" 'Construção Civil
    listCodAG(180) = "B615" 'Electrónica e Computadores
    listCodAG(190) = "B616" 'Electrotecnia
    listCodAG(200) = "B618" 'Energia
    listCodAG(100) = "B621" 'Contabilidade
    listCodAG(110) = "B622" 'Programação de Sistemas Informáticos
    listCodAG(120) = "B623" 'Sistemas Informáticos
    PreencheDisciplinasENEB(3, 2011, listCodAG, versao)
    '-----------

    AlteraNomeTabela("C_NumeroInternoENES", "C_NumeroInternoENE")
    ' This runs after the fill and the rename, so B921 is removed even if an earlier step inserted
    ' it. Neither map in this class assigns B921.
    ExecuteSQL(SubsonicProviderHelpers.Basico, "DELETE FROM D_DisciplinasENEB WHERE Codigo = 'B921'", 0)
  End Sub

  ''' <summary>
  ''' A_TipoApoio is created before the column is added, so it exists when AtribuiTipos runs. This
  ''' has no Try, so errors reach the caller.
  ''' </summary>
  Private Sub Actualiza_2012_05_31_09_40_00()
    CriaTabela("A_TipoApoio")
    ' AtribuiTipos runs only when CriaCampo returns True.
    If CriaCampo("FK_TipoApoio", "A_FichaApoio", "INT") Then
      AtribuiTipos()
    End If
  End Sub

#End Region

End Class
End Namespace
