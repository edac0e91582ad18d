' Plain settings holder with no table attributes; it groups four integer minute limits, two
' Boolean switches, and the date and user of the last change.
Option Strict On
Option Explicit On
Option Infer Off

Namespace LorroTix.EFAOrmModel
	Public Class ConfigTurmaEFASumario

		Public Property NumMinutosFazerSumario As Integer
		Public Property NumMinutosEdicaoSumario As Integer
		Public Property NumMinutosFazerSumarioAntesDoTempo As Integer
		Public Property NumMinutosEdicaoFaltas As Integer
		Public Property SumarioRestritoAoHorario As Boolean
		Public Property PermitirSinalizacaoAulaAssincrona As Boolean
		Public Property LastChanged As Date
		Public Property LastChangedBy As String

	End Class
End Namespace
