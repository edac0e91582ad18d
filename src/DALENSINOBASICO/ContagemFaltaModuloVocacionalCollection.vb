Imports SubSonic

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the ContagemFaltaModuloVocacional class.
	''' </summary>
	<Serializable> _
	Public Class ContagemFaltaModuloVocacionalCollection
		Inherits ActiveList(Of ContagemFaltaModuloVocacional, ContagemFaltaModuloVocacionalCollection)

		''' <summary>
		''' Empty collection; rows are added or loaded through the ActiveList base.
		''' </summary>
		Public Sub New()
		End Sub
	End Class

End Namespace
