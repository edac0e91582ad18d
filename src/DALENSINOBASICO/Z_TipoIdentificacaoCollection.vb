' Defines a list of Z_TipoIdentificacao records whose Filter trims the loaded items in place,
' keeping only those whose properties equal every Equals condition in the list's wheres. Items are
' visited from the end backward so removals do not disturb the indexes still to be visited.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the Z_TipoIdentificacao class.
	''' </summary>
    <Serializable()> _
	Public Class Z_TipoIdentificacaoCollection
        Inherits ActiveList(Of Z_TipoIdentificacao, Z_TipoIdentificacaoCollection)

        Public Sub New()
        End Sub

		Public Function Filter() As Z_TipoIdentificacaoCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim o As Z_TipoIdentificacao = Me(i)
                For Each w As SubSonic.Where In Me.wheres
                    Dim remove As Boolean = False
                    ' Uses the default lookup, which is case-sensitive, so a condition's column
                    ' name must match a public property name exactly.
                    Dim pi As System.Reflection.PropertyInfo = o.GetType().GetProperty(w.ColumnName)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(o, Nothing)
                        Select Case w.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Only Equals conditions are tested; an item under any other
                                ' comparison stays in the list.
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(o)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class
	
End Namespace
