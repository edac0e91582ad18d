' Maps a dbo-schema OrmLite row of per-AnoLetivo settings made up of flags and minute counts.
#Region " Imports "

Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.OrmLite

Imports LorroTix.IdentOrmModel

#End Region

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    Public Class AtividadeExtraConfigGeral
        Inherits OrmBaseWithStatus


        Public Property AnoLetivo As Integer
        Public Property Faturacao As Boolean
        ''' <summary>
        ''' Each NumMinutos property is a plain integer count of minutes, and no range or sign is
        ''' enforced here.
        ''' </summary>
        Public Property NumMinutosEscritaSumario As Integer
        Public Property NumMinutosEditaSumario As Integer
        Public Property NumMinutosEscritaAntecipadaSumario As Integer
        Public Property NumMinutosMarcacaoFaltas As Integer
        Public Property PermiteListaEspera As Boolean
    End Class
End Namespace
