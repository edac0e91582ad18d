Namespace LorroTix
Class Regular_2012314
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Bd always returns BdItem.R, so this update is tied to that single database item.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get

            Return InovarMais.Core.Shared.BdItem.R

        End Get
    End Property

    ''' <summary>
    ''' CreatedOn builds a fixed timestamp, so every call yields the same value.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 5, 11, 15, 47, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run passes pkEscola unchanged to the inherited MotherRun.
    ''' </summary>
    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' Adds TextoTopoBoletim to D_Configuracao as VARCHAR_4000. Nothing is passed as the last
        ' argument, where Regular_2012302 passes 0.
        Me.CriaCampo("TextoTopoBoletim", "D_Configuracao", BDs.DataType.VARCHAR_4000, Nothing)
    End Sub

    ''' <summary>
    ''' The version string is the class name's digits in dotted form: 2012314 becomes "2012.314".
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.314"
    End Function
End Class
End Namespace
