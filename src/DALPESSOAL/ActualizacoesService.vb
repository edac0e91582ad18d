' Works out whether the personal-data database is behind the code's own version number and, if it
' is or when forced, builds an ordered list of fixed timestamps that callers read through Datas.
' The constructor reads the database version once through DaVersaoBaseDados, which queries the
' Versao table with SQL.Q on the Pessoal provider and falls back to 0 on any failure.
' CheckVersaoBDJaExiste asks a narrower question of the same table: whether one given version
' string is already recorded. Both helpers only read, and nothing here writes to the database.
Imports InovarMais.Avaliacoes
Imports InovarMais.Core
Imports LorroTix.SubSonicHelper.ConnString
Imports ServiceStack.OrmLite
Imports ServiceStack.Text
Imports SubSonic



Namespace LorroTix.DALPESSOAL
Partial Friend Class ActualizacoesService


    ''' <summary>
    ''' Stays empty unless the constructor decides an update applies, and is filled only during
    ''' construction.
    ''' </summary>
    Private _Datas As New List(Of DateTime)
    ''' <summary>
    ''' Hands out the backing list itself, so anything a caller adds or removes changes what later
    ''' readers of this property see.
    ''' </summary>
    Public ReadOnly Property Datas As List(Of DateTime)
        Get
            Return _Datas
        End Get
    End Property

    ''' <summary>
    ''' All the decision work happens here, so the version query runs once per instance.
    ''' </summary>
    Public Sub New(ForcarAtualizacao As Boolean)

        ' A read failure or an empty table yields 0, which is below VersInov, so such a database
        ' is always treated as needing the update.
        Dim VersBD As Integer = DaVersaoBaseDados()
        ' Compared as a plain integer against the database value, which is built by stripping the
        ' dots from the stored version text.
        Dim VersInov As Integer = 2009131

        ' Returning here leaves Datas empty. For example, with VersBD equal to 2009131 and
        ' ForcarAtualizacao False the list stays empty, while VersBD 0 or ForcarAtualizacao True
        ' fills it.
        If VersInov <= VersBD And ForcarAtualizacao = False Then
            Return
        Else
            ' Entries are added in ascending chronological order, so callers walking the list by
            ' index see them oldest first.
            _Datas.Add(New DateTime(2010, 1, 1, 0, 0, 0))
            _Datas.Add(New DateTime(2010, 5, 18, 0, 0, 0))
            _Datas.Add(New DateTime(2010, 7, 6, 0, 0, 0))
            _Datas.Add(New DateTime(2010, 7, 13, 0, 0, 0))
            _Datas.Add(New DateTime(2010, 9, 16, 0, 0, 0))
            _Datas.Add(New DateTime(2010, 9, 21, 0, 0, 0))
            _Datas.Add(New DateTime(2010, 9, 27, 0, 0, 0))
            _Datas.Add(New DateTime(2010, 9, 28, 0, 0, 0))
            _Datas.Add(New DateTime(2010, 10, 21, 0, 0, 0))
            _Datas.Add(New DateTime(2010, 10, 28, 0, 0, 0))
            _Datas.Add(New DateTime(2010, 11, 2, 0, 0, 0))
            _Datas.Add(New DateTime(2010, 11, 4, 0, 0, 0))
            _Datas.Add(New DateTime(2010, 11, 10, 0, 0, 0))
            _Datas.Add(New DateTime(2011, 2, 16, 0, 0, 0))
            _Datas.Add(New DateTime(2011, 3, 17, 0, 0, 0))
            _Datas.Add(New DateTime(2011, 4, 6, 0, 0, 0))
            _Datas.Add(New DateTime(2011, 4, 11, 0, 0, 0))
            _Datas.Add(New DateTime(2011, 4, 20, 0, 0, 0))
            _Datas.Add(New DateTime(2011, 5, 6, 0, 0, 0))
            _Datas.Add(New DateTime(2011, 5, 26, 0, 0, 0))
            _Datas.Add(New DateTime(2011, 6, 2, 0, 0, 0))
            _Datas.Add(New DateTime(2011, 9, 1, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 3, 19, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 3, 21, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 3, 22, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 3, 23, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 3, 26, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 3, 27, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 3, 28, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 3, 29, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 3, 30, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 4, 2, 0, 0, 0))
            ' This entry shares its day with the previous one and is kept distinct from it only by
            ' its time part.
            _Datas.Add(New DateTime(2012, 4, 2, 19, 13, 0))
            _Datas.Add(New DateTime(2012, 4, 3, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 4, 4, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 4, 9, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 4, 11, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 4, 13, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 4, 23, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 4, 25, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 4, 26, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 4, 27, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 5, 1, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 5, 3, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 5, 3, 18, 30, 0))
            _Datas.Add(New DateTime(2012, 5, 7, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 5, 10, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 5, 22, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 5, 23, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 5, 29, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 5, 31, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 6, 1, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 6, 12, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 7, 4, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 7, 10, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 7, 13, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 7, 16, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 8, 7, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 8, 29, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 8, 31, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 9, 3, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 9, 6, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 9, 7, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 9, 13, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 10, 1, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 10, 9, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 10, 16, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 11, 7, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 11, 8, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 11, 13, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 11, 14, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 11, 15, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 12, 3, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 12, 4, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 12, 5, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 12, 26, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 12, 27, 0, 0, 0))
            _Datas.Add(New DateTime(2012, 12, 28, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 1, 2, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 1, 7, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 1, 8, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 1, 8, 13, 53, 0))
            _Datas.Add(New DateTime(2013, 1, 11, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 1, 16, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 1, 21, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 1, 25, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 1, 28, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 1, 30, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 1, 31, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 2, 5, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 2, 7, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 2, 14, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 2, 20, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 2, 25, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 3, 6, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 3, 11, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 3, 15, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 3, 19, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 3, 20, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 3, 21, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 3, 26, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 4, 26, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 4, 29, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 4, 30, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 5, 3, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 5, 8, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 5, 14, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 5, 28, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 6, 17, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 6, 24, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 7, 1, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 7, 4, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 7, 24, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 7, 30, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 7, 31, 0, 0, 0))
            _Datas.Add(New DateTime(2013, 8, 1, 0, 0, 0))

        End If

    End Sub

    ''' <summary>
    ''' Returns True only when the Versao table holds a row whose Ver equals the given text exactly
    ''' and whose PK_Versao is not null. The match is on the stored string, not on the dot-stripped
    ''' number used by DaVersaoBaseDados.
    ''' </summary>
    Private Overloads Function CheckVersaoBDJaExiste(ByVal Versao As String) As Boolean

        Dim StrSql As String = ""
        StrSql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Versao) GROUP BY PK_Versao"
        ' The version text is sent as a named parameter rather than being concatenated into the
        ' SQL.
        Dim DResult As DataTable = SQL.Q(SubsonicProviderHelpers.Pessoal, StrSql, SQL.Parameter("Versao", Versao))

        ' GROUP BY yields one row per distinct key, and only the first row is inspected, so any
        ' non-null key means the version exists.
        If DResult.Rows.Count = 0 Then Return False
        If DResult.Rows(0).Item(0) Is DBNull.Value Then Return False

        Return True

    End Function

    ''' <summary>
    ''' Exceptions from the query or from the conversion are swallowed and reported as 0, the same
    ''' result as an empty table.
    ''' </summary>
    Private Function DaVersaoBaseDados() As Integer

        Try

            ' Each Ver value becomes an integer by removing its dots, so "2.0.1" becomes 201, and
            ' the largest of these is returned. MAX(Ver) is null only when no row has a Ver value,
            ' which gives 0. If any text is not numeric once its dots are gone, the CAST fails and
            ' the Catch returns 0.
            Dim StrSql As String = ""
            'Truque para devolver inteiro
            StrSql = "SELECT CASE WHEN (MAX(Ver) IS NULL) THEN 0 ELSE MAX(CAST(REPLACE(Ver, '.', '') AS INT)) END AS Versao "
            StrSql += "FROM Versao "

            Dim DResult As DataTable = SQL.Q(SubsonicProviderHelpers.Pessoal, StrSql, SQL.EmptyParam)
            ' An aggregate query normally returns one row even over an empty table, so this guard
            ' is only a fallback.
            If DResult.Rows.Count = 0 Then Return 0

            ' Reads the single aggregate cell and converts it with CInt, so a conversion error
            ' also ends up in the Catch below.
            Return CInt(DResult.Rows(0).Item(0))


        Catch
            ' Returning 0 makes the constructor treat the database as outdated.
            Return 0
        End Try

    End Function

End Class
End Namespace
