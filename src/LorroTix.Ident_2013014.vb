Namespace LorroTix

Friend Class Ident_2013014
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Every update class here returns BdItem.CP, so all of them target the same database item.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.CP
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' This fixed timestamp is earlier than the CreatedOn of Ident_2013017 and
            ' Ident_2014001, the same order as their Version strings.
            Return New Date(2013, 9, 3, 20, 31, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Forwards the school key unchanged to the inherited MotherRun, with no handling of its
        ' own around the call.
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Adds the 2nd- and 3rd-cycle vocational school years, passing 48 and 49 as the leading
        ' argument.
        CriaAnoEscolar(48, "1", 1, 28, "Voc 2", "Vocacional 2º Ciclo")
        CriaAnoEscolar(49, "1", 1, 29, "Voc 3", "Vocacional 3º Ciclo")
    End Sub

    Public Overrides Function Version() As String
        Return "2013.014"
    End Function
End Class

End Namespace
