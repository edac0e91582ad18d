' Holds one shared OrmLite connection factory for the Imagens database, using the SQL Server
' dialect.
Imports InovarMais.Core
Imports ServiceStack.OrmLite
Namespace LorroTix
Public Class ImagensDataConnection

    Public Shared DBFactory As New OrmLiteConnectionFactory(SQL.GetConnectionString([Shared].BdItem.Imagens), SqlServerDialect.Provider)


End Class
End Namespace
