' Corrects the curriculum of the course with Codigo_Interno 484 in C_MatrizCurricular. Rows for
' discipline 593 are repointed to 213, and rows for 592 are deleted. ChildRun sends both
' statements to the Historico database in a single call, while Run only forwards the school key to
' MotherRun.
Imports InovarMais

Namespace LorroTix
''' <summary>
''' [C_MatrizCurricular] Remoção de Disciplinas adicionais incorretas. Curso Técnico de Supervisão de Operações de Produção Têxtil, Vestuário e Calçado - Módulo Técnico Emissão de Calçado.
''' </summary>
Friend Class Regular_2012193
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Historico
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 12, 9, 17, 8, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The UPDATE comes first so rows for 593 survive as rows for 213. C_Curso is joined only
        ' to filter by Codigo_Interno. Only the updated rows get new ModifiedOn and ModifiedBy
        ' values.
        Dim SQL As String = "UPDATE C_MatrizCurricular SET FK_Disciplina = 213, ModifiedOn = GETDATE(), ModifiedBy = '" & By() & "'" &
                            " FROM C_MatrizCurricular" &
                            " JOIN C_Curso ON FK_Curso = PK_Curso" &
                            " WHERE Codigo_Interno = 484 AND FK_Disciplina = 593;" &
                            " DELETE C_MatrizCurricular" &
                            " FROM C_MatrizCurricular" &
                            " JOIN C_Curso ON FK_Curso = PK_Curso" &
                            " WHERE Codigo_Interno = 484 AND FK_Disciplina = 592;"
        Core.SQL.X(Core.Shared.BdItem.Historico, SQL, Core.SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.193"
    End Function

End Class
End Namespace
