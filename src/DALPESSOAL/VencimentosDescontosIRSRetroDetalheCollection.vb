' Narrows an in-memory list of records by the conditions already held in its inherited wheres,
' removing in place each record that fails an equality test and returning the same list.
#Region "Imports"
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Data.Common
Imports System.Linq
Imports System
Imports System.Xml.Serialization
#End Region

Namespace LorroTix.DALPESSOAL

    ''' <summary>
    ''' Strongly-typed collection for the VencimentosDescontosIRSRetroDetalhe class.
    ''' </summary>
    <Serializable()>
    Public Class VencimentosDescontosIRSRetroDetalheCollection
        Inherits ActiveList(Of VencimentosDescontosIRSRetroDetalhe, VencimentosDescontosIRSRetroDetalheCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As VencimentosDescontosIRSRetroDetalheCollection
            ' Walking from the end lets removal of item i leave the unvisited indexes unchanged.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As VencimentosDescontosIRSRetroDetalhe = Me(i)

                For Each _where As Where In Me.wheres
                    Dim remove As Boolean = False

                    ' Case is ignored, so column "NAME" matches a property Name.
                    Dim propertyInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(_where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                    If propertyInfo.CanRead Then
                        Dim value As Object = propertyInfo.GetValue(item, Nothing)
                        ' Only Equals is tested; other comparisons never remove a record.
                        ' Object.Equals also checks type, so a boxed Integer 5 fails against a
                        ' Long 5.
                        Select Case _where.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(value, _where.ParameterValue) Then
                                    remove = True
                                End If

                        End Select
                    End If

                    If remove Then
                        Me.Remove(item)
                        ' A removed record skips its remaining conditions.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class

End Namespace
