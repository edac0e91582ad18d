' Upgrades a school's caderneta tables one dated step at a time. Each call to Actualiza(Integer,
' Date) runs at most one step, chosen by matching the given date against the list built in the
' constructor, and records that step's version label for the school. Steps are private methods
' that create tables through the two CriaTabela overloads, add, rename or drop columns through the
' helpers in the other part of the class, and backfill or seed data with direct SQL.
' D_VersaoCaderneta must exist before any version is read or written, and CriaTabelaVersao ensures
' this at the start of each call. Errors are gathered in ListaErrosActualizacaoWeb and returned,
' not thrown.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Imports LorroTix.SubSonicHelper

Namespace LorroTix.DALCADERNETA
Partial Class ActualizacaoService


    ''' <summary>
    ''' The school id used by every version read and write; each Actualiza(Integer, Date) call sets
    ''' it first.
    ''' </summary>
    Private fkEscola As Integer
    ''' <summary>
    ''' Collects error messages across all calls on the same instance, because this class never
    ''' clears it. Actualiza(Integer, Date) returns this same list object.
    ''' </summary>
    Private ListaErrosActualizacaoWeb As List(Of String) = New List(Of String)
    ''' <summary>
    ''' Step dates in index order; the entry at index n is tested by the nth Case in
    ''' Actualiza(Integer, Date). Adding a step therefore needs both a new entry here and a matching
    ''' Case.
    ''' </summary>
    Private _Datas As List(Of Date) = New List(Of Date)
    ''' <summary>
    ''' Returns the list itself, so a caller who changes it also changes which dates select which
    ''' steps.
    ''' </summary>
    Public ReadOnly Property Datas As List(Of Date)
        Get
            Return _Datas

        End Get
    End Property
#Region "Fields"

    ''' <summary>
    ''' Connection string for the Basico database, used by the ADO.NET helpers; the statements built
    ''' for SQL.X name the same ConnString value directly.
    ''' </summary>
    Dim _Cnn As String = ConnString.SubsonicProviderHelpers.Basico
    ''' <summary>
    ''' Remembers that the version table exists, so CriaTabelaVersao checks the database only until
    ''' the first success.
    ''' </summary>
    Dim _existeTabelaVersao As Boolean = False


#End Region


#Region "CriacaoDeTabelaVersao"

    ''' <summary>
    ''' Sets the flag from a fresh existence check rather than assuming the creation worked.
    ''' CriaTabela(String) swallows its own errors, so a failed creation leaves the flag False and
    ''' the next call tries again.
    ''' </summary>
    Private Sub CriaTabelaVersao()
        If _existeTabelaVersao Then Exit Sub
        CriaTabela("D_VersaoCaderneta")
        _existeTabelaVersao = VerificaExisteTabela("D_VersaoCaderneta")

    End Sub

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Builds the 27 step dates, one per Case in Actualiza(Integer, Date), in the same order as
    ''' those Cases.
    ''' </summary>
    Public Sub New()

        _Datas.Add(New Date(2011, 9, 15))
        _Datas.Add(New Date(2011, 9, 22))
        _Datas.Add(New Date(2011, 10, 4))
        _Datas.Add(New Date(2011, 10, 12))
        _Datas.Add(New Date(2011, 10, 14))
        _Datas.Add(New Date(2011, 11, 3))
        _Datas.Add(New Date(2011, 11, 10))
        _Datas.Add(New Date(2011, 11, 14))
        _Datas.Add(New Date(2011, 11, 18))
        _Datas.Add(New Date(2011, 11, 21))
        _Datas.Add(New Date(2011, 12, 17))
        _Datas.Add(New Date(2011, 12, 26))
        _Datas.Add(New Date(2012, 1, 23))
        _Datas.Add(New Date(2012, 1, 26))
        _Datas.Add(New Date(2012, 2, 3))
        _Datas.Add(New Date(2012, 2, 7))
        _Datas.Add(New Date(2012, 8, 20))
        _Datas.Add(New Date(2012, 8, 22))
        _Datas.Add(New Date(2012, 8, 24))
        _Datas.Add(New Date(2012, 8, 28))
        _Datas.Add(New Date(2012, 8, 30))
        _Datas.Add(New Date(2012, 9, 3))
        _Datas.Add(New Date(2012, 9, 4))
        _Datas.Add(New Date(2012, 9, 5))
        _Datas.Add(New Date(2012, 10, 8))
        _Datas.Add(New Date(2013, 3, 25))
        _Datas.Add(New Date(2013, 7, 1))



    End Sub

#End Region
    ''' <summary>
    ''' Runs the single step whose date equals data and returns the error list. Date.Equals compares
    ''' the whole value, including the time of day, so a date carrying a time matches no entry and
    ''' the call only does the setup. Select Case True takes the first Case that is True, and the
    ''' dates are distinct, so at most one step runs per call.
    ''' </summary>
    Public Function Actualiza(IDEscola As Integer, data As Date) As List(Of String)


        Try
            fkEscola = IDEscola
            ' Must come before DaVersaoBD, which reads D_VersaoCaderneta and would fail if the
            ' table were absent.
            CriaTabelaVersao()

            Dim VersaoSoftware As String = "2013.001"
            ' Upper limit, in the same dotless form that DaVersaoBaseDados produces. For example,
            ' with labels 2011.005 and 2011.012 recorded, the database value is 2011012, which is
            ' below 2013001, so the selected step runs. Once a label worth 2013001 or more is
            ' recorded, every call returns here.
            Dim VersaoSoftwareInt As Integer = 2013001
            Dim VersaoBaseDadosInt As Integer = DaVersaoBD()
            ' The returned list may still hold messages from earlier calls on this instance.
            If VersaoSoftwareInt <= VersaoBaseDadosInt Then Return ListaErrosActualizacaoWeb
            Select Case True
                ' Each label is paired by hand with its date. Actualiza(Action, String) skips the
                ' step when that label is already recorded for fkEscola, so passing the same date
                ' twice changes nothing.
                Case data.Equals(Datas(0))
                    Actualiza(AddressOf Actualiza15_09_2011, "2011.001")
                Case data.Equals(Datas(1))
                    Actualiza(AddressOf Actualiza22_09_2011, "2011.002")
                Case data.Equals(Datas(2))
                    Actualiza(AddressOf Actualiza04_10_2011, "2011.003")
                Case data.Equals(Datas(3))
                    Actualiza(AddressOf Actualiza12_10_2011, "2011.004")
                Case data.Equals(Datas(4))
                    Actualiza(AddressOf Actualiza14_10_2011, "2011.005")
                Case data.Equals(Datas(5))
                    Actualiza(AddressOf Actualiza03_11_2011, "2011.006")

                Case data.Equals(Datas(6))
                    Actualiza(AddressOf Actualiza10_11_2011, "2011.007")
                Case data.Equals(Datas(7))
                    Actualiza(AddressOf Actualiza14_11_2011, "2011.008")
                Case data.Equals(Datas(8))
                    Actualiza(AddressOf Actualiza18_11_2011, "2011.009")
                Case data.Equals(Datas(9))
                    Actualiza(AddressOf Actualiza21_11_2011, "2011.010")
                Case data.Equals(Datas(10))
                    Actualiza(AddressOf Actualiza17_12_2011, "2011.011")
                Case data.Equals(Datas(11))
                    Actualiza(AddressOf Actualiza25_12_2011, "2011.012")
                Case data.Equals(Datas(12))
                    Actualiza(AddressOf Actualiza23_01_2012, "2011.013")
                Case data.Equals(Datas(13))
                    Actualiza(AddressOf Actualiza26_01_2012, "2011.014")
                Case data.Equals(Datas(14))
                    Actualiza(AddressOf Actualiza03_02_2012, "2011.015")
                Case data.Equals(Datas(15))
                    Actualiza(AddressOf Actualiza07_02_2012, "2011.016")
                Case data.Equals(Datas(16))
                    Actualiza(AddressOf Actualiza20_08_2012, "2011.017")
                Case data.Equals(Datas(17))
                    Actualiza(AddressOf Actualiza22_08_2012, "2011.018")
                Case data.Equals(Datas(18))
                    Actualiza(AddressOf Actualiza24_08_2012, "2011.019")
                Case data.Equals(Datas(19))
                    Actualiza(AddressOf Actualiza29_08_2012, "2011.020")
                Case data.Equals(Datas(20))
                    Actualiza(AddressOf Actualiza30_08_2012, "2011.021")
                Case data.Equals(Datas(21))
                    Actualiza(AddressOf Actualiza03_09_2012, "2011.022")
                Case data.Equals(Datas(22))
                    Actualiza(AddressOf Actualiza04_09_2012, "2011.023")
                Case data.Equals(Datas(23))
                    Actualiza(AddressOf Actualiza05_09_2012, "2011.024")
                Case data.Equals(Datas(24))
                    Actualiza(AddressOf Actualiza08_10_2012, "2011.025")
                Case data.Equals(Datas(25))
                    Actualiza(AddressOf Actualiza25_03_2013, "2011.026")
                Case data.Equals(Datas(26))
                    Actualiza(AddressOf Actualiza01_09_2013, "2011.027")

            End Select


        Catch ex As Exception
            ' Covers failures outside a step, such as reading the version table; a failing step is
            ' already caught in Actualiza(Action, String).
            EscreveLogErro("Actualização Geral", ex.Message)
        End Try
        Return ListaErrosActualizacaoWeb
    End Function

    ''' <summary>
    ''' Creates the base tables in an order that suits the seeding and column changes mixed in with
    ''' them. The title rows need CA_ConfiguracaoTitulosProgramas, the resource rows need
    ''' CA_Recursos, and the Fk_Sumario column needs CA_DiasTemposLectivos. Errors in table creation
    ''' are logged inside CriaTabela and do not stop later lines. Errors from the seeding or column
    ''' changes end the step before its version is recorded.
    ''' </summary>
    Private Sub Actualiza15_09_2011()

        CriaTabela("CA_Dominios")
        CriaTabela("CA_Conteudos")
        CriaTabela("CA_Descritores")
        CriaTabela("CA_AnosDescritores")
        CriaTabela("CA_ResultadosEsperados")
        CriaTabela("CA_Metas")
        CriaTabela("CA_PlanificacaoAnual")
        CriaTabela("CA_PlanificacaoMensal")
        CriaTabela("CA_PlanificacaoSemanal")
        CriaTabela("CA_ConfiguracaoTitulosProgramas")
        ' CA_ConfiguracaoTitulosProgramas has no IDENTITY key, so the fixed ids 1 to 4 are
        ' supplied by the insert.
        InsereDadosConfiguracoesTitulosMenuProgramas()
        CriaTabela("CA_DiasTemposLectivos")
        CriaTabela("CA_Recursos")
        InsereDadosRecursosAulas()
        CriaTabela("CA_RecursosDiasTempos")
        ' Guarded by syscolumns, so it also works when CA_DiasTemposLectivos existed before this
        ' step.
        AdicionaCampoPkSumarioTabelaTemposDias()
        CriaTabela("CA_Avaliacoes")
        CriaTabela("CA_Monitorizacao")
        CriaTabela("CA_MonitorizacaoDia")
        CriaTabela("CA_ObservacoesDescritoresMonitorizacao")
        CriaTabela("CA_PermicoesActividadesDias")
        ' CriaTabela gives this table a Fk_Descritor column; the rename turns it into Fk_Dominio,
        ' and the next step adds a new nullable Fk_Descritor.
        AlteraNomeColunaPkDominioTabelaObservacoesDescritoresMonitorizacao()
        CriaTabela("CA_ConfiguracoesMetas")
        CriaTabela("CA_MetasPercentagens")
        CriaTabela("CA_ConfiguracoesObsMonitorizacao")
    End Sub

    ''' <summary>
    ''' Both tables come from the previous step. If either is absent, AdicionaCampo throws, the
    ''' other additions are skipped and this version stays unrecorded.
    ''' </summary>
    Private Sub Actualiza22_09_2011()
        AdicionaCamposTabelaObservacoesConfig()
        AdicionaCamposTabelaObservacoesMonitorizacao()
    End Sub

    ''' <summary>
    ''' Creates the creche monitoring tables; the day table refers to the monthly one through
    ''' FK_MonitorizacaoCreche, and CriaTabela skips any of them that already exists.
    ''' </summary>
    Private Sub Actualiza04_10_2011()
        CriaTabela("CA_MonitorizacaoCreche")
        CriaTabela("CA_MonitorizacaoCrecheDia")
        CriaTabela("CA_TransicoesCreche")
    End Sub

    ''' <summary>
    ''' Both tables are created with nullable columns, so the step succeeds on an empty database.
    ''' </summary>
    Private Sub Actualiza12_10_2011()
        CriaTabela("CA_RelacionamentosResultados")
        CriaTabela("CA_ResultadosDatas")
    End Sub

    ''' <summary>
    ''' The three new columns go to tables created in the first step and in the creche step. A
    ''' missing table makes AdicionaCampo throw, which skips the remaining lines and leaves this
    ''' version unrecorded.
    ''' </summary>
    Private Sub Actualiza14_10_2011()
        CriaTabela("CA_PortfolioAluno")
        CriaTabela("CA_ItemsAvaliacao")
        AdicionaCampo("Fk_TempoLectivo", "INT", "CA_PlanificacaoSemanal")
        AdicionaCampo("ObsAvaliacao", "VARCHAR(2000)", "CA_MonitorizacaoDia")
        AdicionaCampo("ObsAvaliacao", "VARCHAR(2000)", "CA_MonitorizacaoCrecheDia")
    End Sub

    ''' <summary>
    ''' Adds a nullable turma reference to the weekly plan; a later backfill of lesson times joins
    ''' on it.
    ''' </summary>
    Private Sub Actualiza03_11_2011()
        AdicionaCampo("Fk_Turma", "INT", "CA_PlanificacaoSemanal")
    End Sub
  
    ''' <summary>
    ''' Creates a per-level, per-year configuration table with a single BIT option.
    ''' </summary>
    Private Sub Actualiza10_11_2011()
        CriaTabela("CA_ConfiguracoesPlanificacoes")
    End Sub

    ''' <summary>
    ''' Creates the daily summary and daily absence tables; every column except the key is nullable.
    ''' </summary>
    Private Sub Actualiza14_11_2011()
        CriaTabela("CA_ProfessorSumarioDiario")
        CriaTabela("CA_MatriculaFaltaDiaria")
    End Sub

    ''' <summary>
    ''' The intercalar and final tables have the same layout, with one text column per period from 1
    ''' to 3.
    ''' </summary>
    Private Sub Actualiza18_11_2011()
        CriaTabela("CA_SintesesDisciplinaIntercalares")
        CriaTabela("CA_SintesesDisciplinaFinal")
    End Sub

    ''' <summary>
    ''' The two global synthesis tables refer to the configuration table created first through
    ''' FK_ConfiguracoesSintesesCaderneta.
    ''' </summary>
    Private Sub Actualiza21_11_2011()
        CriaTabela("CA_ConfiguracoesSintesesCaderneta")
        CriaTabela("CA_SintesesGlobaisFinalCaderneta")
        CriaTabela("CA_SintesesGlobaisIntercalarCaderneta")
    End Sub

    ''' <summary>
    ''' MostrarNaPauta is added as a nullable BIT; the default items inserted in the next step set
    ''' it to 1.
    ''' </summary>
    Private Sub Actualiza17_12_2011()
        AdicionaCampo("MostrarNaPauta", "BIT", "CA_ItemsAvaliacao")
    End Sub

    ''' <summary>
    ''' The flag is added before seeding because the inserted rows set both SubAvaliacaoDefault and
    ''' MostrarNaPauta. If the previous step has not run, the insert fails on the unknown column and
    ''' this version stays unrecorded.
    ''' </summary>
    Private Sub Actualiza25_12_2011()
        AdicionaCampo("SubAvaliacaoDefault", "BIT", "CA_ItemsAvaliacao")
        CreateDefaltSubAvaliacoesInTheExistentAvaliacoes()
    End Sub



    ''' <summary>
    ''' Created with three period columns, which the following step reduces to one.
    ''' </summary>
    Private Sub Actualiza23_01_2012()
        CriaTabela("CA_SintesesDominiosFinal")
    End Sub

    ''' <summary>
    ''' Retires the intercalar table by renaming it with an _unused suffix. It then cuts
    ''' CA_SintesesDominiosFinal down to one text column: periods 2 and 3 are dropped, and period 1
    ''' is renamed to SinteseDominiosFinal, keeping its data. The repeated rename finds the old
    ''' column gone and returns at its first check.
    ''' </summary>
    Private Sub Actualiza26_01_2012()

        EliminaTabela("CA_SintesesDominiosIntercalares")
        EliminaCampo("SinteseDominiosFinalPeriodo2", _
                     "CA_SintesesDominiosFinal")
        EliminaCampo("SinteseDominiosFinalPeriodo3", _
                           "CA_SintesesDominiosFinal")
        AlteraNomeCampoNaTabela("CA_SintesesDominiosFinal", "SinteseDominiosFinalPeriodo1", "SinteseDominiosFinal")
        AlteraNomeCampoNaTabela("CA_SintesesDominiosFinal", "SinteseDominiosFinalPeriodo1", "SinteseDominiosFinal")

    End Sub

    ''' <summary>
    ''' Nullable INT columns, so existing domain rows get NULL ages until edited.
    ''' </summary>
    Private Sub Actualiza03_02_2012()
        AdicionaCampo("IdadeMinima", "INT", "CA_Dominios")
        AdicionaCampo("IdadeMaxima", "INT", "CA_Dominios")
    End Sub

    ''' <summary>
    ''' The table must exist first, because CriaOfertasAlunos inserts into CA_OfertaAlunoCreche.
    ''' </summary>
    Private Sub Actualiza07_02_2012()
        CriaTabela("CA_OfertaAlunoCreche")
        CriaOfertasAlunos()
    End Sub

    ''' <summary>
    ''' Uses the dictionary overload of CriaTabela, which derives the key column from the table
    ''' name: CA_DescritorMetaPeriodo gets PK_DescritorMetaPeriodo. The three tables form a chain
    ''' through FK_DescritorMeta, FK_DescritorMetaPeriodo and FK_DescritorMetaMes. That overload
    ''' catches no errors, so a failed CREATE ends the step before its version is recorded.
    ''' </summary>
    Private Sub Actualiza20_08_2012()
        Dim colunasMetaPeriodo As New Dictionary(Of String, String)
        colunasMetaPeriodo.Add("FK_DescritorMeta", "INT NULL")
        colunasMetaPeriodo.Add("Periodo", "INT NULL")
        colunasMetaPeriodo.Add("Ativo", "BIT NULL")

        Dim colunasMetaMes As New Dictionary(Of String, String)
        colunasMetaMes.Add("FK_DescritorMetaPeriodo", "INT NULL")
        colunasMetaMes.Add("Mes", "INT NULL")
        colunasMetaMes.Add("Ativo", "BIT NULL")

        Dim colunasMetaDia As New Dictionary(Of String, String)
        colunasMetaDia.Add("FK_DescritorMetaMes", "INT NULL")
        colunasMetaDia.Add("Dia", "INT NULL")
        colunasMetaDia.Add("Ativo", "BIT NULL")


        CriaTabela("CA_DescritorMetaPeriodo", colunasMetaPeriodo)
        CriaTabela("CA_DescritorMetaMes", colunasMetaMes)
        CriaTabela("CA_DescritorMetaDia", colunasMetaDia)
    End Sub

    ''' <summary>
    ''' DiaDoAno is added here as datetime, not as the varchar used for DiaDoAno in
    ''' CA_PlanificacaoSemanal.
    ''' </summary>
    Private Sub Actualiza22_08_2012()
        AdicionaCampo("DiaDoAno", "datetime", "CA_DescritorMetaDia")
        AdicionaCampo("FK_Turma", "INT", "CA_DescritorMetaDia")
    End Sub

    ''' <summary>
    ''' The key becomes PK_DescritorMetaTempoLetivo; a later step renames FK_TempoLetivo to
    ''' TempoLetivo.
    ''' </summary>
    Private Sub Actualiza24_08_2012()

        Dim colunasMetaDiaTempoLetivo As New Dictionary(Of String, String)
        colunasMetaDiaTempoLetivo.Add("FK_DescritorMetaDia", "INT NULL")
        colunasMetaDiaTempoLetivo.Add("FK_TempoLetivo", "INT NULL")
        colunasMetaDiaTempoLetivo.Add("Ativo", "BIT NULL")
        CriaTabela("CA_DescritorMetaTempoLetivo", colunasMetaDiaTempoLetivo)
    End Sub

    ''' <summary>
    ''' Trims CA_DescritorMetaPeriodo to at most one row per descriptor and period before later
    ''' steps copy keys from it.
    ''' </summary>
    Private Sub Actualiza29_08_2012()
        RemoveDescritoresMetasPeriodosDuplicados()
    End Sub

    ''' <summary>
    ''' Adds a nullable marker column to CA_Domínios rows; existing rows get NULL.
    ''' </summary>
    Private Sub Actualiza30_08_2012()
        AdicionaCampo("Migrado", "bit", "CA_Dominios")
    End Sub

    ''' <summary>
    ''' Builds two tables with the dictionary overload. Actividades has no NULL keyword, so its
    ''' nullability follows the session default of the server.
    ''' </summary>
    Private Sub Actualiza03_09_2012()
        Dim colunasTempoLetivoRecurso As New Dictionary(Of String, String)
        colunasTempoLetivoRecurso.Add("FK_DescritorMetaTempoLetivo", "INT NULL")
        colunasTempoLetivoRecurso.Add("FK_Recurso", "INT NULL")

        CriaTabela("CA_DescritorMetaTempoLetivoRecurso", colunasTempoLetivoRecurso)


        Dim colunasAtividadesMeta As New Dictionary(Of String, String)
        colunasAtividadesMeta.Add("FK_TempoLetivo", "INT NULL")
        colunasAtividadesMeta.Add("FK_Turma", "INT NULL")
        colunasAtividadesMeta.Add("DiaDoAno", "datetime NULL")
        colunasAtividadesMeta.Add("Actividades", "VARCHAR(8000)")

        CriaTabela("CA_AtividadesMetas", colunasAtividadesMeta)
    End Sub

    ''' <summary>
    ''' Reshapes CA_DescritorMetaTempoLetivoRecurso: its link to CA_DescritorMetaTempoLetivo is
    ''' dropped and replaced by turma, day and tempo columns, which a later backfill joins on. The
    ''' two renames make TempoLetivo the column name that the later UPDATE statements use.
    ''' </summary>
    Private Sub Actualiza04_09_2012()
        AlteraNomeCampoNaTabela("CA_AtividadesMetas", "FK_TempoLetivo", "TempoLetivo")
        AlteraNomeCampoNaTabela("CA_DescritorMetaTempoLetivo", "FK_TempoLetivo", "TempoLetivo")
        EliminaCampo("FK_DescritorMetaTempoLetivo", "CA_DescritorMetaTempoLetivoRecurso")
        AdicionaCampo("FK_Turma", "INT", "CA_DescritorMetaTempoLetivoRecurso")
        AdicionaCampo("DiaDoAno", "datetime", "CA_DescritorMetaTempoLetivoRecurso")
        AdicionaCampo("TempoLetivo", "INT", "CA_DescritorMetaTempoLetivoRecurso")
    End Sub

    ''' <summary>
    ''' Adds the summary reference to CA_AtividadesMetas as a nullable INT.
    ''' </summary>
    Private Sub Actualiza05_09_2012()
        AdicionaCampo("FK_Sumario", "INT", "CA_AtividadesMetas")

    End Sub
 
    ''' <summary>
    ''' The spaces around each type vanish once the types are joined into the CREATE statement. The
    ''' keys become PK_CorrespondenciaValorAvaliacao and PK_MonitorizacaoMetas.
    ''' </summary>
    Private Sub Actualiza08_10_2012()

        Dim colunasCorrespondenciaValorAvaliacao As New Dictionary(Of String, String)
        colunasCorrespondenciaValorAvaliacao.Add("FK_TabelaAvaliacaoQuantitativaQualitativa", " INT NULL ")
        colunasCorrespondenciaValorAvaliacao.Add("ValorInteiro", " INT NULL ")

        CriaTabela("CA_CorrespondenciaValorAvaliacao", colunasCorrespondenciaValorAvaliacao)


        Dim colunasMonitorizacaoMeatas As New Dictionary(Of String, String)
        colunasMonitorizacaoMeatas.Add("FK_DescritorMetas", " INT NULL ")
        colunasMonitorizacaoMeatas.Add("FK_TabelaAvaliacaoQuantitativaQualitativa", " INT NULL  ")
        colunasMonitorizacaoMeatas.Add("Observacoes", " VARCHAR(8000) ")
        colunasMonitorizacaoMeatas.Add("Dia", " datetime NULL ")
        colunasMonitorizacaoMeatas.Add("FK_Aluno", " INT NULL ")

        CriaTabela("CA_MonitorizacaoMetas", colunasMonitorizacaoMeatas)

    End Sub

    ''' <summary>
    ''' Adds HoraInicio and HoraTermo to five tables, then copies the times from
    ''' D_TempoLectivoTurma. The columns must exist before the UPDATE statements reach SQL.X. Those
    ''' statements filter only through their joins, so running them again overwrites every matched
    ''' row with the current times, and rows without a match keep NULL.
    ''' </summary>
    Private Sub Actualiza25_03_2013()

        Dim dbIdent As String = "InovarCaderneta26"
        AdicionaCampo("HoraInicio", "varchar(50)", "CA_PlanificacaoSemanal")
        AdicionaCampo("HoraTermo", "varchar(50)", "CA_PlanificacaoSemanal")
        AdicionaCampo("HoraInicio", "varchar(50)", "CA_DescritorMetaTempoLetivo")
        AdicionaCampo("HoraTermo", "varchar(50)", "CA_DescritorMetaTempoLetivo")
        AdicionaCampo("HoraInicio", "varchar(50)", "CA_DiasTemposLectivos")
        AdicionaCampo("HoraTermo", "varchar(50)", "CA_DiasTemposLectivos")
        AdicionaCampo("FK_Turma", "int", "CA_DiasTemposLectivos")
        AdicionaCampo("HoraInicio", "varchar(50)", "CA_AtividadesMetas")
        AdicionaCampo("HoraTermo", "varchar(50)", "CA_AtividadesMetas")
        AdicionaCampo("HoraInicio", "varchar(50)", "CA_DescritorMetaTempoLetivoRecurso")

        AdicionaCampo("HoraTermo", "varchar(50)", "CA_DescritorMetaTempoLetivoRecurso")

        ' Matches on turma and on Fk_TempoLectivo against Tempo; Fk_TempoLectivo and Fk_Turma were
        ' added to this table in earlier steps.
        SQL.X(ConnString.SubsonicProviderHelpers.Basico, _
              " UPDATE CA_PlanificacaoSemanal SET  HoraInicio = t.HoraInicio, HoraTermo = t.HoraTermo  " & _
               "FROM CA_PlanificacaoSemanal as d INNER JOIN  " & _
               "D_TempoLectivoTurma AS t ON d.Fk_Turma = t.FK_Turma AND d.Fk_TempoLectivo = t.Tempo ", SQL.EmptyParam)

        ' CA_DescritorMetaTempoLetivo has no turma column, so the turma comes from its parent row
        ' in CA_DescritorMetaDia.
        SQL.X(ConnString.SubsonicProviderHelpers.Basico, _
              "  UPDATE CA_DescritorMetaTempoLetivo SET HoraInicio = t.HoraInicio, HoraTermo = t.HoraTermo  " & _
              "FROM CA_DescritorMetaTempoLetivo as d inner join " & _
              "CA_DescritorMetaDia as c on  d.FK_DescritorMetaDia = c.PK_DescritorMetaDia inner join  " & _
               "D_TempoLectivoTurma AS t " & _
               " ON c.Fk_Turma = t.FK_Turma AND d.TempoLetivo = t.Tempo  ", SQL.EmptyParam)


        ' Joins on the key of D_TempoLectivoTurma rather than on turma plus Tempo, and also fills
        ' the FK_Turma added above. Fk_TempoLectivo is nchar(10) in this table, so SQL Server
        ' converts it for the comparison with the integer key.
        SQL.X(ConnString.SubsonicProviderHelpers.Basico, _
             String.Format(" Update {0} set HoraInicio = tt.HoraInicio, HoraTermo = tt.HoraTermo ,FK_Turma = tt.FK_Turma " & _
                 " FROM   {0} as  dtl " & _
                 " JOIN {1} as tt ON dtl.Fk_TempoLectivo = tt.PK_TempoLectivoTurma ", "CA_DiasTemposLectivos", "D_TempoLectivoTurma"), SQL.EmptyParam)

        ' Relies on the TempoLetivo column renamed and the Fk_Turma column added to
        ' CA_AtividadesMetas in earlier steps.
        SQL.X(ConnString.SubsonicProviderHelpers.Basico, _
               " UPDATE CA_AtividadesMetas SET  HoraInicio = t.HoraInicio, HoraTermo = t.HoraTermo  " & _
                "FROM CA_AtividadesMetas as d INNER JOIN  " & _
                "D_TempoLectivoTurma AS t ON d.Fk_Turma = t.FK_Turma AND d.TempoLetivo = t.Tempo ", SQL.EmptyParam)

        ' Relies on the FK_Turma and TempoLetivo columns added to this table in an earlier step.
        SQL.X(ConnString.SubsonicProviderHelpers.Basico, _
             " UPDATE CA_DescritorMetaTempoLetivoRecurso SET  HoraInicio = t.HoraInicio, HoraTermo = t.HoraTermo  " & _
              "FROM CA_DescritorMetaTempoLetivoRecurso as d INNER JOIN  " & _
             "D_TempoLectivoTurma AS t ON d.Fk_Turma = t.FK_Turma AND d.TempoLetivo = t.Tempo ", SQL.EmptyParam)


    End Sub

    ''' <summary>
    ''' Copies two keys onto child rows. Each monthly plan gets the Fk_AnoDescritivo of its annual
    ''' plan, and each monthly meta row gets the FK_DescritorMeta of its period row. Each column is
    ''' added just before the update that fills it. Both updates stamp ModifiedOn with the server
    ''' time and ModifiedBy with the dbIdent text.
    ''' </summary>
    Private Sub Actualiza01_09_2013()
        Dim dbIdent As String = "Atualização Inovar Caderneta(v.2011.027)"


        AdicionaCampo("Fk_AnoDescritivo", "INT", "CA_PlanificacaoMensal")

        SQL.X(ConnString.SubsonicProviderHelpers.Basico, _
             "update CA_PlanificacaoMensal" + _
                  " set " + _
                  " CA_PlanificacaoMensal.Fk_AnoDescritivo = CA_PlanificacaoAnual.Fk_AnoDescritivo , " + _
                  "CA_PlanificacaoMensal.ModifiedOn =  getdate(), " + _
                  " CA_PlanificacaoMensal.ModifiedBy = '" + dbIdent + "' " + _
                  " from CA_PlanificacaoAnual  " + _
                  "  join CA_PlanificacaoMensal  on Fk_PlanificacaoAnual = Pk_PlanificacaoAnual ", SQL.EmptyParam)

        AdicionaCampo("FK_DescritorMeta", "INT", "CA_DescritorMetaMes")

        SQL.X(ConnString.SubsonicProviderHelpers.Basico, _
              " update  CA_DescritorMetaMes " + _
               " set " + _
               " CA_DescritorMetaMes.FK_DescritorMeta = CA_DescritorMetaPeriodo.FK_DescritorMeta , " + _
                " CA_DescritorMetaMes.ModifiedOn = getdate(), " + _
                " CA_DescritorMetaMes.ModifiedBy  = '" + dbIdent + "' " + _
                    " from CA_DescritorMetaPeriodo Join CA_DescritorMetaMes  " + _
                     " on " + " CA_DescritorMetaPeriodo.PK_DescritorMetaPeriodo" + _
                     "    = CA_DescritorMetaMes.FK_DescritorMetaPeriodo  ", SQL.EmptyParam)

    End Sub

    ''' <summary>
    ''' For each meta descriptor and each period from 1 to 3, keeps the first row the query returns
    ''' and deletes the rest. For example, with three rows for one descriptor and period, the rows
    ''' at indexes 1 and 2 are deleted and index 0 survives. The query has no ORDER BY, so the
    ''' server decides which row survives. Periods outside 1 to 3 are never looked at, and each
    ''' delete is a separate statement.
    ''' </summary>
    Private Sub RemoveDescritoresMetasPeriodosDuplicados()
        For Each dr As DataRow In SQL.Q(ConnString.SubsonicProviderHelpers.Basico, _
                                       " SELECT PK_DescritorMeta FROM D_DescritorMeta ", SQL.EmptyParam).Rows
            Dim id As Integer = DataRows.Try(dr, "PK_DescritorMeta", 0)
            For i As Integer = 1 To 3
                Dim dtPeriodos As DataTable = SQL.Q(ConnString.SubsonicProviderHelpers.Basico, _
                      "SELECT PK_DescritorMetaPeriodo FROM CA_DescritorMetaPeriodo " & _
                      " WHERE FK_DescritorMeta = " & id & _
                      " AND Periodo = " & i, SQL.EmptyParam)

                ' Zero rows or one row means there is nothing to remove.
                If Not dtPeriodos.Rows.Count > 1 Then Continue For
                For row As Integer = 1 To dtPeriodos.Rows.Count - 1
                    SQL.X(ConnString.SubsonicProviderHelpers.Basico, _
                          "DELETE FROM CA_DescritorMetaPeriodo " & _
                          "WHERE PK_DescritorMetaPeriodo = " & CInt(dtPeriodos.Rows(row)(0)), SQL.EmptyParam)
                Next
            Next
        Next
    End Sub
    ''' <summary>
    ''' Inserts an offer row only when the enrolment has none at all, whatever its curricular
    ''' matrix, so a rerun never adds a second row. CreatedBy is a fixed marker text, and CreatedOn
    ''' comes from Now.Date, which has no time part.
    ''' </summary>
    Private Sub IfNotExistOfertaAlunoCrecheCreate(ByVal idMAtricula As Integer, ByVal idMatrizCurricular As Integer)
        Dim strAlteradoPor As String = "Actualização V16"
        Dim strDataOperacao As String = Now.Date.ToSqlDate
        Dim sqlMatriculaAluno As String = "SELECT * FROM CA_OfertaAlunoCreche WHERE FK_Matricula =  " & idMAtricula
        Dim m_sql As String
        m_sql = " IF NOT EXISTS(" & sqlMatriculaAluno & ") " & _
              "INSERT INTO " & GetPreCicloUmDBName() & ".CA_OfertaAlunoCreche([FK_Matricula] , [FK_MatrizCurricular] ," & _
                  "[CreatedBy], [CreatedOn]) " & _
                   " VALUES( " & idMAtricula & "," & idMatrizCurricular & " ,'" & strAlteradoPor & "','" & strDataOperacao & "')"
        ExecuteSQL(m_sql)

    End Sub
    ''' <summary>
    ''' Returns the smallest PK_MatrizCurricular offered to the turma, because the ids are sorted
    ''' ascending and ExecuteSQLScalar takes the first row. A turma with no offers gives an empty
    ''' result, which converts to 0.
    ''' </summary>
    Private Function GetTOPMatrizTurma(ByVal idTurma As Integer) As Integer
        Dim lstMatrizCuricularIds As New List(Of Integer)
        Dim m_sql As String = " SELECT DISTINCT(C_MatrizCurricular.PK_MatrizCurricular) " & _
            " FROM  M_OfertaCurricular INNER JOIN C_MatrizCurricular ON " & _
         " M_OfertaCurricular.FK_MatrizCurricular = C_MatrizCurricular.PK_MatrizCurricular " & _
         " WHERE M_OfertaCurricular.FK_Turma  = " & idTurma & _
         " ORDER BY C_MatrizCurricular.PK_MatrizCurricular "
        Dim matrizCurricularID As Integer = 0
        matrizCurricularID = ExecuteSQLScalar(m_sql)
        Return matrizCurricularID
    End Function
    ''' <summary>
    ''' Collects the enrolment ids of a turma from M_Matricula, skipping repeats with a linear
    ''' Contains check.
    ''' </summary>
    Private Function GetMatriculasTurma(ByVal idTurma As Integer) As List(Of Integer)
        Dim lstMatriculasInt As New List(Of Integer)
        Dim m_sql As String = _
         "SELECT PK_Matricula " & _
         " FROM " & GetPreCicloUmDBName() & ".[M_Matricula] " & _
         " WHERE [FK_Turma]  = " & idTurma
        Dim dtMatricula As DataTable = GetDataSet(m_sql).Tables(0)
        For Each dr As DataRow In dtMatricula.Rows
            If Not lstMatriculasInt.Contains(DataRows.Try(dr, "PK_Matricula", 0)) Then
                lstMatriculasInt.Add(DataRows.Try(dr, "PK_Matricula", 0))
            End If
        Next
        Return lstMatriculasInt
    End Function
    ''' <summary>
    ''' Seeds CA_OfertaAlunoCreche for every enrolment in the turmas whose year name has
    ''' FK_NivelEnsino 22 and whose AnoLectivo equals the fixed anoLectivo value. Year names come
    ''' from the Ident database over its own connection, while turmas and enrolments come from the
    ''' Basico database. Each enrolment is paired with its turma's lowest matrix id, which is 0 when
    ''' the turma has no curricular offer.
    ''' </summary>
    Private Sub CriaOfertasAlunos()
        Dim anoLectivo As Integer = 2011
        Dim sgAnoIDs As String = ""
        Dim m_Sql As String = _
          " SELECT [PK_NomeAnoEscolar],[FK_NivelEnsino] " + _
          " FROM " + GetIdentDBName() + ".[D_NomeAnoEscolar] " + _
          " WHERE [FK_NivelEnsino] = 22 "
        Dim dtAnosNomes As DataTable = GetDataSetOtherConn(m_Sql, ConnString.SubsonicProviderHelpers.Ident).Tables(0)
        ' With no year names the IN list would be empty, so the whole seeding is skipped.
        If dtAnosNomes.Rows.Count > 0 Then
            Dim itemCount As Integer = dtAnosNomes.Rows.Count
            Dim itemCountActual As Integer = 1
            ' Builds a comma-separated id list with no trailing comma; for example, ids 5, 6 and 7
            ' give "5,6,7".
            For Each dr As DataRow In dtAnosNomes.Rows
                sgAnoIDs = sgAnoIDs & dr("PK_NomeAnoEscolar")
                If itemCountActual < itemCount Then
                    ' Se o item é o ultimo não adiciona a vírgula
                    sgAnoIDs = sgAnoIDs & ","
                End If
                itemCountActual = itemCountActual + 1
            Next

            'carrega todas as turmas destes anos
            Dim m_sql2 As String = _
             "SELECT PK_Turma  " & _
             " FROM " & GetPreCicloUmDBName() & ".[M_Turma] " & _
             " WHERE [FK_Ano] IN(" & sgAnoIDs & ")" & _
             " AND [AnoLectivo] = " & anoLectivo
            Dim dtTurmas As DataTable = GetDataSet(m_sql2).Tables(0)
            For Each drTur As DataRow In dtTurmas.Rows
                ' Looked up once per turma and shared by all of its enrolments.
                Dim topMatrizCurricularID As Integer = GetTOPMatrizTurma(DataRows.Try(drTur, "PK_Turma", 0))
                Dim lstMatriculasInt As New List(Of Integer)
                lstMatriculasInt = GetMatriculasTurma(DataRows.Try(drTur, "PK_Turma", 0))
                For Each elem As Integer In lstMatriculasInt
                    IfNotExistOfertaAlunoCrecheCreate(elem, topMatrizCurricularID)
                Next
            Next
        End If


    End Sub


    ''' <summary>
    ''' Creates one of the known tables by name, doing nothing if a base table of that name already
    ''' exists. Every definition ends with the shared audit columns, which also close the column
    ''' list, so each table's own part must end with a comma. A name without a Case creates nothing
    ''' and reports nothing. Any exception is logged under the table name and swallowed, so the
    ''' calling step continues and its version can still be recorded.
    ''' </summary>
    Private Sub CriaTabela(NomeTabela As String)

        Dim strCriaTabela As String
        ' Every table goes to the dbo schema; the existence check above ignores schema.
        Dim strBasico As String = "CREATE TABLE [dbo].[" & NomeTabela & "] ("
        Dim strCamposReferenciaAOperacao As String = " CreatedOn DATETIME NULL, " & _
                                    "CreatedBy VARCHAR(50) NULL, " & _
                                    "ModifiedOn DATETIME NULL, " & _
                                    "ModifiedBy VARCHAR(50) NULL " & _
                                    ") "

        Try
            If VerificaExisteTabela(NomeTabela) Then Return

            Select Case NomeTabela

                ' Version history with one row per school and label; Versao is stored as text and
                ' turned into a number only when read.
                Case "D_VersaoCaderneta"
                    strCriaTabela = strBasico & _
                                   " PK_VersaoCaderneta INT" & _
                             " IDENTITY PRIMARY KEY, " & _
                             "FK_Escola int NULL, " & _
                             "Versao varchar(50), " & _
                             strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)


                Case "CA_Dominios"

                    strCriaTabela = strBasico & _
                                   " [Pk_Dominio] [int]" & _
                            " IDENTITY PRIMARY KEY NOT NULL, " & _
                            " [Fk_NivelDeEnsino] [int] NOT NULL, " & _
                            " [Fk_Disciplina] [int] NOT NULL, " & _
                            " [Descricao] [varchar](500) NOT NULL, " & _
                            " [AnoLectivo] [int] NOT NULL ," & _
                            strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_Conteudos"
                    strCriaTabela = strBasico & _
                              " [Pk_Conteudo] [int]" & _
                               " IDENTITY PRIMARY KEY NOT NULL, " & _
                                " [Fk_Dominio] [int] NOT NULL, " & _
                                " [Descricao] [varchar](500) NOT NULL ," & _
                                strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_Descritores"
                    strCriaTabela = strBasico & _
                              " [Pk_Descritor] [int]" & _
                             " IDENTITY PRIMARY KEY NOT NULL, " & _
                             " [Fk_Conteudo] [int] NOT NULL, " & _
                             " [Descricao] [varchar](500) NULL ," & _
                             strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_AnosDescritores"
                    strCriaTabela = strBasico & _
                     " [Pk_AnosDescritor] [int]" & _
                                    " IDENTITY PRIMARY KEY NOT NULL, " & _
                                    " [Fk_Descritivo] [int] NOT NULL, " & _
                                    " [Fk_AnoNome] [int] NOT NULL ," & _
                                    " [Estado] [bit] NULL , " & _
                                    strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_ResultadosEsperados"
                    strCriaTabela = strBasico & _
                              " [Pk_ResultadoEsperado] [int]" & _
                             " IDENTITY PRIMARY KEY NOT NULL, " & _
                             " [Fk_NivelEnsino] [int] NOT NULL, " & _
                             " [Fk_Disciplina] [int] NOT NULL, " & _
                             " [Descricao] [varchar](500) NOT NULL, " & _
                             " [AnoLectivo] [int] NOT NULL ," & _
                             strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_Metas"
                    strCriaTabela = strBasico & _
                                    " [Pk_Meta] [int]" & _
                                    " IDENTITY PRIMARY KEY NOT NULL, " & _
                                    " [Fk_NivelEnsino] [int] NOT NULL, " & _
                                    " [Fk_Disciplina] [int] NOT NULL, " & _
                                    " [Descricao] [varchar](500) NOT NULL, " & _
                                    " [AnoLectivo] [int] NOT NULL , " & _
                                    strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_PlanificacaoAnual"
                    strCriaTabela = strBasico & _
                                " [Pk_PlanificacaoAnual] [int]" & _
                                " IDENTITY PRIMARY KEY NOT NULL, " & _
                                " [Fk_AnoDescritivo] [int] NOT NULL, " & _
                                " [Fk_Ano] [int] NULL, " & _
                                " [Periodo] [int] NULL, " & _
                                " [Activo] [bit] NULL , " & _
                                strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_PlanificacaoMensal"
                    strCriaTabela = strBasico & _
                              " [Pk_PlanificacaoMesal] [int]" & _
                             " IDENTITY PRIMARY KEY NOT NULL, " & _
                             " [Fk_PlanificacaoAnual] [int] NOT NULL, " & _
                             " [MesActivo] [bit] NULL, " & _
                             " [Mes] [int] NULL ," & _
                             strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_PlanificacaoSemanal"
                    strCriaTabela = strBasico & _
                             " [Pk_PlanificacaoSemanal] [int]" & _
                            " IDENTITY PRIMARY KEY  NOT NULL, " & _
                            " [Fk_PlanificacaoMensal] [int] NOT NULL, " & _
                            " [DiaDoAno] [varchar](200) NULL , " & _
                            strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                ' The only key here without IDENTITY, so
                ' InsereDadosConfiguracoesTitulosMenuProgramas supplies the ids itself.
                Case "CA_ConfiguracaoTitulosProgramas"
                    strCriaTabela = strBasico & _
                              " [Pk_ConfiguracaoTitulosPrograma] [int] " & _
                             " PRIMARY KEY NOT NULL, " & _
                             " [Fk_Nivel] [int] NULL, " & _
                             " [DisplayTextDominios] [varchar](100) NULL, " & _
                             " [DisplayTextConteudos] [varchar](100) NULL, " & _
                             " [DisplayTextDesritores] [varchar](100) NULL ," & _
                             strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                ' Fk_TempoLectivo is text here; a later step compares it with the integer key of
                ' D_TempoLectivoTurma.
                Case "CA_DiasTemposLectivos"
                    strCriaTabela = strBasico & _
                             " [Pk_DiasTemposLectivos] [int]" & _
                             " IDENTITY  PRIMARY KEY NOT NULL, " & _
                             " [Fk_TempoLectivo] [nchar](10) NOT NULL, " & _
                             " [DiaDoAno] [varchar](50) NOT NULL, " & _
                             " [Actividades] [varchar](8000) NOT NULL ," & _
                             strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_Recursos"
                    strCriaTabela = strBasico & _
                              " [Pk_Recurso] [int]" & _
                             " IDENTITY PRIMARY KEY NOT NULL, " & _
                             " [DescricaoRecurso] [varchar](1000) NOT NULL ," & _
                             strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_RecursosDiasTempos"
                    strCriaTabela = strBasico & _
                              " [Pk_RecursosDiasTempos] [int]" & _
                             " IDENTITY PRIMARY KEY NOT NULL, " & _
                             " [Fk_DiasTemposLectivos] [int] NOT NULL, " & _
                             " [Fk_Recurso] [int] NOT NULL ," & _
                             strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_Avaliacoes"
                    strCriaTabela = strBasico & _
                             " [PK_Avaliacao] [int]" & _
                             " IDENTITY PRIMARY KEY NOT NULL, " & _
                             " [Sigla] [varchar](50) NOT NULL, " & _
                             " [Texto] [varchar](1000) NULL, " & _
                             " [AnoLectivo] [int] NOT NULL, " & _
                             " [FK_NivelDeEnsino] [int] NOT NULL ," & _
                             strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_Monitorizacao"
                    strCriaTabela = strBasico & _
                             " [PK_Monitorizacao] [int]" & _
                             " IDENTITY PRIMARY KEY NOT NULL, " & _
                             " [FK_Descritor] [int] NULL, " & _
                             " [AnoLectivo] [int] NULL, " & _
                             " [Observacaoes] [varchar](2000) NULL, " & _
                             " [FK_Aluno] [int] NULL,  " & _
                             " [Mes] [int] NULL ," & _
                             strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_MonitorizacaoDia"
                    strCriaTabela = strBasico & _
                              " [PK_DiaMonitorizacao] [int]" & _
                             " IDENTITY PRIMARY KEY NOT NULL, " & _
                             " [FK_Monitorizacao] [int] NULL, " & _
                             " [FK_Avaliacao] [int] NULL, " & _
                             " [Data] [varchar](50) NULL , " & _
                             strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                ' Created with Fk_Descritor, which the creation step then renames to Fk_Dominio.
                Case "CA_ObservacoesDescritoresMonitorizacao"
                    strCriaTabela = strBasico & _
                                 " [Pk_ObservacoesDescritoresMonitorizacao] [int]" & _
                                             " IDENTITY PRIMARY KEY NOT NULL, " & _
                                             " [Fk_Descritor] [int]  NOT NULL, " & _
                                             " [Fk_Aluno] [int] NOT NULL, " & _
                                             " [Texto] [varchar](2000) NULL , " & _
                                             " [AnoLectivo] [int] NOT NULL ," & _
                                             strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_PermicoesActividadesDias"
                    strCriaTabela = strBasico & _
                                 " [Pk_PermicoesActividadesDias] [int]" & _
                                             " IDENTITY PRIMARY KEY NOT NULL, " & _
                                             " [TemActividadesAoSabado] [bit] NOT NULL," & _
                                             " [AnoLectivo] [int] NOT NULL," & _
                                             " [Fk_Escola] [int] NULL ," & _
                                             strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_ConfiguracoesMetas"
                    strCriaTabela = strBasico & _
                                 "[Pk_CofiguracoesMetas] [int]" & _
                                             " IDENTITY PRIMARY KEY NOT NULL, " & _
                                             " [Fk_NivelDeEnsino] [int] NULL, " & _
                                             "[AvaliaPorMetas] [bit] NULL, " & _
                                             "[AnoLectivo] [int] NULL ," & _
                                             strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_MetasPercentagens"
                    strCriaTabela = strBasico & _
                    " [Pk_MetaPercentagem] [int]" & _
                           " IDENTITY PRIMARY KEY NOT NULL, " & _
                           "[Fk_NivelEnsino] [int] NOT NULL, " & _
                           "[Fk_Disciplina] [int] NOT NULL, " & _
                           "[Percentagem] [int] NULL, " & _
                           "[AnoLectivo] [int] NOT NULL, " & _
                           "[Fk_Ano] [int] NULL ," & _
                strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)


                Case "CA_ConfiguracoesObsMonitorizacao"
                    strCriaTabela = strBasico & _
                                 "[Pk_ConfiguracoesObsMonitorizacao] [int]" & _
                                             " IDENTITY PRIMARY KEY NOT NULL, " & _
                                             " [Fk_NivelDeEnsino] [int] NULL, " & _
                                             "[RelacionaComDescritor] [bit] NULL, " & _
                                             "[AnoLectivo] [int] NULL ," & _
                                             strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_IdadesTransicoes"
                    strCriaTabela = strBasico & _
                                 "[Pk_IdadesTransicoes] [int]" & _
                                             " IDENTITY PRIMARY KEY NOT NULL, " & _
                                             " [Fk_Aluno] [int] NULL, " & _
                                             "[Fk_Idade] [bit] NULL, " & _
                                              "[Obs] [varchar](8000) , " & _
                                             "[DataDeTransicao] [varchar](50) NULL," & _
                                             strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_TransicoesCreche"
                    strCriaTabela = strBasico + " [Pk_TransicoesCreche] [int]" + _
                             " IDENTITY PRIMARY KEY NOT NULL," + _
                             " [Fk_Aluno] [int] NOT NULL, " + _
                             " [Fk_DominioIdade] [int] NOT NULL, " + _
                             " [DataTransicao] [varchar](50) NULL, " + _
                             " [AnoLectico] [int] NULL," + _
                             strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_MonitorizacaoCreche"
                    strCriaTabela = strBasico & _
                                "[Pk_MonitorizacaoCreche] [int] " & _
                                "IDENTITY PRIMARY KEY NOT NULL, " & _
                                " [Fk_Aluno] [int] NULL," & _
                                " [Fk_Idade] [int] NULL," & _
                                " [Fk_Dominio] [int] NULL," & _
                                " [FK_Descritor] [int] NULL, " & _
                                " [AnoLectivo] [int] NULL, " & _
                                " [Mes] [int] NULL ," & _
                                " [Obs] [varchar](8000) , " & _
                                "[DataDeTransicao] [varchar](50) NULL," & _
                                strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_MonitorizacaoCrecheDia"
                    strCriaTabela = strBasico & _
                                "[PK_MonitorizacaoCrecheDia] [int] " & _
                                "IDENTITY PRIMARY KEY NOT NULL, " & _
                                " [FK_MonitorizacaoCreche] [int] NULL, " & _
                                " [FK_Avaliacao] [int] NULL, " & _
                                " [Data] [varchar](50) NULL, " & _
                                strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_RelacionamentosResultados"
                    strCriaTabela = strBasico & _
                                    "[Pk_RelacionamentosResultados] [int] " & _
                                    "IDENTITY PRIMARY KEY NOT NULL, " & _
                                    " [Fk_NivelEnsino] [int] NULL, " & _
                                    "[Fk_Disciplinas] [int] NULL,  " & _
                                    "[SoUsaNivelDeEnsino] [bit] NULL,  " & _
                                    "[AnoLectivo] [int] NULL, " & _
                                     strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_ResultadosDatas"
                    strCriaTabela = strBasico & _
                               " [Pk_ResultadosDatas] [int] " & _
                               "IDENTITY PRIMARY KEY NOT NULL, " & _
                               " [Fk_ResultadosEsperados] [int] NULL, " & _
                               " [Data] [varchar](50) NULL, " & _
                               " [AnoLectivo] [int] NULL, " & _
                               " [Fk_Aluno] [int] NULL, " & _
                               strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_PortfolioAluno"

                    strCriaTabela = strBasico & _
                                " [PK_PortfolioAluno] [int]" & _
                            " IDENTITY PRIMARY KEY NOT NULL," & _
                            " [FK_Aluno] [int] NULL, " & _
                             " [FK_NivelDeEnsino] [int] NULL, " & _
                            " [FK_AnoEscolar] [int] NULL, " & _
                            " [FK_Descritor] [int] NULL, " & _
                             " [RegistoDeObservacoes] [varchar](4000) NULL, " & _
                             " [Data] [varchar](60) NULL, " & _
                             " [AnoLectivo] [int] NULL, " & _
                                strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_ItemsAvaliacao"

                    strCriaTabela = strBasico & " [Pk_ItemAvaliacao] [int]" + _
                            " IDENTITY PRIMARY KEY NOT NULL, " + _
                            " [Fk_Avaliacao] [int] NULL, " + _
                             " [Sigla] [varchar](50) NULL, " + _
                             " [Texto] [varchar](2000) NULL, " + _
                              strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_ConfiguracoesPlanificacoes"
                    strCriaTabela = strBasico & _
                                 "[Pk_ConfiguracoesPlanificacoes] [int]" & _
                                             " IDENTITY PRIMARY KEY NOT NULL, " & _
                                             " [Fk_NivelDeEnsino] [int] NULL, " & _
                                             "[PlanificaPorDiaETempo] [bit] NULL, " & _
                                             "[AnoLectivo] [int] NULL ," & _
                                             strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_ProfessorSumarioDiario"
                    strCriaTabela = strBasico + _
                           " [PK_ProfessorSumarioDiario] [int]" + _
                   " IDENTITY PRIMARY KEY NOT NULL," + _
                   " [FK_Professor] [int] NULL, " + _
                    " [DataSumario] [datetime] NULL, " + _
                   " [FK_Turma] [int] NULL, " + _
                   " [FK_Disciplina] [int] NULL, " + _
                   " [DescricaoSumario] [varchar](4000) NULL, " + _
                   " [DataGravacao] [datetime] NULL, " + _
                   " [FK_OfertaTurno] [int] NULL, " + _
                    " [SumarioAulasConjuntas] [varchar](50) NULL, " + _
                    strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_MatriculaFaltaDiaria"
                    strCriaTabela = strBasico + _
                           "[PK_MatriculaFaltaDiaria] [int] " + _
                            "IDENTITY PRIMARY KEY NOT NULL, " + _
                            " [FK_TipoFalta] [int] NULL, " + _
                            " [DataFalta] [datetime] NULL, " + _
                            "[FK_LinhaMatricula] [int] NULL," + _
                                strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_SintesesDisciplinaIntercalares"
                    strCriaTabela = strBasico + _
                                "[PK_StinteseDisciplinaIntercalar] [int] " & _
                                "IDENTITY PRIMARY KEY NOT NULL, " & _
                                " [FK_Aluno] [int] NOT NULL, " & _
                                " [FK_Matricula] [int] NOT NULL, " & _
                                " [FK_Disciplina] [int] NOT NULL, " & _
                                " [SinteseDisciplinaIntercalarPeriodo1] [varchar](4000) NULL, " & _
                                "[SinteseDisciplinaIntercalarPeriodo2] [varchar](4000) NULL, " & _
                                "[SinteseDisciplinaIntercalarPeriodo3] [varchar](4000) NULL, " & _
                                "[AnoLectivo] [int] NOT NULL," & _
                                strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_SintesesDisciplinaFinal"
                    strCriaTabela = strBasico + _
                               "[PK_StinteseDisciplinaFinal] [int] " & _
                               "IDENTITY PRIMARY KEY NOT NULL, " & _
                               " [FK_Aluno] [int] NOT NULL, " & _
                               " [FK_Matricula] [int] NOT NULL, " & _
                               " [FK_Disciplina] [int] NOT NULL, " & _
                               " [SinteseDisciplinaFinalPeriodo1] [varchar](4000) NULL, " & _
                               "[SinteseDisciplinaFinalPeriodo2] [varchar](4000) NULL, " & _
                               "[SinteseDisciplinaFinalPeriodo3] [varchar](4000) NULL, " & _
                               "[AnoLectivo] [int] NOT NULL," & _
                                     strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_ConfiguracoesSintesesCaderneta"
                    strCriaTabela = strBasico + _
                               "[PK_ConfiguracoesSintesesCaderneta] [int] " & _
                              "IDENTITY PRIMARY KEY NOT NULL, " & _
                              " [FK_Turma] [int] NOT NULL, " & _
                              " [DataFinal1] [datetime]  NULL, " & _
                              " [DataIntercalar1] [datetime]  NULL, " & _
                              " [DataFinal2] [datetime]  NULL, " & _
                              " [DataIntercalar2] [datetime]  NULL, " & _
                              " [DataFinal3] [datetime]  NULL, " & _
                              " [DataIntercalar3] [datetime]  NULL, " & _
                              " [SintesesesIntercalaresActivas] [bit] NULL, " & _
                              " [SintesesesFinaisActivas] [bit] NULL, " & _
                              " [AnoLectivo] [int] NOT NULL," & _
                                strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)


                Case "CA_SintesesGlobaisFinalCaderneta"
                    strCriaTabela = strBasico + _
                               "[PK_StinteseGlobaisFinal] [int] " & _
                               "IDENTITY PRIMARY KEY NOT NULL, " & _
                               " [FK_Aluno] [int] NOT NULL, " & _
                               " [FK_Matricula] [int] NOT NULL, " & _
                               " [FK_ConfiguracoesSintesesCaderneta] [int] NOT NULL, " & _
                               " [SinteseGlobalFinalPeriodo1] [varchar](4000) NULL, " & _
                               "[SinteseGlobalFinalPeriodo2] [varchar](4000) NULL, " & _
                               "[SinteseGlobalFinalPeriodo3] [varchar](4000) NULL, " & _
                               "[AnoLectivo] [int] NOT NULL," & _
                               strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case "CA_SintesesGlobaisIntercalarCaderneta"
                    strCriaTabela = strBasico + _
                               "[PK_StinteseGlobaisIntercalar] [int] " & _
                              "IDENTITY PRIMARY KEY NOT NULL, " & _
                              " [FK_Aluno] [int] NOT NULL, " & _
                              " [FK_Matricula] [int] NOT NULL, " & _
                               " [FK_ConfiguracoesSintesesCaderneta] [int] NOT NULL, " & _
                              " [SinteseGlobalIntercalarPeriodo1] [varchar](4000) NULL, " & _
                              "[SinteseGlobalIntercalarPeriodo2] [varchar](4000) NULL, " & _
                              "[SinteseGlobalIntercalarPeriodo3] [varchar](4000) NULL, " & _
                              "[AnoLectivo] [int] NOT NULL," & _
                               strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)


                Case "CA_SintesesDominiosIntercalares"
                    strCriaTabela = strBasico + _
                               "[PK_StinteseDominiosIntercalar] [int] " & _
                               "IDENTITY PRIMARY KEY NOT NULL, " & _
                               " [FK_Aluno] [int] NOT NULL, " & _
                               " [FK_Matricula] [int] NOT NULL, " & _
                               " [FK_Dominio] [int] NOT NULL, " & _
                               " [SinteseDominiosIntercalarPeriodo1] [varchar](4000) NULL, " & _
                               "[SinteseDominiosIntercalarPeriodo2] [varchar](4000) NULL, " & _
                               "[SinteseDominiosIntercalarPeriodo3] [varchar](4000) NULL, " & _
                               "[AnoLectivo] [int] NOT NULL," & _
                                 strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                ' Holds three period columns; a later step drops two of them and renames the
                ' first.
                Case "CA_SintesesDominiosFinal"
                    strCriaTabela = strBasico + _
                              "[PK_StinteseDominiosFinal] [int] " & _
                              "IDENTITY PRIMARY KEY NOT NULL, " & _
                              " [FK_Aluno] [int] NOT NULL, " & _
                              " [FK_Matricula] [int] NOT NULL, " & _
                              " [FK_Dominio] [int] NOT NULL, " & _
                              " [SinteseDominiosFinalPeriodo1] [varchar](4000) NULL, " & _
                              "[SinteseDominiosFinalPeriodo2] [varchar](4000) NULL, " & _
                              "[SinteseDominiosFinalPeriodo3] [varchar](4000) NULL, " & _
                              "[AnoLectivo] [int] NOT NULL," & _
                                strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                ' The table has no unique constraint on FK_Matricula;
                ' IfNotExistOfertaAlunoCrecheCreate checks it before each insert.
                Case "CA_OfertaAlunoCreche"
                    strCriaTabela = strBasico & _
                                "[PK_OfertaAlunoCreche] [int] " & _
                         "IDENTITY PRIMARY KEY NOT NULL, " & _
                        " [FK_Matricula] [int] NOT NULL, " & _
                         " [FK_MatrizCurricular] [int] NOT NULL, " & _
                          strCamposReferenciaAOperacao
                    ExecuteSQL(strCriaTabela)

                Case Else
                    Return

            End Select


        Catch ex As Exception
            ' The message names the table, so one log entry identifies which CREATE failed.
            EscreveLogErro("Criar Tabela '" & NomeTabela & "'", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds CREATE TABLE from a column dictionary. Returns False without changes when the table
    ''' exists, and True after the statement is passed on. The key column is PK_ plus the table name
    ''' with its first underscore-separated prefix removed, so CA_DescritorMetaMes gives prefix CA_
    ''' and key PK_DescritorMetaMes. Each column is appended as name then type, followed by the
    ''' audit columns. No exception is caught, so a failure ends the calling step before its version
    ''' is recorded.
    ''' </summary>
    Private Function CriaTabela(tabela As String, schema As Dictionary(Of String, String)) As Boolean
        If VerificaExisteTabela(tabela) Then Return False

        ' For a name without an underscore, Split yields the whole name and the prefix becomes the
        ' name plus "_". Replace then finds nothing, and the key is PK_ followed by the full name.
        ' Replace removes every occurrence of the prefix, not only the leading one.
        Dim prefix As String = Split(tabela, "_")(0) & "_"
        Dim createStm As String = "CREATE TABLE [dbo].[" & tabela & "] (PK_" & Replace(tabela, prefix, "") & " INT IDENTITY PRIMARY KEY"

        For Each entry As KeyValuePair(Of String, String) In schema
            createStm &= ", " & entry.Key & " " & entry.Value
        Next

        createStm &= ", CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

        SQL.X(ConnString.SubsonicProviderHelpers.Basico, createStm, SQL.EmptyParam)
        Return True
    End Function

    ''' <summary>
    ''' Seeds the four default title rows with the fixed ids 1 to 4, each guarded by IF NOT EXISTS
    ''' on its id, so reruns insert nothing. A row that already has one of these ids is left
    ''' untouched even if its texts differ, and each statement runs on its own connection.
    ''' </summary>
    Private Sub InsereDadosConfiguracoesTitulosMenuProgramas()

        Dim checkAndInsert As String = _
            " IF NOT EXISTS(Select *  From " & _
            "CA_ConfiguracaoTitulosProgramas where  [Pk_ConfiguracaoTitulosPrograma] = 1  )  "
        checkAndInsert = checkAndInsert & _
                                   "INSERT INTO CA_ConfiguracaoTitulosProgramas" & _
                                    "([Pk_ConfiguracaoTitulosPrograma] " & _
                                    ",[Fk_Nivel] " & _
                                    ",[DisplayTextDominios] " & _
                                    ",[DisplayTextConteudos]  " & _
                                    " ,[DisplayTextDesritores]) " & _
                                "VALUES" & _
                                   "(1,1,'Domínios','Conteúdos','Descritores')"

        Dim checkAndInsert2 As String = "IF NOT EXISTS(Select *  " & _
                                   "From " & _
                                   "CA_ConfiguracaoTitulosProgramas " & _
                                   "where  [Pk_ConfiguracaoTitulosPrograma] = 2   ) " & _
                                   "  " & _
                                   "INSERT INTO CA_ConfiguracaoTitulosProgramas" & _
                                   "([Pk_ConfiguracaoTitulosPrograma] " & _
                                   ",[Fk_Nivel] " & _
                                   ",[DisplayTextDominios] " & _
                                   ",[DisplayTextConteudos]  " & _
                                   " ,[DisplayTextDesritores]) " & _
                                "VALUES" & _
                                   "(2 ,2,'Domínios','Conteúdos','Descritores')  " & _
                                   ""
        Dim checkAndInsert3 As String = "IF NOT EXISTS(Select * " & _
                                    "From " & _
                                    "CA_ConfiguracaoTitulosProgramas " & _
                                    "where  [Pk_ConfiguracaoTitulosPrograma] = 3   ) " & _
                                    " " & _
                                    "INSERT  INTO CA_ConfiguracaoTitulosProgramas" & _
                                     "([Pk_ConfiguracaoTitulosPrograma] " & _
                                     ",[Fk_Nivel] " & _
                                     ",[DisplayTextDominios] " & _
                                     ",[DisplayTextConteudos]  " & _
                                     " ,[DisplayTextDesritores])  " & _
                                 "VALUES" & _
                                    "(3,3,'Domínios','Conteúdos','Descritores')"
        Dim checkAndInsert4 As String = "IF NOT EXISTS(Select * " & _
                                    "From " & _
                                    "CA_ConfiguracaoTitulosProgramas " & _
                                    "where  [Pk_ConfiguracaoTitulosPrograma] = 4 )  " & _
                                     "INSERT  INTO CA_ConfiguracaoTitulosProgramas" & _
                                     "([Pk_ConfiguracaoTitulosPrograma] " & _
                                     ",[Fk_Nivel] " & _
                                     ",[DisplayTextDominios] " & _
                                     ",[DisplayTextConteudos]  " & _
                                     " ,[DisplayTextDesritores])  " & _
                                    "VALUES(4,22,'Domínios','Conteúdos','Descritores')"

        ExecuteSQL(checkAndInsert)
        ExecuteSQL(checkAndInsert2)
        ExecuteSQL(checkAndInsert3)
        ExecuteSQL(checkAndInsert4)

    End Sub


    ''' <summary>
    ''' Each argument already includes its single quotes, because InsereDadosRecursoAulas splices
    ''' the value straight into the SQL as a literal.
    ''' </summary>
    Private Sub InsereDadosRecursosAulas()
        InsereDadosRecursoAulas("'Projector Multimédia'")
        InsereDadosRecursoAulas("'Microscópio'")
        InsereDadosRecursoAulas("'Computador'")
    End Sub


    ''' <summary>
    ''' Inserts a resource only when no row has the same description; the table is addressed through
    ''' the Basico database prefix.
    ''' </summary>
    Private Sub InsereDadosRecursoAulas(ByVal recurso As String)

        Dim strSql As String
        strSql = "IF NOT EXISTS(Select * From " & GetPreCicloUmDBName() & ".[CA_Recursos] where  " & GetPreCicloUmDBName() & ".[CA_Recursos].[DescricaoRecurso] = " & recurso & " ) "
        strSql = strSql & "INSERT INTO " & GetPreCicloUmDBName() & ".[CA_Recursos]([DescricaoRecurso]) VALUES( " & recurso & " )"
        ExecuteSQL(strSql)
    End Sub

    ''' <summary>
    ''' Inserts one default item per avaliacao, with empty sigla and text and both flags set to 1,
    ''' unless that avaliacao already has an item with SubAvaliacaoDefault = 1. Items without that
    ''' flag do not prevent the insert.
    ''' </summary>
    Private Sub InsertSubCategoriaAvaliacaoDefaultIfNotExists(ByVal idCategoriaAvaliacao As Integer)
        Dim strSql As String
        strSql = "IF NOT EXISTS(Select * From " & GetPreCicloUmDBName() & ".[CA_ItemsAvaliacao] where  " & GetPreCicloUmDBName() & ".[CA_ItemsAvaliacao].[Fk_Avaliacao] = " & idCategoriaAvaliacao & "  AND   " & GetPreCicloUmDBName() & ".[CA_ItemsAvaliacao].[SubAvaliacaoDefault] = 1  ) "
        strSql = strSql & "INSERT INTO " & GetPreCicloUmDBName() & ".[CA_ItemsAvaliacao]([Fk_Avaliacao],[Sigla],[Texto],[MostrarNaPauta],[SubAvaliacaoDefault],[CreatedBy],[CreatedOn])VALUES(" & idCategoriaAvaliacao & ",'','',1,1,'Actualização versão 012',GETDATE())"
        ExecuteSQL(strSql)

    End Sub

    ''' <summary>
    ''' Gathers the distinct avaliacao ids first and then adds a default item for each. Every insert
    ''' is a separate statement, so a failure partway leaves the earlier avaliacoes done and the
    ''' step unrecorded. On a retry, the guard skips those already done.
    ''' </summary>
    Private Sub CreateDefaltSubAvaliacoesInTheExistentAvaliacoes()
        Dim strSql As String
        strSql = "SELECT PK_Avaliacao  FROM " & GetPreCicloUmDBName() & ".[CA_Avaliacoes]"
        Dim lstIDs As New List(Of Integer)
        Dim dt = GetDataSet(strSql).Tables(0)
        For Each dr As DataRow In dt.Rows
            If Not lstIDs.Contains(DataRows.Try(dr, "PK_Avaliacao", 0)) Then
                lstIDs.Add(DataRows.Try(dr, "PK_Avaliacao", 0))
            End If
        Next

        For Each id As Integer In lstIDs
            InsertSubCategoriaAvaliacaoDefaultIfNotExists(id)
        Next
    End Sub
End Class
End Namespace
