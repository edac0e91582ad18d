Imports System.Runtime.CompilerServices
Imports System.Data
Imports ServiceStack.OrmLite

Namespace LorroTix
Public Module OrmObjectsExtensions
    <Extension()>
    Public Function GetByIdOrNew(Of T As {New})(ByVal db As System.Data.IDbConnection, ByVal id As Integer) As T
        ' Zero or negative ids skip the query. A missing row also yields a fresh instance, so
        ' callers cannot tell not-found from new.
        If id > 0 Then
            Dim obj As T = db.GetById(Of T)(id)
            If obj IsNot Nothing Then
                Return obj
            Else
                Return New T()
            End If
        Else
            Return New T()
        End If
    End Function

    ''' <summary>
    ''' Faz Insert ou Update consoante o Id do objeto (0 Insert ou >0 Update)
    ''' </summary>
    ''' <param name="source">Objeto db para fazer SQL connection</param>
    ''' <param name="obj">Objeto a guardar</param>
    <Extension()>
    Public Sub Save(ByVal source As IDbConnection, ByVal obj As OrmBase, Optional ByVal user As String = "")
        ' Only Id 0 inserts; any other value, including a negative one, goes to update.
        If obj.Id = 0 Then
            obj.User = user
            ' True makes OrmLite return the generated identity, which replaces the zero Id. CInt
            ' throws OverflowException if that identity exceeds Int32.
            obj.Id = CInt(source.InsertParam(obj, True))
        Else
            obj.User = user
            source.UpdateParam(obj)
        End If
    End Sub

    <Extension()>
    Public Sub SaveAll(ByVal source As IDbConnection, ByVal objs As IEnumerable(Of OrmBase), Optional ByVal user As String = "")
        ' No transaction is opened here, so a failure part way leaves earlier objects written.
        For Each obj As OrmBase In objs
            source.Save(obj, user)
        Next
    End Sub

    ''' <summary>
    ''' Faz Insert ou Update consoante o Id do objeto (0 Insert ou >0 Update)
    ''' </summary>
    ''' <param name="source">Objeto db para fazer SQL connection</param>
    ''' <param name="obj">Objeto a guardar</param>
    <Extension()>
    Public Sub Save(ByVal source As IDbConnection, ByVal obj As OrmBaseWithStatus, Optional ByVal user As String = "")
        If obj.Id = 0 Then
            obj.CreatedOn = Date.Now
            obj.CreatedBy = user
            ' A new record never keeps a stale modification stamp.
            obj.ModifiedOn = Nothing
            obj.ModifiedBy = ""
            obj.Id = CInt(source.InsertParam(obj, True))
        Else
            ' CreatedOn and CreatedBy are left as loaded.
            obj.ModifiedOn = Date.Now
            obj.ModifiedBy = user
            source.UpdateParam(obj)
        End If
    End Sub

    <Extension()>
    Public Sub SaveAll(ByVal source As IDbConnection, ByVal objs As IEnumerable(Of OrmBaseWithStatus), Optional ByVal user As String = "")
        For Each obj As OrmBaseWithStatus In objs
            source.Save(obj, user)
        Next
    End Sub

    ''' <summary>
    ''' Para fazer soft delete de um obj
    ''' </summary>
    ''' <param name="source">Objeto db para fazer SQL connection</param>
    ''' <param name="obj">Objeto a apagar</param>
    <Extension()>
    Public Sub SoftDelete(ByVal source As IDbConnection, ByVal obj As OrmBaseWithStatusAndDeletedBy, Optional ByVal user As String = "")
        ' The row is kept. UpdateParam writes every column, so any other pending changes are saved
        ' too.
        obj.DeletedOn = Date.Now
        obj.DeletedBy = user
        source.UpdateParam(obj)
    End Sub

    ''' <summary>
    ''' Faz Insert de um objeto
    ''' </summary>
    ''' <param name="source">Objeto db para fazer SQLconnection</param>
    ''' <param name="obj">Objeto a guardar</param>
    <Extension()>
    Public Sub Insert(ByVal source As IDbConnection, ByVal obj As OrmBaseWithStatus, ByVal user As String)
        ' Unlike Save, user is required and Id is not checked.
        obj.CreatedOn = Date.Now
        obj.CreatedBy = user
        obj.ModifiedOn = Nothing
        obj.ModifiedBy = ""
        obj.Id = CInt(source.InsertParam(obj, True))
    End Sub

    ''' <summary>
    ''' Faz Insert de uma lista de objeto
    ''' </summary>
    ''' <param name="source">Objeto db para fazer SQLconnection</param>
    ''' <param name="objs">Lista de objetos a guardar</param>
    <Extension()>
    Public Sub InsertAll(ByVal source As IDbConnection, ByVal objs As IEnumerable(Of OrmBaseWithStatus), ByVal user As String)
        For Each obj As OrmBaseWithStatus In objs
            source.Insert(obj, user)
        Next
    End Sub
End Module
End Namespace
