' Adds a CodigoFornecedor column to F_Fornecedor in the own database and copies supplier codes
' into it from the ASE database. ChildRun creates the column, then calls
' AtualizaCodigosFornecedor. That method reads the linked suppliers from ASE and turns each one
' into an UPDATE string keyed by fk_fornecedorGALLEREX. It then runs the strings in batches
' produced by GetSplittedList with a size argument of 500. Errors from the copy are caught in
' ChildRun and ignored, but the column creation sits outside that Try.
Imports LorroTix.IdentOrmModel
Imports System.Runtime.CompilerServices
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared
Imports System.Linq.Expressions
Imports System.Data.SqlClient
Imports i9.DomeinModel
Imports LorroTix.IdentDataConnection

Namespace LorroTix
Class Ident_2023005
    Inherits IdentHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Target database of the step. The copy also reads from ASE, which is a different database.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 5, 18, 12, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.005"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The column is created before the copy, because every generated UPDATE writes to it.
        Me.CriaCampo("CodigoFornecedor", "F_Fornecedor", BDs.DataType.VARCHAR_50, Nothing)

        Try
            AtualizaCodigosFornecedor()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub AtualizaCodigosFornecedor()
        ' Read from the ASE database. Only suppliers linked by a positive fk_fornecedorGALLEREX that
        ' have a non-empty code are copied.
        Dim strSql = "SELECT CodigoFornecedor, fk_fornecedorGALLEREX FROM f_fornecedor where fk_fornecedorGALLEREX>0 AND ISNULL(CodigoFornecedor,'')<>''"
        Dim dt = SQL.Q(BdItem.ASE, strSql, SQL.EmptyParam)

        Dim listCmds As New List(Of String)
        For Each dr As DataRow In dt.Rows
            Dim CodigoFornecedor = dr.Try("CodigoFornecedor", "")
            Dim fk_fornecedorGALLEREX = dr.Try("fk_fornecedorGALLEREX", 0)
            strSql = "UPDATE F_Fornecedor SET CodigoFornecedor='{0}', ModifiedOn=GETDATE(), ModifiedBy='{1}' WHERE PK_Fornecedor = {2}"
            ' fk_fornecedorGALLEREX is used as PK_Fornecedor in this database. The code is escaped
            ' because it is placed inside quotes.
            strSql = strSql.FormatWith(CodigoFornecedor.EscapeToSql, "Atualizacao 2023.004", fk_fornecedorGALLEREX)
            listCmds.Add(strSql)
        Next

        ' If ASE has no linked suppliers with a code, nothing is sent to the own database.
        If listCmds.Count = 0 Then Exit Sub

        ' The command list is split by GetSplittedList with a size argument of 500, and each
        ' resulting list runs as its own batch.
        Dim listJobs As List(Of List(Of String)) = Utils.UtilService.GetSplittedList(Of String)(listCmds, 500)

        For Each listSql As List(Of String) In listJobs
            ' The statements in one batch are joined with new lines and run by a single SQL.X call
            ' against the own database.
            Dim sqlToSplit As String = String.Join(vbNewLine, listSql)
            SQL.X(BDs.BdProprio, sqlToSplit, SQL.EmptyParam)
        Next


    End Sub
End Class
End Namespace
