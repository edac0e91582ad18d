' Sets the start year, and for some codes also the end year, on official courses chosen by
' Codigo_Interno, sending five UPDATE statements as one batch through N.Q.
Imports N = InovarMais.Core.SQL

Namespace LorroTix
Class Regular_2012242
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.INOVARMAIS
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 05, 12, 18, 24, 0)
        End Get
    End Property
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    ''' <summary>
    ''' Courses with CursoOficial other than 1, or with codes outside these lists, are not touched.
    ''' For 278 to 281, 478 and 479 only AnoLectivoInicio is written, so their AnoLectivoFim keeps
    ''' its stored value. The result of N.Q is not used.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        N.Q(InovarMais.Core.Shared.BdItem.INOVARMAIS, "update C_Curso set AnoLectivoInicio = 2007, AnoLectivoFim = 2011 where CursoOficial = 1 and Codigo_Interno in (200, 201, 202, 203); " &
            "update C_Curso set AnoLectivoInicio = 2012 where CursoOficial = 1 and Codigo_Interno in (278, 279, 280, 281); " &
            "update C_Curso set AnoLectivoInicio = 2004, AnoLectivoFim = 2013 where CursoOficial = 1 and Codigo_Interno in (204, 205, 206, 207, 208, 209, 210, 211, 212, 213); " &
            "update C_Curso set AnoLectivoInicio = 2009 where CursoOficial = 1 and Codigo_Interno in (478); " &
            "update C_Curso set AnoLectivoInicio = 2014 where CursoOficial = 1 and Codigo_Interno in (479);", N.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.242"
    End Function
End Class
End Namespace
