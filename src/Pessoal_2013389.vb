' Adds eight TS_ columns to Pessoal and one column to PessoalTempoServico, then fills them with
' set-based UPDATE statements. Run only delegates to the inherited MotherRun, and the work sits in
' the ChildRun override. ChildRun first looks this class's version string up in Versao and returns
' at once if any row matches, so neither the columns nor the data moves are touched for a version
' that is already recorded.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Imports i9.Services
Imports InovarMais.Core.Extensions

Namespace LorroTix
Class Pessoal_2013389
    Inherits PessoalHelper
    Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.389"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 3, 5, 12, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.389"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim Rst As DataTable
        Dim Qry As String

        ' GROUP BY only collapses duplicate Versao rows for the same version; all that matters
        ' below is whether any row came back.
        Qry = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Rst = SQL.Q(Bd, Qry, SQL.Parameter("Version", Version))

        ' Once the version is recorded, this guard stops the additive UPDATE on TS_NumDias1P
        ' further down from being applied again.
        If Rst.Rows.Count > 0 Then Exit Sub

        ' Criar novos campos para cálculo de data de progressão a utilizar em Ts
        CriaCampo("TS_CalculoCongelamento1P", "Pessoal", "FLOAT NULL", "0")
        CriaCampo("TS_CalculoCongelamento2P", "Pessoal", "FLOAT NULL", "0")
        CriaCampo("TS_BeneficiaDL74", "Pessoal", "BIT NULL", "0")
        CriaCampo("TS_FormacaoB18002577F", "Pessoal", "BIT NULL", "0")
        CriaCampo("TS_CumpreModuloArt37ECD", "Pessoal", "BIT NULL", "0")
        CriaCampo("TS_DiasRemanConcReposicao", "Pessoal", "FLOAT NULL", "0")
        CriaCampo("TS_DiasEmListaProg57Esc", "Pessoal", "FLOAT NULL", "0")
        CriaCampo("TS_DiasNaoUtilDescong", "Pessoal", "FLOAT NULL", "0")

        ' Order matters: the 1P snapshot is copied before the Art74 days are added, so
        ' TS_CalculoCongelamento1P keeps the value from before the addition. Example: TS_NumDias1P
        ' 100 and TS_NumDiasArt74 20 give TS_CalculoCongelamento1P 100 and TS_NumDias1P 120.
        ' Snapshot rows that are already non-zero are left as they are.
        Qry = "UPDATE Pessoal Set TS_CalculoCongelamento1P = TS_NumDias1P WHERE TS_CalculoCongelamento1P = 0; "
        Qry &= "UPDATE Pessoal Set TS_NumDias1P = TS_NumDias1P + TS_NumDiasArt74; "
        Qry &= "UPDATE Pessoal Set TS_CalculoCongelamento2P = TS_NumDias2P WHERE TS_CalculoCongelamento2P = 0; "
        X(Bd, Qry, EmptyParam)

        ' Preencher RB para criar o historico
        CriaCampo("FK_CategoriaProfissionalRB", "PessoalTempoServico", "INT NULL", "0")

        ' Uses UPDATE ... FROM with a join on FK_Pessoal to copy each person's current
        ' ID_Categoria onto their PessoalTempoServico rows that still hold 0. Rows with a non-zero
        ' value keep it.
        Qry = "UPDATE PessoalTempoServico Set PessoalTempoServico.FK_CategoriaProfissionalRB = Pessoal.ID_Categoria "
        Qry &= "FROM PessoalTempoServico INNER JOIN Pessoal ON Pessoal.PK_Pessoal = PessoalTempoServico.FK_Pessoal "
        Qry &= "WHERE PessoalTempoServico.FK_CategoriaProfissionalRB = 0 "
        X(Bd, Qry, EmptyParam)

    End Sub

End Class
End Namespace
