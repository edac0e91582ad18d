' Adds the WebServiceSigeMunicipio column to D_Configuracoes as Gallerex update step 2009.197,
' with Run forwarding to the inherited MotherRun.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Gallerex_2009197
    Inherits GallerexHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualizacao 2009.197"


    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Gallerex

        End Get
    End Property

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 2, 7, 15, 40, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2009.197"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The default argument carries its own SQL quotes because the column is textual, whereas
        ' the numeric defaults in other steps are passed bare.
        CriaCampo("WebServiceSigeMunicipio", "D_Configuracoes", "VARCHAR(200) NULL", "''")
    End Sub

End Class
End Namespace
