Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations


Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Strongly-typed collection for the FolhasVencimentosDescricao class.
    ''' </summary>
    <Serializable()> _
    Public Class FolhasVencimentosDescricaoCollection
        Inherits ActiveList(Of FolhasVencimentosDescricao, FolhasVencimentosDescricaoCollection)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>FolhasVencimentosDescricaoCollection</returns>
        Public Function Filter() As FolhasVencimentosDescricaoCollection
            ' The loop walks backward so a removal leaves lower indexes in place; the collection
            ' is changed and returned, not copied.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As FolhasVencimentosDescricao = Me(i)
                ' Conditions combine as AND, and only Comparison.Equals removes items. ColumnName
                ' must be a property name, matched ignoring case.
                For Each w As Where In wheres
                    Dim remove As Boolean = False
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, w.ParameterValue) Then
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
