' Update 2012.426 for the Regular database: Run passes the school key to MotherRun, and ChildRun
' changes fk_disciplina from 431 to 31 in C_MatrizCurricular rows joined to a c_curso row with
' Codigo_Interno 690 or 691.
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix
Friend Class Regular_2012426
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Regular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.426"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2022, 09, 23, 18, 44, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' If the UPDATE throws, the empty Catch discards the exception and ChildRun still returns
        ' normally.
        Try
            Dim sql =
                "UPDATE C_MatrizCurricular SET fk_disciplina = 31 FROM C_MatrizCurricular inner join c_curso on pk_Curso = fk_curso WHERE Codigo_Interno in(690,691) and fk_disciplina = 431;"
            X(BdItem.Regular, sql, EmptyParam)
        Catch
        End Try
    End Sub
End Class
End Namespace
