' Creates D_EscolasAgrupamentoConfiguracoesAnoLectivo, which holds NumMinutosUmTempoLectivo for
' each school and year, and fills it from the value currently on D_EscolasAgrupamento. Run passes
' pkEscola to the inherited MotherRun. ChildRun does the work on CP, and GetSchoolYears supplies
' the years that the backfill loops over.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix

Friend Class Ident_2013012
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub New()

    End Sub

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.CP
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 8, 27, 16, 34, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim columns As New Dictionary(Of String, String)
        columns("FK_EscolaAgrupamento") = "INT"
        columns("AnoLectivo") = "INT"
        columns("NumMinutosUmTempoLectivo") = "FLOAT"
        ' The backfill is skipped whenever CriaTabela returns False.
        If (Not CriaTabela("D_EscolasAgrupamentoConfiguracoesAnoLectivo", columns, "")) Then
            Return
        End If

        ' Each year gets one INSERT...SELECT that copies every school row. With years 2012 and
        ' 2013 and three schools, this adds six rows, and a null NumMinutosUmTempoLectivo is
        ' stored as 45.0.
        For Each ano As Integer In GetSchoolYears()
            SQL.X(BdItem.CP, "INSERT INTO D_EscolasAgrupamentoConfiguracoesAnoLectivo (FK_EscolaAgrupamento, AnoLectivo, NumMinutosUmTempoLectivo, CreatedBy, CreatedOn) SELECT PK_EscolaAgrupamento, " & ano & ", ISNULL(NumMinutosUmTempoLectivo, 45.0), '" & By() & "', GETDATE() FROM D_EscolasAgrupamento", SQL.EmptyParam)
        Next
    End Sub

    Private Function GetSchoolYears() As List(Of Integer)
        ' Distinct collapses repeated Ano values, so each year is inserted only once.
        Using dt = SQL.Q(BdItem.CP, "SELECT Ano FROM D_AnoLectivo", SQL.EmptyParam)
            Return dt.Distinct("Ano")
        End Using
    End Function

    Public Overrides Function Version() As String
        Return "2013.012"
    End Function
End Class

End Namespace
