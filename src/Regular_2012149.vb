' Upgrades a school database by backing up eight grade tables and then adding copied grade
' columns, filled from the D_TabelaAvaliacaoQuantitativaQualitativa lookup table. Run passes the
' school key to the inherited MotherRun. ChildRun works in a fixed order: it takes the backups
' first, so every later ALTER and UPDATE acts on tables that already have a snapshot. Each target
' gets a value column, a description column and a BIT flag, created through the inherited
' CriaCampo and filled by one UPDATE joined on a foreign key into the lookup table. Every UPDATE
' also stamps ModifiedOn and ModifiedBy, with the user supplied by ModifiedByParam.
Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' The shared run logic comes from RegularHelper and the update contract from IUpdateBD; the
''' Version string and the backup-table suffix both carry the same 2012149 identifier.
''' </summary>
Friend Class Regular_2012149 : Inherits RegularHelper : Implements IUpdateBD

    ''' <summary>
    ''' Names the database item this update targets; the backup copies in ChildRun pass the same
    ''' User item explicitly.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.[Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.[Shared].BdItem.User
        End Get
    End Property

    ''' <summary>
    ''' A constant timestamp reported through IUpdateBD, identical on every run.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return #2014-02-19 11:00:00#
        End Get
    End Property

    ''' <summary>
    ''' Hands the school key to the inherited MotherRun; none of ChildRun's statements use pkEscola,
    ''' so the UPDATEs touch every matching row in each table.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Private Function ModifiedByParam() As List(Of SqlClient.SqlParameter)
        Return New List(Of SqlClient.SqlParameter) From {New SqlClient.SqlParameter("@ModifiedBy", If(By(), String.Empty))}
    End Function

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Passed as the timeout argument to every UPDATE below; the backup SELECT INTO statements
        ' are issued without it.
        Dim CommandTimeOut = 120
        ' Lists every table whose columns are altered or rewritten further down, so each one is
        ' snapshotted before any change.
        Dim tabelas = {"M_LinhaMatriculaNotas", "M_AdicaoCurriculoAluno", "M_LinhaMatriculaNotasIntercalares", "P_ProfessorSintesesAvaliacao", "P_ProfessorSintesesAvaliacaoIntercalar", "P_ProfessorSintesesDominiosAvaliacao", "P_ProfessorSintesesDominiosAvaliacaoIntercalar", "M_MatriculaNotasApagadas"}

        For Each tabela In tabelas

            ' For example, M_AdicaoCurriculoAluno becomes
            ' tmp_M_AdicaoCurriculoAluno_vRegular2012149, so each source table maps to one backup
            ' name.
            Dim tmp = $"tmp_{tabela}_vRegular2012149"

            ' SELECT INTO creates its target and fails if the target already exists. This check
            ' lets a rerun continue and keeps the first snapshot instead of overwriting it with
            ' half-migrated data.
            If Not VerificaExisteTabela(tmp) Then

                SQL.X(InovarMais.Core.[Shared].BdItem.User, $"SELECT * INTO dbo.{tmp} FROM {tabela}", SQL.EmptyParam)

            End If
        Next

        ' Handles three periods. For index 2 it creates Nota2P, Nota2PDescricao and Nota2PPositiva
        ' on M_LinhaMatriculaNotas and fills them through
        ' FK_AvaliacaoQuantitativaQualitativa2Periodo.
        For index As Integer = 1 To 3
            Dim campos_qualiP = Tuple.Create($"Nota{index}P", "VARCHAR(50)")
            Dim campos_qualiPDescricao = Tuple.Create($"Nota{index}PDescricao", "VARCHAR(250)")
            Dim campos_qualiPPositiva = Tuple.Create($"Nota{index}PPositiva", "BIT")
            ' The UPDATE for a period runs only when all three CriaCampo calls return True. A
            ' False result skips the remaining columns and the fill for that index, and the loop
            ' moves on to the next period.
            If Not CriaCampo(campos_qualiP.Item1, "M_LinhaMatriculaNotas", campos_qualiP.Item2) Then Continue For
            If Not CriaCampo(campos_qualiPDescricao.Item1, "M_LinhaMatriculaNotas", campos_qualiPDescricao.Item2) Then Continue For
            If Not CriaCampo(campos_qualiPPositiva.Item1, "M_LinhaMatriculaNotas", campos_qualiPPositiva.Item2) Then Continue For
            ' UPDATE with FROM/JOIN changes only rows whose foreign key matches a lookup row; rows
            ' with a null or unmatched key keep NULL in the new columns. The description falls
            ' back to Valor: a lookup row with Descricao NULL or '' and Valor 'Bom' writes 'Bom'
            ' into both Nota1P and Nota1PDescricao.
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, $"UPDATE M_LinhaMatriculaNotas SET {campos_qualiP.Item1} = Valor, {campos_qualiPPositiva.Item1} = NotaPositiva, {campos_qualiPDescricao.Item1} = CASE WHEN (ISNULL(Descricao, '') = '') THEN Valor ELSE Descricao END, ModifiedOn = GETDATE(), ModifiedBy = @ModifiedBy FROM D_TabelaAvaliacaoQuantitativaQualitativa JOIN M_LinhaMatriculaNotas ON PK_TabelaAvaliacaoQuantitativaQualitativa = FK_AvaliacaoQuantitativaQualitativa{index}Periodo", CommandTimeOut, ModifiedByParam())
        Next
        ' Same three-column pattern for proposed grades (NotaProposta1P to NotaProposta3P), joined
        ' through FK_PropostaAvaliacao{index}Periodo instead.
        For index As Integer = 1 To 3
            Dim campos_qualiP = Tuple.Create($"NotaProposta{index}P", "VARCHAR(50)")
            Dim campos_qualiPDescricao = Tuple.Create($"NotaProposta{index}PDescricao", "VARCHAR(250)")
            Dim campos_qualiPPositiva = Tuple.Create($"NotaProposta{index}PPositiva", "BIT")
            If Not CriaCampo(campos_qualiP.Item1, "M_LinhaMatriculaNotas", campos_qualiP.Item2) Then Continue For
            If Not CriaCampo(campos_qualiPDescricao.Item1, "M_LinhaMatriculaNotas", campos_qualiPDescricao.Item2) Then Continue For
            If Not CriaCampo(campos_qualiPPositiva.Item1, "M_LinhaMatriculaNotas", campos_qualiPPositiva.Item2) Then Continue For
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, $"UPDATE M_LinhaMatriculaNotas SET {campos_qualiP.Item1} = Valor, {campos_qualiPPositiva.Item1} = NotaPositiva, {campos_qualiPDescricao.Item1} = CASE WHEN (ISNULL(Descricao, '') = '') THEN Valor ELSE Descricao END, ModifiedOn = GETDATE(), ModifiedBy = @ModifiedBy FROM D_TabelaAvaliacaoQuantitativaQualitativa JOIN M_LinhaMatriculaNotas ON PK_TabelaAvaliacaoQuantitativaQualitativa = FK_PropostaAvaliacao{index}Periodo", CommandTimeOut, ModifiedByParam())
        Next


        ' Adds the same Nota{index}P column set to M_AdicaoCurriculoAluno with inline names,
        ' joined through FK_AvaliacaoQuantitativaQualitativa{index}Periodo.
        For index As Integer = 1 To 3
            If Not CriaCampo($"Nota{index}P", "M_AdicaoCurriculoAluno", "VARCHAR(50)") Then Continue For
            If Not CriaCampo($"Nota{index}PDescricao", "M_AdicaoCurriculoAluno", "VARCHAR(250)") Then Continue For
            If Not CriaCampo($"Nota{index}PPositiva", "M_AdicaoCurriculoAluno", "BIT") Then Continue For
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, $"UPDATE M_AdicaoCurriculoAluno SET Nota{index}P = Valor, Nota{index}PDescricao = CASE WHEN (ISNULL(Descricao, '') = '') THEN Valor ELSE Descricao END, Nota{index}PPositiva = NotaPositiva, ModifiedBy = @ModifiedBy, ModifiedOn = GETDATE() FROM M_AdicaoCurriculoAluno JOIN D_TabelaAvaliacaoQuantitativaQualitativa ON FK_AvaliacaoQuantitativaQualitativa{index}Periodo = PK_TabelaAvaliacaoQuantitativaQualitativa", CommandTimeOut, ModifiedByParam())
        Next

        ' Interim counterpart on the same table: the columns carry an Intercalar infix
        ' (Nota1PIntercalar, Nota1PIntercalarDescricao, Nota1PIntercalarPositiva), and the join
        ' uses FK_Avaliacao{index}PeriodoIntercalar.
        For index As Integer = 1 To 3
            If Not CriaCampo($"Nota{index}PIntercalar", "M_AdicaoCurriculoAluno", "VARCHAR(50)") Then Continue For
            If Not CriaCampo($"Nota{index}PIntercalarDescricao", "M_AdicaoCurriculoAluno", "VARCHAR(250)") Then Continue For
            If Not CriaCampo($"Nota{index}PIntercalarPositiva", "M_AdicaoCurriculoAluno", "BIT") Then Continue For
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, $"UPDATE M_AdicaoCurriculoAluno SET Nota{index}PIntercalar = Valor, Nota{index}PIntercalarDescricao = CASE WHEN (ISNULL(Descricao, '') = '') THEN Valor ELSE Descricao END, Nota{index}PIntercalarPositiva = NotaPositiva, ModifiedBy = @ModifiedBy, ModifiedOn = GETDATE() FROM M_AdicaoCurriculoAluno JOIN D_TabelaAvaliacaoQuantitativaQualitativa ON FK_Avaliacao{index}PeriodoIntercalar = PK_TabelaAvaliacaoQuantitativaQualitativa", CommandTimeOut, ModifiedByParam())
        Next


        ' Same column names as on M_LinhaMatriculaNotas, but this table joins through
        ' FK_AvaliacaoQualitativa{index}Periodo.
        For index As Integer = 1 To 3
            Dim campos_qualiP = Tuple.Create($"Nota{index}P", "VARCHAR(50)")
            Dim campos_qualiPDescricao = Tuple.Create($"Nota{index}PDescricao", "VARCHAR(250)")
            Dim campos_qualiPPositiva = Tuple.Create($"Nota{index}PPositiva", "BIT")
            If Not CriaCampo(campos_qualiP.Item1, "M_LinhaMatriculaNotasIntercalares", campos_qualiP.Item2) Then Continue For
            If Not CriaCampo(campos_qualiPDescricao.Item1, "M_LinhaMatriculaNotasIntercalares", campos_qualiPDescricao.Item2) Then Continue For
            If Not CriaCampo(campos_qualiPPositiva.Item1, "M_LinhaMatriculaNotasIntercalares", campos_qualiPPositiva.Item2) Then Continue For
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, $"UPDATE M_LinhaMatriculaNotasIntercalares SET {campos_qualiP.Item1} = Valor, {campos_qualiPPositiva.Item1} = NotaPositiva, {campos_qualiPDescricao.Item1} = CASE WHEN (ISNULL(Descricao, '') = '') THEN Valor ELSE Descricao END, ModifiedOn = GETDATE(), ModifiedBy = @ModifiedBy FROM D_TabelaAvaliacaoQuantitativaQualitativa JOIN M_LinhaMatriculaNotasIntercalares ON PK_TabelaAvaliacaoQuantitativaQualitativa = FK_AvaliacaoQualitativa{index}Periodo", CommandTimeOut, ModifiedByParam())
        Next

        ' Proposed-grade columns for the interim table, joined through
        ' FK_PropostaAvaliacao{index}Periodo like the non-interim proposals.
        For index As Integer = 1 To 3
            Dim campos_qualiP = Tuple.Create($"NotaProposta{index}P", "VARCHAR(50)")
            Dim campos_qualiPDescricao = Tuple.Create($"NotaProposta{index}PDescricao", "VARCHAR(250)")
            Dim campos_qualiPPositiva = Tuple.Create($"NotaProposta{index}PPositiva", "BIT")
            If Not CriaCampo(campos_qualiP.Item1, "M_LinhaMatriculaNotasIntercalares", campos_qualiP.Item2) Then Continue For
            If Not CriaCampo(campos_qualiPDescricao.Item1, "M_LinhaMatriculaNotasIntercalares", campos_qualiPDescricao.Item2) Then Continue For
            If Not CriaCampo(campos_qualiPPositiva.Item1, "M_LinhaMatriculaNotasIntercalares", campos_qualiPPositiva.Item2) Then Continue For
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, $"UPDATE M_LinhaMatriculaNotasIntercalares SET {campos_qualiP.Item1} = Valor, {campos_qualiPPositiva.Item1} = NotaPositiva, {campos_qualiPDescricao.Item1} = CASE WHEN (ISNULL(Descricao, '') = '') THEN Valor ELSE Descricao END, ModifiedOn = GETDATE(), ModifiedBy = @ModifiedBy FROM D_TabelaAvaliacaoQuantitativaQualitativa JOIN M_LinhaMatriculaNotasIntercalares ON PK_TabelaAvaliacaoQuantitativaQualitativa = FK_PropostaAvaliacao{index}Periodo", CommandTimeOut, ModifiedByParam())
        Next

        ' acrescentar actualização nos Painéis do Professor


        If CriaCampo("Nota", "P_ProfessorSintesesAvaliacao", "VARCHAR(50)") Then
            ' As in the loops, the fill runs only when all three columns report True.
            If CriaCampo("NotaDescricao", "P_ProfessorSintesesAvaliacao", "VARCHAR(250)") Then
                If CriaCampo("NotaPositiva", "P_ProfessorSintesesAvaliacao", "BIT") Then
                    ' Here the new column is named exactly NotaPositiva, the same as the lookup
                    ' column, so the source is qualified through the alias N to keep the reference
                    ' unambiguous. The M_ tables avoid this because their new columns carry a
                    ' period number.
                    SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "UPDATE P_ProfessorSintesesAvaliacao SET Nota = Valor, NotaPositiva = N.NotaPositiva, NotaDescricao = CASE WHEN (ISNULL(Descricao, '') = '') THEN Valor ELSE Descricao END, ModifiedOn = GETDATE(), ModifiedBy = @ModifiedBy FROM D_TabelaAvaliacaoQuantitativaQualitativa N JOIN P_ProfessorSintesesAvaliacao ON PK_TabelaAvaliacaoQuantitativaQualitativa = FK_Avaliacao", CommandTimeOut, ModifiedByParam())
                End If
            End If
        End If

        ' Same single-column set and FK_Avaliacao join, applied to the interim synthesis table.
        If CriaCampo("Nota", "P_ProfessorSintesesAvaliacaoIntercalar", "VARCHAR(50)") Then
            If CriaCampo("NotaDescricao", "P_ProfessorSintesesAvaliacaoIntercalar", "VARCHAR(250)") Then
                If CriaCampo("NotaPositiva", "P_ProfessorSintesesAvaliacaoIntercalar", "BIT") Then
                    SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "UPDATE P_ProfessorSintesesAvaliacaoIntercalar SET Nota = Valor, NotaPositiva = N.NotaPositiva, NotaDescricao = CASE WHEN (ISNULL(Descricao, '') = '') THEN Valor ELSE Descricao END, ModifiedOn = GETDATE(), ModifiedBy = @ModifiedBy FROM D_TabelaAvaliacaoQuantitativaQualitativa N JOIN P_ProfessorSintesesAvaliacaoIntercalar ON PK_TabelaAvaliacaoQuantitativaQualitativa = FK_Avaliacao", CommandTimeOut, ModifiedByParam())
                End If
            End If
        End If

        ' Same pattern for the domain synthesis table, again joined through FK_Avaliacao.
        If CriaCampo("Nota", "P_ProfessorSintesesDominiosAvaliacao", "VARCHAR(50)") Then
            If CriaCampo("NotaDescricao", "P_ProfessorSintesesDominiosAvaliacao", "VARCHAR(250)") Then
                If CriaCampo("NotaPositiva", "P_ProfessorSintesesDominiosAvaliacao", "BIT") Then
                    SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "UPDATE P_ProfessorSintesesDominiosAvaliacao SET Nota = Valor, NotaPositiva = N.NotaPositiva, NotaDescricao = CASE WHEN (ISNULL(Descricao, '') = '') THEN Valor ELSE Descricao END, ModifiedOn = GETDATE(), ModifiedBy = @ModifiedBy FROM D_TabelaAvaliacaoQuantitativaQualitativa N JOIN P_ProfessorSintesesDominiosAvaliacao ON PK_TabelaAvaliacaoQuantitativaQualitativa = FK_Avaliacao", CommandTimeOut, ModifiedByParam())
                End If
            End If
        End If

        ' Interim domain synthesis table, the last of the four professor tables, with the
        ' identical nested checks and statement.
        If CriaCampo("Nota", "P_ProfessorSintesesDominiosAvaliacaoIntercalar", "VARCHAR(50)") Then
            If CriaCampo("NotaDescricao", "P_ProfessorSintesesDominiosAvaliacaoIntercalar", "VARCHAR(250)") Then
                If CriaCampo("NotaPositiva", "P_ProfessorSintesesDominiosAvaliacaoIntercalar", "BIT") Then
                    SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, "UPDATE P_ProfessorSintesesDominiosAvaliacaoIntercalar SET Nota = Valor, NotaPositiva = N.NotaPositiva, NotaDescricao = CASE WHEN (ISNULL(Descricao, '') = '') THEN Valor ELSE Descricao END, ModifiedOn = GETDATE(), ModifiedBy = @ModifiedBy FROM D_TabelaAvaliacaoQuantitativaQualitativa N JOIN P_ProfessorSintesesDominiosAvaliacaoIntercalar ON PK_TabelaAvaliacaoQuantitativaQualitativa = FK_Avaliacao", CommandTimeOut, ModifiedByParam())
                End If
            End If
        End If

        ' Gives M_MatriculaNotasApagadas the same per-period columns as M_LinhaMatriculaNotas,
        ' with the same join keys, so both tables end up with matching column names.
        For index As Integer = 1 To 3
            Dim campos_qualiP = Tuple.Create($"Nota{index}P", "VARCHAR(50)")
            Dim campos_qualiPDescricao = Tuple.Create($"Nota{index}PDescricao", "VARCHAR(250)")
            Dim campos_qualiPPositiva = Tuple.Create($"Nota{index}PPositiva", "BIT")
            If Not CriaCampo(campos_qualiP.Item1, "M_MatriculaNotasApagadas", campos_qualiP.Item2) Then Continue For
            If Not CriaCampo(campos_qualiPDescricao.Item1, "M_MatriculaNotasApagadas", campos_qualiPDescricao.Item2) Then Continue For
            If Not CriaCampo(campos_qualiPPositiva.Item1, "M_MatriculaNotasApagadas", campos_qualiPPositiva.Item2) Then Continue For
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, $"UPDATE M_MatriculaNotasApagadas SET {campos_qualiP.Item1} = Valor, {campos_qualiPPositiva.Item1} = NotaPositiva, {campos_qualiPDescricao.Item1} = CASE WHEN (ISNULL(Descricao, '') = '') THEN Valor ELSE Descricao END, ModifiedOn = GETDATE(), ModifiedBy = @ModifiedBy FROM D_TabelaAvaliacaoQuantitativaQualitativa JOIN M_MatriculaNotasApagadas ON PK_TabelaAvaliacaoQuantitativaQualitativa = FK_AvaliacaoQuantitativaQualitativa{index}Periodo", CommandTimeOut, ModifiedByParam())
        Next
        ' Proposed-grade columns on the same table, joined through
        ' FK_PropostaAvaliacao{index}Periodo.
        For index As Integer = 1 To 3
            Dim campos_qualiP = Tuple.Create($"NotaProposta{index}P", "VARCHAR(50)")
            Dim campos_qualiPDescricao = Tuple.Create($"NotaProposta{index}PDescricao", "VARCHAR(250)")
            Dim campos_qualiPPositiva = Tuple.Create($"NotaProposta{index}PPositiva", "BIT")
            If Not CriaCampo(campos_qualiP.Item1, "M_MatriculaNotasApagadas", campos_qualiP.Item2) Then Continue For
            If Not CriaCampo(campos_qualiPDescricao.Item1, "M_MatriculaNotasApagadas", campos_qualiPDescricao.Item2) Then Continue For
            If Not CriaCampo(campos_qualiPPositiva.Item1, "M_MatriculaNotasApagadas", campos_qualiPPositiva.Item2) Then Continue For
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Basico, $"UPDATE M_MatriculaNotasApagadas SET {campos_qualiP.Item1} = Valor, {campos_qualiPPositiva.Item1} = NotaPositiva, {campos_qualiPDescricao.Item1} = CASE WHEN (ISNULL(Descricao, '') = '') THEN Valor ELSE Descricao END, ModifiedOn = GETDATE(), ModifiedBy = @ModifiedBy FROM D_TabelaAvaliacaoQuantitativaQualitativa JOIN M_MatriculaNotasApagadas ON PK_TabelaAvaliacaoQuantitativaQualitativa = FK_PropostaAvaliacao{index}Periodo", CommandTimeOut, ModifiedByParam())
        Next


    End Sub
    ''' <summary>
    ''' Returns the identifier that also appears in the class name and the backup-table suffix.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.149"
    End Function
End Class
End Namespace
