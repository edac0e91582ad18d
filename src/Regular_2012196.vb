' Moves discipline 581 into the "Vocacional" category and "Prática simulada" subcategory in the
' curriculum matrix of official courses at eight teaching levels. ChildRun does this with a single
' UPDATE in the Historico database.
Imports InovarMais

Namespace LorroTix
''' <summary>
''' [C_MatrizCurricular] Passar a disciplina 581 dos cursos oficiais para a categoria "Vocacional", subcategoria "Prática simulada".
''' </summary>
Friend Class Regular_2012196
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Historico
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 12, 12, 17, 39, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The join from C_Curso supplies the filters: CursoOficial must be nonzero and
        ' FK_NivelEnsino must be one of the keys 28 to 35. Matrix rows of other courses keep their
        ' category.
        Core.SQL.X(Core.Shared.BdItem.Historico, "update C_MatrizCurricular set Categoria = 'Vocacional', SubCategoria = 'Prática simulada', ModifiedBy = '" & By() & "', ModifiedOn = getdate() from C_Curso join C_MatrizCurricular on PK_Curso = FK_Curso where CursoOficial <> 0 and FK_NivelEnsino in (28,29,30,31,32,33,34,35) and FK_Disciplina = 581", Core.SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.196"
    End Function

End Class
End Namespace
