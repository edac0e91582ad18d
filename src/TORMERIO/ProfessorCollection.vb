Imports SubSonic

Namespace LorroTix.TORMERIO
    '''<summary>
    ''' Strongly-typed collection for the Professor class.
    '''</summary>
    <Serializable()> _
    Public Class ProfessorCollection
        Inherits ActiveList(Of Professor, ProfessorCollection)
    End Class
End Namespace
