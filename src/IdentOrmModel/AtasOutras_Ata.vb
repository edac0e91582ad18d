Imports System.ComponentModel.DataAnnotations
Imports Newtonsoft.Json
Imports ServiceStack
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Namespace LorroTix.IdentOrmModel

    ''' <summary>
    ''' [A_AtasOutras_Ata]
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("A_AtasOutras_Ata")>
    Public Class AtasOutras_Ata
        Inherits OrmBase

        ''' <summary>
        ''' [IdEstruturaAta]
        ''' </summary>
        Public Property IdEstruturaAta As Int32

        ''' <summary>
        ''' [Numero]
        ''' </summary>
        Public Property Numero As Int32

        ''' <summary>
        ''' [Data]
        ''' </summary>
        Public Property Data As DateTime

        ''' <summary>
        ''' [IdSala]
        ''' </summary>
        Public Property IdSala As Int32

        ''' <summary>
        ''' [Encerrada]
        ''' </summary>
        Public Property Encerrada As Boolean

        ''' <summary>
        ''' [IdUtilizadorPresidente]
        ''' </summary>
        Public Property IdUtilizadorPresidente As Int32

        ''' <summary>
        ''' [IdUtilizadorSecretario]
        ''' </summary>
        Public Property IdUtilizadorSecretario As Int32

        ''' <summary>
        ''' [OrdemDeTrabalhos]
        ''' </summary>
        Public Property OrdemDeTrabalhos As New List(Of String)

        ''' <summary>
        ''' [TextoAta]
        ''' </summary>
        Public Property TextoAta As String

        ''' <summary>
        ''' [IdsAnexos]
        ''' </summary>
        Public Property IdsAnexos As New List(Of Int32)

        ''' <summary>
        ''' [OutrosElementos]
        ''' </summary>
        <Ignore>
        Public Property OutrosElementos As New List(Of AtasOutras_OutrosElementos)

        ''' <summary>
        ''' [Participantes]
        ''' </summary>
        <Ignore>
        Public Property Participantes As New List(Of Int32)
    End Class

    ''' <summary>
    ''' [D_AtasOutras_Estrutura]
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("D_AtasOutras_Estrutura")>
    Public Class AtasOutras_Estrutura
        Inherits OrmBase

        ''' <summary>
        ''' [Designacao]
        ''' </summary>
        <StringLength(1000)>
        Public Property Designacao As String

        ''' <summary>
        ''' [IdUtilizadorPresidente]
        ''' </summary>
        Public Property IdUtilizadorPresidente As Int32

        ''' <summary>
        ''' [ParticipantesIdsUtilizadores]
        ''' </summary>
        Public Property ParticipantesIdsUtilizadores As New List(Of Int32)

        ''' <summary>
        ''' [AnoLetivo]
        ''' </summary>
        Public Property AnoLetivo As Int32

    End Class

    ''' <summary>
    ''' [A_AtasOutras_Participante]
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("A_AtasOutras_Participante")>
    Public Class AtasOutras_Participante
        Inherits OrmBase
        ''' <summary>
        ''' [IdAta]
        ''' </summary>
        Public Property IdAta As Int32

        ''' <summary>
        ''' [IdUtilizador]
        ''' </summary>
        Public Property IdUtilizador As Int32

    End Class

    ''' <summary>
    ''' [A_AtasOutras_OutrosElementos]
    ''' </summary>
    <Schema("dbo")>
    <[Alias]("A_AtasOutras_OutrosElementos")>
    Public Class AtasOutras_OutrosElementos
        Inherits OrmBase

        ''' <summary>
        ''' [IdAta]
        ''' </summary>
        Public Property IdAta As Int32

        ''' <summary>
        ''' [Servico]
        ''' </summary>
        <StringLength(500)>
        Public Property Servico As String

        ''' <summary>
        ''' [Nome]
        ''' </summary>
        <StringLength(500)>
        Public Property Nome As String

        ''' <summary>
        ''' [IdUtilizador]
        ''' </summary>
        Public Property IdUtilizador As Int32

        ''' <summary>
        ''' [Email]
        ''' </summary>
        <StringLength(500)>
        Public Property Email As String

    End Class

End Namespace
