' Maps an OrmLite table named after the class, since no Alias is given, that holds three optional
' year settings.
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
Public Class AppAlunoConfiguracao
    Inherits OrmBaseWithStatus
    ''' <summary>
    ''' Each year is Nullable, so a row can leave any of the three unset; the column then holds NULL
    ''' rather than zero.
    ''' </summary>
    Public Property AnoLetivoRegular As Nullable(Of Integer)
    Public Property AnoLetivoProfissional As Nullable(Of Integer)
    Public Property AnoLetivoRecorrente As Nullable(Of Integer)
End Class
End Namespace
