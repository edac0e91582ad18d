' Maps a row of the dbo.D_EEConsentimento table through OrmLite, pairing IdEE and AppItem with a
' CodigoConsentimento string.
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    <[Alias]("D_EEConsentimento")>
    Public Class EEConsentimento

        Inherits OrmBaseWithStatusAndDeletedBy

        Public Property IdEE As Integer
        Public Property AppItem As Integer
        Public Property CodigoConsentimento As String

    End Class

End Namespace
