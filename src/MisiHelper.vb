Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared

Namespace LorroTix

    ''' <summary>
    ''' Base class of the Misi_* update steps. Subclasses supply Version and ChildRun; MotherRun skips a
    ''' version already recorded in D_Versao of the MISI database and records it after ChildRun returns.
    ''' The Cria* helpers write the MISI reference tables and leave existing rows as they are.
    ''' </summary>
    Friend MustInherit Class MisiHelper
        Inherits DBHelper

        Private Shared _pkEscola As Integer
        ''' <summary>Versions recorded for the school; loaded on first use, then kept in step by GravaVersao.</summary>
        Private Shared Versoes As HashSet(Of String)

        ''' <summary>The work of the step. A step may supply none (2016.006, 2024.013): then MotherRun only records its version.</summary>
        Public Overridable Sub ChildRun(pkEscola As Integer)
        End Sub

        Public MustOverride Function Version() As String

        Public Sub New()
            MyBase.New(BdItem.MISI)
        End Sub

        Public ReadOnly Property MISIBD As BdItem
            Get
                Return BdItem.MISI
            End Get
        End Property

        Public Sub MotherRun(pkEscola As Integer)
            ' Set before the version check, because GetVersoes and GravaVersao read it.
            If pkEscola <> _pkEscola Then Versoes = Nothing
            _pkEscola = pkEscola
            If VerificaVersaoJaExiste(Version()) Then Return
            ChildRun(pkEscola)
            ' If ChildRun throws, nothing is recorded and the step runs again next time.
            GravaVersao(Version())
        End Sub

        ''' <summary>For version "2018.015" this gives "INOVAR+AZ MISI 2018.015".</summary>
        Public Function By() As String
            Return "INOVAR+AZ MISI {0}".FormatWith(Version())
        End Function

#Region "Versao"

        Private Shared Sub GravaVersao(versao As String)
            If VerificaVersaoJaExiste(versao) Then Return
            SQL.X(BdItem.MISI, "INSERT INTO D_Versao (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (@FK_Escola, @Versao, GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ')", SQL.Parameter("FK_Escola", _pkEscola), SQL.Parameter("Versao", versao))
            Versoes.Add(versao)
        End Sub

        Private Shared Function GetVersoes() As HashSet(Of String)
            If Versoes IsNot Nothing Then Return Versoes
            Dim dt As DataTable = SQL.Q(BdItem.MISI, "SELECT Versao FROM D_Versao WHERE FK_Escola = @FK_Escola", SQL.Parameter("FK_Escola", _pkEscola))
            Versoes = New HashSet(Of String)
            For Each row As DataRow In dt.Rows
                Versoes.Add(row(0).ToString())
            Next
            Return Versoes
        End Function

        Public Shared Function VerificaVersaoJaExiste(version As String) As Boolean
            Return GetVersoes().Contains(version)
        End Function

#End Region

#Region "Tabelas de referência"

        ''' <summary>
        ''' Adds one unit (UFCD) to one course: code, name, hours, course code (referencial), area code,
        ''' area name, course name and level. A unit is one row per code, course and level; when that row
        ''' exists nothing is written.
        ''' </summary>
        Public Sub CriaUFCD(codigoUFCD As String, ufcd As String, cargaHoraria As Integer, codigoReferencia As String, codigoArea As String, area As String, referencial As String, nivel As Integer)
            InsereUFCD(codigoUFCD, ufcd, cargaHoraria, codigoReferencia, codigoArea, area, referencial, nivel, Nothing, Nothing)
        End Sub

        ''' <summary>The same, for units that carry the Uc flag and credit points (the columns of 2026.013).</summary>
        Public Sub CriaUFCD(codigoUFCD As String, ufcd As String, cargaHoraria As Integer, codigoReferencia As String, codigoArea As String, area As String, referencial As String, nivel As Integer, uc As Boolean, pontosDeCredito As Double)
            InsereUFCD(codigoUFCD, ufcd, cargaHoraria, codigoReferencia, codigoArea, area, referencial, nivel, uc, pontosDeCredito)
        End Sub

        ''' <summary>A base unit (UC) that belongs to no course: empty course fields and level 0.</summary>
        Public Sub CriaUCBase(codigoUFCD As String, ufcd As String, cargaHoraria As Integer, pontosDeCredito As Double)
            InsereUFCD(codigoUFCD, ufcd, cargaHoraria, "", "", "", "", 0, True, pontosDeCredito)
        End Sub

        ''' <summary>Uc and PontosDeCredito are written only when given: older steps run before 2026.013 adds those columns.</summary>
        Private Sub InsereUFCD(codigoUFCD As String, ufcd As String, cargaHoraria As Integer, codigoReferencia As String, codigoArea As String, area As String, referencial As String, nivel As Integer, uc As Boolean?, pontosDeCredito As Double?)
            Dim ps As New List(Of SqlClient.SqlParameter) From {
                SQL.Parameter("CodigoUFCD", codigoUFCD), SQL.Parameter("UFCD", ufcd), SQL.Parameter("CargaHorariaUnidade", cargaHoraria),
                SQL.Parameter("CodigoReferencia", codigoReferencia), SQL.Parameter("CodigoArea", codigoArea), SQL.Parameter("Area", area),
                SQL.Parameter("Referencial", referencial), SQL.Parameter("Nivel", nivel), SQL.Parameter("By", By())}
            Dim colunas = "", valores = ""
            If uc.HasValue Then
                colunas = "Uc, PontosDeCredito, " : valores = "@Uc, @PontosDeCredito, "
                ps.Add(SQL.Parameter("Uc", uc.Value)) : ps.Add(SQL.Parameter("PontosDeCredito", pontosDeCredito.Value))
            End If
            SQL.X(BdItem.MISI, "IF NOT EXISTS (SELECT 1 FROM Cursos_UFCD WHERE CodigoUFCD = @CodigoUFCD AND CodigoReferencia = @CodigoReferencia AND Nivel = @Nivel) " &
                  "INSERT INTO Cursos_UFCD (CodigoUFCD, UFCD, CargaHorariaUnidade, CodigoReferencia, CodigoArea, Area, Referencial, Nivel, " & colunas & "CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                  "VALUES (@CodigoUFCD, @UFCD, @CargaHorariaUnidade, @CodigoReferencia, @CodigoArea, @Area, @Referencial, @Nivel, " & valores & "GETDATE(), @By, GETDATE(), @By)", 30, ps)
        End Sub

        ''' <summary>Inserts a NivelEnsino row with the given key, unless that key exists.</summary>
        Public Sub CriaNivelEnsino(pkNivelEnsino As Integer, designacao As String, abreviatura As String, tipo As String, ordem As Integer)
            SQL.X(BdItem.MISI, "IF NOT EXISTS (SELECT 1 FROM NivelEnsino WHERE PK_NivelEnsino = @PK) BEGIN " &
                  "SET IDENTITY_INSERT NivelEnsino ON; INSERT INTO NivelEnsino (PK_NivelEnsino, Designacao, Abreviatura, Tipo, Ordem) VALUES (@PK, @Designacao, @Abreviatura, @Tipo, @Ordem); SET IDENTITY_INSERT NivelEnsino OFF; END",
                  SQL.Parameter("PK", pkNivelEnsino), SQL.Parameter("Designacao", designacao), SQL.Parameter("Abreviatura", abreviatura), SQL.Parameter("Tipo", tipo), SQL.Parameter("Ordem", ordem))
        End Sub

        ''' <summary>Inserts an AreaFormacao row (key, type, name, area code) with the given key, unless that key exists.</summary>
        Public Sub CriaAreaFormacao(pkAreaFormacao As Integer, tipo As Integer, designacao As String, codigo As String)
            SQL.X(BdItem.MISI, "IF NOT EXISTS (SELECT 1 FROM AreaFormacao WHERE PK_AreaFormacao = @PK) BEGIN " &
                  "SET IDENTITY_INSERT AreaFormacao ON; INSERT INTO AreaFormacao (PK_AreaFormacao, Tipo, Designacao, Codigo) VALUES (@PK, @Tipo, @Designacao, @Codigo); SET IDENTITY_INSERT AreaFormacao OFF; END",
                  SQL.Parameter("PK", pkAreaFormacao), SQL.Parameter("Tipo", tipo), SQL.Parameter("Designacao", designacao), SQL.Parameter("Codigo", codigo))
        End Sub

        ''' <summary>Adds a private school to EscolasPrivado_MISI, unless its code is there.</summary>
        Public Sub CriaEscolasPrivado_MISI(codigo As String, designacao As String, dre As String, criadoPor As String)
            If SQL.Q(BdItem.MISI, "SELECT Codigo FROM EscolasPrivado_MISI WHERE Codigo = @Codigo", SQL.Parameter("Codigo", codigo)).Rows.Count > 0 Then Return
            Dim escola As New DALMISI.EscolasPrivado_Misi() With {.Codigo = codigo, .Designacao = designacao, .Dre = dre}
            escola.Save(criadoPor)
        End Sub

        ''' <summary>
        ''' Brings T_CODIGOS_POSTAIS in line with a "Codigo;CP3;Localidade" text whose first line is the
        ''' header: a known code pair gets the new locality, a new pair is inserted. Rows go tamanhoLote at
        ''' a time, each batch as one JSON parameter read with OPENJSON.
        ''' </summary>
        Public Sub AtualizaCodigosPostaisEmMassa(dados As String, Optional tamanhoLote As Integer = 1000)
            Dim linhas = If(dados, "").Split({vbCrLf, vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries).Skip(1).
                Select(Function(l) l.Split(";"c)).Where(Function(c) c.Length >= 3).
                Select(Function(c) New Dictionary(Of String, String) From {{"Codigo", c(0).Trim()}, {"CP3", c(1).Trim()}, {"Localidade", c(2).Trim()}}).ToList()
            Dim origem = "OPENJSON(@dados) WITH (Codigo NVARCHAR(4), CP3 NVARCHAR(3), Localidade NVARCHAR(255)) d"
            For Each lote In GetSplittedList(linhas, tamanhoLote)
                SQL.X(BdItem.MISI, "UPDATE t SET Localidade = d.Localidade, ModifiedOn = GETDATE(), ModifiedBy = @By FROM T_CODIGOS_POSTAIS t JOIN " & origem & " ON t.Codigo = d.Codigo AND t.CP3 = d.CP3 AND t.Localidade <> d.Localidade; " &
                      "INSERT INTO T_CODIGOS_POSTAIS (Codigo, CP3, Localidade, CreatedOn, CreatedBy) SELECT d.Codigo, d.CP3, d.Localidade, GETDATE(), @By FROM " & origem &
                      " WHERE NOT EXISTS (SELECT 1 FROM T_CODIGOS_POSTAIS t WHERE t.Codigo = d.Codigo AND t.CP3 = d.CP3)",
                      600, SQL.Parameter("dados", ServiceStack.Text.JsonSerializer.SerializeToString(lote)), SQL.Parameter("By", By()))
            Next
        End Sub

        ''' <summary>
        ''' Loads the parish unions (UniaoFreguesiasMisi, from Freguesias.csv) into the MISI database when
        ''' the given parish code is not there yet.
        ''' </summary>
        Public Shared Sub CheckNovasFreguesiasMISI(codFreguesia As String)
            If SQL.Q(BdItem.MISI, "SELECT CodFreg FROM Freguesias_MISI WHERE CodFreg = @CodFreg", SQL.Parameter("CodFreg", codFreguesia)).Rows.Count > 0 Then Return
            Call New UniaoFreguesiasMisi().Save()
        End Sub

#End Region

        Public Shared Function GetSplittedList(Of T)(list As IEnumerable(Of T), Optional count As Integer = 2000) As List(Of List(Of T))
            Return Utils.UtilService.GetSplittedList(list, count)
        End Function

    End Class

End Namespace
