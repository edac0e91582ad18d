' Removes loaded SinistroNormalDetalhe items in place when they fail the list's where conditions,
' matched to properties by reflection.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Reflection
Imports SubSonic


Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the SinistroNormalDetalhe class.
''' </summary>
<Serializable()> _
Public Class SinistroNormalDetalheCollection
    Inherits ActiveList(Of SinistroNormalDetalhe, SinistroNormalDetalheCollection)

    Public Sub New()

    End Sub


    Public Function Filter() As SinistroNormalDetalheCollection

        ' Walks backwards so a removal does not shift items still to be checked.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As SinistroNormalDetalhe = Me(i)
            For Each Linq As Where In wheres
                Dim objVal As Object
                Dim compareVal As Object
                Dim remove As Boolean = False

                ' Lookup ignores case, so a condition on "pk_x" matches property Pk_X.
                Dim p As PropertyInfo = item.GetType.GetProperty(Linq.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If p.CanRead Then
                    objVal = p.GetValue(item, Nothing)

                    ' Only Equals conditions remove items. Object.Equals treats Integer 5 and Long
                    ' 5 as unequal.
                    Select Case Linq.Comparison
                        Case Comparison.Equals
                            compareVal = Linq.ParameterValue
                            If Not Object.Equals(objVal, compareVal) Then
                                remove = True
                            End If
                    End Select
                End If

                ' The first failed condition removes the item and skips the rest.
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
