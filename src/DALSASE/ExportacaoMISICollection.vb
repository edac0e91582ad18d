Option Strict Off

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
	''' <summary>
	''' Strongly-typed collection for the ExportacaoMISI class.
	''' </summary>
	<Serializable> _
	Public Class ExportacaoMISICollection
		Inherits ActiveList(Of ExportacaoMISI, ExportacaoMISICollection)
		Public Sub New()

		End Sub

		''' <summary>
		''' Flitrates the collection and removes the object that don't match the where's.
		''' </summary>
        ''' <returns>The collection itself. (friendly expression)</returns>
        Public Function Filter() As ExportacaoMISICollection
            ' Walks backwards so removing an item does not shift the items still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ExportacaoMISI = Me(i)
                For Each where As Where In wheres
                    Dim remove As Boolean = False
                    ' Each condition's ColumnName must name a public property of ExportacaoMISI.
                    Dim pValue As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pValue.CanRead Then
                        Dim value As Object = pValue.GetValue(item, Nothing)
                        Select Case where.Comparison
                            Case Comparison.Equals
                                ' Object.Equals needs matching types, so Integer 5 does not equal
                                ' Long 5.
                                If Not Object.Equals(value, where.ParameterValue) Then
                                    remove = True
                                End If
                            ' Any other comparison never removes an item.
                            Case Else
                                ' make sure you add a injection to the qicker class to extend the 
                                ' comparison operations 
                        End Select
                    End If

                    If remove Then
                        Me.Remove(item)
                        ' Stops at the first failed condition so an item is removed only once.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

	End Class
End Namespace
