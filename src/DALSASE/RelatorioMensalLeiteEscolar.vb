' Holds one school's monthly report: guide and batch text, dates, packet quantities that enter or
' leave the stock, and two student counts. Setters of every quantity that feeds the balance raise
' SaldoMensalChanged, and the two Adulterado setters also raise SaldoReposicaoChanged. A listener
' can then reread Disponivel, Saldo or AdulteradoNaoReposto, which are recomputed on every read
' and never stored. The constructor writes the fields directly, so building an instance raises no
' event.
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALSASE
Public Class RelatorioMensalLeiteEscolar

    Private _Escola As Integer
    Private _Data As Date
    Private _NumeroGuiaRemessa As String
    Private _Lote As String
    Private _Validade As Date
    Private _Recebido As Integer
    Private _SomaLeiteConsumido As Integer
    Private _AdulteradoParaRepor As Integer
    Private _AdulteradoReposto As Integer
    Private _SobraMesAnterior As Integer
    Private _RecebidoEscolas As Integer
    Private _CedidoEscolas As Integer
    Private _IdMensal As Integer


    Private _AlunosMatriculados As Integer
    Private _AlunosBeneficiados As Integer
    ''' <summary>
    ''' Each setter assigns its field before raising, so a handler already sees the new totals. The
    ''' events fire on every set, even when the value is unchanged.
    ''' </summary>
    Public Event SaldoMensalChanged()
    Public Event SaldoReposicaoChanged()

    Property IdMensal As Integer
        Get
            Return _IdMensal
        End Get
        Set(value As Integer)
            _IdMensal = value
        End Set
    End Property

    Property Escola As Integer
        Get
            Return _Escola
        End Get
        Set(value As Integer)
            _Escola = value
        End Set
    End Property

    Property Data As Date
        Get
            Return _Data
        End Get
        Set(value As Date)
            _Data = value
        End Set
    End Property

    Property NumeroGuiaRemessa As String
        Get
            Return _NumeroGuiaRemessa
        End Get
        Set(value As String)
            _NumeroGuiaRemessa = value
        End Set
    End Property

    Property Lote As String
        Get
            Return _Lote
        End Get
        Set(value As String)
            _Lote = value
        End Set
    End Property

    Property Validade As Date
        Get
            Return _Validade
        End Get
        Set(value As Date)
            _Validade = value
        End Set
    End Property

    Property Recebido As Integer
        Get
            Return _Recebido
        End Get
        Set(value As Integer)
            _Recebido = value
            RaiseEvent SaldoMensalChanged()
        End Set
    End Property
    Property SomaLeiteConsumido As Integer
        Get
            Return _SomaLeiteConsumido
        End Get
        Set(value As Integer)
            _SomaLeiteConsumido = value
            RaiseEvent SaldoMensalChanged()
        End Set
    End Property

    Property AdulteradoParaRepor As Integer
        Get
            Return _AdulteradoParaRepor
        End Get
        Set(value As Integer)
            _AdulteradoParaRepor = value
            RaiseEvent SaldoMensalChanged()
            ' The Adulterado quantities feed both Disponivel and AdulteradoNaoReposto, which is
            ' why these setters raise both events.
            RaiseEvent SaldoReposicaoChanged()
        End Set
    End Property

    Property AdulteradoReposto As Integer
        Get
            Return _AdulteradoReposto
        End Get
        Set(value As Integer)
            _AdulteradoReposto = value
            RaiseEvent SaldoMensalChanged()
            RaiseEvent SaldoReposicaoChanged()
        End Set
    End Property

    ReadOnly Property AdulteradoNaoReposto As Integer
        Get
            ' Clamped at zero: ParaRepor 5 and Reposto 2 give 3, but ParaRepor 2 and Reposto 5
            ' give 0 rather than -3.
            Return Math.Max(_AdulteradoParaRepor - _AdulteradoReposto, 0)
        End Get
    End Property

    Property RecebidoEscolas As Integer
        Get
            Return _RecebidoEscolas
        End Get
        Set(value As Integer)

            _RecebidoEscolas = value
            RaiseEvent SaldoMensalChanged()
        End Set
    End Property

    Property CedidoEscolas As Integer
        Get
            Return _CedidoEscolas
        End Get
        Set(value As Integer)

            _CedidoEscolas = value
            RaiseEvent SaldoMensalChanged()
        End Set
    End Property


    Property SobraMesAnterior As Integer
        Get
            Return _SobraMesAnterior
        End Get
        Set(value As Integer)
            _SobraMesAnterior = value
            RaiseEvent SaldoMensalChanged()
        End Set
    End Property

    ReadOnly Property Disponivel As Integer
        Get
            ' Example: SobraMesAnterior 10 + Recebido 100 + RecebidoEscolas 5 - CedidoEscolas 3 +
            ' AdulteradoReposto 2 - AdulteradoParaRepor 4 = 110. Unlike AdulteradoNaoReposto, this
            ' is not clamped, so it can go negative. Integer overflow throws OverflowException
            ' unless the project turns overflow checks off.
            Return Me.SobraMesAnterior + _Recebido + _RecebidoEscolas - _CedidoEscolas + Me.AdulteradoReposto - Me.AdulteradoParaRepor
        End Get
    End Property

    Public ReadOnly Property Saldo As Integer
        Get
            ' Continuing the example, SomaLeiteConsumido 80 gives 110 - 80 = 30; consumption above
            ' Disponivel gives a negative balance.
            Return Me.Disponivel - _SomaLeiteConsumido
        End Get
    End Property


    ''' <summary>
    ''' Neither student count raises an event, since they take no part in Disponivel or Saldo.
    ''' </summary>
    Property AlunosMatriculados As Integer
        Get
            Return _AlunosMatriculados
        End Get
        Set(value As Integer)
            _AlunosMatriculados = value
        End Set
    End Property

    Property AlunosBeneficiados As Integer
        Get
            Return _AlunosBeneficiados
        End Get
        Set(value As Integer)
            _AlunosBeneficiados = value
        End Set
    End Property

    ''' <summary>
    ''' The parameter order differs from the field order: SomaLeiteConsumido comes before Recebido,
    ''' and SobraMesAnterior comes after the school transfers. All but four parameters are Integer,
    ''' so a positional call in the wrong order still compiles and silently shifts the balance.
    ''' </summary>
    Sub New(IdMensal As Integer, Escola As Integer, Data As Date, NumeroGuiaRemessa As String, Lote As String, Validade As Date, SomaLeiteConsumido As Integer, Recebido As Integer, AdulteradoParaRepor As Integer, AdulteradoReposto As Integer, RecebidoEscolas As Integer, CedidoEscolas As Integer, SobraMesAnterior As Integer, alunosMatriculados As Integer, alunosBeneficiados As Integer)
        _IdMensal = IdMensal
        _Escola = Escola
        _Data = Data
        _NumeroGuiaRemessa = NumeroGuiaRemessa
        _Lote = Lote
        _Validade = Validade
        _SomaLeiteConsumido = SomaLeiteConsumido
        _Recebido = Recebido
        _AdulteradoParaRepor = AdulteradoParaRepor
        _AdulteradoReposto = AdulteradoReposto
        _RecebidoEscolas = RecebidoEscolas
        _CedidoEscolas = CedidoEscolas
        _SobraMesAnterior = SobraMesAnterior
        _AlunosMatriculados = alunosMatriculados
        _AlunosBeneficiados = alunosBeneficiados
    End Sub

End Class
End Namespace
