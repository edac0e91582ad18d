' Holds a list of VencimentosOrgaosSociai records and adds an in-memory Filter that applies the
' inherited where criteria to the items already loaded. No database query is run.
Imports System
Imports SubSonic
Imports System.Collections.Generic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the VencimentosOrgaosSociai class.
''' </summary>
<Serializable()> _
Public Class VencimentosOrgaosSociaiCollection
    Inherits ActiveList(Of VencimentosOrgaosSociai, VencimentosOrgaosSociaiCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>VencimentosOrgaosSociaiCollection</returns>
    Public Function Filter() As VencimentosOrgaosSociaiCollection
        ' Walks backwards so that removing an item does not shift the items still to be visited.
        ' An item is removed as soon as one Equals criterion fails, for example a value of 5
        ' against a criterion of 3. Comparisons other than Equals never remove anything.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosOrgaosSociai = Me(i)
            For Each wc As Where In wheres
                Dim found As Boolean = False
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(wc.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)

                    Select Case wc.Comparison
                        Case Comparison.Equals
                            If Not (Object.Equals(val, wc.ParameterValue)) Then
                                found = True
                            End If
                    End Select
                End If
                If found Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
End Namespace
