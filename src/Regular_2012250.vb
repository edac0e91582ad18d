Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' Programação "A" para o CEF "Técnico de Máquinas Navais" 
''' Definir no programa "++" m/aval 5 para as disciplinas: Desempenho das Propriedades Físicas e Mecânicas(5)
''' Comunicações em Inglês (13)
''' Operação, Exploração e Manutenção de Navios (168)
''' </summary>

Friend Class Regular_2012250
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The UPDATE ... FROM join form is SQL Server syntax. Only distribution rows whose
        ' curriculum belongs to course 521 change; the same subjects in other courses keep their
        ' type. Running it again writes the same value.
        Dim query = "update C_DistribuicaoCurricular " +
            "set FK_TipoAvaliacao = 5 " +
            "from C_DistribuicaoCurricular " +
            "inner join C_MatrizCurricular " +
            "on C_DistribuicaoCurricular.FK_MatrizCurricular= C_MatrizCurricular.PK_MatrizCurricular " +
            "inner join C_Curso " +
            "on C_MatrizCurricular.FK_Curso= C_Curso.PK_Curso " +
            "where Codigo_Interno=521 and FK_Disciplina in (5,13,168);"
        ' Codigo_Interno is unqualified, so a same-named column in another joined table would make
        ' the statement ambiguous and fail.
        SQL.X(Bd, query, SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.250"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Galmelio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2016, 8, 17, 12, 24, 00)
        End Get
    End Property
End Class
End Namespace
