' Schema and reference-data updates for a partial service class. Each dated Actualiza method
' either builds column dictionaries for CriaTabela or rewrites a reference row, using the helpers
' that follow. Most helpers check first for the table, column, row or version, so a repeated run
' changes nothing; CloneTable is the exception and makes a new copy each time. Text values are
' placed straight into the SQL with single quotes doubled. GravaVersao records a version per
' school in D_Versao and keeps it in the class's historico field.
Imports System.Data.SqlClient
Imports InovarMais
Imports InovarMais.Core.Extensions
Imports i9.Services
Imports LorroTix.DAL
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix.TORMERIO
Partial Friend Class ActualizacaoService

    ''' <summary>
    ''' Creates a header table and a notes table. Each note row points to its header through the
    ''' plain INT column FK_Habilitacoes, and no constraint is declared.
    ''' </summary>
    Private Sub Actualiza_2013_07_09_09_00_00()
        Dim Campos As Dictionary(Of String, String) = New Dictionary(Of String, String)
        Campos("FK_Aluno") = "INT"
        Campos("FK_NivelEnsino") = "INT"
        Campos("FK_Curso") = "INT"
        Campos("Curso") = "VARCHAR(255)"
        Campos("AnoLectivo") = "INT"
        Campos("RegistoManual") = "BIT"
        CriaTabela("D_Habilitacoes", Campos)
        ' A new dictionary is needed here: reusing the old one would carry FK_Aluno, AnoLectivo
        ' and the other header columns into the notes table.
        Campos = New Dictionary(Of String, String)
        Campos("FK_Habilitacoes") = "INT"
        Campos("FK_Disciplina") = "INT"
        Campos("Disciplina") = "VARCHAR(255)"
        Campos("Nota") = "VARCHAR(50)"
        Campos("NotaExame") = "VARCHAR(50)"
        Campos("RegistoManual") = "BIT"
        Campos("Ordem") = "INT"
        CriaTabela("D_HabilitacoesNotas", Campos)

    End Sub

    ''' <summary>
    ''' Same header/notes pattern as above, with added credit, date and area-average columns. The
    ''' notes table links back through FK_HabilitacoesCEFTipo4eCFC.
    ''' </summary>
    Private Sub Actualiza_2013_07_11_16_00_00()

        Dim camposHabilitacoesCEFTipo4eCFC = New Dictionary(Of String, String)
        camposHabilitacoesCEFTipo4eCFC("FK_Aluno") = "INT"
        camposHabilitacoesCEFTipo4eCFC("FK_NivelEnsino") = "INT"
        camposHabilitacoesCEFTipo4eCFC("FK_Curso") = "INT"
        camposHabilitacoesCEFTipo4eCFC("Curso") = "VARCHAR(255)"
        camposHabilitacoesCEFTipo4eCFC("RegistoManual") = "BIT"
        camposHabilitacoesCEFTipo4eCFC("ECT") = "FLOAT"
        camposHabilitacoesCEFTipo4eCFC("PAF") = "FLOAT"
        camposHabilitacoesCEFTipo4eCFC("DataConclusao") = "DATETIME"
        camposHabilitacoesCEFTipo4eCFC("DataDiploma") = "DATETIME"
        camposHabilitacoesCEFTipo4eCFC("MediaSociocultural") = "FLOAT"
        camposHabilitacoesCEFTipo4eCFC("MediaCientifica") = "FLOAT"
        camposHabilitacoesCEFTipo4eCFC("MediaTecnologica") = "FLOAT"
        CriaTabela("D_HabilitacoesCEFTipo4eCFC", camposHabilitacoesCEFTipo4eCFC)

        Dim camposHabilitacoesCEFTipo4eCFCNotas = New Dictionary(Of String, String)
        camposHabilitacoesCEFTipo4eCFCNotas("FK_HabilitacoesCEFTipo4eCFC") = "INT"
        camposHabilitacoesCEFTipo4eCFCNotas("FK_Disciplina") = "INT"
        camposHabilitacoesCEFTipo4eCFCNotas("Disciplina") = "VARCHAR(255)"
        camposHabilitacoesCEFTipo4eCFCNotas("Nota") = "VARCHAR(50)"
        camposHabilitacoesCEFTipo4eCFCNotas("NotaExame") = "VARCHAR(50)"
        camposHabilitacoesCEFTipo4eCFCNotas("RegistoManual") = "BIT"
        camposHabilitacoesCEFTipo4eCFCNotas("Ordem") = "INT"

        CriaTabela("D_HabilitacoesCEFTipo4eCFCNotas", camposHabilitacoesCEFTipo4eCFCNotas)

    End Sub

    Private Sub Actualiza_2013_07_19_16_00_00()
        ' Overwrites the description of the D_SAE row whose key is 3; the update itself checks
        ' nothing first.
        AlterarSAE(3, "Diretor(a)")
    End Sub

    ''' <summary>
    ''' Brackets are required because By is a Visual Basic keyword. The result embeds the given
    ''' version in a fixed label.
    ''' </summary>
    Private Function [By](version As String) As String
        Return "INOVAR+AZ - Ident - {0}".FormatWith(version)
    End Function

    Private Sub AlterarSAE(id As Integer, descricao As String)
        ' Doubling apostrophes keeps the description inside its SQL literal. The id is an Integer,
        ' so it is concatenated without quotes.
        SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident, "UPDATE D_SAE SET Descricao = '{0}' WHERE PK_SAE = {1}".FormatWith(Replace(descricao, "'", "''"), id), SQL.EmptyParam)
    End Sub

    Private Sub CloneTable(table As String)
        ' A missing source table makes this a no-op.
        If Not VerificaExisteTabela(table) Then Return
        Dim cloned = table + "_copy"
        ' Underscores are appended until the name is free, e.g. with "T_copy" taken the copy
        ' becomes "T_copy_".
        While VerificaExisteTabela(cloned)
            cloned += "_"
        End While
        ' SELECT INTO creates the new table and copies every column and row into it.
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident, "SELECT * INTO {0} FROM {1}".FormatWith(cloned, table), SQL.EmptyParam)
    End Sub

    ''' <summary>
    ''' Builds a parenthesised list for an IN clause. For values {1, 2} and "5", str becomes ", 1,
    ''' 2, 5" and the result is "(1, 2, 5)".
    ''' </summary>
    Private Function BuildIN(values As IEnumerable, Optional valuesToInclude As String = "") As String

        Dim str = ""
        For Each value In values
            str &= ", " & value
        Next
        If valuesToInclude <> "" Then
            str &= ", " & valuesToInclude
        End If

        ' Every append adds at least ", ", so a shorter string means nothing was added. "(-1)"
        ' then keeps the IN clause valid SQL.
        If str.Length < 3 Then Return "(-1)"

        Return "(" & str.Substring(2) & ")"
    End Function

    Private Sub CriaAnoEscolar(pkAnoEscolar As Int32, descricao As String, ordemNoNivel As Int32, fkNivelEnsino As Int32, nomeAbreviado As String, nomeExtenso As String)
        ' This helper uses the BdItem.GPV_MF connection, unlike the others here, and returns early
        ' when the key already exists.
        Dim dt = SQL.Q(BdItem.GPV_MF, "SELECT PK_NomeAnoEscolar FROM D_NomeAnoEscolar WHERE PK_NomeAnoEscolar = " & pkAnoEscolar, SQL.EmptyParam)
        If dt.Rows.Count > 0 Then Return
        ' IDENTITY_INSERT must be ON to write an explicit value into the identity key
        ' PK_NomeAnoEscolar.
        SQL.X(BdItem.GPV_MF, "SET IDENTITY_INSERT D_NomeAnoEscolar ON; " + _
                             "INSERT INTO D_NomeAnoEscolar " + _
                             "(PK_NomeAnoEscolar, Designacao, OrdemNoNivel, FK_NivelEnsino, NomeAbreviadoParaTurma, NomeExtensoParaTurma) " &
                             "VALUES(" & pkAnoEscolar & ", '" & Replace(descricao, "'", "''") & "', " & ordemNoNivel & ", " & fkNivelEnsino & ", '" & Replace(nomeAbreviado, "'", "''") & "', '" & Replace(nomeExtenso, "'", "''") & "')", SQL.EmptyParam)
        SQL.X(BdItem.GPV_MF, "SET IDENTITY_INSERT D_NomeAnoEscolar OFF", SQL.EmptyParam)
    End Sub

    Private Sub CorrigeAnosNomesParaTurma(idAno As Integer, nomeReduzido As String, nomeExtenso As String)
        ' The row counts as already correct only when both names and the key all match.
        Dim QueryVerifyExistence = "SELECT * FROM D_NomeAnoEscolar WHERE NomeAbreviadoParaTurma = '" & Replace(nomeReduzido, "'", "''") & "' AND NomeExtensoParaTurma = '" & Replace(nomeExtenso, "'", "''") & "' AND PK_NomeAnoEscolar = " & idAno

        Dim ds As DataSet = GetDataSet(SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident, QueryVerifyExistence)

        If ds.Tables(0).Rows.Count > 0 Then
            Return
        Else
            ' If idAno does not exist, this UPDATE matches zero rows and nothing changes.
            Dim Query = "UPDATE D_NomeAnoEscolar " + _
                        "SET NomeAbreviadoParaTurma = '" & Replace(nomeReduzido, "'", "''") & "', " & _
                        "NomeExtensoParaTurma = '" & Replace(nomeExtenso, "'", "''") & "' " & _
                        "WHERE PK_NomeAnoEscolar = " & idAno

            ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident, Query, 0)
        End If
    End Sub

    Private Sub AlterarTamanhoCampoNaTabela(nomeTabela As String, nomeCampo As String, tamanho As String)
        ' A missing column is skipped rather than raising an SQL error.
        If VerificaExisteCampoTabela(nomeTabela, nomeCampo) = False Then
            Exit Sub
        End If

        ' tamanho is the full new type text, such as "VARCHAR(500)", and is inserted unquoted.
        Dim Query = "ALTER TABLE " + nomeTabela + " " + _
                    "ALTER COLUMN " + nomeCampo + " " + tamanho

        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident, Query, 0)
    End Sub

    Private Sub GravaVersao(versao As String)
        ' historico is set even when the version row already exists.
        historico = versao
        Dim Query As String
        ' IF NOT EXISTS makes a repeat of the same version for this school a no-op.
        Query = "IF NOT EXISTS(SELECT * FROM D_Versao WHERE FK_Escola = " & _pkEscola & " AND Versao = '" & Replace(versao, "'", "''") & "') " & _
                "INSERT INTO D_Versao (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " & _
                "VALUES (" & _pkEscola & ", '" & Replace(versao, "'", "''") & "', GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ')"
        ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident, Query, 0)
    End Sub

    Private Function CriaTabela(tabela As String, schema As Dictionary(Of String, String)) As Boolean

        ' Returns False without touching an existing table. True means it was created.
        If VerificaExisteTabela(tabela) Then Return False

        ' For "D_Habilitacoes", Split gives "D", so identityField is "D_". Removing every "D_"
        ' leaves "Habilitacoes", and the key is named PK_Habilitacoes.
        Dim identityField = Split(tabela, "_")(0) & "_"

        Dim CreateSql = "CREATE TABLE [dbo].[" & tabela & "] (" & _
                              "PK_" & Replace(tabela, identityField, "") & " INT IDENTITY PRIMARY KEY"
        For Each kvp In schema
            CreateSql &= ", " & kvp.Key & " " & kvp.Value
        Next

        ' Four nullable audit columns always follow the caller's columns.
        CreateSql &= ", CreatedOn DATETIME NULL, CreatedBy VARCHAR(50) NULL, " & _
                 "ModifiedOn DATETIME NULL, ModifiedBy VARCHAR(50) NULL)"

        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident, CreateSql, SQL.EmptyParam)

        Return True

    End Function


End Class
End Namespace
