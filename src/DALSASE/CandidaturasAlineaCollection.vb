' Wraps loaded S_CandidaturasAlinea rows in a SubSonic ActiveList and adds an in-memory Filter
' that drops rows failing the list's Where conditions.
#Region "   Using directives "

Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Common
Imports System.Reflection

Imports SubSonic

#End Region


Namespace LorroTix.DALSASE
    '''<summary>
    ''' A class which represents the S_CandidaturasAlinea table in the GalmelioGallerex Schema.
    ''' </summary>
    <Serializable()> _
    Public Class CandidaturasAlineaCollection
        Inherits ActiveList(Of CandidaturasAlinea, CandidaturasAlineaCollection)

        ''' <summary>
        ''' Walks from the last index down so Remove does not disturb positions still to be visited,
        ''' matches each condition to a property by case-insensitive reflection, removes the row on
        ''' its first failed Equals test, and returns the same, now smaller, instance.
        ''' </summary>
        Public Function Filter() As CandidaturasAlineaCollection

            For i As Integer = Me.Count - 1 To 0 Step -1

                Dim item As CandidaturasAlinea = Me(i)

                For Each w As Where In Me.wheres
                    Dim remove As Boolean = False
                    Dim prop As PropertyInfo = item.GetType().GetProperty(w.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)

                        Select Case w.Comparison

                            Case Comparison.Equals
                                If Object.Equals(val, w.ParameterValue) = False Then
                                    remove = True
                                End If
                                Exit Select


                        End Select
                    End If


                    If remove = True Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next

            Next
            Return Me
        End Function
    End Class

End Namespace
