' Data update step that copies the current values of charges and charge lines into new "Inicial"
' columns. ChildRun first asks CriaCampo for six columns on M_Encargo and M_EncargoProduto in
' gallerex, then fills each one from its source column with six UPDATEs, and last adds Fk_Aluno to
' F_Fornecedor in the ident database. The ident path is local to this class: CriaCampoIdent checks
' the table and the column through INFORMATION_SCHEMA queries before it runs ALTER TABLE, so the
' column is added at most once.
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Gallerex_2009184
    Inherits GallerexHelper
    Implements IUpdateBD
    Dim _LogVersao As String = "Atualizacao 2009.184"
    Public Overrides Sub ChildRun(pkEscola As Integer)

        'M_Encargo
        CriaCampo("ValorTotalSemIvaInicial", "M_Encargo", "FLOAT", Nothing)
        CriaCampo("ValorTotalIvaInicial", "M_Encargo", "FLOAT", Nothing)
        CriaCampo("ValorTotalComIvaInicial", "M_Encargo", "FLOAT", Nothing)

        'M_EncargoProduto

        CriaCampo("QuantidadeRequisitadaInicial", "M_EncargoProduto", "FLOAT", Nothing)
        CriaCampo("PrecoSemIvaInicial", "M_EncargoProduto", "FLOAT", Nothing)
        CriaCampo("FK_IvaInicial", "M_EncargoProduto", "INT", Nothing)

        Dim sqlText As String

        ' Each copy touches only rows whose target is still NULL, so a rerun leaves values already
        ' copied alone. The columns must exist first, which is why the CriaCampo calls come before
        ' these updates.
        sqlText = "UPDATE M_Encargo SET ValorTotalSemIvaInicial=ValorTotalSemIva,ModifiedOn=GETDATE(),ModifiedBy='{0}' WHERE ValorTotalSemIvaInicial IS NULL"
        sqlText = sqlText.FormatWith(_LogVersao)
        SQL.X(BdItem.gallerex, sqlText, SQL.EmptyParam)
        sqlText = "UPDATE M_Encargo SET ValorTotalIvaInicial=ValorTotalIva,ModifiedOn=GETDATE(),ModifiedBy='{0}' WHERE ValorTotalIvaInicial IS NULL"
        sqlText = sqlText.FormatWith(_LogVersao)
        SQL.X(BdItem.gallerex, sqlText, SQL.EmptyParam)
        sqlText = "UPDATE M_Encargo SET ValorTotalComIvaInicial=ValorTotalComIva,ModifiedOn=GETDATE(),ModifiedBy='{0}' WHERE ValorTotalComIvaInicial IS NULL"
        sqlText = sqlText.FormatWith(_LogVersao)
        SQL.X(BdItem.gallerex, sqlText, SQL.EmptyParam)
        ' Product lines follow the same pattern: quantity, price without IVA and the IVA key are
        ' each copied in their own statement.
        sqlText = "UPDATE M_EncargoProduto SET QuantidadeRequisitadaInicial=QuantidadeRequisitada,ModifiedOn=GETDATE(),ModifiedBy='{0}' WHERE QuantidadeRequisitadaInicial IS NULL"
        sqlText = sqlText.FormatWith(_LogVersao)
        SQL.X(BdItem.gallerex, sqlText, SQL.EmptyParam)
        sqlText = "UPDATE M_EncargoProduto SET PrecoSemIvaInicial=PrecoSemIva,ModifiedOn=GETDATE(),ModifiedBy='{0}' WHERE PrecoSemIvaInicial IS NULL"
        sqlText = sqlText.FormatWith(_LogVersao)
        SQL.X(BdItem.gallerex, sqlText, SQL.EmptyParam)
        sqlText = "UPDATE M_EncargoProduto SET FK_IvaInicial=FK_Iva,ModifiedOn=GETDATE(),ModifiedBy='{0}' WHERE FK_IvaInicial IS NULL"
        sqlText = sqlText.FormatWith(_LogVersao)
        SQL.X(BdItem.gallerex, sqlText, SQL.EmptyParam)

        ' Goes to the ident database, not gallerex. With no default, existing rows keep NULL.
        CriaCampoIdent("Fk_Aluno", "F_Fornecedor", "INT", Nothing)
    End Sub
    ''' <summary>
    ''' Only base tables of the ident database are matched, so a view with the same name counts as
    ''' missing.
    ''' </summary>
    Private Function VerificaExisteTabelaIdent(table As String) As Boolean
        Dim sqlText As String
        sqlText = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = @table)"
        Dim dt As DataTable = SQL.Q(BdItem.ident, sqlText, SQL.Parameter("table", table))
        Return dt.Rows.Count > 0
    End Function
    Private Function VerificaExisteCampoTabelaIdent(nomeTabela As String, campo As String) As Boolean
        ' A missing table is reported as a missing column, without querying COLUMNS.
        If VerificaExisteTabelaIdent(nomeTabela) = False Then Return False

        Dim sqlText As String
        sqlText = "SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE (TABLE_NAME = @table) AND (COLUMN_NAME = @column)"
        Using dt As DataTable = SQL.Q(BdItem.ident, sqlText, SQL.Parameter("table", nomeTabela), SQL.Parameter("column", campo))
            Return dt.Rows.Count > 0
        End Using


    End Function
    Private Function CriaCampoIdent(ByVal campo As String, ByVal tabela As String, ByVal tipo As String, Optional ByVal defaultValue As Object = Nothing) As Boolean
        ' Returns False when the column already exists and True after adding it. Table, column and
        ' type are joined into the DDL text, so they must be valid identifiers and a valid type.
        If VerificaExisteCampoTabelaIdent(tabela, campo) Then Return False
        Dim sqlText As String
        sqlText = "ALTER TABLE " & tabela & " ADD " & campo & " " & tipo
        SQL.X(BdItem.ident, sqlText, SQL.EmptyParam)
        ' Nothing as the default skips the back-fill.
        If defaultValue Is Nothing Then
            Return True
        End If

        sqlText = "UPDATE {0} SET {1} = {2} WHERE {1} IS NULL"
        ' Only NULL cells are back-filled, with the default formatted in as text. For example,
        ' ("Fk_Aluno", "F_Fornecedor", 0) gives UPDATE F_Fornecedor SET Fk_Aluno = 0 WHERE
        ' Fk_Aluno IS NULL.
        SQL.X(BdItem.ident, sqlText.FormatWith(tabela, campo, defaultValue), 120, New List(Of SqlParameter)())

        Return True
    End Function
    Public Overrides Function Version() As String
        Return "2009.184"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.gallerex
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 11, 16, 19, 40, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


End Class
End Namespace
