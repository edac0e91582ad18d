' Adds three VARCHAR(1000) settings columns to D_Configuracoes and fills the address column with a
' fixed value for every row, as Gallerex update step 2009.191. Run forwards to the inherited
' MotherRun.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Gallerex_2009191
    Inherits GallerexHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualizacao 2009.191"


    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Gallerex

        End Get
    End Property

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 1, 30, 14, 45, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2009.191"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The columns must exist before the UPDATE below, which names EnderecoE360. No default
        ' argument is passed in these calls.
        CriaCampo("EnderecoE360", "D_Configuracoes", "VARCHAR(1000)")
        CriaCampo("LoginE360", "D_Configuracoes", "VARCHAR(1000)")
        CriaCampo("PasswordE360", "D_Configuracoes", "VARCHAR(1000)")

        ' There is no WHERE clause, so every configuration row gets the same address, replacing
        ' any value already there. The login and password columns are left unset.
        Core.SQL.X(Bd, "UPDATE D_Configuracoes SET EnderecoE360 = 'https://api.edu.gov.pt/services/e360/'")

    End Sub

End Class
End Namespace
