' Brings the Imagens SQL Server database schema up to a fixed target version. It does this by
' running numbered upgrade steps and recording each completed one in a Versao table for school 1.
' A caller passes one of the dates in Datas to Actualiza, which makes sure the Versao table
' exists, reads and caches the highest recorded version, and, if that is below the built-in
' target, runs the step whose date matches exactly through a wrapper that skips versions already
' recorded. The steps use helpers that check INFORMATION_SCHEMA before creating tables or adding
' or dropping columns, so rerunning a step leaves existing objects alone. Errors go to the Windows
' event log and to a per-call list, which Actualiza returns and the wrapper checks before
' recording a version.
Imports System.Data
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.Extensions

Namespace LorroTix.DALIMAGENS
''' <summary>
''' Holds the per-call error list and the cached database version, so state carries over between
''' calls on one instance. Every step and helper targets the Imagens connection string.
''' </summary>
Friend Class ActualizacaoService
    ''' <summary>
    ''' Error messages of the current Actualiza(Date) call. It is replaced with a new list at the
    ''' start of each call and filled by EscreveLogErro, so it must exist before any step or helper
    ''' logs an error.
    ''' </summary>
    Private ListaErrosActualizacaoWeb As List(Of String)
    ''' <summary>
    ''' Last version handed to GravaVersao, exposed through _Historico. It is set even when the
    ''' version row already existed.
    ''' </summary>
    Private historico As String
    ''' <summary>
    ''' Step dates. The entry at position i selects the step in Case i of Actualiza, so entries are
    ''' matched by index.
    ''' </summary>
    Private _Datas As New List(Of Date)
    ''' <summary>
    ''' Cached highest version number for school 1. Zero means not yet read, so DaVersaoBD queries
    ''' again while it stays zero.
    ''' </summary>
    Private _VersaoBaseDados As Integer
    ''' <summary>
    ''' Set once CriaTabelaVersao has confirmed the Versao table exists, so later calls on the same
    ''' instance skip the existence query.
    ''' </summary>
    Private _existeTabelaVersao As Boolean = False

    ''' <summary>
    ''' Returns the version most recently recorded through this instance, or Nothing until a step
    ''' completes without errors.
    ''' </summary>
    Public ReadOnly Property _Historico As String
        Get
            Return historico
        End Get
    End Property

#Region "Datas"

    ''' <summary>
    ''' Fills the step dates in ascending order, with the time part included. Actualiza compares
    ''' them to its argument with exact equality, so a date without the matching hour and minute
    ''' selects no step. Example: New Date(2010, 11, 24) does not match index 4, which is 10:58.
    ''' </summary>
    Sub New()
        _Datas.Add(New Date(2010, 1, 1))
        _Datas.Add(New Date(2010, 6, 25))
        _Datas.Add(New Date(2010, 7, 21))
        _Datas.Add(New Date(2010, 11, 19))
        _Datas.Add(New Date(2010, 11, 24, 10, 58, 0))
        _Datas.Add(New Date(2010, 11, 25, 15, 9, 0)) 'Tabela DocumentosProjectoFSE
        _Datas.Add(New Date(2010, 11, 26, 15, 18, 0)) 'Campos Auditoria DocumentosProjectoFSE + Insert com logotipos FSE
        _Datas.Add(New Date(2011, 4, 6, 19, 0, 0))
        _Datas.Add(New Date(2011, 7, 26, 17, 25, 0)) 'EmailEnviadoAnexos
        _Datas.Add(New Date(2011, 7, 27, 17, 30, 0)) 'AnexosNotificacoesProfessores
        _Datas.Add(New Date(2011, 10, 14, 14, 30, 0)) 'FicheirosPortfolioAluno
        _Datas.Add(New Date(2011, 10, 20, 14, 30, 0)) 'DocumentosSumariosModulo
        _Datas.Add(New Date(2012, 1, 4, 20, 30, 0)) 'DocumentosSumariosDiarios
        _Datas.Add(New Date(2012, 3, 2, 20, 30, 0)) 'DocumentosGallerexRelacaoNecessidade e DocumentosGallerexEncargos
        _Datas.Add(New Date(2012, 3, 20, 10, 55, 0)) '2010.015 -- Logotipos
        _Datas.Add(New Date(2012, 3, 26, 15, 0, 0)) '2010.016 -- Novos campos de Logotipos
        _Datas.Add(New Date(2012, 4, 3, 10, 0, 0)) '2010.017 -- DocumentosPessoalAccaoFormacao
        _Datas.Add(New Date(2012, 4, 4, 10, 0, 0)) '2010.018 -- Sincronizacao
        _Datas.Add(New Date(2012, 9, 6, 19, 30, 0)) '2010.019 -- BD Ficheiros
        _Datas.Add(New Date(2012, 9, 27, 19, 50, 0)) '2010.020 -- DocumentosPessoal
        _Datas.Add(New Date(2012, 9, 29, 19, 30, 0)) '2010.021 -- AnexosFichaApoio
        _Datas.Add(New Date(2012, 9, 30, 19, 30, 0)) '2010.022 -- AnexosFichaApoio Add Campo Data
        _Datas.Add(New Date(2013, 1, 25, 19, 0, 0)) '2010.023 -- ControloAcessos
        _Datas.Add(New Date(2013, 5, 15, 12, 55, 0)) '2013.001 -- Log
        _Datas.Add(New Date(2013, 5, 28, 15, 40, 0)) '2013.002 -- FicheirosENES
        _Datas.Add(New Date(2013, 5, 29, 16, 0, 0)) '2013.003 -- tabela Ficheiros
        _Datas.Add(New Date(2013, 7, 7, 10, 0, 0)) '2013.004 -- Docs acta
    End Sub

    ''' <summary>
    ''' Exposes the same list instance, so a caller that adds or removes entries shifts the
    ''' index-to-step mapping used by Actualiza.
    ''' </summary>
    Public ReadOnly Property Datas As List(Of Date)
        Get
            Return _Datas
        End Get
    End Property

    Public ReadOnly Property VersaoBaseDados() As Integer
        Get
            Return _VersaoBaseDados
        End Get
    End Property

    ''' <summary>
    ''' Reads the version from the database only while the cache is zero. Later calls return the
    ''' cached value even after GravaVersao has added newer rows, so the target-version guard in
    ''' Actualiza keeps seeing the value read on the first call.
    ''' </summary>
    Private Function DaVersaoBD(ByVal idEscola As Integer) As Integer
        If VersaoBaseDados = 0 Then
            _VersaoBaseDados = DaVersaoBaseDados(idEscola)
        End If
        Return _VersaoBaseDados
    End Function

    ''' <summary>
    ''' CriaTabela does nothing when the table already exists, so on an existing database this costs
    ''' only the existence query. The flag then avoids even that on later calls.
    ''' </summary>
    Private Sub CriaTabelaVersao()
        If _existeTabelaVersao Then Return

        CriaTabela("Versao")

        _existeTabelaVersao = VerificaExisteTabela("Versao")
    End Sub

    ''' <summary>
    ''' Runs at most one step per call, the one whose date equals data. Returns the errors logged
    ''' during this call. An empty list can mean success, no matching date, or a database already at
    ''' the target version.
    ''' </summary>
    Public Function Actualiza(ByVal data As Date) As List(Of String)
        ListaErrosActualizacaoWeb = New List(Of String)
        CriaTabelaVersao()

        ' Target version. The dots are removed so it compares as an integer: "2013.004" becomes
        ' 2013004, the same form DaVersaoBaseDados computes with REPLACE and CAST.
        Dim novaVersao As String = "2013.004"
        Dim v = CType(novaVersao.Replace(".", ""), Integer)
        ' School 1 is the only school whose version is read or written anywhere in this class.
        Dim versaobd As Integer = DaVersaoBD(1)
        ' When the database already holds 2013004 or higher, no step runs, whatever date is
        ' passed. Example: a highest row of "2010.023" gives 2010023, which is below 2013004, so
        ' the call goes on to the Select.
        If v <= versaobd Then Return ListaErrosActualizacaoWeb

        Dim validar As Boolean = True

        ' Select Case True pattern. Each Case expression is a Boolean and the first one that
        ' evaluates to True runs; the rest are skipped. If data matches no entry, nothing runs.
        Select Case validar
            ' Each step is passed by AddressOf together with the version string it is recorded
            ' under. The string here, not the label a step uses in its own log message, is what
            ' goes into the Versao table.
            Case Date.Equals(data, Datas(0)) : Actualiza(AddressOf Actualiza_2010_01_01, "2010.001")
            Case Date.Equals(data, Datas(1)) : Actualiza(AddressOf Actualiza_2010_01_02, "2010.002")
            Case Date.Equals(data, Datas(2)) : Actualiza(AddressOf Actualiza_2010_01_21, "2010.003")
            Case Date.Equals(data, Datas(3)) : Actualiza(AddressOf Actualiza_2010_11_19, "2010.004")
            Case Date.Equals(data, Datas(4)) : Actualiza(AddressOf Actualiza_2010_11_24, "2010.005")
            Case Date.Equals(data, Datas(5)) : Actualiza(AddressOf Actualiza_2010_11_25_15_09_00, "2010.006")
            Case Date.Equals(data, Datas(6)) : Actualiza(AddressOf Actualiza_2010_11_26_15_18_00, "2010.007")
            Case Date.Equals(data, Datas(7)) : Actualiza(AddressOf Actualiza_2011_04_06_19_00_00, "2010.008")
            Case Date.Equals(data, Datas(8)) : Actualiza(AddressOf Actualiza_2011_07_26_17_26_00, "2010.009")
            Case Date.Equals(data, Datas(9)) : Actualiza(AddressOf Actualiza_2011_07_27_17_30_00, "2010.010")
            Case Date.Equals(data, Datas(10)) : Actualiza(AddressOf Actualiza_2011_10_14_14_30_00, "2010.011")
            Case Date.Equals(data, Datas(11)) : Actualiza(AddressOf Actualiza_2011_10_20_15_30_00, "2010.012")
            Case Date.Equals(data, Datas(12)) : Actualiza(AddressOf Actualiza_2012_01_04_20_30_00, "2010.013")
            Case Date.Equals(data, Datas(13)) : Actualiza(AddressOf Actualiza_2012_03_02_20_30_00, "2010.014")
            Case Date.Equals(data, Datas(14)) : Actualiza(AddressOf Actualiza_2012_03_20_10_55_00, "2010.015")
            Case Date.Equals(data, Datas(15)) : Actualiza(AddressOf Actualiza_2012_03_26_15_00_00, "2010.016")
            Case Date.Equals(data, Datas(16)) : Actualiza(AddressOf Actualiza_2012_04_03_10_00_00, "2010.017")
            Case Date.Equals(data, Datas(17)) : Actualiza(AddressOf Actualiza_2012_04_04_10_00_00, "2010.018")
            Case Date.Equals(data, Datas(18)) : Actualiza(AddressOf Actualiza_2012_09_06_19_30_00, "2010.019")
            Case Date.Equals(data, Datas(19)) : Actualiza(AddressOf Actualiza_2012_09_27_19_50_00, "2010.020")
            Case Date.Equals(data, Datas(20)) : Actualiza(AddressOf Actualiza_2012_09_29_19_30_00, "2010.021")
            Case Date.Equals(data, Datas(21)) : Actualiza(AddressOf Actualiza_2012_09_30_19_30_00, "2010.022")
            Case Date.Equals(data, Datas(22)) : Actualiza(AddressOf Actualiza_2013_01_25_19_00_00, "2010.023")
            Case Date.Equals(data, Datas(23)) : Actualiza(AddressOf Actualiza_2013_05_15_12_55_00, "2013.001")
            Case Date.Equals(data, Datas(24)) : Actualiza(AddressOf Actualiza_2013_05_28_15_40_00, "2013.002")
            Case Date.Equals(data, Datas(25)) : Actualiza(AddressOf Actualiza_2013_05_29_16_00_00, "2013.003")
            Case Date.Equals(data, Datas(26)) : Actualiza(AddressOf Actualiza_2013_07_07_10_00_00, "2013.004")
        End Select
        Return ListaErrosActualizacaoWeb
    End Function

    ''' <summary>
    ''' Runs a step at most once for school 1. The Versao row is checked first and written only
    ''' after the step returns without throwing. The steps up to 2010.023 are Functions that catch
    ''' their own errors and return a Boolean. The Action(Of String) conversion drops that Boolean,
    ''' so a step is recorded only if it logged no error while running. The 2013 steps are Subs with
    ''' no Try, so their exceptions reach the Catch here. In that case nothing is recorded, and the
    ''' next call with the same date runs the step again.
    ''' </summary>
    Private Sub Actualiza(ByVal passo As Action(Of String), ByVal versao As String)
        Try
            If VersionAlreadyExists(versao, 1) Then Return
            Dim errosAntes As Integer = ListaErrosActualizacaoWeb.Count
            passo(versao)
            If ListaErrosActualizacaoWeb.Count = errosAntes Then GravaVersao(1, versao)
        Catch ex As Exception
            ' Exceptions from VersionAlreadyExists or GravaVersao also land here and are logged
            ' under the same version label, and they too leave the version unrecorded.
            EscreveLogErro("Imagens - {0}".FormatWith(versao), ex.Message)
        End Try
    End Sub

#End Region

#Region "Actualizações"

    ''' <summary>
    ''' First baseline step: it creates six tables and adds SumarioAulasConjuntas to
    ''' DocumentosSumarios. The first failing call skips the rest, but a rerun passes over the
    ''' tables already made. CriaCampo fills the new column with empty strings on existing rows.
    ''' </summary>
    Private Function Actualiza_2010_01_01() As Boolean
        Try
            CriaTabela("Imagem")
            CriaTabela("DocumentosSumarios")
            CriaTabela("DocumentosGallerexSinistros")
            CriaTabela("Imagens_Pessoal")
            CriaTabela("DocumentosSumarioEFA")
            CriaTabela("LogotiposRelatoriosEnsinoBasico")

            CriaCampo("SumarioAulasConjuntas", "DocumentosSumarios", "VARCHAR(50)")
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.001", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2010_01_02() As Boolean
        Try
            CriaTabela("DocumentosAlunos")
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.002", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2010_01_21() As Boolean
        Try
            CriaTabela("LogotiposRelatoriosPessoal")
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.003", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Adds the nullable FSE logo column that step 2010.007 later fills for school 1.
    ''' </summary>
    Private Function Actualiza_2010_11_19() As Boolean
        Try
            CriaCampo("LogotipoFundoSocialEuropeu", "LogotiposRelatoriosEnsinoBasico", "IMAGE NULL")
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.004", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Empty Try. It returns True, so the step only records version 2010.005.
    ''' </summary>
    Private Function Actualiza_2010_11_24() As Boolean
        Try
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.005", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Creates the FSE documents table without audit columns. The next step drops audit columns by
    ''' name in case an existing table has them.
    ''' </summary>
    Private Function Actualiza_2010_11_25_15_09_00() As Boolean
        Try
            CriaTabela("DocumentosProjectoFSE")
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.006", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Removes any audit columns from DocumentosProjectoFSE, then stores the embedded FSE logo for
    ''' school 1 only if no logo is present yet.
    ''' </summary>
    Private Function Actualiza_2010_11_26_15_18_00() As Boolean
        Try
            EliminaCampo("CreatedOn", "DocumentosProjectoFSE")
            EliminaCampo("CreatedBy", "DocumentosProjectoFSE")
            EliminaCampo("ModifiedOn", "DocumentosProjectoFSE")
            EliminaCampo("ModifiedBy", "DocumentosProjectoFSE")

            ' The result of this read decides the statement. No row means an INSERT of a new row
            ' for school 1, a row with a NULL logo means an UPDATE, and a non-null logo leaves the
            ' data untouched and ends the step with success.
            Dim sql As String = "SELECT LogotipoFundoSocialEuropeu FROM LogotiposRelatoriosEnsinoBasico WHERE FK_Escola = 1"
            Dim logo = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, sql).Tables(0)
            If logo.Rows.Count = 0 Then
                sql = "INSERT INTO LogotiposRelatoriosEnsinoBasico (Fk_Escola, LogotipoFundoSocialEuropeu, CreatedOn, CreatedBy) VALUES (1, @fse, GETDATE(), 'SISTEMA-INSTALACAO')"
            Else
                ' Only the first returned row is inspected. The UPDATE then sets every row of
                ' school 1.
                If logo.Rows(0)(0) Is DBNull.Value Then
                    sql = "UPDATE LogotiposRelatoriosEnsinoBasico SET LogotipoFundoSocialEuropeu = @fse, ModifiedOn = GETDATE(), ModifiedBy = 'SISTEMA-INSTALACAO' WHERE FK_Escola = 1"
                Else
                    Return True
                End If
            End If

            ' The image bytes are bound as a parameter rather than placed in the SQL text, as
            ' binary data has to be.
            Dim imagem = EmbeddedResourceLoader.LoadEmbeddedBytes("FundoSocialEuropeu.png")
            Using cnn As New SqlConnection(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens)
                cnn.Open()
                Dim cmd As New SqlCommand(sql, cnn)
                cmd.Parameters.AddWithValue("@fse", imagem)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.007", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' No work; the step only records version 2010.008.
    ''' </summary>
    Private Function Actualiza_2011_04_06_19_00_00() As Boolean
        Return True
    End Function

    Private Function Actualiza_2011_07_26_17_26_00() As Boolean
        Try
            CriaTabela("EmailEnviadoAnexos")
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.009", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2011_07_27_17_30_00() As Boolean
        Try
            CriaTabela("AnexosNotificacoesProfessores")
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.010", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2011_10_14_14_30_00() As Boolean
        Try
            CriaTabela("FicheirosPortfolioAluno")
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.011", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2011_10_20_15_30_00() As Boolean
        Try
            CriaTabela("DocumentosSumariosModulo")
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.012", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2012_01_04_20_30_00() As Boolean
        Try
            CriaTabela("DocumentosSumariosDiarios")
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.013", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Two tables in sequence. If the first create fails, the second is not attempted until the
    ''' step runs again.
    ''' </summary>
    Private Function Actualiza_2012_03_02_20_30_00() As Boolean
        Try
            CriaTabela("DocumentosGallerexRelacaoNecessidade")
            CriaTabela("DocumentosGallerexEncargos")
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.014", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Adds two BIT flags to the logo table and sets them to 1 on every row. The UPDATE runs only
    ''' when the column is newly added, because CriaCampo returns False for an existing column.
    ''' </summary>
    Private Function Actualiza_2012_03_20_10_55_00() As Boolean
        Try
            ' Version 2010.016 replaces these flags with Posicao columns and drops them. Checking
            ' for it first keeps this step from re-adding columns that the later step already
            ' removed.
            If VersionAlreadyExists("2010.016", 1) Then Return True

            ' No WHERE clause, so the flag is set on every row regardless of school.
            Dim cmdLogo As String = "UPDATE LogotiposRelatoriosEnsinoBasico SET {0} = 1, ModifiedBy = 'SISTEMA+ACTUALIZACAO', ModifiedOn = GETDATE()"
            If CriaCampo("LogotipoMinisterioDireita", "LogotiposRelatoriosEnsinoBasico", "BIT NULL") Then
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, String.Format(cmdLogo, "LogotipoMinisterioDireita"))
            End If
            If CriaCampo("LogotipoFundoSocialEuropeuDireita", "LogotiposRelatoriosEnsinoBasico", "BIT NULL") Then
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, String.Format(cmdLogo, "LogotipoFundoSocialEuropeuDireita"))
            End If

        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.015", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Converts the left/right BIT flags into one-letter position columns. Each conversion runs
    ''' only when CriaCampo actually adds its Posicao column, so a rerun does not overwrite
    ''' positions already chosen.
    ''' </summary>
    Private Function Actualiza_2012_03_26_15_00_00() As Boolean
        Try
            Dim cmdLogo As String = "UPDATE LogotiposRelatoriosEnsinoBasico SET {0} = '{1}', ModifiedBy = 'SISTEMA+ACTUALIZACAO', ModifiedOn = GETDATE()"
            If CriaCampo("LogotipoEscolaPosicao", "LogotiposRelatoriosEnsinoBasico", "VARCHAR(1) NULL") Then
                ' Every row gets school logo position "C", and only then is the old
                ' LogotipoEscolaDireita flag dropped.
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, String.Format(cmdLogo, "LogotipoEscolaPosicao", "C"))
                EliminaCampo("LogotipoEscolaDireita", "LogotiposRelatoriosEnsinoBasico")
            End If
            If CriaCampo("LogotipoMinisterioPosicao", "LogotiposRelatoriosEnsinoBasico", "VARCHAR(1) NULL") Then
                Dim direita As Boolean = True
                ' If the old flag column exists, its value for school 1 decides the letter, with
                ' NULL counted as 1. Example: flag 0 gives "E", and flag 1 or NULL gives "D".
                ' Without the old column, the initial True gives "D".
                If VerificaExisteCampoTabela("LogotiposRelatoriosEnsinoBasico", "LogotipoMinisterioDireita") Then
                    direita = Me.ExecuteSQLScalar(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, "SELECT ISNULL(LogotipoMinisterioDireita, 1) Direita FROM LogotiposRelatoriosEnsinoBasico WHERE FK_Escola = 1", True)
                End If
                ' The letter read from school 1 is written to every row. The old column is dropped
                ' only afterwards, so the read must stay before EliminaCampo.
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, String.Format(cmdLogo, "LogotipoMinisterioPosicao", If(direita, "D", "E")))
                EliminaCampo("LogotipoMinisterioDireita", "LogotiposRelatoriosEnsinoBasico")
            End If

            ' Same conversion as for the ministry logo, reading the FSE flag column instead.
            If CriaCampo("LogotipoFundoSocialEuropeuPosicao", "LogotiposRelatoriosEnsinoBasico", "VARCHAR(1) NULL") Then
                Dim direita As Boolean = True
                If VerificaExisteCampoTabela("LogotiposRelatoriosEnsinoBasico", "LogotipoFundoSocialEuropeuDireita") Then
                    direita = Me.ExecuteSQLScalar(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, "SELECT ISNULL(LogotipoFundoSocialEuropeuDireita, 1) Direita FROM LogotiposRelatoriosEnsinoBasico WHERE FK_Escola = 1", True)
                End If
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, String.Format(cmdLogo, "LogotipoFundoSocialEuropeuPosicao", If(direita, "D", "E")))
                EliminaCampo("LogotipoFundoSocialEuropeuDireita", "LogotiposRelatoriosEnsinoBasico")
            End If

            ' Three print flags are added with no data update, so existing rows hold NULL in them.
            CriaCampo("LogotipoEscolaNaImpressao", "LogotiposRelatoriosEnsinoBasico", "BIT NULL")
            CriaCampo("LogotipoMinisterioNaImpressao", "LogotiposRelatoriosEnsinoBasico", "BIT NULL")
            CriaCampo("LogotipoFundoSocialEuropeuNaImpressao", "LogotiposRelatoriosEnsinoBasico", "BIT NULL")
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.016", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2012_04_03_10_00_00() As Boolean
        Try
            CriaTabela("DocumentosPessoalAccaoFormacao")
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.017", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Creates the sync log table and five aggregate tables in this order. A failure stops the
    ''' remaining creates until the step runs again.
    ''' </summary>
    Private Function Actualiza_2012_04_04_10_00_00() As Boolean
        Try
            CriaTabela("RegistoSincronizacao")
            CriaTabela("ArmazenamentoDadosAvaliacoesGraficos")
            CriaTabela("ArmazenamentoDadosAnalogoAno")
            CriaTabela("ArmazenamentoDadosPorAnalogoEscolaAgrup")
            CriaTabela("ArmazenamentoDadosAnalogoDisciplina")
            CriaTabela("ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup")
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.018", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Creates a one-column marker table directly with SQL, guarded by its own existence check,
    ''' because the table-name Select in CriaTabela has no case for it.
    ''' </summary>
    Private Function Actualiza_2012_09_06_19_30_00() As Boolean
        Try
            If Not VerificaExisteTabela("_NomeBdFicheiros") Then
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, "CREATE TABLE [dbo].[_NomeBdFicheiros] (ID TINYINT)")
            End If
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.019", ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function Actualiza_2012_09_27_19_50_00() As Boolean
        Try
            CriaTabela("DocumentosPessoal")
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.020", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Builds AnexosFichaApoio from a column dictionary. The helper names the key
    ''' PK_AnexosFichaApoio and appends the four audit columns.
    ''' </summary>
    Private Function Actualiza_2012_09_29_19_30_00() As Boolean
        Try
            Dim Schema As New Dictionary(Of String, String)
            Schema("FK_FichaApoio") = "INT NULL"
            Schema("Ficheiro") = "IMAGE NULL"
            Schema("NomeFicheiro") = "VARCHAR(255)"
            CriaTabela("AnexosFichaApoio", Schema)
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.020", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Adds a nullable datetime column to the table made in the previous step. If that table is
    ''' absent, the ALTER throws and the step logs the error.
    ''' </summary>
    Private Function Actualiza_2012_09_30_19_30_00() As Boolean
        Try
            CriaCampo("Data", "AnexosFichaApoio", "datetime null")
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.021", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' No underscore in the name, so the generated identity key is PK_ControloAcessos.
    ''' </summary>
    Private Function Actualiza_2013_01_25_19_00_00() As Boolean
        Try
            Dim Schema As New Dictionary(Of String, String)
            Schema("FK_Utilizador") = "INT"
            Schema("TipoUtilizador") = "VARCHAR(255)"
            Schema("EnderecoIP") = "VARCHAR(50)"
            Schema("DataEntrada") = "DATETIME"
            Schema("DataSaida") = "DATETIME"
            CriaTabela("ControloAcessos", Schema)
        Catch ex As Exception
            EscreveLogErro("Imagens - 2010.023", ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Creates the Log table as PK_Log, these five columns and the audit columns. Nothing happens
    ''' if Log already exists.
    ''' </summary>
    Private Sub Actualiza_2013_05_15_12_55_00()
        Dim Schema As New Dictionary(Of String, String)
        Schema("IP") = "VARCHAR(50)"
        Schema("Tipo") = "VARCHAR(250)"
        Schema("Descricao") = "TEXT"
        Schema("Ficheiro") = "IMAGE"
        Schema("NomeFicheiro") = "VARCHAR(250)"
        CriaTabela("Log", Schema)
    End Sub

    ''' <summary>
    ''' One academic-year column plus five binary columns. The generated key is PK_FicheirosENES.
    ''' </summary>
    Private Sub Actualiza_2013_05_28_15_40_00()
        Dim Schema As New Dictionary(Of String, String)
        Schema("AnoLectivo") = "INT"
        Schema("Aluno") = "IMAGE"
        Schema("AluCurso") = "IMAGE"
        Schema("AluDisc") = "IMAGE"
        Schema("AluExame") = "IMAGE"
        Schema("AluMora") = "IMAGE"
        CriaTabela("FicheirosENES", Schema)
    End Sub

    ''' <summary>
    ''' Uses the overload that takes a key definition, so Ficheiros gets a varchar ID primary key
    ''' instead of an identity column.
    ''' </summary>
    Private Sub Actualiza_2013_05_29_16_00_00()
        Dim Schema As New Dictionary(Of String, String)

        Dim idCampo As String = " ID varchar(50) PRIMARY KEY "

        Schema("Ficheiro") = "image"
        Schema("Nome") = "varchar(200)"
        Schema("Legenda") = "varchar(400)"

        CriaTabela("Ficheiros", idCampo, Schema)
    End Sub

    ''' <summary>
    ''' The generated key is PK_FicheirosEquipaPedagogicaActas, since the name has no underscore.
    ''' </summary>
    Private Sub Actualiza_2013_07_07_10_00_00()
        Dim Schema As New Dictionary(Of String, String)
        Schema("Ficheiro") = "image"
        Schema("Nome") = "varchar(200)"

        CriaTabela("FicheirosEquipaPedagogicaActas", Schema)
    End Sub

#End Region

#Region "Operacoes auxiliares"

    ''' <summary>
    ''' Drops a column only when it exists, so steps can call it unconditionally and still be rerun.
    ''' The table and column names go straight into the SQL text.
    ''' </summary>
    Private Sub EliminaCampo(ByVal campo As String, ByVal tabela As String)
        If Not VerificaExisteCampoTabela(tabela, campo) Then Return
        Dim sql As String = "ALTER TABLE " & tabela & " DROP COLUMN " & campo
        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, sql)
    End Sub

    ''' <summary>
    ''' Matches the exact version string for one school, so "2010.016" and "2010.16" would be
    ''' separate rows. The DataTable is disposed once the row count is read.
    ''' </summary>
    Private Function VersionAlreadyExists(ByVal versao As String, ByVal pkEscola As Integer) As Boolean
        Dim query = "SELECT * FROM Versao WHERE Versao = '{0}' AND FK_Escola = {1}".FormatWith(versao, pkEscola)
        Using data As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, query, SQL.EmptyParam)
            Return data.Rows.Count > 0
        End Using
    End Function

    ''' <summary>
    ''' Updates the history even when the row already exists, then inserts with empty CreatedBy and
    ''' ModifiedBy. Only the preceding lookup keeps duplicate rows out.
    ''' </summary>
    Private Sub GravaVersao(ByVal IDEscola As Integer, ByVal Versao As String)
        historico = Versao
        If VersionAlreadyExists(Versao, IDEscola) Then Return
        Dim cmd As String = "INSERT INTO Versao (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & IDEscola & ", '" & Versao & "', GETDATE(), '', GETDATE(), '' )"
        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, cmd)
    End Sub

    ''' <summary>
    ''' Creates one table from a fixed set of definitions chosen by name. A name that matches no
    ''' Case creates nothing and raises no error, and an existing table is left untouched.
    ''' </summary>
    Private Sub CriaTabela(ByVal NomeTabela As String)

        If VerificaExisteTabela(NomeTabela) Then Return

        Dim Cmd As String = ""

        Select Case NomeTabela
            Case "Versao"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_Versao INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, Versao VARCHAR(50) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
                ' Seeds the new Versao table with version 2009.001 for school 1, so
                ' DaVersaoBaseDados returns 2009001 instead of 0 on a fresh database.
                Cmd = "INSERT INTO [dbo].[" & NomeTabela & "] (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, '2009.001', GETDATE(), 'SISTEMA-INSTALACAO', GETDATE(), 'SISTEMA-INSTALACAO' )"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
            Case "Imagem"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_Imagem INT IDENTITY PRIMARY KEY, FK_Aluno INT NULL, Imagem IMAGE NULL)"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
            Case "DocumentosSumarios"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_DocumentoSumario INT IDENTITY PRIMARY KEY, FK_Sumario INT NULL, NomeFicheiro VARCHAR(255) NULL, Descricao VARCHAR(500) NULL, Documento IMAGE NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
            Case "DocumentosGallerexSinistros"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_DocumentoGallerexSinistro INT IDENTITY PRIMARY KEY, FK_Sinistro INT NULL, NomeFicheiro VARCHAR(255) NULL, Descricao VARCHAR(500) NULL, Documento IMAGE NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
            Case "Imagens_Pessoal"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_ImagensPessoal INT IDENTITY PRIMARY KEY, FK_Pessoal INT NULL, Imagem IMAGE NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
            Case "DocumentosSumarioEFA"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_DocumentosSumariosEFA INT IDENTITY PRIMARY KEY, FK_Sumario INT NULL, NomeFicheiro VARCHAR(255) NULL, Descricao VARCHAR(255) NULL, Documento IMAGE NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
            Case "LogotiposRelatoriosEnsinoBasico"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_LogotipoRelatorioEnsinoBasico INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, LogotipoEscola IMAGE NULL, LogotipoMinisterio IMAGE NULL, LogotipoEscolaDireita BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
            Case "DocumentosAlunos"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_DocumentoAluno INT IDENTITY PRIMARY KEY, FK_Aluno INT NULL, DataDocumento DATETIME NULL, Entidade VARCHAR(255) NULL, Assunto VARCHAR(500) NULL, Documento IMAGE NULL, NomeFicheiro VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
            Case "LogotiposRelatoriosPessoal"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_LogotipoRelatorioPessoal INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, LogotipoEscola IMAGE NULL, LogotipoMinisterio IMAGE NULL, LogotipoEscolaDireita BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
            Case "LogotiposRelatoriosProfissional"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_LogotipoRelatorioProfissional INT IDENTITY PRIMARY KEY, FK_Escola INT NULL, LogotipoEscola IMAGE NULL, LogotipoMinisterio IMAGE NULL, LogotipoMinisterioTrabalho IMAGE NULL, LogotipoFundoSocialEuropeu IMAGE NULL, LogotipoEscolaDireita BIT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
            Case "DocumentosProjectoFSE"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] (Pk_DocumentosProjectoFSE INT IDENTITY PRIMARY KEY, FK_Projecto INT NULL, Designacao VARCHAR(500) NULL, Documento IMAGE NULL, NomeFicheiro VARCHAR(500) NULL)"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
            Case "EmailEnviadoAnexos"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_EmailEnviadoAnexo INT IDENTITY PRIMARY KEY, FK_EmailEnviado INT NULL, NomeAnexo VARCHAR(255) NULL, FicheiroAnexo IMAGE NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
            Case "AnexosNotificacoesProfessores"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_AnexosNotificacoesProfessores INT IDENTITY PRIMARY KEY, FK_NotificacaoProfessor INT NULL, NomeAnexo VARCHAR(255) NULL, FicheiroAnexo IMAGE NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
            Case "FicheirosPortfolioAluno"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_FicheirosPortfolioAluno INT IDENTITY PRIMARY KEY NOT NULL, FK_PortfolioAluno INT NULL,  NomeFicheiro VARCHAR(255) NULL, Descricao VARCHAR(500) NULL,  Ficheiros IMAGE NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
            Case "DocumentosSumariosModulo"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_DocumentoSumarioModulo INT IDENTITY PRIMARY KEY, FK_Sumario INT NULL, NomeFicheiro VARCHAR(255) NULL, Descricao VARCHAR(500) NULL, Documento IMAGE NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, SumarioAulasConjuntas VARCHAR(50) NULL ,ModifiedBy VARCHAR(50) NULL)"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
            Case "DocumentosSumariosDiarios"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_DocumentoSumarioDiario INT IDENTITY PRIMARY KEY, FK_SumarioDiario INT NULL, NomeFicheiro VARCHAR(255) NULL, Descricao VARCHAR(500) NULL, Documento IMAGE NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL ,SumarioAulasConjuntas VARCHAR(50) NULL , ModifiedBy VARCHAR(50) NULL)"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
            Case "DocumentosGallerexRelacaoNecessidade"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_DocumentoGallerexRelacaoNecessidade INT IDENTITY PRIMARY KEY, FK_RelacaoNecessidade INT NULL, NomeFicheiro VARCHAR(255) NULL, Descricao VARCHAR(500) NULL, Documento IMAGE NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
            Case "DocumentosGallerexEncargos"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_DocumentosGallerexEncargos INT IDENTITY PRIMARY KEY, FK_Encargo INT NULL, Documento IMAGE NULL, NomeFicheiro VARCHAR(255) NULL, Descricao VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)

            ' The column list is concatenated from fragments, each ending with ", " except the
            ' last, so the pieces join into one valid statement.
            Case "ArmazenamentoDadosAvaliacoesGraficos"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] " &
                       "(PK_ArmazenamentoDadosAvaliacoesGraficos INT IDENTITY PRIMARY KEY, " &
                       "FK_Escola INT NULL, " &
                       "FK_Ano INT NULL, " &
                       "AnoLectivo INT NULL, " &
                       "Designacao VARCHAR(255) NULL, " &
                       "FK_Professor INT NULL, " &
                       "FK_Disciplina INT NULL, " &
                       "PK_Turma INT NULL, " &
                       "FK_Matricula INT NULL, " &
                       "TemInternet BIT NULL, " &
                       "TemComputador BIT NULL, " &
                       "Nota1P VARCHAR(50) NULL, " &
                       "Nota2P VARCHAR(50), " &
                       "Nota3P VARCHAR(50), " &
                       "Nota1PPositiva BIT NULL, " &
                       "Nota2PPositiva BIT NULL, " &
                       "Nota3PPositiva BIT NULL, " &
                       "FK_TipoAvaliacao INT NULL, " &
                       "CreatedOn DATETIME NULL, " &
                       "CreatedBy VARCHAR(50) NULL, " &
                       "ModifiedOn DATETIME NULL, " &
                       "ModifiedBy VARCHAR(50) NULL)"

                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)

            Case "RegistoSincronizacao"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_RegostpSincronizacao INT IDENTITY PRIMARY KEY, Descricao VARCHAR(255) NULL, Data DATETIME NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)

            Case "ArmazenamentoDadosAnalogoAno"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] " &
                       "(PK_ArmazenamentoDadosAnalogoAno INT IDENTITY PRIMARY KEY, " &
                       "FK_Ano INT NULL, " &
                       "Valor1P INT NULL, " &
                       "Valor2P INT NULL, " &
                       "Valor3P INT NULL, " &
                       "AnoLectivo INT NULL, " &
                       "CreatedOn DATETIME NULL, " &
                       "CreatedBy VARCHAR(50) NULL, " &
                       "ModifiedOn DATETIME NULL, " &
                       "ModifiedBy VARCHAR(50) NULL)"

                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)

            Case "ArmazenamentoDadosPorAnalogoEscolaAgrup"
                ' This table reuses the key name PK_ArmazenamentoDadosAnalogoAno and adds
                ' FK_Escola to the columns of the previous case.
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] " &
                       "(PK_ArmazenamentoDadosAnalogoAno INT IDENTITY PRIMARY KEY, " &
                       "FK_Ano INT NULL, " &
                       "Valor1P INT NULL, " &
                       "Valor2P INT NULL, " &
                       "Valor3P INT NULL, " &
                       "AnoLectivo INT NULL, " &
                       "FK_Escola INT NULL, " &
                       "CreatedOn DATETIME NULL, " &
                       "CreatedBy VARCHAR(50) NULL, " &
                       "ModifiedOn DATETIME NULL, " &
                       "ModifiedBy VARCHAR(50) NULL)"

                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
            Case "ArmazenamentoDadosAnalogoDisciplina"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] " &
                       "(PK_ArmazenamentoDadosAnalogoDisciplina INT IDENTITY PRIMARY KEY, " &
                       "FK_Disciplina INT NULL, " &
                       "FK_Ano INT NULL, " &
                       "Valor1P INT NULL, " &
                       "Valor2P INT NULL, " &
                       "Valor3P INT NULL, " &
                       "AnoLectivo INT NULL, " &
                       "CreatedOn DATETIME NULL, " &
                       "CreatedBy VARCHAR(50) NULL, " &
                       "ModifiedOn DATETIME NULL, " &
                       "ModifiedBy VARCHAR(50) NULL)"

                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
            Case "ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] " &
                       "(PK_ArmazenamentoDadosPorAnalogoDisciplinaEscolaAgrup INT IDENTITY PRIMARY KEY, " &
                       "FK_Disciplina INT NULL, " &
                       "FK_Ano INT NULL, " &
                       "Valor1P INT NULL, " &
                       "Valor2P INT NULL, " &
                       "Valor3P INT NULL, " &
                       "AnoLectivo INT NULL, " &
                       "FK_Escola INT NULL, " &
                       "CreatedOn DATETIME NULL, " &
                       "CreatedBy VARCHAR(50) NULL, " &
                       "ModifiedOn DATETIME NULL, " &
                       "ModifiedBy VARCHAR(50) NULL)"

                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
            Case "DocumentosPessoalAccaoFormacao"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] " &
                       "(PK_DocumentoPessoalAccaoFormacao INT IDENTITY PRIMARY KEY, " &
                       "FK_Pessoal INT NULL, " &
                       "FK_PessoalAccaoFormacao INT NULL, " &
                       "Documento IMAGE NULL, " &
                       "NomeFicheiro VARCHAR(255) NULL, " &
                       "Descricao VARCHAR(255) NULL, " &
                       "CreatedOn DATETIME NULL, " &
                       "CreatedBy VARCHAR(50) NULL, " &
                       "ModifiedOn DATETIME NULL, " &
                       "ModifiedBy VARCHAR(50) NULL)"


                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)

            Case "DocumentosPessoal"
                Cmd = "CREATE TABLE [dbo].[" & NomeTabela & "] " &
                       "(PK_DocumentoPessoal INT IDENTITY PRIMARY KEY, " &
                       "FK_Pessoal INT NULL, " &
                       "DataDocumento DATETIME NULL, " &
                       "NumeroDocumento VARCHAR(50) NULL, " &
                       "Entidade VARCHAR(255) NULL, " &
                       "Documento IMAGE NULL, " &
                       "NomeFicheiro VARCHAR(255) NULL, " &
                       "Descricao VARCHAR(255) NULL, " &
                       "CreatedOn DATETIME NULL, " &
                       "CreatedBy VARCHAR(50) NULL, " &
                       "ModifiedOn DATETIME NULL, " &
                       "ModifiedBy VARCHAR(50) NULL)"


                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
        End Select

    End Sub

    ''' <summary>
    ''' Builds CREATE TABLE from the dictionary: an identity key named after the table, then each
    ''' entry as name and type, then four audit columns. Returns False without changes when the
    ''' table exists, and True after creating it.
    ''' </summary>
    Private Function CriaTabela(ByVal tabela As String, ByVal schema As Dictionary(Of String, String)) As Boolean
        If VerificaExisteTabela(tabela) Then Return False

        ' The key name drops everything up to and including the first underscore. Example:
        ' "Imagens_Pessoal" gives nome "Imagens_" and key PK_Pessoal. "ControloAcessos" has no
        ' underscore, so Replace finds nothing and the key is PK_ControloAcessos.
        Dim nome = Split(tabela, "_")(0) + "_"
        Dim comando As String = "CREATE TABLE [dbo].[" & tabela & "] (PK_" & Replace(tabela, nome, "") & " INT IDENTITY PRIMARY KEY"
        For Each campo In schema
            comando += ", " & campo.Key & " " & campo.Value
        Next
        comando += ", CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, comando, SQL.EmptyParam)
        Return True
    End Function

    ''' <summary>
    ''' Works like the two-argument overload, except that the key definition text is inserted as the
    ''' first column exactly as given, so it must carry its own name, type and PRIMARY KEY.
    ''' </summary>
    Private Function CriaTabela(ByVal tabela As String, ByVal primaryKeyField As String, ByVal schema As Dictionary(Of String, String)) As Boolean
        If VerificaExisteTabela(tabela) Then Return False

        Dim nome = Split(tabela, "_")(0) + "_"
        Dim comando As String = "CREATE TABLE [dbo].[" & tabela & "] (" & primaryKeyField
        For Each campo In schema
            comando += ", " & campo.Key & " " & campo.Value
        Next
        comando += ", CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, comando, SQL.EmptyParam)
        Return True
    End Function

    ''' <summary>
    ''' Looks the name up among base tables in INFORMATION_SCHEMA.TABLES, so a view with the same
    ''' name does not count, and the schema is not filtered. An omitted connection string means the
    ''' Imagens database.
    ''' </summary>
    Private Function VerificaExisteTabela(ByVal nomeTabela As String, Optional ByVal cnn As String = "") As Boolean
        If cnn = "" Then cnn = SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens
        Dim query As String = "SELECT * "
        query += "FROM INFORMATION_SCHEMA.TABLES "
        query += "WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = '" & nomeTabela & "') "
        query += "ORDER BY TABLE_TYPE "
        Dim Ds As DataSet = GetDataSet(cnn, query)
        If Ds.Tables(0).Rows.Count = 0 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Same kind of test for a column. The schema is not filtered, and name matching follows the
    ''' database collation.
    ''' </summary>
    Private Function VerificaExisteCampoTabela(ByVal nomeTabela As String, ByVal Campo As String) As Boolean
        Dim Query As String = "SELECT * "
        Query += "FROM INFORMATION_SCHEMA.COLUMNS "
        Query += "WHERE (TABLE_NAME = '" & nomeTabela & "') AND (COLUMN_NAME = '" & Campo & "') "

        Dim Ds As DataSet = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Query)
        If Ds.Tables(0).Rows.Count = 0 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Returns True only when it actually added the column. Callers rely on that to run one-time
    ''' data conversions right after the add. tamanho carries the full type text, including NULL
    ''' where wanted.
    ''' </summary>
    Private Function CriaCampo(ByVal campo As String, ByVal tabela As String, ByVal tamanho As String) As Boolean
        Dim Cmd As String = ""
        If VerificaExisteCampoTabela(tabela, campo) Then Return False
        Cmd = "ALTER TABLE " & tabela & " ADD " & campo & " " & tamanho
        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
        ' For DocumentosSumarios, the new column is set to an empty string on all existing rows
        ' right after the add.
        Select Case tabela
            Case "DocumentosSumarios"
                Cmd = "UPDATE " & tabela & " SET " & campo & " = '' "
                ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Renames a column through sp_rename with bound parameters. It returns quietly when the old
    ''' column is missing, so repeating a rename does nothing.
    ''' </summary>
    Private Sub AlteraNomeCampoNaTabela(ByVal NomeTabela As String, ByVal NomeCampoAntigo As String, ByVal NomeCampoNovo As String)
        If Not VerificaExisteCampoTabela(NomeTabela, NomeCampoAntigo) Then
            Exit Sub
        End If
        Dim Cmd As String = "EXEC sp_rename @ObjName, @NewName, 'COLUMN'"

        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd, SQL.Parameter("ObjName", NomeTabela & "." & NomeCampoAntigo), SQL.Parameter("NewName", NomeCampoNovo))

    End Sub

    ''' <summary>
    ''' Reseeds an identity column to Seed only when no existing value is at or above it. Example:
    ''' with Seed 1000 and a highest value of 500, the query returns no rows and checkident reseeds
    ''' to 1000. With any row at 1000 or more, nothing changes.
    ''' </summary>
    Private Sub AlteraSeedTabela(ByVal NomeTabela As String, ByVal Campo As String, ByVal Seed As Integer)

        Dim Cmd As String = ""

        Cmd = "SELECT " & Campo & " FROM " & NomeTabela & " WHERE (" & Campo & " >= " & Seed & ") GROUP BY " & Campo & ""

        Dim Ds As DataSet = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)

        If Ds.Tables(0).Rows.Count = 0 Then
            Cmd = "dbcc checkident(" & NomeTabela & ", reseed, " & Seed & ")"

            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)
        End If

    End Sub

    ''' <summary>
    ''' Writes one entry to the Windows event log, creating the source under LogName first when
    ''' needed. Any failure, such as lacking the rights to create a source, returns False instead of
    ''' throwing, so a logging problem does not reach the update code.
    ''' </summary>
    Private Function WriteToEventLog(ByVal Entry As String, Optional ByVal AppName As String = "VB.NET Application", _
                                      Optional ByVal EventType As EventLogEntryType = EventLogEntryType.Error, _
                                      Optional ByVal LogName As String = "Application") As Boolean

        Dim objEventLog As New EventLog()

        Try
            If Not EventLog.SourceExists(AppName) Then
                EventLog.CreateEventSource(AppName, LogName)
            End If
            objEventLog.Source = AppName
            objEventLog.WriteEntry(Entry, EventType)
            Return True
        Catch ex As Exception
            Return False
        Finally
            objEventLog.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Logs twice: a one-line entry to the event log and a multi-line entry to the error list.
    ''' Actualiza counts the list entries to decide whether to record a version, so an error a step
    ''' catches must go through here.
    ''' </summary>
    Private Sub EscreveLogErro(ByVal Tipo As String, ByVal Erro As String)
        Dim MensagemEventLog As String = ""
        Dim MensagemLista As String = ""
        MensagemEventLog = DateTime.Now & " // " & Tipo & " // " & Erro
        MensagemLista = DateTime.Now & " » IMAGENS - " & Tipo & vbCrLf & vbCrLf & Erro
        WriteToEventLog(MensagemEventLog, "Imagens", EventLogEntryType.Error)
        ListaErrosActualizacaoWeb.Add(MensagemLista)
    End Sub

    ''' <summary>
    ''' Turns each stored version into an integer by removing the dot and returns the largest one
    ''' for the school. Example: rows "2009.001" and "2010.023" give 2010023. The CASE returns 0
    ''' when the school has no rows.
    ''' </summary>
    Private Function DaVersaoBaseDados(ByVal IDEscola As Integer) As Integer

        Dim Cmd As String = ""
        Dim Ds As New DataSet
        Cmd = "SELECT CASE WHEN (MAX(Versao) IS NULL) THEN 0 ELSE MAX(CAST(REPLACE(Versao, '.', '') AS INT)) END AS Versao "
        Cmd = Cmd & "FROM Versao "
        Cmd = Cmd & "WHERE (FK_Escola = " & IDEscola & ") "
        Ds = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Imagens, Cmd)

        ' An aggregate query without GROUP BY returns one row, so this branch covers only an
        ' unexpected empty result.
        If Ds.Tables(0).Rows.Count = 0 Then Return 0

        Return CType(Ds.Tables(0).Rows(0).Item(0), Integer)

    End Function

    ''' <summary>
    ''' Fill opens and closes the connection itself, so the caller needs no open connection.
    ''' </summary>
    Private Function GetDataSet(ByVal connectionString As String, ByVal query As String) As DataSet
        Dim Ds As New DataSet
        Dim da As New SqlDataAdapter(query, connectionString)
        da.Fill(Ds)
        Return Ds
    End Function

    ''' <summary>
    ''' Each statement runs on its own connection and commits on its own. A step that fails partway
    ''' keeps the statements that already ran.
    ''' </summary>
    Private Sub ExecuteSQL(ByVal connectionString As String, ByVal query As String)
        Using connection As New SqlConnection(connectionString)
            Using command As New SqlCommand(query, connection)
                connection.Open()
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row, converted to T. defaultvalue is returned only for
    ''' a blank query, not when the query finds no row. A timeOut of 0 keeps the command's default
    ''' timeout.
    ''' </summary>
    Private Function ExecuteSQLScalar(Of T)(ByVal cnnstr As String, ByVal query As String, ByVal defaultvalue As T, Optional ByVal timeOut As Integer = 0) As T
        If Trim(query) = "" Then Return defaultvalue

        Using cnn As New SqlConnection(cnnstr)
            Using cmd As New SqlCommand(query, cnn)
                If timeOut > 0 Then cmd.CommandTimeout = timeOut
                cnn.Open()
                Return cmd.ExecuteScalar
            End Using
        End Using
    End Function


#End Region

End Class
End Namespace
