' Holds FicheirosPortfolioAluno records that can be narrowed in memory against the where clauses
' kept by the SubSonic list base class.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization
Imports System.Web

Namespace LorroTix.DALIMAGENS

<Serializable()> _
Public Class FicheirosPortfolioAlunoCollection
   Inherits ActiveList(Of FicheirosPortfolioAluno, FicheirosPortfolioAlunoCollection)
   Public Sub New()
   End Sub
   
   Public Function Filter() As FicheirosPortfolioAlunoCollection
        ' Walks backwards so removing an item does not shift the indexes still to be visited.
        for i as Integer = Me.Count - 1 To 0 Step -1
            Dim item as FicheirosPortfolioAluno = Me(i)
                  
            For Each whereItem As SubSonic.Where In wheres
                Dim shouldRemove as Boolean = false
                
                ' Each clause's column name is matched to a public property ignoring case, e.g.
                ' "nome" finds Nome.
                Dim pi as System.Reflection.PropertyInfo = item.GetType.GetProperty(whereItem.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    ' Only equality clauses remove items; any other comparison leaves the item in
                    ' place.
                    Select Case whereItem.Comparison
                    Case Comparison.Equals
                        If Not Object.Equals(val, whereItem.ParameterValue) Then
                            shouldRemove = true
                        End If
                    End Select
                End If
                
                If shouldRemove Then
                    Me.Remove(item)
                    ' Once an item is removed, its remaining clauses are skipped. The list itself
                    ' is changed and returned, not a copy.
                    Exit For
                End If
            Next
        Next
        Return Me
   End Function
   
End Class

End Namespace
