' Creates two disciplines, keys 1332 and 1333, and attaches each to the existing course 575 as a
' practical, collective subject with its own year and pair of semesters. ChildRun delegates to
' ActualizacaoMetropolitana with school key 1. That method feeds the private helper, which first
' creates the discipline and then adds it to every course in the list.
Imports System.Data.SqlClient
Imports InovarMais.Core.[Shared]

Namespace LorroTix
Class Regular_2012429
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Properties"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Aluno
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.429"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2022, 11, 3, 18, 44, 0)
        End Get
    End Property

#End Region 'Properties

#Region "Methods"

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The school key passed on is the literal 1, not the pkEscola received here.
        ActualizacaoMetropolitana(1)
    End Sub

    Public Sub ActualizacaoMetropolitana(pkEscola As Integer)

        Dim pkCurso = 575
        Dim cursos = New Integer() {pkCurso}
        Dim tipo = "Prática"
        Dim caract = "Coletiva"

        ' The second discipline below takes pk + 1, which is 1333.
        Dim pk = 1332
        ' Semesters 3 and 4 go with AnoLicenciatura.Segundo, and the next call uses 5 and 6 with
        ' Terceiro; both calls pass 1 hour and 2 ECTS.
        CriaDisciplinaAndAddToCursos(pk, "ACOMPANHAMENTO A CANTO I", "ACI", "ACI", tipo, caract, 1, AnoLicenciatura.Segundo, New List(Of Integer)({3, 4}), 2, pkEscola, cursos)

        pk += 1
        CriaDisciplinaAndAddToCursos(pk, "ACOMPANHAMENTO A CANTO II", "ACII", "ACII", tipo, caract, 1, AnoLicenciatura.Terceiro, New List(Of Integer)({5, 6}), 2, pkEscola, cursos)

    End Sub

    Private Sub CriaDisciplinaAndAddToCursos(idDiscip As Integer, nome As String, reduzido As String, abrev As String, tipo As String, caract As String, horas As Double, ano As AnoLicenciatura, semestres As List(Of Integer), ects As Double, pkEscola As Integer, cursos As IEnumerable(Of Integer))

        ' The discipline must exist before the loop links it, since each course matrix entry
        ' references idDiscip. With an empty cursos the discipline is still created but linked to
        ' nothing.
        CriaDisciplina(idDiscip, nome, reduzido, abrev, 1, True)
        For Each pkCurso In cursos
            RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciaturaCursoExistente(pkEscola, pkCurso, idDiscip, 0, tipo, caract, horas, ano, semestres, ects, 2022)
        Next
    End Sub

#End Region 'Methods

End Class
End Namespace
