' SubSonic active list of FolhasVencimentosLOG records, with a Filter method that removes, in
' memory, any item failing the list's stored where conditions. Filter reads each condition's
' column by reflection and returns the same list.
Imports System.Data.SqlTypes
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL

    <Serializable()> _
  Public Class FolhasVencimentosLOGCollection
        Inherits ActiveList(Of FolhasVencimentosLOG, FolhasVencimentosLOGCollection)


        Public Sub New()
        End Sub

        Public Function Filter() As FolhasVencimentosLOGCollection
            ' Walks backwards so a removal never shifts the indexes still to visit; with 3 items,
            ' removing index 2 leaves 0 and 1 in place.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As FolhasVencimentosLOG = Me(i)
                For Each Where As Where In Me.wheres
                    Dim remove As Boolean = False
                    Dim property1 As System.Reflection.PropertyInfo = item.GetType.GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If property1.CanRead Then
                        Dim value As Object = property1.GetValue(item, Nothing)
                        ' Only Equals comparisons can mark an item for removal; any other
                        ' comparison keeps it.
                        Select Case Where.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(value, Where.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' One failed condition is enough, so the item's remaining conditions are
                        ' skipped.
                        Exit For
                    End If
                Next
            Next

            ' Returns Me rather than a copy, so the caller's list itself has been trimmed.
            Return Me
        End Function

    End Class

End Namespace
