' Typed SubSonic list of AtividadesMeta records with an in-memory Filter that drops items failing
' the list's stored where conditions. Filter reads each condition's column through reflection and
' supports only equality tests.
Imports System
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.DataService

Namespace LorroTix.DALENSINOBASICO
    '''<summary>
    ''' Strongly-typed collection for the AtividadesMeta class.
    ''' </summary>
    <Serializable()> _
    Public Class AtividadesMetaCollection
        Inherits ActiveList(Of AtividadesMeta, AtividadesMetaCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As AtividadesMetaCollection
            ' Walks backward so removing the current item does not shift the items still to be
            ' visited.
            For i As Int32 = Me.Count - 1 To 0 Step -1
                Dim item As AtividadesMeta = Me(i)

                For Each whereItem As Where In Me.wheres
                    Dim found As Boolean = False

                    ' Finds the property case-insensitively, so the condition's column name need
                    ' not match the property's letter case.
                    Dim property_ As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(whereItem.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If property_.CanRead Then
                        Dim val As Object = property_.GetValue(item, Nothing)
                        Select Case whereItem.Comparison
                            Case Comparison.Equals
                                ' Equal values keep the item; any other value sets found, which
                                ' marks it for removal.
                                If Object.Equals(val, whereItem.ParameterValue) Then

                                Else
                                    found = True
                                End If

                                Exit Select
                        End Select
                    End If

                    If found Then
                        Me.Remove(item)
                        ' Once removed, the item's remaining conditions are skipped.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class

End Namespace
