' Data update step for the gallerex database that marks negative-price product lines as credit
' notes. ChildRun builds one UPDATE that joins M_EncargoProduto to M_Encargo and runs it through
' SQL.X. The interface members identify the step, and Run defers to the inherited MotherRun.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix

Friend Class Gallerex_2009174
    Inherits GallerexHelper
    Implements IUpdateBD
    ''' <summary>
    ''' Written into ModifiedBy so that each row this step changes shows which step changed it.
    ''' </summary>
    Dim _LogVersao As String = "Atualizacao 2009.174"
    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sqlText As String
        sqlText = "UPDATE M_EncargoProduto SET NotaCredito=1, ModifiedOn = GETDATE(), ModifiedBy = '" & _LogVersao & "' "
        sqlText += "FROM M_EncargoProduto inner join m_encargo on pk_encargo=fk_encargo "
        ' Only lines with PrecoSemIva below zero, NotaCredito still 0 and economic year 2016 or
        ' later are changed, so a second run finds nothing left to update.
        sqlText += "WHERE PrecoSemIva < 0 And NotaCredito = 0 And AnoEconomico >= 2016"

        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, sqlText, SQL.EmptyParam)

    End Sub

    Public Overrides Function Version() As String
        Return "2009.174"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.gallerex
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 2, 13, 18, 40, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
