Imports System.Data.SqlClient
Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' Schema update step for the Imagens database. Bd names the target database, Version gives the
''' step's identifier, and Run passes control to the inherited MotherRun.
''' </summary>
Friend Class Imagens_2025002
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
            ' This is a fixed value rather than the current time, so every call reports the same
            ' creation moment.
            Return New DateTime(2025, 10, 29, 11, 45, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.002"
    End Function

#End Region
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Run only forwards pkEscola to the inherited MotherRun. This step's own change is in the
        ' ChildRun override below.
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Adds the INT column TipoDeAnexo to Pessoal_AtualizacaoDados in the Imagens database, the
        ' database Bd reports for this step.
        CriaCampo("TipoDeAnexo", "Pessoal_AtualizacaoDados", BDs.DataType.INT, 0)
    End Sub
End Class
End Namespace
