Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite


Namespace LorroTix.IdentOrmModel
''' <summary>
''' OrmLite maps this class to the dbo.DL54_Sinalizacao table, with each public property becoming a
''' column of the same name.
''' </summary>
<Schema("dbo")>
<[Alias]("DL54_Sinalizacao")>
Public Class DL54_Sinalizacao
    Inherits OrmBaseWithStatusAndDeletedBy

    ''' <summary>
    ''' Leaves every property at its default, so the ids and the year stay zero until they are set.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' IdProfessor and IdUtilizador take the two arguments ending in Proposta. dataSinalizacao is
    ''' stored in Data.
    ''' </summary>
    Sub New(id As Integer, idAluno As Integer, anoLetivo As Integer, dataSinalizacao As Date, idProfessorProposta As Integer, idUtilizadorProposta As Integer)
        ' Id is not declared in this class, so it comes from the inherited base.
        Me.Id = id
        Me.IdAluno = idAluno
        Me.AnoLetivo = anoLetivo
        Me.Data = dataSinalizacao
        Me.IdProfessor = idProfessorProposta
        Me.IdUtilizador = idUtilizadorProposta
    End Sub

    Public Property IdAluno As Integer
    Public Property AnoLetivo As Integer
    Public Property Data As Date
    Public Property IdProfessor As Integer
    Public Property IdUtilizador As Integer

End Class
End Namespace
