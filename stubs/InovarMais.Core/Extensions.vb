' Stand-in for the maker's core library (InovarMais.Core.Extensions), written from this project's
' callers: string, enum, date, collection and object extensions.
Imports System.ComponentModel
Imports System.Globalization
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Runtime.Serialization

Namespace InovarMais.Core.Extensions
    Public Module StringExt
        <Extension> Public Function FormatWith(format As String, ParamArray args As Object()) As String
            Return String.Format(format, args)
        End Function
        ' Fixed-count forms, preferred over ServiceStack's own ParamArray FormatWith where both are imported.
        <Extension> Public Function FormatWith(format As String, arg0 As Object) As String
            Return String.Format(format, arg0)
        End Function

        <Extension> Public Function FormatWith(format As String, arg0 As Object, arg1 As Object) As String
            Return String.Format(format, arg0, arg1)
        End Function

        <Extension> Public Function FormatWith(format As String, arg0 As Object, arg1 As Object, arg2 As Object) As String
            Return String.Format(format, arg0, arg1, arg2)
        End Function

        <Extension> Public Function FormatWith(format As String, arg0 As Object, arg1 As Object, arg2 As Object, arg3 As Object, Optional arg4 As Object = Nothing, Optional arg5 As Object = Nothing) As String
            Return String.Format(format, arg0, arg1, arg2, arg3, arg4, arg5)
        End Function

        ''' <summary>Doubles single quotes, for text placed inside a SQL string literal.</summary>
        <Extension> Public Function EscapeToSql(text As String) As String
            Return If(text, "").Replace("'", "''")
        End Function

        ''' <summary>"hh:mm" or "hh:mm:ss" as a TimeSpan; missing or non-numeric parts count as 0.</summary>
        <Extension> Public Function ToTimeSpan(text As String) As TimeSpan
            Dim parts = If(text, "").Split(":"c).Select(Function(p) If(IsNumeric(p), CInt(p), 0)).Concat({0, 0, 0}).ToArray()
            Return New TimeSpan(parts(0), parts(1), parts(2))
        End Function
    End Module

    Public Module EnumExt
        ''' <summary>The member's Description attribute, else its name.</summary>
        <Extension> Public Function GetDescription(value As [Enum]) As String
            Dim field = value.GetType().GetField(value.ToString())
            Dim attr = If(field Is Nothing, Nothing, CType(Attribute.GetCustomAttribute(field, GetType(DescriptionAttribute)), DescriptionAttribute))
            Return If(attr Is Nothing, value.ToString(), attr.Description)
        End Function
    End Module

    Public Module Dates
        <Extension> Public Function ToSqlDate(d As Date) As String
            Return d.ToString("yyyyMMdd", CultureInfo.InvariantCulture)
        End Function

        <Extension> Public Function ToSqlDateTime(d As Date) As String
            Return d.ToString("yyyyMMdd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        <Extension> Public Function To_ddmmyyyyhhmmss(d As Date) As String
            Return d.ToString("dd-MM-yyyy HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        <Extension> Public Function To_ddmmyyyy_ZeroPadded(d As Date) As String
            Return d.ToString("dd-MM-yyyy", CultureInfo.InvariantCulture)
        End Function

        <Extension> Public Function To_yyyymmdd_ZeroPadded(d As Date) As String
            Return d.ToString("yyyyMMdd", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>True when d lies between start and finish, both included.</summary>
        <Extension> Public Function IsBetween(d As Date, start As Date, finish As Date) As Boolean
            Return d >= start AndAlso d <= finish
        End Function

        ''' <summary>Intervals from start to finish, plus one when the last one is included.</summary>
        <Extension> Public Function CountUntil(start As Date, finish As Date, interval As DateInterval, inclusive As Boolean) As Long
            Return DateDiff(interval, start, finish) + If(inclusive, 1, 0)
        End Function
    End Module

    Public Module Collections
        <Extension> Public Function ToCsv(Of T)(items As IEnumerable(Of T)) As String
            Return String.Join(",", items)
        End Function

        <Extension> Public Function IsIn(Of T)(value As T, ParamArray values As T()) As Boolean
            Return values IsNot Nothing AndAlso values.Contains(value)
        End Function

        ''' <summary>The key's value, or defaultValue when the key is missing.</summary>
        <Extension> Public Function [Try](Of K, V)(dict As IDictionary(Of K, V), key As K, defaultValue As V) As V
            Dim value As V
            Return If(dict IsNot Nothing AndAlso dict.TryGetValue(key, value), value, defaultValue)
        End Function
    End Module

    Public Module ObjectExt
        ''' <summary>A copy of the whole object graph, through a DataContractSerializer round trip.</summary>
        <Extension> Public Function DeepClone(Of T)(obj As T) As T
            If obj Is Nothing Then Return obj
            Dim s As New DataContractSerializer(obj.GetType())
            Using ms As New MemoryStream()
                s.WriteObject(ms, obj)
                ms.Position = 0
                Return CType(s.ReadObject(ms), T)
            End Using
        End Function
    End Module
End Namespace
