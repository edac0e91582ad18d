' Holds a list of VencimentosAnoMesActivo records and prunes it in place against the list's Where
' conditions. Each condition's column is matched to a record property by reflection.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic


  
Namespace LorroTix.DALPESSOAL
<Serializable()> _
Partial Public Class VencimentosAnoMesActivoCollection
    Inherits ActiveList(Of VencimentosAnoMesActivo, VencimentosAnoMesActivoCollection)
    Public Sub New()

    End Sub

    Public Function Filter() As VencimentosAnoMesActivoCollection
        Dim lastIndex As Integer = Me.Count - 1
        Dim index As Integer
        Dim item As VencimentosAnoMesActivo
        ' Walking from the last index down means a removal shifts only items already checked.
        For index = lastIndex To 0 Step -1
            item = Me(index)
            For Each w As SubSonic.Where In wheres
                Dim shouldRemove As Boolean = False
                ' Column names match public instance properties regardless of case.
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    ' Only Equals conditions are tested, so any other comparison keeps the item.
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            If Not Object.Equals(val, w.ParameterValue) Then
                                shouldRemove = True
                            End If
                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(item)
                    ' Leaving after a removal stops later conditions from acting on an item
                    ' already gone.
                    Exit For
                End If
            Next
        Next
        ' Returns this same pruned instance, not a copy.
        Return Me
    End Function

    #Region ".ctors and Default Settings"

    

    #End Region
    
    #Region "Foreign Key Collections"
    

    #End Region

    #Region "Array Like Functionality"
    
    #End Region

    #Region "ICollection Implementation"
    
    #End Region

    #Region "Find Helpers"
    
    #End Region
    End Class
End Namespace
