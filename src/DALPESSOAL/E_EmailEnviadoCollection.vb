' Narrows the loaded E_EmailEnviado rows in place by dropping rows that fail an Equals where
' clause, then returns the same list.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Controlled collection class for the E_EmailEnviado table.
''' </summary>
<Serializable()> _
Public Class E_EmailEnviadoCollection
    Inherits ActiveList(Of E_EmailEnviado, E_EmailEnviadoCollection)

#Region "Constructors"
    Public Sub New()
        MyBase.New()
    End Sub
#End Region

#Region "Filter Method"
    ''' <summary>
    ''' Changes this collection itself, not a copy, and returns Me so calls can be chained.
    ''' </summary>
    Public Function Filter() As E_EmailEnviadoCollection
        Dim i As Integer
        Dim row As E_EmailEnviado
        ' Walking from the end keeps the indexes of unvisited rows valid after a removal.
        For i = Me.Count - 1 To 0 Step -1
            row = Me(i)
            For Each whereClause As Where In wheres
                Dim shouldRemove As Boolean = False
                ' Matching ignores case, so a clause's column name may differ in casing from the
                ' property.
                Dim prop As Reflection.PropertyInfo = row.GetType.GetProperty(whereClause.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(row, Nothing)
                    Select Case whereClause.Comparison
                    Case Comparison.Equals
                        ' Two Nothing values count as equal here.
                        If Not Object.Equals(val, whereClause.ParameterValue) Then
                            shouldRemove = True
                        End If
                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(row)
                    ' Once the row is removed, its remaining clauses are skipped.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
#End Region

End Class
End Namespace
