' Yearly roll-over step for the personnel database. After the same Versao guard as the other
' steps, ChildRun rebuilds the year's non-municipal holidays and rewrites the family-allowance and
' disability-bonus bands. It then raises low remunerations through UpdateSalarioMinimo, logs and
' remaps the irsjovemreducao values, and reshapes the retroactive-pay columns. Where existing
' values are overwritten, the old values are first written to D_LOG, so the order select, log,
' update must be kept. Reads go through SQL.Q and writes through SQL.X, both on the Pessoal
' connection.
Imports LorroTix.DALPESSOAL
Imports LorroTix.SubSonicHelper
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Namespace LorroTix
Friend Class Pessoal_2013332
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.332"

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.bd_pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 12, 29, 18, 40, 0)
        End Get
    End Property

    Overrides Function Version() As String
        Return "2013.332"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(pkEscola As Integer)

        '######################################################################
        'VERIFICA SE A VERSAO JA FOI EXECUTADA ANTERIORMENTE - NAO ALTERAR
        Dim SqlVersao As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, SqlVersao, SQL.EmptyParam)
        If dt.Rows.Count > 0 Then
            Exit Sub
        End If

        'ELIMINA ANTES DE CRIAR FERIADOS
        SqlVersao = "DELETE FROM " & Tables.TabFeriado & " WHERE (" & TabFeriado.AnoCivilColumn.QualifiedName & " = 2024) AND (ISNULL(" & TabFeriado.FeriadoMunicipalColumn.QualifiedName & ",0) = 0)"
        SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, SqlVersao, SQL.EmptyParam)

        'CRIA FERIADOS
        ActualizacoesFuncoes.CriaFeriado(2024, New Date(2024, 1, 1).Date, "Ano Novo", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2024, New Date(2024, 3, 29).Date, "Sexta-Feira Santa", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2024, New Date(2024, 3, 31).Date, "Páscoa", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2024, New Date(2024, 4, 25).Date, "Dia da Liberdade", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2024, New Date(2024, 5, 1).Date, "Dia do Trabalhador", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2024, New Date(2024, 6, 10).Date, "Dia de Portugal", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2024, New Date(2024, 5, 30).Date, "Corpo de Deus", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2024, New Date(2024, 8, 15).Date, "Nossa Senhora da Assunção", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2024, New Date(2024, 10, 5).Date, "Implantação da República", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2024, New Date(2024, 11, 1).Date, "Dia de Todos os Santos", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2024, New Date(2024, 12, 1).Date, "Restauração da Independência", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2024, New Date(2024, 12, 8).Date, "Imaculada Conceição", 1, 1, 1, 0, 1, _LogVersao)
        ActualizacoesFuncoes.CriaFeriado(2024, New Date(2024, 12, 25).Date, "Natal", 1, 1, 1, 0, 1, _LogVersao)

        'ACTUALIZA TABELA DE SUBSIDIO FAMILIAR 2024
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("1", 2024, 0, 3102.4, 183.03, 72, 72, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("2", 2024, 3102.41, 6204.8, 154.92, 72, 72, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("3", 2024, 6204.81, 10548.16, 126.57, 56.86, 52.09, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("4", 2024, 10548.17, 15512, 84.75, 42.91, 0, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("5", 2024, 15512.01, 999999.99, 0, 0, 0, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaSubsidioFamiliar("6", 2024, 15512.01, 99999999, 0, 0, 0, _LogVersao)

        'ACTUALIZA TABELA DE BONIFICACAO DA DEFICIENCIA
        ActualizacoesFuncoes.CorrigeValorTabelaTabelaBonificacoesDeficiencia(2024, 0, 13, 0, 13, "Até aos 14 anos", 71.1, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaTabelaBonificacoesDeficiencia(2024, 14, 17, 14, 17, "Dos 14 aos 18 anos", 103.56, _LogVersao)
        ActualizacoesFuncoes.CorrigeValorTabelaTabelaBonificacoesDeficiencia(2024, 18, 23, 18, 23, "Dos 18 aos 24 anos", 138.61, _LogVersao)

        'ACTUALIZA SALARIO MINIMO
        Me.UpdateSalarioMinimo(769.2, 820, _LogVersao)

        'ACTUALZIA TABELA DE REDUCAO DO IRS
        'Temp - Para saber quem tem estas taxas de redução
        Dim DictReducaoTaxa As New Dictionary(Of Integer, Integer)
        DictReducaoTaxa.Add(50, 100)
        DictReducaoTaxa.Add(40, 75)
        DictReducaoTaxa.Add(30, 50)
        DictReducaoTaxa.Add(20, 25)

        Dim msnLOG As New List(Of String)
        ' Collects everyone with a non-zero value before any update, so the log keeps the values
        ' as they were before the change. Each entry reads like PK_Pessoal:12,IRS:50, and entries
        ' are joined with semicolons.
        SqlVersao = "SELECT PK_Pessoal, irsjovemreducao FROM Pessoal WHERE (ISNULL(irsjovemreducao,0) <> 0)"
        dt = SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, SqlVersao, SQL.EmptyParam)
        For Each row As DataRow In dt.Rows
            msnLOG.Add("PK_Pessoal:" & DataRows.Try(row, "PK_Pessoal", 0) & ",IRS:" & DataRows.Try(row, "irsjovemreducao", 0))
        Next


        ' Both the log insert and the remapping run only when someone has a non-zero value. With
        ' no one, D_LOG gets no empty entry.
        If msnLOG.Count > 0 Then
            SqlVersao = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (2024, '" & Me._LogVersao & "', '" & String.Join(";", msnLOG) & "', GETDATE(), '" & Me._LogVersao & "', GETDATE(), '" & Me._LogVersao & "') "
            SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, SqlVersao, SQL.EmptyParam)

            For Each PkPessoa As Integer In DictReducaoTaxa.Keys
                ' Matches on the old value alone, so a row holding a value that is not a key, such
                ' as 10, is left unchanged.
                SqlVersao = "UPDATE Pessoal SET irsjovemreducao = " & DictReducaoTaxa.Item(PkPessoa) & " WHERE irsjovemreducao = " & PkPessoa & ""
                SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, SqlVersao, SQL.EmptyParam)
            Next
        End If

        'ACTUALZIA TABELA DE VENCIMENTOS BASE RETROATIVOS AS ALTERACOES POSTERIORES
        Me.CriaCampo("AnosAnteriores", "VencimentosBaseRetroAltPosRemun", "BIT NULL", "1")

        ' The renames must come before the two CriaCampo calls that follow. They free the original
        ' names and keep the existing values under the AA-suffixed columns, and the original names
        ' are then recreated with "0" as the default.
        Me.AlteraNomeCampoNaTabela("VencimentosBase", "AnoInicioRetroativoAltPosRemun", "AnoInicioRetroativoAltPosRemunAA")
        Me.AlteraNomeCampoNaTabela("VencimentosBase", "MesInicioRetroativoAltPosRemun", "MesInicioRetroativoAltPosRemunAA")
        Me.CriaCampo("AnoInicioRetroativoAltPosRemun", "VencimentosBase", "INT NULL", "0")
        Me.CriaCampo("MesInicioRetroativoAltPosRemun", "VencimentosBase", "INT NULL", "0")

    End Sub
    ''' <summary>
    ''' Cria ou altera valor da tabela: Escaoes e VAlor na Remuneração - 
    ''' </summary>
    Private Sub UpdateSalarioMinimo(ValorAntigo As Double, ValorNovo As Double, UtilizadorLOG As String)
        ' Works in two passes: Pessoal, then Escaloes. Each pass reads the affected rows, logs
        ' their old values to D_LOG and then updates them. Replace swaps a decimal comma for a
        ' point, so the number stays valid in the SQL text under a comma-decimal culture: 769.2
        ' formatted as 769,2 becomes 769.2.
        Dim StrSql As String = "SELECT PK_Pessoal, RemuneracaoTransitoria FROM Pessoal WHERE (RemuneracaoTransitoria > 0) AND (RemuneracaoTransitoria < " & Replace(ValorNovo, ",", ".") & ") AND (Activo <> 0) "
        Dim dtTemp As DataTable = SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.EmptyParam)

        Dim txtTEMP As String = ""
        ' Builds one "PK:n, Remun:x;" entry per row. Rows at 0, below 0, or already at or above
        ' the new value are excluded by the WHERE clause.
        For Each rowTemp As DataRow In dtTemp.Rows
            Dim pkPessoa As Integer = DataRows.Try(rowTemp, "PK_Pessoal", 0)
            Dim remuneracao As Double = DataRows.Try(rowTemp, "RemuneracaoTransitoria", 0.0)


            txtTEMP = txtTEMP & "PK:" & pkPessoa & ", Remun:" & remuneracao & ";"
        Next
        ' Logs only when the select found rows. The insert has to precede the UPDATE, because
        ' after it the old remunerations are gone.
        If Trim(txtTEMP) <> "" Then
            StrSql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            StrSql = StrSql & "VALUES (2023, 'ATUALIZACAO SALARIO MINIMO " & ValorNovo & " PESSOAL', '" & txtTEMP & "', NULL, GETDATE(), '" & UtilizadorLOG & "', GETDATE(), '" & UtilizadorLOG & "')"

            SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.EmptyParam)
        End If
        ' Uses the same filter as the select, so exactly the logged rows are raised. With 820 as
        ' the new value, a person at 800 becomes 820, while persons at 0 or at 850 stay as they
        ' are.
        StrSql = "UPDATE Pessoal SET RemuneracaoTransitoria = " & Replace(ValorNovo, ",", ".") & " WHERE (RemuneracaoTransitoria > 0) AND (RemuneracaoTransitoria < " & Replace(ValorNovo, ",", ".") & ") AND (Activo <> 0)"
        SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.EmptyParam)

        ' Clears the buffer so the second log row lists only Escaloes entries.
        txtTEMP = ""
        ' Matches the old value exactly. With old 769.2 and new 820, a step at 769.2 moves to 820,
        ' but a step at 780 is left unchanged.
        StrSql = "SELECT PK_Escaloes, Vencimento FROM Escaloes WHERE (Vencimento = " & Replace(ValorAntigo, ",", ".") & ") "
        dtTemp = SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.EmptyParam)

        For Each rowTemp As DataRow In dtTemp.Rows
            Dim pkPessoa As Integer = DataRows.Try(rowTemp, "PK_Escaloes", 0)
            Dim remuneracao As Double = DataRows.Try(rowTemp, "Vencimento", 0.0)

            txtTEMP = txtTEMP & "PK:" & pkPessoa & ", Remun:" & remuneracao & ";"
        Next
        ' As in the first pass, the old Escaloes values are logged only if some row matched.
        If Trim(txtTEMP) <> "" Then
            StrSql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            StrSql = StrSql & "VALUES (2023, 'ATUALIZACAO SALARIO MINIMO " & ValorNovo & " ESCALOES', '" & txtTEMP & "', NULL, GETDATE(), '" & UtilizadorLOG & "', GETDATE(), '" & UtilizadorLOG & "')"

            SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.EmptyParam)
        End If

        ' Uses the same equality filter as the select above, so exactly the logged steps are
        ' changed.
        StrSql = "UPDATE Escaloes SET Vencimento = " & Replace(ValorNovo, ",", ".") & " WHERE (Vencimento = " & Replace(ValorAntigo, ",", ".") & ") "
        SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, StrSql, SQL.EmptyParam)


    End Sub


End Class
End Namespace
