' Test helper: runs the SQL Server stand-in (stubs/SqlServer, SqlServer.exe beside the test assembly) on a free loopback
' port for one test and reads what it logged. Dispose stops it and deletes its log.
Imports System
Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.IO
Imports System.Linq

Namespace LorroTix.Tests

    Public Class SqlServerStandIn
        Implements IDisposable

        ' One log entry: Kind is SQL, PROC, LOGIN, BEGIN TRAN, COMMIT, ROLLBACK, SAVE or ATTENTION; Text is the rest of it.
        Public Class Entry
            ''' <summary>
            ''' Connection and Database come from the "=== " header line. Kind and Text come from
            ''' the line after it.
            ''' </summary>
            Public Connection As Integer, Database As String, Kind As String, Text As String
            ''' <summary>
            ''' Values are kept as text. A value spanning several log lines is joined with line
            ''' feeds.
            ''' </summary>
            Public ReadOnly Params As New Dictionary(Of String, String)
        End Class

        Private ReadOnly Server As Process
        Public ReadOnly Property Port As Integer
        ''' <summary>
        ''' The temp file exists from construction until Dispose deletes it.
        ''' </summary>
        Public ReadOnly Property LogPath As String = Path.GetTempFileName()

        Public Sub New()
            Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SqlServer.exe")
            ' Port 0 lets the server pick a free port and report it on standard output.
            Dim args = "0 """ & LogPath & """"
            ' Under Mono, detected by the Mono.Runtime type, the exe is started through mono.
            Dim start = If(Type.GetType("Mono.Runtime") Is Nothing, New ProcessStartInfo(exe, args), New ProcessStartInfo("mono", """" & exe & """ " & args))
            start.UseShellExecute = False : start.RedirectStandardOutput = True
            Server = Process.Start(start)
            ' ReadLine blocks until the first line arrives. If the process exits first it returns
            ' Nothing and the check below throws.
            Dim line = Server.StandardOutput.ReadLine() ' "LISTENING <port>" once it accepts
            If line Is Nothing OrElse Not line.StartsWith("LISTENING ") Then Throw New InvalidOperationException("SQL Server stand-in did not start: " & exe)
            ' Skips the 10 characters of "LISTENING ", so "LISTENING 51234" gives 51234.
            Port = Integer.Parse(line.Substring(10))
        End Sub

        Public Function ConnectionString(Optional database As String = "X") As String
            Return String.Format("Data Source=127.0.0.1,{0};Initial Catalog={1};User ID=u;Password=p;Encrypt=False", Port, database)
        End Function

        Public Function LogText() As String
            ' Sharing ReadWrite and Delete lets the log be read while the server still has it open
            ' for writing.
            Using reader As New StreamReader(New FileStream(LogPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete))
                Return reader.ReadToEnd()
            End Using
        End Function

        Public Function Entries() As List(Of Entry)
            Dim list As New List(Of Entry), param As String = Nothing
            Dim text = LogText()
            ' Dropping the final line feed keeps Split from yielding an empty last line, which
            ' would be appended to the last entry's text.
            If text.EndsWith(vbLf) Then text = text.Substring(0, text.Length - 1)
            For Each line In text.Split(ControlChars.Lf)
                Dim e = list.LastOrDefault()
                If line.StartsWith("=== ") Then
                    Dim parts = line.Split(New Char() {" "c}, 3)
                    list.Add(New Entry With {.Connection = Integer.Parse(parts(1)), .Database = parts(2)})
                ElseIf e Is Nothing Then
                ElseIf e.Kind Is Nothing Then
                    Dim colon = line.IndexOf(": ")
                    ' "SQL: SELECT 1" gives Kind SQL and Text SELECT 1. A line without ": " takes
                    ' its first word as Kind.
                    e.Kind = If(colon < 0, line.Split(" "c)(0), line.Substring(0, colon))
                    e.Text = If(colon < 0, line.Substring(e.Kind.Length).Trim(), line.Substring(colon + 2))
                    ' "BEGIN TRAN" would otherwise give Kind BEGIN with Text TRAN.
                    If e.Kind = "BEGIN" Then e.Kind = "BEGIN TRAN" : e.Text = ""
                    ' Resets param so the lines after a new entry's first line go to Text, not to
                    ' an earlier parameter.
                    param = Nothing
                ElseIf line.StartsWith("PARAM ") AndAlso line.Contains(" = ") Then
                    ' "PARAM @escola = 7" gives name @escola and value 7.
                    param = line.Substring(6, line.IndexOf(" = ") - 6)
                    e.Params(param) = line.Substring(line.IndexOf(" = ") + 3)
                ElseIf param IsNot Nothing Then
                    ' Lines after a PARAM line continue its value until the next header.
                    e.Params(param) &= vbLf & line
                Else
                    e.Text &= vbLf & line
                End If
            Next
            Return list
        End Function

        ' The SQL batches, sp_executesql statements and stored procedure calls, in the order received.
        Public Function Statements() As List(Of Entry)
            Return Entries().Where(Function(e) e.Kind = "SQL" OrElse e.Kind = "PROC").ToList()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ' WaitForExit makes sure the process has ended before its log file is deleted.
            If Not Server.HasExited Then Server.Kill()
            Server.WaitForExit()
            File.Delete(LogPath)
        End Sub
    End Class
End Namespace
