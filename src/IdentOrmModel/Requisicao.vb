' OrmLite row type for dbo.gr_Requisicao recording who asks (IdUtilizador), for which AnoLetivo,
' over an Inicio to Fim span, with cancel, authorization and return flags.
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    <[Alias]("gr_Requisicao")>
    Public Class Requisicao

        Inherits OrmBaseWithStatusAndDeletedBy

        Public Property AnoLetivo As Integer
        Public Property IdUtilizador As Integer
        ''' <summary>
        ''' Non-nullable DateTime, so an unset Inicio or Fim holds DateTime.MinValue.
        ''' </summary>
        Public Property Inicio As DateTime
        Public Property Fim As DateTime
        Public Property Cancelada As Boolean
        Public Property Observacao As String
        Public Property RequerAutorizacao As Boolean
        Public Property RequerDevolucao As Boolean
        ''' <summary>
        ''' Nullable, so a row without a finalidade stores NULL.
        ''' </summary>
        Public Property IdFinalidade As Integer?

    End Class

End Namespace
