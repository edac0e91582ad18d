Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.Query

Namespace LorroTix.DALENSINOBASICO


	''' <summary>
	''' Strongly-typed collection for the ParametroCurriculoModulo class.
	''' </summary>
	<Serializable()> _
	Partial Public Class ParametroCurriculoModuloCollection
		Inherits ActiveList(Of ParametroCurriculoModulo, ParametroCurriculoModuloCollection)
		Public Sub New()
		
		End Sub
		
		''' <summary>
		''' Removes every item that fails any Equals condition in wheres, and returns this same
		''' instance. Other comparison kinds never remove anything.
		''' </summary>
		Public Function Filter() As ParametroCurriculoModuloCollection
		
	        ' The loop runs backwards, so removing an item does not shift the indices still to be
	        ' visited.
	        for i As Integer = Me.Count - 1 To 0 Step -1
	            Dim item as ParametroCurriculoModulo = Me(i)
	            For Each w As Where in wheres
				    Dim remove as boolean = False
					' Each ColumnName must name a public property of ParametroCurriculoModulo.
					' Otherwise prop is Nothing and the next line throws.
					Dim prop As System.Reflection.PropertyInfo = item.GetType.GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
				    If prop.CanRead Then
						Dim val = prop.GetValue(item, Nothing)
		                Select Case w.Comparison
						Case Comparison.Equals
		                    ' Boxed Equals is type-strict. For example, an Integer 5 does not
		                    ' equal a Long 5, so that item is removed. A null property value
		                    ' equals only a null parameter value.
		                    If Not Object.Equals(val, w.ParameterValue) Then
							    remove = True
                            End If
		                End Select
                    End If
                    If remove Then
			            Me.Remove(item)
			            ' The loop stops at the first failing condition, so an item is removed
			            ' only once.
			            Exit For
                    End If
                Next
            Next
            Return Me
            
        End Function
	End Class
End Namespace
