' Adds missing links between enrolment lines and vocational modules, for unofficial courses that
' start in 2016 or later. ChildRun first reads every active module with positive hours, per
' matrix. It then reads every enrolment line on offers built on those matrices, together with the
' module links each line already has. For each matrix, module and enrolment line, it queues an
' insert when no existing link matches, and it runs the queued inserts in batches at the end.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Regular_2012289
    Inherits LorroTix.RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Secundario
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 10, 12, 14, 20, 0)
        End Get
    End Property
    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Dim Q As String = "select PK_MatrizCurricular, PK_MatrizModuloVocacional, FK_Ano from C_MatrizCurricular join V_MatrizModuloVocacional mv on PK_MatrizCurricular = FK_MatrizCurricular join C_Curso on FK_Curso = PK_Curso join V_DistribuicaoModuloVocacional dv on PK_MatrizModuloVocacional = FK_MatrizModuloVocacional where CursoOficial = 0 and AnoLectivoInicio >= 2016 and dv.CargaHoraria > 0 and mv.DeletedOn is null and dv.DeletedOn is null "
        Dim dtModulos As DataTable = SQL.Q(InovarMais.Core.Shared.BdItem.Secundario, Q, SQL.EmptyParam)
        ' With no modules there would be no matrix keys, and the IN list in the next query would
        ' be empty.
        If dtModulos.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim lMatriz As List(Of Integer) = InovarMais.Core.Extensions.Data.DataTables.Distinct(dtModulos, "PK_MatrizCurricular")

        ' The left join keeps enrolment lines that have no module link yet, so they still appear
        ' in rLMat and can receive new links.
        Q = "select FK_MatrizCurricular, PK_LinhaMatricula, PK_LinhaMatriculaModuloVocacional, FK_MatrizModuloVocacional, FK_SituacaoMatricula, FK_Nivel from M_OfertaCurricular join M_OfertaTurno on PK_OfertaCurricular = FK_OfertaCurricular join M_LinhaMatricula on PK_OfertaTurno = FK_OfertaTurno join M_Matricula on FK_Matricula = PK_Matricula left join V_LinhaMatriculaModuloVocacional on PK_LinhaMatricula = FK_LinhaMatricula where FK_MatrizCurricular in (" & String.Join(", ", lMatriz) & ")"
        Dim dtLMat As DataTable = SQL.Q(InovarMais.Core.Shared.BdItem.Secundario, Q, SQL.EmptyParam)

        Dim lInsert As New List(Of String)

        For Each matriz As Integer In lMatriz

            Dim rModulos As DataRow() = dtModulos.Select("PK_MatrizCurricular = " & matriz)
            Dim rLMat As DataRow() = dtLMat.Select("FK_MatrizCurricular = " & matriz)
            ' A line appears once for each link it already has, so the keys are made distinct
            ' before looping over them.
            Dim lLinhaMat As IEnumerable(Of Integer) = rLMat.Select(Function(x) x.Try("PK_LinhaMatricula", 0)).Distinct()

            For Each rModulo As DataRow In rModulos
                Dim nivel As Integer = rModulo.Try("FK_Ano", 0)
                Dim Mod_Vocacional As Integer = rModulo.Try("PK_MatrizModuloVocacional", 0)

                For Each linhMat As Integer In lLinhaMat
                    ' An existing link counts only if one row has this line, this module, and an
                    ' FK_Nivel equal to the module's FK_Ano.
                    If rLMat.Where(Function(x) x.Try("FK_Nivel", 0) = nivel And x.Try("FK_MatrizModuloVocacional", 0) = Mod_Vocacional And x.Try("PK_LinhaMatricula", 0) = linhMat).Count > 0 Then
                        'Já tem
                    Else
                        ' The new link takes its situation from the first row found for this
                        ' enrolment line.
                        Dim Fk_Situacao As Integer = rLMat.Where(Function(x) x.Try("PK_LinhaMatricula", 0) = linhMat).FirstOrDefault().Try("FK_SituacaoMatricula", 0)
                        lInsert.Add("insert into V_LinhaMatriculaModuloVocacional (fk_linhamatricula, fk_situacao, FK_MatrizModuloVocacional) values (" & linhMat & ", " & Fk_Situacao & ", " & Mod_Vocacional & ")")
                    End If
                Next
            Next
        Next

        If lInsert.Any Then
            ' The statements are joined with semicolons, 200 at a time. With 450 inserts, the
            ' batches start at 0, 200 and 400, and the last one holds 50.
            For c As Integer = 0 To lInsert.Count - 1 Step 200
                Dim cmd As IEnumerable(Of String) = lInsert.Skip(c).Take(200)

                SQL.X(InovarMais.Core.Shared.BdItem.Secundario, String.Join(";", cmd), SQL.EmptyParam)
            Next
        End If

    End Sub
    Public Overrides Function Version() As String
        Return "2012.289"
    End Function
End Class
End Namespace
