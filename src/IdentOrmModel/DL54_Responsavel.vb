' OrmLite record for dbo.DL54_Responsavel. It holds a Nome and Funcao of some IdTipo, attached to
' an IdProcesso and linked to an IdUtilizador.
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.IdentOrmModel
<Schema("dbo")>
<[Alias]("DL54_Responsavel")>
Public Class DL54_Responsavel
    Inherits OrmBase

    Public Sub New()
    End Sub

    Public Sub New(id As Integer, idTipo As Integer, idProcesso As Integer, nome As String, funcao As String, idUser As Integer)
        Me.Id = id
        Me.IdTipo = idTipo
        Me.IdProcesso = idProcesso
        Me.Nome = nome
        Me.Funcao = funcao
        Me.IdUtilizador = idUser
    End Sub

    Public Property IdTipo As Integer
    Public Property IdProcesso As Integer
    Public Property Nome As String
    Public Property Funcao As String
    Public Property IdUtilizador As Integer

    ''' <summary>
    ''' Compares only IdTipo, IdProcesso, Nome and Funcao. Two rows that differ just in Id or
    ''' IdUtilizador are therefore equal. Passing Nothing for x throws a NullReferenceException.
    ''' </summary>
    Public Function IsEqualTo(x As DL54_Responsavel) As Boolean
        Return Me.IdTipo = x.IdTipo AndAlso Me.IdProcesso = x.IdProcesso AndAlso
            Me.Nome = x.Nome AndAlso Me.Funcao = x.Funcao
    End Function

End Class
End Namespace
