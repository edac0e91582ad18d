' Holds one invoice line as a settable record: invoice number, discrimination key and text, three
' amounts, a general document number and the payment date as text. Requisicao_View keeps a list of
' these. It matches entries by Id when it replaces or deletes them, and sums their
' QuantiaSolicitar to produce its Quantia.
Namespace LorroTix.DALSASE
Public Class Factura
    ''' <summary>
    ''' Requisicao_View finds entries by this value and acts only on the first match. It should
    ''' therefore be distinct within one requisition's list.
    ''' </summary>
    Private _Id As Integer
    Private _NFactura As String
    Private _FK_TipoDiscriminacao As Integer
    Private _Discriminacao As String
    ''' <summary>
    ''' The three amounts are Double, so values such as 0.1 are not held exactly. Totals built from
    ''' them can show small rounding differences.
    ''' </summary>
    Private _Valor As Double
    Private _Comparticipacao As Double
    Private _QuantiaSolicitar As Double
    Private _NDocGeral As Integer
    ''' <summary>
    ''' The payment date is kept as a string, so no date parsing or validation happens here.
    ''' </summary>
    Private _DataPagamento As String

    Public Property Id As Integer
        Get
            Return _Id
        End Get
        Set(value As Integer)
            _Id = value
        End Set
    End Property

    Public Property NFactura As String
        Get
            Return _NFactura
        End Get
        Set(value As String)
            _NFactura = value
        End Set
    End Property

    Public Property FK_TipoDiscriminacao As Integer
        Get
            Return _FK_TipoDiscriminacao
        End Get
        Set(value As Integer)
            _FK_TipoDiscriminacao = value
        End Set
    End Property

    Public Property Discriminacao As String
        Get
            Return _Discriminacao
        End Get
        Set(value As String)
            _Discriminacao = value
        End Set
    End Property

    Public Property Valor As Double
        Get
            Return _Valor
        End Get
        Set(value As Double)
            _Valor = value
        End Set
    End Property

    Public Property Comparticipacao As Double
        Get
            Return _Comparticipacao
        End Get
        Set(value As Double)
            _Comparticipacao = value
        End Set
    End Property

    Public Property QuantiaSolicitar As Double
        Get
            Return _QuantiaSolicitar
        End Get
        Set(value As Double)
            _QuantiaSolicitar = value
        End Set
    End Property

    Public Property NDocGeral As Integer
        Get
            Return _NDocGeral
        End Get
        Set(value As Integer)
            _NDocGeral = value
        End Set
    End Property

    Public Property DataPagamento As String
        Get
            Return _DataPagamento
        End Get
        Set(value As String)
            _DataPagamento = value
        End Set
    End Property

    ''' <summary>
    ''' All nine values are taken positionally in the same order as the fields. Valor,
    ''' Comparticipacao and QuantiaSolicitar are three adjacent Doubles, so swapping them still
    ''' compiles.
    ''' </summary>
    Sub New(Id As Integer, NFactura As String, FKTipoDiscriminacao As Integer, Discriminacao As String,
            Valor As Double, Comparticipacao As Double, QuantiaSolicitar As Double, NDocGeral As Integer,
            DataPagamento As String)
        _Id = Id
        _NFactura = NFactura
        _FK_TipoDiscriminacao = FKTipoDiscriminacao
        _Discriminacao = Discriminacao
        _Valor = Valor
        _Comparticipacao = Comparticipacao
        _QuantiaSolicitar = QuantiaSolicitar
        _NDocGeral = NDocGeral
        _DataPagamento = DataPagamento
    End Sub
End Class
End Namespace
