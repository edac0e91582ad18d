' Brings a school's databases up to date in two phases. First the older per-database
' ActualizacaoService classes replay their updates date by date. Then every IUpdateBD class found
' by reflection runs in CreatedOn order. Only databases in the constructor's list are touched, and
' both phases stop at the first failure, leaving its message in Erro. PrepareUpdates and
' CloseUpdates wrap BDs.setTableAllowed so that table drops can be allowed for a database and then
' blocked again.
Imports InovarMais
Imports InovarMais.Core.Extensions

Namespace LorroTix
Public Class BDsUpdater

    ''' <summary>
    ''' Cleared at the start of Run; when Run returns False it holds the text of the failure.
    ''' </summary>
    Private _Erro As String
    Public ReadOnly Property Erro As String
        Get
            Return _Erro
        End Get
    End Property

    Private _pkEscola As Integer
    ''' <summary>
    ''' The databases this run may update. Both phases skip any service or step whose database is
    ''' not in this list.
    ''' </summary>
    Private _myBds As InovarMais.Core.Shared.BdItem()

    Public Sub New(pkEscola As Integer, bds As InovarMais.Core.Shared.BdItem())
        _myBds = bds
        _pkEscola = pkEscola
    End Sub

    Sub PrepareUpdates(BD As Core.Shared.BdItem)
        BDs.setTableAllowed(True, BD)
    End Sub

    Sub CloseUpdates(BD As Core.Shared.BdItem)
        BDs.setTableAllowed(False, BD)
    End Sub

    ''' <summary>
    ''' versaoBD and forcar reach only the older phase; forcar also goes to the Pessoal service
    ''' constructor. Returns False with Erro set on the first failure, and steps that ran before it
    ''' are not undone here.
    ''' </summary>
    Public Function Run(Optional versaoBD As Integer = 0, Optional forcar As Boolean = False) As Boolean
        Me._Erro = ""

        '-> ENSINO BÁSICO: executar actualizações antigas
        If RunOldUpdates(versaoBD, forcar) = False Then Return False

        '-> Recolher todas as actualizações de BD existentes
        Dim Base As Type = GetType(IUpdateBD)
        ' Only the assembly that defines IUpdateBD is searched, and only interfaces are filtered
        ' out. Every other implementing type there must be constructible with no arguments, or
        ' Activator.CreateInstance throws outside the Try.
        Dim Assembly_epo As Reflection.Assembly = Reflection.Assembly.GetAssembly(Base)
        Dim AllTypes = From epo_item In Assembly_epo.GetTypes() Where Base.IsAssignableFrom(epo_item) AndAlso epo_item.IsInterface = False

        Dim AllUpdates As List(Of IUpdateBD) = New List(Of IUpdateBD)
        For Each epo_type In AllTypes
            Dim epo_new As IUpdateBD = Activator.CreateInstance(epo_type)

            '-> Only add to the update if the evaluated BD is on the BD list
            If Not _myBds.Contains(epo_new.Bd) Then Continue For

            AllUpdates.Add(epo_new)
        Next

        '-> Executar as actualizações
        For Each epo_up As IUpdateBD In From UP As IUpdateBD In AllUpdates Order By UP.CreatedOn
            Try
                epo_up.Run(_pkEscola)
            Catch ex As Exception
                ' The message joins the database description, CreatedOn as text and the full
                ' exception with " - ", and no later step runs.
                Me._Erro = String.Join(" - ", {epo_up.Bd.GetDescription, epo_up.CreatedOn.To_ddmmyyyyhhmmss, ex.ToString})
                Return False
            End Try
        Next

        Return True
    End Function

    ''' <summary>
    ''' Creates a service for each listed database and merges their update dates. It refuses to
    ''' start if any service lists more dates than the fixed count beside it. Otherwise it runs each
    ''' merged date through every service in a fixed database order.
    ''' </summary>
    Private Function RunOldUpdates(versaoBD As Integer, forcar As Boolean) As Boolean
        Dim epo_erros As New List(Of String)
        Dim epo_datas As New List(Of Date)

        ' Services stay Nothing for databases not in the list; every call in the date loop repeats
        ' the same Contains check, so those services are never called.
        Dim epo_act_EB As DalEnsinoBasico.ActualizacaoService = Nothing
        Dim epo_act_Ident As TormeRio.ActualizacaoService = Nothing
        Dim epo_act_imagens As DalImagens.ActualizacaoService = Nothing
        Dim epo_act_emis As DALMISI.ActualizacaoService = Nothing
        Dim epo_act_caderneta As DalCaderneta.ActualizacaoService = Nothing
        Dim epo_act_eda As DalEducacaoFormacaoAdultos.ActualizacaoService = Nothing
        Dim epo_act_formacao As DalFormacoes.ActualizacaoService = Nothing
        Dim epo_act_profij As DalProfij.ActualizacaoService = Nothing
        Dim epo_act_pessoal As DalPessoal.ActualizacoesService = Nothing
        Dim epo_act_se As DALSASE.ActualizacaoService = Nothing

        If _myBds.Contains(Core.Shared.BdItem.EnsinoBasico) Then
            epo_act_EB = New DalEnsinoBasico.ActualizacaoService(_pkEscola)
            epo_act_caderneta = New DalCaderneta.ActualizacaoService
            epo_act_profij = New DalProfij.ActualizacaoService

            epo_datas.AddRange(epo_act_EB.Datas)
            epo_datas.AddRange(epo_act_caderneta.Datas)
            epo_datas.AddRange(epo_act_profij.Datas)

            ' At this point epo_datas holds only the three Ensino Básico services' dates, so 315
            ' caps their combined count.
            If epo_datas.Count > 315 Then
                Aux_VersaoAdicionadaNumFicheiroAntigo(Core.Shared.BdItem.EnsinoBasico)
                Return False
            End If
        End If

        If _myBds.Contains(Core.Shared.BdItem.Identidade) Then
            epo_act_Ident = New TormeRio.ActualizacaoService
            epo_datas.AddRange(epo_act_Ident.Datas)
            ' This checks the service's own list, because epo_datas already holds the dates of other
            ' databases.
            If epo_act_Ident.Datas.Count > 106 Then
                Aux_VersaoAdicionadaNumFicheiroAntigo(Core.Shared.BdItem.Identidade)
                Return False
            End If
        End If

        If _myBds.Contains(Core.Shared.BdItem.Imagens) Then
            epo_act_imagens = New DalImagens.ActualizacaoService
            epo_datas.AddRange(epo_act_imagens.Datas)
            If epo_act_imagens.Datas.Count > 27 Then
                Aux_VersaoAdicionadaNumFicheiroAntigo(Core.Shared.BdItem.Imagens)
                Return False
            End If
        End If

        If _myBds.Contains(Core.Shared.BdItem.MISI) Then
            epo_act_emis = New DALMISI.ActualizacaoService
            epo_datas.AddRange(epo_act_emis.Datas)
            If epo_act_emis.Datas.Count > 46 Then
                Aux_VersaoAdicionadaNumFicheiroAntigo(Core.Shared.BdItem.MISI)
                Return False
            End If
        End If

        If _myBds.Contains(Core.Shared.BdItem.EducacaoAdultos) Then
            epo_act_eda = New DalEducacaoFormacaoAdultos.ActualizacaoService
            epo_datas.AddRange(epo_act_eda.Datas)
            If epo_act_eda.Datas.Count > 57 Then
                Aux_VersaoAdicionadaNumFicheiroAntigo(Core.Shared.BdItem.EducacaoAdultos)
                Return False
            End If
        End If

        If _myBds.Contains(Core.Shared.BdItem.Formacoes) Then
            epo_act_formacao = New DalFormacoes.ActualizacaoService
            epo_datas.AddRange(epo_act_formacao.Datas)
            If epo_act_formacao.Datas.Count > 5 Then
                Aux_VersaoAdicionadaNumFicheiroAntigo(Core.Shared.BdItem.Formacoes)
                Return False
            End If
        End If

        If _myBds.Contains(Core.Shared.BdItem.Pessoal) Then
            epo_act_pessoal = New DalPessoal.ActualizacoesService(forcar)
            epo_datas.AddRange(epo_act_pessoal.Datas)
            If epo_act_pessoal.Datas.Count > 116 Then
                Aux_VersaoAdicionadaNumFicheiroAntigo(Core.Shared.BdItem.Pessoal)
                Return False
            End If
        End If

        If _myBds.Contains(Core.Shared.BdItem.GALLEREX) Then
            epo_act_se = New DALSASE.ActualizacaoService
            epo_datas.AddRange(epo_act_se.Datas)
            If epo_act_se.Datas.Count > 102 Then
                Aux_VersaoAdicionadaNumFicheiroAntigo(Core.Shared.BdItem.GALLEREX)
                Return False
            End If
        End If

        ' Dates are made distinct and then sorted ascending. With Ident dates {d1, d3} and Imagens
        ' dates {d2, d3}, the loop visits d1, d2 and d3 once each, and each service is given every
        ' merged date, not just its own.
        For Each epo_data As Date In epo_datas.Distinct.OrderBy(Function(x) x)
            '-> Identidade
            If _myBds.Contains(Core.Shared.BdItem.Identidade) Then epo_erros.AddRange(epo_act_Ident.Actualiza(_pkEscola, epo_data))
            If epo_erros.Count > 0 Then Exit For

            '-> Imagens
            If _myBds.Contains(Core.Shared.BdItem.Imagens) Then epo_erros.AddRange(epo_act_imagens.Actualiza(epo_data))
            If epo_erros.Count > 0 Then Exit For

            '-> Emis
            If _myBds.Contains(Core.Shared.BdItem.MISI) Then epo_erros.AddRange(epo_act_emis.Actualiza(_pkEscola, epo_data))
            If epo_erros.Count > 0 Then Exit For

            '-> Ensino Básico
            If _myBds.Contains(Core.Shared.BdItem.EnsinoBasico) Then
                epo_erros.AddRange(epo_act_caderneta.Actualiza(_pkEscola, epo_data))
                epo_erros.AddRange(epo_act_EB.Actualiza(_pkEscola, epo_data))
                epo_erros.AddRange(epo_act_profij.Actualiza(_pkEscola, epo_data))
            End If
            If epo_erros.Count > 0 Then Exit For

            '-> EDA
            If _myBds.Contains(Core.Shared.BdItem.EducacaoAdultos) Then epo_erros.AddRange(epo_act_eda.Actualiza(_pkEscola, epo_data))
            If epo_erros.Count > 0 Then Exit For

            '-> Formacoes
            If _myBds.Contains(Core.Shared.BdItem.Formacoes) Then epo_act_formacao.Actualiza(_pkEscola, epo_data)
            If epo_erros.Count > 0 Then Exit For

            '-> Pessoal
            If _myBds.Contains(Core.Shared.BdItem.Pessoal) Then epo_erros.AddRange(epo_act_pessoal.Actualiza(_pkEscola, epo_data, versaoBD, forcar))
            If epo_erros.Count > 0 Then Exit For

            '-> SE
            If _myBds.Contains(Core.Shared.BdItem.GALLEREX) Then epo_erros.AddRange(epo_act_se.Actualiza(_pkEscola, epo_data))
            If epo_erros.Count > 0 Then Exit For
        Next

        ' With two errors, Erro becomes " » e1", two line breaks, then " » e2".
        If epo_erros.Count = 0 Then
            Return True
        Else
            Me._Erro = " » " & String.Join(vbNewLine & vbNewLine & " » ", epo_erros)
        End If

        Return False
    End Function

    ''' <summary>
    ''' Names the database whose service listed more dates than its cap; the caller then returns
    ''' False before any date is run.
    ''' </summary>
    Private Sub Aux_VersaoAdicionadaNumFicheiroAntigo(bd As Core.Shared.BdItem)
        Me._Erro = "Foram criadas versões nos ficheiros antigos: '" & bd.GetDescription & "'"
    End Sub
End Class
End Namespace
