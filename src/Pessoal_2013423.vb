' Adds categories, columns, salary items and a gratification type for internships (Estágio) to the
' escola database in one update step. After the Versao check, ChildRun creates three teaching
' categories through an ActualizacoesService instance and adds three Estagio_ columns to Pessoal.
' It then registers four salary items and one gratification type through ActualizacoesFuncoes.
' Last, it adds a flag column to VencimentosBolsaEstudo.
Imports InovarMais.Core

Namespace LorroTix
Friend Class Pessoal_2013423
    Inherits PessoalHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Passed as the last argument to every rubric and gratification-type call below.
    ''' </summary>
    Dim _LogVersao As String = "Atualização 2013.423"

    Public ReadOnly Property Bd As InovarMais.Core.[Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 12, 12, 12, 00, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.423"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim sqlText As String
        sqlText = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q([Shared].BdItem.escola, sqlText, SQL.Parameter(Of String)("Version", Version))
        If dt.Rows.Count > 0 Then Exit Sub

        Dim Service As New DALPESSOAL.ActualizacoesService(False)

        ' The codes D39, D40 and D41 are the SIGLA values that the Pessoal_2013424 step later uses
        ' to choose an Actividade for categories outside its id lists.
        Service.CriaCategoriaProfissionalDocente("D39", "Educadores Infância – Estagiário", 39)
        Service.CriaCategoriaProfissionalDocente("D40", "Professores do 1º Ciclo - Estagiário", 40)
        Service.CriaCategoriaProfissionalDocente("D41", "Professores do 2º e 3º Ciclos e Sec. – Estagiário", 41)

        ' Each CriaCampo call passes a column name, a table, an SQL type and a default expression.
        CriaCampo("Estagio_Instituicao", "Pessoal", "VARCHAR(50) NULL", "''")
        CriaCampo("Estagio_NifOrientador", "Pessoal", "VARCHAR(50) NULL", "''")
        CriaCampo("Estagio_Semestre", "Pessoal", "INT NULL", "0")

        DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D1149", 1, "040802 A0F0", "Bolsas de Estágio - Formação de professores", "B. Est. P.", 0, 0, 47, 0, 0, 0, 0, 0, Me._LogVersao)
        ' Each "(Anos Anteriores)" item differs from the item above it in its code, its accounting
        ' string, its names and its sixth argument, which is 1 instead of 0. The remaining numeric
        ' arguments match.
        DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D1150", 1, "040802 A0F9", "Bolsas de Estágio - Formação de professores (Anos Anteriores)", "B. Est. P. (AA)", 1, 0, 47, 0, 0, 0, 0, 0, Me._LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D1151", 1, "010112 A0OC", "Acréscimo Remuneratório - Orientadores Cooperantes", "A. R. O. Coop.", 0, 0, 48, 1, 1, 0, 1, 0, Me._LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D1152", 1, "010112 A9OC", "Acréscimo Remuneratório - Orientadores Cooperantes (Anos Anteriores)", "A. R. O. Coop. (AA)", 1, 0, 48, 1, 1, 0, 1, 0, Me._LogVersao)

        DALPESSOAL.ActualizacoesFuncoes.CriaNovoRegistoTiposGratificacoesSuplementos("AROC", "Acréscimo Remuneratório - Orientadores Cooperantes", Me._LogVersao)

        ' Added as a BIT column with default 0 on VencimentosBolsaEstudo, not on Pessoal.
        CriaCampo("BolsaDeEstagio", "VencimentosBolsaEstudo", "BIT NULL", "0")

    End Sub
End Class
End Namespace
