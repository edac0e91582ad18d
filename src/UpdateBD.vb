' Applies five versioned data and schema updates to the Pessoal database, one class per version.
' Each class reports its database, a fixed CreatedOn timestamp and a version string through
' IUpdateBD, and its Run only calls the inherited MotherRun, while the work sits in the ChildRun
' override. Every ChildRun first looks for its own version in the Versao table and returns at once
' if a row is found. _LogVersao is written as the author of log rows or of ModifiedBy. The steps
' are: pay-scale and transitory-pay values for teachers in one specific school;
' absence-communication columns and a table; a parish rename; a reason-code remap; and one
' observations column.
Imports InovarMais.Core.Extensions.Data
Imports ServiceStack.OrmLite

Namespace LorroTix
#Region "Atualizacoes 2013"

#Region "2013.467"
''' <summary>
''' Rewrites teacher salary values per index, both in the Escaloes scale table and in each teacher's
''' RemuneracaoTransitoria, and writes a D_LOG row for every changed record. It runs only for the
''' database whose Escola NC matches the literal below.
''' </summary>
Class Pessoal_2013467
    Inherits PessoalHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Passed to both helpers as UtilizadorLOG, so it becomes CreatedBy and ModifiedBy on every
    ''' D_LOG row this step writes.
    ''' </summary>
    Private _LogVersao As String = "Atualização 2013.467"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 09, 14, 18, 40, 0)
        End Get
    End Property

    ''' <summary>
    ''' Matched against Versao.Ver by the guard in ChildRun. Each step needs its own string, or one
    ''' step's Versao row would make another step skip.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2013.467"
    End Function

    ''' <summary>
    ''' IUpdateBD entry point. Nothing here touches data; the inherited MotherRun is what leads on
    ''' from this call.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' GROUP BY only collapses duplicate rows; the row count alone decides whether the step
        ' runs, so a version already recorded leaves every table untouched.
        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim dd As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.Parameter("Version", Version))
        If dd.Rows.Count > 0 Then Exit Sub 'Já foram inseridos

        ' Only the first row's NC is compared. An empty Escola table skips the whole update, and a
        ' null NC falls back to "0", which never matches.
        sql = "SELECT NC FROM Escola GROUP BY NC"
        dd = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
        If dd.Rows.Count > 0 Then
            ' Every database whose NC differs from this literal gets no change from this step.
            If dd.Rows(0).Try(Of String)("NC", "0") = "600063500" Then

                'A)
                'Atualizar "Automática" tabela Escaloes
                'Atualizar "Manual" Valor da Remuneração Transitória (docentes)
                sql = "select distinct idcategoria "
                sql &= "from pessoal inner join PessoalEscaloes on PK_Pessoal = IDFuncionario inner join Escaloes on pk_escaloes=idescalao inner join grupoescalao on idgrupoescalao=pk_grupoescalao "
                sql &= "where pessoal.docente = 'S' and isnull(pessoal.deleted,0) = 0 and isnull(pessoal.Activo,0) <> 0 and (idcategoria < 0)"

                dd = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
                For Each r As System.Data.DataRow In dd.Rows
                    ' The SQL filter keeps only negative ids, so the default of 0 is not expected
                    ' here.
                    Dim IDCategoria As Integer = r.Try("idcategoria", 0)

                    ' Each call pairs an index with its new amount. For example, index 167 sets
                    ' every Escaloes row of this category at index 167 whose Vencimento is not
                    ' already 1770.69 to 1770.69. Each index appears once, so the order of the
                    ' calls does not change the result.
                    UpdateValoresTabelaEscaloes_D(167, IDCategoria, 1770.69, _LogVersao, 2026) '5A
                    UpdateValoresTabelaEscaloes_D(188, IDCategoria, 1967.25, _LogVersao, 2026) '6A
                    UpdateValoresTabelaEscaloes_D(205, IDCategoria, 2130.01, _LogVersao, 2026) '7A
                    UpdateValoresTabelaEscaloes_D(218, IDCategoria, 2254.47, _LogVersao, 2026) '8A
                    UpdateValoresTabelaEscaloes_D(235, IDCategoria, 2417.23, _LogVersao, 2026) '9A
                    UpdateValoresTabelaEscaloes_D(245, IDCategoria, 2512.96, _LogVersao, 2026) '9ATE2017 (retro2018-2020)
                    UpdateValoresTabelaEscaloes_D(272, IDCategoria, 2773.83, _LogVersao, 2026) '10A
                    UpdateValoresTabelaEscaloes_D(299, IDCategoria, 3046.74, _LogVersao, 2026) '»13mE
                    UpdateValoresTabelaEscaloes_D(340, IDCategoria, 3464.52, _LogVersao, 2026) '»17mE
                    UpdateValoresTabelaEscaloes_D(370, IDCategoria, 3770.19, _LogVersao, 2026) '»20mE
                    UpdateValoresTabelaEscaloes_D(151, IDCategoria, 1621.97, _LogVersao, 2026) '4A
                    UpdateValoresTabelaEscaloes_D(126, IDCategoria, 1389.59, _LogVersao, 2026) '2A.
                    UpdateValoresTabelaEscaloes_D(112, IDCategoria, 1259.46, _LogVersao, 2026) '1A.
                    UpdateValoresTabelaEscaloes_D(89, IDCategoria, 1045.68, _LogVersao, 2026) '1ª escalão
                Next

                ' These calls use the same index and amount pairs as the loop above, so a
                ' teacher's transitory pay ends up equal to the scale value for that index. When
                ' editing, change both lists together.
                UpdateVencimentoBaseDocente(167, 1770.69, _LogVersao, 2026) '5A
                UpdateVencimentoBaseDocente(188, 1967.25, _LogVersao, 2026) '6A
                UpdateVencimentoBaseDocente(205, 2130.01, _LogVersao, 2026) '7A
                UpdateVencimentoBaseDocente(218, 2254.47, _LogVersao, 2026) '8A
                UpdateVencimentoBaseDocente(235, 2417.23, _LogVersao, 2026) '9A
                UpdateVencimentoBaseDocente(245, 2512.96, _LogVersao, 2026) '9ATE2017 (retro2018-2020)
                UpdateVencimentoBaseDocente(272, 2773.83, _LogVersao, 2026) '10A
                UpdateVencimentoBaseDocente(299, 3046.74, _LogVersao, 2026) '»13mE
                UpdateVencimentoBaseDocente(340, 3464.52, _LogVersao, 2026) '»17mE
                UpdateVencimentoBaseDocente(370, 3770.19, _LogVersao, 2026) '»20mE
                UpdateVencimentoBaseDocente(151, 1621.97, _LogVersao, 2026) '4A 
                UpdateVencimentoBaseDocente(126, 1389.59, _LogVersao, 2026) '2A.
                UpdateVencimentoBaseDocente(112, 1259.46, _LogVersao, 2026) '1A.
                UpdateVencimentoBaseDocente(89, 1045.68, _LogVersao, 2026) '1ª escalão

            End If
        End If

    End Sub


#Region "UpdateValoresTabelaEscaloes_D - auxiliar"
    ''' <summary>
    ''' Finds the Escaloes rows in groups of the given category at the given index whose Vencimento
    ''' differs from NovoValor. For each row it logs the old and new value to D_LOG, then updates
    ''' that row by primary key. Rows already holding NovoValor are not returned, so they produce
    ''' neither a log entry nor an update.
    ''' </summary>
    Private Sub UpdateValoresTabelaEscaloes_D(Indice As Integer, IDCategoria As Integer, NovoValor As Double, UtilizadorLOG As String, Ano As Integer)

        Dim sql As String = "SELECT Escaloes.PK_Escaloes, Escaloes.Escalao, Escaloes.Indice, Escaloes.Anos, Escaloes.Vencimento "
        sql &= "FROM Escaloes INNER JOIN "
        sql &= "GrupoEscalao ON Escaloes.IDGrupoEscalao = GrupoEscalao.PK_GrupoEscalao "
        sql &= "WHERE (GrupoEscalao.IDCategoria = @IDCategoria) AND (Escaloes.Indice = @Indice) AND (Escaloes.Vencimento <> @NovoValor) "
        ' CStr formats with the current culture, so under a comma-decimal culture 1770.69 becomes
        ' "1770,69". Replace turns it back into "1770.69", which SQL reads as a number in the
        ' Vencimento comparison.
        Dim dd As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.Parameter("IDCategoria", IDCategoria),
                                                    {InovarMais.Core.SQL.Parameter("Indice", Indice),
                                                     InovarMais.Core.SQL.Parameter("NovoValor", CStr(NovoValor).Replace(",", "."))})
        ' The count is used as a Boolean: zero skips the block and any positive count enters it.
        If dd.Rows.Count Then
            For Each r As System.Data.DataRow In dd.Rows
                Dim PK_Escaloes As Integer = r.Try("PK_Escaloes", 0)
                Dim VencAtual As Double = r.Try(Of Double)("Vencimento", 0)
                ' Example: PK 12, category -3, index 167, old value 1700 gives "Atualizou PK:12;
                ' IDCategoria:-3; Indice:167; De:1700; Para:1770.69". Both amounts get the same
                ' comma-to-dot treatment.
                Dim registo As String = "Atualizou PK:" & PK_Escaloes & "; IDCategoria:" & IDCategoria & "; Indice:" & Indice & "; De:" & CStr(VencAtual).Replace(",", ".") & "; Para:" & CStr(NovoValor).Replace(",", ".") & ""
                sql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                sql &= "VALUES (@Ano, @AtualizaTabelaEscaloes, @Texto, NULL, GETDATE(), @UtilizadorLOG, GETDATE(), @UtilizadorLOG)"
                ' TipoLOG is the fixed label with Ano appended, so the entries for one run share
                ' one label.
                InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.Parameter("Ano", Ano),
                                           {InovarMais.Core.SQL.Parameter("AtualizaTabelaEscaloes", "ATUALIZACAO TABELA ESCALOES D " & Ano & ""),
                                            InovarMais.Core.SQL.Parameter("Texto", registo),
                                            InovarMais.Core.SQL.Parameter("UtilizadorLOG", UtilizadorLOG)})
                ' The update is keyed on the primary key found above, so only rows in the selected
                ' category and index change.
                sql = "UPDATE Escaloes SET Vencimento = @NovoValor WHERE (PK_Escaloes = @PK) "
                InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.Parameter("NovoValor", CStr(NovoValor).Replace(",", ".")),
                                      {InovarMais.Core.SQL.Parameter("PK", PK_Escaloes)})
            Next
        End If

    End Sub
#End Region

#Region "UpdateVencimentoBaseDocente - auxiliar"
    ''' <summary>
    ''' Sets RemuneracaoTransitoria to VencBase for active teachers at the given index whose current
    ''' value is above zero, and logs the old value first. Unlike the Escaloes helper, it does not
    ''' filter on category or deleted state, and it does not skip rows that already hold VencBase.
    ''' Each matching row is logged and rewritten every time this runs.
    ''' </summary>
    Private Sub UpdateVencimentoBaseDocente(Indice As Integer, VencBase As Double, UtilizadorLOG As String, Ano As Integer)

        Dim sql As String = "SELECT PK_Pessoal, RemuneracaoTransitoria FROM Pessoal WHERE (RemuneracaoTransitoria > 0) AND (Indice = @Indice) AND (Activo <> 0) AND (Docente = 'S') "
        Dim dd As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.Parameter("Indice", Indice))
        For Each r As System.Data.DataRow In dd.Rows
            Dim PK_Pessoal As Integer = r.Try("PK_Pessoal", 0)
            Dim RemuneracaoTransitoria As Double = r.Try(Of Double)("RemuneracaoTransitoria", 0)
            ' Only the old value is recorded, e.g. "PK:40, Remun:1700". It is culture-formatted
            ' with no comma replacement, so it may contain a decimal comma.
            Dim registo As String = "PK:" & PK_Pessoal & ", Remun:" & RemuneracaoTransitoria & ""
            sql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            sql &= "VALUES (@Ano, @AtualizaVBContratados, @Texto, NULL, GETDATE(), @UtilizadorLOG, GETDATE(), @UtilizadorLOG)"
            ' The label embeds index and amount, e.g. "... 167 - 1770,69 DOCENTES" under a
            ' comma-decimal culture, because VencBase is not converted here.
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.Parameter("Ano", Ano),
                                       {InovarMais.Core.SQL.Parameter("AtualizaVBContratados", "ATUALIZACAO VENC BASE CONTRATADOS " & Indice & " - " & VencBase & " DOCENTES"),
                                        InovarMais.Core.SQL.Parameter("Texto", registo),
                                        InovarMais.Core.SQL.Parameter("UtilizadorLOG", UtilizadorLOG)})

            sql = "UPDATE Pessoal SET RemuneracaoTransitoria = @VencBase WHERE (PK_Pessoal = @PK)"
            ' The amount parameter gets the same comma-to-dot conversion as in the Escaloes
            ' helper.
            InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.Parameter("VencBase", CStr(VencBase).Replace(",", ".")),
                                  {InovarMais.Core.SQL.Parameter("PK", PK_Pessoal)})
        Next

    End Sub
#End Region

End Class
#End Region

#Region "2013.468"
''' <summary>
''' Schema step for absence communications: new columns on four tables plus one table created from
''' an OrmLite model. It changes no existing rows.
''' </summary>
Class Pessoal_2013468
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.468"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 09, 16, 14, 55, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.468"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim dd As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.Parameter("Version", Version))
        If dd.Rows.Count > 0 Then Exit Sub 'Já foram inseridos

        'A) Grupos Comunicação - grelha nova IDJustificacaoFaltas
        CriaCampo("GrupoComunicacao", "JustificacaoFaltas", "INT NULL", Nothing)
        'B) Data Justificacao Aceite - data acerto de JustificacaoFaltas (Comunicação de Faltas: Manchas de Horário & Férias)
        CriaCampo("DataJustificacaoAceite", "JustificacaoFaltas", "DATETIME NULL", Nothing)
        'C) Comunicação de Faltas - do Tipo Férias
        CriaCampo("UtilizadorConverteuPedidoEmFalta", "FaltasFuncionarios", "VARCHAR(255) NULL", "''")
        'D) Config - Selecionar Assinante da Comunicação das faltas Manchas de Horário
        CriaCampo("AssinaturaComunicacao", "Config", "BIT NULL", "0")

        'E) Campos da tabela ComunicacaoFaltas
        CriaCampo("ObservacoesDespacho", "ComunicacaoFaltas", "VARCHAR(255) NULL", Nothing)
        ' The three user columns get an empty-string default, while ObservacoesDespacho above gets
        ' none.
        CriaCampo("UtilizadorAutorizacao", "ComunicacaoFaltas", "VARCHAR(255) NULL", "''")
        CriaCampo("UtilizadorDespacho", "ComunicacaoFaltas", "VARCHAR(255) NULL", "''")
        CriaCampo("UtilizadorSA", "ComunicacaoFaltas", "VARCHAR(255) NULL", "''")

        'F) Criar tabela ComunicacaoFaltaManchaHorario, referente a todas as datas de uma comunicacao de faltas do tipo manchas de horario
        Using db = PessoalDataConnection.DBFactory.OpenDbConnection
            ' CreateTableIfNotExists leaves an existing table as it is, so this line has no effect
            ' when the table is already present.
            db.CreateTableIfNotExists(Of LorroTix.PessoalOrmModel.ComunicacaoFaltaManchasHorario)()
        End Using

    End Sub

End Class
#End Region

#End Region

#Region "Atualizacoes 2014"

#Region "2013.469"
''' <summary>
''' Data step that corrects the spelling of one parish name in FreguesiasSIOE.
''' </summary>
Class Pessoal_2013469
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.469"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 09, 21, 0, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.469"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim dd As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.Parameter("Version", Version))
        If dd.Rows.Count > 0 Then Exit Sub 'Já foram inseridos
        ' The WHERE clause matches only the old exact spelling, so rows already spelled the new
        ' way are untouched. The _LogVersao text is placed directly in the SQL string as the
        ' ModifiedBy literal.
        sql = "UPDATE FreguesiasSIOE SET Freguesia = 'Póvoa de Santo Adrião e Olival de Basto', ModifiedOn = GETDATE(), ModifiedBy = '" & _LogVersao & "' WHERE (Freguesia = 'Póvoa de Santo Adrião e Olival Basto')"
        InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
    End Sub
End Class
#End Region

#Region "2013.470"
''' <summary>
''' Data step that moves every Pessoal row from reason code 3 to code 7.
''' </summary>
Class Pessoal_2013470
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.470"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 09, 23, 0, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.470"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim dd As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.Parameter("Version", Version))
        If dd.Rows.Count > 0 Then Exit Sub 'Já foram inseridos
        ' 7 = Não classificável
        sql = "UPDATE Pessoal SET IdMotivoEntradaEntidadeExercicioFuncoes = 7, ModifiedOn = GETDATE(), ModifiedBy = '" & _LogVersao & "' WHERE (IdMotivoEntradaEntidadeExercicioFuncoes = 3)"
        InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
    End Sub

End Class
#End Region

#Region "2013.471"
''' <summary>
''' Schema step that adds one nullable VARCHAR(MAX) observations column to FaltasFuncionarios.
''' </summary>
Class Pessoal_2013471
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.471"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 09, 23, 15, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.471"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim dd As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.Parameter("Version", Version))
        If dd.Rows.Count > 0 Then Exit Sub 'Já foram inseridos

        '1 campo na tabela
        CriaCampo("ObservacoesSA", "FaltasFuncionarios", "VARCHAR(MAX) NULL", Nothing)
    End Sub

End Class
#End Region

#End Region

End Namespace
