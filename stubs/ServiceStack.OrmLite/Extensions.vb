' Stand-in for ServiceStack.OrmLite 3.9 (SQL Server only), written from this project's callers:
' the IDbConnection extension methods, in the modules the callers name. Values always go in as parameters.
Imports System.Linq.Expressions
Imports System.Runtime.CompilerServices
Imports ServiceStack.OrmLite.OrmLiteSql

Namespace ServiceStack.OrmLite
    ''' <summary>Reads through lambdas and expressions.</summary>
    Public Module ReadConnectionExtensions
        <Extension>
        Public Function CreateExpression(Of T)(db As IDbConnection) As SqlExpressionVisitor(Of T)
            Return New SqlExpressionVisitor(Of T)()
        End Function

        <Extension>
        Public Function [Select](Of T)(db As IDbConnection, predicate As Expression(Of Func(Of T, Boolean))) As List(Of T)
            Dim tr As New SqlTranslator()
            Return ReadList(Of T)(db, SelectSql(Def(GetType(T)), tr.Where(predicate)), tr.Params)
        End Function

        <Extension>
        Public Function [Select](Of T)(db As IDbConnection, expression As SqlExpressionVisitor(Of T)) As List(Of T)
            Return ReadList(Of T)(db, expression.ToSelectStatement())
        End Function

        <Extension>
        Public Function Where(Of T)(db As IDbConnection, predicate As Expression(Of Func(Of T, Boolean))) As List(Of T)
            Return [Select](db, predicate)
        End Function

        <Extension>
        Public Function SelectParam(Of T)(db As IDbConnection, predicate As Expression(Of Func(Of T, Boolean))) As List(Of T)
            Return [Select](db, predicate)
        End Function

        <Extension>
        Public Function FirstOrDefault(Of T)(db As IDbConnection, predicate As Expression(Of Func(Of T, Boolean))) As T
            Dim tr As New SqlTranslator()
            Return ReadList(Of T)(db, SelectSql(Def(GetType(T)), tr.Where(predicate), 1), tr.Params).FirstOrDefault()
        End Function

        <Extension>
        Public Function Count(Of T)(db As IDbConnection) As Long
            Return Scalar(Of Long)(db, "SELECT COUNT(*) FROM " & Table(Def(GetType(T))))
        End Function

        <Extension>
        Public Function Count(Of T)(db As IDbConnection, predicate As Expression(Of Func(Of T, Boolean))) As Long
            Dim tr As New SqlTranslator()
            Return Scalar(Of Long)(db, "SELECT COUNT(*) FROM " & Table(Def(GetType(T))) & " WHERE " & tr.Where(predicate), tr.Params)
        End Function

        <Extension>
        Public Function GetScalar(Of T, TKey)(db As IDbConnection, field As Expression(Of Func(Of T, TKey)),
                                              Optional predicate As Expression(Of Func(Of T, Boolean)) = Nothing) As TKey
            Dim tr As New SqlTranslator()
            Dim sql = "SELECT " & tr.SelectColumns(field) & " FROM " & Table(Def(GetType(T)))
            If predicate IsNot Nothing Then sql &= " WHERE " & tr.Where(predicate)
            Return Scalar(Of TKey)(db, sql, tr.Params)
        End Function
    End Module

    ''' <summary>Reads by id, by SQL text and whole tables.</summary>
    Public Module OrmLiteReadConnectionExtensions
        <Extension>
        Public Function [Select](Of T)(db As IDbConnection) As List(Of T)
            Return ReadList(Of T)(db, SelectSql(Def(GetType(T))))
        End Function

        ''' <summary>Nothing when no row has that id.</summary>
        <Extension>
        Public Function GetById(Of T)(db As IDbConnection, idValue As Object) As T
            Dim d = Def(GetType(T))
            Return ReadList(Of T)(db, SelectSql(d, Col(d.PrimaryKey.FieldName) & " = @id"), PkParam(idValue)).FirstOrDefault()
        End Function

        <Extension>
        Public Function GetByIds(Of T)(db As IDbConnection, idValues As IEnumerable) As List(Of T)
            Dim d = Def(GetType(T))
            Dim ps As New List(Of KeyValuePair(Of String, Object))
            Dim inList = OrmLiteSql.InList(idValues, ps)
            If ps.Count = 0 Then Return New List(Of T)
            Return ReadList(Of T)(db, SelectSql(d, Col(d.PrimaryKey.FieldName) & " IN (" & inList & ")"), ps)
        End Function

        <Extension>
        Public Function SqlList(Of T)(db As IDbConnection, sql As String, Optional anonType As Object = Nothing) As List(Of T)
            Return ReadList(Of T)(db, sql, If(anonType Is Nothing, Nothing, AnonParams(anonType)))
        End Function

        <Extension>
        Public Function SqlScalar(Of T)(db As IDbConnection, sql As String, Optional anonType As Object = Nothing) As T
            Return Scalar(Of T)(db, sql, If(anonType Is Nothing, Nothing, AnonParams(anonType)))
        End Function

        ''' <summary>First column as key, second column's values listed under it.</summary>
        <Extension>
        Public Function Lookup(Of K, V)(db As IDbConnection, sql As String, Optional anonType As Object = Nothing) As Dictionary(Of K, List(Of V))
            Dim result As New Dictionary(Of K, List(Of V))
            Using c = Cmd(db, sql, If(anonType Is Nothing, Nothing, AnonParams(anonType))), r = c.ExecuteReader()
                While r.Read()
                    Dim key = DirectCast(FromDbValue(r.GetValue(0), GetType(K)), K)
                    Dim list As List(Of V) = Nothing
                    If Not result.TryGetValue(key, list) Then
                        list = New List(Of V)
                        result.Add(key, list)
                    End If
                    list.Add(DirectCast(FromDbValue(r.GetValue(1), GetType(V)), V))
                End While
            End Using
            Return result
        End Function

        <Extension>
        Public Function TableExists(db As IDbConnection, tableName As String) As Boolean
            Return Scalar(Of Integer)(db, "SELECT COUNT(*) FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = @name",
                                      AnonParams(New With {.name = tableName})) > 0
        End Function

        ''' <summary>The identity of the last insert made through this connection.</summary>
        <Extension>
        Public Function GetLastInsertId(db As IDbConnection) As Long
            Dim conn = TryCast(db, OrmLiteConnection)
            If conn IsNot Nothing Then Return conn.LastInsertId
            Return Scalar(Of Long)(db, "SELECT @@IDENTITY")
        End Function
    End Module

    ''' <summary>Writes through lambdas.</summary>
    Public Module WriteConnectionExtensions
        ''' <summary>Updates the onlyFields columns (all but the key when Nothing) from model, on the rows where matches (all rows when Nothing).</summary>
        <Extension>
        Public Function UpdateOnly(Of T, TKey)(db As IDbConnection, model As T, Optional onlyFields As Expression(Of Func(Of T, TKey)) = Nothing,
                                               Optional where As Expression(Of Func(Of T, Boolean)) = Nothing) As Integer
            Dim d = DefOf(model)
            Dim tr As New SqlTranslator()
            Dim fields = If(onlyFields Is Nothing, d.FieldDefinitions.Where(Function(f) Not f.IsPrimaryKey AndAlso Not f.AutoIncrement).ToList(), tr.Fields(onlyFields))
            Dim sets = fields.Select(Function(f) Col(f.FieldName) & " = " & tr.Param(FieldValue(f, model))).ToList()
            Dim sql = "UPDATE " & Table(d) & " SET " & String.Join(", ", sets)
            If where IsNot Nothing Then sql &= " WHERE " & tr.Where(where)
            Return Exec(db, sql, tr.Params)
        End Function

        <Extension>
        Public Function Delete(Of T)(db As IDbConnection, where As Expression(Of Func(Of T, Boolean))) As Integer
            Dim tr As New SqlTranslator()
            Return Exec(db, "DELETE FROM " & Table(Def(GetType(T))) & " WHERE " & tr.Where(where), tr.Params)
        End Function
    End Module

    ''' <summary>Schema changes, SQL text, inserts, updates, saves and deletes of model objects.</summary>
    Public Module OrmLiteWriteConnectionExtensions
        <Extension>
        Public Function ExecuteSql(db As IDbConnection, sql As String) As Integer
            Return Exec(db, sql)
        End Function

        <Extension>
        Public Function ExecuteNonQuery(db As IDbConnection, sql As String, Optional anonType As Object = Nothing) As Integer
            Return Exec(db, sql, If(anonType Is Nothing, Nothing, AnonParams(anonType)))
        End Function

        <Extension>
        Public Function OpenTransaction(db As IDbConnection) As IDbTransaction
            Return db.BeginTransaction()
        End Function

        <Extension>
        Public Function OpenTransaction(db As IDbConnection, isolationLevel As IsolationLevel) As IDbTransaction
            Return db.BeginTransaction(isolationLevel)
        End Function

        <Extension>
        Public Sub CreateTable(Of T)(db As IDbConnection, Optional overwrite As Boolean = False)
            Dim d = Def(GetType(T))
            If overwrite Then DropTable(Of T)(db)
            ' The real CreateTable also creates the indexes and foreign keys that the model's
            ' attributes declare. This one sends only the column list, so no such index or
            ' constraint is made here.
            Exec(db, "CREATE TABLE " & Table(d) & " (" &
                 String.Join(", ", d.FieldDefinitions.Select(Function(f) OrmLiteConfig.DialectProvider.GetColumnDefinition(f))) & ")")
        End Sub

        <Extension>
        Public Sub CreateTableIfNotExists(Of T)(db As IDbConnection)
            If Not db.TableExists(Def(GetType(T)).ModelName) Then CreateTable(Of T)(db)
        End Sub

        <Extension>
        Public Sub DropTable(Of T)(db As IDbConnection)
            Dim d = Def(GetType(T))
            If db.TableExists(d.ModelName) Then Exec(db, "DROP TABLE " & Table(d))
        End Sub

        <Extension>
        Public Sub AddColumn(db As IDbConnection, modelType As Type, fieldDef As FieldDefinition)
            Exec(db, "ALTER TABLE " & Table(Def(modelType)) & " ADD " & OrmLiteConfig.DialectProvider.GetColumnDefinition(fieldDef))
        End Sub

        <Extension>
        Public Sub DropColumn(db As IDbConnection, modelType As Type, columnName As String)
            Exec(db, "ALTER TABLE " & Table(Def(modelType)) & " DROP COLUMN " & Col(columnName))
        End Sub

        ''' <summary>Inserts obj; with selectIdentity, returns the identity the database gave it.</summary>
        <Extension>
        Public Function InsertParam(Of T)(db As IDbConnection, obj As T, Optional selectIdentity As Boolean = False) As Long
            Dim d = DefOf(obj)
            Dim fields = d.FieldDefinitions.Where(Function(f) Not f.AutoIncrement).ToList()
            Dim ps = fields.Select(Function(f, i) New KeyValuePair(Of String, Object)("@p" & i, FieldValue(f, obj))).ToList()
            Dim sql = "INSERT INTO " & Table(d) & " (" & String.Join(", ", fields.Select(Function(f) Col(f.FieldName))) & ") VALUES (" &
                String.Join(", ", ps.Select(Function(p) p.Key)) & ")"
            Dim conn = TryCast(db, OrmLiteConnection)
            If Not selectIdentity AndAlso (conn Is Nothing OrElse Not d.FieldDefinitions.Any(Function(f) f.AutoIncrement)) Then
                Exec(db, sql, ps)
                Return 0
            End If
            Dim id = Scalar(Of Long)(db, sql & "; SELECT SCOPE_IDENTITY()", ps)
            If conn IsNot Nothing Then conn.LastInsertId = id
            Return id
        End Function

        <Extension>
        Public Sub Insert(Of T)(db As IDbConnection, ParamArray objs As T())
            For Each o In objs
                InsertParam(db, o)
            Next
        End Sub

        <Extension>
        Public Sub InsertAll(Of T)(db As IDbConnection, objs As IEnumerable(Of T))
            For Each o In objs
                InsertParam(db, o)
            Next
        End Sub

        <Extension>
        Public Function UpdateParam(Of T)(db As IDbConnection, obj As T) As Integer
            Dim d = DefOf(obj)
            Dim ps As New List(Of KeyValuePair(Of String, Object))
            Dim sets = d.FieldDefinitions.Where(Function(f) Not f.IsPrimaryKey AndAlso Not f.AutoIncrement).
                Select(Function(f)
                           ps.Add(New KeyValuePair(Of String, Object)("@p" & ps.Count, FieldValue(f, obj)))
                           Return Col(f.FieldName) & " = @p" & (ps.Count - 1)
                       End Function).ToList()
            ps.Add(New KeyValuePair(Of String, Object)("@id", d.PrimaryKey.GetValue(obj)))
            Return Exec(db, "UPDATE " & Table(d) & " SET " & String.Join(", ", sets) & " WHERE " & Col(d.PrimaryKey.FieldName) & " = @id", ps)
        End Function

        <Extension>
        Public Sub Update(Of T)(db As IDbConnection, ParamArray objs As T())
            For Each o In objs
                UpdateParam(db, o)
            Next
        End Sub

        ''' <summary>Inserts when the key is unset or its row is missing (taking the new identity), else updates.</summary>
        <Extension>
        Public Sub Save(Of T)(db As IDbConnection, ParamArray objs As T())
            For Each o In objs
                Dim d = DefOf(o)
                Dim pk = d.PrimaryKey
                Dim id = pk.GetValue(o)
                Dim unset = id Is Nothing OrElse id.Equals(If(pk.FieldType.IsValueType, Activator.CreateInstance(pk.FieldType), Nothing))
                If Not unset AndAlso Scalar(Of Integer)(db, "SELECT COUNT(*) FROM " & Table(d) & " WHERE " & Col(pk.FieldName) & " = @id", PkParam(id)) > 0 Then
                    UpdateParam(db, o)
                ElseIf pk.AutoIncrement Then
                    pk.SetValue(o, FromDbValue(InsertParam(db, o, True), pk.FieldType))
                Else
                    InsertParam(db, o)
                End If
            Next
        End Sub

        <Extension>
        Public Sub SaveAll(Of T)(db As IDbConnection, objs As IEnumerable(Of T))
            Save(db, objs.ToArray())
        End Sub

        <Extension>
        Public Function DeleteById(Of T)(db As IDbConnection, id As Object) As Integer
            Dim d = Def(GetType(T))
            Return Exec(db, "DELETE FROM " & Table(d) & " WHERE " & Col(d.PrimaryKey.FieldName) & " = @id", PkParam(id))
        End Function

        <Extension>
        Public Function DeleteByIdParam(Of T)(db As IDbConnection, id As Object) As Integer
            Return DeleteById(Of T)(db, id)
        End Function

        <Extension>
        Public Function DeleteByIds(Of T)(db As IDbConnection, idValues As IEnumerable) As Integer
            Dim d = Def(GetType(T))
            Dim ps As New List(Of KeyValuePair(Of String, Object))
            Dim inList = OrmLiteSql.InList(idValues, ps)
            If ps.Count = 0 Then Return 0
            Return Exec(db, "DELETE FROM " & Table(d) & " WHERE " & Col(d.PrimaryKey.FieldName) & " IN (" & inList & ")", ps)
        End Function

        <Extension>
        Public Sub Delete(Of T)(db As IDbConnection, ParamArray objs As T())
            For Each o In objs
                Dim d = DefOf(o)
                Exec(db, "DELETE FROM " & Table(d) & " WHERE " & Col(d.PrimaryKey.FieldName) & " = @id", PkParam(d.PrimaryKey.GetValue(o)))
            Next
        End Sub
    End Module
End Namespace
