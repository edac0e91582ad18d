#Region "Imports"

Imports SubSonic
#End Region

Namespace LorroTix.DALIMAGENS


#Region ""

''' <summary>
    ''' Strongly-typed collection for the FicheirosEquipaPedagogicaActa class.
    ''' </summary>
    <Serializable()> _
    Public Class FicheirosEquipaPedagogicaActaCollection
        Inherits ActiveList(Of FicheirosEquipaPedagogicaActa, FicheirosEquipaPedagogicaActaCollection)
        Public Sub New()
        End Sub

#Region "Convenience Methods"

        ''' <summary>
        ''' Designed only to be used to return items from a RecordList after it's been
        ''' filtered. Will not work as it normally should with a database-bound collection.
        ''' USE AT YOUR OWN RISK!
        ''' </summary>
        ''' <returns>A FicheirosEquipaPedagogicaActa Collection</returns>
        Public Function Filter() As FicheirosEquipaPedagogicaActaCollection
            ' Walks the list backward because matching items are removed in place. A forward loop
            ' would skip the element after each removal.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim obj As FicheirosEquipaPedagogicaActa = Me(i)
                ' An item is removed as soon as one Equals condition does not match its property
                ' value. Other comparison types never cause removal.
                For Each colvalue As Where In wheres
                    Dim found As Boolean = False
                    ' The column name is used as a property name, so the two must be spelled
                    ' alike.
                    Dim pi As System.Reflection.PropertyInfo = obj.GetType().GetProperty(colvalue.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(obj, Nothing)
                        Select Case colvalue.Comparison

                            Case Comparison.Equals
                                If Not Object.Equals(val, colvalue.ParameterValue) Then
                                    found = True
                                End If
                        End Select
                    End If

                    If found Then
                        Me.Remove(obj)
                        Exit For
                    End If
                Next colvalue
            Next i
            ' Returns this same list after trimming it, not a copy.
            Return Me
        End Function
#End Region
    End Class


#End Region

End Namespace
