' Schema-maintenance helpers for a database update. Each one checks INFORMATION_SCHEMA for the
' table or column first, then creates tables, adds, renames or resizes columns, or reseeds
' identities only when that check allows it, so a step can run again without failing on objects
' that already exist. CriaCampo and AlteraNomeCampoNaTabela then backfill rows for specific table
' and column names right after the DDL, and several of those cases go on to call other routines of
' the class. Most statements use the Gallerex connection, while the users-table helper uses
' CnnUtilizadores and the school lookup uses IDENT. CriaEscaloesIniciais and
' CriaBonificacoesIniciais insert fixed reference rows built from '#'-separated strings.
Imports InovarMais.Core
Imports Microsoft.VisualBasic
Imports System.Web
Imports System.Data
Imports System.Collections.Generic
Imports System.Text.RegularExpressions
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations
Imports LorroTix.SubSonicHelper.ConnString
Imports LorroTix.DALSASE
Imports ServiceStack
Imports InovarMais.Core.SQL
Imports System.Linq

Namespace LorroTix.DALSASE
    Partial Friend Class ActualizacaoService

#Region "TABELAS E CAMPOS"

        ''' <summary>
        ''' Returns False without touching the database when a base table of that name already
        ''' exists. Otherwise it builds one CREATE TABLE statement with an identity primary key, one
        ''' column per schema entry and four audit columns, then returns True.
        ''' </summary>
        Private Function CriaTabela(ByVal tabela As String, ByVal schema As Dictionary(Of String, String)) As Boolean
            If VerificaExisteTabela(tabela) Then Return False

            Dim NomePK As String, strSQL As String
            ' The primary key name drops the prefix before the first underscore: "S_Escaloes"
            ' gives NomePK "S_" and key PK_Escaloes. Replace removes every occurrence, so
            ' "S_A_S_B" gives PK_AB, and a name without an underscore keeps its full text, so
            ' "Foo" gives PK_Foo.
            NomePK = Split(tabela, "_")(0) & "_"

            strSQL = "CREATE TABLE [dbo].[" & tabela & "] (PK_" & Replace(tabela, NomePK, "") & " INT IDENTITY PRIMARY KEY"

            Dim chave As String, Valor As String
            For Each item As KeyValuePair(Of String, String) In schema
                chave = item.Key
                Valor = item.Value

                ' Each key is the column name and its value is appended verbatim as the column
                ' definition, so the value must be valid SQL type text such as "VARCHAR(50) NULL".
                strSQL &= ", " & chave & " " & Valor
            Next

            ' The audit columns always come last and are nullable, and they are the same four that
            ' the seeding inserts below fill.
            strSQL &= ", CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
            SQL.X(Gallerex, strSQL, SQL.EmptyParam)

            Return True
        End Function

        ''' <summary>
        ''' Checks and creates against the CnnUtilizadores connection, not Gallerex. Only the two names
        ''' below create anything; any other name does nothing.
        ''' </summary>
        Private Sub CriaTabelaEmUtilizadoresMaisPermissoes(NomeTabela As String)

            Dim strSQL As String
            strSQL = "SELECT * "
            strSQL &= "FROM INFORMATION_SCHEMA.TABLES "
            strSQL &= "WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = '" & NomeTabela & "') "
            strSQL &= "ORDER BY TABLE_TYPE "

            ' Any existing base table with this name on the users connection ends the call, so the
            ' CREATE below runs at most once per name.
            If GetDataSet(CnnUtilizadores, strSQL).Tables(0).Rows.Count <> 0 Then Exit Sub

            Select Case NomeTabela

                Case "NomesUtilizadores"

                    strSQL = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_NomeUtilizador INT IDENTITY PRIMARY KEY, FK_Utilizador INT NULL, Nome VARCHAR(255) NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                    ExecuteSQL(CnnUtilizadores, strSQL)

                Case "PerfisManuais"

                    strSQL = "CREATE TABLE [dbo].[" & NomeTabela & "] (PK_PerfilManual INT IDENTITY PRIMARY KEY, FK_PerfilDaAplicacao INT NULL, CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"
                    ExecuteSQL(CnnUtilizadores, strSQL)

                Case Else

            End Select
        End Sub

        ''' <summary>
        ''' Returns True when INFORMATION_SCHEMA lists a base table with this name. The TABLE_TYPE
        ''' filter leaves out views, and no schema filter is applied, so a match in any schema
        ''' counts.
        ''' </summary>
        Private Function VerificaExisteTabela(ByVal nomeTabela As String) As Boolean
            Dim strSQL As String

            strSQL = "SELECT * "
            strSQL &= "FROM INFORMATION_SCHEMA.TABLES "
            strSQL &= "WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = '" & nomeTabela & "') "
            strSQL &= "ORDER BY TABLE_TYPE "

            Dim ds As DataSet
            ds = GetDataSet(Gallerex, strSQL)

            If ds.Tables(0).Rows.Count = 0 Then
                Return False
            Else
                Return True
            End If
        End Function

        ''' <summary>
        ''' Unlike VerificaExisteTabela, this check has no TABLE_TYPE filter, so a view column with
        ''' the same table and column names also counts as existing. Callers treat a False result as
        ''' permission to add, rename or resize.
        ''' </summary>
        Private Function VerificaExisteCampoTabela(ByVal nomeTabela As String, ByVal Campo As String) As Boolean
            Dim strSQL As String

            strSQL = "SELECT * "
            strSQL &= "FROM INFORMATION_SCHEMA.COLUMNS "
            strSQL &= "WHERE (TABLE_NAME = '" & nomeTabela & "') AND (COLUMN_NAME = '" & Campo & "') "

            Dim ds As DataSet
            ds = GetDataSet(Gallerex, strSQL)

            If ds.Tables(0).Rows.Count = 0 Then
                Return False
            Else
                Return True
            End If
        End Function

        ''' <summary>
        ''' Returns False and does nothing when the column already exists, which keeps the backfill
        ''' below from overwriting data on a rerun. tamanho is the full type text placed after the
        ''' column name.
        ''' </summary>
        Private Function CriaCampo(ByVal campo As String, ByVal tabela As String, ByVal tamanho As String) As Boolean
            If VerificaExisteCampoTabela(tabela, campo) Then Return False

            Dim strSQL As String = "ALTER TABLE " & tabela & " ADD " & campo & " " & tamanho
            ExecuteSQL(Gallerex, strSQL)

            ' Only the table and column pairs listed here get a backfill; any other pair keeps
            ' whatever the ALTER TABLE produced. No UPDATE below has a WHERE clause, so every
            ' existing row receives the value.
            Select Case tabela

                Case "D_Configuracoes"

                    Select Case campo
                        Case "UsaSige2", "UsaSige3"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = 0 "
                            ExecuteSQL(Gallerex, strSQL)

                        Case "ReqSegurosPorAnoCivil"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = 1 "
                            ExecuteSQL(Gallerex, strSQL)

                        Case "NomeTesoureiro", "NIFEscola"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = '' "
                            ExecuteSQL(Gallerex, strSQL)

                        Case Else

                    End Select

                Case "D_AnoLectivo"

                    Select Case campo
                        Case "ValorMinimoRendimentoGALLEREX"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = 0 "
                            ExecuteSQL(Gallerex, strSQL)

                        Case Else

                    End Select

                Case "T_Empresa"

                    Select Case campo
                        Case "FK_TipoTransporte", "FK_Escola", "Activa"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = 1 "
                            ExecuteSQL(Gallerex, strSQL)

                        Case Else

                    End Select

                Case "SE_Sinistro"

                    ' Seven of these columns start at 0, while MatriculaInovarAlunos and FK_Escola
                    ' start at 1.
                    Select Case campo
                        Case "FK_TipoEncaminhamento", "DanosATerceiros", "FK_AnoEscolar", "FK_Turma", "FK_Matricula", "MatriculaInovarProfissional", "MatriculaInovarEFA"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = 0 "
                            ExecuteSQL(Gallerex, strSQL)

                        Case "MatriculaInovarAlunos", "FK_Escola"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = 1 "
                            ExecuteSQL(Gallerex, strSQL)

                        Case "AnoLectivo"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = 0 "
                            ExecuteSQL(Gallerex, strSQL)

                            ' Runs only after the new column has been set to 0 on every row, so
                            ' this routine starts from that state.
                            ColocaAnoLectivoAcidentes()

                        Case Else

                    End Select

                Case "SE_SinistroCausaAcidente"

                    Select Case campo
                        Case "CodME"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = 0 "
                            ExecuteSQL(Gallerex, strSQL)

                            ' Runs only on the first creation of CodME, after the column has been
                            ' zeroed. The SE_Sinistro tables below follow the same pattern, each
                            ' with its own routine.
                            CriaTipoAcidentesSeguros()

                        Case Else

                    End Select

                Case "SE_SinistroLocalAcindente"

                    Select Case campo
                        Case "CodME"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = 0 "
                            ExecuteSQL(Gallerex, strSQL)

                            CriaTipoLocalAcidenteSeguros()

                        Case Else

                    End Select

                Case "SE_SinistroLocalizacaoLesao"

                    Select Case campo
                        Case "CodME"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = 0 "
                            ExecuteSQL(Gallerex, strSQL)

                            CriaTipoLocalLesaoSeguros()

                        Case Else

                    End Select

                Case "SE_SinistroResponsabilidadeAcidente"

                    Select Case campo
                        Case "CodME"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = 0 "
                            ExecuteSQL(Gallerex, strSQL)

                            CriaTipoResponsabilidadeSeguros()

                        Case Else

                    End Select

                Case "SE_SinistroAcompanhamentoAluno"

                    Select Case campo
                        Case "CodME"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = 0 "
                            ExecuteSQL(Gallerex, strSQL)

                            CriaRegistosSinistroAcompanhamentoAluno()

                        Case Else

                    End Select

                Case "R_FacturaDeRequisicaoPorSinistro"

                    Select Case campo
                        Case "FK_TipoDiscriminacaoDespesa"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = 8 "
                            ExecuteSQL(Gallerex, strSQL)

                        Case Else

                    End Select

                Case "S_Escaloes"

                    Select Case campo
                        Case "Continente", "EscalaoAbonoFamilia"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = 0 "
                            ExecuteSQL(Gallerex, strSQL)

                        Case "Disponivel"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = 1 "
                            ExecuteSQL(Gallerex, strSQL)

                        Case Else

                    End Select

                Case "S_Candidaturas"

                    Select Case campo
                        Case "NaoAtribuirAse", "EscAbonoFamilia", "MatriculaInovarProfissional", "MatriculaInovarEFA"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = 0 "
                            ExecuteSQL(Gallerex, strSQL)

                        Case "MatriculaInovarAlunos"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = 1 "
                            ExecuteSQL(Gallerex, strSQL)

                        Case Else

                    End Select

                Case "P_Produto"
                    Select Case campo
                        Case "FK_ProdutoOutroPrograma"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = 0 "
                            ExecuteSQL(Gallerex, strSQL)

                        Case Else

                    End Select

                Case "E_Sector"

                    Select Case campo
                        Case "SubSector"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = 0 "
                            ExecuteSQL(Gallerex, strSQL)

                            ' The follow-up runs once, right after SubSector is added and zeroed.
                            ' A rerun skips it because the column then exists.
                            UpdateValoresSubSector()

                        Case Else

                    End Select

                Case "R_TipoEmenta"

                    Select Case campo
                        Case "FK_ProgramaExterno"
                            ' Both FK_ProgramaExterno columns are filled with an empty string
                            ' rather than 0.
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = '' "
                            ExecuteSQL(Gallerex, strSQL)

                        Case Else

                    End Select

                Case "R_TipoRefeicao"

                    Select Case campo
                        Case "FK_ProgramaExterno"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = '' "
                            ExecuteSQL(Gallerex, strSQL)

                        Case Else

                    End Select

                Case "R_RefeicaoSenhasSige"

                    Select Case campo
                        Case "FK_NivelEnsino"
                            strSQL = "UPDATE " & tabela & " SET " & campo & " = 0 "
                            ExecuteSQL(Gallerex, strSQL)

                        Case Else

                    End Select


                Case Else

            End Select

            Return True
        End Function

        ''' <summary>
        ''' Looks up the active agrupamento whose sede is the given school, using a bound parameter
        ''' on the IDENT connection, and the first row wins. Returns 0, the Integer default, when no
        ''' row matches or the value is NULL.
        ''' </summary>
        Private Function GetPKEscolaSedeAgrupamento(ByVal IDEscola As Integer) As Integer
            Dim IDEscolaSede As Integer

            Dim strSQL As String = ""
            ' GROUP BY collapses duplicate keys, and Activa <> 0 keeps only active rows.
            strSQL = "SELECT PK_EscolaAgrupamento FROM D_EscolasAgrupamento WHERE (FK_EscolaSede = @IDEscola) AND (Activa <> 0) GROUP BY PK_EscolaAgrupamento"

            Dim ds As New DataSet

            ds.Tables.Add(SQL.Q(IDENT, strSQL, SQL.Parameter(Of Integer)("IDEscola", IDEscola)))

            If ds.Tables(0).Rows.Count <> 0 Then
                If ds.Tables(0).Rows(0)(0) IsNot DBNull.Value Then
                    IDEscolaSede = CType(ds.Tables(0).Rows(0)(0), Integer)
                Else

                End If
            Else

            End If

            Return IDEscolaSede

        End Function

        ''' <summary>
        ''' Renames only while the old column still exists, so a rerun after a successful rename
        ''' exits at once.
        ''' </summary>
        Private Sub AlteraNomeCampoNaTabela(ByVal NomeTabela As String, ByVal NomeCampoAntigo As String, ByVal NomeCampoNovo As String)
            If Not VerificaExisteCampoTabela(NomeTabela, NomeCampoAntigo) Then Exit Sub

            ' sp_rename '<fullTableName>.<schemaName>.<currColumnName>', '<newColumnName>', 'COLUMN'

            Dim strSQL As String
            strSQL = "EXEC sp_rename '" & NomeTabela & "." & NomeCampoAntigo & "', '" & NomeCampoNovo & "', 'COLUMN'"
            ExecuteSQL(Gallerex, strSQL)

            Select Case NomeTabela
                Case "R_Mod3DRE"

                    Select Case NomeCampoNovo
                        Case "FK_EscolaAgrupamento"
                            ' Rows that held 1 are remapped to the agrupamento of school 1. If the
                            ' lookup returns 7, rows with 1 become 7; if it finds nothing, they
                            ' become 0.
                            strSQL = "UPDATE R_Mod3DRE SET FK_EscolaAgrupamento = " & GetPKEscolaSedeAgrupamento(1) & " WHERE (FK_EscolaAgrupamento = 1)"
                            ExecuteSQL(Gallerex, strSQL)

                        Case Else

                    End Select

                Case "R_CustoRefeicaoMensal"
                    ' For this table the remap runs before the new column name is checked, so it
                    ' happens for any rename on R_CustoRefeicaoMensal.
                    strSQL = "UPDATE R_CustoRefeicaoMensal SET FK_EscolaAgrupamento = " & GetPKEscolaSedeAgrupamento(1) & " WHERE (FK_EscolaAgrupamento = 1)"
                    ExecuteSQL(Gallerex, strSQL)

                    Select Case NomeCampoNovo
                        Case "FK_EscolaAgrupamento"
                            strSQL = "UPDATE R_CustoRefeicaoMensal SET FK_EscolaAgrupamento = " & GetPKEscolaSedeAgrupamento(1) & " WHERE (FK_EscolaAgrupamento = 1)"
                            ExecuteSQL(Gallerex, strSQL)

                        Case Else

                    End Select

                Case Else
            End Select
        End Sub

        ''' <summary>
        ''' The resize is skipped when the column is absent. tamanho is the complete new type, for
        ''' example "VARCHAR(255)".
        ''' </summary>
        Private Sub AlterarTamanhoCampoNaTabela(ByVal nomeTabela As String, ByVal nomeCampo As String, ByVal tamanho As String)
            If Not VerificaExisteCampoTabela(nomeTabela, nomeCampo) Then Exit Sub

            Dim strSQL As String
            strSQL = "ALTER TABLE " & nomeTabela & " ALTER COLUMN " & nomeCampo & " " & tamanho
            ExecuteSQL(Gallerex, strSQL)
        End Sub

        ''' <summary>
        ''' Reseeds the identity only when no row already holds a value at or above Seed. For
        ''' example, with Seed 1000 and a highest key of 40 it reseeds, but if any key is 1200
        ''' nothing happens.
        ''' </summary>
        Private Sub AlteraSeedTabela(ByVal NomeTabela As String, ByVal Campo As String, ByVal Seed As Integer)

            Dim strSQL As String = ""

            strSQL = "SELECT " & Campo & " FROM " & NomeTabela & " WHERE (" & Campo & " >= " & Seed & ") GROUP BY " & Campo & ""
            Dim ds As DataSet = GetDataSet(Gallerex, strSQL)

            If ds.Tables(0).Rows.Count = 0 Then
                ' On SQL Server, after a reseed the next identity is Seed+1 if the table has held
                ' rows, or Seed if it never has.
                strSQL = "dbcc checkident(" & NomeTabela & ", reseed, " & Seed & ")"
                ExecuteSQL(Gallerex, strSQL)
            Else

            End If

        End Sub

        ''' <summary>
        ''' Inserts the ten default escalões for each FK_NivelEnsino from 1 to 5, which is 50 rows
        ''' per call. Nothing checks for existing rows, so a second call adds another 50.
        ''' </summary>
        Private Sub CriaEscaloesIniciais()

            Dim strSQL As String = ""

            Dim L As New List(Of String)
            ' The fields are Abreviatura#Descricao#Ordem#EscalaoParaDeficientes. The -NEE entries
            ' carry 1 in the last field and take Ordem 6 to 10 after the five regular ones.
            L.Add("I#Escalão I#1#0")
            L.Add("II#Escalão II#2#0")
            L.Add("III#Escalão III#3#0")
            L.Add("IV#Escalão IV#4#0")
            L.Add("V#Escalão V#5#0")
            L.Add("I-NEE#Escalão I-NEE#6#1")
            L.Add("II-NEE#Escalão II-NEE#7#1")
            L.Add("III-NEE#Escalão III-NEE#8#1")
            L.Add("IV-NEE#Escalão IV-NEE#9#1")
            L.Add("V-NEE#Escalão V-NEE#10#1")

            Dim s(1) As String

            For i As Integer = 1 To 5
                For j As Integer = 0 To L.Count - 1
                    ' Split replaces the array in s, so its declared size does not limit the four
                    ' fields read below. For example, "III-NEE#Escalão III-NEE#8#1" gives s(0)
                    ' "III-NEE", s(2) "8" and s(3) "1".
                    s = Split(L(j), "#")

                    ' LimiteMinimo and LimiteMaximo start at 0. Numeric fields are concatenated
                    ' without quotes and text fields are quoted, so Ordem and the deficiency flag
                    ' must stay numeric in the list.
                    strSQL = "INSERT INTO S_Escaloes (FK_Escola, AnoLectivo, FK_NivelEnsino, Abreviatura, Descricao, LimiteMinimo, LimiteMaximo, Ordem, EscalaoParaDeficientes, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 2008, " & i & ", '" & s(0) & "', '" & s(1) & "', 0, 0, " & s(2) & ", " & s(3) & ", GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA')"
                    ExecuteSQL(Gallerex, strSQL)
                Next
            Next

        End Sub

        ''' <summary>
        ''' Inserts five default bonificações. Like the escalões, it does not check for existing
        ''' rows first.
        ''' </summary>
        Private Sub CriaBonificacoesIniciais()

            Dim strSQL As String = ""

            Dim L As New List(Of String)
            ' The fields are Bonificacao#TipoBonificacao#Percentagem.
            L.Add("Alimentação#1#0")
            L.Add("Material#2#0")
            L.Add("Alojamento#4#0")
            L.Add("Actividades Currículares#5#1")
            L.Add("Livros Escolares#3#0")

            Dim s(1) As String

            For j As Integer = 0 To L.Count - 1
                s = Split(L(j), "#")

                ' s(1) fills both TipoBonificacao and Ordem, so "Livros Escolares#3#0", although
                ' added last, still gets Ordem 3. Only "Actividades Currículares" gets Percentagem
                ' 1.
                strSQL = "INSERT INTO S_Bonificacoes (FK_Escola, TipoBonificacao, Percentagem, Bonificacao, Ordem, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, " & s(1) & ", " & s(2) & ", '" & s(0) & "', " & s(1) & ", GETDATE(), 'INOVAR-TRUNCATURA', GETDATE(), 'INOVAR-TRUNCATURA')"
                ExecuteSQL(Gallerex, strSQL)
            Next

        End Sub

#End Region

    End Class
End Namespace
