' Prunes an already loaded list of EscolaParalelismoPedagogico items in memory using the
' collection's Wheres. Filter walks the list from the end and reads each condition's column
' through a case-insensitive property lookup. It removes any item whose value differs from an
' Equals condition and returns the same instance.
Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.DataService

Namespace LorroTix.DALVENC

    '''<summary>
    '''A collection of EscolaParalelismoPedagogico objects.
    '''</summary>
    <Serializable()> _
    Public Class EscolaParalelismoPedagogicoCollection
        Inherits ActiveList(Of EscolaParalelismoPedagogico, EscolaParalelismoPedagogicoCollection)

        Public Function Filter() As EscolaParalelismoPedagogicoCollection
            ' Going backward keeps the indices not yet visited valid when Remove shifts items.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As EscolaParalelismoPedagogico = Me(i)

                For Each col As SubSonic.Where In Wheres
                    Dim remove As Boolean = False

                    Dim val As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    If val.CanRead Then
                        Dim testVal As Object = val.GetValue(item, Nothing)

                        ' Comparisons other than Equals leave the item in place.
                        Select Case col.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(testVal, col.ParameterValue) Then
                                    remove = True
                                End If
                        End Select

                        If remove Then
                            Me.Remove(item)
                            Exit For
                        End If
                    End If
                Next
            Next

            Return Me
        End Function
    End Class

End Namespace
