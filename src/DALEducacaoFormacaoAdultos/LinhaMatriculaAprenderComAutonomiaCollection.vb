' Declares a typed SubSonic collection of LinhaMatriculaAprenderComAutonomia records whose Filter
' trims the items it already holds against the Equals conditions in its wheres list, in memory.
Imports System.ComponentModel.DataAnnotations
Imports System.ComponentModel.DataAnnotations.Schema

Imports InovarMais.Core.Enums
Imports InovarMais.Avaliacoes.Archive.Classes
Imports Newtonsoft.Json
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Imports InovarMais.Core.Avaliacoes.Models
Imports InovarMais.Avaliacoes.Layout.Classes


Namespace LorroTix.DALEducacaoFormacaoAdultos
    ''' <summary>
    ''' Strongly-typed collection for the LinhaMatriculaAprenderComAutonomia class.
    ''' </summary>
    <Serializable()> _
    Public Class LinhaMatriculaAprenderComAutonomiaCollection
        Inherits SubSonic.ActiveList(Of LinhaMatriculaAprenderComAutonomia, LinhaMatriculaAprenderComAutonomiaCollection)
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Removes, in place, each item whose property, found by the condition's ColumnName, is not
        ''' Object.Equals to the condition value. It walks backwards so removals keep unvisited
        ''' indexes valid, and conditions with other comparison kinds remove nothing.
        ''' </summary>
        Public Function Filter() As LinhaMatriculaAprenderComAutonomiaCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As LinhaMatriculaAprenderComAutonomia = Me(i)
                For Each where As SubSonic.Where In wheres
                    Dim remove As Boolean = False
                    Dim prop As Reflection.PropertyInfo = item.GetType.GetProperty(where.ColumnName)
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(item, Nothing)
                        Select Case where.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(val, where.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class

End Namespace
