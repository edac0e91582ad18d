' Models semester assessment criteria for a school year and discipline as a three-level tree: a
' persisted year record holds weighted domains, and each domain holds instruments whose per-period
' weights are percentages of that domain. Domain weights add up toward 100 at the year level, and
' UpdateNestedDominios copies the year's total and leftover percentage into every domain, so it
' must run after Dominios is filled. Inside a domain, per-period instrument sums plus the Remaning
' fields are checked against 100 with a small tolerance. ConversorBase rescales instrument
' percentages into the domain's share of the year. AnosDisciplinarParaAplicarConfig only carries
' year, discipline, course and module keys and has no behaviour.
Imports System.Linq
Imports System.Xml.Serialization
Imports ServiceStack.DataAnnotations
Imports ServiceStack.OrmLite
Imports System.Web

Namespace LorroTix.IdentOrmModel

   Public Class CriteriosSemestre
        Private Const DFAULTBASE As Integer = 100


        ''' <summary>
        ''' Classe com as percentagens por periodo para o instrumento de avaliacao
        ''' </summary>
        Class PesoIntrumentoPeridoSemestre
            Property Periodo As Integer
            ''' <summary>
            ''' Percentage of the owning domain's weight for this period, not of the year;
            ''' ConversorBase turns it into year scale.
            ''' </summary>
            Property Peso As Decimal

        End Class

        ''' <summary>
        ''' Classe com as datas e instumentos
        ''' </summary>
        Class InstrumentosCriteriosSemestre
            Property CodigoIntrumento As String
            Property AnoLetivo As Integer
            Property Instrumento As String
            Property DataInico As Date?
            Property DataFim As Date?
            ''' <summary>
            ''' Starts as an empty list, so a new instrument adds zero to the domain's period sums.
            ''' </summary>
            Property Pesos As List(Of PesoIntrumentoPeridoSemestre) = New List(Of PesoIntrumentoPeridoSemestre)

        End Class

        Class DominiosCriteriosAvaliacaoSemestres

            Property IDDominio As Integer
            Property Dominio As String
            ''' <summary>
            ''' Share of the year's 100 that this domain takes; summed by SomaTotalDominios on the
            ''' year record.
            ''' </summary>
            Property Peso As Double
            Property Instrumentos As List(Of InstrumentosCriteriosSemestre) = New List(Of InstrumentosCriteriosSemestre)

            ''' <summary>
            ''' Period n uses exactly n of these fields, for example period 3 adds TresUm, TresDois
            ''' and TresTres; Resto and SomaPesoPorPeriodoComResto both read them that way.
            ''' </summary>
            Property RemaningPeriodoUm As Double
            Property RemaningPeriodoDoisUm As Double
            Property RemaningPeriodoDoisDois As Double
            Property RemaningPeriodoTresUm As Double
            Property RemaningPeriodoTresDois As Double
            Property RemaningPeriodoTresTres As Double
            Property RemaningPeriodoQuatroUm As Double
            Property RemaningPeriodoQuatroDois As Double
            Property RemaningPeriodoQuatroTres As Double
            Property RemaningPeriodoQuatroQuatro As Double

            ''' <summary>
            ''' Gives what is left of 100 in a period after instrument weights and the period's
            ''' Remaning fields, e.g. instruments 60 in period 2 with DoisUm 10 and DoisDois 5 give
            ''' 100 - 60 - 15 = 25. Any periodo other than 1, 2 or 3, including 0 or 5, takes the
            ''' four Quatro fields.
            ''' </summary>
            Function Resto(periodo As Integer) As Double
                If (periodo = 1) Then
                    Return Me.RemaningPesoPorPeriodo(periodo) - Me.RemaningPeriodoUm
                ElseIf (periodo = 2) Then
                    Return Me.RemaningPesoPorPeriodo(periodo) - (Me.RemaningPeriodoDoisUm + Me.RemaningPeriodoDoisDois)
                ElseIf (periodo = 3) Then
                    Return Me.RemaningPesoPorPeriodo(periodo) - (Me.RemaningPeriodoTresUm + Me.RemaningPeriodoTresDois + Me.RemaningPeriodoTresTres)
                Else
                    Return Me.RemaningPesoPorPeriodo(periodo) - (Me.RemaningPeriodoQuatroUm + Me.RemaningPeriodoQuatroDois + Me.RemaningPeriodoQuatroTres + Me.RemaningPeriodoQuatroQuatro)
                End If

            End Function

            '''<summary>
            ''' Quando existe uma adição de um pedido de aplicação para um instrumento 
            ''' no dominio é preciso usar uma percentagem diferente do qual o set da propriedade(percentagem) 
            ''' no dominio é grantido
            ''' </summary>
            Private PesoRestante As Double
            ''' <summary>
            ''' Set by UpdateNestedDominios to the sum of all domain weights of the year, this
            ''' domain included.
            ''' </summary>
            Private PesoTotal As Double
            ''' <summary>
            ''' Reads 0 until UpdateNestedDominios sets it to 100 minus the year's domain total.
            ''' </summary>
            Public Function GetPesoRestante() As Double
                Return Me.PesoRestante
            End Function
            Public Sub SetPesoRestante(valor As Double)
                Me.PesoRestante = valor
            End Sub
            Public Function GetPesoTotal() As Double
                Return Me.PesoTotal
            End Function
            Public Sub SetPesoTotal(valor As Double)
                Me.PesoTotal = valor
            End Sub

            ''' <summary>
            ''' Example: domain Peso 40 and instrument period weight 25 give 40 * 25 / 100 = 10 on
            ''' the year scale.
            ''' </summary>
            Public Function ConverteValorParaBasePesoDominio(ByVal PesoInstrumentoPorPeriodo As PesoIntrumentoPeridoSemestre) As Decimal
                Return Me.ConversorBase(PesoInstrumentoPorPeriodo.Peso, Me.Peso)
            End Function

            ''' <summary>
            ''' A zero domain weight returns 0 at once; otherwise the arithmetic runs in Double and
            ''' is wrapped back into Decimal.
            ''' </summary>
            Private Function ConversorBase(ByVal valorOriginal As Decimal, ByVal pesoDominio As Double) As Decimal
                If (pesoDominio = 0) Then
                    Return New Decimal(pesoDominio)
                End If
                Return New Decimal(pesoDominio * Convert.ToDouble(valorOriginal) / 100)
            End Function

            ''' <summary>
            ''' 100 minus the instrument weights of the period, e.g. 30 and 45 leave 25; it goes
            ''' negative when the weights pass 100.
            ''' </summary>
            Public Function RemaningPesoPorPeriodo(ByVal periodo As Integer) As Double
                Return Convert.ToDouble(Decimal.Subtract(100, Me.SomaPesoPorPeriodo(periodo)))
            End Function
            ''' <summary>
            ''' Rescales the period's leftover into year scale, e.g. leftover 25 in a domain of Peso
            ''' 40 gives 10.
            ''' </summary>
            Public Function RemaningPesoPorPeriodoParaBasePesoDominio(ByVal periodo As Integer) As Double
                Return Convert.ToDouble(Me.ConversorBase(RemaningPesoPorPeriodo(periodo), Me.Peso))
            End Function

            ''' <summary>
            ''' Adds every matching Pesos entry of every instrument, so an instrument with two
            ''' entries for one period counts twice; no match gives 0.
            ''' </summary>
            Public Function SomaPesoPorPeriodo(ByVal periodo As Integer) As Decimal
                Return Me.Instrumentos.SelectMany(Function(x) x.Pesos).Where(Function(x) x.Periodo = periodo).Sum(Function(x) x.Peso)
            End Function

            ''' <summary>
            ''' Check if per periodo with  the periodo queal 100% of the peso foi atingido
            ''' base peso instrumento
            ''' </summary>
            ''' <param name="periodo"></param>
            ''' <returns></returns>
            Public Function SomaPesoPorPeriodoComResto(ByVal periodo As Integer) As Decimal
                Dim resto As Double = 0
                ' Unlike Resto, a periodo outside 1 to 4 adds nothing here.
                If (periodo = 1) Then
                    resto = Me.RemaningPeriodoUm
                ElseIf (periodo = 2) Then
                    resto = Me.RemaningPeriodoDoisUm + Me.RemaningPeriodoDoisDois
                ElseIf (periodo = 3) Then
                    resto = Me.RemaningPeriodoTresUm + Me.RemaningPeriodoTresDois + Me.RemaningPeriodoTresTres
                ElseIf (periodo = 4) Then
                    resto = Me.RemaningPeriodoQuatroUm + Me.RemaningPeriodoQuatroDois + Me.RemaningPeriodoQuatroTres + Me.RemaningPeriodoQuatroQuatro
                End If

                ' The Decimal sum turns into Double when resto is added, and the result is
                ' converted back to Decimal on return.
                Dim result = Me.Instrumentos.SelectMany(Function(x) x.Pesos).Where(Function(x) x.Periodo = periodo).Sum(Function(x) x.Peso) + resto

                Return result
            End Function

            Public Function SomaPesoPorPeriodoParaBasePesoDominio(ByVal periodo As Integer) As Decimal
                Return Me.ConversorBase(Me.SomaPesoPorPeriodo(periodo), Me.Peso)

            End Function

            ''' <summary>
            ''' Check if per periodo with  the periodo queal 100% of the peso foi atingido
            ''' base peso instrumento
            ''' </summary>
            ''' <param name="periodo"></param>
            ''' <returns></returns>
            Public Function SomaPesoPorPeriodoComResto_MenorQue100Percent(ByVal periodo As Integer) As Boolean
                Dim valorBase As Decimal = Me.SomaPesoPorPeriodoComResto(periodo)
                ' The threshold just below 100 lets a sum that misses 100 only by Double rounding
                ' count as complete, while a sum such as 99.9 still returns True.
                Return CDbl(valorBase) < Me.Get100PercentComTolerancia()
            End Function

            ''' <summary>
            ''' The allows the 100% tolerance haddler to load
            ''' less than this will gives the 100%
            ''' </summary>
            ''' <returns></returns>
            Private Function Get100PercentComTolerancia() As Double
                Return 99.9999999999999
            End Function


        End Class

        ''' <summary>
        ''' OrmLite maps this class to dbo.D_AnosCriteriosAvaliacaoSemestres; members marked Ignore
        ''' are not columns.
        ''' </summary>
        <[Alias]("D_AnosCriteriosAvaliacaoSemestres")>
        <Schema("dbo")>
        Class AnosCriteriosAvaliacaoSemestres
            Inherits OrmBase
            Property IDCurriculo As Integer
            Property AnoLetivo As Integer
            Property IDAno As Integer
            Property IDOrganizacao As Integer
            Property IDDisciplina As Integer
            Property IDGrupoOpcaoDisciplinar As Integer
            Property IDTipoDisciplina As Integer
            Property Disciplina As String
            Property Ano As String
            Property Customizado As Boolean
            ''' <summary>
            ''' New records are visible unless set otherwise.
            ''' </summary>
            Property Visivel As Boolean = True  'POR defeito está ativa
            Property Dominios As New List(Of DominiosCriteriosAvaliacaoSemestres)

            Property OrdemAno As Integer
            Property OrdemDisciplina As Integer
            Property AplicacaoOrigem As Integer = 2
            Property IDModulo As Integer = 0
            Property CreatedOn As Date
            Property CreatedBy As String

            <Ignore>
            Public Property Modulo As String
            <Ignore>
            Public Property CodModulo As String

            ''' <summary>
            ''' Sum of the domain weights; an empty Dominios gives 0.
            ''' </summary>
            Function SomaTotalDominios() As Double
                Return Me.Dominios.Sum(Function(x) x.Peso)
            End Function

            ''' <summary>
            ''' Example: domains of 40 and 35 leave 25.
            ''' </summary>
            Function PercentagemRestante() As Double
                Return 100 - Me.SomaTotalDominios()
            End Function

            ''' <summary>
            ''' Gives the total as if one domain weight were swapped, e.g. total 75, subtract 35 and
            ''' add 50 gives 90, without changing any domain.
            ''' </summary>
            Function SomaTotalDominios(ByVal pesoAdicionar As Double, ByVal pesoSubtrair As Double) As Double
                Dim somaSubtraindo = Me.SomaTotalDominios() - pesoSubtrair
                Return somaSubtraindo + pesoAdicionar
            End Function

            'Novo set passou a ser uma varivael cuja leitura é efetuada dentro do dominio
            'ele devia ser chamado depois de carregar os dominios na classe
            Public Sub UpdateNestedDominios()
                ' Worked out once before the loop, so every domain gets the same snapshot;
                ' changing any domain Peso later leaves the copies stale until this runs again.
                Dim somaTotalDominios = Me.SomaTotalDominios()
                Dim PerecentagemRestante = 100 - somaTotalDominios
                For Each domino In Me.Dominios
                    domino.SetPesoTotal(somaTotalDominios)
                    domino.SetPesoRestante(PerecentagemRestante)
                Next

            End Sub
            ''' <summary>
            ''' Compara dois objectos
            ''' </summary>
            ''' <param name="Obj">Objecto a comparar</param>
            ''' <returns></returns>
            Public Function EIdenticoA(ByVal Obj As AnosCriteriosAvaliacaoSemestres) As Boolean
                ' Matches only on year, discipline, discipline type, option group, module and
                ' AplicacaoOrigem; names, AnoLetivo, IDCurriculo, IDOrganizacao and Dominios are
                ' not compared. Obj must not be Nothing.
                Return _
                    (((((Me.IDAno = Obj.IDAno) AndAlso
                        (Me.IDDisciplina = Obj.IDDisciplina)) AndAlso
                            (Me.IDTipoDisciplina = Obj.IDTipoDisciplina)) AndAlso
                                (Me.IDGrupoOpcaoDisciplinar = Obj.IDGrupoOpcaoDisciplinar) AndAlso
                                (Me.IDModulo = Obj.IDModulo) AndAlso
                                (Me.AplicacaoOrigem = Obj.AplicacaoOrigem)))
            End Function

        End Class

        ''' <summary>
        ''' Fields mirror the year record's keys under Fk_ names, plus course data, with no logic of
        ''' their own.
        ''' </summary>
        Public Class AnosDisciplinarParaAplicarConfig

            Property Fk_Disciplina As Integer
            Property Disciplina As String
            Property Fk_GrupoOpcaoDisciplinar As Integer
            Property Fk_TipoDisciplina As Integer
            Property Fk_Ano As Integer
            Property Ano As String
            Property OrdemAno As Integer
            Property OrdemDisciplina As Integer
            Property IDCurso As Integer
            Property Curso As String
            Property FK_Modulo As Integer
            Property AplicacaoOrigem As InovarMais.Core.Shared.AppItem
        End Class
    End Class
End Namespace
