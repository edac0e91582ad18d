Imports InovarMais.Core.Shared

Namespace LorroTix
Class Ident_2023006
    Inherits IdentHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Every script in this set targets BDs.BdProprio, so this change applies to that database.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' A fixed timestamp, set independently of the Version string below.
            Return New Date(2023, 7, 18, 16, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.006"
    End Function

    ''' <summary>
    ''' Run only forwards the school key to the inherited MotherRun; this script's own change lives
    ''' in ChildRun.
    ''' </summary>
    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' No default is passed, so this script gives existing rows no initial description.
        Me.CriaCampo("DescricaoUtilizador", "D_RegistoDeEntradaConsulta", BDs.DataType.VARCHAR_255, Nothing)
    End Sub
End Class
End Namespace
