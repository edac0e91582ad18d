Imports System.Data.SqlClient
Imports InovarMais.Core.[Shared]

Namespace LorroTix
''' <summary>
''' All of the upgrade's work is one call to AnonimizadorBDs.UpdateScript, and the class itself
''' supplies only the database, version and timestamp.
''' </summary>
Class Regular_2012449
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Properties"

    ''' <summary>
    ''' BdItem.Aluno here matches the argument that ChildRun passes to UpdateScript.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Aluno
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.449"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2024, 4, 11, 15, 15, 0)
        End Get
    End Property

#End Region 'Properties

#Region "Methods"

    ''' <summary>
    ''' Run passes pkEscola to MotherRun, even though ChildRun does not use it.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The whole script is one call for the Aluno database. pkEscola is not used.
        AnonimizadorBDs.UpdateScript(BdItem.Aluno)

    End Sub

#End Region 'Methods

End Class
End Namespace
