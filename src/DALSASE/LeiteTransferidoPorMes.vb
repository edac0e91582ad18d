' Records one transfer of PacotesTransferidos packets on a date between the schools keyed by
' FkEscolaDadora and FkEscolaReceptora, identified by IdTransferencia. The receiving school's name
' is carried beside its integer key. All values come in through the constructor and can be
' replaced later through plain properties, with no checks.
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALSASE
Public Class LeiteTransferidoPorMes

    Dim _IdTransferencia As Integer
    Dim _Data As Date
    Dim _FkEscolaDadora As Integer
    Dim _FkEscolaReceptora As Integer
    Dim _PacotesTransferidos As Integer
    ''' <summary>
    ''' Stored apart from FkEscolaReceptora, and setting either one leaves the other untouched, so
    ''' callers must keep the name and the key matching.
    ''' </summary>
    Dim _Nome_Escola_Receptora As String
    Public Event SaldoMensalChanged()
    Public Event SaldoReposicaoChanged()

    Property IdTransferencia As Integer
        Get
            Return _IdTransferencia
        End Get
        Set(value As Integer)
            _IdTransferencia = value
        End Set
    End Property
    ''' <summary>
    ''' Any integer is accepted, including zero and negatives.
    ''' </summary>
    Property PacotesTransferidos As Integer
        Get
            Return _PacotesTransferidos
        End Get
        Set(value As Integer)
            _PacotesTransferidos = value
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


    Property FkEscolaDadora As Integer
        Get
            Return _FkEscolaDadora
        End Get
        Set(value As Integer)
            _FkEscolaDadora = value
        End Set
    End Property

    Property FkEscolaReceptora As Integer
        Get
            Return _FkEscolaReceptora
        End Get
        Set(value As Integer)
            _FkEscolaReceptora = value
        End Set
    End Property
    Property Nome_Escola_Receptora As String
        Get
            Return _Nome_Escola_Receptora
        End Get
        Set(value As String)
            _Nome_Escola_Receptora = value
        End Set
    End Property

    ''' <summary>
    ''' The arguments are positional: id, date, the two school keys, the packet count, then the
    ''' receiver's name. Swapping the two Integer keys still compiles but reverses the pair, and the
    ''' name must match the receiver key.
    ''' </summary>
    Sub New(IdTransferencia As Integer, Data As Date, FkEscolaDadora As Integer, FkEscolaReceptora As Integer, PacotesTransferidos As Integer, nomeEscolaReceptora As String)
        _IdTransferencia = IdTransferencia
        _Data = Data
        _FkEscolaDadora = FkEscolaDadora
        _FkEscolaReceptora = FkEscolaReceptora
        _PacotesTransferidos = PacotesTransferidos
        _Nome_Escola_Receptora = nomeEscolaReceptora
    End Sub

End Class
End Namespace
