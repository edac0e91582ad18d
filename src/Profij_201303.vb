' Adds one curriculum matrix entry to the course with internal code 385, the code Profij_201301
' moves courses to. It then repoints the matrix rows of official courses at levels 19 and 20 with
' six listed internal codes from discipline 66 to 32. Run defers to the inherited MotherRun, and
' ChildRun does the work without reading pkEscola.
Imports InovarMais.Core
Imports InovarMais.Core.SQL

Namespace LorroTix

    Friend Class Profij_201303 : Inherits ProfijHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.InovarDb
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 9, 10, 17, 40, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            CriaMatrizEDistribuicaoCurricular(385, 2, 15, "Sociocultural", "Línguas, Cultura e Comunicação", 21, 200, 21)

            Dim strSql As String
            ' No existence check guards this update: once the rows point at 32, nothing still
            ' matches FK_Disciplina = 66, so a repeat run changes no rows.
            strSql = "  Update C_MatrizCurricular set FK_Disciplina = 32 " _
                & "from C_MatrizCurricular " _
                & "join C_Curso  on PK_Curso = FK_Curso  " _
                & "where CursoOficial  = 1   " _
                & "and FK_NivelEnsino in (19,20)   " _
                & "and Codigo_Interno in (251,259,292,295,252,260) and FK_Disciplina = 66 "
            SQL.X([Shared].BdItem.InovarDb, strSql, SQL.EmptyParam)
        End Sub


        Public Overrides Function Version() As String
            Return "2013.03" ' Deve ter três algarismos caso tenha major menor que 10.
        End Function


    End Class
End Namespace
