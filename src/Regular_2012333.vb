' Creates two indexes through the inherited CriaIndex, each given a table, an index name, a first
' column list and a second column list. ChildRun ignores pkEscola.
Namespace LorroTix
    Friend Class Regular_2012333
        Inherits RegularHelper
        Implements IUpdateBD

        ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.Ensino
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2012.333"
        End Function

        ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2018, 10, 16, 12, 50, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The index name mentions PK_OfertaCurricular and FK_MatrizCurricular, but those two
            ' go in the second list; the first list holds only Fk_Turma.
            CriaIndex(DALENSINOBASICO.Tables.OfertaCurricular, "Idx_M_OfertaCurricular_PK_OfertaCurricular_FK_MatrizCurricular", {DALENSINOBASICO.OfertaCurricular.Columns.Fk_Turma}, {DALENSINOBASICO.OfertaCurricular.Columns.Pk_OfertaCurricular, DALENSINOBASICO.OfertaCurricular.Columns.Fk_MatrizCurricular})
            ' Here the first list holds Fk_OfertaCurricular and Numero, and Pk_OfertaTurno goes in
            ' the second list.
            CriaIndex(DALENSINOBASICO.Tables.OfertaTurno, "Idx_M_OfertaTurno_PK_OfertaTurno", {DALENSINOBASICO.OfertaTurno.Columns.Fk_OfertaCurricular, DALENSINOBASICO.OfertaTurno.Columns.Numero}, {DALENSINOBASICO.OfertaTurno.Columns.Pk_OfertaTurno})

        End Sub


    End Class
End Namespace
