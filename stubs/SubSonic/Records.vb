' Stand-in for SubSonic 2.2, written from this project's callers (see Schema.vb). This file: the record
' base classes that the generated ActiveRecord/view classes inherit.
Imports System.Globalization
Imports System.IO
Imports System.Xml.Serialization

Namespace SubSonic

    <Serializable>
    Public MustInherit Class RecordBase(Of T As {RecordBase(Of T), New})
        Private Shared _schema As TableSchema.Table
        Private ReadOnly _values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly _dirty As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Private _isNew As Boolean = True ' a loading constructor that finds no row leaves the record new
        Private _isLoaded As Boolean

        Protected Shared Property BaseSchema As TableSchema.Table
            Get
                Return _schema
            End Get
            Set(value As TableSchema.Table)
                _schema = value
            End Set
        End Property

        Protected Shared ReadOnly Property IsSchemaInitialized As Boolean
            Get
                Return _schema IsNot Nothing
            End Get
        End Property

        ''' <summary>The table of T; building one instance lets the generated constructor register it.</summary>
        Friend Shared Function TableOf() As TableSchema.Table
            If _schema Is Nothing Then Dim init As New T()
            Return _schema
        End Function

        <XmlIgnore>
        Public Property IsNew As Boolean
            Get
                Return _isNew
            End Get
            Set(value As Boolean)
                _isNew = value
            End Set
        End Property

        Protected Sub MarkNew()
            _isNew = True
        End Sub

        Public Function GetColumnValue(Of TValue)(columnName As String) As TValue
            Dim v As Object = Nothing
            _values.TryGetValue(columnName, v)
            Return ConvertTo(Of TValue)(v)
        End Function

        Public Sub SetColumnValue(columnName As String, value As Object)
            _values(columnName) = value
            _dirty.Add(columnName)
        End Sub

        Protected Sub SetDefaults()
            ApplyDefaults(False)
        End Sub

        Protected Sub ForceDefaults()
            ApplyDefaults(True)
        End Sub

        ''' <summary>Sets each column that has a DefaultSetting ("(getdate())", "((0))", "('')", "(newid())") to that value.</summary>
        Private Sub ApplyDefaults(overwrite As Boolean)
            For Each col In TableOf().Columns
                Dim d = If(col.DefaultSetting, "").Trim()
                If d = "" OrElse (Not overwrite AndAlso _values.ContainsKey(col.ColumnName)) Then Continue For
                While d.StartsWith("(") AndAlso d.EndsWith(")")
                    d = d.Substring(1, d.Length - 2)
                End While
                Dim v As Object
                Select Case d.ToLowerInvariant()
                    Case "getdate()" : v = DateTime.Now
                    Case "newid()" : v = Guid.NewGuid()
                    Case Else
                        If d.StartsWith("'") Then
                            v = d.Trim("'"c)
                        Else
                            v = Decimal.Parse(d, CultureInfo.InvariantCulture)
                        End If
                End Select
                _values(col.ColumnName) = ConvertColumn(col, v)
            Next
        End Sub

        Public Sub LoadByKey(keyID As Object)
            LoadByParam(TableOf().PrimaryKey.ColumnName, keyID)
        End Sub

        Public Sub LoadByParam(columnName As String, paramValue As Object)
            Dim q = New [Select](TableOf().Provider).From(TableOf()).Where(columnName).IsEqualTo(paramValue)
            Using rdr = q.ExecuteReader()
                If rdr.Read() Then Load(rdr)
            End Using
        End Sub

        ''' <summary>Takes the current row of the reader as this record's values.</summary>
        Friend Sub Load(rdr As IDataReader)
            _values.Clear()
            For i = 0 To rdr.FieldCount - 1
                Dim v = rdr.GetValue(i)
                _values(rdr.GetName(i)) = If(TypeOf v Is DBNull, Nothing, v)
            Next
            _dirty.Clear()
            _isNew = False
            _isLoaded = True
        End Sub

        Public Shared Function FetchByID(keyValue As Object) As T
            Dim item As New T()
            item.LoadByKey(keyValue)
            Return If(item._isLoaded, item, Nothing)
        End Function

        Public Function NewFromXML(xml As String) As T
            Using reader As New StringReader(xml)
                Return DirectCast(New XmlSerializer(GetType(T)).Deserialize(reader), T)
            End Using
        End Function

        ''' <summary>Inserts (taking back the identity) or updates by primary key; fills CreatedOn/By, ModifiedOn/By where the table has them.</summary>
        Friend Sub Persist(userName As String)
            If Not _isNew AndAlso _dirty.Count = 0 Then Return
            Dim tbl = TableOf()
            Dim pk = tbl.PrimaryKey
            Dim audit As New List(Of String) From {"ModifiedOn", "ModifiedBy"}
            If _isNew Then audit.AddRange({"CreatedOn", "CreatedBy"})
            For Each name In audit
                Dim col = tbl.Columns.GetColumn(name)
                If col IsNot Nothing Then SetColumnValue(col.ColumnName, If(name.EndsWith("On"), CObj(DateTime.Now), userName))
            Next
            Dim sql As New SqlBuilder()
            If _isNew Then
                Dim cols = tbl.Columns.Where(Function(c) Not c.AutoIncrement AndAlso Not c.IsReadOnly AndAlso _values.ContainsKey(c.ColumnName)).ToList()
                Dim text = "INSERT INTO " & tbl.QualifiedName &
                    If(cols.Count = 0, " DEFAULT VALUES",
                       " (" & String.Join(", ", cols.Select(Function(c) "[" & c.ColumnName & "]")) & ") VALUES (" &
                       String.Join(", ", cols.Select(Function(c) sql.Param(_values(c.ColumnName), c))) & ")") &
                    "; SELECT SCOPE_IDENTITY();"
                Dim id = tbl.Provider.ExecuteScalar(text, sql.Parameters)
                If pk IsNot Nothing AndAlso pk.AutoIncrement AndAlso id IsNot Nothing AndAlso Not TypeOf id Is DBNull Then
                    _values(pk.ColumnName) = ConvertColumn(pk, id)
                End If
            Else
                Dim cols = tbl.Columns.Where(Function(c) Not c.IsPrimaryKey AndAlso Not c.AutoIncrement AndAlso Not c.IsReadOnly AndAlso _dirty.Contains(c.ColumnName)).ToList()
                If cols.Count > 0 Then
                    Dim text = "UPDATE " & tbl.QualifiedName & " SET " &
                        String.Join(", ", cols.Select(Function(c) "[" & c.ColumnName & "] = " & sql.Param(_values(c.ColumnName), c))) &
                        " WHERE [" & pk.ColumnName & "] = " & sql.Param(GetColumnValue(Of Object)(pk.ColumnName), pk)
                    tbl.Provider.ExecuteNonQuery(text, sql.Parameters)
                End If
            End If
            _isNew = False
            _dirty.Clear()
        End Sub

        Private Shared Function ConvertColumn(col As TableSchema.TableColumn, value As Object) As Object
            Select Case col.DataType
                Case DbType.Int32 : Return ConvertTo(Of Integer)(value)
                Case DbType.Int16 : Return ConvertTo(Of Short)(value)
                Case DbType.Int64 : Return ConvertTo(Of Long)(value)
                Case DbType.Byte : Return ConvertTo(Of Byte)(value)
                Case DbType.Boolean : Return ConvertTo(Of Boolean)(value)
                Case DbType.Decimal, DbType.Currency : Return ConvertTo(Of Decimal)(value)
                Case DbType.Double : Return ConvertTo(Of Double)(value)
                Case DbType.String, DbType.AnsiString, DbType.StringFixedLength, DbType.AnsiStringFixedLength : Return ConvertTo(Of String)(value)
                Case Else : Return value
            End Select
        End Function
    End Class

    <Serializable>
    Public MustInherit Class ReadOnlyRecord(Of T As {RecordBase(Of T), New})
        Inherits RecordBase(Of T)
    End Class

    <Serializable>
    Public MustInherit Class ActiveRecord(Of T As {RecordBase(Of T), New})
        Inherits RecordBase(Of T)

        Public Sub Save()
            Persist("")
        End Sub

        Public Sub Save(userName As String)
            Persist(userName)
        End Sub

        ''' <summary>Deletes the row with this primary key; gives the number of rows deleted.</summary>
        Public Shared Function Delete(keyID As Object) As Integer
            ' Here the row is always removed outright; SubSonic's own Delete instead marks a row
            ' as deleted when its table has a Deleted or IsDeleted column.
            Dim tbl = TableOf()
            Return New SubSonic.Delete(tbl.Provider).From(tbl).Where(tbl.PrimaryKey.ColumnName).IsEqualTo(keyID).Execute()
        End Function
    End Class

End Namespace
