' OrmLite record for dbo.DL54_QuestionarioRespostas. It extends QQuestionarioRespostas with
' IdProcesso, IdAluno, AnoLetivo, Tipo and an optional Data, keyed by its own auto-increment Id.
Imports LorroTix.QuestionariosCommonObjects
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.IdentOrmModel
<Schema("dbo")>
<[Alias]("DL54_QuestionarioRespostas")>
Public Class DL54_QuestionarioRespostas
    Inherits QQuestionarioRespostas

    Public Sub New()
    End Sub

    Sub New(tipo As Integer, idProcesso As Integer, idAluno As Integer, anoLetivo As Integer, idQuestionario As String)
        Me.Tipo = tipo
        Me.IdProcesso = idProcesso
        Me.IdAluno = idAluno
        Me.AnoLetivo = anoLetivo
        Me.IDQuestionario = idQuestionario
    End Sub

    Public Property IdProcesso As Integer
    Public Property IdAluno As Integer
    Public Property AnoLetivo As Integer
    Public Property Tipo As Integer
    Public Property Data As Date?

    ''' <summary>
    ''' Shadows the base Id so this key carries PrimaryKey and AutoIncrement. Code holding a
    ''' base-type reference reads the base property instead.
    ''' </summary>
    <PrimaryKey>
    <AutoIncrement>
    Public Shadows Property Id As Integer

    ''' <summary>
    ''' A row built by either constructor has Id 0, so this returns True until an Id is assigned.
    ''' </summary>
    Public Function IsNew() As Boolean
        Return Id <= 0
    End Function
End Class
End Namespace
