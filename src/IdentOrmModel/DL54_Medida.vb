' OrmLite record for the dbo.DL54_Medida table. It holds one entry of an IdCategoria with a
' description, Oficial and Ativa flags, a display Ordem, a CodigoInterno and an AnoLetivo.
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Imports System.ComponentModel.DataAnnotations
Namespace LorroTix.IdentOrmModel
<Schema("dbo")>
<[Alias]("DL54_Medida")>
Public Class DL54_Medida
    Inherits OrmBaseWithStatus

    Public Sub New()
    End Sub

    Sub New(id As Integer, idCateg As Integer, descricao As String, oficial As Boolean, ativa As Boolean, ordem As Integer, codigoInterno As Integer, anoLetivo As Integer)
        Me.Id = id
        Me.IdCategoria = idCateg
        Me.Descricao = descricao
        Me.Oficial = oficial
        Me.Ativa = ativa
        Me.Ordem = ordem
        Me.CodigoInterno = codigoInterno
        Me.AnoLetivo = anoLetivo
    End Sub
    ''' <summary>
    ''' Shorthand that chains to the full constructor with Id 0 and Ativa True. For example, New(3,
    ''' "x", False, 1, 7, 5) gives Id 0, IdCategoria 3, Ativa True and Ordem 1.
    ''' </summary>
    Sub New(idCateg As Integer, descricao As String, oficial As Boolean, ordem As Integer, codigoInterno As Integer, anoLetivo As Integer)
        Me.New(0, idCateg, descricao, oficial, True, ordem, codigoInterno, anoLetivo)
    End Sub

    ''' <summary>
    ''' Limits Descricao to 250 characters for the mapped column and for annotation validation.
    ''' </summary>
    <StringLength(250)>
    Public Property Descricao As String
    Public Property Oficial As Boolean
    Public Property IdCategoria As Integer
    Public Property Ativa As Boolean

    Public Property Ordem As Integer
    Public Property CodigoInterno As Integer
    Public Property AnoLetivo As Integer
End Class
End Namespace
