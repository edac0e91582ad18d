' Declares five OrmLite entities in the dbo schema, each inheriting base columns from
' OrmBaseWithStatusAndDeletedBy, plus a holder of event-type string constants. The entities link
' to a user or profile only through integer columns; no foreign-key attributes or logic tie them
' together, so any relation between them is kept by calling code. No Alias is set, so each table
' takes its class name.
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Imports System.ComponentModel.DataAnnotations
Imports System.ComponentModel.DataAnnotations.Schema

Namespace LorroTix.UtilizadoresOrmModel

    <Schema("dbo")>
    Public Class MfaPerfilObrigatorio
        Inherits OrmBaseWithStatusAndDeletedBy

        Public Property IdPerfil As Integer

        Public Property IsObrigatorio As Boolean

        Public Sub New()
        End Sub

    End Class

    <Schema("dbo")>
    Public Class UtilizadorDesativado
        Inherits OrmBaseWithStatusAndDeletedBy

        Public Property IdUtilizador As Integer

        Public Sub New()
        End Sub

    End Class

    <Schema("dbo")>
    Public Class UtilizadorMfa
        Inherits OrmBaseWithStatusAndDeletedBy

        ''' <summary>
        ''' No Unique or Index attribute is declared here, so this class alone does not limit a user
        ''' to one row.
        ''' </summary>
        Public Property FK_Utilizador As Integer
        <StringLength(250)>
        Public Property SecretKey As String
        <StringLength(250)>
        Public Property EncryptionKey As String
        Public Property IsEnabled As Boolean
        ''' <summary>
        ''' Non-nullable, so an unset value is stored as DateTime.MinValue, unlike LastUsedAt, which
        ''' may be Nothing.
        ''' </summary>
        Public Property ActivatedAt As DateTime
        Public Property LastUsedAt As DateTime?
        <StringLength(20)>
        Public Property MetodoMfa As String

        Public Sub New()
        End Sub

    End Class

    <Schema("dbo")>
    Public Class UtilizadorMfaExcecao
        Inherits OrmBaseWithStatusAndDeletedBy

        Public Property FK_Utilizador As Integer
        Public Property DataExpiracao As DateTime
        <StringLength(500)>
        Public Property Motivo As String
        <StringLength(250)>
        Public Property ConcedidoPor As String

        Public Sub New()
        End Sub

    End Class

    <Schema("dbo")>
    Public Class UtilizadorMfaLog
        Inherits OrmBaseWithStatusAndDeletedBy

        Public Property FK_Utilizador As Integer
        ''' <summary>
        ''' Nullable, so a log entry may have no profile.
        ''' </summary>
        Public Property FK_Perfil As Integer?
        <StringLength(250)>
        Public Property EventType As String
        Public Property Success As Boolean
        <StringLength(250)>
        Public Property IpAddress As String
        <StringLength(250)>
        Public Property UserAgent As String
        <StringLength(250)>
        Public Property Notes As String
        ''' <summary>
        ''' The caller sets LogDate; no default timestamp is assigned.
        ''' </summary>
        Public Property LogDate As DateTime

        Public Sub New()
        End Sub

    End Class

    ''' <summary>
    ''' Not an entity: each value equals its constant name and fits within the 250-character
    ''' EventType limit.
    ''' </summary>
    Public Class MfaEventType

        Public Const Setup As String = "Setup"
        Public Const Login As String = "Login"
        Public Const Disable As String = "Disable"
        Public Const Reactivate As String = "Reactivate"
        Public Const ExcecaoBypass As String = "ExcecaoBypass"
        Public Const DocenteBypass As String = "DocenteBypass"
        Public Const ExcecaoConcedida As String = "ExcecaoConcedida"
        Public Const ExcecaoRevogada As String = "ExcecaoRevogada"
        Public Const DecisaoGlobal As String = "DecisaoGlobal"
    End Class

End Namespace
