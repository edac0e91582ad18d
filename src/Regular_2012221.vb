' Moves per-class configuration out of four old configuration tables and out of model rows in
' _NewModelPersistence (Chamada database) into the JSON stored in M_Turma.DadosExtra. Each table's
' existence is checked once at the start. Each class's DadosExtra is read as a string dictionary,
' and every Add method sets one key whose value is itself a JSON string. The dictionary is then
' serialized and written back. The old tables and persistence rows are removed only after every
' class is processed, because the Add methods read from them. Avaliacao and Sumario give the
' shapes used to deserialize the persisted models.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data
Imports ServiceStack.Text

Namespace LorroTix
Class Regular_2012221
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 7, 13, 10, 26, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        'agora temos uma coluna DadosExtra na turma e a ideia é ir para lá buscar:
        'empurrar tudo que temos para lá (json) e largar as tabelas antigas

        ' HÁ ELEMENTOS NO NMP?
        Dim temNMPa As Boolean = VerificaExisteTabela("C_ConfiguracaoAvaliacaoTurma", "")
        Dim temNMPb As Boolean = VerificaExisteTabela("C_ConfiguracaoAlunoTurma", "")
        Dim temNMPc As Boolean = VerificaExisteTabela("C_ConfiguracaoSMSTurma", "")
        Dim temNMPd As Boolean = VerificaExisteTabela("C_ConfiguracaoSumarioTurma", "")
        ' The persistence table is checked against the Chamada connection string, matching the
        ' later queries and deletes that run against BdItem.Chamada.
        Dim temNewModelPersistence As Boolean = VerificaExisteTabela("_NewModelPersistence", SQL.GetConnectionString(BdItem.Chamada))

        Using turmas As DataTable = SQL.Q(BdItem.InovarMais, "select PK_Turma, DadosExtra from M_Turma", SQL.EmptyParam)
            ' Every class row is rewritten, including classes with no old configuration, so
            ' ModifiedBy and ModifiedOn change on all of them.
            For Each turma As DataRow In turmas.Rows
                Dim TurmaId As Integer = turma.Try("PK_Turma", 0)
                Dim DadosExtra As Dictionary(Of String, String) =
                    turma.Try("DadosExtra").FromJson(Of Dictionary(Of String, String))()
                ' An empty or unparsable DadosExtra can come back as Nothing, and a fresh
                ' dictionary lets the Add methods assign keys. Keys not touched here are kept, and
                ' a key of the same name is overwritten.
                If DadosExtra Is Nothing Then DadosExtra = New Dictionary(Of String, String)
                ' AVALIAÇÕES
                If temNMPa Then AddAvaliacoes(TurmaId, DadosExtra, temNewModelPersistence)
                ' ALUNOS
                If temNMPb Then AddAlunos(TurmaId, DadosExtra)
                ' SMS
                If temNMPc Then AddSMS(TurmaId, DadosExtra)
                ' SUMÁRIOS
                If temNMPd Then AddSumario(TurmaId, DadosExtra, temNewModelPersistence)
                ' ESCREVER NO BD
                SQL.X(BdItem.InovarMais, "update M_Turma set DadosExtra = '" & Replace(DadosExtra.ToJson(), "'", "''") & "', ModifiedBy = '" & By() & "', ModifiedOn = getdate() where PK_Turma = " & TurmaId, SQL.EmptyParam)
            Next
        End Using

        ' DESTRUIR AS TABELAS
        EliminaTabela("C_ConfiguracaoAvaliacaoTurma")
        ' The drops come after the loop because the Add methods query these tables for each class.
        ' The existence flags were captured earlier, so the persistence cleanup below still knows
        ' which tables existed.
        EliminaTabela("C_ConfiguracaoAlunoTurma")
        EliminaTabela("C_ConfiguracaoSMSTurma")
        EliminaTabela("C_ConfiguracaoSumarioTurma")

        ' E DEPOIS O NMP
        If temNewModelPersistence Then
            ' The model keys have the form prefix::turmaId, as built in AddAvaliacoes and
            ' AddSumario. LIKE on the prefix therefore removes the rows for all classes in one
            ' statement, and only runs when the matching configuration table existed.
            If temNMPa Then SQL.X(BdItem.Chamada, "delete _NewModelPersistence where Pk_NewModelPersistence like '%EC8F2B17-793C-4475-AE46-67CC4CBEE4B3%'", SQL.EmptyParam)
            If temNMPd Then SQL.X(BdItem.Chamada, "delete _NewModelPersistence where Pk_NewModelPersistence like '%E4F3658D-97A5-4E85-AB8F-DCB2137BC708%'", SQL.EmptyParam)
        End If
    End Sub

    ' AVALIAÇÕES em Turma.Configuracao
    Private Sub AddAvaliacoes(turmaId As Integer, ByRef conf As Dictionary(Of String, String), temNewModelPersistence As Boolean)
        ' INTERVALOS
        'C_ConfiguracaoAvaliacaoTurma
        Dim tNMP As New DataTable
        ' Without the persistence table, this empty one-column table is the fallback source, so
        ' the row counts and FirstCell calls below read an empty result.
        tNMP.Columns.Add("Model", GetType(String))
        tNMP.AcceptChanges()
        ' Raw dos dados
        Dim tDados As DataTable = SQL.Q(BdItem.InovarMais, "select * from C_ConfiguracaoAvaliacaoTurma where FK_Turma = " & turmaId, SQL.EmptyParam)
        ' Verificar se NMP
        Dim tNMPfinal As DataTable = If(temNewModelPersistence,
                           SQL.Q(BdItem.Chamada, "select Model from _NewModelPersistence where Pk_NewModelPersistence = 'EC8F2B17-793C-4475-AE46-67CC4CBEE4B3::" & turmaId & "'", SQL.EmptyParam),
                           tNMP)
        ' Se não tiver dados em nenhuma tabela, logo nada a fazer
        If tDados.Rows.Count = 0 AndAlso tNMPfinal.Rows.Count = 0 Then Return
        ' Escrever no log antes de fazer alterações
        SQL.X(BdItem.InovarMais, "insert into D_Log (Tipo, Descricao, CreatedBy, CreatedOn) values ('EC8F2B17-793C-4475-AE46-67CC4CBEE4B3::" & turmaId & "', '" & Replace(tNMPfinal.FirstCell(Of String)(""), "'", "''") & "', '" & By() & "', getdate())", SQL.EmptyParam)
        ' Os dados dos intervalos
        Dim oIntervalos As Avaliacao = tNMPfinal.FirstCell(Of String)("").FromJson(Of Avaliacao)()
        ' The raw model JSON has already been copied to D_Log with quotes doubled, under the key
        ' prefix::turmaId. A missing model yields a new Avaliacao whose constructor supplies an
        ' empty interval list, so Intervalos is written as an empty list.
        If oIntervalos Is Nothing Then oIntervalos = New Avaliacao

        ' Each flag is guarded by Rows.Count <> 0 AndAlso, which short-circuits before Rows(0) on
        ' an empty table. A class that has only a persisted model therefore gets all flags False
        ' and takes its intervals from that model.
        conf("ConfigAvaliacoes") = (New With {
            .Bloquear1P = tDados.Rows.Count <> 0 AndAlso tDados.Rows(0).Try(Of Boolean)("Bloquear1P", False),
            .Bloquear2P = tDados.Rows.Count <> 0 AndAlso tDados.Rows(0).Try(Of Boolean)("Bloquear2P", False),
            .Bloquear3P = tDados.Rows.Count <> 0 AndAlso tDados.Rows(0).Try(Of Boolean)("Bloquear3P", False),
            .UsaProposta = tDados.Rows.Count <> 0 AndAlso tDados.Rows(0).Try(Of Boolean)("UsaProposta", False),
            .Publicar1P = tDados.Rows.Count <> 0 AndAlso tDados.Rows(0).Try(Of Boolean)("Publicar1P", False),
            .Publicar2P = tDados.Rows.Count <> 0 AndAlso tDados.Rows(0).Try(Of Boolean)("Publicar2P", False),
            .Publicar3P = tDados.Rows.Count <> 0 AndAlso tDados.Rows(0).Try(Of Boolean)("Publicar3P", False),
            .Publicar1PIntercalar = tDados.Rows.Count <> 0 AndAlso tDados.Rows(0).Try(Of Boolean)("Publicar1PIntercalar", False),
            .Publicar2PIntercalar = tDados.Rows.Count <> 0 AndAlso tDados.Rows(0).Try(Of Boolean)("Publicar2PIntercalar", False),
            .Publicar3PIntercalar = tDados.Rows.Count <> 0 AndAlso tDados.Rows(0).Try(Of Boolean)("Publicar3PIntercalar", False),
            .Intervalos = oIntervalos.Intervalos}).ToJson()
        tDados.Dispose()
        tNMPfinal.Dispose()
    End Sub

    ' ALUNOS em Turma.Configuracao
    Private Sub AddAlunos(turmaId As Integer, ByRef conf As Dictionary(Of String, String))
        ' Only the first row is used. With no row, ConfigAlunos is not written and any earlier
        ' value stays. The JSON names differ from the columns, for example DTEditaIdent comes from
        ' DTEditaIdentAluno, so readers of DadosExtra must use the new names.
        Using table As DataTable = SQL.Q(BdItem.InovarMais, "select * from C_ConfiguracaoAlunoTurma where FK_Turma = " & turmaId, SQL.EmptyParam)
            If table.Rows.Count = 0 Then Return
            Dim row As DataRow = table.Rows(0)
            conf("ConfigAlunos") = (New With {
                    .EmailDTDisponivel = row.Try(Of Boolean)("EmailDTDisponivelParaComunicacoes", False),
                    .DTEditaIdent = row.Try(Of Boolean)("DTEditaIdentAluno", False),
                    .DTEditaFaltas = row.Try(Of Boolean)("DTEditaFaltas", False)}).ToJson()
        End Using
    End Sub

    ' SMS em Turma.Configuracao
    Private Sub AddSMS(turmaId As Integer, ByRef conf As Dictionary(Of String, String))
        ' Writes a single flag named UsaSMS, taken from TurmaUsaSMS, and returns early with no
        ' row, leaving ConfigSMS unchanged.
        Using table As DataTable = SQL.Q(BdItem.InovarMais, "select * from C_ConfiguracaoSMSTurma where FK_Turma = " & turmaId, SQL.EmptyParam)
            If table.Rows.Count = 0 Then Return
            Dim row As DataRow = table.Rows(0)
            conf("ConfigSMS") = (New With {
                .UsaSMS = row.Try(Of Boolean)("TurmaUsaSMS", False)}).ToJson()
        End Using
    End Sub

    ' SUMÁRIOS em Turma.Configuracao
    Private Sub AddSumario(turmaId As Integer, ByRef conf As Dictionary(Of String, String), temNewModelPersistence As Boolean)
        ' SUMÁRIOS
        'C_ConfiguracaoSumarioTurma
        Dim tNMP As New DataTable
        ' Same fallback as in AddAvaliacoes: an empty Model table when there is no persistence
        ' table to query.
        tNMP.Columns.Add("Model", GetType(String))
        tNMP.AcceptChanges()
        ' Raw dos dados
        Dim tDados As DataTable = SQL.Q(BdItem.InovarMais, "select * from C_ConfiguracaoSumarioTurma where FK_Turma = " & turmaId, SQL.EmptyParam)
        ' Verificar se NMP
        Dim tNMPfinal As DataTable = If(temNewModelPersistence,
                           SQL.Q(BdItem.Chamada, "select Model from _NewModelPersistence where Pk_NewModelPersistence = 'E4F3658D-97A5-4E85-AB8F-DCB2137BC708::" & turmaId & "'", SQL.EmptyParam),
                           tNMP)
        ' Se não tiver dados em nenhuma tabela, logo nada a fazer
        If tDados.Rows.Count = 0 AndAlso tNMPfinal.Rows.Count = 0 Then Return
        ' Escrever no log antes de fazer alterações
        SQL.X(BdItem.InovarMais, "insert into D_Log (Tipo, Descricao, CreatedBy, CreatedOn) values ('E4F3658D-97A5-4E85-AB8F-DCB2137BC708::" & turmaId & "', '" & Replace(tNMPfinal.FirstCell(Of String)(""), "'", "''") & "', '" & By() & "', getdate())", SQL.EmptyParam)
        ' Os dados dos sumários
        Dim oSum As Sumario = tNMPfinal.FirstCell(Of String)("").FromJson(Of Sumario)()
        ' Sumario's constructor defaults RecuperacaoFaltasContaParaLimites to True, so a class
        ' with a configuration row but no model gets True while its missing table values fall back
        ' to False or 0. The numeric fields use If(Rows.Count = 0, 0, ...) rather than AndAlso.
        ' Some names change, for example ValidaIpsExternos comes from UsaValidacaoIp.
        If oSum Is Nothing Then oSum = New Sumario

        ' Apensar a turma.configuracao
        conf("ConfigSumarios") = (New With {
            .NumMinutos = If(tDados.Rows.Count = 0, 0, tDados.Rows(0).Try("NumeroMaximoMinutosParaEditarSumario", 0)),
            .PorTempo = tDados.Rows.Count <> 0 AndAlso tDados.Rows(0).Try(Of Boolean)("PorTempo", False),
            .SumarioRestritoAoHorario = tDados.Rows.Count <> 0 AndAlso tDados.Rows(0).Try(Of Boolean)("SumarioRestritoAoHorario", False),
            .CalculaAulasPelosSumarios = tDados.Rows.Count <> 0 AndAlso tDados.Rows(0).Try(Of Boolean)("CalcularAulasPelosSumarios", False),
            .ValidaIpsExternos = tDados.Rows.Count <> 0 AndAlso tDados.Rows(0).Try(Of Boolean)("UsaValidacaoIp", False),
            .CalcularFaltasCEFPorCurso = tDados.Rows.Count <> 0 AndAlso tDados.Rows(0).Try(Of Boolean)("CalcularFaltasCEFPorCurso", False),
            .SumarioNaoLectivoRestritoAoHorario = tDados.Rows.Count <> 0 AndAlso tDados.Rows(0).Try(Of Boolean)("SumarioNaoLectivoRestritoAoHorario", False),
            .NumMinutosFazerSumarioPontualidade = If(tDados.Rows.Count = 0, 0, tDados.Rows(0).Try("NumeroMaximoMinutosParaFazerSumarioPelaPontualidade", 0)),
            .MarcarSumariosPontualidadePorBloco = tDados.Rows.Count <> 0 AndAlso tDados.Rows(0).Try(Of Boolean)("MarcarSumariosPontualidadePorBloco", False),
            .NumMinutosFazerSumarioAntesDoTempo = If(tDados.Rows.Count = 0, 0, tDados.Rows(0).Try("NumeroMaximoMinutosParaRealizacaoSumarioAntecipada", 0)),
            .NumMinutosFazerSumario = If(tDados.Rows.Count = 0, 0, tDados.Rows(0).Try("NumeroMaximoMinutosParaFazerSumario", 0)),
            .NumMinutosFaltas = If(tDados.Rows.Count = 0, 0, tDados.Rows(0).Try("NumeroMaximoMinutosParaEditarFaltas", 0)),
            .PermitirRealizacaoSumarioPontualidadeForaDoAlcance = tDados.Rows.Count <> 0 AndAlso tDados.Rows(0).Try(Of Boolean)("PermitirRealizacaoSumarioPontualidadeForaDoAlcance", False),
            .MinutosTempoLectivo = If(tDados.Rows.Count = 0, 0, tDados.Rows(0).Try("MinutosTempoLectivo", 0)),
            .RecuperacaoFaltasContaParaLimites = oSum.RecuperacaoFaltasContaParaLimites
                }).ToJson()
        tDados.Dispose()
        tNMPfinal.Dispose()
    End Sub

    ''' <summary>
    ''' Returns the same digits as the class name.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.221"
    End Function

    ''' <summary>
    ''' Used only to deserialize persisted evaluation models, so its property names must match the
    ''' keys in that JSON. The constructor ensures Intervalos is never Nothing after construction.
    ''' </summary>
    Private Class Avaliacao
        Public Sub New()
            Intervalos = New List(Of ConfigIntervalo)
        End Sub

        Public Property Intervalos As List(Of ConfigIntervalo)

        ''' <summary>
        ''' Inicio and Termo start at today's date with the time cleared, rather than at Date's
        ''' minimum.
        ''' </summary>
        Public Class ConfigIntervalo
            Public Sub New()
                Inicio = Now.Date
                Termo = Now.Date
            End Sub

            Public Property NomeIntervalo As String
            Public Property NomeIntervaloReduzido As String
            Public Property Inicio As Date
            Public Property Termo As Date
            Public Property Ordem As Integer
            Public Property Ativo As Boolean
            Public Property AnoLectivo As Integer
            Public Property GUID As String
        End Class
    End Class

    ''' <summary>
    ''' Holds the one persisted summary setting this migration reads, which defaults to True when
    ''' built.
    ''' </summary>
    Public Class Sumario
        Public Sub New()
            RecuperacaoFaltasContaParaLimites = True
        End Sub

        Public Property RecuperacaoFaltasContaParaLimites As Boolean
    End Class

End Class
End Namespace
