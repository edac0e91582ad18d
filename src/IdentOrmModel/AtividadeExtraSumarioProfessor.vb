' Maps the AtividadeExtraSumarioProfessor table for OrmLite as a link row pairing a teacher id
' with a summary id. Nothing in this class prevents the same pair from being stored twice.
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
Public Class AtividadeExtraSumarioProfessor
    Inherits OrmBaseWithStatus

    Public Property IdProfessor As Integer

    Public Property IdSumario As Integer

End Class
End Namespace
