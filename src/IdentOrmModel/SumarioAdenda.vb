' Maps rows of five dbo tables to plain ServiceStack OrmLite classes: adendas, per-student
' consultas of an adenda, messages, message attachments and a log. The classes hold data only and
' have no methods. They refer to each other only through Integer Id columns that carry no
' ForeignKey attributes, so any code that joins or deletes these rows has to match those values
' itself. Schema and Alias set the real table names, so the class names never reach SQL.
Imports ServiceStack.OrmLite
Imports ServiceStack.DataAnnotations
Imports System.ComponentModel.DataAnnotations


Namespace LorroTix.IdentOrmModel
    <Schema("dbo")>
    <[Alias]("S_SumarioAdendaMensagemAnexo")>
    Public Class SumarioAdendaMensagemAnexo
        ''' <summary>
        ''' The database assigns Id on insert, so a new row is saved with Id left at 0.
        ''' </summary>
        <PrimaryKey> <AutoIncrement>
        Public Property Id As Integer
        Public Property IdMensagem As Integer
        Public Property IdFicheiro As Integer
        <StringLength(250)>
        Public Property NomeFicheiro As String
    End Class

    <Schema("dbo")>
    <[Alias]("S_SumarioAdendaMensagem")>
    Public Class SumarioAdendaMensagem
        <PrimaryKey> <AutoIncrement>
        Public Property Id As Integer

        ''' <summary>
        ''' Holds the Id of a SumarioAdendaConsulta row, which ties each message to one student's
        ''' consulta rather than directly to the adenda.
        ''' </summary>
        Public Property IdSumarioAdendaConsulta As Integer
        Public Property Texto As String
        Public Property Data As Date
        Public Property DoAluno As Boolean

    End Class

    ''' <summary>
    ''' No primary key is declared here, so any key or status columns come from OrmBaseWithStatus.
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("S_SumarioAdenda")>
    Public Class SumarioAdenda
        Inherits OrmBaseWithStatus

        Public Property IdSumario As Integer

        Public Property Aplicacao As Integer
        <StringLength(50)>
        Public Property KeyAulasConjuntas As String

        Public Property Descricao As String
        Public Property Tipo As Integer
        ''' <summary>
        ''' A non-nullable Date, so an adenda saved without a limit stores Date.MinValue, not NULL.
        ''' </summary>
        Public Property DataLimiteConsulta As Date
        Public Property ComResolucao As Boolean
        Public Property Encerrada As Boolean

    End Class


    <Schema("dbo")>
    <[Alias]("S_SumarioAdendaConsulta")>
    Public Class SumarioAdendaConsulta

        <PrimaryKey> <AutoIncrement>
        Public Property Id As Integer
        Public Property IdAluno As Integer
        Public Property IdSumarioAdenda As Integer
        ''' <summary>
        ''' Nullable, unlike DataLimiteConsulta, so NULL can mark a consulta or delivery that has
        ''' not happened yet.
        ''' </summary>
        Public Property DataConsulta As Date?
        Public Property IdMatricula As Integer
        Public Property IdTurma As Integer
        Public Property IdOfertaTurno As Integer
        Public Property Extra As Boolean
        Public Property MensagensEncerradas As Boolean
        Public Property DataEntrega As Date?
    End Class


    ''' <summary>
    ''' Repeats several SumarioAdenda columns and adds TotalConsultas, User and Data. Descricao is
    ''' capped at 500 characters here, while SumarioAdenda.Descricao has no length limit, so a
    ''' longer description must be shortened before it is copied into a log row.
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("S_SumarioAdendaLog")>
    Public Class SumarioAdendaLog
        <PrimaryKey> <AutoIncrement>
        Public Property Id As Integer

        Public Property IdAdenda As Integer
        Public Property IdSumario As Integer
        Public Property Aplicacao As Integer
        Public Property ComResolucao As Boolean
        <StringLength(50)>
        Public Property KeyAulasConjuntas As String
        <StringLength(500)>
        Public Property Descricao As String
        Public Property TotalConsultas As Integer
        <StringLength(250)>
        Public Property User As String
        Public Property Data As Date



    End Class
End Namespace
