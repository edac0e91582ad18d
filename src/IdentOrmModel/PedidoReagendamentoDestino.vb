' Maps rows of the dbo table H_PedidoReagendamentoDestino through OrmLite attributes, each row
' holding one timetable slot with its period, shift number, linked ids and ready-made description
' texts. The three methods only read those properties to build display strings and change no
' state. PedidoReagendamentoOrigem reuses every column and method but maps to its own table.
Imports System.ComponentModel.DataAnnotations
Imports System.Runtime.CompilerServices
Imports InovarMais.Core.Extensions

Namespace LorroTix.IdentOrmModel

    <ServiceStack.OrmLite.Schema("dbo")>
    <ServiceStack.DataAnnotations.Alias("H_PedidoReagendamentoDestino")>
    Public Class PedidoReagendamentoDestino
        Inherits OrmBase


        Public Property IdPedidoReagendamento As Integer
        Public Property Tipo As TipoDeServico
        Public Property AulaDoProfessor As Boolean
        Public Property IdHorario As Integer
        Public Property DataInicio As Date
        Public Property DataFim As Date
        Public Property NumeroDeTurno As Integer
        Public Property IdProfessor As Integer
        Public Property IdTurma As Integer
        Public Property IdDisciplina As Integer
        Public Property IdGrupoOpcaoDisciplinar As Integer
        Public Property IdSala As Integer
        Public Property IdTipoDisciplina As Integer
        Public Property DescricaoAtividade As String
        Public Property Sala As String
        Public Property Professor As String
        Public Property DisciplinaExtenso As String
        Public Property DescricaoAno As String
        Public Property DescricaoTurma As String
        Public Property ModalidadeDeEnsino As Integer
        Public Property IdTempoLetivo As Integer
        ''' <summary>
        ''' Defaults to False, so the " T" shift suffix in PretyDescrition only appears when a
        ''' loaded or set value turns it on.
        ''' </summary>
        Public Property TemTurno As Boolean = False
        Public Property Estado As Integer = 0
        Public Property DeletedBy As String
        Public Property DeletedOn As Nullable(Of DateTime)

        Public Enum TipoDeServico As Integer
            Aula
            Cargo
            Apoio
        End Enum

        ''' <summary>
        ''' Shows the class and the short activity name.
        ''' </summary>
        Public Function PretyDescrition() As String
            Return PretyDescrition(True, False)
        End Function
        ''' <summary>
        ''' A slot counts as occupied only when IdTurma is positive and DescricaoTurma is not " - ".
        ''' Example: DescricaoTurma "7A", DescricaoAtividade "Mat", TemTurno True, NumeroDeTurno 2,
        ''' MostraTurma True gives "7A    Mat T2".
        ''' </summary>
        Public Function PretyDescrition(MostraTurma As Boolean, DisciplinaPorExtenso As Boolean) As String

            Dim _Turma As String = ""
            Dim _Disciplina As String = ""
            Dim _Turno As String = ""

            If IdTurma > 0 AndAlso Not DescricaoTurma = " - " Then
                If MostraTurma Then
                    _Turma = DescricaoTurma & "    "
                End If
                ' In Visual Basic a Nothing string equals String.Empty, so a null full name also
                ' falls back to DescricaoAtividade.
                If DisciplinaPorExtenso AndAlso Not DisciplinaExtenso = String.Empty AndAlso Not DisciplinaExtenso = DescricaoAtividade Then
                    _Disciplina = DisciplinaExtenso
                Else
                    _Disciplina = DescricaoAtividade
                End If
                If TemTurno Then
                    _Turno = " T" & Me.NumeroDeTurno
                End If
            Else
                ' This branch ignores MostraTurma and adds no subject or shift text.
                _Turma = "Livre"
            End If

            Return "{0}{1}{2}".FormatWith(_Turma, _Disciplina, _Turno)
        End Function

        Public Function TempoDaAula() As String
            Return "{0:t} - {1:t}".FormatWith(Me.DataInicio, Me.DataFim)
        End Function
        Public Function NomeExtenso() As String
            ' Unlike PretyDescrition, whitespace-only text also falls back here.
            If String.IsNullOrWhiteSpace(Me.DisciplinaExtenso) Then
                Return DescricaoAtividade
            End If

            Return Me.DisciplinaExtenso
        End Function
    End Class

    ''' <summary>
    ''' Only the table alias differs from the parent class.
    ''' </summary>
    <ServiceStack.OrmLite.Schema("dbo")>
    <ServiceStack.DataAnnotations.Alias("H_PedidoReagendamentoOrigem")>
    Public Class PedidoReagendamentoOrigem
        Inherits PedidoReagendamentoDestino
        Public Sub New()
            MyBase.New()

        End Sub

    End Class
End Namespace
