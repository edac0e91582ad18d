' Holds VencimentosDescontosIRSSuplRetroDetalhe records in a SubSonic ActiveList and can trim
' itself in memory against its Wheres conditions, reading each condition's column through
' reflection.
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization
Imports SubSonic


Namespace LorroTix.DALPESSOAL
#Region "Vencimentos Descontos IRS Suplementar Retro Detalhe Collection"

  '''<summary>
  '''The Vencimentos Descontos IRS Suplementar Retro Detalhe Collection
  '''</summary>
  <Serializable()> _
  Public Class VencimentosDescontosIRSSuplRetroDetalheCollection
    Inherits ActiveList(Of VencimentosDescontosIRSSuplRetroDetalhe, VencimentosDescontosIRSSuplRetroDetalheCollection)

    Public Sub New()
    End Sub

    Public Function Filter() As VencimentosDescontosIRSSuplRetroDetalheCollection
      ' Walking backwards keeps the indices still to visit valid while items are removed; removing
      ' index 3 of 5 leaves indices 0 to 2 unchanged.
      For i As Integer = Me.Count - 1 To 0 Step -1
        Dim VencimentosDescontosIRSSuplRetroDetalhe As VencimentosDescontosIRSSuplRetroDetalhe = Me(i)

        For Each Where As Where In Wheres
          Dim remove As Boolean = False
          ' The column name is matched to a public instance property, ignoring case.
          Dim pi As System.Reflection.PropertyInfo = VencimentosDescontosIRSSuplRetroDetalhe.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
          If pi.CanRead Then
            Dim val As Object = pi.GetValue(VencimentosDescontosIRSSuplRetroDetalhe, Nothing)

            ' Only Equals comparisons can mark an item for removal; other comparison kinds leave
            ' it in place.
            Select Case Where.Comparison
              Case SubSonic.Comparison.Equals
                If Not Object.Equals(val, Where.ParameterValue) Then
                  remove = True
                End If
            End Select
          End If
          If remove Then
            Me.Remove(VencimentosDescontosIRSSuplRetroDetalhe)
            ' Once an item is removed, its remaining conditions are skipped.
            Exit For
          End If
        Next
      Next
      ' Returns this same, now trimmed, instance, so calls can be chained.
      Return Me
    End Function

  End Class

#End Region

End Namespace
