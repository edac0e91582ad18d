Imports System.Data.SqlClient
Imports SubSonic

Namespace LorroTix
Partial Public Class GalmelioDB

End Class
End Namespace
