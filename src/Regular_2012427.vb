' Registers four new disciplines (keys 1328 to 1331) and then two official curricula under course
' keys 692 and 693, filling each curriculum with its discipline matrix. The class plugs into the
' update pipeline through IUpdateBD. Bd selects the Aluno database, and Version and CreatedOn
' identify the step. Run hands the school key to the inherited MotherRun, while ChildRun holds
' this step's own work. The discipline rows must be created before the matrix calls, since both
' curricula reference keys 1328 to 1331.
Imports System.Data.SqlClient
Imports InovarMais.Core.[Shared]

Namespace LorroTix
Class Regular_2012427
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Properties"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Aluno
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.427"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2022, 10, 3, 12, 10, 0)
        End Get
    End Property

#End Region 'Properties

#Region "Methods"

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Run only forwards the school key to the base class; every schema and data change of this
        ' step lives in ChildRun.
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' These four keys are reused below as matrix entries, so this block has to run before
        ' either curriculum is filled.
        CriaDisciplina(1328, "Interpretação", "Interpretação", "I", 1, True)
        CriaDisciplina(1329, "Improvisação (Movimento)", "Improv (Mov)", "IM", 1, True)
        CriaDisciplina(1330, "Voz", "Voz", "VOZ", 1, True)
        CriaDisciplina(1331, "Técnicas de Produção Teatral", "T.P.T.", "TPT", 1, True)

        Dim portaria As String = "Portaria n.º 65/2022"

        ' Fixed key for the first curriculum; the second curriculum uses the next key, 693,
        ' through the increment further down.
        Dim pkCurso As Integer = 692
        ' The matrix rows are added only when this call returns True; on False the whole block is
        ' skipped and nothing is attached to 692. The third argument is 3 here and 4 for course
        ' 693.
        If CriaCurriculoOficial("Curso básico de Teatro", portaria, 3, 1, pkCurso, False, 1, 0) Then

            ' Each distribution list in this block holds two values, while the 693 block passes
            ' three. For example, Português gets {6, 6} here and {5, 5, 5} there.
            CriaMatrizEDistribuicaoCurricular(pkCurso, 168, 0, "", "", 0, New List(Of Double)({6, 6}), 0) 'Português
            CriaMatrizEDistribuicaoCurricular(pkCurso, 379, 0, "", "", 0, New List(Of Double)({6, 6}), 0) 'Matemática
            ' Only Inglês passes 22 as the second key in this block; every other entry passes 0.
            CriaMatrizEDistribuicaoCurricular(pkCurso, 13, 22, "", "", 0, New List(Of Double)({3, 3}), 0) 'Inglês
            CriaMatrizEDistribuicaoCurricular(pkCurso, 36, 0, "", "", 0, New List(Of Double)({3, 3}), 0) 'Francês
            CriaMatrizEDistribuicaoCurricular(pkCurso, 1006, 0, "", "", 0, New List(Of Double)({1, 1}), 0) 'Tic
            CriaMatrizEDistribuicaoCurricular(pkCurso, 5, 0, "", "", 0, New List(Of Double)({3, 3}), 0) 'Historia A
            CriaMatrizEDistribuicaoCurricular(pkCurso, 31, 0, "", "", 0, New List(Of Double)({3, 3}), 0) 'Biologia e Geologia
            CriaMatrizEDistribuicaoCurricular(pkCurso, 33, 0, "", "", 0, New List(Of Double)({2, 2}), 0) 'Fisico-quimica
            CriaMatrizEDistribuicaoCurricular(pkCurso, 20, 0, "", "", 0, New List(Of Double)({3, 3}), 0) ''História da Cultura e das Artes
            CriaMatrizEDistribuicaoCurricular(pkCurso, 1328, 0, "", "", 0, New List(Of Double)({2, 2}), 0) 'Interpretação
            CriaMatrizEDistribuicaoCurricular(pkCurso, 1329, 0, "", "", 0, New List(Of Double)({2, 2}), 0) 'Improvisação
            CriaMatrizEDistribuicaoCurricular(pkCurso, 1330, 0, "", "", 0, New List(Of Double)({2, 2}), 0) 'Voz
            CriaMatrizEDistribuicaoCurricular(pkCurso, 12, 0, "", "", 0, New List(Of Double)({1, 1}), 0) 'Moral e Cidadania


        End If

        ' Moves to key 693 for the second curriculum whether or not the first one was created.
        pkCurso += 1
        If CriaCurriculoOficial("Curso básico de Teatro", portaria, 4, 1, pkCurso, False, 1, 0) Then

            CriaMatrizEDistribuicaoCurricular(pkCurso, 168, 0, "", "", 0, New List(Of Double)({5, 5, 5}), 0) 'Português
            CriaMatrizEDistribuicaoCurricular(pkCurso, 379, 0, "", "", 0, New List(Of Double)({5, 5, 5}), 0) 'Matemática
            CriaMatrizEDistribuicaoCurricular(pkCurso, 13, 22, "", "", 0, New List(Of Double)({2, 2, 2}), 0) 'Inglês
            ' Francês, Alemão and Espanhol pass 24 as the second key in this block, while Inglês
            ' keeps 22.
            CriaMatrizEDistribuicaoCurricular(pkCurso, 14, 24, "", "", 0, New List(Of Double)({2, 2, 2}), 0) 'Francês
            CriaMatrizEDistribuicaoCurricular(pkCurso, 15, 24, "", "", 0, New List(Of Double)({2, 2, 2}), 0) 'Alemão
            CriaMatrizEDistribuicaoCurricular(pkCurso, 16, 24, "", "", 0, New List(Of Double)({2, 2, 2}), 0) 'Espanhol
            CriaMatrizEDistribuicaoCurricular(pkCurso, 29, 0, "", "", 0, New List(Of Double)({2, 2, 2}), 0) 'Geografia
            CriaMatrizEDistribuicaoCurricular(pkCurso, 30, 0, "", "", 0, New List(Of Double)({2, 2, 2}), 0) 'Filosofia
            CriaMatrizEDistribuicaoCurricular(pkCurso, 1006, 0, "", "", 0, New List(Of Double)({1, 1, 1}), 0) 'Tic            
            CriaMatrizEDistribuicaoCurricular(pkCurso, 5, 0, "", "", 0, New List(Of Double)({4, 4, 4}), 0) 'Historia A            
            CriaMatrizEDistribuicaoCurricular(pkCurso, 31, 0, "", "", 0, New List(Of Double)({2, 2, 2}), 0) 'Biologia e Geologia
            CriaMatrizEDistribuicaoCurricular(pkCurso, 32, 0, "", "", 0, New List(Of Double)({2, 2, 2}), 0) 'Fisica e Quimica
            CriaMatrizEDistribuicaoCurricular(pkCurso, 33, 0, "", "", 0, New List(Of Double)({2, 2, 2}), 0) 'Fisico-quimica
            CriaMatrizEDistribuicaoCurricular(pkCurso, 20, 0, "", "", 0, New List(Of Double)({3, 3, 3}), 0) ''História da Cultura e das Artes
            CriaMatrizEDistribuicaoCurricular(pkCurso, 1328, 0, "", "", 0, New List(Of Double)({2, 2, 2}), 0) 'Interpretação
            CriaMatrizEDistribuicaoCurricular(pkCurso, 1329, 0, "", "", 0, New List(Of Double)({2, 2, 2}), 0) 'Improvisação
            CriaMatrizEDistribuicaoCurricular(pkCurso, 1330, 0, "", "", 0, New List(Of Double)({2, 2, 2}), 0) 'Voz
            ' Discipline 1331 is attached only in this second curriculum, even though it was
            ' created together with the other three.
            CriaMatrizEDistribuicaoCurricular(pkCurso, 1331, 0, "", "", 0, New List(Of Double)({1, 1, 1}), 0) 'Tecnicas de Produção Teatral
            CriaMatrizEDistribuicaoCurricular(pkCurso, 12, 0, "", "", 0, New List(Of Double)({1, 1, 1}), 0) 'Moral e Cidadania

        End If

    End Sub

#End Region 'Methods

End Class
End Namespace
