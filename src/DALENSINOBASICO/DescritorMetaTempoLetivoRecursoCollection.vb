' Typed SubSonic list of DescritorMetaTempoLetivoRecurso records, with Filter removing loaded
' items that fail the list's equality conditions.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports ServiceStack.DataAnnotations


Namespace LorroTix.DALENSINOBASICO

    ''' <summary>
    ''' Strongly-typed collection for the DescritorMetaTempoLetivoRecurso class
    ''' </summary>
    <System.Serializable()> _
    Public Class DescritorMetaTempoLetivoRecursoCollection
        Inherits ActiveList(Of DescritorMetaTempoLetivoRecurso, DescritorMetaTempoLetivoRecursoCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As DescritorMetaTempoLetivoRecursoCollection
            ' Walks backwards so that removing item i never shifts items that have not yet been
            ' visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As DescritorMetaTempoLetivoRecurso = Me(i)
                For Each colname As [SubSonic].Where In wheres
                    Dim bRemove As Boolean = False
                    ' The property is matched to the condition's column name ignoring case.
                    Dim pi As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(colname.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Only Equals conditions remove items; any other comparison keeps them.
                        ' Example: with a condition column = 3 over items holding 3 and 5, the
                        ' item holding 5 is removed.
                        Select Case colname.Comparison
                            Case [SubSonic].Comparison.Equals
                                If Not Object.Equals(val, colname.ParameterValue) Then
                                    bRemove = True
                                End If
                                Exit Select
                        End Select
                    End If
                    If bRemove Then
                        Me.Remove(item)
                        ' One failed condition is enough, so the loop exits before the item could
                        ' be removed twice.
                        Exit For
                    End If
                Next
            Next
            ' Returns this same collection, filtered in place.
            Return Me
        End Function

    End Class
End Namespace
