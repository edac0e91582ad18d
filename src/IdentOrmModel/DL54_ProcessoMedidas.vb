' OrmLite record for dbo.DL54_ProcessoMedidas. It links an IdProcesso to an IdMedida with Proposta
' and Decidida flags, a Fundamentacao text and an optional DataValidacao.
Imports ServiceStack.DataAnnotations
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.IdentOrmModel
<Schema("dbo")>
<[Alias]("DL54_ProcessoMedidas")>
Public Class DL54_ProcessoMedidas
    Inherits OrmBaseWithStatus

    Public Sub New()
    End Sub

    Public Property IdProcesso As Integer
    Public Property IdMedida As Integer
    Public Property Proposta As Boolean
    Public Property Decidida As Boolean
    Public Property Fundamentacao As String
    Public Property DataValidacao As Date?

End Class
End Namespace
