' Data update step for the gallerex database that makes a fixed list of sectors unavailable from
' economic year 2016 on. ChildRun issues one UPDATE on E_DisponibilidadeSectorAnoEconomico through
' SQL.X. The interface members identify the step, and Run defers to MotherRun.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix

Friend Class Gallerex_2009175
    Inherits GallerexHelper
    Implements IUpdateBD
    Dim _LogVersao As String = "Atualizacao 2009.175"
    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim sqlText As String
        sqlText = "UPDATE E_DisponibilidadeSectorAnoEconomico SET Disponivel=0, ModifiedOn= GETDATE(), ModifiedBy='" & _LogVersao & "' "
        ' The Disponivel=1 filter leaves rows that are already unavailable untouched, along with
        ' their ModifiedOn and ModifiedBy. Sectors outside the fifteen listed keys keep their
        ' availability.
        sqlText += "WHERE AnoEconomico>=2016 and FK_Sector IN (1,2,3,4,5,6,7,8,9,10,14,20,23,24,30) AND Disponivel=1"

        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, sqlText, SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2009.175"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.gallerex
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 3, 8, 17, 45, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
