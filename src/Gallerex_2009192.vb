' Creates the D_LicencaWeb table with three columns as Gallerex update step 2009.192. Run forwards
' to the inherited MotherRun, and ChildRun builds the table.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Gallerex_2009192
    Inherits GallerexHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualizacao 2009.192"


    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Gallerex

        End Get
    End Property

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 6, 28, 10, 40, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2009.192"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Keys are column names and values are the SQL types passed to CriaTabela. These type
        ' strings state no NULL or NOT NULL, unlike the S_CandidaturasLog map.
        Dim ColunasAdd As New Dictionary(Of String, String)
        ColunasAdd.Add("FK_Escola", "INT")
        ColunasAdd.Add("Licenca", "TEXT")
        ColunasAdd.Add("Versao", "VARCHAR(50)")
        CriaTabela("D_LicencaWeb", ColunasAdd)
    End Sub
End Class
End Namespace
