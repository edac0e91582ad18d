' Holds a list of Mod3DRE records loaded through SubSonic and can apply the list's stored Where
' clauses again in memory, dropping items that fail them.
Imports SubSonic

Namespace LorroTix.DALSASE
    <Serializable()> _
    Public Class Mod3DRECollection
        Inherits ActiveList(Of Mod3DRE, Mod3DRECollection)

        Public Sub New()
        End Sub

        Public Function Filter() As Mod3DRECollection
            ' Walks backwards so that removing an item does not shift the indexes still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Mod3DRE = Me(i)
                For Each Where As SubSonic.Where In Me.wheres
                    Dim removeItem As Boolean = False
                    ' The property is matched by name, ignoring case.
                    Dim prop As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)
                        ' Only equality is tested, and a Where with any other comparison never
                        ' removes an item. For example, a Where on a column equal to 5 removes
                        ' each item whose matching property reads anything but 5.
                        Select Case Where.Comparison

                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, Where.ParameterValue) Then
                                removeItem = True
                            End If
                            Exit Select
                        End Select
                    End If

                    If removeItem Then
                        Me.Remove(item)
                        ' Once removed, the item is not checked against the remaining Where
                        ' clauses.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class

End Namespace
