' Attaches discipline 379 to curricula 632, 633 and 634. It does so only when that discipline is
' flagged official and its long name contains "materna".
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix
Class Regular_2012431
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Properties"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Aluno
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.431"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2022, 12, 23, 15, 10, 0)
        End Get
    End Property

#End Region 'Properties

#Region "Methods"

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sqlStr = "SELECT PK_Disciplina from  c_disciplina where PK_Disciplina = 379 and oficial<>0 and NomeExtenso like '%materna%'"
        ' An empty result means discipline 379 doesn't match the filter, so the method returns
        ' before any matrix row is added.
        Dim dt = SQL.Q(BdItem.Aluno, sqlStr, SQL.EmptyParam)
        If dt.Rows.Count = 0 Then
            Return
        End If

        ' Each call passes a one-element array holding 0 instead of the List used in other steps;
        ' courses 632 to 634 all get the same values.
        CriaMatrizEDistribuicaoCurricular(632, 379, 0, "", "", 0, New Double() {0}, 0) 'Matemática Infantil
        CriaMatrizEDistribuicaoCurricular(633, 379, 0, "", "", 0, New Double() {0}, 0) 'Matemática Infantil 4 anos
        CriaMatrizEDistribuicaoCurricular(634, 379, 0, "", "", 0, New Double() {0}, 0) 'Matemática Infantil 5 anos

    End Sub

#End Region 'Methods

End Class
End Namespace
