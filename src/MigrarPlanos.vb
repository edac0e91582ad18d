' Declares the MigrarPlanos class, which has no members.
Imports LorroTix.IdentOrmModel

Namespace LorroTix
Public Class MigrarPlanos

End Class
End Namespace
