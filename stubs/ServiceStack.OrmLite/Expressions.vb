' Stand-in for ServiceStack.OrmLite 3.9 (SQL Server only), written from this project's callers:
' the lambda-to-SQL translator (for the trees Visual Basic builds), SqlExpressionVisitor and JoinSqlBuilder.
' Every value taken from a lambda becomes a parameter (@p0, @p1, ...).
Imports System.Linq.Expressions
Imports System.Reflection

Namespace ServiceStack.OrmLite
    Friend Class SqlTranslator
        Friend ReadOnly Params As New List(Of KeyValuePair(Of String, Object))
        ''' <summary>Columns as [Table].[Column], for joins.</summary>
        Friend Qualify As Boolean

        Private Class ParamFinder
            Inherits ExpressionVisitor
            Public Found As Boolean
            Protected Overrides Function VisitParameter(node As ParameterExpression) As Expression
                Found = True
                Return node
            End Function
        End Class

        Friend Function Param(v As Object) As String
            Dim name = "@p" & Params.Count
            Params.Add(New KeyValuePair(Of String, Object)(name, v))
            Return name
        End Function

        Friend Function Where(e As LambdaExpression) As String
            Return Pred(e.Body)
        End Function

        ''' <summary>Columns of a selector: x.A, CObj(x.A) or New With {x.A, x.B}.</summary>
        Friend Function SelectColumns(e As LambdaExpression) As String
            Dim body = Strip(e.Body)
            If body.NodeType = ExpressionType.[New] Then Return String.Join(", ", DirectCast(body, NewExpression).Arguments.Select(Function(a) Value(a)))
            Return Value(body)
        End Function

        Friend Function Fields(e As LambdaExpression) As List(Of FieldDefinition)
            Dim body = Strip(e.Body)
            Dim items = If(body.NodeType = ExpressionType.[New], DirectCast(body, NewExpression).Arguments.ToList(), New List(Of Expression) From {body})
            Return items.Select(Function(a) ColumnOf(a)).ToList()
        End Function

        Private Shared Function Strip(e As Expression) As Expression
            While e.NodeType = ExpressionType.Convert OrElse e.NodeType = ExpressionType.ConvertChecked OrElse e.NodeType = ExpressionType.Quote
                e = DirectCast(e, UnaryExpression).Operand
            End While
            Return e
        End Function

        Private Shared Function IsConst(e As Expression) As Boolean
            Dim f As New ParamFinder()
            f.Visit(e)
            Return Not f.Found
        End Function

        Private Shared Function Eval(e As Expression) As Object
            If e.NodeType = ExpressionType.Constant Then Return DirectCast(e, ConstantExpression).Value
            If e.NodeType = ExpressionType.MemberAccess Then
                Dim m = DirectCast(e, MemberExpression)
                Dim target = If(m.Expression Is Nothing, Nothing, Eval(m.Expression))
                If TypeOf m.Member Is FieldInfo Then Return DirectCast(m.Member, FieldInfo).GetValue(target)
                If TypeOf m.Member Is PropertyInfo Then Return DirectCast(m.Member, PropertyInfo).GetValue(target, Nothing)
            End If
            Return Expression.Lambda(Of Func(Of Object))(Expression.Convert(e, GetType(Object))).Compile()()
        End Function

        ''' <summary>The field a member access on the lambda's parameter stands for (x.A, x.A.Value), else Nothing.</summary>
        Private Function ColumnOf(e As Expression, Optional ByRef sql As String = Nothing) As FieldDefinition
            Dim m = TryCast(Strip(e), MemberExpression)
            If m Is Nothing OrElse m.Expression Is Nothing Then Return Nothing
            If m.Member.Name = "Value" AndAlso Nullable.GetUnderlyingType(m.Expression.Type) IsNot Nothing AndAlso
               TypeOf Strip(m.Expression) Is MemberExpression Then Return ColumnOf(m.Expression, sql)
            Dim p = TryCast(Strip(m.Expression), ParameterExpression)
            If p Is Nothing Then Return Nothing
            Dim d = OrmLiteSql.Def(p.Type)
            Dim f = If(d.GetFieldDefinition(m.Member.Name), New FieldDefinition With {.Name = m.Member.Name, .FieldType = m.Type})
            sql = If(Qualify, OrmLiteSql.Col(d.ModelName) & ".", "") & OrmLiteSql.Col(f.FieldName)
            Return f
        End Function

        Private Function Pred(e As Expression) As String
            Select Case e.NodeType
                Case ExpressionType.AndAlso, ExpressionType.And
                    Dim b = DirectCast(e, BinaryExpression)
                    Return "(" & Pred(b.Left) & " AND " & Pred(b.Right) & ")"
                Case ExpressionType.OrElse, ExpressionType.Or
                    Dim b = DirectCast(e, BinaryExpression)
                    Return "(" & Pred(b.Left) & " OR " & Pred(b.Right) & ")"
                Case ExpressionType.Not
                    Return "NOT (" & Pred(DirectCast(e, UnaryExpression).Operand) & ")"
                Case ExpressionType.Convert, ExpressionType.ConvertChecked
                    Return Pred(DirectCast(e, UnaryExpression).Operand)
                Case ExpressionType.Equal, ExpressionType.NotEqual, ExpressionType.LessThan, ExpressionType.LessThanOrEqual,
                     ExpressionType.GreaterThan, ExpressionType.GreaterThanOrEqual
                    Return Compare(DirectCast(e, BinaryExpression))
            End Select
            If IsConst(e) Then Return If(CBool(Eval(e)), "1=1", "1=0")
            If e.NodeType = ExpressionType.Call Then Return CallPred(DirectCast(e, MethodCallExpression))
            Dim m = TryCast(e, MemberExpression)
            If m IsNot Nothing AndAlso m.Member.Name = "HasValue" AndAlso ColumnOf(m.Expression) IsNot Nothing Then Return Value(m.Expression) & " IS NOT NULL"
            Dim sql As String = Nothing
            If ColumnOf(e, sql) IsNot Nothing Then Return sql & " = 1"
            Throw New NotSupportedException("OrmLite: cannot translate " & e.ToString())
        End Function

        Private Function Compare(b As BinaryExpression) As String
            Dim l = b.Left, r = b.Right
            Dim lc = TryCast(Strip(l), MethodCallExpression)
            ' Visual Basic compares strings through Operators.CompareString(a, b, textCompare) = 0
            If lc IsNot Nothing AndAlso lc.Method.Name = "CompareString" AndAlso IsConst(r) AndAlso CInt(Eval(r)) = 0 Then
                l = lc.Arguments(0) : r = lc.Arguments(1)
            End If
            Dim op As String
            Select Case b.NodeType
                Case ExpressionType.Equal : op = "="
                Case ExpressionType.NotEqual : op = "<>"
                Case ExpressionType.LessThan : op = "<"
                Case ExpressionType.LessThanOrEqual : op = "<="
                Case ExpressionType.GreaterThan : op = ">"
                Case Else : op = ">="
            End Select
            If op = "=" OrElse op = "<>" Then
                Dim nul = If(op = "=", " IS NULL", " IS NOT NULL")
                If IsConst(r) AndAlso Eval(r) Is Nothing Then Return Value(l) & nul
                If IsConst(l) AndAlso Eval(l) Is Nothing Then Return Value(r) & nul
            End If
            Return "(" & Value(l, r) & " " & op & " " & Value(r, l) & ")"
        End Function

        Private Function CallPred(mc As MethodCallExpression) As String
            Dim obj = mc.Object
            Dim args = mc.Arguments
            Select Case mc.Method.Name
                Case "Contains", "StartsWith", "EndsWith"
                    If obj IsNot Nothing AndAlso obj.Type Is GetType(String) Then
                        Dim s = CStr(Eval(args(0)))
                        Dim pattern = If(mc.Method.Name = "StartsWith", "", "%") & s & If(mc.Method.Name = "EndsWith", "", "%")
                        Return Value(obj) & " LIKE " & Param(pattern)
                    End If
                    If mc.Method.Name = "Contains" Then
                        Dim coll = If(obj, args(0))
                        Dim item = If(obj Is Nothing, args(1), args(0))
                        Dim values = CType(Eval(coll), IEnumerable).Cast(Of Object)().Select(Function(v) EnumFor(v, item)).ToList()
                        If values.Count = 0 Then Return "1=0"
                        Return Value(item) & " IN (" & OrmLiteSql.InList(values, Params) & ")"
                    End If
                Case "Equals"
                    If obj IsNot Nothing AndAlso args.Count = 1 Then Return "(" & Value(obj, args(0)) & " = " & Value(args(0), obj) & ")"
            End Select
            Throw New NotSupportedException("OrmLite: cannot translate " & mc.ToString())
        End Function

        ''' <summary>A number compared with an enum column becomes that enum (so it is written as the column stores it).</summary>
        Private Function EnumFor(v As Object, other As Expression) As Object
            Dim f = If(other Is Nothing, Nothing, ColumnOf(other))
            If f Is Nothing OrElse v Is Nothing Then Return v
            Dim ft = If(Nullable.GetUnderlyingType(f.FieldType), f.FieldType)
            If ft.IsEnum AndAlso Not ft.IsInstanceOfType(v) Then Return [Enum].ToObject(ft, v)
            Return v
        End Function

        Friend Function Value(e As Expression, Optional other As Expression = Nothing) As String
            If IsConst(e) Then Return Param(EnumFor(Eval(e), other))
            Dim sql As String = Nothing
            If ColumnOf(e, sql) IsNot Nothing Then Return sql
            e = Strip(e)
            Dim b = TryCast(e, BinaryExpression)
            If b IsNot Nothing Then
                Dim op = Nothing
                Select Case e.NodeType
                    Case ExpressionType.Add, ExpressionType.AddChecked : op = " + "
                    Case ExpressionType.Subtract, ExpressionType.SubtractChecked : op = " - "
                    Case ExpressionType.Multiply, ExpressionType.MultiplyChecked : op = " * "
                    Case ExpressionType.Divide : op = " / "
                    Case ExpressionType.Modulo : op = " % "
                End Select
                If op IsNot Nothing Then Return "(" & Value(b.Left) & op & Value(b.Right) & ")"
            End If
            Dim mc = TryCast(e, MethodCallExpression)
            If mc IsNot Nothing AndAlso mc.Method.DeclaringType Is GetType(String) AndAlso mc.Method.Name = "Concat" Then
                Return "(" & String.Join(" + ", mc.Arguments.Select(Function(a) Value(a))) & ")"
            End If
            Throw New NotSupportedException("OrmLite: cannot translate " & e.ToString())
        End Function
    End Class

    Public Class SqlExpressionVisitor(Of T)
        Private ReadOnly _tr As New SqlTranslator()
        Private ReadOnly _where As New List(Of String)
        Private _select As String
        Private _distinct As Boolean

        Public Function [Select](Of TKey)(fields As Expression(Of Func(Of T, TKey))) As SqlExpressionVisitor(Of T)
            _select = _tr.SelectColumns(fields)
            _distinct = False
            Return Me
        End Function

        Public Function SelectDistinct(Of TKey)(fields As Expression(Of Func(Of T, TKey))) As SqlExpressionVisitor(Of T)
            [Select](fields)
            _distinct = True
            Return Me
        End Function

        Public Function Where(predicate As Expression(Of Func(Of T, Boolean))) As SqlExpressionVisitor(Of T)
            Return [And](predicate)
        End Function

        ''' <summary>A SQL filter; {0}, {1}... stand for filterParams, which go in as parameters.</summary>
        Public Function Where(sqlFilter As String, ParamArray filterParams As Object()) As SqlExpressionVisitor(Of T)
            If Not String.IsNullOrWhiteSpace(sqlFilter) Then
                ' The real method formats filterParams into sqlFilter as quoted SQL literals. Here
                ' each value is replaced by its parameter name instead, so {0}, {1} may stand only
                ' where a value may go, not inside quotes or as a table or column name.
                _where.Add("(" & String.Format(sqlFilter, filterParams.Select(Function(v) CObj(_tr.Param(v))).ToArray()) & ")")
            End If
            Return Me
        End Function

        Public Function [And](predicate As Expression(Of Func(Of T, Boolean))) As SqlExpressionVisitor(Of T)
            If predicate IsNot Nothing Then _where.Add(_tr.Where(predicate))
            Return Me
        End Function

        Friend ReadOnly Property WhereSql As String
            Get
                Return String.Join(" AND ", _where)
            End Get
        End Property

        Friend ReadOnly Property Params As List(Of KeyValuePair(Of String, Object))
            Get
                Return _tr.Params
            End Get
        End Property

        ''' <summary>The SELECT text; its parameters travel with this very string to SqlList/Select/SqlScalar.</summary>
        Public Function ToSelectStatement() As String
            Dim d = OrmLiteSql.Def(GetType(T))
            Dim sql = "SELECT " & If(_distinct, "DISTINCT ", "") & If(_select, OrmLiteSql.Columns(d)) & " FROM " & OrmLiteSql.Table(d) &
                If(_where.Count = 0, "", " WHERE " & WhereSql)
            ' The real visitor writes each value into this text as a quoted literal, so its SQL
            ' stands alone. This one leaves @p names in the text and files their values under the
            ' text in OrmLiteSql.PendingParams. A statement with no values files nothing.
            If _tr.Params.Count > 0 Then OrmLiteSql.PendingParams.Add(sql, _tr.Params.ToList())
            Return sql
        End Function
    End Class

    Public Class JoinSqlBuilder(Of TNewPoco, TBasePoco)
        Private ReadOnly _tr As New SqlTranslator() With {.Qualify = True}
        Private ReadOnly _columns As New List(Of String)
        Private ReadOnly _joins As New List(Of String)
        Private ReadOnly _where As New List(Of String)
        Private _distinct As Boolean

        Public Function [Select](Of T)(selectColumns As Expression(Of Func(Of T, Object))) As JoinSqlBuilder(Of TNewPoco, TBasePoco)
            _columns.Add(_tr.SelectColumns(selectColumns))
            Return Me
        End Function

        Public Function Join(Of TSource, TDestination)(sourceColumn As Expression(Of Func(Of TSource, Object)),
                                                       destinationColumn As Expression(Of Func(Of TDestination, Object))) As JoinSqlBuilder(Of TNewPoco, TBasePoco)
            _joins.Add(" INNER JOIN " & OrmLiteSql.Table(OrmLiteSql.Def(GetType(TDestination))) & " ON " &
                       _tr.SelectColumns(sourceColumn) & " = " & _tr.SelectColumns(destinationColumn))
            Return Me
        End Function

        Public Function Where(Of T)(predicate As Expression(Of Func(Of T, Boolean))) As JoinSqlBuilder(Of TNewPoco, TBasePoco)
            _where.Add(_tr.Where(predicate))
            Return Me
        End Function

        Public Function [And](Of T)(predicate As Expression(Of Func(Of T, Boolean))) As JoinSqlBuilder(Of TNewPoco, TBasePoco)
            Return Where(predicate)
        End Function

        Public Function SelectDistinct() As JoinSqlBuilder(Of TNewPoco, TBasePoco)
            _distinct = True
            Return Me
        End Function

        Public Function ToSql() As String
            Dim d = OrmLiteSql.Def(GetType(TBasePoco))
            Dim sql = "SELECT " & If(_distinct, "DISTINCT ", "") &
                If(_columns.Count = 0, OrmLiteSql.Col(d.ModelName) & ".*", String.Join(", ", _columns)) &
                " FROM " & OrmLiteSql.Table(d) & String.Concat(_joins) & If(_where.Count = 0, "", " WHERE " & String.Join(" AND ", _where))
            ' As with SqlExpressionVisitor, the real builder writes lambda values into the SQL as
            ' quoted literals. Here they stay @p parameters, filed under the finished text in
            ' OrmLiteSql.PendingParams.
            If _tr.Params.Count > 0 Then OrmLiteSql.PendingParams.Add(sql, _tr.Params.ToList())
            Return sql
        End Function
    End Class
End Namespace
