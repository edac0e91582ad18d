' Per-recipient delivery record of a message, one row per student contact email, with a stored
' integer state also exposed as a ComunicacaoEstados value.
Imports System.ComponentModel.DataAnnotations
Imports i9.Services
Imports i9.Services.Comunicacao
Imports ServiceStack.DataAnnotations

Namespace LorroTix.IdentOrmModel

    Public Class DestinatarioComunicacaoSupervisorExterna
        Inherits OrmBase

        ''' <summary>
        ''' Declared explicitly because the parameterized constructor removes the implicit one, and
        ''' OrmLite creates instances through a parameterless constructor.
        ''' </summary>
        Public Sub New()
        End Sub

        Property IDComunicacao As Integer
        Property IDAluno As Integer
        Property EE As Boolean
        Property IsEmailInstitucional As Boolean
        Property Acesso As Boolean
        Property Parentesco As String
        <StringLength(500)>
        Property Email As String
        Property Erro As String
        Property Estado As Integer = 0

        ''' <summary>
        ''' Not persisted; it reads and writes Estado, so both always agree, and CType accepts any
        ''' integer, including ones with no named member.
        ''' </summary>
        <Ignore>
        Property EstadoEnum As ComunicacaoEstados
            Get
                Return CType(Estado, ComunicacaoEstados)
            End Get
            Set(value As ComunicacaoEstados)
                Estado = CInt(value)
            End Set
        End Property

        Public Sub New(idAluno As Integer, idMsg As Integer, email As String, isEE As Boolean, isAcesso As Boolean, isEmailInstitucional As Boolean, parentesco As String, estado As ComunicacaoEstados)
            Me.IDAluno = idAluno
            Me.IDComunicacao = idMsg
            Me.Email = email
            Me.EE = isEE
            Me.Acesso = isAcesso
            Me.Parentesco = parentesco
            Me.IsEmailInstitucional = isEmailInstitucional
            Me.EstadoEnum = estado
        End Sub
    End Class

End Namespace
