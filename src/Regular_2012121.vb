' Sets FK_TipoAvaliacao to 1 on BD_2 curricular distribution rows, reached through their
' curricular matrix and course. Only rows with course Codigo_Interno 367, disciplines 168 and 5
' and FK_Ano 8 are changed, and ModifiedOn and ModifiedBy are stamped. Run defers to the inherited
' MotherRun.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix

#Region "Atualizações para Cadeia Nacional"

#Region "Atualização 2013-10-07"

    Friend Class Regular_2012121
        Inherits RegularHelper : Implements IUpdateBD
        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BD_2
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2013, 10, 9, 10, 57, 0)
            End Get
        End Property

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Rerunning writes the same value again, so only ModifiedOn and the By() text in
            ' ModifiedBy change.
            SQL.X(BdItem.BD_2, "UPDATE C_DistribuicaoCurricular SET FK_TipoAvaliacao = 1, ModifiedOn = GETDATE(), ModifiedBy = '" & By() & "' FROM C_DistribuicaoCurricular JOIN C_MatrizCurricular ON FK_MatrizCurricular = PK_MatrizCurricular JOIN C_Curso ON FK_Curso = PK_Curso WHERE Codigo_Interno = 367 AND FK_Disciplina IN (168, 5) AND FK_Ano = 8", SQL.EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.121"
        End Function
    End Class

#End Region

#End Region

End Namespace
