' Calls the helper's CriaCampo for column FK_FileRelation on table EmailEnviadoAnexoPorEmail.
Imports System.Data.SqlClient
Imports InovarMais.Core

Namespace LorroTix
Friend Class Imagens_2026003
    Inherits ImagensHelper
    Implements IUpdateBD

#Region "Propriedades"

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return SQL.BdItem.Imagens
        End Get
    End Property

    ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 7, 14, 14, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.003"
    End Function

#End Region

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The type is passed as the string "INT" and the default as Nothing, while other updates
        ' here pass a BDs.DataType value and a default.
        CriaCampo("FK_FileRelation", "EmailEnviadoAnexoPorEmail", "INT", Nothing)
    End Sub
End Class
End Namespace
