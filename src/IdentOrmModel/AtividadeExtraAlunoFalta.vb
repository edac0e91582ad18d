' Maps an OrmLite table named AtividadeExtraAlunoFalta, recording a student's absence against a
' summary along with its absence type.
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
Public Class AtividadeExtraAlunoFalta
    Inherits OrmBaseWithStatus

    Public Property IdAluno As Integer

    Public Property IdSumario As Integer

    Public Property IdTipoFalta As Integer

    ''' <summary>
    ''' Nullable, so an absence with no justification reason keeps NULL here.
    ''' </summary>
    Public Property IdMotivoJustificacao As Nullable(Of Integer)

End Class
End Namespace
