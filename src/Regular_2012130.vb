' Sets Oficial to 0 on every D_TabelaAvaliacaoQuantitativaQualitativa row where it is NULL, and
' stamps ModifiedOn and ModifiedBy. Rows that already hold a value are not touched.
Imports InovarMais.Core

Namespace LorroTix
Friend Class Regular_2012130
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BDEscolaID
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 11, 21, 19, 57, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Because of the WHERE filter, a repeat run changes nothing, since no NULL rows remain
        ' after the first run.
        SQL.X(BDs.BDEscolaID, "UPDATE D_TabelaAvaliacaoQuantitativaQualitativa SET Oficial = 0, ModifiedOn = GETDATE(), ModifiedBy = '" & By() & "' WHERE Oficial IS NULL", SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.130"
    End Function

End Class
End Namespace
