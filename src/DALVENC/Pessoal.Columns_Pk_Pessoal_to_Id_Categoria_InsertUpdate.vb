Imports SubSonic
Imports System.Web

Namespace LorroTix.DALVENC
Partial Public Class Pessoal
    Inherits ActiveRecord(Of Pessoal)

#Region "Shared Properties"

    ''' <summary>
    ''' Each column property returns the column at a fixed position in the table schema, not a
    ''' column looked up by name. Those positions must follow the table's column order. If a column
    ''' is added, removed or reordered ahead of one of these, the property silently returns a
    ''' different column.
    ''' </summary>
    Public Shared ReadOnly Property Pk_PessoalColumn() As TableSchema.TableColumn
        Get
            ' Index 0 is taken to be the key column that Update sets through Pk_Pessoal.
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1 is the first column after the key. For indices 1 to 24, a column's index equals the
    ''' position of its parameter in Insert, counting from 1, and is one less than its position in
    ''' Update, where the key comes first. For example, Id_Categoria is column 24, the 24th
    ''' parameter of Insert and the 25th of Update.
    ''' </summary>
    Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
        Get
            ' Schema is read on every call and the property keeps no copy of its own, so it
            ' returns whatever column sits at that index in Schema at the time of the call.
            Return Schema.Columns(1)
        End Get
    End Property

    ''' <summary>
    ''' Sexo is passed to Insert and Update as a String. The shown code puts no limit on its length
    ''' or its values, so whatever the caller supplies reaches the field.
    ''' </summary>
    Public Shared ReadOnly Property SexoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    ''' <summary>
    ''' Data_Nas, at index 3, is the DateTime half of a pair whose String half, Data_NAS1, sits at
    ''' index 4, directly after it.
    ''' </summary>
    Public Shared ReadOnly Property Data_NasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    ''' <summary>
    ''' Data_NAS1 sits next to Data_Nas but is a separate column. Insert takes it as a String, while
    ''' Data_Nas is a DateTime.
    ''' </summary>
    Public Shared ReadOnly Property Data_NAS1Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    ''' <summary>
    ''' Morada and Codpost, at indices 5 and 6, are adjacent String parameters in both argument
    ''' lists. Swapping them compiles and stores each value in the other's column.
    ''' </summary>
    Public Shared ReadOnly Property MoradaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    ''' <summary>
    ''' Codpost is a String column. Id_CodPostal is a separate Integer field set later in Insert and
    ''' Update, and the shown code does not derive either one from the other.
    ''' </summary>
    Public Shared ReadOnly Property CodpostColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    ''' <summary>
    ''' Telef and Telemovel, at indices 7 and 8, are both Strings and sit next to each other in the
    ''' argument lists. Passing them in the wrong order still compiles.
    ''' </summary>
    Public Shared ReadOnly Property TelefColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property TelemovelColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    ''' <summary>
    ''' This column holds only the value passed as varEmail. EmailInstitucional and
    ''' TelefInstitucional are separate fields set near the end of the argument list, each from its
    ''' own argument.
    ''' </summary>
    Public Shared ReadOnly Property EmailColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property NumecanColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    ''' <summary>
    ''' Numero_Bi, at index 11, is a Double, while its neighbour Numecan, at index 10, is a String.
    ''' A value stored here passes through a Double, so it cannot keep leading zeros or letters the
    ''' way Numecan can.
    ''' </summary>
    Public Shared ReadOnly Property Numero_BiColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    ''' <summary>
    ''' Arquivo is a String column. Id_Arquivo (Integer) and NumArquivo (String) are separate fields
    ''' set further down, each from its own argument.
    ''' </summary>
    Public Shared ReadOnly Property ArquivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    ''' <summary>
    ''' Here the two DateTime columns come first, at 13 and 14, and their String counterparts
    ''' Data_EMI1 and Data_VAL1 follow at 15 and 16. This differs from Data_Nas at 3, which has
    ''' Data_NAS1 directly after it.
    ''' </summary>
    Public Shared ReadOnly Property Data_EmiColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property Data_ValColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property Data_EMI1Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property Data_VAL1Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    ''' <summary>
    ''' Estado is a String column. The Boolean fields Activo and Deleted are set separately, and
    ''' nothing in the shown code ties any of the three to the others.
    ''' </summary>
    Public Shared ReadOnly Property EstadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    ''' <summary>
    ''' Docente is taken as a String, not a Boolean, by Insert and Update, so any text the caller
    ''' passes is accepted.
    ''' </summary>
    Public Shared ReadOnly Property DocenteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property VincColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    ''' <summary>
    ''' Nhs and Hcompleto, at indices 20 and 21, are both Double and adjacent in the argument lists,
    ''' so swapping them compiles. The later fields HorasLectivas and HorasNLectivas are Integer and
    ''' cannot hold the fractional values these two can.
    ''' </summary>
    Public Shared ReadOnly Property NhsColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property HcompletoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property GrColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property

    ''' <summary>
    ''' Cat, at index 23, is a String, while Id_Categoria, at index 24, is an Integer. Both are set
    ''' from separate arguments, and the shown code does not derive one from the other.
    ''' </summary>
    Public Shared ReadOnly Property CatColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property

    ''' <summary>
    ''' This is the last exposed column, at index 24. Columns past it, such as Tabela or Escalao,
    ''' have no shared property here and are reached only through the instance fields set below.
    ''' </summary>
    Public Shared ReadOnly Property Id_CategoriaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property

#End Region

#Region "Inserir"

    ''' <summary>
    ''' Builds a new record from every field and saves it under the current user's name. Callers
    ''' pass the arguments by position, and many neighbouring parameters share a type. For example,
    ''' Data_Emi and Data_Val are both DateTime, and Numfil and Nfildef are both Double. Swapping
    ''' two of them still compiles and stores the values in the wrong columns. Update takes the same
    ''' list with the key added in front, so a change to one list must be made to the other as well.
    ''' </summary>
    Public Shared Sub Insert(ByVal varNome As String, ByVal varSexo As String, ByVal varData_Nas As DateTime, ByVal varData_NAS1 As String, ByVal varMorada As String, ByVal varCodpost As String, ByVal varTelef As String, ByVal varTelemovel As String, ByVal varEmail As String, ByVal varNumecan As String, ByVal varNumero_Bi As Double, ByVal varArquivo As String, ByVal varData_Emi As DateTime, ByVal varData_Val As DateTime, ByVal varData_EMI1 As String, ByVal varData_VAL1 As String, ByVal varEstado As String, ByVal varDocente As String, ByVal varVinc As String, ByVal varNhs As Double, ByVal varHcompleto As Double, ByVal varGr As String, ByVal varCat As String, ByVal varId_Categoria As Integer, ByVal varTabela As Double, ByVal varEscalao As String, ByVal varCf As Double, ByVal varHabilit As String, ByVal varNumfil As Double, ByVal varNfildef As Double, ByVal varAbonos As Double, ByVal varEscalao_Sf As Double, ByVal varNumtit As Double, ByVal varDecdef As String, ByVal varConsbf As String, ByVal varRepfin As String, ByVal varNib As String, ByVal varBanco As String, ByVal varBalcao As String, ByVal varNumero_Cga As Double, ByVal varTaxairs As Double, ByVal varNumeroadse As String, ByVal varIndice As Double, ByVal varNumassp As Double, ByVal varCaixa_Me As Double, ByVal varCaixa_Mf As Double, ByVal varSeguro As Double, ByVal varSEGURO2 As Double, ByVal varSindicato As Double, ByVal varNum_Sindic As Double, ByVal varDatatc As DateTime, ByVal varDatasai As DateTime, ByVal varDatainic As DateTime, ByVal varDATATC1 As String, ByVal varDATASAI1 As String, ByVal varDATAINIC1 As String, ByVal varSituac As String, ByVal varObs As String, ByVal varId_EstadoCivil As Integer, ByVal varId_CodPostal As Integer, ByVal varId_Arquivo As Integer, ByVal varId_FuncResponsavel As Integer, ByVal varActivo As Boolean, ByVal varExtra As String, ByVal varPertenceEscola As Boolean, ByVal varPertenceZona As Boolean, ByVal varDestacado As Boolean, ByVal varRequisitado As Boolean, ByVal varOndeEscola As String, ByVal varOndeSituacao As String, ByVal varDataConcProf As DateTime, ByVal varIDEscalaoGrupo As Integer, ByVal varDr As String, ByVal varDataDR As DateTime, ByVal varClassifDR As String, ByVal varProcessoTransferido As String, ByVal varExoneracaoDR As String, ByVal varExoneracao As DateTime, ByVal varAposentacaoDR As String, ByVal varAposentacaoData As DateTime, ByVal varLimiteIdade As DateTime, ByVal varFalecimento As DateTime, ByVal varSegurancaSocial As String, ByVal varTipoContrato As String, ByVal varIDGrauAcademico As Integer, ByVal varVinculo As Integer, ByVal varDeleted As Boolean, ByVal varDataEntradaEscola As DateTime, ByVal varNacionalidade As Integer, ByVal varDistrito As Integer, ByVal varConcelho As Integer, ByVal varFreguesia As Integer, ByVal varProvimento As Integer, ByVal varEscola As Integer, ByVal varSituacao As Integer, ByVal varDescricaoSituacao As String, ByVal varSubstituicaoTemporaria As Boolean, ByVal varAcumulacao As String, ByVal varApoioEducativo As Boolean, ByVal varHorasLectivas As Integer, ByVal varHorasNLectivas As Integer, ByVal varIDEscolaSituacao As Integer, ByVal varDescontaSS As Boolean, ByVal varTaxaSS As Integer, ByVal varBIVitalicio As Boolean, ByVal varTipoCarreira As Integer, ByVal varAbonadoNestaEscola As Boolean, ByVal varTipoVencEscaloes As Integer, ByVal varNumArquivo As String, ByVal varCentroCustos As Integer, ByVal varInicioVinculo As DateTime, ByVal varTermoVinculo As DateTime, ByVal varTipoIdentificacao As Integer, ByVal varDescrIdentificacao As String, ByVal varTipoPSocial As Integer, ByVal varCaixaReligiosa As String, ByVal varHabilitDocencia As Integer, ByVal varTipoAcumulacao As Integer, ByVal varTipoContratoME As Integer, ByVal varExportarME As Boolean, ByVal varExportarMEVencimento As Boolean, ByVal varAfectoCantina As Boolean, ByVal varInscritoCGA15Dez As Boolean, ByVal varRecebeSFNPorDuodecimos As Integer, ByVal varIRSSPelosDescontosCGA As Boolean, ByVal varIban As String, ByVal varSwift_Bic As String, ByVal varTipoCCT As String, ByVal varDataEscalao As DateTime, ByVal varNumproc As Integer, ByVal varFk_TabelaUtilizadores As Integer, ByVal varFk_MotivoCessacaoFuncao As Integer, ByVal varDataCessacaoFuncao As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varNaoDescontaEntidade As Boolean, ByVal varTaxaSSFuncinarioDescCGA As Double, ByVal varPercentagemDescAcidTrabalho As Double, ByVal varCodMEGrupoDocenciaMusica As String, ByVal varCodMEGrupoDocenciaDanca As String, ByVal varCLPre As Integer, ByVal varCL1Ciclo As Integer, ByVal varCL2Ciclo As Integer, ByVal varCL3Ciclo As Integer, ByVal varCLSec As Integer, ByVal varNumeroBeneficiarioSistSaude As String, ByVal varIsentoIRS As Boolean, ByVal varTipoRendimentoIRS As String, ByVal varReduzTaxaCreditoHabit As Boolean, ByVal varIRSJovem As Boolean, ByVal varIRSJovemReducao As Double, ByVal varSubRefeicaoEmCartao As Boolean, ByVal varVencimentoBaseInferiorTabela As Boolean, ByVal varIRSAdicionalParcAbater As Integer, ByVal varConjugueDeficiente As String, ByVal varCartaoFuncionarioCor As String, ByVal varNumHorasHCompletoAlternativo As Double, ByVal varTelefInstitucional As String, ByVal varEmailInstitucional As String, ByVal varNumeroMinimoHorasTrab As Double, ByVal varExportaDadosSIGA As Boolean, ByVal varValorSubRefeicaoFixo As Double, ByVal varFuncRecibosVerdes As Boolean, ByVal varRecV_Honorarios As Double, ByVal varRecV_RetencaoFonte As Double, ByVal varRecV_Iva As Double)
        ' Pk_Pessoal is never assigned here, so the new row's key is left to the table or
        ' SubSonic. The method returns nothing, so the caller cannot read back the key or the
        ' saved record.
        Dim item As New Pessoal()

        ' Each assignment copies one argument into the property of the same name, with no check or
        ' conversion in between. Because properties are set by name, the order of these lines does
        ' not matter to callers. Only the parameter order in the signature binds them.
        item.Nome = varNome
        item.Sexo = varSexo
        ' DateTime, Double, Integer and Boolean parameters are value types, so these columns
        ' always receive a value. Neither method can write NULL to them. An unknown date has to
        ' arrive as some DateTime value and is stored as that value.
        item.Data_Nas = varData_Nas
        ' Data_NAS1 comes from its own String argument and is not computed from varData_Nas. If
        ' the caller passes values that do not match, the two fields disagree.
        item.Data_NAS1 = varData_NAS1
        item.Morada = varMorada
        item.Codpost = varCodpost
        item.Telef = varTelef
        item.Telemovel = varTelemovel
        item.Email = varEmail
        item.Numecan = varNumecan
        item.Numero_Bi = varNumero_Bi
        item.Arquivo = varArquivo
        ' Nothing here compares the two dates, so a record whose Data_Val is earlier than its
        ' Data_Emi is saved as given.
        item.Data_Emi = varData_Emi
        item.Data_Val = varData_Val
        item.Data_EMI1 = varData_EMI1
        item.Data_VAL1 = varData_VAL1
        item.Estado = varEstado
        item.Docente = varDocente
        item.Vinc = varVinc
        item.Nhs = varNhs
        item.Hcompleto = varHcompleto
        item.Gr = varGr
        item.Cat = varCat
        ' Id_Categoria is an Integer. When there is no category, the caller must still pass a
        ' number, and Nothing passed here arrives as 0.
        item.Id_Categoria = varId_Categoria
        ' Tabela is the first field that has no shared column property above. It is a Double,
        ' while Escalao, next, is a String. Escalao_Sf, further down, is a separate Double field.
        item.Tabela = varTabela
        item.Escalao = varEscalao
        item.Cf = varCf
        item.Habilit = varHabilit
        item.Numfil = varNumfil
        item.Nfildef = varNfildef
        item.Abonos = varAbonos
        item.Escalao_Sf = varEscalao_Sf
        item.Numtit = varNumtit
        item.Decdef = varDecdef
        item.Consbf = varConsbf
        item.Repfin = varRepfin
        ' Nib is set here, while Iban and Swift_Bic are set much further down from their own
        ' arguments. None of the three is derived from the others, and no format check is made on
        ' any of them.
        item.Nib = varNib
        item.Banco = varBanco
        item.Balcao = varBalcao
        item.Numero_Cga = varNumero_Cga
        ' Taxairs is a Double, but TaxaSS, set later, is an Integer, so TaxaSS cannot hold a rate
        ' with a fractional part.
        item.Taxairs = varTaxairs
        item.Numeroadse = varNumeroadse
        item.Indice = varIndice
        item.Numassp = varNumassp
        item.Caixa_Me = varCaixa_Me
        item.Caixa_Mf = varCaixa_Mf
        item.Seguro = varSeguro
        item.SEGURO2 = varSEGURO2
        item.Sindicato = varSindicato
        item.Num_Sindic = varNum_Sindic
        ' Datatc, Datasai and Datainic are DateTime, and DATATC1, DATASAI1 and DATAINIC1 are their
        ' String counterparts, each set independently. Passing Nothing for a DateTime argument
        ' gives DateTime's default of 1 January of year 1 at midnight, and that value is what is
        ' assigned.
        item.Datatc = varDatatc
        item.Datasai = varDatasai
        item.Datainic = varDatainic
        item.DATATC1 = varDATATC1
        item.DATASAI1 = varDATASAI1
        item.DATAINIC1 = varDATAINIC1
        item.Situac = varSituac
        item.Obs = varObs
        ' The four Id_ fields here are adjacent Integer parameters, so a caller that swaps two of
        ' them gets no compile error. Nothing passed for any of them arrives as 0.
        item.Id_EstadoCivil = varId_EstadoCivil
        item.Id_CodPostal = varId_CodPostal
        item.Id_Arquivo = varId_Arquivo
        item.Id_FuncResponsavel = varId_FuncResponsavel
        item.Activo = varActivo
        item.Extra = varExtra
        ' PertenceEscola, PertenceZona, Destacado and Requisitado are four Booleans in a row. Each
        ' is stored as passed, and the shown code does not stop more than one of them from being
        ' True.
        item.PertenceEscola = varPertenceEscola
        item.PertenceZona = varPertenceZona
        item.Destacado = varDestacado
        item.Requisitado = varRequisitado
        ' OndeEscola and OndeSituacao are free-text Strings. The Integer fields Escola and
        ' IDEscolaSituacao, set later, are separate values, and the shown code does not link them.
        item.OndeEscola = varOndeEscola
        item.OndeSituacao = varOndeSituacao
        item.DataConcProf = varDataConcProf
        item.IDEscalaoGrupo = varIDEscalaoGrupo
        item.Dr = varDr
        item.DataDR = varDataDR
        item.ClassifDR = varClassifDR
        item.ProcessoTransferido = varProcessoTransferido
        item.ExoneracaoDR = varExoneracaoDR
        ' Exoneracao, AposentacaoData, LimiteIdade and Falecimento are DateTime, while
        ' ExoneracaoDR and AposentacaoDR are Strings. Each of these events has a text field and a
        ' date field, set from separate arguments.
        item.Exoneracao = varExoneracao
        item.AposentacaoDR = varAposentacaoDR
        item.AposentacaoData = varAposentacaoData
        item.LimiteIdade = varLimiteIdade
        item.Falecimento = varFalecimento
        item.SegurancaSocial = varSegurancaSocial
        item.TipoContrato = varTipoContrato
        item.IDGrauAcademico = varIDGrauAcademico
        ' Vinculo is an Integer field, separate from the String column Vinc at index 19. Both are
        ' assigned, and neither is derived from the other.
        item.Vinculo = varVinculo
        ' Deleted is copied like any other field. Passing True creates a row that is already
        ' flagged as deleted.
        item.Deleted = varDeleted
        item.DataEntradaEscola = varDataEntradaEscola
        item.Nacionalidade = varNacionalidade
        item.Distrito = varDistrito
        item.Concelho = varConcelho
        item.Freguesia = varFreguesia
        item.Provimento = varProvimento
        item.Escola = varEscola
        ' Situacao is an Integer, Situac is a String set earlier, and DescricaoSituacao is another
        ' String. All three come from their own arguments, and nothing keeps them consistent.
        item.Situacao = varSituacao
        item.DescricaoSituacao = varDescricaoSituacao
        item.SubstituicaoTemporaria = varSubstituicaoTemporaria
        item.Acumulacao = varAcumulacao
        item.ApoioEducativo = varApoioEducativo
        ' HorasLectivas and HorasNLectivas are adjacent Integers. Swapping them compiles, and
        ' neither is checked against Nhs or Hcompleto.
        item.HorasLectivas = varHorasLectivas
        item.HorasNLectivas = varHorasNLectivas
        item.IDEscolaSituacao = varIDEscolaSituacao
        item.DescontaSS = varDescontaSS
        item.TaxaSS = varTaxaSS
        item.BIVitalicio = varBIVitalicio
        item.TipoCarreira = varTipoCarreira
        item.AbonadoNestaEscola = varAbonadoNestaEscola
        item.TipoVencEscaloes = varTipoVencEscaloes
        item.NumArquivo = varNumArquivo
        item.CentroCustos = varCentroCustos
        ' InicioVinculo and TermoVinculo are adjacent DateTime parameters. The shown code does not
        ' check that the end comes after the start.
        item.InicioVinculo = varInicioVinculo
        item.TermoVinculo = varTermoVinculo
        item.TipoIdentificacao = varTipoIdentificacao
        item.DescrIdentificacao = varDescrIdentificacao
        item.TipoPSocial = varTipoPSocial
        item.CaixaReligiosa = varCaixaReligiosa
        item.HabilitDocencia = varHabilitDocencia
        item.TipoAcumulacao = varTipoAcumulacao
        item.TipoContratoME = varTipoContratoME
        item.ExportarME = varExportarME
        item.ExportarMEVencimento = varExportarMEVencimento
        item.AfectoCantina = varAfectoCantina
        item.InscritoCGA15Dez = varInscritoCGA15Dez
        ' RecebeSFNPorDuodecimos is an Integer rather than a Boolean, so any whole number passes
        ' through unchanged.
        item.RecebeSFNPorDuodecimos = varRecebeSFNPorDuodecimos
        item.IRSSPelosDescontosCGA = varIRSSPelosDescontosCGA
        item.Iban = varIban
        item.Swift_Bic = varSwift_Bic
        item.TipoCCT = varTipoCCT
        item.DataEscalao = varDataEscalao
        item.Numproc = varNumproc
        ' Fk_TabelaUtilizadores is an Integer field set like the rest. It is not filled in from
        ' the user name that is later passed to Save.
        item.Fk_TabelaUtilizadores = varFk_TabelaUtilizadores
        item.Fk_MotivoCessacaoFuncao = varFk_MotivoCessacaoFuncao
        item.DataCessacaoFuncao = varDataCessacaoFuncao
        ' The audit fields arrive as ordinary arguments and are assigned like the rest. The shown
        ' code does not fill them in itself.
        item.CreatedOn = varCreatedOn
        ' CreatedBy and ModifiedBy are taken from the arguments, while Save is given the identity
        ' name separately. The shown code does not copy one into the other.
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' DeletedOn and DeletedBy are written on insert as well, whatever varDeleted is, so a row
        ' saved with Deleted False still stores the dates and names passed here.
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.NaoDescontaEntidade = varNaoDescontaEntidade
        item.TaxaSSFuncinarioDescCGA = varTaxaSSFuncinarioDescCGA
        item.PercentagemDescAcidTrabalho = varPercentagemDescAcidTrabalho
        item.CodMEGrupoDocenciaMusica = varCodMEGrupoDocenciaMusica
        item.CodMEGrupoDocenciaDanca = varCodMEGrupoDocenciaDanca
        ' CLPre through CLSec are five adjacent Integer parameters, so passing them in the wrong
        ' order compiles and stores each value in a neighbouring field.
        item.CLPre = varCLPre
        item.CL1Ciclo = varCL1Ciclo
        item.CL2Ciclo = varCL2Ciclo
        item.CL3Ciclo = varCL3Ciclo
        item.CLSec = varCLSec
        item.NumeroBeneficiarioSistSaude = varNumeroBeneficiarioSistSaude
        item.IsentoIRS = varIsentoIRS
        item.TipoRendimentoIRS = varTipoRendimentoIRS
        item.ReduzTaxaCreditoHabit = varReduzTaxaCreditoHabit
        ' IRSJovem and IRSJovemReducao are set independently. A reduction value is stored even
        ' when IRSJovem is False.
        item.IRSJovem = varIRSJovem
        item.IRSJovemReducao = varIRSJovemReducao
        item.SubRefeicaoEmCartao = varSubRefeicaoEmCartao
        item.VencimentoBaseInferiorTabela = varVencimentoBaseInferiorTabela
        item.IRSAdicionalParcAbater = varIRSAdicionalParcAbater
        item.ConjugueDeficiente = varConjugueDeficiente
        item.CartaoFuncionarioCor = varCartaoFuncionarioCor
        ' NumHorasHCompletoAlternativo is a Double stored alongside Hcompleto. The shown code does
        ' not choose between them or derive one from the other.
        item.NumHorasHCompletoAlternativo = varNumHorasHCompletoAlternativo
        item.TelefInstitucional = varTelefInstitucional
        item.EmailInstitucional = varEmailInstitucional
        item.NumeroMinimoHorasTrab = varNumeroMinimoHorasTrab
        item.ExportaDadosSIGA = varExportaDadosSIGA
        item.ValorSubRefeicaoFixo = varValorSubRefeicaoFixo
        ' FuncRecibosVerdes and the three RecV_ Double amounts are set independently, so the
        ' amounts are stored even when FuncRecibosVerdes is False.
        item.FuncRecibosVerdes = varFuncRecibosVerdes
        item.RecV_Honorarios = varRecV_Honorarios
        item.RecV_RetencaoFonte = varRecV_RetencaoFonte
        ' This is the last field assignment. It has to stay before Save, which works from the
        ' field values present when it is called.
        item.RecV_Iva = varRecV_Iva
        ' HttpContext.Current is Nothing outside an ASP.NET request, for example on a background
        ' thread or in a service or test. In that case the name comes from the thread's principal
        ' instead.
        If HttpContext.Current IsNot Nothing Then
            ' During a web request, the name saved with the record is the authenticated web user's
            ' identity name.
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            ' Outside a web request, the thread principal's identity name is used instead.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Editar"

    ''' <summary>
    ''' Overwrites an existing record. It builds a fresh object rather than loading the stored row,
    ''' so every column is written from the arguments. Any argument left at a default replaces
    ''' whatever was stored. A caller changing one field must pass the current values of all the
    ''' others. The argument order and type rules are the same as for Insert, with varPk_Pessoal
    ''' first.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Pessoal As Integer, ByVal varNome As String, ByVal varSexo As String, ByVal varData_Nas As DateTime, ByVal varData_NAS1 As String, ByVal varMorada As String, ByVal varCodpost As String, ByVal varTelef As String, ByVal varTelemovel As String, ByVal varEmail As String, ByVal varNumecan As String, ByVal varNumero_Bi As Double, ByVal varArquivo As String, ByVal varData_Emi As DateTime, ByVal varData_Val As DateTime, ByVal varData_EMI1 As String, ByVal varData_VAL1 As String, ByVal varEstado As String, ByVal varDocente As String, ByVal varVinc As String, ByVal varNhs As Double, ByVal varHcompleto As Double, ByVal varGr As String, ByVal varCat As String, ByVal varId_Categoria As Integer, ByVal varTabela As Double, ByVal varEscalao As String, ByVal varCf As Double, ByVal varHabilit As String, ByVal varNumfil As Double, ByVal varNfildef As Double, ByVal varAbonos As Double, ByVal varEscalao_Sf As Double, ByVal varNumtit As Double, ByVal varDecdef As String, ByVal varConsbf As String, ByVal varRepfin As String, ByVal varNib As String, ByVal varBanco As String, ByVal varBalcao As String, ByVal varNumero_Cga As Double, ByVal varTaxairs As Double, ByVal varNumeroadse As String, ByVal varIndice As Double, ByVal varNumassp As Double, ByVal varCaixa_Me As Double, ByVal varCaixa_Mf As Double, ByVal varSeguro As Double, ByVal varSEGURO2 As Double, ByVal varSindicato As Double, ByVal varNum_Sindic As Double, ByVal varDatatc As DateTime, ByVal varDatasai As DateTime, ByVal varDatainic As DateTime, ByVal varDATATC1 As String, ByVal varDATASAI1 As String, ByVal varDATAINIC1 As String, ByVal varSituac As String, ByVal varObs As String, ByVal varId_EstadoCivil As Integer, ByVal varId_CodPostal As Integer, ByVal varId_Arquivo As Integer, ByVal varId_FuncResponsavel As Integer, ByVal varActivo As Boolean, ByVal varExtra As String, ByVal varPertenceEscola As Boolean, ByVal varPertenceZona As Boolean, ByVal varDestacado As Boolean, ByVal varRequisitado As Boolean, ByVal varOndeEscola As String, ByVal varOndeSituacao As String, ByVal varDataConcProf As DateTime, ByVal varIDEscalaoGrupo As Integer, ByVal varDr As String, ByVal varDataDR As DateTime, ByVal varClassifDR As String, ByVal varProcessoTransferido As String, ByVal varExoneracaoDR As String, ByVal varExoneracao As DateTime, ByVal varAposentacaoDR As String, ByVal varAposentacaoData As DateTime, ByVal varLimiteIdade As DateTime, ByVal varFalecimento As DateTime, ByVal varSegurancaSocial As String, ByVal varTipoContrato As String, ByVal varIDGrauAcademico As Integer, ByVal varVinculo As Integer, ByVal varDeleted As Boolean, ByVal varDataEntradaEscola As DateTime, ByVal varNacionalidade As Integer, ByVal varDistrito As Integer, ByVal varConcelho As Integer, ByVal varFreguesia As Integer, ByVal varProvimento As Integer, ByVal varEscola As Integer, ByVal varSituacao As Integer, ByVal varDescricaoSituacao As String, ByVal varSubstituicaoTemporaria As Boolean, ByVal varAcumulacao As String, ByVal varApoioEducativo As Boolean, ByVal varHorasLectivas As Integer, ByVal varHorasNLectivas As Integer, ByVal varIDEscolaSituacao As Integer, ByVal varDescontaSS As Boolean, ByVal varTaxaSS As Integer, ByVal varBIVitalicio As Boolean, ByVal varTipoCarreira As Integer, ByVal varAbonadoNestaEscola As Boolean, ByVal varTipoVencEscaloes As Integer, ByVal varNumArquivo As String, ByVal varCentroCustos As Integer, ByVal varInicioVinculo As DateTime, ByVal varTermoVinculo As DateTime, ByVal varTipoIdentificacao As Integer, ByVal varDescrIdentificacao As String, ByVal varTipoPSocial As Integer, ByVal varCaixaReligiosa As String, ByVal varHabilitDocencia As Integer, ByVal varTipoAcumulacao As Integer, ByVal varTipoContratoME As Integer, ByVal varExportarME As Boolean, ByVal varExportarMEVencimento As Boolean, ByVal varAfectoCantina As Boolean, ByVal varInscritoCGA15Dez As Boolean, ByVal varRecebeSFNPorDuodecimos As Integer, ByVal varIRSSPelosDescontosCGA As Boolean, ByVal varIban As String, ByVal varSwift_Bic As String, ByVal varTipoCCT As String, ByVal varDataEscalao As DateTime, ByVal varNumproc As Integer, ByVal varFk_TabelaUtilizadores As Integer, ByVal varFk_MotivoCessacaoFuncao As Integer, ByVal varDataCessacaoFuncao As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varNaoDescontaEntidade As Boolean, ByVal varTaxaSSFuncinarioDescCGA As Double, ByVal varPercentagemDescAcidTrabalho As Double, ByVal varCodMEGrupoDocenciaMusica As String, ByVal varCodMEGrupoDocenciaDanca As String, ByVal varCLPre As Integer, ByVal varCL1Ciclo As Integer, ByVal varCL2Ciclo As Integer, ByVal varCL3Ciclo As Integer, ByVal varCLSec As Integer, ByVal varNumeroBeneficiarioSistSaude As String, ByVal varIsentoIRS As Boolean, ByVal varTipoRendimentoIRS As String, ByVal varReduzTaxaCreditoHabit As Boolean, ByVal varIRSJovem As Boolean, ByVal varIRSJovemReducao As Double, ByVal varSubRefeicaoEmCartao As Boolean, ByVal varVencimentoBaseInferiorTabela As Boolean, ByVal varIRSAdicionalParcAbater As Integer, ByVal varConjugueDeficiente As String, ByVal varCartaoFuncionarioCor As String, ByVal varNumHorasHCompletoAlternativo As Double, ByVal varTelefInstitucional As String, ByVal varEmailInstitucional As String, ByVal varNumeroMinimoHorasTrab As Double, ByVal varExportaDadosSIGA As Boolean, ByVal varValorSubRefeicaoFixo As Double, ByVal varFuncRecibosVerdes As Boolean, ByVal varRecV_Honorarios As Double, ByVal varRecV_RetencaoFonte As Double, ByVal varRecV_Iva As Double)
        ' The instance is new and empty. Nothing is read from the database before the fields are
        ' overwritten.
        Dim item As New Pessoal()

        ' The key decides which row receives the update. A key that matches no row means the
        ' update matches nothing.
        item.Pk_Pessoal = varPk_Pessoal
        ' From here to the last field, the assignments match Insert one for one. A field added to
        ' one method needs the same assignment in the other, or the two methods stop writing the
        ' same set of fields.
        item.Nome = varNome
        item.Sexo = varSexo
        ' Because no stored row was loaded, a DateTime argument of Nothing arrives as 1 January of
        ' year 1 at midnight and is written over the stored date.
        item.Data_Nas = varData_Nas
        item.Data_NAS1 = varData_NAS1
        item.Morada = varMorada
        item.Codpost = varCodpost
        item.Telef = varTelef
        item.Telemovel = varTelemovel
        item.Email = varEmail
        item.Numecan = varNumecan
        item.Numero_Bi = varNumero_Bi
        item.Arquivo = varArquivo
        item.Data_Emi = varData_Emi
        item.Data_Val = varData_Val
        item.Data_EMI1 = varData_EMI1
        item.Data_VAL1 = varData_VAL1
        item.Estado = varEstado
        item.Docente = varDocente
        item.Vinc = varVinc
        item.Nhs = varNhs
        item.Hcompleto = varHcompleto
        item.Gr = varGr
        item.Cat = varCat
        ' An Integer argument of Nothing arrives as 0, so Id_Categoria becomes 0 rather than
        ' keeping the stored category.
        item.Id_Categoria = varId_Categoria
        item.Tabela = varTabela
        item.Escalao = varEscalao
        item.Cf = varCf
        item.Habilit = varHabilit
        item.Numfil = varNumfil
        item.Nfildef = varNfildef
        item.Abonos = varAbonos
        item.Escalao_Sf = varEscalao_Sf
        item.Numtit = varNumtit
        item.Decdef = varDecdef
        item.Consbf = varConsbf
        item.Repfin = varRepfin
        item.Nib = varNib
        item.Banco = varBanco
        item.Balcao = varBalcao
        item.Numero_Cga = varNumero_Cga
        item.Taxairs = varTaxairs
        item.Numeroadse = varNumeroadse
        item.Indice = varIndice
        item.Numassp = varNumassp
        item.Caixa_Me = varCaixa_Me
        item.Caixa_Mf = varCaixa_Mf
        item.Seguro = varSeguro
        item.SEGURO2 = varSEGURO2
        item.Sindicato = varSindicato
        item.Num_Sindic = varNum_Sindic
        item.Datatc = varDatatc
        item.Datasai = varDatasai
        item.Datainic = varDatainic
        item.DATATC1 = varDATATC1
        item.DATASAI1 = varDATASAI1
        item.DATAINIC1 = varDATAINIC1
        item.Situac = varSituac
        item.Obs = varObs
        item.Id_EstadoCivil = varId_EstadoCivil
        item.Id_CodPostal = varId_CodPostal
        item.Id_Arquivo = varId_Arquivo
        item.Id_FuncResponsavel = varId_FuncResponsavel
        ' Activo and Deleted are written independently. Clearing Activo here does not set Deleted,
        ' and setting Deleted does not clear Activo.
        item.Activo = varActivo
        item.Extra = varExtra
        item.PertenceEscola = varPertenceEscola
        item.PertenceZona = varPertenceZona
        item.Destacado = varDestacado
        item.Requisitado = varRequisitado
        item.OndeEscola = varOndeEscola
        item.OndeSituacao = varOndeSituacao
        item.DataConcProf = varDataConcProf
        item.IDEscalaoGrupo = varIDEscalaoGrupo
        item.Dr = varDr
        item.DataDR = varDataDR
        item.ClassifDR = varClassifDR
        item.ProcessoTransferido = varProcessoTransferido
        item.ExoneracaoDR = varExoneracaoDR
        ' These event dates are overwritten on every update. A caller that only edits, for
        ' example, the name must still pass back the stored dates, including those for events that
        ' have not happened.
        item.Exoneracao = varExoneracao
        item.AposentacaoDR = varAposentacaoDR
        item.AposentacaoData = varAposentacaoData
        item.LimiteIdade = varLimiteIdade
        item.Falecimento = varFalecimento
        item.SegurancaSocial = varSegurancaSocial
        item.TipoContrato = varTipoContrato
        item.IDGrauAcademico = varIDGrauAcademico
        item.Vinculo = varVinculo
        ' Setting Deleted to True here only flags the row. The record is still saved as an update
        ' and is not removed.
        item.Deleted = varDeleted
        item.DataEntradaEscola = varDataEntradaEscola
        item.Nacionalidade = varNacionalidade
        item.Distrito = varDistrito
        item.Concelho = varConcelho
        item.Freguesia = varFreguesia
        item.Provimento = varProvimento
        item.Escola = varEscola
        item.Situacao = varSituacao
        item.DescricaoSituacao = varDescricaoSituacao
        item.SubstituicaoTemporaria = varSubstituicaoTemporaria
        item.Acumulacao = varAcumulacao
        item.ApoioEducativo = varApoioEducativo
        item.HorasLectivas = varHorasLectivas
        item.HorasNLectivas = varHorasNLectivas
        item.IDEscolaSituacao = varIDEscolaSituacao
        item.DescontaSS = varDescontaSS
        item.TaxaSS = varTaxaSS
        item.BIVitalicio = varBIVitalicio
        item.TipoCarreira = varTipoCarreira
        item.AbonadoNestaEscola = varAbonadoNestaEscola
        item.TipoVencEscaloes = varTipoVencEscaloes
        item.NumArquivo = varNumArquivo
        item.CentroCustos = varCentroCustos
        item.InicioVinculo = varInicioVinculo
        item.TermoVinculo = varTermoVinculo
        item.TipoIdentificacao = varTipoIdentificacao
        item.DescrIdentificacao = varDescrIdentificacao
        item.TipoPSocial = varTipoPSocial
        item.CaixaReligiosa = varCaixaReligiosa
        item.HabilitDocencia = varHabilitDocencia
        item.TipoAcumulacao = varTipoAcumulacao
        item.TipoContratoME = varTipoContratoME
        item.ExportarME = varExportarME
        item.ExportarMEVencimento = varExportarMEVencimento
        item.AfectoCantina = varAfectoCantina
        item.InscritoCGA15Dez = varInscritoCGA15Dez
        item.RecebeSFNPorDuodecimos = varRecebeSFNPorDuodecimos
        item.IRSSPelosDescontosCGA = varIRSSPelosDescontosCGA
        item.Iban = varIban
        item.Swift_Bic = varSwift_Bic
        item.TipoCCT = varTipoCCT
        item.DataEscalao = varDataEscalao
        item.Numproc = varNumproc
        item.Fk_TabelaUtilizadores = varFk_TabelaUtilizadores
        item.Fk_MotivoCessacaoFuncao = varFk_MotivoCessacaoFuncao
        item.DataCessacaoFuncao = varDataCessacaoFuncao
        ' CreatedOn and CreatedBy are overwritten too. To keep the original creation values, the
        ' caller must pass them back unchanged.
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        ' ModifiedOn and ModifiedBy come from the caller like every other field. The shown code
        ' does not stamp the current time or user into them before saving.
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' DeletedOn and DeletedBy are overwritten on every update, even when varDeleted is False.
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.NaoDescontaEntidade = varNaoDescontaEntidade
        item.TaxaSSFuncinarioDescCGA = varTaxaSSFuncinarioDescCGA
        item.PercentagemDescAcidTrabalho = varPercentagemDescAcidTrabalho
        item.CodMEGrupoDocenciaMusica = varCodMEGrupoDocenciaMusica
        item.CodMEGrupoDocenciaDanca = varCodMEGrupoDocenciaDanca
        item.CLPre = varCLPre
        item.CL1Ciclo = varCL1Ciclo
        item.CL2Ciclo = varCL2Ciclo
        item.CL3Ciclo = varCL3Ciclo
        item.CLSec = varCLSec
        item.NumeroBeneficiarioSistSaude = varNumeroBeneficiarioSistSaude
        item.IsentoIRS = varIsentoIRS
        item.TipoRendimentoIRS = varTipoRendimentoIRS
        item.ReduzTaxaCreditoHabit = varReduzTaxaCreditoHabit
        item.IRSJovem = varIRSJovem
        item.IRSJovemReducao = varIRSJovemReducao
        item.SubRefeicaoEmCartao = varSubRefeicaoEmCartao
        item.VencimentoBaseInferiorTabela = varVencimentoBaseInferiorTabela
        item.IRSAdicionalParcAbater = varIRSAdicionalParcAbater
        item.ConjugueDeficiente = varConjugueDeficiente
        item.CartaoFuncionarioCor = varCartaoFuncionarioCor
        item.NumHorasHCompletoAlternativo = varNumHorasHCompletoAlternativo
        item.TelefInstitucional = varTelefInstitucional
        item.EmailInstitucional = varEmailInstitucional
        item.NumeroMinimoHorasTrab = varNumeroMinimoHorasTrab
        item.ExportaDadosSIGA = varExportaDadosSIGA
        item.ValorSubRefeicaoFixo = varValorSubRefeicaoFixo
        item.FuncRecibosVerdes = varFuncRecibosVerdes
        item.RecV_Honorarios = varRecV_Honorarios
        item.RecV_RetencaoFonte = varRecV_RetencaoFonte
        ' This is the last field assignment. IsNew and Save must follow it, so that Save sees the
        ' full set of values.
        item.RecV_Iva = varRecV_Iva
        ' This must be set before Save. Without it, the object still counts as new and Save treats
        ' it as an insert rather than an update of the row with Pk_Pessoal.
        item.IsNew = False
        ' This is the same user-name choice as in Insert: the web user during a request, otherwise
        ' the thread principal.
        If HttpContext.Current IsNot Nothing Then
            ' The instance was never loaded from the database, so what Save writes rests only on
            ' the fields set above and on IsNew being False.
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            ' This branch runs when there is no current HTTP context, and the name is read from
            ' Thread.CurrentPrincipal, the principal attached to the running thread.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

End Class
End Namespace
