' Adds a VARCHAR_500 column, TituloRodape, to D_Configuracao. The column is created only when
' VerificaExisteCampoTabela reports it missing, so a rerun leaves the table unchanged.
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Regular_2012273
    Inherits RegularHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return BdItem.Colegio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 4, 7, 16, 06, 00)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        'tabela de configuração
        If Not VerificaExisteCampoTabela("D_Configuracao", "TituloRodape") Then
            ' Nothing is passed as the fourth argument.
            CriaCampo("TituloRodape", "D_Configuracao", BDs.DataType.VARCHAR_500, Nothing)
        End If

    End Sub


    Public Overrides Function Version() As String
        Return "2012.273"
    End Function

End Class
End Namespace
