' Replaces subject 482 with the newly created subject 1014 in the matrix of the course whose
' internal code is 624. It creates subject 1014 first, then collects the distinct matrix keys in
' that course that reference 482, and updates them all in one statement. A second run finds no
' lines with 482 and changes nothing.
Imports InovarMais.Core

Namespace LorroTix
Friend Class Regular_2012288
    Inherits LorroTix.RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Secundario
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 10, 4, 14, 20, 0)
        End Get
    End Property
    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        CriaDisciplina(1014, "Técnicas de Computação e Multimédia", "Téc. Comp. e Mult.", "T.C.M.", 1, True)

        Dim Qcur As String = "select pk_matrizcurricular from c_curso join c_matrizcurricular on pk_curso = fk_curso where fk_disciplina = 482 and codigo_interno = 624"
        Dim dtCur As DataTable = SQL.Q(InovarMais.Core.Shared.BdItem.Secundario, Qcur, SQL.EmptyParam)
        Dim lCur As List(Of Integer) = InovarMais.Core.Extensions.Data.DataTables.Distinct(dtCur, "pk_matrizcurricular")

        ' An empty list would produce an invalid IN () clause, so the update runs only when at
        ' least one key was found.
        If lCur.Any Then
            SQL.X(InovarMais.Core.Shared.BdItem.Secundario, "update c_matrizcurricular set fk_disciplina = 1014 where pk_matrizcurricular in (" & String.Join(", ", lCur) & ")", SQL.EmptyParam)
        End If
    End Sub
    Public Overrides Function Version() As String
        Return "2012.288"
    End Function
End Class
End Namespace
