' Fills in the class-director record key on behaviour rows that still have 0 in
' Fk_RegistoDirectorTurma and a Data after a fixed cutoff. The key is taken from the relation
' table R_ComportamentoAlunoRegistoDirectorTurma in a single update against Ident.
Imports Newtonsoft.Json
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Ident_2016020
    Inherits IdentHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 10, 19, 18, 40, 0)

        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The derived table keeps the highest record key for each behaviour row, and the inner
        ' join leaves rows with no relation untouched. Example: a row linked to records 12 and 15
        ' gets 15.
        Dim sqlText As String = "update M_MatriculaComportamentoAluno set M_MatriculaComportamentoAluno.Fk_RegistoDirectorTurma " & _
            "=idRegistoDT from M_MatriculaComportamentoAluno inner join (select fk_Matriculacomportamentoaluno, " & _
            "MAX(FK_RegistoDirectorTurma) as idRegistoDT from R_ComportamentoAlunoRegistoDirectorTurma group by fk_Matriculacomportamentoaluno) " & _
            "as m on M_MatriculaComportamentoAluno.PK_MatriculaComportamentoAluno = m.FK_MatriculaComportamentoAluno where " & _
            "M_MatriculaComportamentoAluno.Fk_RegistoDirectorTurma = 0" & _
            " and Data > '20160901';"

        SQL.X(BdItem.Ident, sqlText, SQL.EmptyParam)


    End Sub

    Public Overrides Function Version() As String
        Return "2016.020"
    End Function
End Class
End Namespace
