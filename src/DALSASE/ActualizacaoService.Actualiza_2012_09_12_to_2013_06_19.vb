' Holds a chain of dated upgrade steps, each a parameterless private Sub that changes the SQL
' Server database reached through the Gallerex connection string. Most steps add tables or
' nullable columns through CriaTabela and CriaCampo, passing column names with SQL type text, and
' some then fill the new column's NULLs with 0 or an empty string. The data-repair steps read rows
' with SQL.Q, loop over them and write back through SQL.X or ExecuteSQL, building statements by
' joining values into the SQL text. Later steps expect the tables made by earlier ones:
' 2012.10.15.18 renames columns in tables from 2012.10.04, and 2013.06.06 extends a table from
' 2013.05.10.
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports LorroTix.SubSonicHelper

Namespace LorroTix.DALSASE

Partial Friend Class ActualizacaoService

#Region "Actualiza 2012.09.12"

    ''' <summary>
    ''' Only table names are passed here, with no column dictionary, so these tables get whatever
    ''' layout the one-argument CriaTabela gives them.
    ''' </summary>
    Private Sub Actualiza_2012_09_12()
        CriaTabela("E_SubsidiosEstudo")
        CriaTabela("E_BolsasMerito")
        CriaTabela("E_AlunosDeficientes")
        CriaTabela("E_AlunosASE")
        CriaTabela("E_AlunosTransportados")
    End Sub

#End Region

#Region "Actualiza 2012.09.14"

    ''' <summary>
    ''' Runs the bonus-excess correction first, then adds a free-text Observacoes column to both
    ''' accident detail tables.
    ''' </summary>
    Private Sub Actualiza_2012_09_14()

        '57229: Duplicação de bonificaçao

        CorrigeExcessoBonificacaoes()

        '57233: Combo boxes sem resposta
        '57234: Quatro janelas com campo com limitação de caracteres que está a deixar incluir mais

        CriaCampo("Observacoes", "SE_SinistroAtropelamentoDetalhes", "VARCHAR(8000)")
        ' 8000 is the largest length SQL Server allows for a VARCHAR that is not declared MAX.
        CriaCampo("Observacoes", "SE_SinistroNormalDetalhes", "VARCHAR(8000)")

    End Sub

#End Region

#Region "Actualiza 2012.09.17"

    ''' <summary>
    ''' The dictionary maps each column name to its SQL type text; Add throws on a repeated key, so
    ''' each column can appear only once.
    ''' </summary>
    Private Sub Actualiza_2012_09_17()
        Dim HA As New Dictionary(Of String, String)
        HA.Add("FK_ExistenciaFinalProduto", "INT NULL")
        HA.Add("FK_Armazem", "INT NULL")
        HA.Add("QuantidadeExistente", "FLOAT NULL")
        HA.Add("PrecoUnitario", "FLOAT NULL")
        HA.Add("Total", "FLOAT NULL")

        ' The stock copy into E_ExistenciaArmazem runs only when CriaTabela returns True.
        If CriaTabela("E_ExistenciaArmazem", HA) Then
            CopiaExistenciasParaExistenciasArmazens()
        End If
    End Sub

#End Region

#Region "Actualiza 2012.09.18"

    ''' <summary>
    ''' Adds the missing stock entries for 2012 charge lines: for each line found, it inserts a
    ''' P_ProdutoEntrada row, reads back that row's key and then inserts the matching
    ''' P_EntradaProdutoArmazem row.
    ''' </summary>
    Private Sub Actualiza_2012_09_18()
        'O PK_EncargoProduto foi inicializado ao contrário:

        Dim SelectDadosRdf As String
        ' The LEFT JOIN with "PK_ProdutoEntrada IS NULL" keeps only charge lines that have no
        ' product entry yet, and NumeroRDF <> 0 leaves out lines without a delivery number, so a
        ' line handled once is not returned again.
        SelectDadosRdf = " SELECT PK_EncargoProduto ,FK_Encargo ,FK_Produto ,FK_RelacaoNecessidadesProduto , DataRDF , FK_Setor ,  QuantidadeRequisitada ,PrecoSemIva ,FK_Iva , NotaCredito  FROM M_EncargoProduto JOIN M_Encargo ON PK_Encargo = FK_Encargo   LEFT JOIN P_ProdutoEntrada ON PK_EncargoProduto = FK_EncargoProduto   WHERE AnoEconomico = 2012  AND PK_ProdutoEntrada IS NULL AND NumeroRDF <> 0 "

        ' An empty result leaves the loop body unrun, and the step then changes nothing.
        Dim DadosRdf As DataTable = SQL.Q(ConnString.SubsonicProviderHelpers.Gallerex, SelectDadosRdf, SQL.EmptyParam)
        For Each LinhaRdf In DadosRdf.Rows
            Dim PK_EncargoProduto = LinhaRdf("PK_EncargoProduto")
            Dim FK_Encargo = LinhaRdf("FK_Encargo")
            Dim FK_Produto = LinhaRdf("FK_Produto")
            Dim FK_Setor = LinhaRdf("FK_Setor")
            ' The quantity is turned into text with any comma swapped for a dot so it can go into
            ' the SQL text as a number; for example, text "2,5" becomes "2.5".
            Dim QuantidadeRequisitada = LinhaRdf("QuantidadeRequisitada").ToString().Replace(",", ".")
            Dim PrecoSemIva = LinhaRdf("PrecoSemIva")
            Dim FK_Iva = LinhaRdf("FK_Iva")
            Dim DataRDF = LinhaRdf("DataRDF")
            Dim NotaCredito = LinhaRdf("NotaCredito")
            ' The same text is written to CreatedBy on both rows inserted for this line, so they
            ' can be picked out later.
            Dim CodUtilizador As String = "Actualizacao 2009.068"

            Dim QueryProdutoEntrada As String
            ' The date is joined in as text and read by CONVERT style 105 (dd-mm-yyyy), so
            ' DataRDF's text form must be in day-month-year order for the insert to succeed;
            ' CreatedOn takes the server time from GETDATE().
            QueryProdutoEntrada = " INSERT INTO P_ProdutoEntrada( FK_EncargoProduto , QuantidadeEntrada , DataEntrada , CreatedOn , CreatedBy )  VALUES( " & PK_EncargoProduto & ", " & QuantidadeRequisitada & " , CONVERT(DATETIME,'" & DataRDF & "',105), GETDATE()  , '" & CodUtilizador & "')  "
            SQL.X(ConnString.SubsonicProviderHelpers.Gallerex, QueryProdutoEntrada, SQL.EmptyParam)

            ' PK_ProdutoEntrada 
            Dim PkProdutoEntrada As Integer = DataTables.FirstCell(Of Integer)(SQL.Q(ConnString.SubsonicProviderHelpers.Gallerex, "SELECT PK_ProdutoEntrada From P_ProdutoEntrada WHERE FK_EncargoProduto = @FK_EncargoProduto ORDER BY PK_ProdutoEntrada DESC ", SQL.Parameter("FK_EncargoProduto", PK_EncargoProduto)), 0)

            'InsereEntradaProdutoArmazem
            Dim QueryEntradaProdutoArmazem As String
            ' Links to the highest PK_ProdutoEntrada of this charge line, read just before, which
            ' is the row inserted above.
            ' The warehouse entry goes to the sector's base warehouse with the same quantity as
            ' the product entry.
            QueryEntradaProdutoArmazem = " INSERT INTO P_EntradaProdutoArmazem(FK_ProdutoEntrada ,FK_Armazem ,QuantidadeEntrada ,CreatedOn , CreatedBy)  VALUES( " & PkProdutoEntrada & ", " & GetArmazemBase(FK_Setor) & " , " & QuantidadeRequisitada & " ,  GETDATE() , '" & CodUtilizador & "' ) "
            ' The insert, the key lookup and this insert are separate calls, so if this one fails
            ' the product entry stays without a warehouse entry, and the LEFT JOIN will not offer
            ' that charge line again.
            SQL.X(ConnString.SubsonicProviderHelpers.Gallerex, QueryEntradaProdutoArmazem, SQL.EmptyParam)

        Next

    End Sub


#End Region

#Region "Actualiza 2012.09.21"

    Private Sub Actualiza_2012_09_21()

        '57576:  Apagar das tabelas de manutençao todas as folhas de cofre que não tenham sido utilizadas

        ApagaFolhasCofreSemMovimento()

    End Sub
#End Region

#Region "Actualiza 2012.09.24"

    Private Sub Actualiza_2012_09_24()
        '58047: Alterar designação de classes


        Call AlteraNomeEscalaoNEE()

        '58042: ASE: Criar ASE escalão B para 2012/13

        Call CriaEscalaoNEEB()


    End Sub

#End Region

#Region "Actualiza 2012.09.25"

    Private Sub Actualiza_2012_09_25()
        '58149 Corrigir excesso ao criar pratos produtos para senhas sem produtos
        Call LimpaPratosEmExcesso()

    End Sub
    ''' <summary>
    ''' The _19 suffix gives a second step on the same date its own method name.
    ''' </summary>
    Private Sub Actualiza_2012_09_25_19()

        AlteraRequisicoesRelacaoNecessidadesProdutos()
    End Sub

#End Region

#Region "Actualiza 2012.10.01"

    Private Sub Actualiza_2012_10_01()
        'TabelaDisponibilidadeAnoEconómico
        CriaTabela("E_DisponibilidadeSectorAnoEconomico")
        ' Called only after E_DisponibilidadeSectorAnoEconomico has been created on the line
        ' above.
        CriaRegistosSectoresDisponibilidade()
    End Sub

#End Region

#Region "Actualiza 2012.10.02"

    ''' <summary>
    ''' Adds the school link to warehouses, sets existing warehouses to 0 instead of NULL, then
    ''' links the warehouses that have no schools.
    ''' </summary>
    Private Sub Actualiza_2012_10_02()

        Call CriaCampo("FK_EscolaAgrupamento", "D_Armazem", "INT NULL")

        ' The existence check keeps the UPDATE from failing on an unknown column when CriaCampo
        ' did not add it; on a rerun only rows still NULL change.
        If VerificaExisteCampoTabela("D_Armazem", "FK_EscolaAgrupamento") Then
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Gallerex, "UPDATE D_Armazem SET FK_EscolaAgrupamento = 0 WHERE FK_EscolaAgrupamento IS NULL")
        End If

        'Ver se há armazens sem escolas do agrupamento associadas, para esses armazens associar às respectivas escolas todas

        CriaEscolasDoAgrupamentoNosArmazens()
    End Sub

    ''' <summary>
    ''' Same add-then-fill pattern as above, so older meal-dish-product rows read FK_ProdutoSaida as
    ''' 0 rather than NULL.
    ''' </summary>
    Private Sub Actualiza_2012_10_02_15()
        CriaCampo("FK_ProdutoSaida", "R_RefeicaoPratosProdutos", "INT NULL")

        ' Runs only when the column is present, which avoids an invalid-column error.
        If VerificaExisteCampoTabela("R_RefeicaoPratosProdutos", "FK_ProdutoSaida") Then
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Gallerex, "UPDATE R_RefeicaoPratosProdutos SET FK_ProdutoSaida = 0 WHERE FK_ProdutoSaida IS NULL")
        End If
    End Sub

#End Region

#Region "Actualiza 2012.10.03"

    ''' <summary>
    ''' Adds the third-party name to normal accident details, and existing rows get an empty string.
    ''' </summary>
    Private Sub Actualiza_2012_10_03()

        '58632
        CriaCampo("NomeResponsabilidadeTerceiro", "SE_SinistroNormalDetalhes", "VARCHAR(1000) NULL")

        ' Rows that already have a name are left alone, because only NULLs are replaced.
        If VerificaExisteCampoTabela("SE_SinistroNormalDetalhes", "NomeResponsabilidadeTerceiro") Then
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Gallerex, "UPDATE SE_SinistroNormalDetalhes SET NomeResponsabilidadeTerceiro = '' WHERE NomeResponsabilidadeTerceiro IS NULL")
        End If


    End Sub

#End Region

#Region "Actualiza 2012.10.04"

    ''' <summary>
    ''' Creates six reporting tables: a monthly meal cost with per-day detail, and a Mod3DRE header
    ''' with canteen, buffet and supplement detail tables. The parent-child links are plain INT NULL
    ''' columns, with no constraint declared here.
    ''' </summary>
    Private Sub Actualiza_2012_10_04()

        'Folha de custo
        Dim HA As New Dictionary(Of String, String)

        HA.Add("FK_Escola", "INT NULL")
        HA.Add("Mes", "INT NULL")
        HA.Add("AnoLetivo", "INT NULL")

        ' Each Total column here is matched by a TotalReceita column that Actualiza_2013_02_01
        ' adds to this table.
        HA.Add("TotalEscalaoA", "FLOAT NULL")
        HA.Add("TotalEscalaoB", "FLOAT NULL")
        HA.Add("TotalPOPHA", "FLOAT NULL")
        HA.Add("TotalPOPHB", "FLOAT NULL")
        HA.Add("TotalPOPHS", "FLOAT NULL")
        HA.Add("TotalOutros", "FLOAT NULL")
        HA.Add("TotalPreEscolar", "FLOAT NULL")
        HA.Add("TotalPrimeiroCiclo", "FLOAT NULL")
        HA.Add("TotalEscolaProfissional", "FLOAT NULL")
        HA.Add("TotalProfessorFuncionario", "FLOAT NULL")
        HA.Add("TotalTaxasAdicionais", "FLOAT NULL")

        ' FK_Escola in this table is renamed to FK_EscolaAgrupamento by
        ' Actualiza_2012_10_15_18_00_00.
        CriaTabela("R_CustoRefeicaoMensal", HA)

        Dim HA2 As New Dictionary(Of String, String)

        ' Each daily row points to its monthly row through this key; TotalDiario is only stored
        ' and is not worked out here.
        HA2.Add("FK_CustoRefeicaoMensal", "INT NULL")
        HA2.Add("Dia", "INT NULL")
        HA2.Add("EscalaoA", "FLOAT NULL")
        HA2.Add("EscalaoB", "FLOAT NULL")
        HA2.Add("POPHA", "FLOAT NULL")
        HA2.Add("POPHB", "FLOAT NULL")
        HA2.Add("POPHS", "FLOAT NULL")
        HA2.Add("Outros", "FLOAT NULL")
        HA2.Add("PreEscolar", "FLOAT NULL")
        HA2.Add("PrimeiroCiclo", "FLOAT NULL")
        HA2.Add("Profissional", "FLOAT NULL")
        HA2.Add("ProfessorFuncionario", "FLOAT NULL")
        HA2.Add("TotalDiario", "FLOAT NULL")
        HA2.Add("TaxasAdicionais", "FLOAT NULL")

        CriaTabela("R_CustoRefeicaoDiaria", HA2)

        Dim HA3 As New Dictionary(Of String, String)
        ' Like the monthly cost table, this header's FK_Escola is renamed later to
        ' FK_EscolaAgrupamento.
        HA3.Add("FK_Escola", "INT NULL")
        HA3.Add("AnoLetivo", "INT NULL")
        HA3.Add("Mes", "INT NULL")

        HA3.Add("NumeroTaxas", "INT NULL")
        HA3.Add("TotalTaxas", "FLOAT NULL")

        HA3.Add("CustoMedioRefeicao", "FLOAT NULL")
        HA3.Add("DiasFuncionamentoRefeitorio", "INT NULL")
        HA3.Add("ReceitaRefeitorio", "FLOAT NULL")

        HA3.Add("DiasFuncionamentoBufete", "INT NULL")
        HA3.Add("CustoMedioBufete", "FLOAT NULL")
        HA3.Add("ReceitaBufete", "FLOAT NULL")

        CriaTabela("R_Mod3DRE", HA3)


        Dim HA4 As New Dictionary(Of String, String)
        ' FK_Mod3DRE, Tipo and Descricao start each of the three detail tables, so each header row
        ' can have several typed and labelled rows in each one.
        HA4.Add("FK_Mod3DRE", "INT NULL")
        HA4.Add("Tipo", "INT NULL")
        HA4.Add("Descricao", "VARCHAR(50) NULL")

        HA4.Add("PreEscolar", "FLOAT NULL")
        HA4.Add("PrimeiroCiclo", "FLOAT NULL")
        HA4.Add("Ciclo2A", "FLOAT NULL")
        HA4.Add("Ciclo2B", "FLOAT NULL")
        HA4.Add("Ciclo2SD", "FLOAT NULL")
        HA4.Add("Ciclo3A", "FLOAT NULL")
        HA4.Add("Ciclo3B", "FLOAT NULL")
        HA4.Add("Ciclo3SD", "FLOAT NULL")
        HA4.Add("SecA", "FLOAT NULL")
        HA4.Add("SecB", "FLOAT NULL")
        HA4.Add("SecSD", "FLOAT NULL")
        HA4.Add("POPHBasicoA", "FLOAT NULL")
        HA4.Add("POPHBasicoB", "FLOAT NULL")
        HA4.Add("POPHBasicoSD", "FLOAT NULL")
        HA4.Add("POPHSecA", "FLOAT NULL")
        HA4.Add("POPHSecB", "FLOAT NULL")
        HA4.Add("POPHSecSD", "FLOAT NULL")
        HA4.Add("OutrosAlunos", "FLOAT NULL")
        HA4.Add("OutrosUtentes", "FLOAT NULL")

        ' This canteen table has one PrimeiroCiclo column; Actualiza_2013_03_20 adds
        ' PrimeiroCiclo_B and PrimeiroCiclo_SD next to it.
        CriaTabela("R_Mod3DRERefeitorio", HA4)

        Dim HA5 As New Dictionary(Of String, String)
        HA5.Add("FK_Mod3DRE", "INT NULL")
        HA5.Add("Tipo", "INT NULL")
        HA5.Add("Descricao", "VARCHAR(50) NULL")

        HA5.Add("Ciclo1A", "FLOAT NULL")
        HA5.Add("Ciclo1B", "FLOAT NULL")
        HA5.Add("Ciclo1SD", "FLOAT NULL")
        HA5.Add("Ciclo2A", "FLOAT NULL")
        HA5.Add("Ciclo2B", "FLOAT NULL")
        HA5.Add("Ciclo2SD", "FLOAT NULL")
        HA5.Add("Ciclo3A", "FLOAT NULL")
        HA5.Add("Ciclo3B", "FLOAT NULL")
        HA5.Add("Ciclo3SD", "FLOAT NULL")
        HA5.Add("SecA", "FLOAT NULL")
        HA5.Add("SecB", "FLOAT NULL")
        HA5.Add("SecSD", "FLOAT NULL")
        HA5.Add("POPHBasicoA", "FLOAT NULL")
        HA5.Add("POPHBasicoB", "FLOAT NULL")
        HA5.Add("POPHBasicoSD", "FLOAT NULL")
        HA5.Add("POPHSecA", "FLOAT NULL")
        HA5.Add("POPHSecB", "FLOAT NULL")
        HA5.Add("POPHSecSD", "FLOAT NULL")
        HA5.Add("Professores", "FLOAT NULL")
        HA5.Add("Funcionarios", "FLOAT NULL")
        HA5.Add("Outros", "FLOAT NULL")
        ' Unlike the canteen table, the buffet table splits the first cycle into A, B and SD and
        ' counts teachers and staff apart.
        CriaTabela("R_Mod3DREBufete", HA5)


        Dim HA6 As New Dictionary(Of String, String)
        HA6.Add("FK_Mod3DRE", "INT NULL")
        HA6.Add("Tipo", "INT NULL")
        HA6.Add("Descricao", "VARCHAR(50) NULL")

        ' The supplement columns go by school year, each group followed by its own subtotal column
        ' (5-6, 7-9, 10-12) and a closing Total; all are stored values.
        HA6.Add("Alunos5Ano", "FLOAT NULL")
        HA6.Add("Alunos6Ano", "FLOAT NULL")
        HA6.Add("Sub56Total", "FLOAT NULL")

        HA6.Add("Alunos7Ano", "FLOAT NULL")
        HA6.Add("Alunos8Ano", "FLOAT NULL")
        HA6.Add("Alunos9Ano", "FLOAT NULL")
        HA6.Add("Sub789Total", "FLOAT NULL")

        HA6.Add("Alunos10Ano", "FLOAT NULL")
        HA6.Add("Alunos11Ano", "FLOAT NULL")
        HA6.Add("Alunos12Ano", "FLOAT NULL")
        HA6.Add("Sub101112Total", "FLOAT NULL")

        HA6.Add("Total", "FLOAT NULL")


        CriaTabela("R_Mod3DRESuplementos", HA6)

    End Sub

#End Region

#Region "Actualiza 2012.10.08"

    ''' <summary>
    ''' Removes repeated product lines inside each final stock count: for each
    ''' FK_ProdutoConfiguracao that has two or more lines, it keeps the line with the highest PK and
    ''' deletes the others together with their warehouse stock rows.
    ''' </summary>
    Private Sub Actualiza_2012_10_08()
        'ApagaçaoProdutosRepetidosPorSector:

        For Each Row1 As DataRow In SQL.Q(ConnString.SubsonicProviderHelpers.Gallerex, "SELECT PK_ExistenciaFinal FROM E_ExistenciaFinal", SQL.EmptyParam).Rows
            ' One query per E_ExistenciaFinal row, with the integer key joined into the WHERE
            ' text.
            Dim DadosProdutosRepetidos As DataTable = SQL.Q(ConnString.SubsonicProviderHelpers.Gallerex, " SELECT PK_ExistenciaFinalProduto ,FK_ProdutoConfiguracao FROM E_ExistenciaFinalProduto Where FK_ExistenciaFinal = " & Row1("PK_ExistenciaFinal"), SQL.EmptyParam)
            'retorna todos os produto repetidos
            Dim ProdutosRepetidos As List(Of Integer) = DataTables.Distinct(DadosProdutosRepetidos, "FK_ProdutoConfiguracao")

            ' Every distinct configuration is visited; the Count test below skips those with only
            ' one line.
            For Each ProdutoRepetido In ProdutosRepetidos

                ' DataTable.Select takes a filter expression, so an integer value such as 42 gives
                ' "FK_ProdutoConfiguracao = 42".
                Dim LinhasProdutosRepetidos = DadosProdutosRepetidos.Select("FK_ProdutoConfiguracao = " & ProdutoRepetido)
                'Existência Final Produto com FK_ProdutoConfiguracao Repetido
                Dim ExistenciaFinalProdutoRepetidoID As List(Of Integer) = DataTables.Distinct(LinhasProdutosRepetidos, "PK_ExistenciaFinalProduto")

                ' A single line has nothing to remove.
                If ExistenciaFinalProdutoRepetidoID.Count < 2 Then
                    Continue For
                Else
                    Dim ExistenciaFinalProdutoID As Integer = ExistenciaFinalProdutoRepetidoID.Max()
                    ExistenciaFinalProdutoRepetidoID.Remove(ExistenciaFinalProdutoID)

                    For Each ExistenciaFinalProduto In ExistenciaFinalProdutoRepetidoID
                        ' Warehouse rows go first, so none is left pointing at a product line
                        ' removed just after.
                        SQL.X(ConnString.SubsonicProviderHelpers.Gallerex, " DELETE FROM E_ExistenciaArmazem  WHERE FK_ExistenciaFinalProduto =  " & ExistenciaFinalProduto, SQL.EmptyParam)
                        SQL.X(ConnString.SubsonicProviderHelpers.Gallerex, "  DELETE FROM E_ExistenciaFinalProduto  WHERE  PK_ExistenciaFinalProduto = " & ExistenciaFinalProduto, SQL.EmptyParam)
                    Next
                End If
            Next
        Next

        'Criar campo no leite
        CriaCampo("NAlunosPresentes", "LE_LeiteEscolarDiario", "INT NULL")

        ' Same guarded fill as the earlier steps; existing daily milk rows get 0 students present.
        If VerificaExisteCampoTabela("LE_LeiteEscolarDiario", "NAlunosPresentes") Then
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Gallerex, "UPDATE LE_LeiteEscolarDiario SET NAlunosPresentes = 0 WHERE NAlunosPresentes IS NULL")
        End If

    End Sub
#End Region

#Region "Actualiza 2012.10.15"

    ''' <summary>
    ''' Sets AnoEconomico to 2012 on every first-payment charge that belongs to a merit grant whose
    ''' application is in school year 2012.
    ''' </summary>
    Private Sub Actualiza_2012_10_15()

        ' Several grants can point to the same charge, which is why the keys are made distinct
        ' before the update.
        Dim DadosBolsasAno As DataTable = SQL.Q(ConnString.SubsonicProviderHelpers.Gallerex, " SELECT  FK_Encargo1P, AnoLectivo " &
                                                            " FROM S_BolsaMerito INNER JOIN S_Candidaturas" &
                                                            " ON S_BolsaMerito.FK_Candidatura = S_Candidaturas.PK_Candidatura " &
                                                            " WHERE  S_Candidaturas.AnoLectivo = 2012 ", SQL.EmptyParam)

        Dim EncargosAAlterar As List(Of Integer) = DataTables.Distinct(DadosBolsasAno, "FK_Encargo1P").ToList()

        Dim SQLUpdateEncargos As String
        ' BuildIN turns the key list into the IN list text, so all matching charges change in one
        ' statement.
        SQLUpdateEncargos = " UPDATE M_Encargo SET AnoEconomico = 2012  WHERE PK_Encargo  IN " & BuildIN(EncargosAAlterar, "")
        SQL.X(ConnString.SubsonicProviderHelpers.Gallerex, SQLUpdateEncargos, SQL.EmptyParam)

    End Sub

#End Region

#Region "Actualiza 2012.10.15.18.00.00"

    ''' <summary>
    ''' Creates the supplement header and its per-student detail table, then renames the school
    ''' column in the two tables from 2012.10.04.
    ''' </summary>
    Private Sub Actualiza_2012_10_15_18_00_00()

        'TabelaSuplemento
        Dim HA As New Dictionary(Of String, String)

        HA.Add("FK_Escola", "INT NULL")
        HA.Add("Mes", "INT NULL")
        HA.Add("AnoLetivo", "INT NULL")

        CriaTabela("R_Suplementos", HA)

        'TabelaSuplementosAlunos
        Dim HA2 As New Dictionary(Of String, String)

        ' FK_Suplementos links each detail row to its R_Suplementos header; cycle and tier are
        ' stored as MISI codes.
        HA2.Add("FK_Suplementos", "INT NULL")
        HA2.Add("FK_EscolaAgrupamento", "INT NULL")
        HA2.Add("CodCicloMISI", "INT NULL")
        HA2.Add("CodEscalaoMISI", "INT NULL")
        HA2.Add("NumeroAlunos", "INT NULL")
        HA2.Add("NumeroSuplementos", "INT NULL")

        CriaTabela("R_SuplementosAlunos", HA2)

        'alterar campo FK_Escola para FK_EscolaAgrupamento
        AlteraNomeCampoNaTabela("R_CustoRefeicaoMensal", "FK_Escola", "FK_EscolaAgrupamento")
        ' The new name matches the FK_EscolaAgrupamento used by the tables made in this same step.
        AlteraNomeCampoNaTabela("R_Mod3DRE", "FK_Escola", "FK_EscolaAgrupamento")

    End Sub

#End Region

#Region "Actualiza 2012.10.18"

    ''' <summary>
    ''' Moves charges from payment forms 7, 8 and 9 to 1, 2 and 3; for example, a charge with 8 ends
    ''' with 2.
    ''' </summary>
    Private Sub Actualiza_2012_10_18()

        Dim SQLDropTabela As String
        ' The variable holds only UPDATE statements; none of the targets 1 to 3 is also a source,
        ' so the order of the three statements does not change the result.
        SQLDropTabela = " UPDATE M_Encargo SET FK_FormaPagamento = 1  WHERE FK_FormaPagamento = 7;"
        SQLDropTabela &= " UPDATE M_Encargo SET FK_FormaPagamento = 2 WHERE FK_FormaPagamento = 8;"
        SQLDropTabela &= " UPDATE M_Encargo SET FK_FormaPagamento = 3 WHERE FK_FormaPagamento = 9 "
        ' The three statements are joined with semicolons and sent in a single call.
        SQL.X(ConnString.SubsonicProviderHelpers.Gallerex, SQLDropTabela, SQL.EmptyParam)

    End Sub

#End Region

#Region "Actualiza 2012.10.22"

    Private Sub Actualiza_2012_10_22()
        CriaCampo("ReqSegurosPorAnoCivil", "D_Configuracoes", "BIT NULL")
    End Sub


#End Region

#Region "Actualiza 2012.10.23"

    Private Sub Actualiza_2012_10_23()
        CriaTabela("S_MovimentosContaCorrente")
    End Sub


#End Region


#Region "Actualiza 2012.10.24"

    ''' <summary>
    ''' Entry and exit times are kept as short text, while the home-to-school distance is an
    ''' integer.
    ''' </summary>
    Private Sub Actualiza_2012_10_24()
        CriaCampo("HorarioEntradaAluno", "SE_SinistroAtropelamentoDetalhes", "VARCHAR(20) NULL")
        CriaCampo("HorarioSaidaAluno", "SE_SinistroAtropelamentoDetalhes", "VARCHAR(20) NULL")
        CriaCampo("DistanciaCasaEscola", "SE_SinistroAtropelamentoDetalhes", "INT NULL")
    End Sub

#End Region

#Region "Actualiza 2012.10.25"

    Private Sub Actualiza_2012_10_25()

        ApagaSectoresRepetidos()

    End Sub

#End Region

#Region "Actualiza 2012.11.07"

    Private Sub Actualiza_2012_11_07()
        CriaTabela("S_VisitasEstudo")
    End Sub

#End Region

#Region "Actualiza 2012.11.08"

    ''' <summary>
    ''' The external-program key is stored as VARCHAR(50), so external ids are kept as text on both
    ''' meal tables.
    ''' </summary>
    Private Sub Actualiza_2012_11_08()
        CriaCampo("FK_ProgramaExterno", "R_TipoEmenta", "VARCHAR(50) NULL")
        CriaCampo("FK_ProgramaExterno", "R_TipoRefeicao", "VARCHAR(50) NULL")
    End Sub

#End Region

#Region "Actualiza 2012.11.09"

    ''' <summary>
    ''' These columns go on S_VisitasEstudo, which was created by name in Actualiza_2012_11_07.
    ''' </summary>
    Private Sub Actualiza_2012_11_09()
        CriaCampo("FK_EscolaAgrupamento", "S_VisitasEstudo", "INT NULL")
        CriaCampo("FK_Trimestre", "S_VisitasEstudo", "INT NULL")
        CriaCampo("AnoLectivo", "S_VisitasEstudo", "INT NULL")
    End Sub


#End Region

#Region "Actualiza 2012.11.12"

    Private Sub Actualiza_2012_11_12()
        CriaTabela("D_Log")
    End Sub

#End Region

#Region "Actualiza 2012.11.13"

    Private Sub Actualiza_2012_11_13()
        CriaTabela("R_RefeicaoSenhasSige")
    End Sub

#End Region

#Region "Actualiza 2012.11.14"

    Private Sub Actualiza_2012_11_14()

        SubstituiAbono_7_Por_6_Em_2012()

    End Sub

#End Region

#Region "Actualiza 2012.11.20"

    Private Sub Actualiza_2012_11_20()
        CriaTabela("R_RefeicaoPratosSige")
    End Sub

#End Region

#Region "Actualiza 2012.11.21"

    ''' <summary>
    ''' Only the row with key 1 is renamed; other responsibility rows are not touched.
    ''' </summary>
    Private Sub Actualiza_2012_11_21()

        'Alterar a designação da primeira responsabilidade de "Indeterminados" para "Indeterminada":

        ExecuteSQL(ConnString.SubsonicProviderHelpers.Gallerex, "UPDATE SE_SinistroResponsabilidadeAcidente SET ResponsabilidadeAcidente = 'Indeterminada' Where Pk_SinistroResponsabilidadeAcidente = 1")

    End Sub

#End Region

#Region "Actualiza 2012.11.28"

    Private Sub Actualiza_2012_11_28()
        ' Extends R_RefeicaoSenhasSige, created in Actualiza_2012_11_13.
        CriaCampo("FK_NivelEnsino", "R_RefeicaoSenhasSige", "INT NULL")
    End Sub

#End Region

#Region "Actualiza 2012.11.30"

    Private Sub Actualiza_2012_11_30()
        ' Five tables, all created from their names alone; later steps add columns to
        ' C_ContaGerencia.
        CriaTabela("C_ContaGerencia")
        CriaTabela("C_ContaGerenciaSectores")
        CriaTabela("D_DRE")
        CriaTabela("C_Cargo")
        CriaTabela("C_CargoContaGerencia")
    End Sub

#End Region

#Region "Actualiza 2012.12.19"

    Private Sub Actualiza_2012_12_19()
        ' Existing exit rows keep NULL in both columns, since no fill follows.
        CriaCampo("ValorTotalSaida", "P_ProdutoSaida", "FLOAT NULL")
        CriaCampo("SaidaManual", "P_ProdutoSaida", "BIT NULL")
    End Sub

#End Region

#Region "Actualiza 2012.12.28"

    Private Sub Actualiza_2012_12_28()

        ' Columns added to C_ContaGerencia, made in Actualiza_2012_11_30.
        CriaCampo("ValorJuros", "C_ContaGerencia", "FLOAT NULL")
        CriaCampo("ValorDepositos", "C_ContaGerencia", "FLOAT NULL")
        CriaCampo("ValorCheques", "C_ContaGerencia", "FLOAT NULL")
        CriaCampo("NumeroActa", "C_ContaGerencia", "INT NULL")
        CriaCampo("DescActa", "C_ContaGerencia", "VARCHAR(5000) NULL")

    End Sub
#End Region

#Region "Actualiza 2013.02.01"

    ''' <summary>
    ''' Adds eleven revenue columns, one for each of the eleven Total columns created with
    ''' R_CustoRefeicaoMensal in Actualiza_2012_10_04.
    ''' </summary>
    Private Sub Actualiza_2013_02_01()
        'Include os campos de Receita em Custo de Refeição Mensal:

        CriaCampo("TotalReceitaEscA", "R_CustoRefeicaoMensal", "FLOAT NULL")
        CriaCampo("TotalReceitaEscB", "R_CustoRefeicaoMensal", "FLOAT NULL")
        CriaCampo("TotalReceitaEscPOPHA", "R_CustoRefeicaoMensal", "FLOAT NULL")
        CriaCampo("TotalReceitaEscPOPHB", "R_CustoRefeicaoMensal", "FLOAT NULL")
        CriaCampo("TotalReceitaEscPOPHS", "R_CustoRefeicaoMensal", "FLOAT NULL")
        CriaCampo("TotalReceitaEscOutros", "R_CustoRefeicaoMensal", "FLOAT NULL")
        CriaCampo("TotalReceitaPreEsc", "R_CustoRefeicaoMensal", "FLOAT NULL")
        CriaCampo("TotalReceita1Ciclo", "R_CustoRefeicaoMensal", "FLOAT NULL")
        CriaCampo("TotalReceitaProfissional", "R_CustoRefeicaoMensal", "FLOAT NULL")
        CriaCampo("TotalReceitaProfFunc", "R_CustoRefeicaoMensal", "FLOAT NULL")
        CriaCampo("TotalReceitaTaxasAd", "R_CustoRefeicaoMensal", "FLOAT NULL")

    End Sub

#End Region

#Region "Actualiza 2013.01.31"

    Private Sub Actualiza_2013_01_31()
        'Criar tabela de ligação Armazens Gallerex - Armazens Sige
        CriaTabela("D_LigacaoArmazemSige")
    End Sub

#End Region

#Region "Actualiza 2013.02.21"

    Private Sub Actualiza_2013_02_21()
        ' Uses a different helper from CriaTabela, with only a table name passed.
        CriaTabelaEmUtilizadoresMaisPermissoes("PerfisManuais")
    End Sub

#End Region

#Region "Actualiza 2013.03.08"

    Private Sub Actualiza_2013_03_08()
        CriaCampo("Observacoes", "F_FolhaCofreMovimento", "VARCHAR(500) NULL")
    End Sub

#End Region

#Region "Actualiza 2013.03.11"

    ''' <summary>
    ''' Eight counters added in pairs, one for pre-school (JI) and one for the first cycle, covering
    ''' operating days, enrolled, consumption days and servings.
    ''' </summary>
    Private Sub Actualiza_2013_03_11()

        CriaCampo("DiasFuncJI_OAN", "LE_LeiteEscolar", "INT NULL")
        CriaCampo("DiasFunc1Ciclo_OAN", "LE_LeiteEscolar", "INT NULL")
        CriaCampo("MatriculadosJI_OAN", "LE_LeiteEscolar", "INT NULL")
        CriaCampo("Matriculados1Ciclo_OAN", "LE_LeiteEscolar", "INT NULL")
        CriaCampo("DiasConsumoJI_OAN", "LE_LeiteEscolar", "INT NULL")
        CriaCampo("DiasConsumo1Ciclo_OAN", "LE_LeiteEscolar", "INT NULL")
        CriaCampo("ServidosJI_OAN", "LE_LeiteEscolar", "INT NULL")
        CriaCampo("Servidos1Ciclo_OAN", "LE_LeiteEscolar", "INT NULL")

        ' A free-text setting added to D_Configuracoes in the same step.
        CriaCampo("DescricaoDRE", "D_Configuracoes", "VARCHAR(500) NULL")

    End Sub

#End Region

#Region "Actualiza 2013.03.14"

    Private Sub Actualiza_2013_03_14()
        CriaCampo("Turmas", "S_VisitasEstudo", "VARCHAR(100) NULL")
        CriaCampo("ColocaNCompromissoDocBolsaMerito", "D_Configuracoes", "BIT NULL")
    End Sub

#End Region

#Region "Actualiza 2013.03.15"

    Private Sub Actualiza_2013_03_15()
        CriaTiposMovimentoFolhaCofreRefeitorio()
    End Sub

#End Region

#Region "Actualiza 2013.03.20"

    ''' <summary>
    ''' Splits the first cycle in the Mod3DRE canteen table by tier, next to the existing
    ''' PrimeiroCiclo column.
    ''' </summary>
    Private Sub Actualiza_2013_03_20()
        ' Adiciona o 1º Ciclo ao Mod. 3 DRE
        CriaCampo("PrimeiroCiclo_B", "R_Mod3DRERefeitorio", "FLOAT NULL")
        CriaCampo("PrimeiroCiclo_SD", "R_Mod3DRERefeitorio", "FLOAT NULL")
    End Sub

#End Region

#Region "Actualiza 2013.03.22"

    Private Sub Actualiza_2013_03_22()
        'Cria Coluna "IDArmazemProgramaExterno" na tabela "D_Armazem" para servir de ligação com o programa externo
        CriaCampo("IDArmazemProgramaExterno", "D_Armazem", "INT NULL")
        ' Unlike the earlier add-then-fill steps, no VerificaExisteCampoTabela check comes first,
        ' so this UPDATE counts on CriaCampo having added the column.
        ExecuteSQL(ConnString.SubsonicProviderHelpers.Gallerex, "UPDATE D_Armazem SET IDArmazemProgramaExterno = 0 WHERE IDArmazemProgramaExterno IS NULL")
    End Sub

#End Region

#Region "Actualiza 2013.04.01"

    ''' <summary>
    ''' Adds a settings flag and a code column on the cash-sheet movement types, then runs
    ''' UpdateCodigoInternoTipoMovimentoFolhaCofre once the column exists.
    ''' </summary>
    Private Sub Actualiza_2013_04_01()
        CriaCampo("CalculoMapa7ASenhasPorFolhaCofre", "D_Configuracoes", "BIT NULL")
        CriaCampo("CodigoInternoTipoMovimento", "F_TipoMovimentoFolhaCofre", "INT NULL")
        UpdateCodigoInternoTipoMovimentoFolhaCofre()
    End Sub

#End Region

#Region "Actualiza 2013.04.03"

    Private Sub Actualiza_2013_04_03()
        CriaTabela("M_Recibo")
    End Sub

#End Region

#Region "Actualiza 2013.04.08"

    Private Sub Actualiza_2013_04_08()
        CriaTabela("SE_AlunosSeguroViagem")
    End Sub

#End Region

#Region "Actualiza 2013.04.15"

    Private Sub Actualiza_2013_04_15()
        ' Two amount columns for the next management period, added before
        ' InsereValorDepositoSeguinteEmContaGerencia is called.
        CriaCampo("GerenciaSeguinteCofre", "C_ContaGerencia", "FLOAT NULL")
        CriaCampo("GerenciaSeguinteDeposito", "C_ContaGerencia", "FLOAT NULL")

        'Actualizar gerencia seguinte de deposito com o saldo inicial de deposito a disponibilizar
        InsereValorDepositoSeguinteEmContaGerencia()

    End Sub

#End Region

#Region "Actualiza 2013.04.19"

    Private Sub Actualiza_2013_04_19()
        CriaTabela("M_MovimentoEncargoProduto")
        CriaTabela("M_MovimentoEncargoProdutoArmazem")
    End Sub

#End Region

#Region "Actualiza 2013.05.10"

    Private Sub Actualiza_2013_05_10()
        CriaTabela("ME_ManualEscolar")
        CriaTabela("ME_ManualEscolarAluno")
        CriaTabela("ME_EstadoManual")
    End Sub

#End Region

#Region "Actualiza 2013.05.28"

    Private Sub Actualiza_2013_05_28()
        CriaCampo("NomeEscolaImpressao", "D_Configuracoes", "VARCHAR(300) NULL")
        CriaCampo("CodEscolaMISI", "D_Configuracoes", "VARCHAR(50) NULL")
    End Sub

#End Region

#Region "Actualiza 2013.06.06"

    Private Sub Actualiza_2013_06_06()
        ' The check makes this step do nothing when ME_ManualEscolar, created in
        ' Actualiza_2013_05_10, is not present.
        If VerificaExisteTabela("ME_ManualEscolar") Then
            CriaCampo("FK_EscolaAgrupamento", "ME_ManualEscolar", "INT NULL")
        End If
    End Sub

#End Region

#Region "Actualiza 2013.06.07"
    Private Sub Actualiza_2013_06_07()

        ' Existing warehouse entries keep NULL in this column, since no fill follows.
        CriaCampo("FK_Saidaproduto", "P_EntradaProdutoArmazem", "INT NULL")
    End Sub
#End Region

#Region "Actualiza 2013.06.19"
    ''' <summary>
    ''' Adds one text setting to D_Configuracoes, with no fill for existing rows.
    ''' </summary>
    Private Sub Actualiza_2013_06_19()
        'Criar campo para o nome do tesoureiro
        CriaCampo("NomeTesoureiro", "D_Configuracoes", "VARCHAR(300) NULL")

    End Sub
#End Region
End Class

End Namespace
