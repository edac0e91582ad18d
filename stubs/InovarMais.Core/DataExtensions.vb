' Stand-in for the maker's core library (InovarMais.Core.Extensions.Data), written from this project's
' callers: reading typed values out of DataRows and DataTables.
Imports System.Data
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Runtime.CompilerServices

Namespace InovarMais.Core.Extensions.Data
    Public Module DataRows
        ''' <summary>value converted to T; defaultValue when it is null or does not convert.</summary>
        Friend Function Conv(Of T)(value As Object, defaultValue As T) As T
            If value Is Nothing OrElse value Is DBNull.Value Then Return defaultValue
            If TypeOf value Is T Then Return DirectCast(value, T)
            Try
                Dim target = If(Nullable.GetUnderlyingType(GetType(T)), GetType(T))
                If target.IsEnum Then Return CType([Enum].ToObject(target, value), T)
                Return CType(Convert.ChangeType(value, target, CultureInfo.InvariantCulture), T)
            Catch ex As Exception When TypeOf ex Is InvalidCastException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException OrElse TypeOf ex Is ArgumentException
                Return defaultValue
            End Try
        End Function

        ''' <summary>The column's value as text; "" when the column is missing or null.</summary>
        <Extension> Public Function [Try](row As DataRow, column As String) As String
            Return [Try](row, column, "")
        End Function

        ''' <summary>The column's value as T; defaultValue when the column is missing, null or does not convert.</summary>
        <Extension> Public Function [Try](Of T)(row As DataRow, column As String, Optional defaultValue As T = Nothing) As T
            If row Is Nothing OrElse Not row.Table.Columns.Contains(column) Then Return defaultValue
            Return Conv(row(column), defaultValue)
        End Function
    End Module

    Public Module DataTables
        ''' <summary>The first column of the first row as T; defaultValue when there is none.</summary>
        <Extension> Public Function FirstCell(Of T)(dt As DataTable, Optional defaultValue As T = Nothing) As T
            If dt Is Nothing OrElse dt.Rows.Count = 0 OrElse dt.Columns.Count = 0 Then Return defaultValue
            Return Conv(dt.Rows(0)(0), defaultValue)
        End Function

        ''' <summary>The column's values as T, in row order; null values become Nothing.</summary>
        <Extension> Public Function ColumnAsList(Of T)(dt As DataTable, Optional column As String = Nothing) As List(Of T)
            Dim i = If(column Is Nothing, 0, dt.Columns.IndexOf(column))
            Return (From r As DataRow In dt.Rows Select Conv(Of T)(r(i), Nothing)).ToList()
        End Function

        <Extension> Public Function ColumnAsList(dt As DataTable, column As String) As List(Of Integer)
            Return ColumnAsList(Of Integer)(dt, column)
        End Function

        ''' <summary>The column's distinct non-null values as T, in order of first appearance.</summary>
        <Extension> Public Function Distinct(Of T)(rows As IEnumerable(Of DataRow), column As String) As List(Of T)
            Return Enumerable.Distinct(From r In rows Where Not r.IsNull(column) Select Conv(Of T)(r(column), Nothing)).ToList()
        End Function

        <Extension> Public Function Distinct(rows As IEnumerable(Of DataRow), column As String) As List(Of Integer)
            Return Distinct(Of Integer)(rows, column)
        End Function

        <Extension> Public Function Distinct(Of T)(dt As DataTable, column As String) As List(Of T)
            Return Distinct(Of T)(dt.Rows.Cast(Of DataRow)(), column)
        End Function

        <Extension> Public Function Distinct(dt As DataTable, column As String) As List(Of Integer)
            Return Distinct(Of Integer)(dt, column)
        End Function

        ''' <summary>Distinct values of the first column.</summary>
        <Extension> Public Function Distinct(dt As DataTable) As List(Of Integer)
            Return Distinct(Of Integer)(dt, dt.Columns(0).ColumnName)
        End Function

        ''' <summary>One new T per row, each writable property set from the column of the same name.</summary>
        <Extension> Public Function ToTypedList(Of T As New)(dt As DataTable) As List(Of T)
            Dim props = (From c As DataColumn In dt.Columns
                         Let p = GetType(T).GetProperty(c.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                         Where p IsNot Nothing AndAlso p.CanWrite Select c, p).ToList()
            Dim result As New List(Of T)
            For Each r As DataRow In dt.Rows
                Dim item As New T()
                For Each cp In props
                    If r.IsNull(cp.c) Then Continue For
                    Dim target = If(Nullable.GetUnderlyingType(cp.p.PropertyType), cp.p.PropertyType)
                    Dim v = r(cp.c)
                    cp.p.SetValue(item, If(target.IsEnum, [Enum].ToObject(target, v), Convert.ChangeType(v, target, CultureInfo.InvariantCulture)))
                Next
                result.Add(item)
            Next
            Return result
        End Function

        ''' <summary>One entry per row with a key: keyColumn's value mapped to valueColumn's (a repeated key keeps the last).</summary>
        <Extension> Public Function ToDictionary(Of K, V)(dt As DataTable, keyColumn As String, valueColumn As String) As Dictionary(Of K, V)
            Dim result As New Dictionary(Of K, V)
            For Each r As DataRow In dt.Rows
                If Not r.IsNull(keyColumn) Then result(Conv(Of K)(r(keyColumn), Nothing)) = Conv(Of V)(r(valueColumn), Nothing)
            Next
            Return result
        End Function

        ''' <summary>Replaces nulls by the column type's empty value ("" for text, 0/False/MinValue otherwise).</summary>
        <Extension> Public Sub UnNullify(dt As DataTable)
            For Each c As DataColumn In dt.Columns
                Dim empty As Object = If(c.DataType Is GetType(String), "", If(c.DataType.IsValueType, Activator.CreateInstance(c.DataType), Nothing))
                If empty Is Nothing Then Continue For
                c.ReadOnly = False
                For Each r As DataRow In dt.Rows
                    If r.IsNull(c) Then r(c) = empty
                Next
            Next
        End Sub

        ''' <summary>The table, with its schema, as XML.</summary>
        <Extension> Public Function Serialize(dt As DataTable) As String
            If String.IsNullOrEmpty(dt.TableName) Then dt.TableName = "Table"
            Using sw As New StringWriter(CultureInfo.InvariantCulture)
                dt.WriteXml(sw, XmlWriteMode.WriteSchema)
                Return sw.ToString()
            End Using
        End Function
    End Module
End Namespace
