' Adds four new family-allowance rubrics to the Pessoal database and then moves the matching 2023
' records from old economic classification codes to the new ones. Run passes control to the
' inherited MotherRun, and ChildRun holds the actual work. ChildRun first checks the Versao table
' for this version and stops if it is already there. It then creates the rubrics and calls
' CorrigeRubricas once per old/new code pair. Each call looks up both rubric keys and repoints
' rows in four tables, stamping each changed row with the log text.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Class Pessoal_2013293 : Inherits PessoalHelper : Implements IUpdateBD
    ''' <summary>
    ''' Written to ModifiedBy on every update and passed to each rubric creation, so rows touched by
    ''' this step can be traced back to it.
    ''' </summary>
    Private _LogVersao As String = "Atualização 2013.293"
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 1, 13, 9, 40, 0)
        End Get
    End Property
    ''' <summary>
    ''' ChildRun looks this string up in the Versao table, so changing it makes an already-applied
    ''' step run again.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2013.293"
    End Function
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Any row found means this version was already recorded, so nothing below runs.
        Dim strSql = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
        If dt.Rows.Count > 0 Then Exit Sub

        ' Creates two rubrics with 1 as the second argument and two with 0. Each "(AA)" variant
        ' differs only by 1 in the sixth argument. The 11 in every call equals the TipoAbono that
        ' CorrigeRubricas later uses to find these rubrics.
        DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D1070", 1, "010303 A0A0", "Subsídio Familiar a Crianças e Jovens", "Sub. Familiar Doc.",
                                                                  0, 0, 11, 0, 0, 0, 0, 0, Me._LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D1080", 1, "010303 A0A9", "Subsídio Familiar a Crianças e Jovens (Anos Anteriores)", "Sub. Familiar Doc. (AA)",
                                                                  1, 0, 11, 0, 0, 0, 0, 0, Me._LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1190", 0, "010303 A0B0", "Subsídio Familiar a Crianças e Jovens", "Sub. Familiar NDoc.",
                                                                  0, 0, 11, 0, 0, 0, 0, 0, Me._LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1200", 0, "010303 A0B9", "Subsídio Familiar a Crianças e Jovens (Anos Anteriores)", "Sub. Familiar NDoc. (AA)",
                                                                  1, 0, 11, 0, 0, 0, 0, 0, Me._LogVersao)

        ' Mes values to match in every table; only rows for these values in the given year are
        ' remapped.
        Dim LMeses = {1, 21, 31, 41, 51}.ToList

        ' The new codes are the rubrics created just above. If these calls ran before the
        ' creations, the lookup would find no new key and each call would change nothing.
        CorrigeRubricas(2023, LMeses, 11, "010303 A000", "010303 A0A0")
        CorrigeRubricas(2023, LMeses, 11, "010303 A009", "010303 A0A9")
        CorrigeRubricas(2023, LMeses, 11, "010303 B000", "010303 A0B0")
        CorrigeRubricas(2023, LMeses, 11, "010303 B009", "010303 A0B9")

    End Sub
    ''' <summary>
    ''' Repoints every 2023 reference from the rubric with RubricaAntiga to the one with
    ''' RubricaNova. Both rubrics are matched by TipoAbono. Values are built into the SQL text
    ''' rather than passed as parameters.
    ''' </summary>
    Private Sub CorrigeRubricas(Ano As Integer, LMeses As List(Of Integer), TipoAbono As Integer, RubricaAntiga As String, RubricaNova As String)
        Dim pkAntiga As Integer = 0
        Dim pkNova As Integer = 0

        ' A single query fetches both rubrics. If several rows share a code, the last one read
        ' sets the key.
        Dim strSql As String = "SELECT Pk_TabelaRubrica, ClassificacaoEconomica FROM TabelaRubricas " &
                            "WHERE (TipoAbono = " & TipoAbono & ") AND (ClassificacaoEconomica IN ('" & RubricaAntiga & "', '" & RubricaNova & "'))"
        Dim dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
        For Each dr As DataRow In dt.Rows
            Dim ClassEco = dr.Try("ClassificacaoEconomica", "")
            Dim pk = dr.Try("Pk_TabelaRubrica", 0)
            Select Case ClassEco
                Case RubricaAntiga : pkAntiga = pk
                Case RubricaNova : pkNova = pk
            End Select
        Next

        ' If either rubric is missing, for example because its creation did not happen, the method
        ' leaves every table untouched.
        If pkAntiga = 0 OrElse pkNova = 0 Then Exit Sub

        strSql = "SELECT VencimentosAbonos.PK_VencimentoAbono "
        strSql &= "FROM VencimentosAbonos INNER JOIN "
        strSql &= "Vencimentos ON VencimentosAbonos.FK_Vencimento = Vencimentos.PK_Vencimento "
        ' Matches salary allowance rows linked to the old rubric through their parent salary's
        ' year and month. BuildIN turns LMeses into the IN list.
        strSql &= "WHERE (Vencimentos.Ano = " & Ano & ") AND (Vencimentos.Mes IN " & BuildIN(LMeses, "-1") & ") AND (VencimentosAbonos.FK_Abono = " & pkAntiga & ") "
        dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
        ' Each matched row is updated on its own by primary key.
        For Each dr As DataRow In dt.Rows
            Dim PK = dr.Try("PK_VencimentoAbono", 0)
            strSql = "UPDATE VencimentosAbonos SET FK_Abono = " & pkNova & ", ModifiedOn = GETDATE(), ModifiedBy = '" & Me._LogVersao & "' " &
                  "WHERE (PK_VencimentoAbono = " & PK & ")"
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
        Next

        ' Payroll sheet lines are found through the sheet description up to the sheet, which holds
        ' the year and month.
        strSql = "SELECT FolhasVencimentosDescricaoRubricas.PK_FolhasVencimentosDescricaoRubricas "
        strSql &= "FROM FolhasVencimentosDescricao INNER JOIN "
        strSql &= "FolhasVencimentos ON FolhasVencimentosDescricao.FK_FolhaVencimentos = FolhasVencimentos.PK_FolhasVencimentos INNER JOIN "
        strSql &= "FolhasVencimentosDescricaoRubricas ON "
        strSql &= "FolhasVencimentosDescricao.PK_FolhasVencimentosDescricao = FolhasVencimentosDescricaoRubricas.FK_FolhaVencimentosDescricao "
        strSql &= "WHERE (FolhasVencimentosDescricaoRubricas.FK_Rubrica = " & pkAntiga & ") AND (FolhasVencimentos.Ano = " & Ano & ") AND (FolhasVencimentos.Mes IN " & BuildIN(LMeses, "-1") & ") "
        dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
        For Each dr As DataRow In dt.Rows
            Dim PK = dr.Try("PK_FolhasVencimentosDescricaoRubricas", 0)
            ' Besides the key, Descricao is overwritten with the new classification code text.
            strSql = "UPDATE FolhasVencimentosDescricaoRubricas SET FK_Rubrica = " & pkNova & ", Descricao = '" & RubricaNova & "', ModifiedOn = GETDATE(), ModifiedBy = '" & Me._LogVersao & "' " &
                  "WHERE (PK_FolhasVencimentosDescricaoRubricas = " & PK & ")"
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
        Next

        ' Fund request lines get the same change, filtered by the request's year and month.
        strSql = "SELECT RequisicaoFundosRubricas.PK_RequisicaoFundosRubrica "
        strSql &= "FROM RequisicaoFundosRubricas INNER JOIN "
        strSql &= "RequisicaoFundos ON RequisicaoFundosRubricas.FK_RequisicaoFundos = RequisicaoFundos.PK_RequisicaoFundos "
        strSql &= "WHERE (RequisicaoFundosRubricas.FK_Rubrica = " & pkAntiga & ") AND (RequisicaoFundos.Ano = " & Ano & ") AND (RequisicaoFundos.Mes IN " & BuildIN(LMeses, "-1") & ") "
        dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
        For Each dr As DataRow In dt.Rows
            Dim PK = dr.Try("PK_RequisicaoFundosRubrica", 0)
            strSql = "UPDATE RequisicaoFundosRubricas SET FK_Rubrica = " & pkNova & ", Descricao = '" & RubricaNova & "', ModifiedOn = GETDATE(), ModifiedBy = '" & Me._LogVersao & "' " &
                  "WHERE (PK_RequisicaoFundosRubrica = " & PK & ")"
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
        Next

        ' Budget plan lines get the same change, filtered by the plan's month and year.
        strSql = "SELECT PlanoAplicacaoVerbasRubricas.PK_PlanoAplicacaoVerbasRubrica "
        strSql &= "FROM PlanoAplicacaoVerbasRubricas INNER JOIN "
        strSql &= "PlanoAplicacaoVerbas ON PlanoAplicacaoVerbasRubricas.FK_PlanoAplicacaoVerbas = PlanoAplicacaoVerbas.PK_PlanoAplicacaoVerbas "
        strSql &= "WHERE (PlanoAplicacaoVerbasRubricas.FK_Rubrica = " & pkAntiga & ") AND (PlanoAplicacaoVerbas.Mes IN " & BuildIN(LMeses, "-1") & ") AND (PlanoAplicacaoVerbas.Ano = " & Ano & ") "
        dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
        For Each dr As DataRow In dt.Rows
            Dim PK = dr.Try("PK_PlanoAplicacaoVerbasRubrica", 0)
            strSql = "UPDATE PlanoAplicacaoVerbasRubricas SET FK_Rubrica = " & pkNova & ", Descricao = '" & RubricaNova & "', ModifiedOn = GETDATE(), ModifiedBy = '" & Me._LogVersao & "' " &
                  "WHERE (PK_PlanoAplicacaoVerbasRubrica = " & PK & ")"
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)
        Next

    End Sub
End Class
End Namespace
