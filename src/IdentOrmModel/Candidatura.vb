' Maps one dbo table row through OrmLite on top of OrmBaseWithStatusAndDeletedBy. StringLength
' sets each string column's size, and the nullable types mark the columns that may hold NULL.
Imports InovarMais.Core
Imports ServiceStack.OrmLite
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.IdentOrmModel

    <Schema("dbo")>
    Public Class Candidatura
        Inherits OrmBaseWithStatusAndDeletedBy

        Public Sub New()
        End Sub

        <StringLength(255)>
        Property Nome As String

        <StringLength(20)>
        Property Nif As String

        <StringLength(255)>
        Property NomeEE As String

        <StringLength(20)>
        Property NifEE As String

        <StringLength(500)>
        Property EmailComunicacoes As String

        Property AnoLetivo As Integer

        Property NumeroDeInscricao As Integer

        <StringLength(2000)>
        Property Observacoes As String

        <StringLength(2000)>
        Property ObservacoesGestao As String

        <StringLength(255)>
        Property Nota As String

        Property NaIdentificacao As Boolean

        ''' <summary>
        ''' The brackets only escape the identifier, so the property and its column are still named
        ''' Data, as in CandidaturaFormulario.
        ''' </summary>
        Property [Data] As DateTime

        Property Estado As Integer

        Property DataAlteracaoEstado As Date?

        ''' <summary>
        ''' Unlike Estado, IdSubEstado and the three dates below are nullable, so a row can exist
        ''' with none of them set.
        ''' </summary>
        Property IdSubEstado As Integer?
        Property DataAlteracaoSubEstado As Date?
        Property DataPagamento As Date?

        Property AnoLetivoDestino As Integer
        Property AnoEscolarDestino As Integer

        Property DataNascimento As Date?

        Property Validada As Boolean

        Property Pontuacao As Double?

    End Class

End Namespace
