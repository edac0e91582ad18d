Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
'''<summary>
''' Strongly-typed collection for the VwMapasQNE class.
'''</summary>
<Serializable()> _
Partial Public Class vwMapasQNECollection
    Inherits ReadOnlyList(Of VwMapasQNE, vwMapasQNECollection)

    ''' <summary>
    ''' Typed list of VwMapasQNE rows, with no in-memory Filter method.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
End Namespace
