' ChildRun runs five update helpers in a fixed order, using a fresh instance of each: Mensagens,
' AccoesDisciplinares, Parentescos, CamposHorarioAtividadesNaoLetivas and ConfiguracaoFeriados.
' Run passes pkEscola to the inherited MotherRun; the helpers' Run methods take no school key.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports i9.Services
Imports ServiceStack.OrmLite

Namespace LorroTix
Partial Friend Class Ident_2016012

    Inherits LorroTix.IdentHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BD
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New DateTime(2016, 07, 19, 10, 49, 0)
        End Get
    End Property

    Sub Run(ByVal pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Dim atualizacaoMensagens As Mensagens = New Mensagens()
        Dim atualizacaoAccoes As AccoesDisciplinares = New AccoesDisciplinares()
        Dim parentestos As Parentescos = New Parentescos()
        Dim camposHorario As CamposHorarioAtividadesNaoLetivas = New CamposHorarioAtividadesNaoLetivas()
        Dim configFeriados As ConfiguracaoFeriados = New ConfiguracaoFeriados()


        ' The calls are sequential and nothing here catches errors, so an exception in one helper
        ' skips every helper after it.
        atualizacaoMensagens.Run()
        atualizacaoAccoes.Run()
        parentestos.Run()
        camposHorario.Run()
        configFeriados.Run()

    End Sub

    Public Overrides Function Version() As String
        Return "2016.012"
    End Function
End Class
End Namespace
