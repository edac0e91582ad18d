' Defines two OrmLite row classes in schema dbo. The first holds a year with an active flag. The
' second holds a criteria row keyed by organisation, year, curriculum, discipline and domain ids,
' and carries a list of weights per period. PesoDoPeriodo looks up that list by period number.
Imports InovarMais.Core
Imports InovarMais.Avaliacoes
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Namespace LorroTix.IdentOrmModel
<Schema("dbo")>
<[Alias]("D_CriteriosAvalV2AnoLetivo")>
Public Class CriteriosAvalV2AnoLetivo
	Inherits OrmBase

	Public Property Ano As Integer
	Public Property Ativo As Boolean

End Class

<Schema("dbo")>
<[Alias]("D_CriteriosAvalV2")>
Public Class CriteriosAvalV2
    Inherits OrmBase

    Public Property IDOrganizacao As Integer

    Public Property AnoLetivo As Integer

    ''' <summary>
    ''' Every new instance starts at 2, so a row saved without setting this property stores 2.
    ''' </summary>
    Public Property AplicacaoOrigem As Integer = 2

    Public Property IDModulo As Integer

    Public Property IDCurriculo As Integer

    Public Property IDAno As Integer

    Public Property IDDisciplina As Integer

    Public Property IDGrupoOpcaoDisciplinar As Integer

    Public Property IDTipoDisciplina As Integer

    Public Property IDDominio As Integer

    Public Property IDSubDominio As Integer

    Public Property DataInico As Nullable(Of DateTime)

    Public Property DataFim As Nullable(Of DateTime)

    Public Sub New()

    End Sub

    Public Class PesoPorPerido
        Public Property Periodo As Integer
        Public Property Peso As Double
    End Class

    ''' <summary>
    ''' Starts as an empty list rather than Nothing, so PesoDoPeriodo can run before any weights are
    ''' added.
    ''' </summary>
    Public Property Pesos As New List(Of PesoPorPerido)

    ''' <summary>
    ''' Returns 0 when no entry matches. For example, with weights only for periods 1 and 2, period
    ''' 3 gives 0. If two entries share a period, the first in list order wins.
    ''' </summary>
    Public Function PesoDoPeriodo(periodo As Integer) As Double
        If Not Pesos.Any(Function(x) x.Periodo = periodo) Then
            Return 0
        End If

        Return Pesos.FirstOrDefault(Function(x) x.Periodo = periodo).Peso
    End Function

End Class

End Namespace
