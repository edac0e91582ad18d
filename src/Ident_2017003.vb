' Bundles the helper classes into one step: ChildRun builds each helper and calls its
' parameterless Run, so the helpers' empty ChildRun bodies are never reached from here. The calls
' run one after another with no Try around them, so an exception from one stops the helpers that
' follow.
Namespace LorroTix
Friend Class Ident_2017003
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 07, 20, 17, 30, 00)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim CriarTabCriterios As New CriaCriteriosProfissional
        Dim CriaPlano As New CriaPlanificacaoConteudos
        Dim CriarTabMapas As New CriaTabelaParaGuardarMapas
        Dim CriaMensagens As New CriaMensagens
        Dim CriarTracking As New TrackingSumarios
        Dim UnificarSalas As New UnificaTabelaSalas
        Dim CriarSalasActivas As New CriaCampoSalasActivas

        CriarTabCriterios.Run()

        CriaPlano.Run()
        CriarTabMapas.Run()
        CriaMensagens.Run()
        CriarTracking.Run()
        ' CriarSalasActivas runs before UnificarSalas even though it is declared after it.
        CriarSalasActivas.Run()
        UnificarSalas.Run()
    End Sub

    Public Overrides Function Version() As String
        Return "2017.003"
    End Function


End Class
End Namespace
