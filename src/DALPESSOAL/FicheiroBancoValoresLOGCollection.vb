' Filters already loaded FicheiroBancoValoresLOG records in memory, removing any that fail the
' collection's Wheres.
Imports SubSonic

Namespace LorroTix.DALPESSOAL
<Serializable()> _
Public Class FicheiroBancoValoresLOGCollection
  Inherits ActiveList(Of FicheiroBancoValoresLOG, FicheiroBancoValoresLOGCollection)
  Public Sub New()
  End Sub

  Public Function Filter() As FicheiroBancoValoresLOGCollection
    'Testar os parametros carregados
    For i As Integer = Me.Count - 1 To 0 Step -1
      Dim obj As FicheiroBancoValoresLOG = Me(i)
      'Testar cada parametro
      For Each Where As Where In Wheres
        Dim remove As Boolean = False
        'Obter o valor da propriedade
        Dim propertyInfo As System.Reflection.PropertyInfo = obj.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
        If propertyInfo.CanRead Then
          Dim value As Object = propertyInfo.GetValue(obj, Nothing)

          ' Only Equals comparisons remove items; any other comparison kind keeps them.
          Select Case Where.Comparison

            Case Comparison.Equals
              If Not Object.Equals(value, Where.ParameterValue) Then remove = True

          End Select
        End If

        If remove Then
          'Remover da collecao
          Me.Remove(obj)
          ' One failed condition is enough, so the remaining Wheres are skipped.
          Exit For
        End If
      Next
    Next
    ' Filtering is in place, so the caller's collection itself shrinks.
    Return Me
  End Function
End Class
End Namespace
