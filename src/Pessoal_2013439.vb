' Applies a versioned update to the Pessoal database. ChildRun does nothing when the Versao table
' already holds this version. Otherwise it syncs the ME_CursosSuperiores course table with an
' embedded semicolon-separated resource, then sets the meal allowance in the general salary data
' table unless the school's NC equals one specific value. The course sync builds INSERT and UPDATE
' statements in a list and runs them in batches through GetSplittedList. Every row it touches is
' stamped with _LogVersao.
Imports LorroTix.SubSonicHelper
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Namespace LorroTix
Friend Class Pessoal_2013439
    Inherits PessoalHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Names the Pessoal database as the target of this update.
    ''' </summary>
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            'yy,mm,dd
            'yy,mm,dd,HH,nn,ss
            Return New DateTime(2026, 02, 02, 10, 25, 0)
        End Get
    End Property
    ''' <summary>
    ''' Written into CreatedBY/ModifiedBY on every row this update changes, so those changes can be
    ''' traced back to it.
    ''' </summary>
    Private _LogVersao As String = "Atualização 2013.439"

    Public Overrides Function Version() As String
        Return "2013.439"
    End Function

    ''' <summary>
    ''' Passes the school key to the base class's MotherRun.
    ''' </summary>
    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' A matching Ver row means this version was already applied, so the method exits before
        ' doing anything.
        Dim query As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q([Shared].BdItem.Pessoal, query, SQL.Parameter(Of String)("Version", Version()))
        If (dt.Rows.Count > 0) Then Exit Sub

        ' Any exception from the course sync is discarded, so the allowance update below still
        ' runs.
        Try
            CheckNovosCursoUniversidades()
        Catch ex As Exception
        End Try

        query = "SELECT NC FROM Escola GROUP BY NC"
        dt = SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, query, SQL.EmptyParam)
        Dim NC As String = ""
        ' Only the first NC returned counts, and a missing value reads as "0"; when it matches
        ' this value the allowance update is skipped.
        If (dt.Rows.Count > 0) Then
            NC = dt.Rows(0).Try("NC", "0")
            If (NC = "600063500") Then
                Exit Sub
            End If
        End If

        query = "UPDATE TabelaDadosGeraisVencimentos SET SubsidioRefeicao = 6.15, ModifiedOn = GETDATE(), " &
            "ModifiedBy = '" & _LogVersao & "' WHERE (AnoCivil >= 2026)"
        SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, query, SQL.EmptyParam)

    End Sub

    Public Sub CheckNovosCursoUniversidades()
        ' Creates the audit columns through CriaCampo, because the statements built below write to
        ' them.
        CriaCampo("CreatedON", "ME_CursosSuperiores", "DATETIME NULL", Nothing)
        CriaCampo("CreatedBY", "ME_CursosSuperiores", "VARCHAR(150) NULL", Nothing)
        CriaCampo("ModifiedON", "ME_CursosSuperiores", "DATETIME NULL", Nothing)
        CriaCampo("ModifiedBY", "ME_CursosSuperiores", "VARCHAR(150) NULL", Nothing)

        Dim query As String = ""

        query = "SELECT PK_CursoSuperior, CodUniv, CodCurso, Curso, GrauDiploma FROM ME_CursosSuperiores "
        ' Existing courses are loaded once and matched in memory, not queried per line.
        Dim dt As DataTable = SQL.Q([Shared].BdItem.Pessoal, query, SQL.EmptyParam)


        Dim sqlCursos As String = EmbededResourceLoader.LoadEmbeddedText("entidadescursos.csv")

        Dim lista As New List(Of String)

        For Each linha As String In sqlCursos.Split(vbCrLf)
            If (Trim(linha) = "") Then
                Continue For
            End If

            ' Uses field 0 as the university code, field 2 as the course code and field 3 as the
            ' name. A line with 2 or 3 fields throws on indexing, and the catch below skips it
            ' silently.
            Dim campos As String() = linha.Split(";")

            If (campos.Length <= 1) Then
                Continue For
            End If

            Try
                Dim cCodUniv As String = campos(0)
                Dim cCodCurso As String = campos(2)
                Dim cCurso As String = campos(3)

                If (Trim(cCodCurso) = "") Then
                    Continue For
                End If

                ' Matches on the (CodUniv, CodCurso) pair. With no match the line becomes an
                ' INSERT with an empty GrauDiploma. With a match it becomes an UPDATE only if the
                ' names differ ignoring case, so "Gestão" against "GESTÃO" produces nothing.
                Dim rows As DataRow() = dt.Select("CodUniv = '" & cCodUniv & "' AND CodCurso = '" & cCodCurso & "'")
                If (rows Is Nothing OrElse rows.Count = 0) Then
                    lista.Add("INSERT INTO ME_CursosSuperiores (CodUniv, CodCurso, Curso, GrauDiploma, " _
                                        & "CreatedON, CreatedBY, ModifiedON, ModifiedBY) VALUES " _
                                        & "('" & cCodUniv & "', '" & cCodCurso & "', '" & cCurso.EscapeToSql() & "', '', GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "');")
                Else
                    Dim oldCurso As String = rows(0).Try("Curso", "")
                    If (oldCurso.ToUpper() <> cCurso.ToUpper()) Then
                        Dim PK As Integer = rows(0).Try("PK_CursoSuperior", 0)
                        lista.Add("UPDATE ME_CursosSuperiores SET Curso = '" & cCurso.EscapeToSql() & "', ModifiedON = GETDATE(), " _
                                        & "ModifiedBY = '" & _LogVersao & "' " _
                                        & "WHERE (PK_CursoSuperior = " & PK & ");")
                    End If
                End If


            Catch ex As Exception
            End Try
        Next

        ' Statements are joined by newlines and sent 200 per call, with 6000 passed to SQL.X.
        For Each lotes In GetSplittedList(lista, 200)
            SQL.X([Shared].BdItem.Pessoal, String.Join(vbNewLine, lotes), 6000, {SQL.EmptyParam}.ToList())
        Next


    End Sub

    ''' <summary>
    ''' Returns consecutive chunks of at most count items: 450 items with count 200 give 200, 200
    ''' and 50, and empty input gives an empty list.
    ''' </summary>
    Private Function GetSplittedList(Of T)(list As IEnumerable(Of T), Optional count As Integer = 2000) As List(Of List(Of T))
        Dim lista As List(Of T) = list.ToList()

        Dim result As New List(Of List(Of T))
        For i As Integer = 0 To lista.Count - 1 Step count
            Dim c As Integer = Math.Min(count, lista.Count - i)

            result.Add(lista.GetRange(i, c))
        Next

        Return result
    End Function

End Class
End Namespace
