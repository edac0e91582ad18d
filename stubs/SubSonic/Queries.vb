' Stand-in for SubSonic 2.2, written from this project's callers (see Schema.vb). This file: the fluent
' queries (Select/Update/Delete with Where/And), the older Query, and the repository of the DB classes.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace SubSonic

    Friend Class SqlBuilder
        Friend ReadOnly Parameters As New List(Of SqlParameter)

        ''' <summary>Adds a parameter for the value (typed as the column when one is given) and gives its name.</summary>
        Friend Function Param(value As Object, Optional column As TableSchema.TableColumn = Nothing) As String
            Dim name = "@p" & Parameters.Count
            Dim p As New SqlParameter(name, If(value, DBNull.Value))
            If column IsNot Nothing Then p.DbType = column.DataType
            Parameters.Add(p)
            Return name
        End Function
    End Class

    Friend Module Values
        ''' <summary>DBNull/Nothing give the type's default; other values are converted (widths, Nullable, enums, Guid).</summary>
        Friend Function ConvertTo(Of TValue)(value As Object) As TValue
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return Nothing
            If TypeOf value Is TValue Then Return DirectCast(value, TValue)
            Dim target = If(Nullable.GetUnderlyingType(GetType(TValue)), GetType(TValue))
            Dim result As Object
            If target.IsEnum Then
                result = [Enum].ToObject(target, value)
            ElseIf target Is GetType(Guid) Then
                result = New Guid(value.ToString())
            Else
                result = Convert.ChangeType(value, target, CultureInfo.InvariantCulture)
            End If
            Return DirectCast(result, TValue)
        End Function
    End Module

    Public Class SqlQuery
        Private _provider As DataProvider
        Private ReadOnly _statement As String
        Private ReadOnly _columns As New List(Of String)
        Private ReadOnly _tables As New List(Of TableSchema.Table)
        Private ReadOnly _joined As New List(Of TableSchema.Table)
        Private ReadOnly _joins As New List(Of String)
        Private ReadOnly _wheres As New List(Of Func(Of SqlBuilder, String))
        Friend ReadOnly Sets As New List(Of KeyValuePair(Of String, Object))

        Friend Sub New(provider As DataProvider, statement As String, columns As IEnumerable(Of String))
            _provider = provider
            _statement = statement
            If columns IsNot Nothing Then _columns.AddRange(columns)
        End Sub

        Public Function From(table As TableSchema.Table) As SqlQuery
            _tables.Add(table)
            If table.Provider IsNot Nothing Then _provider = table.Provider
            Return Me
        End Function

        Public Function InnerJoin(fromColumn As TableSchema.TableColumn, toColumn As TableSchema.TableColumn) As SqlQuery
            _joined.Add(fromColumn.Table)
            _joins.Add(" INNER JOIN " & fromColumn.Table.QualifiedName & " ON " & fromColumn.QualifiedName & " = " & toColumn.QualifiedName)
            Return Me
        End Function

        ''' <summary>
        ''' Conditions can only be joined with AND here: this stub's SqlQuery has no Or, OrderAsc,
        ''' OrderDesc or paging, all of which SubSonic's SqlQuery offers.
        ''' </summary>
        Public Function Where(columnName As String) As Constraint
            Return New Constraint(Me, columnName)
        End Function

        Public Function [And](columnName As String) As Constraint
            Return New Constraint(Me, columnName)
        End Function

        Friend Function AddWhere(columnName As String, comparison As Comparison, value As Object) As SqlQuery
            Dim col = ColumnSql(columnName)
            _wheres.Add(
                Function(sb As SqlBuilder) As String
                    Select Case comparison
                        Case Comparison.In, Comparison.NotIn
                            Dim items = If(TypeOf value Is IEnumerable AndAlso Not TypeOf value Is String,
                                           DirectCast(value, IEnumerable).Cast(Of Object)(), {value})
                            If Not items.Any() Then Return If(comparison = Comparison.In, "1 = 0", "1 = 1")
                            Return col & If(comparison = Comparison.In, " IN (", " NOT IN (") & String.Join(", ", items.Select(Function(v) sb.Param(v))) & ")"
                        Case Comparison.BetweenAnd
                            Dim pair = DirectCast(value, Object())
                            Return col & " BETWEEN " & sb.Param(pair(0)) & " AND " & sb.Param(pair(1))
                        Case Else
                            If value Is Nothing OrElse TypeOf value Is DBNull Then
                                Return col & If(comparison = Comparison.NotEquals, " IS NOT NULL", " IS NULL")
                            End If
                            Dim op = If(comparison = Comparison.NotEquals, " <> ", If(comparison = Comparison.GreaterOrEquals, " >= ", If(comparison = Comparison.LessOrEquals, " <= ", " = ")))
                            Return col & op & sb.Param(value)
                    End Select
                End Function)
            Return Me
        End Function

        ''' <summary>A plain column name, qualified by the first of the query's tables that has it; anything else as given.</summary>
        Private Function ColumnSql(name As String) As String
            If Not Regex.IsMatch(name, "^\w+$") Then Return name
            For Each t In _tables.Concat(_joined)
                Dim c = t.Columns.GetColumn(name)
                If c IsNot Nothing Then Return c.QualifiedName
            Next
            Return "[" & name & "]"
        End Function

        Private Function Build(sb As SqlBuilder) As String
            Dim where = If(_wheres.Count = 0, "", " WHERE " & String.Join(" AND ", _wheres.Select(Function(w) w(sb))))
            Select Case _statement
                Case "UPDATE"
                    Return "UPDATE " & _tables(0).QualifiedName & " SET " &
                        String.Join(", ", Sets.Select(Function(s) "[" & s.Key & "] = " & sb.Param(s.Value, _tables(0).Columns.GetColumn(s.Key)))) & where
                Case "DELETE"
                    Return "DELETE FROM " & _tables(0).QualifiedName & where
                Case Else
                    Return "SELECT " & If(_columns.Count = 0, "*", String.Join(", ", _columns.Select(AddressOf ColumnSql))) &
                        " FROM " & String.Join(", ", _tables.Select(Function(t) t.QualifiedName)) & String.Concat(_joins) & where
            End Select
        End Function

        Public Function BuildSqlStatement() As String
            Return Build(New SqlBuilder())
        End Function

        Public Function Execute() As Integer
            Dim sb As New SqlBuilder()
            Return _provider.ExecuteNonQuery(Build(sb), sb.Parameters)
        End Function

        Public Function ExecuteScalar(Of TResult)() As TResult
            Dim sb As New SqlBuilder()
            Return ConvertTo(Of TResult)(_provider.ExecuteScalar(Build(sb), sb.Parameters))
        End Function

        Public Function ExecuteDataSet() As DataSet
            Dim sb As New SqlBuilder()
            Return _provider.ExecuteDataSet(Build(sb), sb.Parameters)
        End Function

        Friend Function ExecuteReader() As IDataReader
            Dim sb As New SqlBuilder()
            Return _provider.ExecuteReader(Build(sb), sb.Parameters)
        End Function

        Public Function ExecuteAsCollection(Of ListType As {IAbstractList, New})() As ListType
            Dim list As New ListType()
            list.LoadAndCloseReader(ExecuteReader())
            Return list
        End Function
    End Class

    ''' <summary>
    ''' Only five comparisons are offered here; SubSonic's Constraint also has IsGreaterThan,
    ''' IsLessThan, Like and others.
    ''' </summary>
    Public Class Constraint
        Private ReadOnly _query As SqlQuery
        Private ReadOnly _columnName As String

        Friend Sub New(query As SqlQuery, columnName As String)
            _query = query
            _columnName = columnName
        End Sub

        Public Function IsEqualTo(value As Object) As SqlQuery
            Return _query.AddWhere(_columnName, Comparison.Equals, value)
        End Function

        Public Function IsNotEqualTo(value As Object) As SqlQuery
            Return _query.AddWhere(_columnName, Comparison.NotEquals, value)
        End Function

        Public Function IsBetweenAnd(value1 As Object, value2 As Object) As SqlQuery
            Return _query.AddWhere(_columnName, Comparison.BetweenAnd, New Object() {value1, value2})
        End Function

        Public Function [In](values As IEnumerable) As SqlQuery
            Return _query.AddWhere(_columnName, Comparison.In, values)
        End Function

        Public Function NotIn(values As IEnumerable) As SqlQuery
            Return _query.AddWhere(_columnName, Comparison.NotIn, values)
        End Function
    End Class

    Public Class [Select]
        Inherits SqlQuery

        ''' <summary>
        ''' The constructor is Friend and takes a provider, so callers can get a Select only from
        ''' the repository; SubSonic's Select has public constructors, as in New Select().
        ''' </summary>
        Friend Sub New(provider As DataProvider, ParamArray columns() As String)
            MyBase.New(provider, "SELECT", columns)
        End Sub
    End Class

    Public Class Update
        Inherits SqlQuery

        ''' <summary>
        ''' Friend as well, unlike SubSonic, where an Update can be built with New by its callers.
        ''' </summary>
        Friend Sub New(table As TableSchema.Table)
            MyBase.New(table.Provider, "UPDATE", Nothing)
            From(table)
        End Sub

        Public Function [Set](columnName As String) As Setting
            Return New Setting(Me, columnName)
        End Function
    End Class

    Public Class Setting
        Private ReadOnly _update As Update
        Private ReadOnly _columnName As String

        Friend Sub New(update As Update, columnName As String)
            _update = update
            _columnName = columnName
        End Sub

        Public Function EqualTo(value As Object) As Update
            _update.Sets.Add(New KeyValuePair(Of String, Object)(_columnName, value))
            Return _update
        End Function
    End Class

    Public Class Delete
        Inherits SqlQuery

        ''' <summary>
        ''' Friend as well, unlike SubSonic's Delete, which callers build with New Delete().
        ''' </summary>
        Friend Sub New(provider As DataProvider)
            MyBase.New(provider, "DELETE", Nothing)
        End Sub
    End Class

    ''' <summary>An aggregate column of a Select (e.g. "SUM([Valor])").</summary>
    Public Class Aggregate
        Friend ReadOnly Sql As String

        ''' <summary>
        ''' Only this Friend constructor takes ready SQL text; SubSonic's Aggregate is built from a
        ''' column through shared factories such as Sum, Count and Avg.
        ''' </summary>
        Friend Sub New(sql As String)
            Me.Sql = sql
        End Sub
    End Class

    ''' <summary>Returned by the DB facades; the project runs no statement through Insert or InlineQuery.</summary>
    Public Class Insert
        ''' <summary>
        ''' This Insert has no members at all, unlike SubSonic's Insert with its Into, Values and
        ''' Execute.
        ''' </summary>
        Friend Sub New()
        End Sub
    End Class

    Public Class InlineQuery
        ''' <summary>
        ''' SubSonic's InlineQuery runs raw SQL through ExecuteScalar, ExecuteReader and
        ''' ExecuteAsCollection; this one has no members, so it can run nothing.
        ''' </summary>
        Friend Sub New()
        End Sub
    End Class

    ''' <summary>The older query of the generated classes: all rows of a table, filtered by Where(column, value).</summary>
    Public Class Query
        Private ReadOnly _select As SqlQuery

        Public Sub New(table As TableSchema.Table)
            _select = New [Select](table.Provider).From(table)
        End Sub

        Public Function Where(columnName As String, paramValue As Object) As Query
            _select.AddWhere(columnName, Comparison.Equals, paramValue)
            Return Me
        End Function

        Public Function ExecuteReader() As IDataReader
            Return _select.ExecuteReader()
        End Function
    End Class

    Public Interface ISubSonicRepository
        Function SelectAllColumnsFrom(Of T As {RecordBase(Of T), New})() As [Select]
        Function [Select]() As [Select]
        Function [Select](ParamArray columns() As String) As [Select]
        Function [Select](ParamArray aggregates() As Aggregate) As [Select]
        Function Update(Of T As {RecordBase(Of T), New})() As Update
        Function Insert() As Insert
        Function Delete() As Delete
        Function Query() As InlineQuery
    End Interface

    Public Class SubSonicRepository
        Implements ISubSonicRepository

        Private ReadOnly _provider As DataProvider

        Public Sub New(provider As DataProvider)
            _provider = provider
        End Sub

        Public Function SelectAllColumnsFrom(Of T As {RecordBase(Of T), New})() As [Select] Implements ISubSonicRepository.SelectAllColumnsFrom
            Dim q As New [Select](_provider)
            q.From(RecordBase(Of T).TableOf())
            Return q
        End Function

        Public Function [Select]() As [Select] Implements ISubSonicRepository.Select
            Return New [Select](_provider)
        End Function

        Public Function [Select](ParamArray columns() As String) As [Select] Implements ISubSonicRepository.Select
            Return New [Select](_provider, columns)
        End Function

        Public Function [Select](ParamArray aggregates() As Aggregate) As [Select] Implements ISubSonicRepository.Select
            Return New [Select](_provider, aggregates.Select(Function(a) a.Sql).ToArray())
        End Function

        Public Function Update(Of T As {RecordBase(Of T), New})() As Update Implements ISubSonicRepository.Update
            Return New Update(RecordBase(Of T).TableOf())
        End Function

        Public Function Insert() As Insert Implements ISubSonicRepository.Insert
            Return New Insert()
        End Function

        Public Function Delete() As Delete Implements ISubSonicRepository.Delete
            Return New Delete(_provider)
        End Function

        Public Function Query() As InlineQuery Implements ISubSonicRepository.Query
            Return New InlineQuery()
        End Function
    End Class

End Namespace
