Namespace LorroTix

    ''' <summary>
    ''' The databases that the update steps name by their role. Inside namespace LorroTix this class
    ''' hides ProfijHelper's import alias Bd, so Bd.Service there reads the member below.
    ''' </summary>
    Friend NotInheritable Class Bd

        Private Sub New()
        End Sub

        ''' <summary>The EnsinoBasico database, which the Regular steps update.</summary>
        Public Shared ReadOnly Property Current As Core.Shared.BdItem
            Get
                Return Core.Shared.BdItem.EnsinoBasico
            End Get
        End Property

        Public Shared ReadOnly Property Service As Core.Shared.BdItem
            Get
                Return Core.Shared.BdItem.Service
            End Get
        End Property

    End Class

End Namespace
