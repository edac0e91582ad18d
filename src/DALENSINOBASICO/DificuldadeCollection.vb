' Holds a list of Dificuldade records and can prune it in memory against the where clauses the
' list carries.
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
	#Region " DificuldadeCollection "
	<Serializable> _
	Public Class DificuldadeCollection
		Inherits ActiveList(Of Dificuldade, DificuldadeCollection)
		Public Sub New()
		End Sub
		
        Public Function Filter() As DificuldadeCollection
            ' Walks backwards so that removing an item never shifts an element not yet visited.
            For i As Integer = Me.Count- 1 To 0 Step - 1
                Dim item As Dificuldade = Me(i)
                For Each Where As Where In Me.wheres 
                    Dim remove as Boolean = False
                    ' Matches each clause's column name to a public instance property, ignoring
                    ' case.
                    Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)
                        ' Only Equals clauses can remove an item; other comparison kinds leave it
                        ' in place.
                        Select Case Where.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, Where.ParameterValue) Then remove = True
                            Exit Select
                        End Select
                    End If
                    ' One failing clause is enough to drop the item, so the clauses combine as an
                    ' AND.
                    If remove
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returns this same, now shortened collection rather than a copy.
            Return Me
        End Function

	End Class
	#End Region

End Namespace
