' Typed SubSonic list of PessoalDesconto records with an in-place Filter. Filter drops items that
' fail the list's where conditions by reading each condition's column through a property of the
' same name, found by reflection.
Option Strict On
Imports System
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Data.OleDb


Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Strongly-typed collection for the PessoalDesconto class.
    ''' </summary>
    <Serializable()> _
    Public Class PessoalDescontoCollection
        Inherits ActiveList(Of PessoalDesconto, PessoalDescontoCollection)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Walks the list backwards so removing an item leaves the positions still to visit
        ''' unchanged. Only Equals conditions are tested, and any other comparison keeps the item.
        ''' Property names match case-insensitively. It returns the same list, already changed.
        ''' </summary>
        Public Function Filter() As PessoalDescontoCollection
            'percorrer a lista da base tirando os itens que não se enquadram.
            For I As Integer = Me.Count - 1 To 0 Step -1
                Dim item As PessoalDesconto = Me(I)
                For Each column As Where In wheres
                    Dim isMatch As Boolean = False
                    Dim prop = item.GetType().GetProperty(column.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If (prop.CanRead()) Then
                        Dim propValue = prop.GetValue(item, Nothing)
                        Select Case (column.Comparison)
                            Case Comparison.Equals
                                ' case-sensitive equal comparison
                                If (Not Object.Equals(propValue, column.ParameterValue)) Then
                                    ' Here a match means the item fails the condition, so it will
                                    ' be removed.
                                    isMatch = True
                                End If
                            Case Else
                        End Select
                    End If

                    If (isMatch) Then
                        Me.Remove(item)
                        ' One failed condition is enough to drop the item, so the remaining
                        ' conditions are skipped.
                        Exit For
                    End If
                Next
            Next

            Return Me
        End Function
    End Class

End Namespace
