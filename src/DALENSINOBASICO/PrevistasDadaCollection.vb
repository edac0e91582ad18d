#Region "Imports"
Imports SubSonic

#End Region

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' Strongly-typed collection for the V_PrevistasDada class.
	''' </summary>
	<Serializable()> _
Public Class PrevistasDadaCollection
	Inherits ActiveList(Of PrevistasDada, PrevistasDadaCollection)

#Region "MEtodos Extra"

''' <summary>
''' remove registos conforme os where 
''' executa a exlusão dos registos depois de, em memoria, aplicar o filtro 
'''   ao conunto inicial.
'''   NOTA: filtro simples não permite que o operador relacional possa estar associado ao array de Where, 
'''   Todos os Where adicionados são aplicados, em AND.
'''   Só vai funcionar se o objeto tiver propriedades com get/set e se os valores forem só de leitura.
''' </summary>
    Public Function Filter() As PrevistasDadaCollection
        ' Walks backwards so that Remove does not shift the rows still to be checked.
        Dim indice As Integer = Me.Count - 1
        For indice = indice To 0 Step -1
            Dim objeto As PrevistasDada = Me(indice)
            ' Filters combine as AND: the first failing Equals filter removes the row. Other
            ' comparison kinds never remove anything.
            For Each filtro As Where In wheres
                Dim eliminar As Boolean = False
                ' ColumnName must name a readable property exactly. Equals also compares the boxed
                ' types, so a Long 5 never equals an Integer 5.
                Dim property_info = objeto.[GetType]().GetProperty(filtro.ColumnName)
                If property_info.CanRead Then
                    Dim value = property_info.GetValue(objeto, Nothing)
                    Select Case filtro.Comparison
                        Case Comparison.Equals
                            If Not [Object].Equals(value, filtro.ParameterValue)
                                eliminar = True
                            End If
                    End Select
                End If
                If eliminar
                    Remove(objeto)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

#End Region


End Class
End Namespace
