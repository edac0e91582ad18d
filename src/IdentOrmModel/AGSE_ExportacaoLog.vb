' Maps dbo.AGSE_ExportacaoLog for OrmLite. Each row pairs an integer IdExportacao, declared with
' no foreign-key attribute, with error text and a JSON body.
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
<[Alias]("AGSE_ExportacaoLog")>
Public Class AGSE_ExportacaoLog
    Inherits OrmBaseWithStatus

    Public Property IdExportacao As Integer
    ''' <summary>
    ''' Erros and Json have no StringLength, so their column size follows OrmLite's default string
    ''' mapping.
    ''' </summary>
    Public Property Erros As String
    Public Property Json As String
End Class
End Namespace
