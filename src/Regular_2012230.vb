' Defines two numbered update steps that target the C database. Each reports its version string
' and creation time, passes pkEscola to the inherited MotherRun, and keeps its own change in the
' ChildRun override. Regular_2012230 resizes a column, and Regular_2012231 rewrites enrolment
' data.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions
Imports i9.Services

Namespace LorroTix
    Friend Class Regular_2012230
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.C
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2015, 9, 10, 14, 59, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Sets Descricao in P_ProfessorAgenda to the VARCHAR_8000 type through the inherited
            ' helper; pkEscola plays no part in this change.
            AlterarTamanhoCampoNaTabela("P_ProfessorAgenda", "Descricao", BDs.DataType.VARCHAR_8000)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.230"
        End Function
    End Class
    Friend Class Regular_2012231
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.C
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2015, 9, 24, 14, 59, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Clears AEC on each enrolment whose class, joined through FK_Turma = PK_Turma, has
            ' FK_Nivel 9 and school year 2015; enrolments in other years or levels keep their
            ' value.
            SQL.Q(BdItem.C, "update m_matricula set AEC = 0 from M_Matricula join M_Turma on FK_Turma = PK_Turma where FK_Nivel = 9 and AnoLectivo = 2015", SQL.EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.231"
        End Function
    End Class
End Namespace
