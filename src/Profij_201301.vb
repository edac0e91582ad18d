' Re-codes courses with internal code 367 at FK_NivelEnsino 21 to 385. Then, for each of the
' official disciplines 522 and 521, it deletes the old row, creates a replacement (535 and 534)
' and repoints the curriculum matrix rows of code-385 courses to the new key. Run hands control to
' the inherited MotherRun, and the changes sit in the ChildRun override, which never reads
' pkEscola. Each replacement is guarded by a count of the old row, so once that row is gone a
' repeat run deletes and creates nothing.
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix

    Friend Class Profij_201301 : Inherits ProfijHelper : Implements IUpdateBD

        ''' <summary>
        ''' Every class in this set returns the same InovarDb item here, the same database that each
        ''' statement in ChildRun names.
        ''' </summary>
        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.InovarDb
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 9, 9, 20, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim strSql As String
            ' This statement comes first so that the later matrix updates, which filter on
            ' Codigo_Interno = 385, also reach courses that were 367 at this level.
            strSql = "update C_Curso set Codigo_Interno = 385 where Codigo_Interno = 367 and FK_NivelEnsino = 21"
            SQL.X([Shared].BdItem.InovarDb, strSql, SQL.EmptyParam)

            Dim existeDisciplina As Boolean
            strSql = "select count(*) from C_Disciplina where NomeExtenso = 'Matemática e Realidade' and PK_Disciplina = 522 and Oficial = 1 "
            ' The count is read from the first cell, and any value above zero means the official
            ' row with key 522 still exists; after it has been deleted the whole block is skipped.
            existeDisciplina = SQL.Q([Shared].BdItem.InovarDb, strSql, SQL.EmptyParam).FirstCell(Of Integer)(0) > 0
            If existeDisciplina Then
                strSql = "delete from C_Disciplina where NomeExtenso = 'Matemática e Realidade' and PK_Disciplina = 522 and Oficial = 1"
                SQL.X([Shared].BdItem.InovarDb, strSql, SQL.EmptyParam)
                ' Example: a matrix row of a former 367 course pointing at 522 ends up on a course
                ' coded 385 and pointing at 535, the key created on this line.
                CriaDisciplina(535, "Matemática e Realidade", "M.R.", "MATR", 1)

                strSql = "update C_MatrizCurricular set FK_Disciplina = 535 from C_Curso join C_MatrizCurricular on PK_Curso = FK_Curso where Codigo_Interno = 385 and FK_Disciplina = 522"
                SQL.X([Shared].BdItem.InovarDb, strSql, SQL.EmptyParam)
            End If

            strSql = "select count(*) from C_Disciplina where NomeExtenso = 'Mundo Atual' and PK_Disciplina = 521 and Oficial = 1 "
            existeDisciplina = SQL.Q([Shared].BdItem.InovarDb, strSql, SQL.EmptyParam).FirstCell(Of Integer)(0) > 0
            If existeDisciplina Then
                strSql = "delete from C_Disciplina where NomeExtenso = 'Mundo Atual' and PK_Disciplina = 521 and Oficial = 1 "
                SQL.X([Shared].BdItem.InovarDb, strSql, SQL.EmptyParam)
                CriaDisciplina(534, "Mundo Atual", "M.A.", "MA", 1)
                strSql = "update C_MatrizCurricular set FK_Disciplina = 534 from C_Curso join C_MatrizCurricular on PK_Curso = FK_Curso where Codigo_Interno = 385 and FK_Disciplina = 521"
                SQL.X([Shared].BdItem.InovarDb, strSql, SQL.EmptyParam)
            End If

        End Sub

        ''' <summary>
        ''' The returned text follows the class name suffix, so Profij_201301 gives 2013.01.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2013.01" ' Deve ter três algarismos caso tenha major menor que 10.
        End Function


    End Class
End Namespace
