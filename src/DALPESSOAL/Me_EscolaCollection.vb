' Strongly typed list of Me_Escola records. Its Filter trims the items already loaded, keeping
' only those whose property matches every Equals condition in the base list's wheres. Each
' property is found by a case-insensitive match on the condition's column name.
Option Strict Off
Option Explicit On
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the Me_Escola class.
	''' </summary>
    <Serializable()> _
	Public Class Me_EscolaCollection
        Inherits ActiveList(Of Me_Escola, Me_EscolaCollection)

#Region " RBA Filter "

        Public Function Filter() As Me_EscolaCollection
            ' Iterates from the end so that removing an item leaves the indices still to be
            ' visited unchanged.
            Dim i As Integer = Me.Count - 1
            Dim item As Me_Escola
            Do While i >= 0
                item = Me(i)

                For Each w As Where In wheres
                    Dim removeItem As Boolean = False
                    Dim p As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    If p.CanRead Then
                        Dim propValue As Object = p.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case Comparison.Equals
                                ' Object.Equals needs matching types, so an Integer value and a
                                ' String parameter with the same digits count as different, and
                                ' the item is removed.
                                If Not (Object.Equals(propValue, w.ParameterValue)) Then
                                    removeItem = True
                                End If
                                Exit Select
                        End Select
                    End If

                    If removeItem Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next

                i -= 1
            Loop

            Return Me 'makes it chainable
        End Function


#End Region

	End Class

End Namespace
