' Maps two dbo tables for OrmLite: a user record that inherits the soft-delete and audit fields
' set by the shared Save and SoftDelete extensions, and a separate log table; a shared factory
' opens connections to the users database.
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations
Imports InovarMais.Core

Namespace LorroTix
<Schema("dbo")> _
Public Class UtilizadorInovarDiretor
    Inherits OrmBaseWithStatusAndDeletedBy

    Public Property IdUtilizador As Integer
    <ComponentModel.DataAnnotations.StringLength(250)>
    Public Property Descricao As String
    Public Property RefreshToken As String
    Public Property DataExpiracao As Date?

    Public Property Diretor As Boolean
End Class

<Schema("dbo")> _
Public Class LogInovarDiretor
    ''' <summary>
    ''' Declares its own auto-increment key because this class has no base type.
    ''' </summary>
    <PrimaryKey>
    <AutoIncrement>
    Public Property Id As Integer
    <ComponentModel.DataAnnotations.StringLength(250)>
    Public Property Descricao As String
    Public Property Data As Date
End Class

Public Class UtilizadoresDataConnection
    Public Shared DBFactory As New OrmLiteConnectionFactory(SQL.GetConnectionString([Shared].BdItem.Utilizadores), SqlServerDialect.Provider)
End Class
End Namespace
