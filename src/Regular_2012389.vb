Imports LorroTix.Utils
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Regular_2012389
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Targets BdItem.Regular, the same database value as the other updates.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    ''' <summary>
    ''' The class number 2012389 is returned as 2012.389, with the dot after the first four digits.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.389"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 3, 1, 18, 44, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run only forwards pkEscola to MotherRun. The column step is in ChildRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Adds the INT column AulaComParteAssincrona to P_ProfessorSumario. No default is passed,
        ' unlike the BIT column added with default 0.
        CriaCampo("AulaComParteAssincrona", "P_ProfessorSumario", BDs.DataType.INT, Nothing)
    End Sub
End Class
End Namespace
