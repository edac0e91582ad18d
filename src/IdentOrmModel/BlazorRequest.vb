' Maps an OrmLite table named BlazorRequest, which stores a request payload as JSON text along
' with the API session id, session id string and token it came with.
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
Public Class BlazorRequest
    Inherits OrmBaseWithStatus
    Public Property ApiSessionId As Integer
    <StringLength(200)>
    Public Property SessionId As String
    <StringLength(100)>
    Public Property Token As String
    ''' <summary>
    ''' JsonPayload has no StringLength, so its column size follows OrmLite's default string
    ''' mapping.
    ''' </summary>
    Public Property JsonPayload As String
End Class
End Namespace
