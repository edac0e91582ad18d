' Holds MonitorizacaoMeta records and narrows the list in memory against the conditions in the
' inherited wheres collection, matching each condition's column name to a record property found by
' reflection.
Imports SqlOrmLite = ServiceStack.OrmLite
Imports LorroTix.DALENSINOBASICO
Imports System.Collections.Generic
Imports System.Linq
Imports System
Imports System.Reflection
Imports SubSonic
Imports System.Data

Namespace LorroTix.DALENSINOBASICO
<Serializable()> _
Public Class MonitorizacaoMetaCollection
    Inherits ActiveList(Of MonitorizacaoMeta, MonitorizacaoMetaCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Walks backwards so a removal never shifts indexes still to be visited. Only Equals
    ''' conditions remove items; for example, a condition equal to 5 drops an item whose matching
    ''' property holds 7. The same list is returned, shortened.
    ''' </summary>
    Public Function Filter() As MonitorizacaoMetaCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim obj As MonitorizacaoMeta = Me(i)
            For Each colFilter As Where In wheres
                Dim removeItem As Boolean = False
                ' Matches the column name case-insensitively among public instance properties.
                Dim pi As PropertyInfo = obj.GetType().GetProperty(colFilter.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(obj, Nothing)
                    Select Case colFilter.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, colFilter.ParameterValue) Then removeItem = True
                    End Select
                End If
                If removeItem Then
                    Me.Remove(obj)
                    ' Once an item is removed, its remaining conditions are skipped.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
