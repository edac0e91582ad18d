' A typed SubSonic list of ProdutoArmazem records with an in-memory Filter that removes loaded
' items that fail the list's where conditions.
Imports SubSonic

Namespace LorroTix.DALSASE
    <Serializable()> _
    Public Class ProdutoArmazemCollection
        Inherits ActiveList(Of ProdutoArmazem, ProdutoArmazemCollection)
        Public Sub New()

        End Sub
        ''' <summary>
        ''' Walks the list from the end so that removals do not shift items still to be visited.
        ''' Each condition's column is matched to a property by name, ignoring case. Only Equals
        ''' conditions are checked, and an item is removed when its value differs from the
        ''' condition's value. The same list is returned.
        ''' </summary>
        Public Function Filter() As ProdutoArmazemCollection

            For index As Integer = Me.Count - 1 To 0 Step -1
                Dim _Struct As ProdutoArmazem = Me(index)
                For Each _Where As Where In wheres
                    Dim _isMatch As Boolean = False
                    ' Use Reflection to get the property on the object
                    Dim prop = _Struct.[GetType]().GetProperty(_Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim val = prop.GetValue(_Struct, Nothing)
                        Select Case _Where.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, _Where.ParameterValue) Then
                                    _isMatch = True
                                End If
                        End Select
                    End If
                    If _isMatch Then
                        Me.Remove(_Struct)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class
End Namespace
