' Defines a list type of PropostaDeApoio records whose Filter prunes the loaded list in memory
' against its where clauses and returns the same list, changed.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Reflection

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' a strongly-typed collection of PropostaDeApoio objects
''' </summary>
<Serializable()> _
Public Class PropostaDeApoioCollection
    Inherits ActiveList(Of PropostaDeApoio, PropostaDeApoioCollection)
Public Sub New()
End Sub
    Public Function Filter() as PropostaDeApoioCollection

        for i as Integer = Me.Count - 1 To 0 Step - 1
            Dim item As PropostaDeApoio = Me(i)

            For Each w As Where in wheres
                Dim match As Boolean = False
                ' The property lookup is case-sensitive, so a clause's column name must match the
                ' property name exactly. A record is kept only when every Equals clause holds.
                Dim p as PropertyInfo = item.GetType().GetProperty(w.ColumnName)
                if p.CanRead Then		
                    Dim val As Object = p.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case Comparison.Equals
                          If Object.Equals(val, w.ParameterValue) = False Then
                            match = True
                          End If
                    End Select
                End If

                if(match) then
                   Me.Remove(item)
                   Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class
End Namespace
