Imports System.Data.SqlClient
Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' Imagens schema step identified as 2025.003. Like the other steps, it answers IUpdateBD through
''' Bd, CreatedOn and Run.
''' </summary>
Friend Class Imagens_2025003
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
            Return New DateTime(2025, 11, 18, 15, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.003"
    End Function

#End Region

    ''' <summary>
    ''' Delegates to the inherited MotherRun with the same pkEscola. ChildRun carries this step's
    ''' column addition.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


    ''' <summary>
    ''' pkEscola is not used by the change itself, so the column is added the same way for any
    ''' value.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Adds the INT column GrupoComunicacao to JustificacaoFaltas_Pessoal. Step 2026.007
        ' repeats this exact call.
        CriaCampo("GrupoComunicacao", "JustificacaoFaltas_Pessoal", BDs.DataType.INT, "0")
    End Sub
End Class
End Namespace
