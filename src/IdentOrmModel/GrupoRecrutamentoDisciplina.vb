' Maps dbo.C_GrupoRecrutamentoDisciplina for OrmLite. Each row links a subject and level to a
' recruitment group code of up to 20 characters, with optional class, AppItem and year.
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
<[Alias]("C_GrupoRecrutamentoDisciplina")>
Public Class GrupoRecrutamentoDisciplina
    Inherits OrmBaseWithStatus
    Public Property IdDisciplina As Integer
    Public Property IdNivel As Integer
    <StringLength(20)>
    Public Property GrupoRecrutamento As String
    ''' <summary>
    ''' These three are nullable, so a row can be stored with any of them left as NULL.
    ''' </summary>
    Public Property IdTurma As Nullable(Of Integer)
    Public Property AppItem As Nullable(Of Integer)
    Public Property AnoLetivo As Nullable(Of Integer)
End Class
End Namespace
