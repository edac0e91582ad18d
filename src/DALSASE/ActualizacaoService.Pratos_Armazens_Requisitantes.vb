' Seeds fixed lookup rows and reshapes existing data in the database as part of an update routine.
' Most methods build one string of literal INSERT or UPDATE statements and send it in a single
' ExecuteSQL call through SubsonicProviderHelpers. The others first read with Core.SQL.Q, which
' returns a DataTable, and then write row by row or with one statement through Core.SQL.X. No
' fields are shared and every method builds its SQL in locals, so the only coupling is through
' table contents. CopiaExistenciasParaExistenciasArmazens looks up D_Armazem by sector, so it
' finds only warehouses already inserted, such as those from CriaRegistosArmazem for sectors 10,
' 14, 20 and 28. None of the seed methods checks for existing rows, so repeated runs depend on the
' schema to reject duplicates.
Imports LorroTix.SubSonicHelper.ConnString
Imports InovarMais
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix.DALSASE

    Partial Class ActualizacaoService

        ''' <summary>
        ''' cria um registo default da tabela R_TipoPrato
        ''' </summary>
        Private Sub CriaRegistoTipoPratos()
            ' Starts empty and is then overwritten; the real text begins with the first INSERT
            ' below.
            Dim sql As String = ""

            ' Each statement ends with a semicolon and a space, so appending the next INSERT keeps
            ' the batch valid; the Tipo codes 1, 2 and 3 are written as literals, not generated.
            sql = "INSERT INTO R_TipoPrato (Tipo, NomeTipoPrato, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (1, 'Sopa', GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

            sql += "INSERT INTO R_TipoPrato (Tipo, NomeTipoPrato, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                   "VALUES (2, 'Prato', GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

            sql += "INSERT INTO R_TipoPrato (Tipo, NomeTipoPrato, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                   "VALUES (3, 'Sobremesa', GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA') "

            ' All three inserts travel in one call and no transaction is opened here, so how a
            ' failure part-way through behaves is left to ExecuteSQL and the server.
            ExecuteSQL(SubsonicProviderHelpers.Gallerex, sql)
        End Sub

        ''' <summary>
        ''' cria um registo default da tabela R_TipoCantina
        ''' </summary>
        Private Sub CriaRegistoTipoCantina()
            ' Same single-batch pattern as the dish types: two literal Tipo codes, 1 and 2, with
            ' GETDATE() filling both timestamps.
            Dim sql As String = ""

            ' GETDATE() is evaluated by the server, so CreatedOn and ModifiedOn carry the database
            ' server's clock, not the client's.
            sql = "INSERT INTO R_TipoCantina (Tipo, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (1, 'Gestão Directa', GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA'); "

            sql += "INSERT INTO R_TipoCantina (Tipo, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                   "VALUES (2, 'Gestão Concessionada', GETDATE(), 'GALMELIO-TRUNCATURA', GETDATE(), 'GALMELIO-TRUNCATURA') "

            ' One round trip inserts both rows.
            ExecuteSQL(SubsonicProviderHelpers.Gallerex, sql)
        End Sub

        ''' <summary>
        ''' cria um registo default da tabela D_FormaPagamento
        ''' </summary>
        Private Sub CriaRegistosTabelaFormaPagamento()
            ' Three payment forms, each with a literal Tipo code and a one-letter Sigla: N, T and
            ' C.
            Dim sql As String = ""

            ' The statement separator here is " ;" rather than "; "; SQL Server accepts either.
            sql = "INSERT INTO D_FormaPagamento (Tipo, Sigla, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (1, 'N', 'Numerário', GETDATE(), 'GALMELIO', GETDATE(), 'GALMELIO') ;"

            sql += "INSERT INTO D_FormaPagamento (Tipo, Sigla, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                   "VALUES (2, 'T', 'Transferência Bancária', GETDATE(), 'GALMELIO', GETDATE(), 'GALMELIO') ;"

            sql += "INSERT INTO D_FormaPagamento (Tipo, Sigla, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                   "VALUES (3, 'C', 'Cheque', GETDATE(), 'GALMELIO', GETDATE(), 'GALMELIO') "

            ' The three inserts run as one batch.
            ExecuteSQL(SubsonicProviderHelpers.Gallerex, sql)
        End Sub

        ''' <summary>
        ''' cria um registo default da tabela d_Iva na Gallerex
        ''' </summary>
        Private Sub CriaRegistosTabelaIva()
            ' Fourteen VAT rows, from 0 to 0.23, sent as one batch.
            Dim sql As String = ""

            ' Iva holds the rate as a fraction while DescricaoIVA holds the label as a percentage:
            ' 0.23 pairs with '23 %', so a net amount of 100 times 0.23 gives 23 of tax.
            sql = "INSERT INTO D_Iva (Iva, DescricaoIVA, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (0, 'NA', GETDATE(), 'GALMELIO', GETDATE(), 'GALMELIO') ;"

            ' Numeric literals use a point as the decimal separator because they are plain SQL
            ' text, independent of the client culture.
            sql += "INSERT INTO D_Iva (Iva, DescricaoIVA, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                   "VALUES (0.05,'5 %', GETDATE(), 'GALMELIO', GETDATE(), 'GALMELIO') ;"

            sql += "INSERT INTO D_Iva (Iva, DescricaoIVA, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                   "VALUES (0.06, '6 %', GETDATE(), 'GALMELIO', GETDATE(), 'GALMELIO') ;"

            sql += "INSERT INTO D_Iva (Iva, DescricaoIVA, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                   "VALUES (0.07, '7 %', GETDATE(), 'GALMELIO', GETDATE(), 'GALMELIO') ;"

            sql += "INSERT INTO D_Iva (Iva, DescricaoIVA, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                   "VALUES (0.12, '12 %', GETDATE(), 'GALMELIO', GETDATE(), 'GALMELIO'); "

            sql += "INSERT INTO D_Iva (Iva, DescricaoIVA, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                   "VALUES (0.13, '13 %', GETDATE(), 'GALMELIO', GETDATE(), 'GALMELIO'); "

            sql += "INSERT INTO D_Iva (Iva, DescricaoIVA, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                   "VALUES (0.15, '15 %', GETDATE(), 'GALMELIO', GETDATE(), 'GALMELIO'); "

            sql += "INSERT INTO D_Iva (Iva, DescricaoIVA, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                   "VALUES (0.16, '16 %', GETDATE(), 'GALMELIO', GETDATE(), 'GALMELIO'); "

            sql += "INSERT INTO D_Iva (Iva, DescricaoIVA, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                   "VALUES (0.17, '17 %', GETDATE(), 'GALMELIO', GETDATE(), 'GALMELIO'); "

            sql += "INSERT INTO D_Iva (Iva, DescricaoIVA, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                   "VALUES (0.18, '18 %', GETDATE(), 'GALMELIO', GETDATE(), 'GALMELIO'); "

            sql += "INSERT INTO D_Iva (Iva, DescricaoIVA, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                   "VALUES (0.19, '19 %', GETDATE(), 'GALMELIO', GETDATE(), 'GALMELIO'); "

            sql += "INSERT INTO D_Iva (Iva, DescricaoIVA, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                   "VALUES (0.20, '20 %', GETDATE(), 'GALMELIO', GETDATE(), 'GALMELIO'); "

            sql += "INSERT INTO D_Iva (Iva, DescricaoIVA, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                   "VALUES (0.21, '21 %', GETDATE(), 'GALMELIO', GETDATE(), 'GALMELIO'); "

            sql += "INSERT INTO D_Iva (Iva, DescricaoIVA, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                   "VALUES (0.22, '22 %', GETDATE(), 'GALMELIO', GETDATE(), 'GALMELIO'); "

            sql += "INSERT INTO D_Iva (Iva, DescricaoIVA, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                   "VALUES (0.23, '23 %', GETDATE(), 'GALMELIO', GETDATE(), 'GALMELIO') "

            ' Because everything goes out in one call, a failure partway leaves it to the server
            ' which earlier rows remain.
            ExecuteSQL(SubsonicProviderHelpers.Gallerex, sql)
        End Sub

        ''' <summary>
        ''' cria registos na tabela de armazem
        ''' </summary>
        Private Sub CriaRegistosArmazem()
            ' Five warehouses, all for FK_Escola 1, on sectors 1, 10, 14, 20 and 28.
            Dim sql As String = ""

            ' ArmazemAtivo is set to 1 for every row, so each warehouse starts active.
            sql = "INSERT INTO D_Armazem (FK_Escola, FK_Setor, NomeArmazem, ArmazemAtivo, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy) " &
                  "VALUES (1, 1, 'Armazém AE', 1, GETDATE(), GETDATE(), 'GALMELIO', 'GALMELIO'); "

            ' Sector 10 here is the one CopiaExistenciasParaExistenciasArmazens uses for the
            ' buffet stock; sectors 14, 20 and 28 below are its other three lookups.
            sql += "INSERT INTO D_Armazem (FK_Escola, FK_Setor, NomeArmazem, ArmazemAtivo, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy) " &
                   "VALUES (1, 10, 'Armazém Bufete', 1, GETDATE(), GETDATE(), 'GALMELIO', 'GALMELIO'); "

            sql += "INSERT INTO D_Armazem (FK_Escola, FK_Setor, NomeArmazem, ArmazemAtivo, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy) " &
                   "VALUES (1, 14, 'Armazém Papelaria', 1, GETDATE(), GETDATE(), 'GALMELIO', 'GALMELIO'); "

            sql += "INSERT INTO D_Armazem (FK_Escola, FK_Setor, NomeArmazem, ArmazemAtivo, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy) " &
                   "VALUES (1, 20, 'Armazém Refeitório', 1, GETDATE(), GETDATE(), 'GALMELIO', 'GALMELIO'); "

            sql += "INSERT INTO D_Armazem (FK_Escola, FK_Setor, NomeArmazem, ArmazemAtivo, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy) " &
                   "VALUES (1, 28, 'Armazém LE', 1, GETDATE(), GETDATE(), 'GALMELIO', 'GALMELIO') "

            ' The sector-1 warehouse is inserted too, but the stock copy method never asks for
            ' sector 1.
            ExecuteSQL(SubsonicProviderHelpers.Gallerex, sql)
        End Sub

        ''' <summary>
        ''' cria registos tipo saida de produto da tabela de tipo armazem
        ''' </summary>
        Private Sub CriaRegistosTipoSaidaProduto()
            ' Six movement types with literal codes 1 to 6; the first is an entry (Sigla E), the
            ' others are exits, vending or transfers.
            Dim sql As String = ""

            ' TipoAtivo is 1 for every type, so all six start active.
            sql = "INSERT INTO D_TipoMovimentoProduto (Tipo, Sigla, Descricao, TipoAtivo, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy) " &
                  "VALUES (1, 'E', 'Entrada - Normal', 1, GETDATE(), GETDATE(), 'GALMELIO', 'GALMELIO'); "

            sql += "INSERT INTO D_TipoMovimentoProduto (Tipo, Sigla, Descricao, TipoAtivo, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy) " &
                   "VALUES (2, 'S', 'Saída - Normal', 1, GETDATE(), GETDATE(), 'GALMELIO', 'GALMELIO'); "

            sql += "INSERT INTO D_TipoMovimentoProduto (Tipo, Sigla, Descricao, TipoAtivo, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy) " &
                   "VALUES (3, 'S-FV', 'Saída - Fora de Validade', 1, GETDATE(), GETDATE(), 'GALMELIO', 'GALMELIO'); "

            sql += "INSERT INTO D_TipoMovimentoProduto (Tipo, Sigla, Descricao, TipoAtivo, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy) " &
                   "VALUES (4, 'S-D', 'Saída - Devolução', 1, GETDATE(), GETDATE(), 'GALMELIO', 'GALMELIO'); "

            sql += "INSERT INTO D_TipoMovimentoProduto (Tipo, Sigla, Descricao, TipoAtivo, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy) " &
                   "VALUES (5, 'MV', 'Máquinas de Vending', 1, GETDATE(), GETDATE(), 'GALMELIO', 'GALMELIO'); "

            sql += "INSERT INTO D_TipoMovimentoProduto (Tipo, Sigla, Descricao, TipoAtivo, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy) " &
                   "VALUES (6, 'T', 'Transferência Entre Armazéns', 1, GETDATE(), GETDATE(), 'GALMELIO', 'GALMELIO') "

            ' The whole batch goes out in one call.
            ExecuteSQL(SubsonicProviderHelpers.Gallerex, sql)
        End Sub

        ''' <summary>
        ''' cria registos default da tabela dos tipos de cargo
        ''' </summary>
        Private Sub CriaTiposCargos()
            ' Unlike the other seeds, TipoCargo is a text key, and for two rows it repeats the
            ' Cargo text.
            Dim sql As String = ""
            sql = "INSERT INTO C_TipoCargo (TipoCargo, Cargo, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy) " &
                  "VALUES ('Presidente', 'Presidente', GETDATE(), GETDATE(), 'GALMELIO', 'GALMELIO'); "

            sql += "INSERT INTO C_TipoCargo (TipoCargo, Cargo, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy) " &
                   "VALUES ('Vice-Presidente', 'Vice-Presidente', GETDATE(), GETDATE(), 'GALMELIO', 'GALMELIO') "

            ' The Cargo label for this row is 'Secretário(a)', while its TipoCargo key is
            ' 'Secretário'.
            sql += "INSERT INTO C_TipoCargo (TipoCargo, Cargo, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy) " &
                   "VALUES ('Secretário', 'Secretário(a)', GETDATE(), GETDATE(), 'GALMELIO', 'GALMELIO') "
            ' Three inserts run as one batch.
            ExecuteSQL(SubsonicProviderHelpers.Gallerex, sql)
        End Sub

        ''' <summary>
        ''' actualiza os valores do campo SubSector da tabela E_Sector
        ''' </summary>

        Private Sub UpdateValoresSubSector()
            ' Assigns a hierarchical code to each of the 91 sector keys in one batch.
            Dim sql As String = ""

            ' Codes are two-digit segments joined by '#': PK 31 gets '10#05#01', a child of
            ' '10#05' (PK 6), which is in turn a child of '10' (PK 1). Statements are separated
            ' only by spaces, which SQL Server accepts within one batch.
            sql = "UPDATE E_Sector SET SubSector = '10' WHERE PK_Sector = 1 "
            sql += "UPDATE E_Sector SET SubSector = '10#01' WHERE PK_Sector = 2 "
            sql += "UPDATE E_Sector SET SubSector = '10#02' WHERE PK_Sector = 3 "
            sql += "UPDATE E_Sector SET SubSector = '10#03' WHERE PK_Sector = 4 "
            sql += "UPDATE E_Sector SET SubSector = '10#04' WHERE PK_Sector = 5 "
            sql += "UPDATE E_Sector SET SubSector = '10#05' WHERE PK_Sector = 6 "
            sql += "UPDATE E_Sector SET SubSector = '10#06' WHERE PK_Sector = 7 "
            sql += "UPDATE E_Sector SET SubSector = '10#07' WHERE PK_Sector = 8 "
            sql += "UPDATE E_Sector SET SubSector = '10#08' WHERE PK_Sector = 9 "
            sql += "UPDATE E_Sector SET SubSector = '20' WHERE PK_Sector = 10 "
            ' Every code is tied to a fixed PK_Sector value, so a key missing from E_Sector simply
            ' updates zero rows without an error.
            sql += "UPDATE E_Sector SET SubSector = '20#01' WHERE PK_Sector = 11 "
            sql += "UPDATE E_Sector SET SubSector = '20#02' WHERE PK_Sector = 12 "
            sql += "UPDATE E_Sector SET SubSector = '20#03' WHERE PK_Sector = 13 "
            sql += "UPDATE E_Sector SET SubSector = '30' WHERE PK_Sector = 14 "
            sql += "UPDATE E_Sector SET SubSector = '30#01' WHERE PK_Sector = 15 "
            sql += "UPDATE E_Sector SET SubSector = '30#02' WHERE PK_Sector = 16 "
            sql += "UPDATE E_Sector SET SubSector = '30#03' WHERE PK_Sector = 17 "
            sql += "UPDATE E_Sector SET SubSector = '30#04' WHERE PK_Sector = 18 "
            sql += "UPDATE E_Sector SET SubSector = '30#05' WHERE PK_Sector = 19 "
            sql += "UPDATE E_Sector SET SubSector = '40' WHERE PK_Sector = 20 "
            sql += "UPDATE E_Sector SET SubSector = '40#01' WHERE PK_Sector = 21 "
            sql += "UPDATE E_Sector SET SubSector = '40#02' WHERE PK_Sector = 22 "
            sql += "UPDATE E_Sector SET SubSector = '50' WHERE PK_Sector = 23 "
            sql += "UPDATE E_Sector SET SubSector = '50#01' WHERE PK_Sector = 24 "
            sql += "UPDATE E_Sector SET SubSector = '50#02' WHERE PK_Sector = 25 "
            sql += "UPDATE E_Sector SET SubSector = '50#03' WHERE PK_Sector = 26 "
            sql += "UPDATE E_Sector SET SubSector = '60' WHERE PK_Sector = 27 "
            sql += "UPDATE E_Sector SET SubSector = '70' WHERE PK_Sector = 28 "
            sql += "UPDATE E_Sector SET SubSector = '70#01' WHERE PK_Sector = 29 "
            sql += "UPDATE E_Sector SET SubSector = '80' WHERE PK_Sector = 30 "
            ' From PK 31 on, the third-level codes are not in key order: this block is under
            ' '10#05', the next under '10#01', and so on.
            sql += "UPDATE E_Sector SET SubSector = '10#05#01' WHERE PK_Sector = 31 "
            sql += "UPDATE E_Sector SET SubSector = '10#05#02' WHERE PK_Sector = 32 "
            sql += "UPDATE E_Sector SET SubSector = '10#05#03' WHERE PK_Sector = 33 "
            sql += "UPDATE E_Sector SET SubSector = '10#05#04' WHERE PK_Sector = 34 "
            sql += "UPDATE E_Sector SET SubSector = '10#05#05' WHERE PK_Sector = 35 "
            sql += "UPDATE E_Sector SET SubSector = '10#05#06' WHERE PK_Sector = 36 "
            sql += "UPDATE E_Sector SET SubSector = '10#05#07' WHERE PK_Sector = 37 "
            sql += "UPDATE E_Sector SET SubSector = '10#05#08' WHERE PK_Sector = 38 "
            sql += "UPDATE E_Sector SET SubSector = '10#01#01' WHERE PK_Sector = 39 "
            sql += "UPDATE E_Sector SET SubSector = '10#01#02' WHERE PK_Sector = 40 "
            sql += "UPDATE E_Sector SET SubSector = '10#01#03' WHERE PK_Sector = 41 "
            sql += "UPDATE E_Sector SET SubSector = '10#01#04' WHERE PK_Sector = 42 "
            sql += "UPDATE E_Sector SET SubSector = '10#01#05' WHERE PK_Sector = 43 "
            sql += "UPDATE E_Sector SET SubSector = '10#02#01' WHERE PK_Sector = 44 "
            sql += "UPDATE E_Sector SET SubSector = '10#02#02' WHERE PK_Sector = 45 "
            sql += "UPDATE E_Sector SET SubSector = '10#02#03' WHERE PK_Sector = 46 "
            sql += "UPDATE E_Sector SET SubSector = '10#07#01' WHERE PK_Sector = 47 "
            sql += "UPDATE E_Sector SET SubSector = '10#07#02' WHERE PK_Sector = 48 "
            sql += "UPDATE E_Sector SET SubSector = '10#07#03' WHERE PK_Sector = 49 "
            sql += "UPDATE E_Sector SET SubSector = '10#07#04' WHERE PK_Sector = 50 "
            sql += "UPDATE E_Sector SET SubSector = '10#07#05' WHERE PK_Sector = 51 "
            sql += "UPDATE E_Sector SET SubSector = '10#07#06' WHERE PK_Sector = 52 "
            sql += "UPDATE E_Sector SET SubSector = '10#07#07' WHERE PK_Sector = 53 "
            sql += "UPDATE E_Sector SET SubSector = '10#07#08' WHERE PK_Sector = 54 "
            sql += "UPDATE E_Sector SET SubSector = '10#06#01' WHERE PK_Sector = 55 "
            sql += "UPDATE E_Sector SET SubSector = '10#06#02' WHERE PK_Sector = 56 "
            sql += "UPDATE E_Sector SET SubSector = '10#06#03' WHERE PK_Sector = 57 "
            sql += "UPDATE E_Sector SET SubSector = '10#06#04' WHERE PK_Sector = 58 "
            sql += "UPDATE E_Sector SET SubSector = '10#06#05' WHERE PK_Sector = 59 "
            sql += "UPDATE E_Sector SET SubSector = '10#06#06' WHERE PK_Sector = 60 "
            sql += "UPDATE E_Sector SET SubSector = '10#06#07' WHERE PK_Sector = 61 "
            sql += "UPDATE E_Sector SET SubSector = '10#06#08' WHERE PK_Sector = 62 "
            sql += "UPDATE E_Sector SET SubSector = '10#08#01' WHERE PK_Sector = 63 "
            sql += "UPDATE E_Sector SET SubSector = '10#08#02' WHERE PK_Sector = 64 "
            sql += "UPDATE E_Sector SET SubSector = '10#08#03' WHERE PK_Sector = 65 "
            sql += "UPDATE E_Sector SET SubSector = '10#08#04' WHERE PK_Sector = 66 "
            sql += "UPDATE E_Sector SET SubSector = '10#08#05' WHERE PK_Sector = 67 "
            sql += "UPDATE E_Sector SET SubSector = '10#08#06' WHERE PK_Sector = 68 "
            sql += "UPDATE E_Sector SET SubSector = '10#08#07' WHERE PK_Sector = 69 "
            sql += "UPDATE E_Sector SET SubSector = '10#08#10' WHERE PK_Sector = 70 "
            sql += "UPDATE E_Sector SET SubSector = '10#03#01' WHERE PK_Sector = 71 "
            sql += "UPDATE E_Sector SET SubSector = '10#03#02' WHERE PK_Sector = 72 "
            sql += "UPDATE E_Sector SET SubSector = '10#03#03' WHERE PK_Sector = 73 "
            sql += "UPDATE E_Sector SET SubSector = '10#03#04' WHERE PK_Sector = 74 "
            sql += "UPDATE E_Sector SET SubSector = '10#03#05' WHERE PK_Sector = 75 "
            sql += "UPDATE E_Sector SET SubSector = '10#03#06' WHERE PK_Sector = 76 "
            sql += "UPDATE E_Sector SET SubSector = '10#03#07' WHERE PK_Sector = 77 "
            sql += "UPDATE E_Sector SET SubSector = '10#03#08' WHERE PK_Sector = 78 "
            sql += "UPDATE E_Sector SET SubSector = '10#04#01' WHERE PK_Sector = 79 "
            sql += "UPDATE E_Sector SET SubSector = '10#04#02' WHERE PK_Sector = 80 "
            sql += "UPDATE E_Sector SET SubSector = '10#04#03' WHERE PK_Sector = 81 "
            sql += "UPDATE E_Sector SET SubSector = '10#04#04' WHERE PK_Sector = 82 "
            sql += "UPDATE E_Sector SET SubSector = '10#04#05' WHERE PK_Sector = 83 "
            sql += "UPDATE E_Sector SET SubSector = '10#04#06' WHERE PK_Sector = 84 "
            sql += "UPDATE E_Sector SET SubSector = '10#04#07' WHERE PK_Sector = 85 "
            sql += "UPDATE E_Sector SET SubSector = '10#04#08' WHERE PK_Sector = 86 "
            ' Only branch 50#01 gets third-level codes outside the '10' tree.
            sql += "UPDATE E_Sector SET SubSector = '50#01#01' WHERE PK_Sector = 87 "
            sql += "UPDATE E_Sector SET SubSector = '50#01#02' WHERE PK_Sector = 88 "
            sql += "UPDATE E_Sector SET SubSector = '50#01#03' WHERE PK_Sector = 89 "
            sql += "UPDATE E_Sector SET SubSector = '50#01#04' WHERE PK_Sector = 90 "
            sql += "UPDATE E_Sector SET SubSector = '50#01#05' WHERE PK_Sector = 91 "

            ' All 91 updates are sent in one call.
            ExecuteSQL(SubsonicProviderHelpers.Gallerex, sql)
        End Sub

        ''' <summary>
        ''' Une a informação dos Passes e Fichas de Transporte
        ''' </summary>
        Private Sub ReuneInformacaoPasse()
            ' Two UPDATE statements in one batch fill columns of t_passe that are still NULL from
            ' related transport-sheet data.
            Dim sql As String = ""
            sql = "update t_passe "

            ' Takes the carrier from the company record that shares the pass's FK_FichaTransporte.
            ' If several company records match one pass, UPDATE ... FROM writes one of them, and
            ' which one is not determined.
            sql += "set fk_empresatransportadora = fte.fk_empresatransportadora "
            sql += "from t_passe p "
            sql += "join t_fichatransporteempresa fte on p.fk_fichatransporte = fte.fk_fichatransporte "
            ' Only rows whose carrier is still NULL are touched, so running the method again
            ' leaves filled rows alone.
            sql += "where p.fk_empresatransportadora Is null "

            ' No separator is needed; the preceding text ends with a space and SQL Server splits
            ' the batch at the new UPDATE keyword.
            sql += "update t_passe "
            ' Correlated subquery: across all company records of the pass's sheet, it takes the
            ' entry location from the entry row with the highest PK_FichaTransporteEmpresaEntrada,
            ' which is the most recently inserted one.
            sql += "set fk_localentrada = (select top 1 ftee.fk_localentrada "
            sql += "from t_fichatransporteempresa fte "
            sql += "join t_fichatransporteempresaentrada ftee on pk_fichatransporteempresa = fk_fichatransporteempresa "
            sql += "where fte.FK_FichaTransporte = p.FK_FichaTransporte "
            sql += "order by ftee.PK_FichaTransporteEmpresaEntrada desc) "
            sql += "from T_Passe P "
            ' If a sheet has no entry rows, the subquery yields NULL and fk_localentrada stays
            ' NULL.
            sql += "where p.fk_localentrada Is null"

            ' Both updates run in one call, with the carrier filled before the entry location.
            ExecuteSQL(SubsonicProviderHelpers.Gallerex, sql)
        End Sub

        ''' <summary>
        ''' Cria um novo perfil do utilizador para a aplicacao passada por parametro
        ''' </summary>
        ''' <param name="Nome">nome do perfil a actualizar</param>

        Private Sub CriaNovoTipoUtilizadorPrograma(Nome As String)
            ' Looks for an existing profile with this name under the fixed application and inserts
            ' one only when it is absent.
            Dim sql As String = ""
            ' Profiles live in the users database, not in the Gallerex one used by the other methods.
            Dim conn As String = SubsonicProviderHelpers.BuildConnectionUtilizadores()
            Dim result As DataTable

            ' Case is ignored on both sides: the column goes through the ODBC escape fn UCASE and
            ' the parameter is passed upper-cased, so 'gestor' matches a stored 'Gestor'.
            sql = "SELECT PK_PerfilDaAplicacao "
            sql += "FROM Aplicacao INNER JOIN PerfilDaAplicacao ON Aplicacao.PK_Aplicacao = PerfilDaAplicacao.FK_Aplicacao "
            sql += "WHERE ({ fn UCASE(Aplicacao.Nome) } = 'GalmelioGallerex') AND ({ fn UCASE(PerfilDaAplicacao.Nome) } = @Nome) "
            ' GROUP BY collapses duplicate keys from the join; only whether any row comes back
            ' matters.
            sql += "GROUP BY PK_PerfilDaAplicacao "

            ' Nome is sent as a parameter, not pasted into the text.
            result = Core.SQL.Q(conn, sql, Core.SQL.Parameter("Nome", UCase(Nome)))

            ' Any match, even several rows, means the profile already exists and nothing else
            ' happens.
            If result.Rows.Count = 0 Then
                ' Fetches the application's key to use as the foreign key of the new profile.
                sql = "SELECT PK_Aplicacao "
                sql += "FROM Aplicacao "
                sql += "WHERE ({ fn UCASE(Aplicacao.Nome) } = 'GalmelioGallerex') "
                sql += "GROUP BY PK_Aplicacao "

                Dim result1 As DataTable = Core.SQL.Q(conn, sql, Core.SQL.EmptyParam)

                ' With no 'GalmelioGallerex' application row, or a NULL key, nothing is inserted and no
                ' error is raised.
                If result1.Rows.Count <> 0 Then
                    ' Only the first row's key is used.
                    If Not result1.Rows(0)(0) Is System.DBNull.Value Then
                        'cria um novo profile do utilizador

                        sql = "INSERT INTO PerfilDaAplicacao (Nome, FK_Aplicacao) VALUES (@Nome, @FKAplicacao) "
                        ' The name is inserted as the caller passed it, not upper-cased, so the
                        ' stored casing follows the argument. CInt converts the key read from the
                        ' DataTable cell.
                        Core.SQL.X(conn, sql, Core.SQL.Parameter("Nome", Nome), Core.SQL.Parameter("FKAplicacao", CInt(result1.Rows(0)(0))))
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' copia as existências, da tabela E_ExistenciaFinalProduto, para a tabela de existencias por armazem - E_ExistenciaArmazem
        ''' </summary>
        Private Sub CopiaExistenciasParaExistenciasArmazens()
            ' Copies each sector's final stock rows into per-warehouse stock, attaching every row
            ' to the first warehouse found for that sector.
            Dim sql As String

            '10 - Bufete ASE
            '28 - Ensino-Aprendizagem
            '20 - Refeicoes
            '14 - Papelaria

            Dim bufete As Int32 = 10
            ' The four sectors match the FK_Setor values CriaRegistosArmazem inserts, apart from
            ' its sector 1.
            Dim refeicoes As Int32 = 20
            Dim papelaria As Int32 = 14
            Dim ensinoAprendizagem As Int32 = 28

            ' Sectors are processed in list order: 10, 20, 14, 28.
            Dim listaSetores As List(Of Integer) = New List(Of Int32)({bufete, refeicoes, papelaria, ensinoAprendizagem})

            For Each setor As Int32 In listaSetores
                ' The sector comes from P_ProdutoConfiguracao through the join, so every stock row
                ' of a configuration in that sector is selected; the integer sector is pasted into
                ' the text.
                sql = "SELECT PK_ExistenciaFinalProduto, FK_ExistenciaFinal, FK_ProdutoConfiguracao, FK_ProdutoArmazem, Quantidade, PrecoUnitario, Total " &
                      "FROM E_ExistenciaFinalProduto  " &
                      "INNER JOIN P_ProdutoConfiguracao  ON FK_ProdutoConfiguracao = PK_ProdutoConfiguracao " &
                      "WHERE FK_Sector  = " & setor
                Dim result = Core.SQL.Q(SubsonicProviderHelpers.Gallerex, sql, Core.SQL.EmptyParam)

                ' TOP(1) with no ORDER BY: if a sector has several warehouses, which one is used
                ' is up to the server.
                Dim sqlArm As String = " SELECT TOP(1) PK_Armazem " &
                                       "  FROM D_Armazem " &
                                       "   WHERE FK_Setor = " & setor

                ' The first cell of the lookup becomes the warehouse key used in every insert for
                ' this sector.
                Dim fkArmazem As Int32 = Core.SQL.Q(SubsonicProviderHelpers.Gallerex, sqlArm, Core.SQL.EmptyParam).FirstCell(Of Int32)(0)

                ' A zero key is treated as "no warehouse", and all of that sector's rows are
                ' skipped without an error.
                If fkArmazem = 0 Then
                Else
                    ' One INSERT is sent per stock row, with no transaction, so a failure stops
                    ' the loop and leaves the rows already copied in place.
                    For Each zRow In result.Rows
                        ' The value is pasted into the SQL text, so a comma decimal separator from
                        ' the current culture is turned into a point: 12,50 becomes 12.50, which
                        ' SQL Server reads as one number instead of two values. A NULL column
                        ' is written as the SQL keyword NULL.
                        Dim quantidade = If(IsDBNull(zRow("Quantidade")), "NULL", zRow("Quantidade").ToString.Replace(",", "."))
                        Dim precoUnitario = If(IsDBNull(zRow("PrecoUnitario")), "NULL", zRow("PrecoUnitario").ToString.Replace(",", "."))
                        Dim Total = If(IsDBNull(zRow("Total")), "NULL", zRow("Total").ToString.Replace(",", "."))
                        ' The primary key is pasted as it stands; as an integer it carries no
                        ' decimal separator to convert.
                        Dim FKExistenciaFinalProduto = zRow("PK_ExistenciaFinalProduto")

                        ' Every copied row gets the same fixed CreatedBy text, which is quoted
                        ' directly into the SQL.
                        Dim CreatedBy As String = "Actualizacao 2009.067"
                        ' Now.Date drops the time of day, so every row copied on one day carries
                        ' the same CreatedOn at midnight.
                        Dim On_ As Date = Now.Date
                        ' Except for CreatedOn, all values are pasted into the statement text; the
                        ' NULL keyword produced above keeps the VALUES list valid for empty
                        ' columns.
                        Dim ultimoSQL = "INSERT INTO E_ExistenciaArmazem(" &
                                 "FK_ExistenciaFinalProduto ," &
                                 "FK_Armazem ," &
                                 "QuantidadeExistente ," &
                                 "PrecoUnitario ," &
                                 "Total ," &
                                 "CreatedOn , " &
                                 "CreatedBy" &
                                 " )  " &
                                 " VALUES(" & FKExistenciaFinalProduto & ", " &
                                              fkArmazem & ", " &
                                              quantidade & ", " &
                                              precoUnitario & ", " &
                                              Total & " , " &
                                              "@CreatedOn , '" &
                                              CreatedBy & "')"
                        ' CreatedOn is the only value sent as a parameter, so the date goes
                        ' through as a typed value rather than culture-formatted text.
                        Core.SQL.X(SubsonicProviderHelpers.Gallerex, ultimoSQL, Core.SQL.Parameter("CreatedOn", On_))
                    Next
                End If
            Next
        End Sub

        ''' <summary>
        ''' Remove os pedidos de requisição associados a requisitantes de tipo ZERO. Não é Alunos, Professores, etc... uma coisa mal feira
        ''' que insere-se através de algoritmo, mas que se deve remover por poluir a informação da base de dados do cliente.
        ''' </summary>
        Private Sub RemoveRequisitantesTipoZero()
            ' Deletes requisitioner rows only for users whose every row has TipoRequisitante '0';
            ' a user who also has any other type keeps all of their rows, including the type-zero
            ' ones.
            Dim listaResultados As List(Of Int32) = New List(Of Int32)
            Dim listaDelete As List(Of Int32) = New List(Of Int32)
            ' Users who have at least one row of another type and must be kept.
            Dim listaAMantes As List(Of Int32) = New List(Of Int32)

            ' TipoRequisitante is compared as the text '0'.
            Dim sqlSelect As String = " SELECT FK_Utilizador FROM R_Requisitantes WHERE TipoRequisitante = '0' "
            Dim dTable As DataTable = Core.SQL.Q(SubsonicProviderHelpers.Gallerex, sqlSelect, Core.SQL.EmptyParam)
            ' Distinct reduces the table to one entry per user, so each user is judged once.
            listaResultados.AddRange(dTable.Distinct("FK_Utilizador"))

            ' BuildIN turns the list of candidate users into the text of the IN clause, so only
            ' those users are checked for a non-zero row.
            Dim sqlIN As String = "SELECT FK_Utilizador FROM R_Requisitantes WHERE FK_Utilizador IN " + BuildIN(listaResultados, "") + " AND TipoRequisitante <> '0' "
            Dim d1 As DataTable = Core.SQL.Q(SubsonicProviderHelpers.Gallerex, sqlIN, Core.SQL.EmptyParam)
            listaAMantes.AddRange(d1.Distinct("FK_Utilizador"))

            ' Example: user 5 has rows '0' and '2' and lands in listaAMantes, so it is kept; user
            ' 7 has only '0', so it goes to listaDelete.
            For Each zInt As Int32 In listaResultados
                ' List.Contains scans linearly, so the cost grows with the product of both list
                ' sizes.
                If listaAMantes.Contains(zInt) Then
                Else
                    listaDelete.Add(zInt)
                End If
            Next

            ' The delete matches on FK_Utilizador alone, removing every row of each listed user;
            ' these users have only type-zero rows.
            Dim sqlDelete As String = "DELETE FROM R_Requisitantes  WHERE FK_Utilizador IN " + BuildIN(listaDelete, "")
            ' A single statement removes all selected users at once.
            Core.SQL.X(SubsonicProviderHelpers.Gallerex, sqlDelete, Core.SQL.EmptyParam)
        End Sub
    End Class
End Namespace
