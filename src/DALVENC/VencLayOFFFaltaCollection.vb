' Holds a typed list of VencLayOFFFalta records and can prune it in memory against the Where
' conditions gathered in the inherited wheres list.
Option Strict On
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization
Imports System.Web.HttpContext

Namespace LorroTix.DALVENC
	''' <summary>
    ''' Strongly-typed collection for the VencLayOFFFalta class.
    ''' </summary>
    <Serializable()> _
	Public Class VencLayOFFFaltaCollection
        Inherits ActiveList(Of VencLayOFFFalta, VencLayOFFFaltaCollection)
		Public Sub New()
		End Sub
		
		 ''' <summary>
		 ''' Walks from the last item down, so a removal never shifts unvisited items. Properties
		 ''' are matched to column names ignoring case, and only Equals conditions are checked. An
		 ''' item goes at its first mismatch. Object.Equals also requires matching types, so Integer
		 ''' 1 never equals String "1".
		 ''' </summary>
		 Public Function Filter() As VencLayOFFFaltaCollection 
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As VencLayOFFFalta = Me(i)
                For Each wh As Where In wheres
                    Dim remove as Boolean = false
                    Dim property1 As System.Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If property1.CanRead Then
                        Dim propValue As Object = property1.GetValue(item, Nothing)
                        Select Case wh.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(propValue, wh.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
	End Class
End Namespace
