' Runs an irreversible anonymisation stored procedure on each given database and records each run
' in a marker table so later calls can skip it. UpdateScripts installs helper SQL and the
' procedure from embedded scripts, and Run refuses any database that lacks the procedure. Both
' entry points test connectivity per database and continue past failures. They append one
' formatted line per problem to Erro, which is cleared at the start of each call.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix

Public Class AnonimizadorBDs
    ''' <summary>
    ''' Marker table whose presence means the procedure has already run on that database; JaCorreu
    ''' checks for it and CriaTabela creates it.
    ''' </summary>
    Private Const __TABLE_NAME__ As String = "_BDAnonimizada"
    Private Const __SP_NAME__ As String = "dbo.sp_RGPD_Anonimizador_irreversivel"
    Private _myBds As List(Of [Shared].BdItem)
    Private _Erro As String
    Public ReadOnly Property Erro As String
        Get
            Return _Erro
        End Get
    End Property
    
    Public Sub New(bd As [Shared].BdItem)
        Me.New({bd})
    End Sub
    ''' <summary>
    ''' A Nothing sequence gives an empty list, so Run and UpdateScripts then return True without
    ''' touching any database.
    ''' </summary>
    Public Sub New(bds As IEnumerable(Of [Shared].BdItem))
        If bds IsNot Nothing Then
            _myBds = bds.ToList()
        Else
            _myBds = New List(Of [Shared].BdItem)()
        End If
    End Sub
    Public Function Run(Optional forcar As Boolean = False) As Boolean
        Dim ok = True
        _Erro = ""
        For Each bd As [Shared].BdItem In _myBds
            If Not TemAcesso(bd) Then
                ok = False
                _Erro &= DaErroFormatado(bd, "ConnectionString não inicializada")
                Continue For
            End If

            ' Without forcar, a database that already has the marker table is skipped and still
            ' counts as success.
            If forcar OrElse Not JaCorreu(bd) Then
                ' Anonimiza is evaluated first and combined with the non-short-circuit And, so
                ' every database is still processed after an earlier one fails.
                ok = Anonimiza(bd) And ok
            End If
        Next
        Return ok
    End Function
    Private Function Anonimiza(bd As [Shared].BdItem) As Boolean
        Try
            If Not TemFuncaoAnonimizacao(bd) Then
                _Erro &= DaErroFormatado(bd, "Não têm um script de anonimização")
                Return False
            End If

            ' The procedure runs before the marker is written, so if it throws, no run is recorded
            ' and the next Run tries again.
            SQL.X(bd, "EXEC " & __SP_NAME__, SQL.EmptyParam)

            CriaTabela(bd)
        Catch ex As Exception
            _Erro &= DaErroFormatado(bd, ex.ToString())
            Return False
        End Try
        Return True
    End Function

    Public Shared Function UpdateScript(update As IUpdateBD) As Tuple(Of Boolean, String)
        Return UpdateScript(update.Bd)
    End Function

    Public Shared Function UpdateScript(bd As [Shared].BdItem) As Tuple(Of Boolean, String)
        Dim an As New AnonimizadorBDs(bd)
        Dim ok = an.UpdateScripts()
        Return Tuple.Create(Of Boolean, String)(ok, an.Erro)
    End Function

    Public Function UpdateScripts() As Boolean
        Dim ok = True
        _Erro = ""
        For Each bd As [Shared].BdItem In _myBds
            If Not TemAcesso(bd) Then
                ok = False
                _Erro &= DaErroFormatado(bd, "ConnectionString não inicializada")
                Continue For
            End If

            ok = CriaActualizaSPs(bd) And ok
        Next
        Return ok
    End Function
    Private Function CriaActualizaSPs(bd As [Shared].BdItem) As Boolean
        Dim ok As Boolean = True
        Try
            Dim funcoesUtilidades = EmbededResourceLoader.LoadEmbeddedText("anon_funcoes.sql", System.Text.Encoding.ASCII)
            ok = CriaFuncoesSQL(bd, funcoesUtilidades)
            If Not ok Then
                _Erro &= DaErroFormatado(bd, "Não foi possível criar as funções de auxílio à anonimização")
                Return ok
            End If
            ' The per-database script name comes from the enum member name, lowercased: a member
            ' named Abc loads anon_abc.sql.
            Dim fileName As String = "anon_" & System.Enum.GetName(GetType([Shared].BdItem), bd).ToLower() & ".sql"
            Dim codigoFuncionalidade = EmbededResourceLoader.LoadEmbeddedText(fileName, System.Text.Encoding.ASCII)
            If String.IsNullOrWhiteSpace(codigoFuncionalidade) Then
                _Erro &= DaErroFormatado(bd, "Não têm um script de anonimização")
                Return False
            End If
            
            ' String.Format puts the procedure name in place of {0}; any other literal brace in
            ' the script must be doubled, or Format throws and the catch records it.
            ok = CriaFuncoesSQL(bd, String.Format(codigoFuncionalidade, __SP_NAME__))

        Catch ex As Exception
            _Erro &= DaErroFormatado(bd, ex.ToString())
            Return False
        End Try
        Return ok
    End Function
    Private Function TemAcesso(bd As [Shared].BdItem) As Boolean
        Return Not String.IsNullOrWhiteSpace(InovarMais.Core.SQL.GetConnectionString(bd)) AndAlso InovarMais.Core.SQL.CanConnectTo(bd)
    End Function
    Public Shared Function JaCorreu(bd As [Shared].BdItem) As Boolean
        Dim query = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE (TABLE_TYPE = 'BASE TABLE') AND (TABLE_NAME = '" & __TABLE_NAME__ & "')"
        Dim dt = InovarMais.Core.SQL.Q(bd, query, InovarMais.Core.SQL.EmptyParam)
        Return dt.Rows.Count > 0

    End Function
    Public Shared Function TemFuncaoAnonimizacao(bd As [Shared].BdItem) As Boolean
        Dim query = "SELECT OBJECT_ID('" & __SP_NAME__ & "', 'P') AS ID"
        Dim dt = InovarMais.Core.SQL.Q(bd, query, InovarMais.Core.SQL.EmptyParam)
        ' OBJECT_ID with type 'P' looks only for a stored procedure; the query yields one row, and
        ' the check needs a positive id in it.
        Return dt.Rows.Count > 0 AndAlso dt.FirstCell(Of Integer)(0) > 0

    End Function

    Private Function CriaTabela(bd As [Shared].BdItem) As Boolean
        Dim ok As Boolean = False
        Dim query As String

        If Not TemAcesso(bd) Then
            Return False
        End If

        ' Creates the marker table on first use; after that, every successful run inserts one more
        ' timestamped row.
        If Not JaCorreu(bd) Then
            Dim identityName = "PK_BDAnonimizada"
            query = "CREATE TABLE [dbo].[" & __TABLE_NAME__ & "] (" & identityName & " INT IDENTITY PRIMARY KEY, CreatedOn DATETIME NULL);"
            InovarMais.Core.SQL.X(bd, query, InovarMais.Core.SQL.EmptyParam)
        End If

        query = "INSERT INTO [" & __TABLE_NAME__ & "](CreatedOn) VALUES(GETDATE());"
        InovarMais.Core.SQL.X(bd, query, InovarMais.Core.SQL.EmptyParam)
        ok = True
        Return ok
    End Function

    Private Function CriaFuncoesSQL(bd As [Shared].BdItem, codigoFuncao As String) As Boolean
        If String.IsNullOrWhiteSpace(codigoFuncao) Then Return False
        ' Batches are split on a line holding only GO, matched exactly as newline, GO, newline
        ' using the platform's newline; empty pieces are dropped.
        Dim elements = codigoFuncao.Split(New String() {System.Environment.NewLine & "GO" & System.Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
        For Each item As String In elements
            ' Each batch is sent as a quoted EXEC string with single quotes doubled, so it runs as
            ' its own batch and statements that must open a batch still work.
            Dim query = "EXEC('" & item.Replace("'", "''") & "')"
            SQL.X(bd, query, SQL.EmptyParam)
        Next
        Return True
    End Function

    Private Function DaErroFormatado(bd As [Shared].BdItem, erro As String) As String
        Return String.Join(" - ", {bd.GetDescription(), erro}) & System.Environment.NewLine
    End Function
End Class
End Namespace
