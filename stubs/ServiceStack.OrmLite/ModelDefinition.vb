' Stand-in for ServiceStack.OrmLite 3.9 (SQL Server only), written from this project's callers:
' the model metadata read from a class (table from Alias or class name, Schema, columns from the public
' read-write properties less Ignore ones, PrimaryKey / AutoIncrement / Alias / StringLength).
Imports System.Linq.Expressions
Imports System.Reflection
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.DataAnnotations

Namespace ServiceStack.OrmLite
    Public Class FieldDefinition
        Public Property Name As String
        Public Property [Alias] As String
        Public Property FieldType As Type
        Public Property PropertyInfo As PropertyInfo
        Public Property IsPrimaryKey As Boolean
        Public Property AutoIncrement As Boolean
        Public Property IsNullable As Boolean
        Public Property IsUnique As Boolean
        Public Property IsComputed As Boolean
        Public Property FieldLength As Integer?
        Public Property DefaultValue As String

        Public ReadOnly Property FieldName As String
            Get
                Return If([Alias], Name)
            End Get
        End Property

        Public Function GetValue(obj As Object) As Object
            Return PropertyInfo.GetValue(obj, Nothing)
        End Function

        Public Sub SetValue(obj As Object, value As Object)
            PropertyInfo.SetValue(obj, value, Nothing)
        End Sub
    End Class

    Public Class ModelDefinition
        Private Shared ReadOnly Cache As New System.Collections.Concurrent.ConcurrentDictionary(Of Type, ModelDefinition)

        Public Property Name As String
        Public Property [Alias] As String
        Public Property Schema As String
        Public Property ModelType As Type
        Public Property FieldDefinitions As New List(Of FieldDefinition)

        Public ReadOnly Property ModelName As String
            Get
                Return If([Alias], Name)
            End Get
        End Property

        Public ReadOnly Property PrimaryKey As FieldDefinition
            Get
                Return FieldDefinitions.FirstOrDefault(Function(f) f.IsPrimaryKey)
            End Get
        End Property

        Public Function GetFieldDefinition(Of T)(field As Expression(Of Func(Of T, Object))) As FieldDefinition
            Dim body = field.Body
            While body.NodeType = ExpressionType.Convert OrElse body.NodeType = ExpressionType.ConvertChecked
                body = DirectCast(body, UnaryExpression).Operand
            End While
            Return GetFieldDefinition(DirectCast(body, MemberExpression).Member.Name)
        End Function

        Public Function GetFieldDefinition(name As String) As FieldDefinition
            Return FieldDefinitions.FirstOrDefault(Function(f) String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase))
        End Function

        Friend Function FindColumn(column As String) As FieldDefinition
            Return If(FieldDefinitions.FirstOrDefault(Function(f) String.Equals(f.FieldName, column, StringComparison.OrdinalIgnoreCase)),
                      GetFieldDefinition(column))
        End Function

        Friend Shared Function ForType(t As Type) As ModelDefinition
            Return Cache.GetOrAdd(t, AddressOf Build)
        End Function

        Private Shared Function Depth(t As Type) As Integer
            Dim d = 0
            While t IsNot Nothing
                d += 1 : t = t.BaseType
            End While
            Return d
        End Function

        Private Shared Function Build(t As Type) As ModelDefinition
            Dim def As New ModelDefinition With {.Name = t.Name, .ModelType = t,
                .Alias = t.GetCustomAttributes(GetType(AliasAttribute), True).Cast(Of AliasAttribute).Select(Function(a) a.Name).FirstOrDefault(),
                .Schema = t.GetCustomAttributes(GetType(SchemaAttribute), True).Cast(Of SchemaAttribute).Select(Function(a) a.Name).FirstOrDefault()}
            Dim props = t.GetProperties(BindingFlags.Public Or BindingFlags.Instance).
                Where(Function(p) p.CanRead AndAlso p.CanWrite AndAlso p.GetIndexParameters().Length = 0 AndAlso
                          Not p.IsDefined(GetType(IgnoreAttribute), True)).
                GroupBy(Function(p) p.Name).Select(Function(g) g.OrderByDescending(Function(p) Depth(p.DeclaringType)).First()).
                OrderBy(Function(p) Depth(p.DeclaringType)).ThenBy(Function(p) p.MetadataToken).ToList()
            Dim pk = If(props.FirstOrDefault(Function(p) p.IsDefined(GetType(PrimaryKeyAttribute), True)),
                        If(props.FirstOrDefault(Function(p) String.Equals(p.Name, "Id", StringComparison.OrdinalIgnoreCase)), props.FirstOrDefault()))
            For Each p In props
                Dim len = p.GetCustomAttributes(GetType(StringLengthAttribute), True).Cast(Of StringLengthAttribute).FirstOrDefault()
                Dim f As New FieldDefinition With {.Name = p.Name, .PropertyInfo = p, .FieldType = p.PropertyType,
                    .Alias = p.GetCustomAttributes(GetType(AliasAttribute), True).Cast(Of AliasAttribute).Select(Function(a) a.Name).FirstOrDefault(),
                    .IsPrimaryKey = p Is pk, .AutoIncrement = p.IsDefined(GetType(AutoIncrementAttribute), True),
                    .FieldLength = If(len Is Nothing, CType(Nothing, Integer?), len.MaximumLength)}
                f.IsNullable = Not f.IsPrimaryKey AndAlso (Not p.PropertyType.IsValueType OrElse Nullable.GetUnderlyingType(p.PropertyType) IsNot Nothing)
                def.FieldDefinitions.Add(f)
            Next
            Return def
        End Function
    End Class

    Public NotInheritable Class ModelDefinition(Of T)
        Public Shared ReadOnly Property Definition As ModelDefinition
            Get
                Return ModelDefinition.ForType(GetType(T))
            End Get
        End Property
    End Class
End Namespace
