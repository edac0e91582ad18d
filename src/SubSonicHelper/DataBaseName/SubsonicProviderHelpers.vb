' Exposes the catalog name of each configured database, computed once when the module is first
' used. Each field takes the matching connection string from ConnString.SubsonicProviderHelpers
' and passes it to GetDatabaseName, which parses it with SqlConnectionStringBuilder.
Imports System.Data.SqlClient


Namespace LorroTix.SubSonicHelper.DataBaseName
Public Module SubsonicProviderHelpers

    ''' <summary>
    ''' These read-only fields are filled in declaration order during module initialization and do
    ''' not change afterwards.
    ''' </summary>
    Public ReadOnly Basico As String = GetDatabaseName(ConnString.SubsonicProviderHelpers.Basico)
    Public ReadOnly Efa As String = GetDatabaseName(ConnString.SubsonicProviderHelpers.Efa)
    Public ReadOnly FModulares As String = GetDatabaseName(ConnString.SubsonicProviderHelpers.FModulares)
    Public ReadOnly Ident As String = GetDatabaseName(ConnString.SubsonicProviderHelpers.Ident)
    Public ReadOnly Imagens As String = GetDatabaseName(ConnString.SubsonicProviderHelpers.Imagens)
    Public ReadOnly Misi As String = GetDatabaseName(ConnString.SubsonicProviderHelpers.Misi)
    Public ReadOnly Pessoal As String = GetDatabaseName(ConnString.SubsonicProviderHelpers.Pessoal)
    Public ReadOnly Gallerex As String = GetDatabaseName(ConnString.SubsonicProviderHelpers.Gallerex)
    Public ReadOnly Sige As String = GetDatabaseName(ConnString.SubsonicProviderHelpers.Sige)
    Public ReadOnly Profissional As String = GetDatabaseName(ConnString.SubsonicProviderHelpers.Profissional)
    Public ReadOnly WinGA As String = GetDatabaseName(ConnString.SubsonicProviderHelpers.WinGA)
    Public ReadOnly Recorrente As String = GetDatabaseName(ConnString.SubsonicProviderHelpers.Recorrente)


    ''' <summary>
    ''' Returns the Initial Catalog part of the string; for example, "Data Source=srv;Initial
    ''' Catalog=Ident" gives "Ident". If the builder throws on a malformed string, the catch returns
    ''' an empty string, so module initialization does not fail because of one bad entry.
    ''' </summary>
    Private Function GetDatabaseName(ByVal connString As String) As String
        Dim bcsb As SqlConnectionStringBuilder


        Try
            bcsb = New SqlConnectionStringBuilder(connString)
            Return bcsb.InitialCatalog
        Catch
            Return ""
        End Try

    End Function

End Module
End Namespace
