' Applies numbered schema and data upgrades to the adult-education database, one step per call.
' The constructor fills Datas with step keys, and Actualiza runs the single step whose key equals
' the given date exactly. Each step adds columns or tables, backfills data, or changes the users
' database, and GravaVersao then records the matching version string. The cached version read by
' DaVersaoBD gates the whole process. The shared error list is reset at the start of each call and
' returned to the caller.
Imports System.Collections.Generic
Imports LorroTix.SubSonicHelper
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Namespace LorroTix.DALEducacaoFormacaoAdultos
Partial Friend Class ActualizacaoService
    ''' <summary>
    ''' Shared by every instance and replaced with a new list at the start of each Actualiza call,
    ''' so a returned list belongs only to the call that returned it.
    ''' </summary>
    Private Shared ListaErrosActualizacaoWeb As List(Of String) = New List(Of String)
    Sub New()
        ' The position of each entry is its step number in Actualiza's Select Case, so new steps
        ' must be appended at the end. Inserting one in the middle would shift every later step
        ' onto the wrong key.
        _Datas.Add(New Date(2010, 1, 1))
        _Datas.Add(New Date(2010, 9, 21))
        _Datas.Add(New Date(2010, 10, 22))
        _Datas.Add(New Date(2010, 10, 25))
        _Datas.Add(New Date(2010, 11, 3))
        _Datas.Add(New Date(2010, 11, 16))
        _Datas.Add(New Date(2010, 11, 18))
        _Datas.Add(New Date(2010, 12, 13))
        _Datas.Add(New Date(2010, 12, 14))
        _Datas.Add(New Date(2011, 1, 14))
        _Datas.Add(New Date(2011, 2, 10))
        ' From here on entries carry a time of day, and Actualiza compares with DateTime.Equals,
        ' so a caller must pass the exact time as well as the date or no step matches.
        _Datas.Add(New Date(2011, 3, 11, 12, 0, 0))
        _Datas.Add(New Date(2011, 4, 7, 16, 0, 0))
        _Datas.Add(New Date(2011, 4, 15, 9, 30, 0))
        _Datas.Add(New Date(2011, 4, 28, 11, 0, 0))
        _Datas.Add(New Date(2011, 5, 3, 18, 0, 0))
        _Datas.Add(New Date(2011, 6, 7, 15, 30, 0))
        _Datas.Add(New Date(2011, 6, 15, 11, 0, 0))
        _Datas.Add(New Date(2011, 8, 5, 15, 30, 0))
        _Datas.Add(New Date(2011, 9, 7, 13, 20, 0))
        _Datas.Add(New Date(2011, 9, 12, 12, 50, 0))
        _Datas.Add(New Date(2011, 9, 13, 11, 32, 0))
        _Datas.Add(New Date(2011, 10, 3, 13, 43, 0))
        _Datas.Add(New Date(2011, 10, 11, 16, 15, 0))
        _Datas.Add(New Date(2011, 10, 12, 9, 45, 0))
        _Datas.Add(New Date(2011, 10, 13, 11, 30, 0))
        _Datas.Add(New Date(2011, 10, 31, 10, 20, 0))
        _Datas.Add(New Date(2011, 11, 14, 10, 10, 0))
        _Datas.Add(New Date(2011, 11, 25, 14, 20, 0))
        _Datas.Add(New Date(2011, 12, 23, 10, 40, 0))
        _Datas.Add(New Date(2012, 1, 12, 17, 37, 0))
        _Datas.Add(New Date(2012, 1, 23, 15, 45, 0))
        _Datas.Add(New Date(2012, 1, 24, 15, 30, 0))
        _Datas.Add(New Date(2012, 1, 27, 15, 30, 0))
        _Datas.Add(New Date(2012, 2, 13, 12, 0, 0))
        _Datas.Add(New Date(2012, 3, 16, 10, 20, 0))
        _Datas.Add(New Date(2012, 3, 27, 14, 20, 0))
        _Datas.Add(New Date(2012, 5, 4, 10, 20, 0))
        _Datas.Add(New Date(2012, 5, 18, 12, 0, 0))
        _Datas.Add(New Date(2012, 5, 28, 14, 30, 0))
        _Datas.Add(New Date(2012, 5, 30, 13, 30, 0))
        _Datas.Add(New Date(2012, 6, 22, 17, 30, 0))
        _Datas.Add(New Date(2012, 7, 12, 17, 30, 0))
        _Datas.Add(New Date(2012, 7, 17, 18, 40, 0))
        _Datas.Add(New Date(2012, 7, 23, 18, 40, 0))
        _Datas.Add(New Date(2012, 9, 6, 18, 0, 0))
        _Datas.Add(New Date(2012, 9, 28, 16, 0, 0))
        _Datas.Add(New Date(2012, 10, 2, 16, 0, 0))
        _Datas.Add(New Date(2012, 10, 12, 16, 0, 0))
        _Datas.Add(New Date(2012, 11, 12, 18, 0, 0))
        _Datas.Add(New Date(2012, 11, 19, 18, 0, 0))
        _Datas.Add(New Date(2012, 12, 7, 10, 0, 0))
        ' Two entries on the same day differ only by hour, and each selects its own step and
        ' version.
        _Datas.Add(New Date(2012, 12, 7, 20, 0, 0))
        _Datas.Add(New Date(2013, 1, 11, 10, 0, 0))
        _Datas.Add(New Date(2013, 2, 6, 19, 0, 0))
        _Datas.Add(New Date(2013, 3, 15, 12, 0, 0))
        _Datas.Add(New Date(2013, 4, 23, 12, 0, 0))
    End Sub

    ''' <summary>
    ''' Field initializers run before the body of Sub New, so this list already exists when the
    ''' constructor appends to it.
    ''' </summary>
    Private _Datas As List(Of Date) = New List(Of Date)
    ''' <summary>
    ''' Zero means the version has not been read yet; DaVersaoBD treats it as the empty-cache
    ''' marker.
    ''' </summary>
    Private _VersaoBaseDados As Integer 'DaVersaoBaseDados
    ''' <summary>
    ''' Set only from VerificaExisteTabela, so it stays False, and creation is retried, until the
    ''' table is confirmed to exist.
    ''' </summary>
    Private _existeTabelaVersao As Boolean = False

    Public ReadOnly Property Datas() As List(Of Date)
        Get
            ' Returns the live list rather than a copy, so changes made by a caller alter which
            ' keys Actualiza matches.
            Return _Datas
        End Get
    End Property

    Public ReadOnly Property VersaoBaseDados() As Integer
        Get
            Return _VersaoBaseDados
        End Get
    End Property

    ''' <summary>
    ''' Reads the version once per instance and then serves the cached value, so versions recorded
    ''' later by GravaVersao on this instance are not seen here. If the read itself yields 0, every
    ''' call queries again.
    ''' </summary>
    Private Function DaVersaoBD(ByVal idEscola As Integer) As Integer
        If VersaoBaseDados = 0 Then
            _VersaoBaseDados = DaVersaoBaseDados(idEscola)
        End If
        Return _VersaoBaseDados
    End Function

    ''' <summary>
    ''' Makes sure the D_Versao table exists before any version is read or written; Actualiza calls
    ''' this first for that reason.
    ''' </summary>
    Private Sub CriaTabelaVersao()
        If _existeTabelaVersao Then
            Return
        End If
        CriaTabela("D_Versao")
        _existeTabelaVersao = VerificaExisteTabela("D_Versao")
    End Sub

    ''' <summary>
    ''' Runs at most one upgrade step per call, the one whose Datas key equals data. Steps without
    ''' their own Try let exceptions escape, which skips the following GravaVersao. Steps that catch
    ''' and log still get their version recorded.
    ''' </summary>
    Public Function Actualiza(ByVal IDEscola As Integer, ByVal data As DateTime) As List(Of String)

        ListaErrosActualizacaoWeb = New List(Of String)

        CriaTabelaVersao()

        Dim versaoEFA As String = "2013.002"
        ' Numeric form of versaoEFA, compared with the stored version as an integer: "2013.002"
        ' becomes 2013002.
        Dim versaoEFAAsNumber As Integer = 2013002
        Dim versaoDB As Integer = DaVersaoBD(IDEscola)
        ' For example, a stored 2010057 is below 2013002 and the step runs, while a stored 2013002
        ' returns the empty list at once without touching anything.
        If versaoEFAAsNumber <= versaoDB Then
            Return ListaErrosActualizacaoWeb
        End If

        ' Select Case True runs only the first branch whose expression is True. An unmatched date
        ' runs nothing and records no version.
        Select Case True
            Case DateTime.Equals(data, Datas(0))
                Actualiza_2010_01_01()
                GravaVersao(IDEscola, "2010.003")
            Case DateTime.Equals(data, Datas(1))
                Actualiza_2010_09_21()
                GravaVersao(IDEscola, "2010.004")
            Case DateTime.Equals(data, Datas(2))
                Actualiza_2010_10_22()
                GravaVersao(IDEscola, "2010.005")
            Case DateTime.Equals(data, Datas(3))
                Actualiza_2010_10_25()
                GravaVersao(IDEscola, "2010.006")
            Case DateTime.Equals(data, Datas(4))
                Actualiza_2010_11_03()
                GravaVersao(IDEscola, "2010.007")
            Case DateTime.Equals(data, Datas(5))
                Actualiza_2010_11_16()
                GravaVersao(IDEscola, "2010.008")
            Case DateTime.Equals(data, Datas(6))
                Actualizacao_2010_11_18()
                GravaVersao(IDEscola, "2010.009")
            Case DateTime.Equals(data, Datas(7))
                Actualizacao_2010_12_13()
                GravaVersao(IDEscola, "2010.010")
            Case DateTime.Equals(data, Datas(8))
                Actualizacao_2010_12_14()
                GravaVersao(IDEscola, "2010.011")
            Case DateTime.Equals(data, Datas(9))
                Actualizacao_2011_01_14()
                GravaVersao(IDEscola, "2010.012")
            Case DateTime.Equals(data, Datas(10))
                Actualizacao_2011_02_10()
                GravaVersao(IDEscola, "2010.013")
            ' Some keys, like this one, run no schema change and only advance the recorded
            ' version.
            Case DateTime.Equals(data, Datas(11))
                GravaVersao(IDEscola, "2010.014")
            Case DateTime.Equals(data, Datas(12))
                Actualizacao_2011_04_07()
                GravaVersao(IDEscola, "2010.015")
            Case DateTime.Equals(data, Datas(13))
                Actualizacao_2011_04_15()
                GravaVersao(IDEscola, "2010.016")
            Case DateTime.Equals(data, Datas(14))
                GravaVersao(IDEscola, "2010.017")
            Case DateTime.Equals(data, Datas(15))
                GravaVersao(IDEscola, "2010.018")
            Case DateTime.Equals(data, Datas(16))
                GravaVersao(IDEscola, "2010.019")
            Case DateTime.Equals(data, Datas(17))
                GravaVersao(IDEscola, "2010.020")
            Case DateTime.Equals(data, Datas(18))
                GravaVersao(IDEscola, "2010.021")
            Case DateTime.Equals(data, Datas(19))
                Actualizacao_2011_9_7()
                GravaVersao(IDEscola, "2010.022")
            Case DateTime.Equals(data, Datas(20))
                GravaVersao(IDEscola, "2010.023")
            Case DateTime.Equals(data, Datas(21))
                Actualizacao_2011_9_13()
                GravaVersao(IDEscola, "2010.024")
            Case DateTime.Equals(data, Datas(22))
                Actualizacao_2011_10_3()
                GravaVersao(IDEscola, "2010.025")
            Case DateTime.Equals(data, Datas(23))
                Actualizacao_2011_10_11()
                GravaVersao(IDEscola, "2010.026")
            Case DateTime.Equals(data, Datas(24))
                Actualizacao_2011_10_12()
                GravaVersao(IDEscola, "2010.027")
            Case DateTime.Equals(data, Datas(25))
                Actualizacao_2011_10_13()
                GravaVersao(IDEscola, "2010.028")
            Case DateTime.Equals(data, Datas(26))
                Actualizacao_2011_10_31()
                GravaVersao(IDEscola, "2010.029")
            Case DateTime.Equals(data, Datas(27))
                Actualizacao_2011_11_14()
                GravaVersao(IDEscola, "2010.030")
            Case DateTime.Equals(data, Datas(28))
                Actualizacao_2011_11_25()
                GravaVersao(IDEscola, "2010.031")
            ' Runs the same method as the previous key. On this second run the column backfill is
            ' skipped because NomeProfessor already exists, but the three CriaTabela calls run
            ' again.
            Case DateTime.Equals(data, Datas(29))
                Actualizacao_2011_11_25()
                GravaVersao(IDEscola, "2010.032")
            Case DateTime.Equals(data, Datas(30))
                GravaVersao(IDEscola, "2010.033")
            Case DateTime.Equals(data, Datas(31))
                GravaVersao(IDEscola, "2010.034")
            Case DateTime.Equals(data, Datas(32))
                Actualizacao_2012_1_24()
                GravaVersao(IDEscola, "2010.035")
            Case DateTime.Equals(data, Datas(33))
                GravaVersao(IDEscola, "2010.036")
            Case DateTime.Equals(data, Datas(34))
                GravaVersao(IDEscola, "2010.037")
            Case DateTime.Equals(data, Datas(35))
                GravaVersao(IDEscola, "2010.038")
            Case DateTime.Equals(data, Datas(36))
                GravaVersao(IDEscola, "2010.039")
            Case DateTime.Equals(data, Datas(37))
                GravaVersao(IDEscola, "2010.040")
            Case DateTime.Equals(data, Datas(38))
                GravaVersao(IDEscola, "2010.041")
            Case DateTime.Equals(data, Datas(39))
                GravaVersao(IDEscola, "2010.042")
            Case DateTime.Equals(data, Datas(40))
                GravaVersao(IDEscola, "2010.043")
            Case DateTime.Equals(data, Datas(41))
                GravaVersao(IDEscola, "2010.044")
            Case DateTime.Equals(data, Datas(42))
                Actualizacao_2012_7_12()
                GravaVersao(IDEscola, "2010.045")

            Case DateTime.Equals(data, Datas(43))
                Actualizacao_2012_7_17()
                GravaVersao(IDEscola, "2010.046")
            Case DateTime.Equals(data, Datas(44))
                GravaVersao(IDEscola, "2010.047")
            Case DateTime.Equals(data, Datas(45))
                Actualizacao_2012_9_6()
                GravaVersao(IDEscola, "2010.048")
            Case DateTime.Equals(data, Datas(46))
                GravaVersao(IDEscola, "2010.049")
            Case DateTime.Equals(data, Datas(47))
                GravaVersao(IDEscola, "2010.050")
            Case DateTime.Equals(data, Datas(48))
                GravaVersao(IDEscola, "2010.051")
            Case DateTime.Equals(data, Datas(49))
                ' Must precede the next key's step, which writes the FK_Turma and FK_Disciplina
                ' columns created here.
                Actualizacao_2012_11_12()
                GravaVersao(IDEscola, "2010.052")
            Case DateTime.Equals(data, Datas(50))
                Actualizacao_2012_11_19()
                GravaVersao(IDEscola, "2010.053")
            Case DateTime.Equals(data, Datas(51))
                GravaVersao(IDEscola, "2010.054")
            Case DateTime.Equals(data, Datas(52))
                GravaVersao(IDEscola, "2010.055")
            Case DateTime.Equals(data, Datas(53))
                GravaVersao(IDEscola, "2010.056")
            Case DateTime.Equals(data, Datas(54))
                Actualizacao_2013_2_6()
                GravaVersao(IDEscola, "2010.057")
            Case DateTime.Equals(data, Datas(55))
                GravaVersao(IDEscola, "2013.001")

            ' Records the same string as versaoEFA, the target that the early-return gate compares
            ' against.
            Case DateTime.Equals(data, Datas(56))
                GravaVersao(IDEscola, "2013.002")
        End Select
        ' Empty unless something added errors during this call.
        Return ListaErrosActualizacaoWeb
    End Function

    ''' <summary>
    ''' Has no Try, so a failure propagates out of Actualiza. Existing rows get 1 only where the new
    ''' column is still NULL, which leaves explicit values untouched on a rerun.
    ''' </summary>
    Private Sub Actualizacao_2013_2_6()
        CriaCampo("OrdenacaoAlfabetica", "EFA_ConfiguracaoDiversos", "BIT NULL")
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Efa, "UPDATE EFA_ConfiguracaoDiversos SET OrdenacaoAlfabetica = 1 WHERE OrdenacaoAlfabetica IS NULL")
    End Sub

    Private Sub Actualizacao_2012_11_19()
        CriaCampo("TurmaParaConsulta", "M_Turma", "BIT NULL")
        ' Fills NULLs with 0 so existing classes are marked as not for consultation, without
        ' overwriting values set earlier.
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Efa, "update M_Turma set TurmaParaConsulta = 0 where TurmaParaConsulta is null")

        ' Finds 'Escolar' summaries still missing a discipline, pairing each with its class and
        ' with the discipline of the module linked through M_ModuloTurma.
        Dim dt As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Efa, "SELECT Pk_Turma, C_Modulo.Fk_Disciplina, Pk_sumario FROM M_Turma JOIN M_ModuloTurma ON Pk_Turma = Fk_Turma JOIN S_Sumario ON Pk_ModuloTurma = S_Sumario.Fk_Modulo JOIN C_Modulo ON M_ModuloTurma.Fk_Modulo = Pk_Modulo WHERE S_Sumario.FK_Disciplina IS NULL AND S_Sumario.TipoModulo = 'Escolar'").Tables(0)
        Dim SQL As String = ""
        For Each dr As DataRow In dt.Rows
            ' Builds one batch of semicolon-separated UPDATEs, with 0 passed as the fallback
            ' value. For example, two rows produce two UPDATE statements sent in a single
            ' ExecuteSQL call.
            SQL += "UPDATE S_Sumario SET FK_Disciplina = " & dr.Try("Fk_Disciplina", 0) & ", FK_Turma = " & dr.Try("Pk_Turma", 0) & " WHERE PK_Sumario = " & dr.Try("Pk_Sumario", 0) & "; "
        Next
        ' Skips the database call when no summary needed backfilling.
        If SQL <> "" Then
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Efa, SQL)

        End If
    End Sub

    ''' <summary>
    ''' Only adds nullable columns and has no Try; the backfill that fills FK_Turma and
    ''' FK_Disciplina belongs to the following step.
    ''' </summary>
    Private Sub Actualizacao_2012_11_12()
        CriaCampo("SumariosPorArea", "EFA_ConfiguracaoDiversos", "BIT NULL")
        CriaCampo("FK_Turma", "S_Sumario", "INT NULL")
        CriaCampo("FK_Disciplina", "S_Sumario", "INT NULL")
    End Sub

    ''' <summary>
    ''' Works on the separate users database, not the EFA one, and inserts the profile only when no
    ''' row with that name and application exists, so a rerun adds no duplicate.
    ''' </summary>
    Private Sub Actualizacao_2012_9_6()
        Try
            Dim connStringUtil As String = ConnString.SubsonicProviderHelpers.BuildConnectionUtilizadores()
            Dim ds As DataSet = GetDataSet(connStringUtil, "SELECT * FROM PerfilDaAplicacao WHERE Nome = 'Coordenador EFA' AND FK_Aplicacao = 3")
            If ds.Tables(0).Rows.Count = 0 Then
                ExecuteSQL(connStringUtil, "INSERT INTO PerfilDaAplicacao (Nome, FK_Aplicacao) VALUES ('Coordenador EFA', 3)")
            End If
        Catch ex As Exception
            ' Errors are logged with a version label and not rethrown, so Actualiza still records
            ' the version afterwards.
            EscreveLogErro("2010.048", ex.Message)
        End Try
    End Sub

    Private Sub Actualizacao_2012_7_17()
        Try
            CriaTabela("D_ContratosEFA")
        Catch ex As Exception
            EscreveLogErro("2010.046", ex.Message)
        End Try
    End Sub


    Private Sub Actualizacao_2012_7_12()
        Try
            CriaCampo("AgrupaParaExportacao", "M_Turma", "BIT NULL")
            CriaCampo("IDTurmaMISI", "M_Turma", "INT NULL")
        Catch ex As Exception
            EscreveLogErro("2010.045", ex.Message)
        End Try
    End Sub

    Private Sub Actualizacao_2012_1_24()
        Try
            ' Adds a column to each of two tables. A failure on the first call is caught below and
            ' skips the second.
            CriaCampo("NumOrdem", "M_Matricula", "INT")
            CriaCampo("NumOrdemTurma", "EFA_ConfiguracaoDiversos", "BIT")
        Catch ex As Exception
            EscreveLogErro("2010.032", ex.Message)
        End Try
    End Sub

    Private Sub Actualizacao_2011_11_25()
        Try
            ' All of the backfill runs only when the column is being added now. The CriaTabela
            ' calls further down sit outside this If and run regardless.
            If Not VerificaExisteCampoTabela("S_Sumario", "NomeProfessor") Then
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Efa, "ALTER TABLE S_Sumario ADD NomeProfessor varchar(500) NULL")
                Dim SQL As String = ""
                SQL += "SELECT DISTINCT Pk_Sumario, Fk_Professor "
                SQL += "FROM S_Sumario "
                SQL += "JOIN M_ModuloTurma ON S_Sumario.Fk_Modulo = M_ModuloTurma.Pk_ModuloTurma "
                ' The LEFT OUTER JOIN keeps summaries with no assigned teacher, and these come
                ' back with a NULL Fk_Professor. The UNION merges school modules with the UFCD
                ' modules selected by TipoModulo 'Profissional'.
                SQL += "LEFT OUTER JOIN M_ProfessorModulo ON M_ModuloTurma.Pk_ModuloTurma = M_ProfessorModulo.Fk_ModuloTurma "
                SQL += "WHERE S_Sumario.TipoModulo = 'Escolar' "
                SQL += "UNION "
                SQL += "SELECT DISTINCT Pk_sumario, Fk_Professor "
                SQL += "FROM S_Sumario "
                SQL += "JOIN M_ModuloUfcdTurma ON S_Sumario.Fk_Modulo = M_ModuloUfcdTurma.Pk_ModuloUfcdTurma "
                SQL += "LEFT OUTER JOIN M_ProfessorUfcd ON M_ModuloUfcdTurma.Pk_ModuloUfcdTurma = M_ProfessorUfcd.Fk_ModuloUfcdTurma "
                SQL += "WHERE S_Sumario.TipoModulo = 'Profissional'"
                Dim dtSumarios As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Efa, SQL).Tables(0)
                ' Distinct teacher ids let the names be fetched with one IN query on the separate
                ' Ident database rather than one query per summary.
                Dim idsProfessores As List(Of Integer) = dtSumarios.Distinct(Of Integer)("Fk_Professor")

                Dim dtProfessores As DataTable = GetDataSet(ConnString.SubsonicProviderHelpers.Ident, "SELECT DISTINCT Pk_Professor, NomeReduzido FROM D_Professor WHERE Pk_Professor IN " & BuildIN(idsProfessores, "")).Tables(0)

                ' A summary with several teachers appears in several rows, and each UPDATE
                ' overwrites the previous one, so the name from the last row processed stays.
                For Each dr As DataRow In dtSumarios.Rows
                    Dim idSumario As Integer = dr.Item("Pk_Sumario")
                    ' Summaries without a teacher, or whose teacher is not found in Ident, get
                    ' 'Administrador'.
                    If Not IsNumeric(dr.Item("Fk_Professor")) Then
                        ExecuteSQL(ConnString.SubsonicProviderHelpers.Efa, "UPDATE S_Sumario SET NomeProfessor = 'Administrador' WHERE Pk_Sumario = " & idSumario)
                    Else
                        Dim idProfessor As Integer = CInt(dr.Item("Fk_Professor"))
                        Dim drsProfessores As DataRow() = dtProfessores.Select("Pk_Professor = " & idProfessor)
                        If drsProfessores.Count = 0 Then
                            ExecuteSQL(ConnString.SubsonicProviderHelpers.Efa, "UPDATE S_Sumario SET NomeProfessor = 'Administrador' WHERE Pk_Sumario = " & idSumario)
                        Else
                            Dim nomeReduzido As String = If(Not IsDBNull(drsProfessores(0)("NomeReduzido")), CStr(drsProfessores(0)("NomeReduzido")), "")
                            ' A teacher with a NULL or empty short name leaves NomeProfessor as
                            ' NULL for that summary.
                            If nomeReduzido = "" Then
                                Continue For
                            End If
                            ' Single quotes are doubled so that names containing apostrophes form
                            ' a valid SQL literal.
                            ExecuteSQL(ConnString.SubsonicProviderHelpers.Efa, "UPDATE S_Sumario SET NomeProfessor = '" & nomeReduzido.Replace("'", "''") & "' WHERE Pk_Sumario = " & idSumario)
                        End If
                    End If
                Next
            End If

            CriaTabela("M_EquipaPedagogicaActas")
            CriaTabela("M_EquipaPedagogicaActasOrdemTrabalhos")
            CriaTabela("M_EquipaPedagogicaActasOutrosElementos")
        Catch ex As Exception
            EscreveLogErro("2010.031", ex.Message)
        End Try
    End Sub

    Private Sub Actualizacao_2011_11_14()
        Try
            If Not VerificaExisteCampoTabela("M_Turma", "ExportaMISI") Then
                ' The column is added, and every existing class set to 1, only when it does not
                ' exist yet, so a rerun does not reset values chosen since.
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Efa, "ALTER TABLE M_Turma ADD ExportaMISI BIT ")
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Efa, "UPDATE M_Turma SET ExportaMISI = 1 ")
            End If
        Catch ex As Exception
            EscreveLogErro("2010.030", ex.Message)
        End Try
    End Sub

    Private Sub Actualizacao_2011_10_31()
        Try
            ' The existence check keeps a rerun from failing with a duplicate-column error; the
            ' new column is left NULL for existing rows.
            If Not VerificaExisteCampoTabela("M_Turma", "NivelCursoUFCD") Then
                ExecuteSQL(ConnString.SubsonicProviderHelpers.Efa, "ALTER TABLE M_Turma ADD NivelCursoUFCD INT ")
            End If
        Catch ex As Exception
            EscreveLogErro("2010.029", ex.Message)
        End Try
    End Sub

End Class
End Namespace
