' OrmLite row type for dbo.D_HabSecundarioDistribuicacao with three Oferecida flags, an Ordem
' value and an IdHabilitacoesSecundarioNotas link; GetListaIdAno turns the flags into integer ids.
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    <[Alias]("D_HabSecundarioDistribuicacao")>
    Public Class HabSecundarioDistribuicacao

        Inherits OrmBaseWithStatusAndDeletedBy

        Public Property IdHabilitacoesSecundarioNotas As Integer
        Public Property Oferecida10 As Boolean
        Public Property Oferecida11 As Boolean
        Public Property Oferecida12 As Boolean
        Public Property Ordem As Integer

        ''' <summary>
        ''' Builds a new list on each call, adding 14, 15 and 16 in that order for each true flag;
        ''' Oferecida10 and Oferecida12 set gives {14, 16}, and no flags gives an empty list.
        ''' </summary>
        Public Function GetListaIdAno() As List(Of Integer)

            Dim lista As New List(Of Integer)

            If Oferecida10 Then lista.Add(14)
            If Oferecida11 Then lista.Add(15)
            If Oferecida12 Then lista.Add(16)

            Return lista

        End Function

    End Class

End Namespace
