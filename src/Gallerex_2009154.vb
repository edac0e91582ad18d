' Data update for version 2009.154. It makes no schema change and hands everything to
' ActualizacaoService.UpdateDescricaoContaGerencia, passing 2014, "AÇÃO SOCIAL", "A", "Venda
' Direta" and "Outras Receitas". Run reaches it through the inherited MotherRun.
Imports LorroTix.DALSASE
Namespace LorroTix
Friend Class Gallerex_2009154
    Inherits GallerexHelper
    Implements IUpdateBD
    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim service As ActualizacaoService = New ActualizacaoService()
        service.UpdateDescricaoContaGerencia(2014, "AÇÃO SOCIAL", "A", "Venda Direta", "Outras Receitas")
    End Sub

    Public Overrides Function Version() As String
        Return "2009.154"
    End Function

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2015, 3, 23, 15, 20, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
End Class
End Namespace
