' OrmLite record for dbo.DL54_Processo. It ties an IdSinalizacao to an IdAluno within an
' AnoLetivo. It also carries free-text justifications, flags for NSE, PEI, PIT and RTP, and a
' published flag for each of the last three.
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Imports System.ComponentModel.DataAnnotations
Namespace LorroTix.IdentOrmModel
<Schema("dbo")>
<[Alias]("DL54_Processo")>
Public Class DL54_Processo
    Inherits OrmBaseWithStatusAndDeletedBy

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Fills only the identifying fields and Ativo. Text fields stay Nothing, Boolean flags stay
    ''' False, and the nullable dates and approval stay unset.
    ''' </summary>
    Sub New(id As Integer, idSinalizacao As Integer, idAluno As Integer, anoLetivo As Integer, ativo As Boolean)
        Me.Id = id
        Me.IdSinalizacao = idSinalizacao
        Me.IdAluno = idAluno
        Me.AnoLetivo = anoLetivo
        Me.Ativo = ativo
    End Sub

    Public Property IdSinalizacao As Integer
    Public Property IdAluno As Integer
    Public Property AnoLetivo As Integer
    Public Property Ativo As Boolean
    ''' <summary>
    ''' Each free-text field is capped at 4000 characters by its StringLength attribute.
    ''' </summary>
    <StringLength(4000)>
    Public Property Fundamentacao As String
    <StringLength(4000)>
    Public Property IneficienciaMedidas As String
    <StringLength(4000)>
    Public Property EstrategiasDificuldades As String
    Public Property NSE As Boolean
    Public Property PEI As Boolean
    Public Property PIT As Boolean
    Public Property RTP As Boolean 'PTI
    ''' <summary>
    ''' These are nullable so that "not set" stays distinct from a real date or a False answer.
    ''' </summary>
    Public Property Homologacao As Date?
    Public Property RTPAprovadoPorEE As Boolean? 'PTIAprovadoPorPais
    Public Property RTPAprovadoPorEEData As Date?
    Public Property RTP_ReduzTurma As Boolean
    Public Property IdUtilizadorEducacaoEspecial As Integer?  'Professor de Educação Especial que trabalha o processo
    Public Property RTP_Publicado As Boolean
    Public Property PEI_Publicado As Boolean
    Public Property PIT_Publicado As Boolean
End Class
End Namespace
