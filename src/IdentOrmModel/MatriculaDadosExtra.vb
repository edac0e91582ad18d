' OrmLite row type for dbo.M_MatriculaDadosExtra that adds optional fields to an IdMatricula and
' AppItem pair, mixing flags, nullable integer codes and length-limited text.
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    <[Alias]("M_MatriculaDadosExtra")>
    Public Class MatriculaDadosExtra

        Inherits OrmBaseWithStatusAndDeletedBy

        Public Property IdMatricula As Integer
        Public Property AppItem As Integer
        Public Property ViveComPais As Boolean
        ''' <summary>
        ''' These three are nullable, so unset values are stored as NULL, unlike IdMatricula and
        ''' AppItem, which default to 0.
        ''' </summary>
        Public Property TransportePrivado As Integer?
        Public Property TipoInscricaoAluno As Integer?
        Public Property OpcaoPagamento As Integer?
        ''' <summary>
        ''' Named in full to pick the System.ComponentModel StringLength; the four strings declare
        ''' 255, 50, 30 and 255 characters.
        ''' </summary>
        <System.ComponentModel.DataAnnotations.StringLength(255)>
        Public Property EscolaFrequentouAnoAnterior As String
        <System.ComponentModel.DataAnnotations.StringLength(50)>
        Public Property NivelAnterior As String
        <System.ComponentModel.DataAnnotations.StringLength(30)>
        Public Property InicioViagem As String
        <System.ComponentModel.DataAnnotations.StringLength(255)>
        Public Property Motorista As String

    End Class

End Namespace
