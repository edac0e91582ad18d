' Declares OrmLite row classes mapped to tables in the dbo schema through the Schema and Alias
' attributes. AcompanhanteSaida stores an NIF and a Nome against an IdMatricula.
Imports System.ComponentModel.DataAnnotations
Imports LorroTix.AlunosOrmModel
Imports Newtonsoft.Json
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite

Namespace LorroTix.AlunosOrmModel
<Schema("dbo")>
<[Alias]("M_AcompanhanteSaida")>
Public Class AcompanhanteSaida
	Inherits OrmBaseWithStatus
	Property IdMatricula As Integer
	''' <summary>
	''' Both lengths use the System.ComponentModel attribute, qualified because
	''' ServiceStack.DataAnnotations is imported as well, capping NIF at 50 characters and Nome at
	''' 250.
	''' </summary>
	<System.ComponentModel.DataAnnotations.StringLength(50)> Property NIF As String
	<System.ComponentModel.DataAnnotations.StringLength(250)> Property Nome As String
End Class

''' <summary>
''' Maps to dbo.M_EvbelixAvaliacaoDescritivaAluno, linking an enrolment line, period and assessment.
''' </summary>
<Schema("dbo")>
<[Alias]("M_EvbelixAvaliacaoDescritivaAluno")>
Public Class EvbelixAvaliacaoDescritivaAluno
	Inherits OrmBase
	Public Property IdLinhaMatricula As Integer
	Public Property IdPeriodo As Integer
	Public Property IdAvaliacao As Integer
	Public Property IsIntercalar As Boolean

End Class

End Namespace
