' Schema-only update for version 2009.151. It requests a VARCHAR(255) field
' NomeEscolaSedeAgrupamentoImpressao on D_Configuracoes, passing the quoted SQL literal '' as the
' last argument, and Run hands the work to MotherRun.
Namespace LorroTix
Friend Class Gallerex_2009151
    Inherits GallerexHelper
    Implements IUpdateBD
    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("NomeEscolaSedeAgrupamentoImpressao", "D_Configuracoes", "VARCHAR(255)", "''")
    End Sub

    Public Overrides Function Version() As String
        Return "2009.151"
    End Function

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2015, 1, 14, 14, 40, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
End Class
End Namespace
