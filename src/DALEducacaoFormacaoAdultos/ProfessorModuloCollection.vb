' Holds a loaded list of ProfessorModulo records and can narrow it in memory against the
' collection's where clauses. It uses the same steps as the ModuloTurma list.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALEducacaoFormacaoAdultos

	''' <summary>
	''' Controller class for M_ProfessorModulo
	''' </summary>
<Serializable()> _
Public Class ProfessorModuloCollection
	Inherits ActiveList(Of ProfessorModulo, ProfessorModuloCollection)
	Public Function Filter() As ProfessorModuloCollection
        ' Iterates backward so removals do not skip items. An item is dropped when any Equals
        ' clause fails for it.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As ProfessorModulo = Me(i)
            For Each wc As Where In wheres
                Dim property1 As Boolean = False
                Dim _testedProperty As System.Reflection.PropertyInfo = item.GetType().GetProperty(wc.ColumnName)
                If _testedProperty.CanRead Then
                    Dim val As Object = _testedProperty.GetValue(item, Nothing)
                    Select Case wc.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Matching uses Object.Equals, so the property value and the clause
                            ' value must have the same type.
                            If Not Object.Equals(val, wc.ParameterValue) Then
                                property1 = True
                            End If
                    End Select
                End If
                If property1 Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
		Return Me
	End Function


End Class
End Namespace
