' Maps the dbo.AGSE_Exportacao table for ServiceStack OrmLite. Each row records a date, a year, a
' grouping code, a software name and version, a correlation id, a numeric type, the caller's IP
' and user, and a success flag.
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
<[Alias]("AGSE_Exportacao")>
Public Class AGSE_Exportacao
    Inherits OrmBaseWithStatus

    Public Property Data As DateTime

    Public Property AnoLetivo As Integer

    ''' <summary>
    ''' StringLength sets the size of the generated column, so a longer value will not fit that
    ''' column.
    ''' </summary>
    <StringLength(20)>
    Public Property CodAgrupamento As String

    <StringLength(50)>
    Public Property SwName As String

    <StringLength(50)>
    Public Property SwVersion As String

    <StringLength(50)>
    Public Property CorrelationId As String

    Public Property Tipo As Integer

    <StringLength(50)>
    Public Property Ip As String

    <StringLength(250)>
    Public Property Utilizador As String

    Public Property Sucesso As Boolean
End Class
End Namespace
