' Sets the availability rows for economic year 2019 to available for sectors whose subsector is
' 10#04 or 10#08. It also stamps ModifiedOn and ModifiedBy, all in a single UPDATE.
Imports InovarMais
Imports InovarMais.Core

Namespace LorroTix
Class Gallerex_2009193
    Inherits GallerexHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualizacao 2009.193"


#Region "Events"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BD_SAS
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 10, 9, 17, 20, 0)
        End Get
    End Property

#End Region

#Region "Methods"

    Public Overrides Function Version() As String
        Return "2009.193"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The LEFT(...,14) test leaves out rows whose ModifiedBy begins with "Atualizacao 20", the
        ' prefix that _LogVersao gives to update steps. Only rows last changed by other writers
        ' are reset, and after a run the changed rows carry this step's text, so a rerun leaves
        ' them alone.
        Dim Query As String = "UPDATE E_DisponibilidadeSectorAnoEconomico SET disponivel=1,ModifiedOn=GETDATE(),ModifiedBy='" & _LogVersao & "' " &
                            "WHERE AnoEconomico=2019 AND LEFT(E_DisponibilidadeSectorAnoEconomico.ModifiedBy,14)<>'Atualizacao 20' " &
                            "AND FK_Sector IN (SELECT PK_Sector FROM E_Sector WHERE subsector IN('10#04','10#08'))"

        SQL.X(BD_SAS, Query, SQL.EmptyParam)

    End Sub

#End Region

End Class
End Namespace
