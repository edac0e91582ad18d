' OrmLite record mapped to the dbo.DL54_EquipaEMAEI table. It links an IDUtilizador to a date
' range from Inicio to Termo, with a coordinator flag.
Imports ServiceStack.DataAnnotations
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.IdentOrmModel
<Schema("dbo")>
<[Alias]("DL54_EquipaEMAEI")>
Public Class DL54_EquipaEMAEI
    Inherits OrmBaseWithStatus

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Sets every mapped field in one call. Nothing checks that Inicio comes before Termo.
    ''' </summary>
    Public Sub New(id As Integer, idUtilizador As Integer, inicio As Date, termo As Date, isCoordenador As Boolean)
        Me.Id = id
        Me.IDUtilizador = idUtilizador
        Me.Inicio = inicio
        Me.Termo = termo
        Me.IsCoordenador = isCoordenador
    End Sub

    Public Property Inicio As Date
    Public Property Termo As Date
    Public Property IDUtilizador As Integer
    Public Property IsCoordenador As Boolean

End Class
End Namespace
