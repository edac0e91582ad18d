' Adds an integer NumeroDeProcesso column to D_Professor and fills it by matching each teacher's
' NumeroContribuinte to the CF of active teaching staff in the Pessoal database. Run passes
' control to the inherited MotherRun, and ChildRun does the work in order: it creates the column,
' reads both tables, builds one UPDATE per match and sends them all as a single batch to the own
' database.
Imports System.Text
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Ident_2022018
    Inherits IdentHelper
    Implements IUpdateBD

    ''' <summary>
    ''' This is the database the IUpdateBD step targets, but ChildRun also reads from Pessoal, which
    ''' is a different database.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2023, 1, 19, 11, 40, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2022.018"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The column is created before any UPDATE is built, because the batch at the end writes to
        ' it.
        Me.CriaCampo("NumeroDeProcesso", "D_Professor", BDs.DataType.INT, "0")

        Dim strSql As String = "SELECT PK_Professor, NumeroContribuinte FROM D_Professor"
        Dim dtProfessores As DataTable = SQL.Q(BDs.BdProprio, strSql, SQL.EmptyParam)

        If dtProfessores.Rows.Count > 0 Then
            ' A failure in the staff query or in the batch update is caught below, so the step
            ' ends without rethrowing.
            Try
                strSql = "select NumProc, CF from pessoal where docente='S' and Deleted=0"
                Dim dtPessoal As DataTable = SQL.Q(BdItem.Pessoal, strSql, SQL.EmptyParam)
                If dtPessoal.Rows.Count = 0 Then Exit Sub

                Dim sb As New StringBuilder()
                For Each dr As DataRow In dtProfessores.Rows
                    Dim pkProfessor As Integer = dr.Try("PK_professor", 0)
                    Dim numeroContribuinte As String = dr.Try("NumeroContribuinte", "0")
                    Dim numProc As Integer = 0
                    ' Contributor numbers that are empty, non-numeric or zero are skipped. For
                    ' example, "123456789" gives the filter "CF = 123456789". If the first
                    ' matching staff row has NumProc 42 and the teacher key is 7, the batch gets
                    ' "UPDATE D_Professor SET NumeroDeProcesso = 42 WHERE (PK_professor = 7); ".
                    If IsNumeric(numeroContribuinte) AndAlso CLng(numeroContribuinte) > 0 Then
                        Dim rows As DataRow() = dtPessoal.Select("CF = " & CLng(numeroContribuinte))
                        ' When several staff rows share a CF, only the first is used. numProc is
                        ' reset to 0 on each pass, so a teacher with no match adds no statement.
                        If rows IsNot Nothing AndAlso rows.Count() > 0 Then numProc = rows(0).Try("NumProc", 0)
                        If numProc > 0 Then sb.Append("UPDATE D_Professor SET NumeroDeProcesso = " & numProc & " WHERE (PK_professor = " & pkProfessor & "); ")
                    End If
                Next

                If sb.Length > 0 Then SQL.X(BDs.BdProprio, sb.ToString(), SQL.EmptyParam)
            Catch ex As Exception
                Dim erro As String = ex.ToString()
            End Try
        End If
    End Sub
End Class
End Namespace
