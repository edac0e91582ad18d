' Attaches UFCD module 7853 to two sets of non-official courses. Courses with internal code 377
' get the module listed under area 762 and reference 762176. Courses with code 293 get the one
' under area 621 and reference 621277. Both course lists and both module lookups are read up
' front, and each branch runs only when its own lookup returns a row, so one missing module does
' not stop the other branch.
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix

    Friend Class Profij_201307
        Inherits LorroTix.ProfijHelper
        Implements IUpdateBD


        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Estatistica
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 10, 7, 19, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            Me.MotherRun(pkEscola)
        End Sub


        Public Overrides Sub ChildRun(pkEscola As Integer)

            'adicionar modulo 7853

            Dim dt236 As DataTable = Q([Shared].BdItem.Estatistica, "SELECT PK_Curso FROM C_Curso where Codigo_Interno = 377 and CursoOficial = 0 ", SQL.EmptyParam)
            Dim dt235 As DataTable = Q([Shared].BdItem.Estatistica, "SELECT PK_Curso FROM C_Curso where Codigo_Interno = 293 and CursoOficial = 0 ", SQL.EmptyParam)

            ' The module keys come from the Logs database, while the courses come from
            ' Estatistica.
            Dim dt7853_762 As DataTable = Q([Shared].BdItem.Logs, "SELECT PK_Curso_UFCD  FROM Cursos_UFCD  where CodigoUFCD = '7853' and CodigoArea = '762' and CodigoReferencia  ='762176'  ", SQL.EmptyParam)
            Dim dt7853_621 As DataTable = Q([Shared].BdItem.Logs, "SELECT PK_Curso_UFCD  FROM Cursos_UFCD  where CodigoUFCD = '7853' and CodigoArea = '621' and CodigoReferencia  ='621277'  ", SQL.EmptyParam)

            If dt7853_762.Rows.Count > 0 Then
                'Ideias e oportunidades de negócio 7853
                Dim dr7853_762 As DataRow = dt7853_762.Rows(0)
                For Each dr As DataRow In dt236.Rows
                    Dim pkCurso As Integer = DataRows.Try(dr, "PK_Curso", 0)
                    ' Both branches give 50 presential hours. Courses with code 377 take duration
                    ' 21, and those with code 293 take duration 19.
                    CriaMatrizEDistribuicaoModularByIdCurso(pkCurso, 0, CInt(dr7853_762("PK_Curso_UFCD")), "Tecnológica", "Ideias e oportunidades de negócio", 0, 50, 21)
                Next
            End If

            If dt7853_621.Rows.Count > 0 Then
                'Ideias e oportunidades de negócio 7853
                Dim dr7853_621 As DataRow = dt7853_621.Rows(0)
                For Each dr As DataRow In dt235.Rows
                    Dim pkCurso As Integer = DataRows.Try(dr, "PK_Curso", 0)
                    CriaMatrizEDistribuicaoModularByIdCurso(pkCurso, 0, CInt(dr7853_621("PK_Curso_UFCD")), "Tecnológica", "Ideias e oportunidades de negócio", 0, 50, 19)
                Next
            End If


        End Sub


        Public Overrides Function Version() As String
            Return "2013.07"
        End Function

    End Class


End Namespace
