' Stores one API session per row: user id and name, IP, scope, access and refresh tokens, start
' and expiry times, a session id and roles. With no Alias, OrmLite names the table after the
' class.
Imports LorroTix.SubSonicProviders.GalmelioSubSonicProvider
Imports SubSonic.Schema
Imports SubSonic.DataProviders
Imports SubSonic.Utilities
Imports SubSonic.SqlGeneration.Schema
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.IdentOrmModel
<Schema("dbo")>
Public Class ApiUserSession
    Inherits OrmBase
    Public Property UserId As Integer

    <StringLength(250)>
    Public Property UserName As String
    <StringLength(50)>
    Public Property IP As String
    <StringLength(100)>
    Public Property Scope As String
    Public Property Start As Date
    <StringLength(200)>
    Public Property Token As String
    <StringLength(200)>
    Public Property RefreshToken As String
    Public Property ExpiresAt As Date
    <StringLength(200)>
    Public Property SessionId As String
    ''' <summary>
    ''' OrmLite has no column type for a list, so Roles is serialized into a single text column and
    ''' read back as a list.
    ''' </summary>
    Public Property Roles As List(Of String)
End Class
End Namespace
