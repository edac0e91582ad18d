Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Xml.Serialization
Imports SubSonic.DataService
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

    ''' <summary>
    ''' A collection Of RestricoesTurmaBloco objects.
    ''' </summary>
    <Serializable()> _
    Public Class RestricoesTurmaBlocoCollection
        Inherits ActiveList(Of RestricoesTurmaBloco, RestricoesTurmaBlocoCollection)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Removes items in place and returns the same collection. An item stays only if it equals
        ''' every Equals filter. Filters on unknown or unreadable properties, or with other
        ''' comparisons, remove nothing.
        ''' </summary>
        Public Function Filter() As RestricoesTurmaBlocoCollection

            ' Walking backwards means removing item i does not shift the items still to be
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1


                Dim item As RestricoesTurmaBloco = Me(i)

                ' Loop over each supplied Where clause.
                For Each Where As Where In Wheres

                    ' By default, each expression is false.
                    Dim expressionIsTrue As Boolean = False

                    ' Check for match based on ColumnName type
                    ' (Default is ColumnName.)
                    Dim property1 = item.[GetType]().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    ' if we have a property with this name, let's check it
                    If property1 IsNot Nothing AndAlso property1.CanRead Then

                        ' Get the property value from the collection's object.
                        Dim propertyValue As Object = property1.GetValue(item, Nothing)

                        ' Evaluate the Where clause based on its Comparison.
                        Select Case Where.Comparison
                            Case Comparison.Equals

                                If Not Object.Equals(propertyValue, Where.ParameterValue) Then
                                    expressionIsTrue = True
                                End If

                            Case Else
                        End Select
                    End If

                    ' If the exprssion is evaluated to true,
                    ' remove the item from the collection.
                    If expressionIsTrue Then
                        Me.Remove(item)
                        ' The item is already removed, so its remaining filters are skipped.
                        Exit For
                    End If
                Next
            Next

            Return Me

        End Function
    End Class

End Namespace
