' Holds one student's circuit pass record: the pass key, student key, process number, name, school
' key and name, school year, class, and the circuit's key and text. Every value is settable. Clone
' builds a separate copy through the constructor, so callers can modify the copy while the
' original stays as it was.
Namespace LorroTix.DALSASE
Public Class SenhaPassCircuito_View
    Implements ICloneable


    Private _PK_SenhaPassCircuito As Integer

    Private _FK_Aluno As Integer

    Private _Processo As Integer

    Private _Nome As String

    Private _Fk_Escola As Integer
    Private _Escola As String

    Private _AnoLectivo As Integer
    Private _Turma As String

    ''' <summary>
    ''' The circuit key and the Circuito text are stored independently; changing one does not update
    ''' the other.
    ''' </summary>
    Private _IdCircuito As Integer

    Private _Circuito As String

    Public Property PK_SenhaPassCircuito As Integer
        Get
            Return _PK_SenhaPassCircuito
        End Get
        Set(value As Integer)
            _PK_SenhaPassCircuito = value
        End Set
    End Property

    Public Property FK_Aluno As Integer
        Get
            Return _FK_Aluno
        End Get
        Set(value As Integer)
            _FK_Aluno = value
        End Set
    End Property

    Public Property Processo As Integer
        Get
            Return _Processo
        End Get
        Set(value As Integer)
            _Processo = value
        End Set
    End Property

    Public Property Nome As String
        Get
            Return _Nome
        End Get
        Set(value As String)
            _Nome = value
        End Set
    End Property

    Public Property Fk_Escola As Integer
        Get
            Return _Fk_Escola
        End Get
        Set(value As Integer)
            _Fk_Escola = value
        End Set
    End Property

    Public Property Escola As String
        Get
            Return _Escola
        End Get
        Set(value As String)
            _Escola = value
        End Set
    End Property

    Public Property AnoLectivo As Integer
        Get
            Return _AnoLectivo
        End Get
        Set(value As Integer)
            _AnoLectivo = value
        End Set
    End Property


    Public Property Turma As String
        Get
            Return _Turma
        End Get
        Set(value As String)
            _Turma = value
        End Set
    End Property

    Public Property IdCircuito As Integer
        Get
            Return _IdCircuito
        End Get
        Set(value As Integer)
            _IdCircuito = value
        End Set
    End Property

    Public Property Circuito As String
        Get
            Return _Circuito
        End Get
        Set(value As String)
            _Circuito = value
        End Set
    End Property

    ''' <summary>
    ''' Turma and AnoLectivo come before the school key and name, unlike the field order. Clone
    ''' passes values in this same order, so the two must change together.
    ''' </summary>
    Sub New(PK_SenhaPassCircuito As Integer, FKAluno As Integer, Processo As Integer, Nome As String, Turma As String, AnoLectivo As Integer, idEscola As Integer, Escola As String, IdCircuito As Integer, circuito As String)
        _PK_SenhaPassCircuito = PK_SenhaPassCircuito
        _FK_Aluno = FKAluno
        _Processo = Processo
        _Nome = Nome
        _Turma = Turma
        _AnoLectivo = AnoLectivo
        _Fk_Escola = idEscola
        _Escola = Escola
        _IdCircuito = IdCircuito
        _Circuito = circuito

    End Sub
    ''' <summary>
    ''' All fields are integers or immutable strings, so the copy shares no mutable state with this
    ''' instance. A newly added field has to be threaded through both this call and the constructor,
    ''' or it will be lost in the copy.
    ''' </summary>
    Function Clone() As Object Implements ICloneable.Clone
        Return New SenhaPassCircuito_View(PK_SenhaPassCircuito, FK_Aluno, Processo, Nome, Turma, Me.AnoLectivo, Fk_Escola, Me.Escola, IdCircuito, Circuito)
    End Function
End Class
End Namespace
