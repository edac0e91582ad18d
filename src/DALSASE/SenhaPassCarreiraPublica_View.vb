' Holds one student's public-route pass record: the pass key, student key, process number, name,
' school key and name, school year, class, two amounts, and the locality key and name. Every value
' is settable. Clone builds a separate copy by passing the current property values back through
' the constructor, so a caller can edit the copy without touching the original.
Namespace LorroTix.DALSASE
Public Class SenhaPassCarreiraPublica_View
    Implements ICloneable

    Private _PK_SenhaPassCarreiraPublica As Integer

    Private _FK_Aluno As Integer
    Private _Processo As Integer
    Private _Nome As String
    Private _FK_Escola As Integer

    Private _Escola As String

    Private _AnoLectivo As Integer

    Private _Turma As String
    ''' <summary>
    ''' Valor and ValorAPagar are separate Doubles, and nothing here derives one from the other.
    ''' </summary>
    Private _Valor As Double
    Private _ValorAPagar As Double

    ''' <summary>
    ''' The locality key and its text are kept side by side and are not reconciled by this class.
    ''' </summary>
    Private _IdLocalidade As Integer

    Private _Localidade As String
    Public Property PK_SenhaPassCarreiraPublica As Integer
        Get
            Return _PK_SenhaPassCarreiraPublica
        End Get
        Set(value As Integer)
            _PK_SenhaPassCarreiraPublica = value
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

    Public Property FK_Escola As Integer
        Get
            Return _FK_Escola
        End Get
        Set(value As Integer)
            _FK_Escola = value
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

    Public Property Valor As Double
        Get
            Return _Valor
        End Get
        Set(value As Double)
            _Valor = value
        End Set
    End Property

    Public Property ValorAPagar As Double
        Get
            Return _ValorAPagar
        End Get
        Set(value As Double)
            _ValorAPagar = value
        End Set
    End Property

    Public Property IdLocalidade As Integer
        Get
            Return _IdLocalidade
        End Get
        Set(value As Integer)
            _IdLocalidade = value
        End Set
    End Property

    Public Property Localidade As String
        Get
            Return _Localidade
        End Get
        Set(value As String)
            _Localidade = value
        End Set
    End Property

    ''' <summary>
    ''' The argument order differs from the field order. Turma and AnoLectivo come before fkEscola
    ''' and Escola, and idLocalidade and localidade come last. Clone relies on this exact order, so
    ''' any change here must be mirrored there.
    ''' </summary>
    Public Sub New(PKSenhaPassCarreiraPublica As Integer, FKAluno As Integer, Processo As Integer, Nome As String, Turma As String, AnoLectivo As Integer, fkEscola As Integer, Escola As String, Valor As Double, ValorAPagar As Double, idLocalidade As Integer, localidade As String)
        _PK_SenhaPassCarreiraPublica = PKSenhaPassCarreiraPublica
        _FK_Aluno = FKAluno
        _Processo = Processo
        _Nome = Nome
        _FK_Escola = fkEscola
        _Escola = Escola
        _AnoLectivo = AnoLectivo
        _Turma = Turma
        _Valor = Valor
        _ValorAPagar = ValorAPagar
        _IdLocalidade = idLocalidade
        _Localidade = localidade

    End Sub
    ''' <summary>
    ''' Every field is a number or an immutable string, so the new object shares no mutable state,
    ''' and setting its properties leaves this instance intact. A field added to the class must also
    ''' be added here and to the constructor, or the copy will hold the field's default value.
    ''' </summary>
    Function Clone() As Object Implements ICloneable.Clone
        Return New SenhaPassCarreiraPublica_View(PK_SenhaPassCarreiraPublica, FK_Aluno, Processo, Nome, Turma, Me.AnoLectivo, FK_Escola, Me.Escola, Valor, ValorAPagar, IdLocalidade, Localidade)
    End Function
End Class
End Namespace
