' Holds a typed list of MatriculaAlunosRepetente records, and its Filter method narrows the loaded
' items in memory against the list's equality conditions, which it reads through reflection.
Option Strict On

Imports System
Imports System.Collections.Generic
Imports System.Data.Common
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Linq
Imports System.Reflection

Namespace LorroTix.DALENSINOBASICO
   ''' <summary>
   ''' Strongly-typed collection for the MatriculaAlunosRepetente class.
   ''' </summary>
   <Serializable()> _
   Public Class MatriculaAlunosRepetenteCollection
       Inherits ActiveList(Of MatriculaAlunosRepetente, MatriculaAlunosRepetenteCollection)
       Public Sub New()

       End Sub

      ''' <summary>
      ''' Removes each item whose named property differs from a where's value, ignores comparisons
      ''' other than Equals, and returns the same list.
      ''' </summary>
      Public Function Filter() As MatriculaAlunosRepetenteCollection
      ' Walks backwards, so removing an item never shifts items not yet visited.
      For i as Integer = Me.Count - 1 to 0 Step -1
         Dim item as MatriculaAlunosRepetente = Me(i)
         Dim remove as Boolean = false
         
         For Each where As SubSonic.Where In Me.wheres
            If (remove = True)
               Exit For
            End If

            If (where.Comparison = SubSonic.Comparison.Equals)
               
               ' Each where's ColumnName must match a public property name of the item.
               Dim pi As PropertyInfo = item.GetType().GetProperty(where.ColumnName)
               
               If pi.CanRead
                  Dim val As Object = pi.GetValue(item, Nothing)
                  
               Select case where.Comparison
               Case SubSonic.Comparison.Equals
               
                  ' Object.Equals needs matching types: a boxed Integer 5 compared with a Long 5
                  ' is unequal, so the item is removed.
                  If Not Object.Equals(val, where.ParameterValue)
                  remove = True
                  End If
               
               End Select
               End If
               
            End If
         Next

         If (remove = True)
            Me.Remove(item)
         End If
      Next
      return me
      End Function
    End Class

End Namespace
