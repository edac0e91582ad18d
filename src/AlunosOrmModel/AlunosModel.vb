' Maps database tables in the dbo schema to OrmLite model classes, each public property standing
' for one column. Classes carrying an Alias attribute map to the table it names; the rest map to a
' table named after the class. String limits come from the DataAnnotations StringLength attribute.
' Rows are tied together only through plain integer or string Id properties such as
' IdRegistoDiario and IdCartaz; no foreign keys or references are declared.
Imports ServiceStack.OrmLite
Imports System.ComponentModel.DataAnnotations


Namespace LorroTix.AlunosOrmModel

    ''' <summary>
    ''' Each row is placed by IdAno, IdDisciplina and AnoLetivo, and sits in a Dominio, SubDominio
    ''' and Parametro hierarchy with a Double Peso and an integer Ordem.
    ''' </summary>
    <Schema("dbo")>
    <ServiceStack.DataAnnotations.Alias("EvbelixAvaliacaoDescritivaConfig")>
    Public Class EvbelixAvaliacaoDescritivaConfig
        Inherits OrmBase

        Public Property IdAno As Integer
        Public Property IdDisciplina As Integer
        Public Property Dominio As String
        Public Property SubDominio As String
        Public Property Parametro As String
        Public Property Avaliacao As String
        Public Property Peso As Double
        Public Property Ordem As Integer
        Public Property AnoLetivo As Integer

    End Class

#Region "Menu de comporamento"
    <Schema("dbo")>
    <ServiceStack.DataAnnotations.Alias("D_ConfMsgAniversario")>
    Public Class ConfMsgAniversario
        Inherits OrmBaseWithStatus

        <StringLength(500)>
        Public Property Assunto As String
        <StringLength(500)>
        Public Property BCC As String

        ''' <summary>
        ''' Sets a default MensagemEE, so every new instance starts with this Portuguese text until
        ''' a value is assigned over it.
        ''' </summary>
        Public Sub New()
            Me.MensagemEE = "No dia do aniversário, gostaríamos que fizesse chegar ao seu educando a seguinte mensagem:"
        End Sub

        <StringLength(4000)>
        Public Property MensagemEE As String
        <StringLength(4000)>
        Public Property Mensagem As String

        ''' <summary>
        ''' IdAnexo is nullable, so a row may have no attachment; NomeAnexo is then simply left
        ''' unset.
        ''' </summary>
        Public Property IdAnexo As Nullable(Of Integer)
        <StringLength(250)>
        Public Property NomeAnexo As String
        ''' <summary>
        ''' Nullable, so a row may store no send time.
        ''' </summary>
        Public Property HoraEnvio As Nullable(Of DateTime)
        Public Property BCCDocente As Boolean
        Public Property OutroBCCDocente As Boolean
    End Class

    ''' <summary>
    ''' EnvioComSucesso and ErroEnvio sit side by side, so a row can record a failed send together
    ''' with its error text of up to 5000 characters.
    ''' </summary>
    <Schema("dbo")>
    <ServiceStack.DataAnnotations.Alias("D_EmailAniversarioAluno")>
    Public Class EmailAniversarioAluno
        Inherits OrmBaseWithStatus

        Public Property FK_Aluno As Integer
        Public Property Dia As DateTime
        <StringLength(500)>
        Public Property EmailDe As String
        <StringLength(500)>
        Public Property EmailPara As String

        <StringLength(500)>
        Public Property BCC As String
        Public Property EnvioComSucesso As Boolean
        Public Property EnviadoParaEE As Boolean
        <StringLength(5000)>
        Public Property ErroEnvio As String
    End Class

#End Region 'Menu de comporamento

#Region "Diário"

    ''' <summary>
    ''' Has no Alias, so it maps to a table with the same name as the class.
    ''' </summary>
    <Schema("dbo")>
    Public Class RegistoDiarioReacao
        Inherits OrmBaseWithStatus

        ''' <summary>
        ''' Points to a RegistoDiario row by its integer value only, with no declared foreign key.
        ''' </summary>
        Public Property IdRegistoDiario As Integer
        Public Property IdMatricula As Integer
        Public Property IdReacao As Nullable(Of Integer)
        <StringLength(255)>
        Public Property Comentario As String
    End Class

    ''' <summary>
    ''' IdConfiguracao and IdDescritor are strings of up to 50 characters, unlike the integer Ids
    ''' used elsewhere; IdConfiguracao has the same type and length as
    ''' RegistoDiarioConfiguracao.IdConfiguracao.
    ''' </summary>
    <Schema("dbo")>
    Public Class RegistoDiarioAvaliacao
        Inherits OrmBaseWithStatusAndDeletedBy

        Public Property IdRegistoDiario As Integer
        Public Property IdMatricula As Integer
        Public Property IdAluno As Integer
        <StringLength(50)>
        Public Property IdConfiguracao As String
        <StringLength(50)>
        Public Property IdDescritor As String
        <StringLength(255)>
        Public Property Descritor As String
        <StringLength(255)>
        Public Property Avaliacao As String

    End Class
    ''' <summary>
    ''' Header row for one class group and date, referenced by IdRegistoDiario from the reaction,
    ''' assessment and poster classes.
    ''' </summary>
    <Schema("dbo")>
    Public Class RegistoDiario
        Inherits OrmBaseWithStatusAndDeletedBy

        Public Property AnoLetivo As Integer
        Public Property IdProfessor As Integer
        Public Property IdTurma As Integer
        Public Property Data As Date
        Public Property Publicado As Boolean
    End Class


    <Schema("dbo")>
    Public Class RegistoDiarioCartaz
        Inherits OrmBaseWithStatus

        <StringLength(250)>
        Public Property Titulo As String
        ''' <summary>
        ''' Unlike the other strings here, Descricao has no StringLength limit.
        ''' </summary>
        Public Property Descricao As String
        <StringLength(250)>
        Public Property LinkUrl As String
        <StringLength(250)>
        Public Property LinkTexto As String

        Public Property IdRegistoDiario As Integer
        Public Property Publicado As Boolean
    End Class


    <Schema("dbo")>
    Public Class RegistoDiarioCartazFicheiros
        Inherits OrmBaseWithStatus

        ''' <summary>
        ''' Refers to a RegistoDiarioCartaz row through its integer value.
        ''' </summary>
        Public Property IdCartaz As Integer
        Public Property IdFicheiro As Integer
        Public Property Tipo As Integer
        <StringLength(250)>
        Public Property NomeFicheiro As String
        Public Property Ordem As Integer
    End Class

    ''' <summary>
    ''' Pairs a poster with a pupil, one row per pair, through two integer Ids.
    ''' </summary>
    <Schema("dbo")>
    Public Class RegistoDiarioCartazAlunos
        Inherits OrmBaseWithStatus

        Public Property IdCartaz As Integer
        Public Property IdAluno As Integer
    End Class

    <Schema("dbo")>
    Public Class RegistoDiarioConfiguracao
        Inherits OrmBaseWithStatus

        <StringLength(50)>
        Public Property IdConfiguracao As String
        Public Property AnoLetivo As Integer
        Public Property IdAno As Integer

    End Class

#End Region


End Namespace
