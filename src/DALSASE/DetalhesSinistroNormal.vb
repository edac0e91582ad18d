Namespace LorroTix.DALSASE
''' <summary>
''' Extra details for an accident report. Every field is set by the constructor, and no field is
''' checked against another.
''' </summary>
Public Class DetalhesSinistroNormal
    ''' <summary>
    ''' The times are Strings, so their format is whatever the caller supplies.
    ''' </summary>
    Private _HorarioEntrada As String
    ''' <summary>
    ''' Held as supplied, in the same free form as _HorarioEntrada; nothing compares the two, so a
    ''' leaving time earlier than the entry time is stored without complaint.
    ''' </summary>
    Private _HorarioSaida As String
    ''' <summary>
    ''' An Integer, so a fractional distance must be rounded by the caller before it reaches the
    ''' constructor or setter; the code fixes no unit, and negative values are accepted.
    ''' </summary>
    Private _DistanciaEscolaCasa As Integer
    Private _ProfessorResponsavelPresente As Boolean
    ''' <summary>
    ''' Stored exactly as passed; nothing in this class checks what the number refers to, and 0 is
    ''' kept like any other value.
    ''' </summary>
    Private _FkResponsabilidade As Integer
    ''' <summary>
    ''' Like every String field here, it holds Nothing if the caller passes Nothing, and the getter
    ''' hands that Nothing back unchanged.
    ''' </summary>
    Private _TestemunhaProfessor As String
    ''' <summary>
    ''' Each witness flag is independent of its name field. A flag can be True with an empty name,
    ''' or the reverse.
    ''' </summary>
    Private _ProfessorTestemunhou As Boolean
    Private _AlunoTestemunhou As Boolean
    Private _OutroTestemunhou As Boolean
    ''' <summary>
    ''' Free text with no length limit or required format in this class.
    ''' </summary>
    Private _LocalTratamento As String
    Private _Trangressao As Boolean
    Private _Observacoes As String
    Private _NomeResponsavel As String
    Private _TestemunhaAluno As String
    Private _TestemunhaOutro As String
    ''' <summary>
    ''' Address and age of third parties (_IdadeTerceiros) are separate fields, so either can be
    ''' filled while the other is left empty or 0.
    ''' </summary>
    Private _EnderecoTerceiros As String

    ''' <summary>
    ''' Integer, so an unknown age is indistinguishable from 0.
    ''' </summary>
    Private _IdadeTerceiros As Integer
    Private _OcorreuDevidoOutros As String
    Private _MedidasPrevencao As String
    Private _DescricaoDeficiencia As String
    ''' <summary>
    ''' Both flags are Booleans set independently of _DescricaoDeficiencia, so a True flag does not
    ''' require a description here.
    ''' </summary>
    Private _DeficienciaInstalacao As Boolean
    Private _FaltaVigilancia As Boolean
    ''' <summary>
    ''' The backing field is spelled _Trangressao.
    ''' </summary>
    Public Property Transgressao As Boolean

        Get
            Return _Trangressao
        End Get
        Set(value As Boolean)
            _Trangressao = value
        End Set
    End Property

    ''' <summary>
    ''' Each property below passes straight through to its field, so a setter call replaces the
    ''' value the constructor stored, with no format check and no effect on any other field.
    ''' </summary>
    Public Property HorarioEntrada As String
        Get
            Return _HorarioEntrada
        End Get
        Set(value As String)
            _HorarioEntrada = value
        End Set
    End Property

    Public Property HorarioSaida As String
        Get
            Return _HorarioSaida
        End Get
        Set(value As String)
            _HorarioSaida = value
        End Set
    End Property

    ''' <summary>
    ''' Any Integer is accepted, including negative numbers, since the setter performs no range
    ''' test.
    ''' </summary>
    Public Property DistanciaEscolaCasa As Integer
        Get
            Return _DistanciaEscolaCasa
        End Get
        Set(value As Integer)
            _DistanciaEscolaCasa = value
        End Set
    End Property

    Public Property ProfessorResponsavelPresente As Boolean
        Get
            Return _ProfessorResponsavelPresente
        End Get
        Set(value As Boolean)
            _ProfessorResponsavelPresente = value
        End Set
    End Property

    ''' <summary>
    ''' The setter can overwrite the number after construction, and the new value is not validated
    ''' here either.
    ''' </summary>
    Public Property FkResponsabilidade As Integer
        Get
            Return _FkResponsabilidade
        End Get
        Set(value As Integer)
            _FkResponsabilidade = value
        End Set
    End Property

    Public Property TestemunhaProfessor As String
        Get
            Return _TestemunhaProfessor
        End Get
        Set(value As String)
            _TestemunhaProfessor = value
        End Set
    End Property

    Public Property TestemunhaAluno As String
        Get
            Return _TestemunhaAluno
        End Get
        Set(value As String)
            _TestemunhaAluno = value
        End Set
    End Property

    Public Property TestemunhaOutro As String
        Get
            Return _TestemunhaOutro
        End Get
        Set(value As String)
            _TestemunhaOutro = value
        End Set
    End Property

    Public Property OcorreuDevidoOutros As String
        Get
            Return _OcorreuDevidoOutros
        End Get
        Set(value As String)
            _OcorreuDevidoOutros = value
        End Set
    End Property

    Public Property MedidasPrevencao As String
        Get
            Return _MedidasPrevencao
        End Get
        Set(value As String)
            _MedidasPrevencao = value
        End Set
    End Property

    Public Property DescricaoDeficiencia As String
        Get
            Return _DescricaoDeficiencia
        End Get
        Set(value As String)
            _DescricaoDeficiencia = value
        End Set
    End Property

    Public Property DeficienciaInstalacao As Boolean
        Get
            Return _DeficienciaInstalacao
        End Get
        Set(value As Boolean)
            _DeficienciaInstalacao = value
        End Set
    End Property

    Public Property FaltaVigilancia As Boolean
        Get
            Return _FaltaVigilancia
        End Get
        Set(value As Boolean)
            _FaltaVigilancia = value
        End Set
    End Property

    ''' <summary>
    ''' A negative age would be stored as given, because the setter does no range check.
    ''' </summary>
    Public Property IdadeTerceiros As Integer
        Get
            Return _IdadeTerceiros
        End Get
        Set(value As Integer)
            _IdadeTerceiros = value
        End Set
    End Property

    Public Property EnderecoTerceiros As String
        Get
            Return _EnderecoTerceiros
        End Get
        Set(value As String)
            _EnderecoTerceiros = value
        End Set
    End Property

    Public Property ProfessorTestemunhou As Boolean
        Get
            Return _ProfessorTestemunhou
        End Get
        Set(value As Boolean)
            _ProfessorTestemunhou = value
        End Set
    End Property

    Public Property AlunoTestemunhou As Boolean
        Get
            Return _AlunoTestemunhou
        End Get
        Set(value As Boolean)
            _AlunoTestemunhou = value
        End Set
    End Property

    Public Property OutroTestemunhou As Boolean
        Get
            Return _OutroTestemunhou
        End Get
        Set(value As Boolean)
            _OutroTestemunhou = value
        End Set
    End Property

    ''' <summary>
    ''' The text given here is unrelated to the witness and flag fields; nothing links treatment
    ''' location to the other members.
    ''' </summary>
    Public Property LocalTratamento As String
        Get
            Return _LocalTratamento
        End Get
        Set(value As String)
            _LocalTratamento = value
        End Set
    End Property
    ''' <summary>
    ''' Free text; an empty string and Nothing are both kept as passed.
    ''' </summary>
    Public Property Observacoes As String
        Get
            Return _Observacoes
        End Get
        Set(value As String)
            _Observacoes = value
        End Set
    End Property

    Public Property NomeResponsavel As String
        Get
            Return _NomeResponsavel
        End Get
        Set(value As String)
            _NomeResponsavel = value
        End Set
    End Property

    ''' <summary>
    ''' The argument order differs from the field order. Twenty-two positional arguments, many of
    ''' them consecutive Strings or Booleans, compile with any two of the same type swapped. Callers
    ''' must follow this sequence exactly.
    ''' </summary>
    Sub New(HorarioEntrada As String, HorarioSaida As String, DistanciaEscolaCasa As Integer, ProfessorResponsavelPresente As Boolean, FkResponsabilidade As Integer, TestemunhaProfessor As String, ProfessorTestemunhou As Boolean, AlunoTestemunhou As Boolean, OutroTestemunhou As Boolean, LocalTratamento As String, transgressao As Boolean, Observacoes As String, NomeResponsavel As String, TestemunhaAluno As String, TestemunhaOutro As String, EnderecoTerceiros As String, IdadeTerceiros As Integer, OcorreuDevidoOutros As String, MedidasPrevencao As String, DescricaoDeficiencia As String, DeficienciaInstalacao As Boolean, FaltaVigilancia As Boolean)
        ' Each statement copies one argument into one field, and none reads another field, so the
        ' order of these assignments does not change the result.
        _HorarioEntrada = HorarioEntrada
        _HorarioSaida = HorarioSaida
        _DistanciaEscolaCasa = DistanciaEscolaCasa
        _ProfessorResponsavelPresente = ProfessorResponsavelPresente
        _FkResponsabilidade = FkResponsabilidade
        _TestemunhaProfessor = TestemunhaProfessor
        ' TestemunhaAluno and TestemunhaOutro are the 14th and 15th arguments, both Strings; a
        ' caller that swaps them still compiles, and the student witness name would then end up in
        ' _TestemunhaOutro.
        _TestemunhaAluno = TestemunhaAluno
        _TestemunhaOutro = TestemunhaOutro
        _EnderecoTerceiros = EnderecoTerceiros
        _IdadeTerceiros = IdadeTerceiros
        _OcorreuDevidoOutros = OcorreuDevidoOutros
        ' The three witness flags are arguments 7, 8 and 9, all Booleans, so a call passing True,
        ' False, False in the wrong slots silently marks a different witness.
        _ProfessorTestemunhou = ProfessorTestemunhou
        _AlunoTestemunhou = AlunoTestemunhou
        _OutroTestemunhou = OutroTestemunhou
        ' LocalTratamento is the 10th argument, between the witness flags and transgressao, so it
        ' is easily confused with the Strings at positions 12 and 13.
        _LocalTratamento = LocalTratamento
        ' The argument transgressao lands in _Trangressao, which is exposed as Transgressao.
        _Trangressao = transgressao
        ' Observacoes and NomeResponsavel are the 12th and 13th arguments, adjacent Strings that
        ' compile when exchanged.
        _Observacoes = Observacoes
        _NomeResponsavel = NomeResponsavel
        _MedidasPrevencao = MedidasPrevencao
        _DescricaoDeficiencia = DescricaoDeficiencia
        _DeficienciaInstalacao = DeficienciaInstalacao
        ' After this last assignment every one of the 22 fields holds its argument; afterwards
        ' each can be changed on its own through its setter.
        _FaltaVigilancia = FaltaVigilancia
    End Sub
End Class
End Namespace
