' Creates one non-teaching professional category with a twelve-level salary scale in the Pessoal
' database, at most once. ChildRun exits if the Versao table already holds this class's Version().
' It also exits if a category with the same acronym and name and Docente = 0 exists. Otherwise it
' pairs each level with the value at the same index in the second array and builds one
' DTOEscaloesPessoal per pair. The list goes to CriaCategoriaProfissionalNaoDocente. Run hands
' control to the base class's MotherRun.
Imports InovarMais.Core

Namespace LorroTix
    Friend Class Pessoal_2013473
        Inherits PessoalHelper
        Implements IUpdateBD

        Dim _LogVersao As String = "Atualização 2013.473"

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2026, 10, 7, 15, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.473"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim sSql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
            ' Version() returns "2013.473", so a Versao row with that text makes the whole update
            ' a no-op.
            Dim Tb = SQL.Q([Shared].BdItem.Pessoal, sSql, SQL.Parameter(Of String)("Version", Version))
            If Tb.Rows.Count > 0 Then Exit Sub

            ' ======================================================================================================================'
            ' Técnico de Sistemas e Tecnologias de Informação (TSTI)
            ' ======================================================================================================================'
            Dim PkEscola_TSTI As Integer = 0
            Dim Sigla As String = "TSTI"
            Dim Categoria As String = "TÉCNICO DE SISTEMAS E TECNOLOGIAS DE INFORMAÇÃO"

            sSql = "SELECT PK_CategoriaProfissional FROM CategoriaProfissional WHERE (SIGLA = @Sigla) AND (CATEGORIA = @Categoria) AND (Docente = 0) GROUP BY PK_CategoriaProfissional"
            Tb = SQL.Q([Shared].BdItem.Pessoal, sSql, SQL.Parameter(Of String)("Sigla", Sigla), SQL.Parameter(Of String)("Categoria", Categoria))
            ' Both the acronym and the name must match, along with Docente = 0. Any match exits
            ' before a level is built, so the category and its scale are never created twice.
            If Tb.Rows.Count > 0 Then Exit Sub

            ' The two arrays are parallel and must keep the same length. For example, index 0
            ' pairs level 10 with 1183.35, and index 11 pairs level 42 with 2904.18.
            Dim iNiveisTSTI As Integer() = {10, 14, 17, 20, 23, 26, 29, 32, 35, 38, 40, 42}
            Dim vTabela2026TSTI As Double() = {1183.35, 1393.88, 1551.78, 1709.68, 1867.57, 2028.62, 2191.27, 2353.9, 2516.53, 2679.17, 2790.67, 2904.18}

            Dim ListaNiveisTSTI As List(Of DALPESSOAL.ActualizacoesService.DTOEscaloesPessoal) = New List(Of DALPESSOAL.ActualizacoesService.DTOEscaloesPessoal)

            For RegisterNível As Integer = 0 To iNiveisTSTI.Length - 1
                ' Each DTO gets the level as text and as an integer, plus the value from the
                ' parallel array. It also gets a 1-based position as text, "1" for the first level
                ' and "12" for the last.
                ListaNiveisTSTI.Add(New DALPESSOAL.ActualizacoesService.DTOEscaloesPessoal(
                    0,
                    0,
                    CStr(iNiveisTSTI(RegisterNível)),
                    0,
                    iNiveisTSTI(RegisterNível),
                    vTabela2026TSTI(RegisterNível),
                    "",
                    "",
                    CStr(RegisterNível + 1)
                ))
            Next
            ' The school key passed is the local PkEscola_TSTI, 0, not the pkEscola parameter. The
            ' base value passed is vTabela2026TSTI(0), 1183.35.
            DALPESSOAL.ActualizacoesService.CriaCategoriaProfissionalNaoDocente(PkEscola_TSTI, Sigla, Categoria, 200, vTabela2026TSTI(0), ListaNiveisTSTI)

        End Sub

    End Class
End Namespace
