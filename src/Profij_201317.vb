' Ensures that the official course with internal code 376 has curriculum matrix entries for
' disciplines 65 and 31, and adds each one only if the course lacks it. ChildRun finds the course
' key, runs one lookup per discipline and calls the inherited by-course-key creator for each one
' that is missing. pkEscola is unused, and Run hands control to the inherited MotherRun.
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Extensions.StringExt
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix

    Friend Class Profij_201317 : Inherits ProfijHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.InovarDb
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2016, 7, 29, 12, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)


            Dim strSql As String
            Dim dt As DataTable

            strSql = "SELECT PK_Curso FROM C_Curso where Codigo_Interno = 376 and CursoOficial = 1 "

            dt = SQL.Q([Shared].BdItem.InovarDb, strSql, SQL.EmptyParam)

            ' With no such course there is nothing to add, and the later queries need its key.
            If dt.Rows.Count = 0 Then
                Exit Sub
            End If

            ' Only the first matching row is used, and a zero read here also ends the method, so
            ' no entry is created against key 0.
            Dim pkCurso As Integer = dt.Rows(0).Try("PK_Curso", 0)

            If pkCurso = 0 Then Exit Sub

            strSql = "SELECT PK_MatrizCurricular , FK_Curso  FROM C_MatrizCurricular where FK_Curso = {0} and FK_Disciplina = 65 ".FormatWith(pkCurso)

            dt = SQL.Q([Shared].BdItem.InovarDb, strSql, SQL.EmptyParam)

            ' Example: if the course already has discipline 65 but not 31, this call is skipped
            ' and only the position 10 call below runs.
            If dt.Rows.Count = 0 Then
                CriaMatrizEDistribuicaoCurricularByIdCurso(pkCurso, 9, 65, "Cientifica", "Ciências Aplicadas", 0, 180, 19)
            End If


            strSql = "SELECT PK_MatrizCurricular , FK_Curso  FROM C_MatrizCurricular where FK_Curso = {0} and FK_Disciplina = 31 ".FormatWith(pkCurso)

            dt = SQL.Q([Shared].BdItem.InovarDb, strSql, SQL.EmptyParam)

            If dt.Rows.Count = 0 Then
                CriaMatrizEDistribuicaoCurricularByIdCurso(pkCurso, 10, 31, "Cientifica", "Ciências Aplicadas", 0, 153, 19)
            End If


        End Sub

        Public Overrides Function Version() As String
            Return "2013.17" ' Deve ter três algarismos caso tenha major menor que 10.
        End Function


    End Class
End Namespace
