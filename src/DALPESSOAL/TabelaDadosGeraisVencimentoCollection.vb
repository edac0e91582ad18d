' Filters a loaded list of TabelaDadosGeraisVencimento records in place, removing each item whose
' property, named by a stored condition, does not equal that condition's value, and returns the
' same list.
Imports System 
Imports System.Collections.Generic 
Imports System.Data 
#If Not SubSonic_DisableSystemXml
Imports System.Xml.Serialization 
#End If
Imports System.ComponentModel.DataAnnotations 
Imports SubSonic.Schema 
Imports SubSonic.DataService 
Imports SubSonic.SqlGeneration.Schema 
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Strongly-typed collection for the TabelaDadosGeraisVencimento class.
    ''' </summary>
    <Serializable()>
    Public Class TabelaDadosGeraisVencimentoCollection
        Inherits ActiveList(Of TabelaDadosGeraisVencimento, TabelaDadosGeraisVencimentoCollection)

        Public Function Filter() As TabelaDadosGeraisVencimentoCollection
            ' Walks from the last index down, so removing an item never shifts the items still to
            ' be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As TabelaDadosGeraisVencimento = Me(i)
                For Each where As Where In Me.wheres
                    Dim remove As Boolean = False
                    ' Finds the public instance property named by the condition's column name,
                    ' ignoring case.
                    Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)
                        ' Only an Equals comparison can remove an item; any other comparison keeps
                        ' it.
                        Select Case where.Comparison
                            Case Comparison.Equals
                                If Not Object.Equals(val, where.ParameterValue) Then
                                    remove = True
                                End If

                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' Once one condition removes the item, its remaining conditions are
                        ' skipped.
                        Exit For
                    End If
                Next where
            Next
            Return Me
        End Function


    End Class
End Namespace
