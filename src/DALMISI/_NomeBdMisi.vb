Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Data.SqlClient

Namespace LorroTix.DALMISI
#Region "Schema"
''' <summary>
''' Holds the table names on the MISI provider as shared strings, so queries can name a table
''' without repeating the literal. Each value must match the database table exactly. Several member
''' names differ from their table name (Ao_Provincium holds "AO_Provincia", TipoFaltum holds
''' "TipoFalta"), so match by value, not by member name, when comparing with the database.
''' </summary>
Public Structure Tables
   ''' <summary>
   ''' Visual Basic requires a structure to declare at least one instance field or event, and shared
   ''' members do not count. This field exists only so the structure compiles; removing it breaks
   ''' the build.
   ''' </summary>
   Dim x As Integer
   ''' <summary>
   ''' These are writable shared fields, not constants, so an assignment anywhere in the process
   ''' changes the name every later caller sees. The same literals are repeated in Schema and in
   ''' each record class, and renaming a table means changing every copy together.
   ''' </summary>
   Public Shared _NomeBdMisi As String = "_NomeBdMisi"
   Public Shared Agrupamentos_Misi As String = "Agrupamentos_MISI"
   Public Shared Ao_Comuna As String = "AO_Comuna"
   Public Shared Ao_Municipio As String = "AO_Municipio"
   Public Shared Ao_Provincium As String = "AO_Provincia"
   Public Shared AreaFormacao As String = "AreaFormacao"
   Public Shared AreaFormacao_Misi As String = "AreaFormacao_MISI"
   Public Shared ArquivoIdentificacao As String = "ArquivoIdentificacao"
   Public Shared AvaliacaoQualitativa As String = "AvaliacaoQualitativa"
   Public Shared ClasseProfissao_Misi As String = "ClasseProfissao_MISI"
   Public Shared ComponenteFormacao As String = "ComponenteFormacao"
   Public Shared Concelhos_Misi As String = "Concelhos_MISI"
   Public Shared Curso As String = "Curso"
   Public Shared Cursos_Ufcd As String = "Cursos_UFCD"
   Public Shared CursosArtisticos_CodigoMISI As String = "CursosArtisticos_CodigoMISI"
   Public Shared CursosCEF_CodigoMISI As String = "CursosCEF_CodigoMISI"
   Public Shared CursosVoc_CodigoMISI As String = "CursosVoc_CodigoMISI"
   Public Shared CursoWinGA As String = "CursoWinGA"
   Public Shared D_CursosCEF_Efa_Prof_Memisi As String = "D_CursosCEF_EFA_Prof_MEMISI"
   Public Shared D_Versao As String = "D_Versao"
   Public Shared Disciplina As String = "Disciplina"
   Public Shared DisciplinasMISI As String = "DisciplinasMISI"
   Public Shared DisciplinaWinGA As String = "DisciplinaWinGA"
   Public Shared DistribuicaoCurricular As String = "DistribuicaoCurricular"
   Public Shared Distritos_Misi As String = "Distritos_MISI"
   Public Shared Escolas_Misi As String = "Escolas_MISI"
   Public Shared EscolasAcore As String = "EscolasAcores"
   Public Shared EscolasPrivado_Misi As String = "EscolasPrivado_MISI"
   Public Shared FormacaoAcademica_Misi As String = "FormacaoAcademica_MISI"
   Public Shared Freguesias_Misi As String = "Freguesias_MISI"
   Public Shared GrupoOpcaoDisciplinar As String = "GrupoOpcaoDisciplinar"
   Public Shared GrupoOpcaoDisciplinarWinGA As String = "GrupoOpcaoDisciplinarWinGA"
   Public Shared MatrizCurricular As String = "MatrizCurricular"
   Public Shared ModuloCurricular As String = "ModuloCurricular"
   Public Shared ModuloCurricularWinGA As String = "ModuloCurricularWinGA"
   Public Shared ModuloDisciplina As String = "ModuloDisciplina"
   Public Shared Nacionalidade_Misi As String = "Nacionalidade_MISI"
   Public Shared NivelEnsino As String = "NivelEnsino"
   Public Shared Parentesco_Misi As String = "Parentesco_MISI"
   Public Shared Profissao_Misi As String = "Profissao_MISI"
   Public Shared Profissao_Misi_Apagada As String = "Profissao_MISI_Apagada"
   Public Shared ProfissoesExemplos_Misi As String = "ProfissoesExemplos_MISI"
   Public Shared SistemaEnsino As String = "SistemaEnsino"
   Public Shared SistemaSaude As String = "SistemaSaude"
   Public Shared SituacaoEmprego_Misi As String = "SituacaoEmprego_MISI"
   Public Shared SituacaoMatricula As String = "SituacaoMatricula"
   Public Shared T_Codigos_Postai As String = "T_CODIGOS_POSTAIS"
   Public Shared TipoAbonoFamilium As String = "TipoAbonoFamilia"
   Public Shared TipoAvaliacao As String = "TipoAvaliacao"
   Public Shared TipoAvaliacaoQualitativa As String = "TipoAvaliacaoQualitativa"
   Public Shared TipoContratoME_Misi As String = "TipoContratoME_MISI"
   Public Shared TipoFaltum As String = "TipoFalta"
   Public Shared TipologiaCurso As String = "TipologiaCurso"
   Public Shared TipologiaEscolaMISI As String = "TipologiaEscolaMISI"
   Public Shared TipoTransporte As String = "TipoTransporte"
End Structure

''' <summary>
''' Exposes one TableSchema.Table per table, each looked up by name on the "SubSonicProviderMISI"
''' provider. Nothing is cached in this class: every read of a property calls DataService.GetSchema
''' again, so keep the result in a local when it is needed repeatedly.
''' </summary>
Public Class Schema

#Region "Class Record Schema property"
	''' <summary>
    ''' Returns a TableSchema.Table object for the _NomeBdMisi table
    ''' </summary>
    Public Shared ReadOnly Property _NomeBdMisi() As TableSchema.Table
        Get
            ' Both the table name and the provider name must match the configured database. The
            ' provider name is repeated in every property here, in DB and in each record class, so
            ' all copies have to change together.
            Return DataService.GetSchema("_NomeBdMisi", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the Agrupamentos_MISI table
    ''' </summary>
    Public Shared ReadOnly Property Agrupamentos_Misi() As TableSchema.Table
        Get
            Return DataService.GetSchema("Agrupamentos_MISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the AO_Comuna table
    ''' </summary>
    Public Shared ReadOnly Property Ao_Comuna() As TableSchema.Table
        Get
            Return DataService.GetSchema("AO_Comuna", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the AO_Municipio table
    ''' </summary>
    Public Shared ReadOnly Property Ao_Municipio() As TableSchema.Table
        Get
            Return DataService.GetSchema("AO_Municipio", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the AO_Provincia table
    ''' </summary>
    Public Shared ReadOnly Property Ao_Provincium() As TableSchema.Table
        Get
            ' The property is Ao_Provincium but the table is "AO_Provincia". Only the string
            ' reaches the provider; the property name plays no part in the lookup.
            Return DataService.GetSchema("AO_Provincia", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the AreaFormacao table
    ''' </summary>
    Public Shared ReadOnly Property AreaFormacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("AreaFormacao", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the AreaFormacao_MISI table
    ''' </summary>
    Public Shared ReadOnly Property AreaFormacao_Misi() As TableSchema.Table
        Get
            Return DataService.GetSchema("AreaFormacao_MISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the ArquivoIdentificacao table
    ''' </summary>
    Public Shared ReadOnly Property ArquivoIdentificacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("ArquivoIdentificacao", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the AvaliacaoQualitativa table
    ''' </summary>
    Public Shared ReadOnly Property AvaliacaoQualitativa() As TableSchema.Table
        Get
            Return DataService.GetSchema("AvaliacaoQualitativa", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the ClasseProfissao_MISI table
    ''' </summary>
    Public Shared ReadOnly Property ClasseProfissao_Misi() As TableSchema.Table
        Get
            Return DataService.GetSchema("ClasseProfissao_MISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the ComponenteFormacao table
    ''' </summary>
    Public Shared ReadOnly Property ComponenteFormacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("ComponenteFormacao", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the Concelhos_MISI table
    ''' </summary>
    Public Shared ReadOnly Property Concelhos_Misi() As TableSchema.Table
        Get
            Return DataService.GetSchema("Concelhos_MISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the Curso table
    ''' </summary>
    Public Shared ReadOnly Property Curso() As TableSchema.Table
        Get
            Return DataService.GetSchema("Curso", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the Cursos_UFCD table
    ''' </summary>
    Public Shared ReadOnly Property Cursos_Ufcd() As TableSchema.Table
        Get
            Return DataService.GetSchema("Cursos_UFCD", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the CursosArtisticos_CodigoMISI table
    ''' </summary>
    Public Shared ReadOnly Property CursosArtisticos_CodigoMISI() As TableSchema.Table
        Get
            Return DataService.GetSchema("CursosArtisticos_CodigoMISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the CursosCEF_CodigoMISI table
    ''' </summary>
    Public Shared ReadOnly Property CursosCEF_CodigoMISI() As TableSchema.Table
        Get
            Return DataService.GetSchema("CursosCEF_CodigoMISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the CursosVoc_CodigoMISI table
    ''' </summary>
    Public Shared ReadOnly Property CursosVoc_CodigoMISI() As TableSchema.Table
        Get
            Return DataService.GetSchema("CursosVoc_CodigoMISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the CursoWinGA table
    ''' </summary>
    Public Shared ReadOnly Property CursoWinGA() As TableSchema.Table
        Get
            Return DataService.GetSchema("CursoWinGA", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the D_CursosCEF_EFA_Prof_MEMISI table
    ''' </summary>
    Public Shared ReadOnly Property D_CursosCEF_Efa_Prof_Memisi() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_CursosCEF_EFA_Prof_MEMISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the D_Versao table
    ''' </summary>
    Public Shared ReadOnly Property D_Versao() As TableSchema.Table
        Get
            Return DataService.GetSchema("D_Versao", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the Disciplina table
    ''' </summary>
    Public Shared ReadOnly Property Disciplina() As TableSchema.Table
        Get
            Return DataService.GetSchema("Disciplina", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the DisciplinasMISI table
    ''' </summary>
    Public Shared ReadOnly Property DisciplinasMISI() As TableSchema.Table
        Get
            Return DataService.GetSchema("DisciplinasMISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the DisciplinaWinGA table
    ''' </summary>
    Public Shared ReadOnly Property DisciplinaWinGA() As TableSchema.Table
        Get
            Return DataService.GetSchema("DisciplinaWinGA", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the DistribuicaoCurricular table
    ''' </summary>
    Public Shared ReadOnly Property DistribuicaoCurricular() As TableSchema.Table
        Get
            Return DataService.GetSchema("DistribuicaoCurricular", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the Distritos_MISI table
    ''' </summary>
    Public Shared ReadOnly Property Distritos_Misi() As TableSchema.Table
        Get
            Return DataService.GetSchema("Distritos_MISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the Escolas_MISI table
    ''' </summary>
    Public Shared ReadOnly Property Escolas_Misi() As TableSchema.Table
        Get
            Return DataService.GetSchema("Escolas_MISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the EscolasAcores table
    ''' </summary>
    Public Shared ReadOnly Property EscolasAcore() As TableSchema.Table
        Get
            ' The property is EscolasAcore while the table name passed on is "EscolasAcores".
            Return DataService.GetSchema("EscolasAcores", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the EscolasPrivado_MISI table
    ''' </summary>
    Public Shared ReadOnly Property EscolasPrivado_Misi() As TableSchema.Table
        Get
            Return DataService.GetSchema("EscolasPrivado_MISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the FormacaoAcademica_MISI table
    ''' </summary>
    Public Shared ReadOnly Property FormacaoAcademica_Misi() As TableSchema.Table
        Get
            Return DataService.GetSchema("FormacaoAcademica_MISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the Freguesias_MISI table
    ''' </summary>
    Public Shared ReadOnly Property Freguesias_Misi() As TableSchema.Table
        Get
            Return DataService.GetSchema("Freguesias_MISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the GrupoOpcaoDisciplinar table
    ''' </summary>
    Public Shared ReadOnly Property GrupoOpcaoDisciplinar() As TableSchema.Table
        Get
            Return DataService.GetSchema("GrupoOpcaoDisciplinar", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the GrupoOpcaoDisciplinarWinGA table
    ''' </summary>
    Public Shared ReadOnly Property GrupoOpcaoDisciplinarWinGA() As TableSchema.Table
        Get
            Return DataService.GetSchema("GrupoOpcaoDisciplinarWinGA", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the MatrizCurricular table
    ''' </summary>
    Public Shared ReadOnly Property MatrizCurricular() As TableSchema.Table
        Get
            Return DataService.GetSchema("MatrizCurricular", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the ModuloCurricular table
    ''' </summary>
    Public Shared ReadOnly Property ModuloCurricular() As TableSchema.Table
        Get
            Return DataService.GetSchema("ModuloCurricular", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the ModuloCurricularWinGA table
    ''' </summary>
    Public Shared ReadOnly Property ModuloCurricularWinGA() As TableSchema.Table
        Get
            Return DataService.GetSchema("ModuloCurricularWinGA", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the ModuloDisciplina table
    ''' </summary>
    Public Shared ReadOnly Property ModuloDisciplina() As TableSchema.Table
        Get
            Return DataService.GetSchema("ModuloDisciplina", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the Nacionalidade_MISI table
    ''' </summary>
    Public Shared ReadOnly Property Nacionalidade_Misi() As TableSchema.Table
        Get
            Return DataService.GetSchema("Nacionalidade_MISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the NivelEnsino table
    ''' </summary>
    Public Shared ReadOnly Property NivelEnsino() As TableSchema.Table
        Get
            Return DataService.GetSchema("NivelEnsino", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the Parentesco_MISI table
    ''' </summary>
    Public Shared ReadOnly Property Parentesco_Misi() As TableSchema.Table
        Get
            Return DataService.GetSchema("Parentesco_MISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the Profissao_MISI table
    ''' </summary>
    Public Shared ReadOnly Property Profissao_Misi() As TableSchema.Table
        Get
            Return DataService.GetSchema("Profissao_MISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the Profissao_MISI_Apagada table
    ''' </summary>
    Public Shared ReadOnly Property Profissao_Misi_Apagada() As TableSchema.Table
        Get
            Return DataService.GetSchema("Profissao_MISI_Apagada", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the ProfissoesExemplos_MISI table
    ''' </summary>
    Public Shared ReadOnly Property ProfissoesExemplos_Misi() As TableSchema.Table
        Get
            Return DataService.GetSchema("ProfissoesExemplos_MISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the SistemaEnsino table
    ''' </summary>
    Public Shared ReadOnly Property SistemaEnsino() As TableSchema.Table
        Get
            Return DataService.GetSchema("SistemaEnsino", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the SistemaSaude table
    ''' </summary>
    Public Shared ReadOnly Property SistemaSaude() As TableSchema.Table
        Get
            Return DataService.GetSchema("SistemaSaude", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the SituacaoEmprego_MISI table
    ''' </summary>
    Public Shared ReadOnly Property SituacaoEmprego_Misi() As TableSchema.Table
        Get
            Return DataService.GetSchema("SituacaoEmprego_MISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the SituacaoMatricula table
    ''' </summary>
    Public Shared ReadOnly Property SituacaoMatricula() As TableSchema.Table
        Get
            Return DataService.GetSchema("SituacaoMatricula", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the T_CODIGOS_POSTAIS table
    ''' </summary>
    Public Shared ReadOnly Property T_Codigos_Postai() As TableSchema.Table
        Get
            ' The property is T_Codigos_Postai while the table name passed on is
            ' "T_CODIGOS_POSTAIS", written in upper case as here.
            Return DataService.GetSchema("T_CODIGOS_POSTAIS", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the TipoAbonoFamilia table
    ''' </summary>
    Public Shared ReadOnly Property TipoAbonoFamilium() As TableSchema.Table
        Get
            ' The property is TipoAbonoFamilium while the table name passed on is
            ' "TipoAbonoFamilia".
            Return DataService.GetSchema("TipoAbonoFamilia", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the TipoAvaliacao table
    ''' </summary>
    Public Shared ReadOnly Property TipoAvaliacao() As TableSchema.Table
        Get
            Return DataService.GetSchema("TipoAvaliacao", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the TipoAvaliacaoQualitativa table
    ''' </summary>
    Public Shared ReadOnly Property TipoAvaliacaoQualitativa() As TableSchema.Table
        Get
            Return DataService.GetSchema("TipoAvaliacaoQualitativa", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the TipoContratoME_MISI table
    ''' </summary>
    Public Shared ReadOnly Property TipoContratoME_Misi() As TableSchema.Table
        Get
            Return DataService.GetSchema("TipoContratoME_MISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the TipoFalta table
    ''' </summary>
    Public Shared ReadOnly Property TipoFaltum() As TableSchema.Table
        Get
            ' The property is TipoFaltum while the table name passed on is "TipoFalta".
            Return DataService.GetSchema("TipoFalta", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the TipologiaCurso table
    ''' </summary>
    Public Shared ReadOnly Property TipologiaCurso() As TableSchema.Table
        Get
            Return DataService.GetSchema("TipologiaCurso", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the TipologiaEscolaMISI table
    ''' </summary>
    Public Shared ReadOnly Property TipologiaEscolaMISI() As TableSchema.Table
        Get
            Return DataService.GetSchema("TipologiaEscolaMISI", "SubSonicProviderMISI")
        End Get
    End Property
	''' <summary>
    ''' Returns a TableSchema.Table object for the TipoTransporte table
    ''' </summary>
    Public Shared ReadOnly Property TipoTransporte() As TableSchema.Table
        Get
            Return DataService.GetSchema("TipoTransporte", "SubSonicProviderMISI")
        End Get
    End Property

#End Region

End Class
#End Region
End Namespace

Namespace LorroTix.DALMISI
#Region "Databases"
''' <summary>
''' Entry point for fluent queries against the MISI provider. Every helper here delegates to
''' Repository, so assigning a different repository redirects all of them at once.
''' </summary>
Public Class DB
    ''' <summary>
    ''' Stays Nothing until something is assigned through Repository. While it is Nothing, the
    ''' getter builds a default repository on each call.
    ''' </summary>
    Private Shared _repository As ISubSonicRepository
    ''' <summary>
    ''' Resolved once, when the class is first used, and passed to every default repository created
    ''' afterwards. It is a public writable field, so reassigning it changes the provider used by
    ''' repositories built after that point.
    ''' </summary>
    Public Shared _provider As DataProvider = DataService.Providers("SubSonicProviderMISI")

    ''' <summary>
    ''' The constructor is private because the class holds only shared members and is never
    ''' instantiated.
    ''' </summary>
    Private Sub New()
    End Sub

    Public Shared Property Repository() As ISubSonicRepository
        Get
            ' With no repository assigned, each call returns a new SubSonicRepository over
            ' _provider. Two calls therefore never return the same instance, and nothing built on
            ' one is seen by the next.
            If _repository Is Nothing Then
                Return New SubSonicRepository(_provider)
            Else
                Return _repository
            End If
        End Get
        Set(ByVal value As ISubSonicRepository)
            ' Assigning a repository routes every helper below through it. Assigning Nothing
            ' returns to the per-call default.
            _repository = value
        End Set
    End Property

    ''' <summary>
    ''' T must be a record type with a parameterless constructor. The select covers every column of
    ''' T's table.
    ''' </summary>
    Public Shared Function SelectAllColumnsFrom(Of T As {RecordBase(Of T), New})() As [Select]
        Return Repository.SelectAllColumnsFrom(Of T)()
    End Function

    ''' <summary>
    ''' A call with no arguments binds to this overload rather than the ParamArray ones, so no
    ''' column list is given here.
    ''' </summary>
    Public Shared Function [Select]() As [Select]
        Return Repository.Select()
    End Function

    ''' <summary>
    ''' Column names are passed on as given. Use database column names, for example the values in a
    ''' record's Columns structure, not property names, since the two can differ in case
    ''' ("PK_AgrupamentoMISI" against Pk_AgrupamentoMISI).
    ''' </summary>
    Public Shared Function [Select](ByVal ParamArray columns() As String) As [Select]
        Return Repository.Select(columns)
    End Function

    ''' <summary>
    ''' Aggregates and plain column names cannot be mixed in one call, because each overload takes
    ''' only its own kind.
    ''' </summary>
    Public Shared Function [Select](ByVal ParamArray aggregates() As Aggregate) As [Select]
        Return Repository.Select(aggregates)
    End Function

    ''' <summary>
    ''' T fixes the table this update writes to.
    ''' </summary>
    Public Shared Function Update(Of T As {RecordBase(Of T), New})() As Update
        Return Repository.Update(Of T)()
    End Function

    ''' <summary>
    ''' No table is bound here, unlike Update(Of T).
    ''' </summary>
    Public Shared Function Insert() As Insert
        Return Repository.Insert()
    End Function

    ''' <summary>
    ''' No table is bound here, unlike Update(Of T).
    ''' </summary>
    Public Shared Function Delete() As Delete
        Return Repository.Delete()
    End Function

    ''' <summary>
    ''' Returns the inline query object of the current repository; like Insert and Delete, it is not
    ''' tied to a table here.
    ''' </summary>
    Public Shared Function Query() As InlineQuery
        Return Repository.Query()
    End Function

End Class
#End Region
End Namespace
