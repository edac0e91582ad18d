Namespace LorroTix
Friend Class Gallerex_2009179
    Inherits GallerexHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Label for this update step; the number in it is the same one that Version returns.
    ''' </summary>
    Dim _LogVersao As String = "Atualizacao 2009.179"

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' Adds the nullable bit column EscalaoC to ME_DistribuicaoManuaisPorEscaloes, with "0"
        ' given as its default value.
        CriaCampo("EscalaoC", "ME_DistribuicaoManuaisPorEscaloes", "BIT NULL", "0")


    End Sub

    Public Overrides Function Version() As String
        ' Assigning to the function name sets its return value, so this returns the step's version
        ' string.
        Version = "2009.179"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Gallerex
        End Get
    End Property

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
        Get
            ' A new fixed Date is built on each read, with no time zone attached
            ' (DateTimeKind.Unspecified).
            Return New Date(2017, 6, 23, 9, 30, 0)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Satisfies IUpdateBD.Run by handing over to the inherited MotherRun; ChildRun is not
        ' called from here directly.
        Me.MotherRun(pkEscola)

    End Sub
End Class
End Namespace
