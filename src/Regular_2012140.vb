' Adds an INT OrdemModulo column to V_MatrizModuloVocacional and seeds it from each row's primary
' key, so existing rows start in primary-key order; for example, the row with
' PK_MatrizModuloVocacional 12 gets OrdemModulo 12.
Namespace LorroTix
Class Regular_2012140
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' When CriaCampo returns False, the backfill below is skipped entirely.
        If Not CriaCampo("OrdemModulo", "V_MatrizModuloVocacional", BDs.DataType.INT, Nothing) Then
            Return
        End If
        ' Doubling single quotes in By() keeps the name inside the T-SQL string literal written to
        ' ModifiedBy.
        InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.BD_Escola, "UPDATE V_MatrizModuloVocacional SET OrdemModulo = PK_MatrizModuloVocacional, ModifiedOn = GETDATE(), ModifiedBy = '" & By().Replace("'", "''") & "' WHERE OrdemModulo IS NULL", InovarMais.Core.SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.140"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BD_Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 1, 16, 11, 2, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
