' Calls CriaCampo for column GrupoComunicacao on table JustificacaoFaltas_Pessoal with type INT.
Imports InovarMais.Core.Shared
Imports System.Data.SqlClient

Namespace LorroTix
Friend Class Imagens_2026007
    Inherits ImagensHelper
    Implements IUpdateBD

#Region "Properties"

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.SQL.BdItem.Imagens
        End Get
    End Property

    ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 8, 17, 16, 15, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.007"
    End Function

#End Region

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The default is the string "0" here, where Imagens_2026001 passes the integer 0 in the
        ' same position.
        CriaCampo("GrupoComunicacao", "JustificacaoFaltas_Pessoal", BDs.DataType.INT, "0")

    End Sub

End Class
End Namespace
