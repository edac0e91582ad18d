' Filters a SubSonic active list of OfertaAlunoCreche records in place, removing each record whose
' property values fail the equality conditions held in wheres.
#Region "Imports"

Imports System
Imports SubSonic
Imports System.Data
Imports SubSonic.DataService
Imports SubSonic.Utilities


#End Region

Namespace LorroTix.DALENSINOBASICO

    <Serializable()> _
    Public Class OfertaAlunoCrecheCollection
        Inherits ActiveList(Of OfertaAlunoCreche, OfertaAlunoCrecheCollection)
        Public Sub New()
        End Sub

        Public Overloads Function Filter() As OfertaAlunoCrecheCollection
            ' Walks backwards so that removing an item does not shift the indexes still to be
            ' visited; with Count 3, i runs 2, 1, 0.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As OfertaAlunoCreche = Me(i)


                For Each Where As Where In wheres
                    Dim remove As Boolean = False

                    ' Each condition's column name is looked up by reflection as a property name
                    ' on the item.
                    Dim _property As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(Where.ColumnName)

                    If _property.CanRead Then
                        Dim Value As Object = _property.GetValue(item, Nothing)
                        ' Only Equals conditions can remove an item; any other comparison keeps
                        ' it.
                        Select Case Where.Comparison
                            Case SubSonic.Comparison.Equals
                                If (Not Object.Equals(Value, Where.ParameterValue)) Then
                                    remove = True
                                End If
                        End Select
                    Else

                        'do nothing for now
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' One failing condition is enough, so the remaining conditions are
                        ' skipped.
                        Exit For
                    End If
                Next
            Next
            ' Returns the same instance, now reduced, so calls can be chained.
            Return Me
        End Function

    End Class

End Namespace
