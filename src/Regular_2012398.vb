Imports LorroTix.Utils
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Regular_2012398
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    ''' <summary>
    ''' Returns 2012.398, which is the class name's number with a dot after four digits.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.398"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 6, 29, 18, 44, 0)
        End Get
    End Property

    ''' <summary>
    ''' Hands pkEscola to the inherited MotherRun. The two updates live in ChildRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Each statement uses the UPDATE ... FROM join form. The target table joins through
    ''' C_MatrizCurricular to c_disciplina and c_curso, so rows are picked by subject key and course
    ''' Codigo_Interno. There is no Try here, unlike 2012.390, so an exception from either SQL.X
    ''' call leaves ChildRun, and when the first call fails the second is not reached.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' For courses 644 to 646, subject 56 correspondence rows of type 24 become type 25.
        ' Filtering on type 24 means a second run changes nothing.
        SQL.X(BdItem.Regular, "update C_CorrespondenciaTipoDisciplinasSecundario set Fk_TipoDisciplina = 25 from c_disciplina join C_MatrizCurricular on FK_Disciplina = PK_Disciplina join C_CorrespondenciaTipoDisciplinasSecundario on PK_MatrizCurricular = Fk_MatrizCurricular join c_curso on fk_curso = PK_Curso where pk_disciplina = 56 and Codigo_Interno in (644,645,646) and fk_tipodisciplina = 24", SQL.EmptyParam)
        ' This makes the same change for subject 49, in its own statement.
        SQL.X(BdItem.Regular, "update C_CorrespondenciaTipoDisciplinasSecundario set Fk_TipoDisciplina = 25  from c_disciplina join C_MatrizCurricular on FK_Disciplina = PK_Disciplina join C_CorrespondenciaTipoDisciplinasSecundario on PK_MatrizCurricular = Fk_MatrizCurricular join c_curso on fk_curso = PK_Curso where pk_disciplina = 49 and Codigo_Interno in (644,645,646) and fk_tipodisciplina = 24", SQL.EmptyParam)
    End Sub

End Class
End Namespace
