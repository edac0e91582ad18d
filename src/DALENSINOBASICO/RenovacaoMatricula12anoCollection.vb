' Narrows a SubSonic ActiveList of RenovacaoMatricula12ano records in place, matching each stored
' Where condition's column name to a record property by reflection.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
<Serializable()>
Public Class RenovacaoMatricula12anoCollection
    Inherits ActiveList(Of RenovacaoMatricula12ano, RenovacaoMatricula12anoCollection)
    Public Sub New()
    End Sub

    Public Function Filter() As RenovacaoMatricula12anoCollection
        ' Iterating from the last index means removing an item never shifts the items not yet
        ' visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim RenovacaoMatricula12ano As RenovacaoMatricula12ano = Me(i)
                For Each w As Where In wheres
                    Dim remove As Boolean = False
                    ' The lookup ignores case, so a column named matricula matches a property
                    ' named Matricula.
                    Dim _prop As System.Reflection.PropertyInfo = RenovacaoMatricula12ano.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If _prop.CanRead Then
                        Dim _val As Object = _prop.GetValue(RenovacaoMatricula12ano, Nothing)
                        ' Only Equals conditions can remove an item; other comparisons keep it.
                        Select Case w.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(_val, w.ParameterValue) Then
                                    remove = True
                                End If
                                Exit Select
                        End Select
                    End If
                    If remove Then
                        Me.Remove(RenovacaoMatricula12ano)
                        ' One failed condition is enough, so the remaining conditions are skipped.
                        Exit For
                    End If
                Next
        Next
        ' Returns this same, now reduced, instance rather than a copy.
        Return Me
    End Function

End Class
End Namespace
