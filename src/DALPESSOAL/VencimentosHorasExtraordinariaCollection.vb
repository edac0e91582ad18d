' Holds a list of VencimentosHorasExtraordinaria records and narrows it in place, using the where
' clauses in the inherited wheres collection. Each clause's column name is read through reflection
' as a public property of the record.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Reflection

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Collection of VencimentosHorasExtraordinaria
''' </summary>
<Serializable()> _
Public Class VencimentosHorasExtraordinariaCollection
    Inherits ActiveList(Of VencimentosHorasExtraordinaria, VencimentosHorasExtraordinariaCollection)

#Region ".ctors and Default Settings"
    Public Sub New()

    End Sub

#End Region


#Region "Query Accessor"
    Public Function Filter() As VencimentosHorasExtraordinariaCollection
        ' The loop walks backward so that removing an item does not shift the indexes still to be
        ' visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosHorasExtraordinaria = Me(i)
            For Each whereClause As Where In wheres
                Dim isMatch As Boolean = False
                ' The clause's column name must match a public property name, ignoring
                ' case.
                Dim propertyInfo As PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If propertyInfo.CanRead Then
                    Dim val As Object = propertyInfo.GetValue(item, Nothing)
                    ' Only Equals clauses act. An item is removed as soon as one of its property
                    ' values differs from a clause's value, so the survivors equal every Equals
                    ' clause; other comparison types never remove anything.
                    Select Case whereClause.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, whereClause.ParameterValue) Then
                                isMatch = True
                            End If
                    End Select
                End If
                If isMatch Then
                    Me.Remove(item)
                    Exit For
                End If
            Next whereClause
        Next
        ' Returns this same instance, already filtered in place.
        Return Me
    End Function


#End Region

End Class
End Namespace
