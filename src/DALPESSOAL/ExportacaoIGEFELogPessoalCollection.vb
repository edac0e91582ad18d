' Filters an in-memory list of ExportacaoIGEFELogPessoal records against the list's stored Where
' conditions, removing in place each record whose matching property fails an Equals test and
' returning the same list.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Controller class for ExportacaoIGEFELogPessoal
    ''' </summary>
    <Serializable()> _
    Public Class ExportacaoIGEFELogPessoalCollection
        Inherits ActiveList(Of ExportacaoIGEFELogPessoal, ExportacaoIGEFELogPessoalCollection)

        Public Sub New()
        End Sub

        Public Function Filter() As ExportacaoIGEFELogPessoalCollection
            ' Walks backward so each removal leaves the indices still to visit unchanged.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim obj As ExportacaoIGEFELogPessoal = Me(i)
                For Each av As Where In wheres
                    Dim bRemove As Boolean = False
                    ' The Where column name must match a property name of the record, case ignored.
                    Dim val As System.Reflection.PropertyInfo = obj.GetType().GetProperty(av.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If val.CanRead Then
                        Dim testVal As Object = val.GetValue(obj, Nothing)
                        Select Case av.Comparison

                            Case SubSonic.Comparison.Equals

                                ' Only Equals is tested, with Object.Equals, so types must match
                                ' too: Integer 5 differs from Long 5. Other comparisons keep the
                                ' record.
                                If Not Object.Equals(testVal, av.ParameterValue) Then

                                    bRemove = True
                                End If

                        End Select
                    End If
                    If bRemove Then

                        Me.Remove(obj)
                        Exit For
                    End If

                Next

            Next
            Return Me

        End Function

    End Class

End Namespace
