' Stand-in for ServiceStack.OrmLite 3.9 (SQL Server only), written from this project's callers:
' the shared plumbing: commands with parameters, values to and from the database, rows to objects.
Imports System.Globalization
Imports System.Runtime.CompilerServices
Imports ServiceStack.Text

Namespace ServiceStack.OrmLite
    Friend Module OrmLiteSql
        ''' <summary>Parameters of the SQL texts built by SqlExpressionVisitor, keyed by the very string instance returned.</summary>
        Friend ReadOnly PendingParams As New ConditionalWeakTable(Of String, List(Of KeyValuePair(Of String, Object)))

        Friend Function Def(t As Type) As ModelDefinition
            Return ModelDefinition.ForType(t)
        End Function

        ''' <summary>The model of an object to write: its own class, which may derive from T.</summary>
        Friend Function DefOf(Of T)(obj As T) As ModelDefinition
            Return Def(If(obj Is Nothing, GetType(T), obj.GetType()))
        End Function

        Friend Function Table(d As ModelDefinition) As String
            Return OrmLiteConfig.DialectProvider.GetQuotedTableName(d)
        End Function

        Friend Function Col(name As String) As String
            Return OrmLiteConfig.DialectProvider.GetQuotedColumnName(name)
        End Function

        Friend Function Columns(d As ModelDefinition) As String
            Return String.Join(", ", d.FieldDefinitions.Select(Function(f) Col(f.FieldName)))
        End Function

        Friend Function SelectSql(d As ModelDefinition, Optional where As String = Nothing, Optional top As Integer = 0) As String
            Return "SELECT " & If(top > 0, "TOP " & top & " ", "") & Columns(d) & " FROM " & Table(d) &
                If(String.IsNullOrEmpty(where), "", " WHERE " & where)
        End Function

        Friend Function Cmd(db As IDbConnection, sql As String, Optional params As IEnumerable(Of KeyValuePair(Of String, Object)) = Nothing) As IDbCommand
            Dim c = db.CreateCommand()
            c.CommandText = sql
            Dim pending As List(Of KeyValuePair(Of String, Object)) = Nothing
            If params Is Nothing AndAlso PendingParams.TryGetValue(sql, pending) Then params = pending
            If params IsNot Nothing Then
                For Each kv In params
                    Dim p = c.CreateParameter()
                    p.ParameterName = If(kv.Key.StartsWith("@"), kv.Key, "@" & kv.Key)
                    p.Value = ToDbValue(kv.Value)
                    c.Parameters.Add(p)
                Next
            End If
            Return c
        End Function

        ''' <summary>Properties of an anonymous object (or the entries of a dictionary) as parameters.</summary>
        Friend Function AnonParams(anon As Object) As List(Of KeyValuePair(Of String, Object))
            Dim list As New List(Of KeyValuePair(Of String, Object))
            If anon Is Nothing Then Return list
            Dim dict = TryCast(anon, IDictionary)
            If dict IsNot Nothing Then
                For Each k In dict.Keys
                    list.Add(New KeyValuePair(Of String, Object)(CStr(k), dict(k)))
                Next
            Else
                For Each p In anon.GetType().GetProperties()
                    list.Add(New KeyValuePair(Of String, Object)(p.Name, p.GetValue(anon, Nothing)))
                Next
            End If
            Return list
        End Function

        Friend Function IsComplex(t As Type) As Boolean
            t = If(Nullable.GetUnderlyingType(t), t)
            Return Not (t.IsPrimitive OrElse t.IsEnum OrElse t Is GetType(String) OrElse t Is GetType(Decimal) OrElse t Is GetType(Date) OrElse
                t Is GetType(Guid) OrElse t Is GetType(Byte()) OrElse t Is GetType(Object) OrElse t Is GetType(DBNull))
        End Function

        ''' <summary>Enums by name (Flags ones as numbers), complex values as JSV text, as OrmLite 3.9 stored them.</summary>
        Friend Function ToDbValue(v As Object) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            Dim t = v.GetType()
            If t.IsEnum Then
                If t.IsDefined(GetType(FlagsAttribute), False) Then Return Convert.ChangeType(v, [Enum].GetUnderlyingType(t))
                Return v.ToString()
            End If
            If IsComplex(t) AndAlso Not TypeOf v Is SqlTypes.INullable Then Return TypeSerializer.SerializeToString(v, t)
            Return v
        End Function

        Friend Function FromDbValue(v As Object, t As Type) As Object
            Dim u = If(Nullable.GetUnderlyingType(t), t)
            If v Is Nothing OrElse TypeOf v Is DBNull Then
                Return If(t.IsValueType AndAlso u Is t, Activator.CreateInstance(t), Nothing)
            End If
            If u.IsInstanceOfType(v) Then Return v
            If u.IsEnum Then
                If TypeOf v Is String Then Return [Enum].Parse(u, CStr(v), True)
                Return [Enum].ToObject(u, v)
            End If
            If u Is GetType(Boolean) AndAlso TypeOf v Is String Then Return CStr(v) = "1" OrElse String.Equals(CStr(v), "true", StringComparison.OrdinalIgnoreCase)
            If TypeOf v Is String AndAlso IsComplex(u) Then Return TypeSerializer.DeserializeFromString(CStr(v), u)
            Return Convert.ChangeType(v, u, CultureInfo.InvariantCulture)
        End Function

        Friend Function ReadList(Of T)(db As IDbConnection, sql As String, Optional params As IEnumerable(Of KeyValuePair(Of String, Object)) = Nothing) As List(Of T)
            Dim list As New List(Of T)
            Dim scalar = Not IsComplex(GetType(T)) OrElse GetType(T) Is GetType(Object)
            Using c = Cmd(db, sql, params), r = c.ExecuteReader()
                Dim fields As FieldDefinition() = Nothing
                While r.Read()
                    If scalar Then
                        list.Add(DirectCast(FromDbValue(r.GetValue(0), GetType(T)), T))
                        Continue While
                    End If
                    If fields Is Nothing Then
                        Dim d = Def(GetType(T))
                        fields = Enumerable.Range(0, r.FieldCount).Select(Function(i) d.FindColumn(r.GetName(i))).ToArray()
                    End If
                    Dim o = Activator.CreateInstance(GetType(T))
                    For i = 0 To fields.Length - 1
                        If fields(i) IsNot Nothing AndAlso Not r.IsDBNull(i) Then fields(i).SetValue(o, FromDbValue(r.GetValue(i), fields(i).FieldType))
                    Next
                    list.Add(DirectCast(o, T))
                End While
            End Using
            Return list
        End Function

        Friend Function Scalar(Of T)(db As IDbConnection, sql As String, Optional params As IEnumerable(Of KeyValuePair(Of String, Object)) = Nothing) As T
            Using c = Cmd(db, sql, params)
                Return DirectCast(FromDbValue(c.ExecuteScalar(), GetType(T)), T)
            End Using
        End Function

        Friend Function Exec(db As IDbConnection, sql As String, Optional params As IEnumerable(Of KeyValuePair(Of String, Object)) = Nothing) As Integer
            Using c = Cmd(db, sql, params)
                Return c.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>A field's value as a parameter value; a missing Byte() stays typed (NULL varbinary).</summary>
        Friend Function FieldValue(f As FieldDefinition, obj As Object) As Object
            Dim v = f.GetValue(obj)
            If v Is Nothing AndAlso f.FieldType Is GetType(Byte()) Then Return SqlTypes.SqlBinary.Null
            Return v
        End Function

        Friend Function PkParam(id As Object) As List(Of KeyValuePair(Of String, Object))
            Return New List(Of KeyValuePair(Of String, Object)) From {New KeyValuePair(Of String, Object)("@id", id)}
        End Function

        ''' <summary>"@p0, @p1, ..." for a list of values, added to params.</summary>
        Friend Function InList(values As IEnumerable, params As List(Of KeyValuePair(Of String, Object))) As String
            Dim names As New List(Of String)
            For Each v In values
                Dim name = "@p" & params.Count
                params.Add(New KeyValuePair(Of String, Object)(name, v))
                names.Add(name)
            Next
            Return String.Join(", ", names)
        End Function
    End Module
End Namespace
