Imports LorroTix.DALSASE
Namespace LorroTix
Friend Class Gallerex_2009156
    Inherits GallerexHelper
    Implements IUpdateBD
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The column must be created before the service call below, which writes into it.
        CriaCampo("CodigoEscolaMISI", "D_Armazem", "VARCHAR(50)", "''")

        'agora, nas escolas com DMU PRINAD, vamos percorrer todos os armazens em que o armazem é de Escolas Com Dmu Interligadas e colocar no novo campo de CodigoEscolaMISI
        Dim service As ActualizacaoService = New ActualizacaoService()
        service.ColocaCodigoEscolaMISIArmazens()
    End Sub

    Public Overrides Function Version() As String
        Return "2009.156"
    End Function

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2015, 7, 6, 17, 20, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
End Class
End Namespace
