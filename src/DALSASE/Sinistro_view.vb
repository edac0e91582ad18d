' Holds one accident case in full: id and number, date and school year, keys for location,
' probable cause and injured body area, free-text description and school opinion, student and
' class data, hospital, status flags, closing date, referral type, enrolment key, three enrolment
' flags and a NumBenef string. Only Id is fixed after construction. Every other value can be
' replaced through its setter without any check. Nothing here ties ProcessoConcluido to
' DataEncerramento, or the class keys to the class text.
Namespace LorroTix.DALSASE
Public Class Sinistro_View

    ''' <summary>
    ''' Backing field for the read-only Id; it is assigned only in the constructor.
    ''' </summary>
    Private _ID As Integer
    Private _Numero As Integer


    Private _Data As Date
    ''' <summary>
    ''' The location, probable-cause and, further down, injured-body-area values are raw integer
    ''' keys. No lookup or validation happens in this class.
    ''' </summary>
    Private _FkLocalSinistro As Integer
    Private _FkCausaProvavel As Integer


    Private _DescricaoSinistro As String
    Private _ParecerEstabelecimentoEnsino As String
    Private _FkAluno As Integer

    ''' <summary>
    ''' Class year and name are kept as text alongside the numeric keys _FK_AnoEscolar and
    ''' _FK_Turma. Both forms are stored, and neither is derived from the other.
    ''' </summary>
    Private _Ano_Turma As String

    Private _Nome_Turma As String
    Private _FkLocalCorpoLesionado As Integer
    Private _Hospital As String
    Private _Atropelamento As Boolean

    Private _ProcessoConcluido As Boolean

    ''' <summary>
    ''' Date is a value type, so a caller with no closing date must still pass one. Passing Nothing
    ''' stores Date.MinValue, and readers see that value rather than Nothing.
    ''' </summary>
    Private _DataEncerramento As Date
    Private _AnoLectivo As Integer

    Private _FK_TipoEncaminhamento As Integer

    Private _Danos_ATerceiros As Boolean

    Private _FK_AnoEscolar As Integer
    Private _FK_Turma As Integer
    Private _FK_Matricula As Integer


    ''' <summary>
    ''' These are three independent flags with no code keeping them mutually exclusive. Any
    ''' combination, including all False, can be stored.
    ''' </summary>
    Private _Matricula_Basico As Boolean
    Private _Matricula_Profissional As Boolean
    Private _Matricula_EFA As Boolean

    ''' <summary>
    ''' Kept as a String, so leading zeros or non-digit characters survive unchanged.
    ''' </summary>
    Private _NumBenef As String
    ''' <summary>
    ''' There is no setter, so Id can only be given through the constructor.
    ''' </summary>
    Public ReadOnly Property Id As Integer
        Get
            Return _ID
        End Get
    End Property

    Public Property Numero As Integer
        Get
            Return _Numero
        End Get
        Set(value As Integer)
            _Numero = value
        End Set
    End Property
    Public Property Data As Date
        Get
            Return _Data
        End Get
        Set(value As Date)
            _Data = value
        End Set
    End Property

    Public Property FkLocalSinistro As Integer
        Get
            Return _FkLocalSinistro
        End Get
        Set(value As Integer)
            _FkLocalSinistro = value
        End Set
    End Property

    Public Property FkCausaProvavel As Integer
        Get
            Return _FkCausaProvavel
        End Get
        Set(value As Integer)
            _FkCausaProvavel = value
        End Set
    End Property

    Public Property DescricaoSinistro As String
        Get
            Return _DescricaoSinistro
        End Get
        Set(value As String)
            _DescricaoSinistro = value
        End Set
    End Property

    Public Property ParecerEstabelecimentoEnsino As String
        Get
            Return _ParecerEstabelecimentoEnsino
        End Get
        Set(value As String)
            _ParecerEstabelecimentoEnsino = value
        End Set
    End Property

    Public Property FkAluno As Integer
        Get
            Return _FkAluno
        End Get
        Set(value As Integer)
            _FkAluno = value
        End Set
    End Property

    Public Property Ano_Turma As String
        Get
            Return _Ano_Turma
        End Get
        Set(value As String)
            _Ano_Turma = value
        End Set
    End Property

    Public Property Nome_Turma As String
        Get
            Return _Nome_Turma
        End Get
        Set(value As String)
            _Nome_Turma = value
        End Set
    End Property

    Public Property FkLocalCorpoLesionado As Integer
        Get
            Return _FkLocalCorpoLesionado
        End Get
        Set(value As Integer)
            _FkLocalCorpoLesionado = value
        End Set
    End Property

    Public Property Hospital As String
        Get
            Return _Hospital
        End Get
        Set(value As String)
            _Hospital = value
        End Set
    End Property

    Public Property Atropelamento As Boolean
        Get
            Return _Atropelamento
        End Get
        Set(value As Boolean)
            _Atropelamento = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this flag does not touch DataEncerramento. Callers that close or reopen a case must
    ''' update the date themselves.
    ''' </summary>
    Public Property ProcessoConcluido As Boolean
        Get
            Return _ProcessoConcluido
        End Get
        Set(value As Boolean)
            _ProcessoConcluido = value
        End Set
    End Property

    Public Property DataEncerramento As Date
        Get
            Return _DataEncerramento
        End Get
        Set(value As Date)
            _DataEncerramento = value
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

    Public Property FK_TipoEncaminhamento As Integer
        Get
            Return _FK_TipoEncaminhamento
        End Get
        Set(value As Integer)
            _FK_TipoEncaminhamento = value
        End Set
    End Property



    ''' <summary>
    ''' Like the other flags, this is stored as given and has no effect on any other field.
    ''' </summary>
    Public Property Danos_ATerceiros As Boolean
        Get
            Return _Danos_ATerceiros
        End Get
        Set(value As Boolean)
            _Danos_ATerceiros = value
        End Set
    End Property

    Public Property FK_AnoEscolar As Integer
        Get
            Return _FK_AnoEscolar
        End Get
        Set(value As Integer)
            _FK_AnoEscolar = value
        End Set
    End Property

    Public Property FK_Turma As Integer
        Get
            Return _FK_Turma
        End Get
        Set(value As Integer)
            _FK_Turma = value
        End Set
    End Property

    Public Property FK_Matricula As Integer
        Get
            Return _FK_Matricula
        End Get
        Set(value As Integer)
            _FK_Matricula = value
        End Set
    End Property

    Public Property Matricula_Basico As Boolean
        Get
            Return _Matricula_Basico
        End Get
        Set(value As Boolean)
            _Matricula_Basico = value
        End Set
    End Property

    Public Property Matricula_Profissional As Boolean
        Get
            Return _Matricula_Profissional
        End Get
        Set(value As Boolean)
            _Matricula_Profissional = value
        End Set
    End Property

    Public Property Matricula_EFA As Boolean
        Get
            Return _Matricula_EFA
        End Get
        Set(value As Boolean)
            _Matricula_EFA = value
        End Set
    End Property

    Public Property NumBenef As String
        Get
            Return _NumBenef
        End Get
        Set(value As String)
            _NumBenef = value
        End Set
    End Property

    ''' <summary>
    ''' Takes 25 positional arguments whose order differs from the field order; anoLectivo is third,
    ''' before Data. Many neighbouring parameters share a type: Integer keys in a row, adjacent
    ''' Booleans, and the two class strings. Swapped arguments therefore compile and land in the
    ''' wrong field. ParecerEstabilidadeEnsino fills _ParecerEstabelecimentoEnsino. Encerramento is
    ''' declared DateTime, which in VB is the same type as Date.
    ''' </summary>
    Sub New(ID As Integer, Numero As Integer, anoLectivo As Integer, Data As Date, FkLocalSinistro As Integer, FkCausaProvavel As Integer, DescricaoSinistro As String, ParecerEstabilidadeEnsino As String, FkAluno As Integer, AnoTurma As String, NomeTurma As String, FkLocalCorpoLesionado As Integer, Hospital As String, Atropelamento As Boolean, ProcessoConcluido As Boolean, Encerramento As DateTime, FKTipoEncaminhamento As Integer, DanosATerceiros As Boolean, FKAnoEscolar As Integer, FKTurma As Integer, FKMatricula As Integer, MatriculaBasico As Boolean, MatriculaProfissional As Boolean, MatriculaEFA As Boolean, NumBenef As String)
        _ID = ID
        _Numero = Numero
        _AnoLectivo = anoLectivo
        _Data = Data
        _FkLocalSinistro = FkLocalSinistro
        _FkCausaProvavel = FkCausaProvavel
        _DescricaoSinistro = DescricaoSinistro
        _ParecerEstabelecimentoEnsino = ParecerEstabilidadeEnsino
        _FkAluno = FkAluno
        _Ano_Turma = AnoTurma
        _Nome_Turma = NomeTurma
        _FkLocalCorpoLesionado = FkLocalCorpoLesionado
        _Hospital = Hospital
        _Atropelamento = Atropelamento
        _ProcessoConcluido = ProcessoConcluido
        _DataEncerramento = Encerramento
        _FK_TipoEncaminhamento = FKTipoEncaminhamento
        _Danos_ATerceiros = DanosATerceiros
        _FK_AnoEscolar = FKAnoEscolar
        _FK_Turma = FKTurma
        _FK_Matricula = FKMatricula
        _Matricula_Basico = MatriculaBasico
        _Matricula_Profissional = MatriculaProfissional
        _Matricula_EFA = MatriculaEFA
        _NumBenef = NumBenef

    End Sub


End Class
End Namespace
