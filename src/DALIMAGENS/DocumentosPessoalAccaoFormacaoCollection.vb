' A typed list of DocumentosPessoalAccaoFormacao records that can trim itself in memory against
' the where conditions held by its SubSonic ActiveList base, without a database query.
#Region " Option Compares and imports"

Imports SubSonic
Imports SubSonic.DataService


Namespace LorroTix.DALIMAGENS
#End Region

    '''<summary>
    ''' Strongly-typed collection for the DocumentosPessoalAccaoFormacao class.
    ''' </summary>
    <Serializable()> _
    Public Class DocumentosPessoalAccaoFormacaoCollection
        Inherits ActiveList(Of DocumentosPessoalAccaoFormacao, DocumentosPessoalAccaoFormacaoCollection)
        Public Sub New()

        End Sub


#Region "Use for filtering without hitting the DB"

        ''' <summary>
        ''' Walks backwards so that Remove does not shift items still to be visited. Each
        ''' condition's column is looked up as a public property, ignoring case, and only Equals
        ''' comparisons can drop an item. An item is removed at its first mismatch, and its
        ''' remaining conditions are skipped. The list itself is changed and then returned.
        ''' </summary>
        Public Function Filter() As DocumentosPessoalAccaoFormacaoCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As DocumentosPessoalAccaoFormacao = Me(i)
                For Each condition As Where In wheres
                    Dim removeItem As Boolean = False
                    Dim pInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(condition.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    If pInfo.CanRead Then
                        Dim val As Object = pInfo.GetValue(item, Nothing)
                        Select Case condition.Comparison

                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, condition.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select

                    End If

                    If removeItem Then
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
