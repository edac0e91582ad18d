' Maps one student's resource loan to a row through ServiceStack OrmLite. It adds the student,
' initiative, state, dates and notes to the columns inherited from OrmBaseWithStatus. The two
' constructors give either an empty instance or one fully filled in a single call.
Imports System.ComponentModel.DataAnnotations
Imports Newtonsoft.Json
Imports ServiceStack
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.IdentOrmModel

    ''' <summary>
    ''' With no Alias attribute, OrmLite names the table after the class, inside the dbo schema.
    ''' </summary>
    <Schema("dbo")>
    Public Class EmprestimoRecursos
        Inherits OrmBaseWithStatus


        ''' <summary>
        ''' Id do Aluno
        ''' </summary>
        Public Property IdAluno As Int32
        ''' <summary>
        ''' Ano Letivo
        ''' </summary>
        Public Property AnoLetivo As Nullable(Of Int32)
        ''' <summary>
        ''' Id da Iniciativa
        ''' </summary>
        Public Property IdIniciativa As Int32
        ''' <summary>
        ''' Estado do Empréstimo
        ''' </summary>
        Public Property Estado As Int32
        ''' <summary>
        ''' Data de Receção
        ''' </summary>
        Public Property DataRececao As Nullable(Of DateTime)
        ''' <summary>
        ''' Data de Devolução
        ''' </summary>
        Public Property DataDevolucao As Nullable(Of DateTime)
        ''' <summary>
        ''' Observações
        ''' </summary>
        Public Property Observacoes As String

        ''' <summary>
        ''' OrmLite and serializers need this parameterless constructor to create the object before
        ''' they fill its properties from a row.
        ''' </summary>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Copies each argument into the property of the same name. The school year and both dates
        ''' may be Nothing.
        ''' </summary>
        Public Sub New(id As Int32, idAluno As Int32, anoLetivo As Nullable(Of Int32), idIniciativa As Integer,
                       estado As Int32, dataRececao As Nullable(Of DateTime), dataDevolucao As Nullable(Of DateTime), observacoes As String)
            ' Id is declared on the base class, so this constructor is the only place here where
            ' it is set.
            Me.Id = id
            Me.IdAluno = idAluno
            Me.AnoLetivo = anoLetivo
            Me.IdIniciativa = idIniciativa
            Me.Estado = estado
            Me.DataRececao = dataRececao
            Me.DataDevolucao = dataDevolucao
            Me.Observacoes = observacoes
        End Sub

    End Class

End Namespace
