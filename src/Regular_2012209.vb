' Deletes curriculum-matrix rows for disciplines 15 and 16 in courses of FK_NivelEnsino 37 to 39,
' together with the offers that hang off them. ChildRun reads the matching matrix keys first. It
' then clears each matrix from the bottom up: shift offers, then curricular offers, then the
' matrix row.
Imports SubSonic
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Class Regular_2012209
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Inovar
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 2, 13, 17, 19, 0)
        End Get
    End Property
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' BETWEEN is inclusive, so levels 37, 38 and 39 all match. The Using block disposes the
        ' table once the loop ends.
        Using dt As DataTable = SQL.Q(BdItem.Inovar, "select PK_MatrizCurricular from C_Curso join C_MatrizCurricular on PK_Curso = FK_Curso where FK_NivelEnsino between 37 and 39 and FK_Disciplina in (15, 16)", SQL.EmptyParam)
            For Each matriz In dt.Distinct("PK_MatrizCurricular")
                ' Shift offers are reached only through their curricular offer. They must be
                ' deleted before M_OfertaCurricular, or this join could no longer find them.
                SQL.X(BdItem.Inovar, "delete M_OfertaTurno from M_OfertaTurno join M_OfertaCurricular on FK_OfertaCurricular = PK_OfertaCurricular where FK_MatrizCurricular = " & matriz, SQL.EmptyParam)
                SQL.X(BdItem.Inovar, "delete M_OfertaCurricular where FK_MatrizCurricular = " & matriz, SQL.EmptyParam)
                SQL.X(BdItem.Inovar, "delete C_MatrizCurricular where PK_MatrizCurricular = " & matriz, SQL.EmptyParam)
            Next
        End Using
    End Sub

    Public Overrides Function Version() As String
        Return "2012.209"
    End Function
End Class
End Namespace
