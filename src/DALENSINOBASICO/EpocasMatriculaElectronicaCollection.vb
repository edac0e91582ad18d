' Holds a list of EpocasMatriculaElectronica records. Filter removes, in place, every item whose
' property fails an equality condition from the inherited wheres collection, finding each property
' by name through reflection.
Imports System.ComponentModel.DataAnnotations
Imports System.ComponentModel.DataAnnotations.Schema
Imports System.Data
Imports System.Linq
Imports SubSonic
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports System.Reflection

Namespace LorroTix.DALENSINOBASICO
''' <summary>
'''The Read-only Collection of EpocasMatriculaElectronicum
'''</summary>
<Serializable()>
Public Class EpocasMatriculaElectronicaCollection
    Inherits ActiveList(Of EpocasMatriculaElectronica, EpocasMatriculaElectronicaCollection)

#Region " Filter "
    ''' <summary>
    ''' Executes the collection to a List
    ''' </summary>
    ''' <remarks></remarks>
    Public Function Filter() As EpocasMatriculaElectronicaCollection
        ' Walks from the end, so removing an item does not shift the positions of items not yet
        ' visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As EpocasMatriculaElectronica = Me(i)
            For Each w As Where In wheres
                Dim remove As Boolean = False

                ' The property is found by the condition's column name, and GetProperty ignores
                ' case here.
                Dim prop As PropertyInfo = item.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(item, Nothing)
                    ' Only Equals conditions can remove an item; conditions with any other
                    ' comparison are passed over.
                    Select Case w.Comparison
                        Case Comparison.Equals
                            ' Object.Equals also compares runtime types, so an Integer 5 property
                            ' does not match a Long 5 parameter.
                            If Not Object.Equals(val, w.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Stops after the first failing condition because the item is already gone.
                    Exit For
                End If
            Next
        Next

        ' Returns the same instance, now reduced, not a filtered copy.
        Return Me
    End Function
#End Region

End Class
End Namespace
