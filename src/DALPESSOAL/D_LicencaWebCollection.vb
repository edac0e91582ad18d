' Holds a typed list of D_LicencaWeb records and adds Filter, which prunes the list in place
' against the collection's where conditions, reading each condition's column through reflection by
' case-insensitive property name and returning the same instance.
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.DataService
Imports System.Collections.Generic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the D_LicencaWeb class.
''' </summary>
<Serializable()> _
Public Class D_LicencaWebCollection
    Inherits ActiveList(Of D_LicencaWeb, D_LicencaWebCollection)
    Public Sub New()
    End Sub

#Region " Custom Methods "


    Public Function Filter() As D_LicencaWebCollection

        ' Walks from the last index down so that removing an item never shifts positions still to
        ' be visited.
        For index As Integer = Me.Count - 1 To 0 Step -1

            Dim item = Me(index)
            For Each where As Where In wheres
                Dim found As Boolean = False

                Dim prop = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                If prop.CanRead() Then

                    Dim val As Object = prop.GetValue(item, Nothing)

                    ' Only Equals conditions remove items; an item is dropped at the first
                    ' condition its value does not equal.
                    Select Case where.Comparison
                        Case Comparison.Equals

                            If Not Object.Equals(val, where.ParameterValue) Then
                                found = True
                            End If
                    End Select

                End If

                If found Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next

        Return Me

    End Function


#End Region
End Class

End Namespace
