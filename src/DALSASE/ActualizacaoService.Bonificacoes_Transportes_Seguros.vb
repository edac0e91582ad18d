' Seeds lookup and reference rows and backfills derived columns, each method building SQL text and
' sending it through GetDataSet or ExecuteSQL. Every write goes to the Gallerex provider, while
' D_Escola and D_NomeAnoEscolar are read from Ident. Inserted rows get GETDATE() for both
' timestamps and the same fixed user string for both author columns. The methods share no fields;
' the only call between them is ColocaEscaloesNiveisFaltam using DaIDEscalao, which needs each
' tier's INSERT to have run before its lookup. No method checks for existing rows, so calling a
' seeding method again adds its whole set again.
Imports LorroTix.SubSonicHelper
Imports LorroTix.SubSonicHelper.ConnString
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.BLL.Objects
Imports InovarMais.BLL.Objects.ASE
Imports LorroTix.DALSASE

Namespace LorroTix.DALSASE
Partial Friend Class ActualizacaoService

    ''' <summary>
    ''' Creates five zero-valued bonus rows for each tier and each school year that the in-memory
    ''' map places at that tier's teaching level, issuing one INSERT per row.
    ''' </summary>
    Private Sub CriaBonificacoesEscaloesIniciais()

        Dim SQL As String = ""

        SQL = "SELECT * FROM S_Escaloes "

        ' Every S_Escaloes row is read, so tiers that already have bonus rows are processed again
        ' as well.
        Dim ds As DataSet = GetDataSet(SubsonicProviderHelpers.Gallerex, SQL)


        ' Maps school-year keys (first column) to teaching-level keys (second column); it is the
        ' only link this method uses between a tier's level and its years.
        Dim dtBonificacao As New DataTable

        dtBonificacao.Columns.Add("PK_NomeAnoEscolar", GetType(Integer))
        dtBonificacao.Columns.Add("FK_NivelEnsino", GetType(Integer))
        dtBonificacao.AcceptChanges()

        dtBonificacao.Rows.Add(1, 1)
        dtBonificacao.Rows.Add(2, 1)
        dtBonificacao.Rows.Add(3, 1)
        dtBonificacao.Rows.Add(5, 2)
        dtBonificacao.Rows.Add(6, 2)
        dtBonificacao.Rows.Add(7, 2)
        dtBonificacao.Rows.Add(8, 2)
        dtBonificacao.Rows.Add(9, 3)
        dtBonificacao.Rows.Add(10, 3)
        dtBonificacao.Rows.Add(11, 4)
        dtBonificacao.Rows.Add(12, 4)
        dtBonificacao.Rows.Add(13, 4)
        dtBonificacao.Rows.Add(14, 5)
        dtBonificacao.Rows.Add(15, 5)
        dtBonificacao.Rows.Add(16, 5)
        dtBonificacao.AcceptChanges()

        ' A tier whose FK_NivelEnsino is null makes CInt throw before any of its rows are written,
        ' and rows already inserted for earlier tiers stay in place.
        For Each dr As DataRow In ds.Tables(0).Rows

            ' For example, a tier at level 2 matches years 5, 6, 7 and 8, giving 4 × 5 = 20
            ' INSERTs; a level absent from the map matches nothing and that tier gets no rows.
            For Each d As DataRow In dtBonificacao.Select("FK_NivelEnsino = " & CInt(dr("FK_NivelEnsino")).ToString & "")
                ' Bonus keys 1 to 5 are written for each tier and year pair, all with Valor 0.
                For i As Integer = 1 To 5

                    SQL = "INSERT INTO S_BonificacoesEscaloes (FK_Escalao, FK_Ano, FK_Bonificacao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (" & dr("PK_Escalao") & ", " & d("PK_NomeAnoEscolar") & ", " & i & ", 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA')"
                    ExecuteSQL(SubsonicProviderHelpers.Gallerex, SQL)

                Next
            Next

        Next

    End Sub

    ''' <summary>
    ''' Inserts a fixed list of reason descriptions into D_Alineas for school 1, one INSERT per
    ''' entry, in list order.
    ''' </summary>
    Private Sub CriaAlineasIniciais()

        Dim SQL As String = ""
        Dim Lista As New List(Of String)

        ' Each entry is "description#flag"; the part after '#' goes into PodeApagar, and a
        ' description must not itself contain '#', or Split would move part of it into the flag
        ' position.
        Lista.Add("Falta Certidão Matrícula Irmão/Irma#1")

        Lista.Add("Falta Decl. Anual Rendimentos Pai#1")
        Lista.Add("Falta Decl. Anual Rendimentos Mãe#1")
        Lista.Add("Falta Recibo Vencimento Pai#1")
        Lista.Add("Falta Recibo Vencimento Mãe#1")
        Lista.Add("Falta Recibo Vencimento Padrasto / Madrasta#1")
        Lista.Add("Falta Declaração Rendimentos Padrasto / Madrasta#1")
        Lista.Add("Falta Declaração Rendimentos Avô#1")
        Lista.Add("Falta Declaração Rendimentos Avó#1")

        Lista.Add("Falta Decl. Segurança Social Pai#1")
        Lista.Add("Falta Decl. Segurança Social Mãe#1")
        Lista.Add("Falta Decl. de Desemprego Pai#1")
        Lista.Add("Falta Decl. de Desemprego Mãe#1")
        Lista.Add("Falta Mod.3 de IRS#1")
        Lista.Add("Falta Assinatura Aluno/Enc.Ed.#1")
        Lista.Add("Falta Documento do Poder Paternal#1")
        Lista.Add("Falta Documento Centro Emprego Irmão/Irmã#1")

        Lista.Add("Faltam Anexos do Modelo 3 de IRS#1")
        Lista.Add("Falta Declaração Rendimentos pela Companhia de Seguros#1")
        Lista.Add("Falta certidão negativa de IRS#1")
        Lista.Add("Falta Decl. de Pensão de Alimentos#1")
        Lista.Add("Falta Decl. Segurança Social de Outros Abonos#1")
        Lista.Add("Falta de Documentos solicitados conforme ofício da Escola#1")

        ' These two entries carry flag 0 while all the others carry 1.
        Lista.Add("Atribuição de Bolsa de Mérito#0")
        Lista.Add("Alteração Manual do Escalão#0")


        For i As Integer = 0 To Lista.Count - 1

            ' dados(0) is the description and dados(1) the flag; the flag is placed in the SQL
            ' unquoted, so it must stay numeric.
            Dim dados() As String = Split(Lista.Item(i), "#")

            SQL = "INSERT INTO D_Alineas (FK_Escola, DescricaoAlinea, PodeApagar, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, '" & dados(0) & "', " & dados(1) & ", GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA')"
            ExecuteSQL(SubsonicProviderHelpers.Gallerex, SQL)
        Next

    End Sub


    ''' <summary>
    ''' Adds the ten standard tiers, and their zero-valued bonus rows, for every teaching level in
    ''' D_NomeAnoEscolar that has no tier in S_Escaloes. It repeats this for each school year
    ''' already present there. The method only runs when the first D_Escola row's FK_DRE is 6 or 7.
    ''' </summary>
    Private Sub ColocaEscaloesNiveisFaltam()

        Dim SQL As String = ""
        ' Starting the list with -1 keeps the NOT IN clause valid when S_Escaloes is empty: no
        ' rows give "(-1)", levels 1 and 2 give "(-1, 1, 2)".
        Dim FiltroNiveis As String = "(-1"
        Dim ListaAnos As New List(Of Integer)
        Dim ListaEscaloes As New List(Of String)

        SQL = "SELECT FK_DRE FROM D_Escola"
        Dim ds = GetDataSet(SubsonicProviderHelpers.Ident, SQL)

        ' An empty D_Escola leaves DRE at 0, which fails the check below and ends the method.
        Dim DRE As Integer = 0

        If ds.Tables(0).Rows.Count > 0 Then
            DRE = ds.Tables(0).Rows(0).Try("FK_DRE", 0)
        End If

        If Not {6, 7}.Contains(DRE) Then Exit Sub

        ' Tier entries are "abbreviation#description#order#flag", split into the Abreviatura,
        ' Descricao, Ordem and EscalaoParaDeficientes columns.
        ListaEscaloes.Add("I#Escalão I#1#0")
        ListaEscaloes.Add("II#Escalão II#2#0")
        ListaEscaloes.Add("III#Escalão III#3#0")
        ListaEscaloes.Add("IV#Escalão IV#4#0")
        ListaEscaloes.Add("V#Escalão V#5#0")

        ' The second group continues the order numbers from 6 to 10 and sets
        ' EscalaoParaDeficientes to 1.
        ListaEscaloes.Add("I-NEE#Escalão I-NEE#6#1")
        ListaEscaloes.Add("II-NEE#Escalão II-NEE#7#1")
        ListaEscaloes.Add("III-NEE#Escalão III-NEE#8#1")
        ListaEscaloes.Add("IV-NEE#Escalão IV-NEE#9#1")
        ListaEscaloes.Add("V-NEE#Escalão V-NEE#10#1")

        ' Grouping yields each level and year pair once; the years are then collected without
        ' duplicates in ascending order.
        SQL = "SELECT FK_NivelEnsino, AnoLectivo FROM S_Escaloes GROUP BY FK_NivelEnsino, AnoLectivo ORDER BY AnoLectivo"
        Dim ds0 = GetDataSet(SubsonicProviderHelpers.Gallerex, SQL)

        For Each dr As DataRow In ds0.Tables(0).Rows
            FiltroNiveis &= ", " & CStr(dr("FK_NivelEnsino"))

            ' If S_Escaloes has no rows, ListaAnos stays empty and the loops below insert nothing,
            ' even when levels are missing.
            If Not ListaAnos.Contains(CInt(dr("AnoLectivo"))) Then
                ListaAnos.Add(CInt(dr("AnoLectivo")))
            End If
        Next

        FiltroNiveis &= ")"

        ' Levels are read from the Ident database while tiers live in Gallerex, so the filter list
        ' built above is what links the two.
        SQL = "SELECT FK_NivelEnsino FROM D_NomeAnoEscolar WHERE (FK_NivelEnsino NOT IN " & FiltroNiveis & ") GROUP BY FK_NivelEnsino"
        Dim ds1 = GetDataSet(SubsonicProviderHelpers.Ident, SQL)

        'Loop pelos niveis que nao estao atribuidos na S_escaloes
        For Each dr As DataRow In ds1.Tables(0).Rows
            ' For example, one missing level, two years and three school years at that level give
            ' 2 × 10 = 20 tier rows and 20 × 3 × 5 = 300 bonus rows.
            Dim VarIDNivel As Integer = CInt(dr("FK_NivelEnsino"))

            'Loop pelos anos para criar os escaloes para cada ano
            For a As Integer = 0 To ListaAnos.Count - 1

                'Loop aos escaloes a criar
                For e As Integer = 0 To ListaEscaloes.Count - 1

                    ' escaloes(2) and escaloes(3) are concatenated unquoted, so those fields must
                    ' stay numeric.
                    Dim escaloes() As String = Split(ListaEscaloes(e), "#")

                    SQL = "INSERT INTO S_Escaloes (FK_Escola, AnoLectivo, FK_NivelEnsino, Abreviatura, Descricao, LimiteMinimo, LimiteMaximo, Ordem, EscalaoParaDeficientes, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                    ' New tiers are created for school 1 with both limits set to 0.
                    SQL &= "VALUES(1, " & ListaAnos(a) & ", " & VarIDNivel & ", '" & escaloes(0) & "', '" & escaloes(1) & "', 0, 0 , " & escaloes(2) & ", " & escaloes(3) & ", GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA')"
                    ExecuteSQL(SubsonicProviderHelpers.Gallerex, SQL)


                    'Agora preencher D_BonificacoesEscaloes
                    Dim IDEscalao As Integer = DaIDEscalao(VarIDNivel, escaloes(0), ListaAnos(a))

                    ' When the lookup finds no tier, only this tier's bonus rows are skipped and
                    ' the loop moves on to the next tier.
                    If IDEscalao = 0 Then Continue For

                    ' The result depends only on VarIDNivel, so every tier and year of one level
                    ' receives the same set of school years.
                    SQL = "SELECT PK_NomeAnoEscolar FROM D_NomeAnoEscolar WHERE (FK_NivelEnsino = " & VarIDNivel & ") GROUP BY PK_NomeAnoEscolar"
                    Dim ds3 = GetDataSet(SubsonicProviderHelpers.Ident, SQL)

                    For Each dr3 As DataRow In ds3.Tables(0).Rows
                        ' As in the initial seeding, bonus keys 1 to 5 are written with Valor 0.
                        For i As Integer = 1 To 5

                            SQL = "INSERT INTO S_BonificacoesEscaloes (FK_Escalao, FK_Ano, FK_Bonificacao, Valor, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                            SQL &= "VALUES (" & IDEscalao & ", " & CInt(dr3("PK_NomeAnoEscolar")) & ", " & i & ", 0, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA')"
                            ExecuteSQL(SubsonicProviderHelpers.Gallerex, SQL)

                        Next
                    Next

                Next

            Next

        Next

    End Sub


    ''' <summary>
    ''' Returns the highest PK_Escalao matching the level, abbreviation and school year, or 0 when
    ''' none exists; callers treat 0 as "not found".
    ''' </summary>
    Private Function DaIDEscalao(IDNivel As Integer, Abreviatura As String, AnoLectivo As Integer) As Integer

        Dim varID As Integer
        Dim SQL As String = ""

        ' Single quotes in the abbreviation are doubled to keep the literal intact. Descending
        ' order puts the highest key first when several tiers share the same three values.
        SQL = "SELECT PK_Escalao FROM S_Escaloes WHERE (FK_NivelEnsino = " & IDNivel & ") AND (Abreviatura = '" & Replace(Abreviatura, "'", "''") & "') AND (AnoLectivo = " & AnoLectivo & ") GROUP BY PK_Escalao ORDER BY PK_Escalao DESC"
        Dim ds = GetDataSet(SubsonicProviderHelpers.Gallerex, SQL)

        ' No matching row and a null key both give 0.
        If ds.Tables(0).Rows.Count <> 0 Then
            If ds.Tables(0).Rows(0).Item(0) IsNot DBNull.Value Then
                varID = CInt(ds.Tables(0).Rows(0).Item(0))
            Else
                varID = 0
            End If
        Else
            varID = 0
        End If

        Return varID

    End Function


    ''' <summary>
    ''' Inserts four transport types with Cod_MISI 1 to 4, sending all the statements as one
    ''' semicolon-separated batch in a single ExecuteSQL call.
    ''' </summary>
    Private Sub CriaTiposTransportes()

        Dim SQL As String = ""

        SQL = "INSERT INTO T_TipoTransporte (Designacao, Cod_MISI, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('Carreira Pública', 1, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
        SQL &= "INSERT INTO T_TipoTransporte (Designacao, Cod_MISI, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('Autocarros ou Carrinhas de Aluguer', 2, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
        SQL &= "INSERT INTO T_TipoTransporte (Designacao, Cod_MISI, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('Táxis', 3, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
        SQL &= "INSERT INTO T_TipoTransporte (Designacao, Cod_MISI, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('Veículos Camarários', 4, GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA') "

        ExecuteSQL(SubsonicProviderHelpers.Gallerex, SQL)

    End Sub

    ''' <summary>
    ''' Inserts two pass types, Tipo 1 and 2, in one batched call.
    ''' </summary>
    Private Sub CriaTiposPasses()

        Dim SQL As String = ""

        SQL = "INSERT INTO T_TipoPasse (Tipo, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'PA', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
        SQL &= "INSERT INTO T_TipoPasse (Tipo, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (2, 'PM', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA') "

        ExecuteSQL(SubsonicProviderHelpers.Gallerex, SQL)

    End Sub

    ''' <summary>
    ''' Inserts six referral types with CodME 1 to 6 in one batched call.
    ''' </summary>
    Private Sub CriaTipoEncaminhamentoSeguro()

        Dim SQL As String = ""

        SQL = "INSERT INTO SE_TipoEncaminhamento (CodME, DescricaoEncaminhamento, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Hospital', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
        SQL &= "INSERT INTO SE_TipoEncaminhamento (CodME, DescricaoEncaminhamento, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (2, 'Centro de Saúde', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
        SQL &= "INSERT INTO SE_TipoEncaminhamento (CodME, DescricaoEncaminhamento, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (3, 'Clínica Particular', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
        SQL &= "INSERT INTO SE_TipoEncaminhamento (CodME, DescricaoEncaminhamento, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (4, 'Médico Particular', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
        SQL &= "INSERT INTO SE_TipoEncaminhamento (CodME, DescricaoEncaminhamento, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (5, 'Centro de Enfermagem', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
        SQL &= "INSERT INTO SE_TipoEncaminhamento (CodME, DescricaoEncaminhamento, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (6, 'Outro', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA') "

        ExecuteSQL(SubsonicProviderHelpers.Gallerex, SQL)

    End Sub

    ''' <summary>
    ''' Inserts eight expense-breakdown types in one batched call.
    ''' </summary>
    Private Sub CriaTipoDiscriminacaoDespesaRequisicaoSeguros()

        Dim SQL As String = ""

        SQL = "INSERT INTO SE_TipoDiscriminacaoDespesa (CodME, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'Transporte', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
        SQL &= "INSERT INTO SE_TipoDiscriminacaoDespesa (CodME, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (2, 'Hospital/Centro Saúde/Centro Enfermagem', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
        SQL &= "INSERT INTO SE_TipoDiscriminacaoDespesa (CodME, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (3, 'Farmácia', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
        SQL &= "INSERT INTO SE_TipoDiscriminacaoDespesa (CodME, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (4, 'Estomatologia', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
        SQL &= "INSERT INTO SE_TipoDiscriminacaoDespesa (CodME, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (5, 'Fisioterapia', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
        SQL &= "INSERT INTO SE_TipoDiscriminacaoDespesa (CodME, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (6, 'Médico/Clinica Privada', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
        SQL &= "INSERT INTO SE_TipoDiscriminacaoDespesa (CodME, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (7, 'Óculos', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA'); "
        ' The last entry uses CodME 99 rather than continuing the sequence after 7.
        SQL &= "INSERT INTO SE_TipoDiscriminacaoDespesa (CodME, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (99, 'Outras', GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA') "

        ExecuteSQL(SubsonicProviderHelpers.Gallerex, SQL)

    End Sub

    ''' <summary>
    ''' Recomputes AnoLectivo for every SE_Sinistro row from its DataHora and overwrites any value
    ''' already there, one UPDATE per row.
    ''' </summary>
    Private Sub ColocaAnoLectivoAcidentes()

        Dim SQL As String = "SELECT * FROM SE_Sinistro"

        Dim ds = GetDataSet(SubsonicProviderHelpers.Gallerex, SQL)
        For Each dr As DataRow In ds.Tables(0).Rows
            ' A null DataHora makes CStr throw, which stops the loop; rows updated before that
            ' point keep their new values.
            Dim DataSinistro As Date = CDateMinha(CStr(dr("DataHora")))
            Dim Anolectivo As Integer = 0

            ' September to December keep the calendar year and every other month takes the previous
            ' one, so a date in October 2020 gives 2020 and one in March 2021 gives 2020.
            Select Case DataSinistro.Month
                Case 9, 10, 11, 12
                    Anolectivo = DataSinistro.Year

                Case Else
                    Anolectivo = DataSinistro.Year - 1

            End Select

            ' Each row is matched by its PK_Sinistro, so only that record changes.
            SQL = "UPDATE SE_Sinistro SET AnoLectivo = " & Anolectivo & " WHERE (PK_Sinistro = " & CInt(dr("PK_Sinistro")) & ")"
            ExecuteSQL(SubsonicProviderHelpers.Gallerex, SQL)
        Next

    End Sub

    ''' <summary>
    ''' Inserts seven accident causes with CodME 1 to 7 in one batched call.
    ''' </summary>
    Private Sub CriaTipoAcidentesSeguros()

        ' The column list puts ModifiedOn before CreatedBy, and the values follow that same order.
        Dim SQL As String = "INSERT INTO SE_SinistroCausaAcidente (CausaAcidente, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Queda', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 1); "
        SQL &= "INSERT INTO SE_SinistroCausaAcidente (CausaAcidente, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Agressão Involuntária/Choque', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 2); "
        SQL &= "INSERT INTO SE_SinistroCausaAcidente (CausaAcidente, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Introdução de Corpos Estranhos', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 3); "
        SQL &= "INSERT INTO SE_SinistroCausaAcidente (CausaAcidente, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Manipulação de Objectos', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 4); "
        SQL &= "INSERT INTO SE_SinistroCausaAcidente (CausaAcidente, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Queimaduras/Intoxicação', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 5); "
        SQL &= "INSERT INTO SE_SinistroCausaAcidente (CausaAcidente, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Atropelamento', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 6); "
        SQL &= "INSERT INTO SE_SinistroCausaAcidente (CausaAcidente, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Outro', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 7) "
        ExecuteSQL(SubsonicProviderHelpers.Gallerex, SQL)

    End Sub

    ''' <summary>
    ''' Inserts ten injury locations with CodME 1 to 10 in one batched call, using the same column
    ''' order as the accident causes.
    ''' </summary>
    Private Sub CriaTipoLocalLesaoSeguros()

        Dim SQL As String = ""

        SQL = "INSERT INTO SE_SinistroLocalizacaoLesao (LocalizacaoLesao, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Crânio', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 1); "
        SQL &= "INSERT INTO SE_SinistroLocalizacaoLesao (LocalizacaoLesao, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Face', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 2); "
        SQL &= "INSERT INTO SE_SinistroLocalizacaoLesao (LocalizacaoLesao, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Olhos', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 3); "
        SQL &= "INSERT INTO SE_SinistroLocalizacaoLesao (LocalizacaoLesao, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Nariz', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 4); "
        SQL &= "INSERT INTO SE_SinistroLocalizacaoLesao (LocalizacaoLesao, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Dentes', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 5); "
        SQL &= "INSERT INTO SE_SinistroLocalizacaoLesao (LocalizacaoLesao, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Membros Superiores', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 6); "
        SQL &= "INSERT INTO SE_SinistroLocalizacaoLesao (LocalizacaoLesao, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Membros Inferiores', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 7); "
        SQL &= "INSERT INTO SE_SinistroLocalizacaoLesao (LocalizacaoLesao, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Tronco', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 8); "
        SQL &= "INSERT INTO SE_SinistroLocalizacaoLesao (LocalizacaoLesao, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Múltiplas', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 9); "
        SQL &= "INSERT INTO SE_SinistroLocalizacaoLesao (LocalizacaoLesao, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Sem Lesão', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 10) "

        ExecuteSQL(SubsonicProviderHelpers.Gallerex, SQL)

    End Sub

    ''' <summary>
    ''' Inserts nine accident places with CodME 1 to 9 in one batched call into
    ''' SE_SinistroLocalAcindente.
    ''' </summary>
    Private Sub CriaTipoLocalAcidenteSeguros()

        Dim SQL As String = ""

        SQL = "INSERT INTO SE_SinistroLocalAcindente (LocalAcidente, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Sala de Aula', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 1); "
        SQL &= "INSERT INTO SE_SinistroLocalAcindente (LocalAcidente, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Oficina/Laboratório', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 2); "
        SQL &= "INSERT INTO SE_SinistroLocalAcindente (LocalAcidente, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Ginásio/Aula de Educação Física/Desporto Escolar', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 3); "
        SQL &= "INSERT INTO SE_SinistroLocalAcindente (LocalAcidente, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Recreio/Pátios', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 4); "
        SQL &= "INSERT INTO SE_SinistroLocalAcindente (LocalAcidente, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Escadas/Corredores', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 5); "
        SQL &= "INSERT INTO SE_SinistroLocalAcindente (LocalAcidente, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Instalações Sanitárias', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 6); "
        SQL &= "INSERT INTO SE_SinistroLocalAcindente (LocalAcidente, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Trajecto Casa-Escola', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 7); "
        SQL &= "INSERT INTO SE_SinistroLocalAcindente (LocalAcidente, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Visitas de Estudo/Excursões', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 8); "
        SQL &= "INSERT INTO SE_SinistroLocalAcindente (LocalAcidente, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy, CodME) VALUES ('Outro', GETDATE(), GETDATE(), 'INOVAR-TRUNCATURA', 'INOVAR-TRUNCATURA', 9) "

        ExecuteSQL(SubsonicProviderHelpers.Gallerex, SQL)

    End Sub

End Class
End Namespace
