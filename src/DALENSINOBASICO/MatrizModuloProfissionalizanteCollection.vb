' Holds a SubSonic list of MatrizModuloProfissionalizante records and can prune it in memory
' against the list's where conditions. The same list is returned, so calls can be chained.
Option Strict Off
Imports System
Imports SubSonic
Imports SubSonic.Utilities


Namespace LorroTix.DALENSINOBASICO
<Serializable> _
Public Class MatrizModuloProfissionalizanteCollection
    Inherits ActiveList(Of MatrizModuloProfissionalizante, MatrizModuloProfissionalizanteCollection)
    
    
    Public Sub New()
      
    End Sub
    
    ''' <summary>
    ''' Walks from the last index down, so removing an item never shifts one not yet visited. An
    ''' item is dropped at the first Equals condition its property value fails, and other comparison
    ''' kinds never remove anything.
    ''' </summary>
    Public Function Filter() As MatrizModuloProfissionalizanteCollection
      For i As Integer = Me.Count - 1 To 0 Step -1
        Dim item As MatrizModuloProfissionalizante = Me(i)
        For Each wh As Where In wheres
          Dim bln As Boolean = False
          Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName)
          If pi.CanRead Then
            Dim val As Object = pi.GetValue(item, Nothing)
            Select Case wh.Comparison
              
              Case Comparison.Equals
                If Not Object.Equals(val, wh.ParameterValue) Then
                  bln = True
                End If
                
            End Select
          End If
          If bln Then
            Me.Remove(item)
            Exit For
          End If
        Next
      Next
      Return Me
    End Function
    
End Class
End Namespace
