Option Strict Off

Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the ExameTransicaoAluno class.
	''' </summary>
    <Serializable()> _
	Public Class ExameTransicaoAlunoCollection
        Inherits ActiveList(Of ExameTransicaoAluno, ExameTransicaoAlunoCollection)
		Public Sub New()
		End Sub
		
		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>ExameTransicaoAlunoCollection</returns>
		Public Function Filter() As ExameTransicaoAlunoCollection
            ' Walks backward so removals never shift indexes still to visit. An item is dropped
            ' when any Equals criterion fails, compared with Object.Equals against the property
            ' named by the criterion, ignoring case.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ExameTransicaoAluno = Me(i)
                For Each colWhere As SubSonic.Where In Me.wheres
                    Dim isMatch As Boolean = False
                    Dim pi As PropertyInfo = item.GetType().GetProperty(colWhere.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        Select Case colWhere.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not System.Object.Equals(val, colWhere.ParameterValue) Then
                                    isMatch = True
                                End If
                        End Select
                    End If
                    If isMatch Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returns the same instance, filtered in place.
            Return Me
        End Function
		
	End Class
	
End Namespace
