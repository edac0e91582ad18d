' Declares plain data holders for incident records. Two pairing classes each bind a Sinistro_View
' to a details object, CausaAcidente_view holds an id, a text and a Cod_MISI code, and
' DetalhesAtropelamento holds a large set of values about the other party, the vehicle, three
' witnesses and the student's schedule. None of these classes validates or computes anything.
' Values enter through constructors or setters and leave through getters or public fields
' unchanged.
Imports System.ComponentModel.DataAnnotations
Namespace LorroTix.DALSASE
''' <summary>
''' Pairs a Sinistro_View with its DetalhesAtropelamento through public fields. With no constructor,
''' both start as Nothing until the caller assigns them, so readers must check or fill them first.
''' </summary>
Public Class Atropelamento_View


    Public Sinistro As Sinistro_View
    Public Detalhes As DetalhesAtropelamento
End Class

''' <summary>
''' Same pairing shape, but with DetalhesSinistroNormal. The two pairing classes share no base type,
''' so code handling both kinds must treat each separately.
''' </summary>
Public Class SinistroNormal

    Public Sinistro As Sinistro_View
    Public Detalhes As DetalhesSinistroNormal
End Class
''' <summary>
''' The only constructor takes all three values, so code that needs a parameterless constructor
''' cannot create an instance. The properties allow any later change.
''' </summary>
Public Class CausaAcidente_view



    Dim _Id As Integer
    Dim _CausaAcidente As String
    Dim _Cod_MISI As Integer

    Public Property Id As Integer
        Get
            Return _Id
        End Get
        Set(value As Integer)
            _Id = value
        End Set
    End Property
    Property CausaAcidente As String
        Get
            Return _CausaAcidente
        End Get
        Set(value As String)
            _CausaAcidente = value
        End Set
    End Property
    Property Cod_MISI As Integer
        Get
            Return _Cod_MISI
        End Get
        Set(value As Integer)
            _Cod_MISI = value
        End Set
    End Property

    ''' <summary>
    ''' The parameter is CodMISI without the underscore, which matters when calling with named
    ''' arguments.
    ''' </summary>
    Sub New(Id As Integer, CausaAcidente As String, CodMISI As Integer)
        _Id = Id
        _CausaAcidente = CausaAcidente
        _Cod_MISI = CodMISI
    End Sub

End Class


''' <summary>
''' Every member is a String except DistanciaCasaEscola, an Integer. Nothing is trimmed or checked,
''' so empty strings and Nothing are stored exactly as given.
''' </summary>
Public Class DetalhesAtropelamento

    Dim _EntidadeQueTomouNotaDoAtropelamento As String
    Dim _AcompanhamentoAluno As String
    Dim _TipoLesaoProvavel As String
    Dim _NomeAtropelante As String
    Dim _EnderecoAtropelante As String
    Dim _NLicConducaoAtropelante As String
    Dim _MatriculaAtropelante As String
    Dim _DanosNoVeiculo As String
    Dim _EstadoCivilAtropelante As String
    Dim _ProfissaoAtropelante As String
    Dim _EntidadeEmissoraAtropelante As String
    Dim _TipoVeiculo As String
    Dim _NomeProprietarioVeiculo As String
    Dim _EnderecoPropreatarioVeiculo As String
    Dim _CompanhiaSegurosVeiculo As String
    Dim _ApoliceVeiculo As String
    Dim _Testemunha1Nome As String
    Dim _Testemunha1Profissao As String
    Dim _Testemunha2Nome As String
    Dim _Testemunha1Endereco As String
    Dim _Testemunha2Profissao As String
    Dim _Testemunha2Endereco As String
    Dim _Testemunha3Nome As String
    Dim _Testemunha3Profissao As String
    Dim _Testemunha3Endereco As String
    Dim _Observacoes As String
    ''' <summary>
    ''' Entry and exit times are free text, so no time format and no ordering between the two is
    ''' enforced.
    ''' </summary>
    Dim _HorarioEntradaAluno As String
    Dim _HorarioSaidaAluno As String
    Dim _DistanciaCasaEscola As Integer


    Public Property EntidadeQueTomouNotaDoAtropelamento As String
        Get
            Return _EntidadeQueTomouNotaDoAtropelamento
        End Get
        Set(value As String)
            _EntidadeQueTomouNotaDoAtropelamento = value
        End Set
    End Property
    Public Property AcompanhamentoAluno As String
        Get
            Return _AcompanhamentoAluno
        End Get
        Set(value As String)
            _AcompanhamentoAluno = value
        End Set
    End Property
    ''' <summary>
    ''' The public name drops the Provavel that the backing field _TipoLesaoProvavel keeps, so a
    ''' search for one name will not find the other.
    ''' </summary>
    Public Property TipoLesao As String
        Get
            Return _TipoLesaoProvavel
        End Get

        Set(value As String)
            _TipoLesaoProvavel = value
        End Set
    End Property
    Public Property NomeAtropelante As String
        Get
            Return _NomeAtropelante
        End Get

        Set(value As String)
            _NomeAtropelante = value
        End Set
    End Property
    ''' <summary>
    ''' Atropelante Address
    ''' </summary>
    ''' <returns></returns>
    Public Property EnderecoAtropelante As String
        Get
            Return _EnderecoAtropelante
        End Get
        Set(value As String)
            _EnderecoAtropelante = value
        End Set
    End Property

    ''' <summary>
    ''' Licence and plate are kept as strings, so letters, spaces and leading zeros survive as
    ''' entered.
    ''' </summary>
    Public Property NLicConducaoAtropelante As String
        Get
            Return _NLicConducaoAtropelante
        End Get
        Set(value As String)
            _NLicConducaoAtropelante = value
        End Set
    End Property
    Public Property MatriculaAtropelante As String
        Get
            Return _MatriculaAtropelante
        End Get
        Set(value As String)
            _MatriculaAtropelante = value
        End Set
    End Property

    Public Property DanosNoVeiculo As String
        Get
            Return _DanosNoVeiculo
        End Get
        Set(value As String)
            _DanosNoVeiculo = value
        End Set
    End Property
    Public Property EstadoCivilAtropelante As String
        Get
            Return _EstadoCivilAtropelante
        End Get
        Set(value As String)
            _EstadoCivilAtropelante = value
        End Set
    End Property
    Public Property ProfissaoAtropelante As String
        Get
            Return _ProfissaoAtropelante
        End Get
        Set(value As String)
            _ProfissaoAtropelante = value
        End Set
    End Property
    Public Property EntidadeEmissoraAtropelante As String
        Get
            Return _EntidadeEmissoraAtropelante
        End Get
        Set(value As String)
            _EntidadeEmissoraAtropelante = value
        End Set
    End Property

    ''' <summary>
    ''' Vehicle type
    ''' </summary>
    ''' <returns></returns>
    Public Property TipoVeiculo As String
        Get
            Return _TipoVeiculo
        End Get
        Set(value As String)
            _TipoVeiculo = value
        End Set
    End Property
    ''' <summary>
    ''' Vehicle's owner's name
    ''' </summary>
    ''' <returns></returns>
    Public Property NomeProprietarioVeiculo As String
        Get
            Return _NomeProprietarioVeiculo
        End Get
        Set(value As String)
            _NomeProprietarioVeiculo = value
        End Set
    End Property
    ''' <summary>
    ''' Vehicle's owner's address
    ''' </summary>
    ''' <returns></returns>
    Public Property EnderecoPropreatarioVeiculo As String
        Get
            Return _EnderecoPropreatarioVeiculo
        End Get
        Set(value As String)
            _EnderecoPropreatarioVeiculo = value
        End Set
    End Property
    Public Property CompanhiaSegurosVeiculo As String
        Get
            Return _CompanhiaSegurosVeiculo
        End Get
        Set(value As String)
            _CompanhiaSegurosVeiculo = value
        End Set
    End Property

    ''' <summary>
    ''' Number of policy
    ''' </summary>
    ''' <returns></returns>
    Public Property ApoliceVeiculo As String
        Get
            Return _ApoliceVeiculo
        End Get
        Set(value As String)
            _ApoliceVeiculo = value
        End Set
    End Property

    ''' <summary>
    ''' The three witnesses are stored as separate name, Profissao and Endereco slots rather than a
    ''' list. A fourth witness would need new fields, properties and constructor parameters.
    ''' </summary>
    Public Property Testemunha1Nome As String
        Get
            Return _Testemunha1Nome
        End Get
        Set(value As String)
            _Testemunha1Nome = value
        End Set
    End Property
    Public Property Testemunha1Profissao As String
        Get
            Return _Testemunha1Profissao
        End Get
        Set(value As String)
            _Testemunha1Profissao = value
        End Set
    End Property
    Public Property Testemunha1Endereco As String
        Get
            Return _Testemunha1Endereco
        End Get
        Set(value As String)
            _Testemunha1Endereco = value
        End Set
    End Property

    Public Property Testemunha2Nome As String
        Get
            Return _Testemunha2Nome
        End Get
        Set(value As String)
            _Testemunha2Nome = value
        End Set
    End Property
    Public Property Testemunha2Profissao As String
        Get
            Return _Testemunha2Profissao
        End Get
        Set(value As String)
            _Testemunha2Profissao = value
        End Set
    End Property
    Public Property Testemunha2Endereco As String
        Get
            Return _Testemunha2Endereco
        End Get
        Set(value As String)
            _Testemunha2Endereco = value
        End Set
    End Property
    Public Property Testemunha3Nome As String
        Get
            Return _Testemunha3Nome
        End Get
        Set(value As String)
            _Testemunha3Nome = value
        End Set
    End Property
    Public Property Testemunha3Profissao As String
        Get
            Return _Testemunha3Profissao
        End Get
        Set(value As String)
            _Testemunha3Profissao = value
        End Set
    End Property
    Public Property Testemunha3Endereco As String
        Get
            Return _Testemunha3Endereco
        End Get
        Set(value As String)
            _Testemunha3Endereco = value
        End Set
    End Property
    Public Property Observacoes As String
        Get
            Return _Observacoes
        End Get
        Set(value As String)
            _Observacoes = value
        End Set
    End Property

    Public Property HorarioEntradaAluno As String
        Get
            Return _HorarioEntradaAluno
        End Get
        Set(value As String)
            _HorarioEntradaAluno = value
        End Set
    End Property
    Public Property HorarioSaidaAluno As String
        Get
            Return _HorarioSaidaAluno
        End Get
        Set(value As String)
            _HorarioSaidaAluno = value
        End Set
    End Property
    ''' <summary>
    ''' Being an Integer, this cannot hold Nothing, so an unknown distance must be written as some
    ''' number chosen by the caller.
    ''' </summary>
    Public Property DistanciaCasaEscola As Integer
        Get
            Return _DistanciaCasaEscola
        End Get
        Set(value As Integer)
            _DistanciaCasaEscola = value
        End Set
    End Property
    ''' <summary>
    ''' These four are auto-implemented properties whose public names keep the leading underscore,
    ''' unlike the hand-written properties above. Callers and any data binding must use the
    ''' underscored names.
    ''' </summary>
    Public Property _Testemunha1Telefone As String
    Public Property _Testemunha2Telefone As String
    Public Property _Testemunha3Telefone As String
    Public Property _CausaProvavelAcidente As String

    ''' <summary>
    ''' Takes 33 positional parameters, 32 of them String. Swapping two string arguments compiles
    ''' and quietly stores values in the wrong fields. Named arguments tie each value to its
    ''' parameter, but several parameter names differ from the properties they fill.
    ''' </summary>
    Sub New(entidadeRegistou As String,
            acompanhado As String, tipolesao As String, NomeAtropelante As String, EnderecoAtropelante As String,
            NLicConducaoAtropelante As String, MatriculaAtropelante As String, DanosNoVeiculo As String,
            EstadoCivilAtropelante As String, ProfissaoAtropelante As String, EntidadeEmissoraAtropelante As String,
            TipoVeiculo As String, NomeProprietarioVeiculo As String, EnderecoPropreatarioVeiculo As String,
            CompanhiaSegurosVeiculo As String, ApoliceVeiculo As String, Testemunha1Nome As String,
            Testemunha1Profissao As String, Testemunha1Endereco As String, Testemunha2Nome As String,
            Testemunha2Profissao As String, Testemunha2Endereco As String, Testemunha3Nome As String,
            Testemunha3Profissao As String, Testemunha3Endereco As String, Observacoes As String,
            HorarioEntrada As String, HorarioSaida As String, DistanciaCasaEscola As Integer,
            Testemunha1Telefone As String, Testemunha2Telefone As String, Testemunha3Telefone As String, CausaProvavelAcidente As String)

        ' The first three parameters are named unlike their targets: entidadeRegistou fills
        ' EntidadeQueTomouNotaDoAtropelamento, acompanhado fills AcompanhamentoAluno, and
        ' tipolesao fills _TipoLesaoProvavel, read through TipoLesao.
        _EntidadeQueTomouNotaDoAtropelamento = entidadeRegistou
        _AcompanhamentoAluno = acompanhado
        _TipoLesaoProvavel = tipolesao


        ' Here the parameters share the properties' names. VB is case-insensitive and parameters
        ' hide members, so each right-hand side is the parameter and each value is written to the
        ' underscore field directly.
        _NomeAtropelante = NomeAtropelante
        _EnderecoAtropelante = EnderecoAtropelante
        _NLicConducaoAtropelante = NLicConducaoAtropelante
        _MatriculaAtropelante = MatriculaAtropelante
        _DanosNoVeiculo = DanosNoVeiculo
        _EstadoCivilAtropelante = EstadoCivilAtropelante
        _ProfissaoAtropelante = ProfissaoAtropelante
        _EntidadeEmissoraAtropelante = EntidadeEmissoraAtropelante

        _TipoVeiculo = TipoVeiculo
        _NomeProprietarioVeiculo = NomeProprietarioVeiculo
        _EnderecoPropreatarioVeiculo = EnderecoPropreatarioVeiculo
        _CompanhiaSegurosVeiculo = CompanhiaSegurosVeiculo
        _ApoliceVeiculo = ApoliceVeiculo

        ' The parameters arrive as name, Profissao, Endereco for each witness in turn, which is
        ' the order a positional call must follow.
        _Testemunha1Nome = Testemunha1Nome
        _Testemunha1Profissao = Testemunha1Profissao
        _Testemunha1Endereco = Testemunha1Endereco

        _Testemunha2Nome = Testemunha2Nome
        _Testemunha2Profissao = Testemunha2Profissao
        _Testemunha2Endereco = Testemunha2Endereco

        _Testemunha3Nome = Testemunha3Nome
        _Testemunha3Profissao = Testemunha3Profissao
        _Testemunha3Endereco = Testemunha3Endereco

        _Observacoes = Observacoes

        ' HorarioEntrada and HorarioSaida fill HorarioEntradaAluno and HorarioSaidaAluno, so
        ' named-argument calls must use the shorter parameter names.
        _HorarioEntradaAluno = HorarioEntrada
        _HorarioSaidaAluno = HorarioSaida
        _DistanciaCasaEscola = DistanciaCasaEscola
        ' These assignments go through the underscored auto-properties, not plain fields. The
        ' right-hand names are the last four parameters, with the three phone numbers ahead of
        ' CausaProvavelAcidente.
        _Testemunha1Telefone = Testemunha1Telefone
        _Testemunha2Telefone = Testemunha2Telefone
        _Testemunha3Telefone = Testemunha3Telefone
        _CausaProvavelAcidente = CausaProvavelAcidente
    End Sub
End Class
End Namespace
