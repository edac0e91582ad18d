' Gives the same table names used in Schema as shared string fields, for code that needs a table
' name as text rather than its schema.
Namespace LorroTix.DALEducacaoFormacaoAdultos
Public Structure Tables

    ''' <summary>
    ''' Present only because a VB structure must have an instance member; it carries no data.
    ''' </summary>
    Dim x As Integer
    Public Shared Curso As String = "C_Curso"
    Public Shared Disciplina As String = "C_Disciplina"
    Public Shared MatrizModularCurso As String = "C_MatrizModularCurso"
    Public Shared Modulo As String = "C_Modulo"
    Public Shared Nivel As String = "C_Nivel"
    Public Shared ConfiguracaoDiversos As String = "EFA_ConfiguracaoDiversos"
    Public Shared AccaoUfcd As String = "M_AccaoUfcd"
    Public Shared Docente As String = "M_Docente"
    Public Shared LinhaMatricula As String = "M_LinhaMatricula"
    Public Shared LinhaMatriculaUfcd As String = "M_LinhaMatriculaUfcd"
    Public Shared Matricula As String = "M_Matricula"
    Public Shared ModuloTurma As String = "M_ModuloTurma"
    Public Shared ModuloUfcdTurma As String = "M_ModuloUfcdTurma"
    Public Shared ProfessorModulo As String = "M_ProfessorModulo"
    Public Shared ProfessorUfcd As String = "M_ProfessorUfcd"
    Public Shared Turma As String = "M_Turma"
    Public Shared Ausencia As String = "S_Ausencia"
    Public Shared Sumario As String = "S_Sumario"

End Structure
End Namespace
