' Pairs an integer Id with a Description, both set by the single constructor.
Imports System.Linq.Expressions

Namespace LorroTix
Public Class EnumBase

	Public Property Id As Integer
	Public Property Description As String

	Sub New(id As Integer, desc As String)
		Me.Id = id
		Me.Description = desc
	End Sub
End Class
End Namespace
