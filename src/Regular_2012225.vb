Imports InovarMais.Core.Shared

Namespace LorroTix
    ''' <summary>
    ''' Database update step for the Regular item that, when run for a school key, removes the
    ''' SomarFaltasDisciplinaresAsFaltasInjustificadas column from D_Configuracao.
    ''' </summary>
    Friend Class Regular_2012225
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Regular
            End Get
        End Property

        ''' <summary>
        ''' A fixed timestamp, so every call returns the same value.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2015, 8, 20, 9, 30, 0)
            End Get
        End Property

        ''' <summary>
        ''' Passes the school key unchanged to the inherited MotherRun; this class adds no steps of
        ''' its own here.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Dropping the column discards its stored values, and anything still reading this
            ' setting from D_Configuracao would fail afterwards.
            EliminaCampo("SomarFaltasDisciplinaresAsFaltasInjustificadas", "D_Configuracao")
        End Sub

        ''' <summary>
        ''' Same digits as the class name, written as "2012.225".
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2012.225"
        End Function
    End Class

End Namespace
