' Rewrites the DecretoLei text of thirteen C_Curso rows, Codigo_Interno 488 to 500, and ten rows,
' 501 to 510, each group to its own fixed Portaria string, with both updates sent as one SQL.X
' batch.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Regular_2012206
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Inovar
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 2, 3, 17, 2, 0)
        End Get
    End Property
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The semicolon and the leading space of the second string keep the two updates apart after
    ''' concatenation. A rerun writes the same text again, so the result is unchanged.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        'Portaria  n.º 262/2013 Por engano foi inserido Portarial e não Portaria no C_Curso
        SQL.X(BdItem.Inovar, "update C_Curso set DecretoLei = 'Portaria  n.º 262/2013' where Codigo_Interno in (488,489,490,491,492,493,494,495,496,497,498,499,500);" &
                                " update C_Curso set DecretoLei = 'Portaria  n.º 960/2009' where Codigo_Interno in (501,502,503,504,505,506,507,508,509,510);", SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.206"
    End Function
End Class
End Namespace
