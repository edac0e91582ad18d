' Maps a dated period row to the dbo.D_OrganizacaoPeriodo table through OrmLite. The Ignore-marked
' properties exist only in memory for display and are never stored, while TemDataFim tells a real
' end date apart from an unset one.
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    <[Alias]("D_OrganizacaoPeriodo")>
    Public Class OrganizacaoPeriodo
        Inherits OrmBase

        Public Sub New()
        End Sub

        Public Property IdOrganizacao As Integer
        <StringLength(500)>
        Public Property Designacao As String
        <StringLength(500)>
        Public Property DesignacaoCurta As String
        Public Property Inicio As Date
        Public Property Fim As Date
        Public Property Intercalar As Boolean
        Public Property Ativo As Boolean
        Public Property PeriodoClassico As Integer
        ''' <summary>
        ''' This is not marked Ignore, so OrmLite persists it with the row, and it starts as an
        ''' empty list.
        ''' </summary>
        Public Property Interrupcoes As New List(Of Date)
        Public Property [Base] As Boolean
        Public Property IdOrganizacaoPeriodoBase As Integer
        <Ignore>
        Public Property Organizacao As String
        <Ignore>
        Public Property NumIntercalares As Integer
        <Ignore>
        Public Property DesignacaoExtensaIntercalarCurta As String
        <Ignore>
        Public Property DesignacaoExtensaIntercalar As String

        Public Function TemDataFim() As Boolean
            ' An unset Date defaults to year 1, so it gives False, and so does any year up to
            ' 1900, such as 1900-12-31, while 1901-01-01 gives True.
            Return Me.Fim.Year > 1900
        End Function
    End Class

End Namespace
