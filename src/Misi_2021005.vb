' Corrects unit records in the cursos_ufcd table of the Inovar database: ChildRun passes eight
' UPDATE statements, two setting CargaHorariaUnidade to 25 and six replacing ufcd titles, each
' keyed by a quoted codigoufcd. Run hands pkEscola to the inherited MotherRun, and none of the
' statements use it.
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Namespace LorroTix
Class Misi_2021005
    Inherits MisiHelper
    Implements IUpdateBD
    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Inovar
        End Get
    End Property
    Public Overrides Function Version() As String
        Return "2021.005"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2021, 5, 27, 15, 0, 0)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Codes 4662 and 4667 get both a load change and a new title; each statement sets a different
    ''' column, so the order of these lines does not change the final rows.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Correção ao final
        X(BdItem.Inovar, "update cursos_ufcd set CargaHorariaUnidade = 25 where codigoufcd = '4662'", EmptyParam)
        X(BdItem.Inovar, "update cursos_ufcd set CargaHorariaUnidade = 25 where codigoufcd = '4667'", EmptyParam)
        X(BdItem.Inovar, "update cursos_ufcd set ufcd ='Preparação e confeção de sopas' where codigoufcd ='4662'", EmptyParam)
        ' Code 4665 gets only a title here; no load statement targets it.
        X(BdItem.Inovar, "update cursos_ufcd set ufcd ='Alimentação racional, nutrição e dietética' where codigoufcd ='4665'", EmptyParam)
        X(BdItem.Inovar, "update cursos_ufcd set ufcd ='Preparação e confeção de molhos e fundos de cozinha' where codigoufcd ='4667'", EmptyParam)
        X(BdItem.Inovar, "update cursos_ufcd set ufcd ='Preparação e confeção de acepipes e entradas' where codigoufcd ='4668'", EmptyParam)
        X(BdItem.Inovar, "update cursos_ufcd set ufcd ='Preparação e confeção de cozinha tradicional portuguesa' where codigoufcd ='4673'", EmptyParam)
        ' Titles are written straight into the SQL text, so a title holding a single quote would
        ' need that quote doubled.
        X(BdItem.Inovar, "update cursos_ufcd set ufcd ='Cozinhas do mundo' where codigoufcd ='4674'", EmptyParam)
    End Sub
End Class
End Namespace
