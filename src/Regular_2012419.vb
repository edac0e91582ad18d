' Update 2012.419 for the Regular database, identified to IUpdateBD by its version string and
' creation time. Run passes the school key to the inherited MotherRun, and the ChildRun override
' adds the BIT column UsaCriteriosV2 to D_Configuracao, passing Nothing as the last argument of
' CriaCampo.
Imports LorroTix.RegularHelper.AnoLicenciatura

Namespace LorroTix
Friend Class Regular_2012419
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Regular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.419"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 12, 04, 11, 44, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("UsaCriteriosV2", "D_Configuracao", BDs.DataType.BIT, Nothing)


    End Sub


End Class
End Namespace
