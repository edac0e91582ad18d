' OrmLite row type for dbo.gr_ConfigFinalidade holding a Descricao text and an Ativa flag.
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    <[Alias]("gr_ConfigFinalidade")>
    Public Class GestaoRecursosFinalidade

        Inherits OrmBaseWithStatus

        ''' <summary>
        ''' Named in full to pick the System.ComponentModel StringLength over the ServiceStack one,
        ''' declaring 250 characters.
        ''' </summary>
        <System.ComponentModel.DataAnnotations.StringLength(250)>
        Public Property Descricao As String
        Public Property Ativa As Boolean

    End Class

End Namespace
