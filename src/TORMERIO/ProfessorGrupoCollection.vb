Imports SubSonic

Namespace LorroTix.TORMERIO
    '''<summary>
    ''' Strongly-typed collection for the ProfessorGrupo class.
    '''</summary>
    <Serializable()> _
    Public Class ProfessorGrupoCollection
        Inherits ActiveList(Of ProfessorGrupo, ProfessorGrupoCollection)
    End Class
End Namespace
