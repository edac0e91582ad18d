' Runs one-off database migration routines over band (escalão) tables, bonuses, cash sheets,
' meals, sectors, warehouses and movement types. Each private routine builds SQL text and runs it
' through SQL.X/SQL.Q or GetDataSet/ExecuteSQL, mostly against the Gallerex connection; profiles
' use CnnUtilizadores and the school list uses Ident. The routines share no fields, only database
' state, so their order matters. CriaEscalaoNEEB reads the NEEA bands that AlteraNomeEscalaoNEE
' creates by renaming NEE, and codes 12–15 in UpdateCodigoInternoTipoMovimentoFolhaCofre match the
' rows CriaTiposMovimentoFolhaCofreRefeitorio inserts. Several routines check first and return
' when their target rows already exist, so running them again changes nothing.
Imports System.Collections.Generic
Imports InovarMais.Avaliacoes.My.Resources
Imports LorroTix.SubSonicHelper
Imports LorroTix.SubSonicHelper.ConnString
Imports System.Text.RegularExpressions
Imports SubSonic
Imports InovarMais.Entities
Imports InovarMais.Core
Imports System.Data
Imports System.Linq
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports i9.Services.Clients
Imports System.Data.SqlClient
Namespace LorroTix.DALSASE
Partial Friend Class ActualizacaoService

    ''' <summary>
    ''' Fills in the Continente flag only for bands where it is still NULL, so rows already
    ''' classified are left alone and a second run finds nothing to change. Each abbreviation is
    ''' trimmed and looked up in lista. For example, " NEE " becomes "NEE" and gets 1, while "C"
    ''' gets 0. Null EscalaoAbonoFamilia values are zeroed first.
    ''' </summary>
    Private Sub AlteraEscaloes()

        ' Ver quais os escalões que são continente

        Dim abreviaturasContinente = New Dictionary(Of Integer, String)
        ' Array Contains uses ordinal, case-sensitive string equality, so "nee" would not match
        ' "NEE" and would be flagged 0.
        Dim lista As String() = {"A", "B", "NEE", "POPHA", "POPHB", "POPHS"}

        SQL.X(SubsonicProviderHelpers.Gallerex,
              " UPDATE S_Escaloes " &
              " SET EscalaoAbonoFamilia = 0 WHERE EscalaoAbonoFamilia IS NULL ", SQL.EmptyParam)

        Dim tabela As DataTable = SQL.Q(SubsonicProviderHelpers.Gallerex,
                                        " SELECT PK_Escalao, Abreviatura " &
                                        " FROM S_Escaloes WHERE Continente IS NULL ", SQL.EmptyParam)

        ' Issues one UPDATE per band, keyed by PK_Escalao, with the 1/0 flag and the key
        ' concatenated into the statement text.
        For Each rowEscalao In tabela.Rows
            SQL.X(SubsonicProviderHelpers.Gallerex, "UPDATE S_Escaloes " &
                                                " SET Continente = " & If(lista.Contains(Trim(rowEscalao("Abreviatura"))), 1, 0) &
                                                " WHERE PK_Escalao = " & rowEscalao("PK_Escalao"), SQL.EmptyParam)
        Next

    End Sub

    ''' <summary>
    ''' Renames an application profile from nomeAntigo to nomeNovo within one application, but only
    ''' when no profile of that application already has nomeNovo. This keeps two profiles of the
    ''' same application from sharing a name. When nomeAntigo does not exist, the UPDATE matches
    ''' zero rows.
    ''' </summary>
    Private Sub UpadateTipoUtilizador(nomeAntigo As String, nomeNovo As String, idAplicacao As Integer)
        Dim count = SQL.Q(CnnUtilizadores, "SELECT count(*) FROM PerfilDaAplicacao WHERE Nome = @nomeNovo AND FK_Aplicacao = @idAplicacao",
                          SQL.Parameter(Of String)("nomeNovo", nomeNovo),
                          SQL.Parameter(Of Integer)("idAplicacao", idAplicacao)).FirstCell(Of Integer)(0)
        ' Any existing profile already holding the new name stops the rename completely, even when
        ' it is the same row.
        If count <> 0 Then Return

        'ok, sing new name !!!'
        SQL.X(CnnUtilizadores, "UPDATE PerfilDaAplicacao SET Nome = @nomeNovo WHERE Nome = @nomeAntigo AND FK_Aplicacao = @idAplicacao",
               SQL.Parameter(Of String)("nomeNovo", nomeNovo),
               SQL.Parameter(Of String)("nomeAntigo", nomeAntigo),
               SQL.Parameter(Of Integer)("idAplicacao", idAplicacao)
        )
    End Sub

    ''' <summary>
    ''' Copies every band of the previous school year, and their bonuses, into anoLectivo in a
    ''' single batch. For example, anoLectivo 2013 copies the 2012 rows. The whole batch sits under
    ''' "if not exists", so a target year that already has any band is skipped entirely.
    ''' </summary>
    Private Sub CopiaEscaloesAnoLectivoAnteriorPara(ByVal anoLectivo As Integer)

        ' The source year is always the one immediately before, with no search for the last year
        ' that actually has data.
        Dim anoLectivoPrevio As Integer = anoLectivo - 1

        'a) EscalaoS'

        SQL.X(SubsonicProviderHelpers.Gallerex,
               "if not exists(select * from S_Escaloes where AnoLectivo = " & anoLectivo & ")" &
               " begin" &
               " insert into S_Escaloes (Abreviatura, AnoLectivo, Continente, Descricao, Disponivel, EscalaoAbonoFamilia, EscalaoParaDeficientes, FK_Escola, FK_NivelEnsino, LimiteMaximo, LimiteMinimo, Ordem, createdon)" &
               " select Abreviatura, " & anoLectivo & ", Continente, Descricao, Disponivel, EscalaoAbonoFamilia, EscalaoParaDeficientes, FK_Escola, FK_NivelEnsino, LimiteMaximo, LimiteMinimo, Ordem, GETDATE()" &
               " from S_Escaloes where AnoLectivo = " & anoLectivoPrevio &
               " insert into S_BonificacoesEscaloes (FK_Ano, FK_Bonificacao, FK_Escalao, Valor, createdon)" &
               " select FK_Ano, FK_Bonificacao, (select PK_Escalao from S_Escaloes se where se.FK_NivelEnsino = see.FK_NivelEnsino and se.Abreviatura = see.Abreviatura and se.AnoLectivo = " & anoLectivo & ") , 0, GETDATE()" &
               " from S_BonificacoesEscaloes join S_Escaloes see on FK_Escalao = PK_Escalao" &
               " where AnoLectivo = " & anoLectivoPrevio &
               " End",
                60, New List(Of SqlParameter)())

    End Sub


    ''' <summary>
    ''' Returns True when at least one bonus row is joined to a band of school year 2012.
    ''' </summary>
    Private Function VerificaExisteBonificacoesEscaloes2012() As Boolean
        Dim count = SQL.Q(SubsonicProviderHelpers.Gallerex,
                          "select COUNT(*) from S_BonificacoesEscaloes join S_Escaloes on FK_Escalao=PK_Escalao where AnoLectivo = 2012 ", SQL.EmptyParam).FirstCell(Of Integer)(0)

        Return count > 0

    End Function

    ''' <summary>
    ''' Copies the 2011 bonuses onto the 2012 band with the same teaching level and abbreviation,
    ''' resetting Valor to 0, and does no existence check. Running it twice inserts a second set,
    ''' which CorrigeExcessoBonificacaoes collapses. When the subquery finds no 2012 band, SQL
    ''' yields NULL for FK_Escalao.
    ''' </summary>
    Private Sub CriaBonificacoesEscaloes2011_2012()

        SQL.X(SubsonicProviderHelpers.Gallerex,
               "insert into S_BonificacoesEscaloes (FK_Ano, FK_Bonificacao, FK_Escalao, Valor, createdon)" &
                   " select FK_Ano, FK_Bonificacao, (select PK_Escalao from S_Escaloes se where se.FK_NivelEnsino = see.FK_NivelEnsino and se.Abreviatura = see.Abreviatura and se.AnoLectivo = 2012) , 0, GETDATE()" &
                   " from S_BonificacoesEscaloes join S_Escaloes see on FK_Escalao = PK_Escalao" &
                   " where AnoLectivo = 2011", 60, New List(Of SqlParameter)())

    End Sub

    ''' <summary>
    ''' Keeps one 2012 bonus row per (FK_Escalao, FK_Ano, FK_Bonificacao) triple and deletes the
    ''' rest in one statement. For example, rows with keys 10, 15 and 22 for the same triple keep 10
    ''' and delete 15 and 22.
    ''' </summary>
    Private Sub CorrigeExcessoBonificacaoes()

        ' Both queries share this FROM/WHERE text, so the grouped triples and the detailed rows
        ' come from the same 2012 rows.
        Dim SQLAGrupar As String = "from S_BonificacoesEscaloes join S_Escaloes on FK_Escalao = PK_Escalao where AnoLectivo = 2012 "

        Dim SQLAgrupamento As String = "select FK_Escalao, FK_Ano, FK_Bonificacao " & SQLAGrupar &
                                       "group by FK_Escalao, FK_Ano, FK_Bonificacao"
        ' The ascending key order fixes which duplicate the loop below keeps: the first match,
        ' meaning the lowest key.
        Dim SQLSequencia As String = "select PK_BonificacaoEscalao, FK_Escalao, FK_Ano, FK_Bonificacao " & SQLAGrupar &
                                     "order by PK_BonificacaoEscalao asc"
        Dim tabelaAgrupada As DataTable = GetDataSet(SubsonicProviderHelpers.Gallerex, SQLAgrupamento).Tables(0)
        tabelaAgrupada.UnNullify()
        Dim tabelaSequencia As DataTable = GetDataSet(SubsonicProviderHelpers.Gallerex, SQLSequencia).Tables(0)
        tabelaSequencia.UnNullify()
        Dim bonificacoesAApagar As New List(Of Integer)

        For Each rowTabelaAgrupada As DataRow In tabelaAgrupada.Rows

            Dim idEscalao As Integer = rowTabelaAgrupada("FK_Escalao")
            Dim idAno As Integer = rowTabelaAgrupada("FK_Ano")
            Dim idBonificacao As Integer = rowTabelaAgrupada("FK_Bonificacao")

            ' The filter values are integers taken from the grouped row, so the Select expression
            ' needs no quoting.
            Dim rowsRepetidas() As DataRow = tabelaSequencia.Select("FK_Escalao = " & idEscalao & " AND FK_Ano = " & idAno & " AND FK_Bonificacao = " & idBonificacao)

            ' Skips the first matching row and queues every later one for deletion, so a triple
            ' that occurs once adds nothing.
            Dim seraIgnorada As Boolean = True

            For Each rowrepetida In rowsRepetidas

                If seraIgnorada Then
                    seraIgnorada = False
                Else
                    bonificacoesAApagar.Add(rowrepetida("PK_BonificacaoEscalao"))
                End If
            Next

        Next

        ExecuteSQL(SubsonicProviderHelpers.Gallerex, "delete from S_BonificacoesEscaloes where PK_BonificacaoEscalao IN " & BuildIN(bonificacoesAApagar, ""))

    End Sub

    ''' <summary>
    ''' Deletes main cash sheets that have no movement rows. The LEFT JOIN leaves
    ''' FK_FolhaCofrePrincipal NULL only for sheets with no matching movement.
    ''' </summary>
    Private Sub ApagaFolhasCofreSemMovimento()

        Dim sqlConsulta As String = "select distinct PK_FolhaCofrePrincipal "
        sqlConsulta &= "from F_FolhaCofrePrincipal "
        sqlConsulta &= "left join F_FolhaCofreMovimento on FK_FolhaCofrePrincipal = PK_FolhaCofrePrincipal "
        sqlConsulta &= "where FK_FolhaCofrePrincipal is null "

        Dim ids As DataTable = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, sqlConsulta).Tables(0)

        ' Reduces the result to a list of distinct integer keys, which is then passed to BuildIN
        ' to form the IN clause.
        Dim listaIds As List(Of Integer) = ids.Distinct("PK_FolhaCofrePrincipal").ToList()

        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, "delete from F_FolhaCofrePrincipal where PK_FolhaCofrePrincipal IN " & BuildIN(listaIds, ""))

    End Sub

    ''' <summary>
    ''' Renames the 2012 continental special-needs band from NEE to NEEA and sets the matching
    ''' description. The check uses the same filter as the UPDATE, so after one run NEE no longer
    ''' matches and later runs return early.
    ''' </summary>
    Private Sub AlteraNomeEscalaoNEE()
        Dim sqlconsulta As String = "select distinct PK_Escalao "
        sqlconsulta &= "from S_Escaloes "
        sqlconsulta &= "Where AnoLectivo = 2012 and Continente <> 0  and EscalaoParaDeficientes <> 0 and Abreviatura = 'NEE'"

        Dim existe As Boolean = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, sqlconsulta).Tables(0).Rows.Count > 0

        If existe = False Then
            Return
        End If

        Dim update As String = "UPDATE S_Escaloes SET Abreviatura = 'NEEA' , Descricao = 'Escalão NEEA' Where AnoLectivo = 2012 and Continente <> 0  and EscalaoParaDeficientes <> 0 and Abreviatura = 'NEE'"
        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, update)
    End Sub

    ''' <summary>
    ''' Creates an NEEB band for each teaching level that has 2012 continental special-needs bands,
    ''' unless any NEEB band already exists. It then copies each level's NEEA bonuses to that
    ''' level's NEEB band with Valor 0, and moves the POPH bands down one position. NEEA must
    ''' already exist, which means AlteraNomeEscalaoNEE has run; otherwise escaloesNEEA is empty and
    ''' no bonuses are copied.
    ''' </summary>
    Private Sub CriaEscalaoNEEB()
        'Verifica se Escalao de NEEB existe em 2012
        Dim sqlconsultaEscalaoNEEB As String = "select distinct PK_Escalao "
        sqlconsultaEscalaoNEEB &= "from S_Escaloes "
        sqlconsultaEscalaoNEEB &= "Where AnoLectivo = 2012 and Continente <> 0  and EscalaoParaDeficientes <> 0 and Abreviatura = 'NEEB'"

        Dim existeNEEB As Boolean = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, sqlconsultaEscalaoNEEB).Tables(0).Rows.Count > 0

        If existeNEEB = True Then
            Return
        End If

        ' The levels come from the existing special-needs bands, NEEA included, so NEEB is created
        ' exactly at the levels where those bands exist.
        Dim sqlconsulta As String = "select distinct FK_NivelEnsino "
        sqlconsulta &= "from S_Escaloes "
        sqlconsulta &= "where AnoLectivo = 2012 and Continente <> 0  and EscalaoParaDeficientes <> 0"

        Dim niveisEnsino As List(Of Integer) = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, sqlconsulta).Tables(0).Distinct("FK_NivelEnsino").ToList

        For Each niveisEnsinoRow As Integer In niveisEnsino
            Dim sqlINSERT As String = "INSERT INTO S_Escaloes (FK_Escola, AnoLectivo, FK_NivelEnsino, Abreviatura, Descricao, LimiteMinimo, LimiteMaximo, Ordem, EscalaoParaDeficientes,  CreatedBy, CreatedOn, Continente, EscalaoAbonoFamilia, Disponivel) "
            ' Each new NEEB band gets Ordem 4, Disponivel 0 and EscalaoAbonoFamilia 2. The final
            ' updates move POPHA, POPHB and POPHS to 5, 6 and 7 so they sort after it.
            sqlINSERT &= "VALUES (1, 2012, " & niveisEnsinoRow & ", 'NEEB', 'Escalão NEEB', 0, 0, 4, 1,  'NORVALE+BX', GETDATE(), 1, 2, 0 );"
            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, sqlINSERT)

        Next

        'Copia Bonificações a NEEB


        Dim sqlConsultaNEEB = "select Distinct PK_Escalao, FK_NivelEnsino from S_Escaloes Where AnoLectivo = 2012 and Abreviatura = '"


        ' sqlConsultaNEEB ends with an open quote, so each call appends the abbreviation and the
        ' closing quote.
        Dim escaloesNEEB As DataTable = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, sqlConsultaNEEB & "NEEB'").Tables(0)

        Dim escaloesNEEA As DataTable = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, sqlConsultaNEEB & "NEEA'").Tables(0)

        For Each rowEscalaoNEEA As DataRow In escaloesNEEA.Rows

            Dim idEscalaoNEEA As Integer = rowEscalaoNEEA("PK_Escalao")
            Dim idNvlEnsinoNEEA As Integer = rowEscalaoNEEA("FK_NivelEnsino")
            ' Finds the NEEB band at the same teaching level as this NEEA band.
            Dim escaloesNEEBNivel() As DataRow = escaloesNEEB.Select("FK_NivelEnsino = " & idNvlEnsinoNEEA)
            Dim idEscalaoNEEB As Integer = 0

            ' When no NEEB band exists for the level, idEscalaoNEEB stays 0, and the insert below
            ' writes the copied bonuses with FK_Escalao 0.
            If escaloesNEEBNivel.Length > 0 Then
                idEscalaoNEEB = escaloesNEEBNivel(0)("PK_Escalao")
            End If

            ' Copies every bonus row of this NEEA band to the NEEB band, keeping FK_Ano and
            ' FK_Bonificacao and setting Valor to 0.
            SQL.X(SubsonicProviderHelpers.Gallerex,
                  "insert into S_BonificacoesEscaloes (FK_Ano, FK_Bonificacao, FK_Escalao, Valor, createdon)" &
                   " select FK_Ano, FK_Bonificacao, " & idEscalaoNEEB & " , 0, GETDATE()" &
                   " from S_BonificacoesEscaloes where FK_Escalao = " & idEscalaoNEEA, 60, New List(Of SqlParameter)())
        Next

        'Atualiza ordem

        Dim updates As String = "update S_Escaloes SET Ordem = 5 where Abreviatura = 'POPHA' and AnoLectivo = 2012; "
        updates &= "update S_Escaloes SET Ordem = 6 where Abreviatura = 'POPHB' and AnoLectivo = 2012; "
        updates &= "update S_Escaloes SET Ordem = 7 where Abreviatura = 'POPHS' and AnoLectivo = 2012; "

        ' Runs the three reorder updates as one batch. They match by abbreviation and year, so
        ' they apply to every teaching level.
        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, updates)

    End Sub

    ''' <summary>
    ''' Makes an abbreviation available across all 2012 continental bands once any row with that
    ''' abbreviation is available. For example, NEEA available at one level but 0 at two others ends
    ''' up 1 at all three. An NEEB inserted with 0 is changed only if some NEEB row was already
    ''' available.
    ''' </summary>
    Private Sub AtribuiEstadosDisponibilidadeRestantesNiveisEnsino()

        Dim sqlTexto As String = "Select Abreviatura "
        sqlTexto &= "from S_Escaloes "
        sqlTexto &= "where Disponivel <> 0 "
        sqlTexto &= "and AnoLectivo = 2012 "
        sqlTexto &= "and Continente <> 0 "

        Dim abreviaturas As List(Of String) = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, sqlTexto).Tables(0).Distinct(Of String)("Abreviatura")

        sqlTexto = ""

        For Each abrev As String In abreviaturas
            ' Builds one UPDATE per distinct abbreviation in a single batch, with each
            ' abbreviation passed through EscapeToSql before it is quoted.
            sqlTexto &= "update S_Escaloes SET Disponivel = 1 where Anolectivo = 2012 and Continente <> 0 and Abreviatura = '" & abrev.EscapeToSql & "'; "
        Next

        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, sqlTexto)


    End Sub

    ''' <summary>
    ''' For each (FK_RefeicaoDia, FK_TipoPrato) pair stored more than once, deletes every row except
    ''' the one with the highest PK_RefeicaoPrato. For example, keys 5, 9 and 12 keep only 12.
    ''' </summary>
    Private Sub LimpaPratosEmExcesso()

        ' COUNT over the sum counts only rows where both columns are non-null, because the sum is
        ' NULL when either one is. Pairs with a NULL side are therefore never grouped as
        ' duplicates.
        Dim sqlTexto As String = "select FK_RefeicaoDia, FK_TipoPrato from R_RefeicaoPratos group by FK_RefeicaoDia, FK_TipoPrato having COUNT(FK_RefeicaoDia + FK_TipoPrato) > 1"
        Dim tabela As DataTable = GetDataSet(SubsonicProviderHelpers.Gallerex, sqlTexto).Tables(0)

        For Each row As DataRow In tabela.Rows

            ' Missing values fall back to 0 through row.Try, and the same WHERE text is reused in
            ' both the delete and its subquery.
            Dim where As String = "WHERE FK_RefeicaoDia = " & row.Try("FK_RefeicaoDia", 0) & " and FK_TipoPrato = " & row.Try("FK_TipoPrato", 0)

            ' The subquery picks the highest key inside the same pair, so each pair keeps exactly
            ' its newest row.
            sqlTexto = "delete R_RefeicaoPratos " & where & " and PK_RefeicaoPrato <> (select top 1 PK_RefeicaoPrato from R_RefeicaoPratos " & where & " order by PK_RefeicaoPrato desc)"

            ExecuteSQL(SubsonicProviderHelpers.Gallerex, sqlTexto)
        Next

    End Sub

    ''' <summary>
    ''' Copies each charge's requisition number onto the needs-product relations linked to it
    ''' through M_EncargoProduto. The INNER JOIN on the left-joined table drops relations without a
    ''' charge, so those keep their current FK_Requisicao. When a relation links to several charges,
    ''' SQL Server does not define which number is written.
    ''' </summary>
    Private Sub AlteraRequisicoesRelacaoNecessidadesProdutos()

        Dim sqlTexto As String = "UPDATE R_RelacaoNecessidadesProdutos "
        sqlTexto &= "SET FK_Requisicao = M_Encargo.NumeroRequisicao "
        sqlTexto &= "FROM R_RelacaoNecessidadesProdutos LEFT OUTER JOIN "
        sqlTexto &= "M_EncargoProduto ON R_RelacaoNecessidadesProdutos.PK_RelacaoNecessidadeProduto = M_EncargoProduto.FK_RelacaoNecessidadesProduto INNER JOIN "
        sqlTexto &= "M_Encargo ON M_EncargoProduto.FK_Encargo = M_Encargo.PK_Encargo "

        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, sqlTexto)

    End Sub

    ''' <summary>
    ''' Seeds 2012 availability rows for every sector, once only: any existing 2012 row makes it
    ''' return. The fixed key list in the CASE starts as unavailable (0), and every other sector
    ''' starts as 1.
    ''' </summary>
    Private Sub CriaRegistosSectoresDisponibilidade()

        ''Verifica se Tabela de Sectores com Disponibilidade existem em 2012
        Dim sqlConsultaSectores As String = "select distinct PK_DisponibilidadeSector "
        sqlConsultaSectores &= "from E_DisponibilidadeSectorAnoEconomico "
        sqlConsultaSectores &= "Where AnoEconomico = 2012 "

        Dim existeSectores As Boolean = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, sqlConsultaSectores).Tables(0).Rows.Count > 0

        If existeSectores = True Then
            Return
        End If

        SQL.X(SubsonicProviderHelpers.Gallerex,
                  "insert into E_DisponibilidadeSectorAnoEconomico (FK_Sector, AnoEconomico, Disponivel ,createdon)" &
                   " select PK_Sector, 2012 , case when PK_Sector in (1, 10, 14, 20, 23, 28) then 0 else 1 end, GETDATE()" &
                   " from E_Sector ", 60, New List(Of SqlParameter)())

    End Sub

    ''' <summary>
    ''' Creates one warehouse per active school of the grouping, unless any warehouse already has a
    ''' nonzero FK_EscolaAgrupamento.
    ''' </summary>
    Private Sub CriaEscolasDoAgrupamentoNosArmazens()

        'Verifica se já existem armazéns associados a escolas do agrupamento
        Dim sqlConsulta As String = "select distinct PK_Armazem "
        sqlConsulta &= "from D_Armazem "
        sqlConsulta &= "Where FK_EscolaAgrupamento <> 0 "

        Dim existe As Boolean = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, sqlConsulta).Tables(0).Rows.Count > 0

        If existe = True Then
            Return
        End If

        sqlConsulta = "select PK_EscolaAgrupamento , NomeEscola, FK_Escola "
        sqlConsulta &= "from D_EscolasAgrupamento "
        sqlConsulta &= "Where Activa <> 0"

        Dim sqlINSERT As String = ""
        ' Schools are read through the Ident connection but the warehouses are written through
        ' Gallerex.
        Dim listEscolas As DataTable = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident, sqlConsulta).Tables(0)

        For Each escolaRow As DataRow In listEscolas.Rows
            ' Every warehouse gets FK_Setor 20, active 1 and PodeApagar 0. Missing school fields
            ' fall back to 0 or an empty name, and the name goes through EscapeToSql before it is
            ' quoted.
            sqlINSERT = "insert into D_Armazem (FK_Escola, FK_Setor, NomeArmazem, ArmazemAtivo , CreatedOn, PodeApagar, FK_EscolaAgrupamento) VALUES( " _
                        & escolaRow.Try("FK_Escola", 0) & ", 20, '" & escolaRow.Try("NomeEscola", "").EscapeToSql _
                        & "', 1, GETDATE(), 0, " & escolaRow.Try("PK_EscolaAgrupamento", 0) & ")"

            SQL.X(SubsonicProviderHelpers.Gallerex, sqlINSERT, 60, New List(Of SqlParameter)())

        Next

    End Sub
    ''' <summary>
    ''' Merges each sector flagged SubSector '1' into a sector with the same abbreviation that is
    ''' not flagged. References in the listed tables are pointed at that sector, the flagged
    ''' sector's availability rows are deleted, and then the flagged sector itself is deleted. When
    ''' the lookup yields 0, that sector is skipped and left untouched.
    ''' </summary>
    Private Sub ApagaSectoresRepetidos()

        Dim sqlConsulta As String = "select PK_Sector as idsector, AbreviaturaSector as abreviatura"
        sqlConsulta &= " from E_Sector "
        sqlConsulta &= " Where SubSector = '1'"

        Dim listaSectoresRepetidos As DataTable = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, sqlConsulta).Tables(0)

        If listaSectoresRepetidos.Rows.Count = 0 Then
            Return
        End If

        For Each sectorRow As DataRow In listaSectoresRepetidos.Rows
            Dim idSectorDelete As Integer = sectorRow.Try("idsector", 0)
            Dim abreviatura As String = sectorRow.Try("abreviatura", "")
            ' ExecuteScalar reads the first column of the first row, so when several unflagged
            ' sectors share the abbreviation, the one chosen depends on row order the query does
            ' not fix.
            Dim idSectorParent As Integer = DB.Select(Sector.Columns.Pk_Sector & " as idsectorP").From(Sector.Schema).Where(Sector.Columns.AbreviaturaSector).IsEqualTo(abreviatura).And(Sector.Columns.SubSector).IsNotEqualTo("1").ExecuteScalar(Of Integer)()
            If idSectorParent = 0 Then
                Continue For
            End If

            ' References are repointed before the final DELETE, so no listed table still holds the
            ' removed key. Availability rows are deleted rather than moved. D_Armazem and
            ' M_Encargo name the column FK_Setor, not FK_Sector.
            Dim sqlSector As String = "Update D_AnoEconomicoSaldoInicial set FK_Sector = " & idSectorParent & " Where FK_Sector = " & idSectorDelete & " ;"
            sqlSector &= " Delete E_DisponibilidadeSectorAnoEconomico Where FK_Sector = " & idSectorDelete & " ;"
            sqlSector &= " Update F_FolhaCofreEntrada set FK_Sector = " & idSectorParent & " Where FK_Sector = " & idSectorDelete & " ;"
            sqlSector &= " Update F_FolhaCofreMovimento set FK_Sector = " & idSectorParent & " Where FK_Sector = " & idSectorDelete & " ;"
            sqlSector &= " Update P_ProdutoConfiguracao set FK_Sector = " & idSectorParent & " Where FK_Sector = " & idSectorDelete & " ;"
            sqlSector &= " Update R_RelacaoNecessidades set FK_Sector = " & idSectorParent & " Where FK_Sector = " & idSectorDelete & " ;"
            sqlSector &= " Update D_Armazem set FK_Setor = " & idSectorParent & " Where FK_Setor = " & idSectorDelete & " ;"
            sqlSector &= " Update M_Encargo set FK_Setor = " & idSectorParent & " Where FK_Setor = " & idSectorDelete & " ;"
            sqlSector &= " Delete from E_Sector Where PK_Sector = " & idSectorDelete

            ' Sends all statements for one sector as a single batch.
            SQL.X(SubsonicProviderHelpers.Gallerex, sqlSector, SQL.EmptyParam)

        Next


    End Sub
    Private Sub SubstituiAbono_7_Por_6_Em_2012()

        ' Moves 2012 applications from family-allowance tier 7 to tier 6; other years are not
        ' touched.
        SQL.X(SubsonicProviderHelpers.Gallerex, "Update S_Candidaturas set EscAbonoFamilia = 6 Where EscAbonoFamilia = 7 and AnoLectivo = 2012", SQL.EmptyParam)
        Return

    End Sub

    ''' <summary>
    ''' Inserts four "Entrada" movement types for the canteen in one batch, with the same fixed
    ''' CreatedBy and ModifiedBy value. Their descriptions must match, text for text, the ones
    ''' UpdateCodigoInternoTipoMovimentoFolhaCofre uses for codes 12–15.
    ''' </summary>
    Private Sub CriaTiposMovimentoFolhaCofreRefeitorio()

        Dim sqlTexto As String = ""

        sqlTexto = "INSERT INTO F_TipoMovimentoFolhaCofre (Tipo, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('Entrada', 'FCD-Senhas', GETDATE(), 'NORVALE+BX', GETDATE(), 'NORVALE+BX') ;"
        sqlTexto &= "INSERT INTO F_TipoMovimentoFolhaCofre (Tipo, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('Entrada','FCD-Multas', GETDATE(), 'NORVALE+BX', GETDATE(), 'NORVALE+BX') ;"
        sqlTexto &= "INSERT INTO F_TipoMovimentoFolhaCofre (Tipo, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('Entrada', 'Diversos-Refeitório', GETDATE(), 'NORVALE+BX', GETDATE(), 'NORVALE+BX') ;"
        sqlTexto &= "INSERT INTO F_TipoMovimentoFolhaCofre (Tipo, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES ('Entrada', 'Outras-Refeitório', GETDATE(), 'NORVALE+BX', GETDATE(), 'NORVALE+BX') "

        ExecuteSQL(SubsonicProviderHelpers.Gallerex, sqlTexto)

    End Sub

    ''' <summary>
    ''' Assigns internal codes 1 to 15 by exact (Descricao, Tipo) pairs. Tipo is needed because a
    ''' description can repeat: "Transferência Bancária" gets 6 under Depósito and 8 under
    ''' Pagamento. Rows that are missing, or that differ in accents or spelling, are simply not
    ''' updated, depending on the column collation.
    ''' </summary>
    Private Sub UpdateCodigoInternoTipoMovimentoFolhaCofre()

        Dim sqlTexto As String = ""

        ' The statements are joined with only spaces between them; T-SQL accepts consecutive
        ' statements in one batch without semicolons.
        sqlTexto = "UPDATE F_TipoMovimentoFolhaCofre SET CodigoInternoTipoMovimento = 1 WHERE Descricao = 'Transferência DRE' and Tipo = 'Entrada' "
        sqlTexto &= "UPDATE F_TipoMovimentoFolhaCofre SET CodigoInternoTipoMovimento = 2 WHERE Descricao = 'Folha de Caixa Diária' and Tipo = 'Entrada' "
        sqlTexto &= "UPDATE F_TipoMovimentoFolhaCofre SET CodigoInternoTipoMovimento = 3 WHERE Descricao = 'Transferência das Autarquias (Refeitório)' and Tipo = 'Entrada' "
        sqlTexto &= "UPDATE F_TipoMovimentoFolhaCofre SET CodigoInternoTipoMovimento = 4 WHERE Descricao = 'Receitas POPH (Refeitório)' and Tipo = 'Entrada' "
        sqlTexto &= "UPDATE F_TipoMovimentoFolhaCofre SET CodigoInternoTipoMovimento = 5 WHERE Descricao = 'Depósito Bancário' and Tipo = 'Depósito' "
        sqlTexto &= "UPDATE F_TipoMovimentoFolhaCofre SET CodigoInternoTipoMovimento = 6 WHERE Descricao = 'Transferência Bancária' and Tipo = 'Depósito' "
        sqlTexto &= "UPDATE F_TipoMovimentoFolhaCofre SET CodigoInternoTipoMovimento = 7 WHERE Descricao = 'Numerário' and Tipo = 'Pagamento' "
        sqlTexto &= "UPDATE F_TipoMovimentoFolhaCofre SET CodigoInternoTipoMovimento = 8 WHERE Descricao = 'Transferência Bancária' and Tipo = 'Pagamento' "
        sqlTexto &= "UPDATE F_TipoMovimentoFolhaCofre SET CodigoInternoTipoMovimento = 9 WHERE Descricao = 'Cheque' and Tipo = 'Pagamento' "
        sqlTexto &= "UPDATE F_TipoMovimentoFolhaCofre SET CodigoInternoTipoMovimento = 10 WHERE Descricao = 'Cheque' and Tipo = 'Levantamento' "
        sqlTexto &= "UPDATE F_TipoMovimentoFolhaCofre SET CodigoInternoTipoMovimento = 11 WHERE Descricao = 'Talão de Levantamento' and Tipo = 'Levantamento' "
        sqlTexto &= "UPDATE F_TipoMovimentoFolhaCofre SET CodigoInternoTipoMovimento = 12 WHERE Descricao = 'FCD-Senhas' and Tipo = 'Entrada' "
        sqlTexto &= "UPDATE F_TipoMovimentoFolhaCofre SET CodigoInternoTipoMovimento = 13 WHERE Descricao = 'FCD-Multas' and Tipo = 'Entrada' "
        sqlTexto &= "UPDATE F_TipoMovimentoFolhaCofre SET CodigoInternoTipoMovimento = 14 WHERE Descricao = 'Diversos-Refeitório' and Tipo = 'Entrada' "
        sqlTexto &= "UPDATE F_TipoMovimentoFolhaCofre SET CodigoInternoTipoMovimento = 15 WHERE Descricao = 'Outras-Refeitório' and Tipo = 'Entrada' "

        ExecuteSQL(SubsonicProviderHelpers.Gallerex, sqlTexto)

    End Sub
End Class
End Namespace
