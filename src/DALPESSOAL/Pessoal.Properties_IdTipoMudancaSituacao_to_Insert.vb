' Adds two nullable integer columns and a static Insert method to the SubSonic active-record class
' Pessoal. Insert builds a new record from one argument per column and saves it. Each column gets
' a pair of properties. The value property reads a null column as 0 and always writes a concrete
' integer; the HasValue property reports whether the column is null or forces it to be. Both
' properties of a pair read and write only through the base class's GetColumnValue and
' SetColumnValue, keyed by an entry of Columns, so they share the record's column store. Insert
' sets every property first and calls Save last, passing the name of whichever identity is
' current.
Imports System
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL

	Partial Public Class Pessoal
		Inherits ActiveRecord(Of Pessoal)

		''' <summary>
		''' Serialized as an XML attribute of the same name. A null column is written out as 0,
		''' because XmlSerializer goes through the getter below, which replaces null with 0.
		''' </summary>
		<XmlAttribute("IdTipoMudancaSituacao")> _
		Public Property IdTipoMudancaSituacao() As Integer
			Get
				' Read as Integer? so that a database null survives the read instead of failing a
				' conversion to Integer.
				Dim colvalue As Integer? = GetColumnValue(Of Integer?)(Columns.IdTipoMudancaSituacao)
				If colvalue Is Nothing Then
					' Null maps to 0, so a row whose column is null and a row storing 0 both
					' return 0 here. Callers that must tell the two apart use
					' IdTipoMudancaSituacaoHasValue.
					Return CType(0, Integer)
				Else
					Return colvalue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' Always stores a concrete integer. After any assignment, including 0,
				' IdTipoMudancaSituacaoHasValue reads True. The only way back to null is to set
				' that flag to False.
				SetColumnValue(Columns.IdTipoMudancaSituacao, value)
			End Set
		End Property

		''' <summary>
		''' Kept out of XML, so serialization carries only the value attribute. This flag is derived
		''' from the column and has no storage of its own.
		''' </summary>
		<XmlIgnore()> _
		Public Property IdTipoMudancaSituacaoHasValue() As Boolean
			Get
				' True exactly when the stored column is non-null, whether or not the stored
				' number is 0.
				If (GetColumnValue(Of Integer?)(Columns.IdTipoMudancaSituacao) Is Nothing) Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal Value As Boolean)
				' The current value is read before branching so that setting True does not
				' overwrite a number that is already stored.
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.IdTipoMudancaSituacao)
				' False clears the column to null, whatever it held before.
				If (Value = False) Then
					SetColumnValue(Columns.IdTipoMudancaSituacao, Nothing)
				ElseIf Value And val Is Nothing Then
					' Reached only when True is set on a null column. 0 is stored so that the flag
					' reads True afterwards. Setting True on a column already holding, say, 7
					' matches neither branch and leaves 7 in place.
					SetColumnValue(Columns.IdTipoMudancaSituacao, CType(0, Integer))
				End If
			End Set
		End Property

		''' <summary>
		''' Same null-as-0 pattern as IdTipoMudancaSituacao, applied to the TabelaOrigemIRS column.
		''' A null column and a stored 0 both serialize and read as 0.
		''' </summary>
		<XmlAttribute("TabelaOrigemIRS")> _
		Public Property TabelaOrigemIRS() As Integer
			Get
				Dim colvalue As Integer? = GetColumnValue(Of Integer?)(Columns.TabelaOrigemIRS)
				If colvalue Is Nothing Then
					Return CType(0, Integer)
				Else
					Return colvalue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' Writes a non-null integer, so TabelaOrigemIRSHasValue becomes True after any
				' assignment, 0 included.
				SetColumnValue(Columns.TabelaOrigemIRS, value)
			End Set
		End Property

		''' <summary>
		''' Not serialized. It has the same three outcomes as the flag above: False gives null, True
		''' on a null column gives 0, and True on a stored value keeps that value.
		''' </summary>
		<XmlIgnore()> _
		Public Property TabelaOrigemIRSHasValue() As Boolean
			Get
				If (GetColumnValue(Of Integer?)(Columns.TabelaOrigemIRS) Is Nothing) Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal Value As Boolean)
				' Read first so that the True branch can tell an empty column from one that
				' already has a number.
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.TabelaOrigemIRS)
				If (Value = False) Then
					SetColumnValue(Columns.TabelaOrigemIRS, Nothing)
				ElseIf Value And val Is Nothing Then
					SetColumnValue(Columns.TabelaOrigemIRS, CType(0, Integer))
				End If
			End Set
		End Property


#Region " Custom Add "
		''' <summary>
		''' Creates and saves one new row from positional arguments, one per column. The arguments
		''' are assigned in the same order as the parameter list. Date parameters are non-nullable,
		''' so a caller passing Nothing for one gets Date.MinValue assigned, not a null. Because
		''' IdTipoMudancaSituacao and TabelaOrigemIRS are taken as Integer, this method cannot leave
		''' those two columns null. String arguments may still be Nothing. The method returns
		''' nothing, so the caller gets neither the saved object nor its key from it.
		''' </summary>
		Public Shared Sub Insert(ByVal varNumproc As Integer, ByVal varNome As String, ByVal varSexo As String, ByVal varData_Nas As Date, ByVal varId_CodPostal As Integer, ByVal varMorada As String, ByVal varTelef As String, ByVal varTelemovel As String, ByVal varEmail As String, ByVal varFk_TipoIdentificacao As Integer, ByVal varNumeroIdentificacao As String, ByVal varId_Arquivo As Integer, ByVal varData_Emi As Date, ByVal varData_Val As Date, ByVal varValidadeTipoIdentNaoAplica As Boolean, ByVal varId_EstadoCivil As Integer, ByVal varDocente As String, ByVal varGr As String, ByVal varId_Categoria As Integer, ByVal varEscalao As String, ByVal varCf As Double, ByVal varNumfil As Double, ByVal varNfildef As Double, ByVal varNumtit As Double, ByVal varDecdef As String, ByVal varNib As String, ByVal varTaxairs As Double, ByVal varIndice As Double, ByVal varDatasai As Date, ByVal varDatainic As Date, ByVal varObs As String, ByVal varId_FuncResponsavel As Integer, ByVal varActivo As Boolean, ByVal varDataConcProf As Date, ByVal varProcessoTransferido As String, ByVal varExoneracaoDR As String, ByVal varExoneracao As Date, ByVal varAposentacaoDR As String, ByVal varAposentacaoData As Date, ByVal varLimiteIdade As Date, ByVal varFalecimento As Date, ByVal varVinculo As Integer, ByVal varDeleted As Boolean, ByVal varDataEntradaEscola As Date, ByVal varNacionalidade As Integer, ByVal varDistrito As Integer, ByVal varConcelho As Integer, ByVal varFreguesia As Integer, ByVal varProvimento As Integer, ByVal varEscola As Integer, ByVal varSituacao As Integer, ByVal varDescricaoSituacao As String, ByVal varSubstituicaoTemporaria As Boolean, ByVal varAcumulacao As String, ByVal varHorasLectivas As Integer, ByVal varHorasNLectivas As Integer, ByVal varDescontaSS As Boolean, ByVal varAbonadoNestaEscola As Boolean, ByVal varNumArquivo As String, ByVal varSegundoVinculo As Integer, ByVal varCLPre As Integer, ByVal varCL1Ciclo As Integer, ByVal varCL2Ciclo As Integer, ByVal varCL3Ciclo As Integer, ByVal varCLSec As Integer, ByVal varApoioPre As Integer, ByVal varApoio1Ciclo As Integer, ByVal varApoio2Ciclo As Integer, ByVal varApoio3Ciclo As Integer, ByVal varApoioSec As Integer, ByVal varInicioContrato As Date, ByVal varTermoContrato As Date, ByVal varCodProvimentoME As String, ByVal varFk_TabelaUtilizadores As Integer, ByVal varRemuneracaoTransitoria As Double, ByVal varDataRemuneracaoTransitoria As Date, ByVal varEntidadePatronalCGA As Double, ByVal varEntidadePatronalSS As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varRemunTransitoriaIndice As Integer, ByVal varRemunTransitoriaIntervalo As Integer, ByVal varFk_MotivoCessacaoFuncao As Integer, ByVal varDataCessacaoFuncao As Date, ByVal varNumeroSSDescontaCGA As String, ByVal varIsentoIRS As Boolean, ByVal varTipoRendimentoIRS As String, ByVal varNumeroMecanografico As String, ByVal varEscolaExerceAgrupamento As Boolean, ByVal varIban As String, ByVal varSwift_Bic As String, ByVal varCodMEGrupoDocenciaMusica As String, ByVal varCodMEGrupoDocenciaDanca As String, ByVal varHorarioDoCiclo As Integer, ByVal varHorasAEC As Integer, ByVal varHorasCoadjuvacao As Integer, ByVal varHorasCEF As Integer, ByVal varHorasEFA As Integer, ByVal varHorasProfissional As Integer, ByVal varHorasVocacional As Integer, ByVal varHorasCQEP As Integer, ByVal varHorasPIEF As Integer, ByVal varVinculoEntidadeME As String, ByVal varExportarParaMunicipio As Boolean, ByVal varNumeroFuncionarioMunicipio As String, ByVal varIban_MultiMoeda As String, ByVal varSwift_Bic_MultiMoeda As String, ByVal varNif_MultiMoeda As String, ByVal varCentroCustos_Poc As String, ByVal varRecebeDuodecimosSFN As Boolean, ByVal varNumeroAnosPermEscalao As Integer, ByVal varProfessorTitular As Boolean, ByVal varTelemovelInstitucional As String, ByVal varEmailInstitucional As String, ByVal varRecebeSubFeriasMultimoeda As Boolean, ByVal varRecebeSubNatalMultimoeda As Boolean, ByVal varDescricaoCessacaoFuncoes As String, ByVal varNumeroBeneficiarioSistSaude As String, ByVal varIRSArt12A As Boolean, ByVal varExportaDadosSIGA As Boolean, ByVal varReduzTaxaCreditoHabit As Boolean, ByVal varIRSJovem As Boolean, ByVal varIRSJovemReducao As Double, ByVal varIRSAdicionalParcAbater As Integer, ByVal varConjugueDeficiente As String, ByVal varFk_QZPNovo As Integer, ByVal varDataIngressoCarreira As Date, ByVal varTs_NumDias1P As Double, ByVal varTs_NumDias2P As Double, ByVal varTs_NumDiasTrans As Double, ByVal varTs_NumDiasArt74 As Double, ByVal varExportarParaIGEFE As Boolean, ByVal varIgefe_IDPessoaUnica As String, ByVal varIgefe_UORespDados As String, ByVal varIgefe_NumMecanDGRHE As String, ByVal varDataParaProximaProgressao As Date, ByVal varDocenteContrAposAposent As Boolean, ByVal varMyBrivozaID As String, ByVal varTs_CalculoCongelamento1P As Double, ByVal varTs_CalculoCongelamento2P As Double, ByVal varTs_BeneficiaDL74 As Boolean, ByVal varTs_FormacaoB18002577F As Boolean, ByVal varTs_CumpreModuloArt37ECD As Boolean, ByVal varTs_DiasRemanConcReposicao As Double, ByVal varTs_DiasEmListaProg57Esc As Double, ByVal varTs_DiasNaoUtilDescong As Double, ByVal varFk_FuncionarioResponsavelVenc As Integer, ByVal varTs_DataB18002577F As Date, ByVal varTs_Prog1T_Data As Date, ByVal varTs_Prog1T_Indice As String, ByVal varTs_Prog1T_Dias As Integer, ByVal varTs_Prog2T_Data As Date, ByVal varTs_Prog2T_Indice As String, ByVal varTs_Prog2T_Dias As Integer, ByVal varTs_Prog3T_Data As Date, ByVal varTs_Prog3T_Indice As String, ByVal varTs_Prog3T_Dias As Integer, ByVal varTs_Prog4T_Data As Date, ByVal varTs_Prog4T_Indice As String, ByVal varTs_Prog4T_Dias As Integer, ByVal varTipoVencimentoMultimoeda As String, ByVal varVencimentoBaseParaVencExtra As Double, ByVal varFiliacao1 As String, ByVal varFiliacao2 As String, ByVal varRegCrim_Descricao As String, ByVal varRegCrim_Emissao As Date, ByVal varRegCrim_Validade As Date, ByVal varObservacoesDoHorario As String, ByVal varDataReposicDefinitiva As Date, ByVal varEscalaoReposicDefinitiva As String, ByVal varEstagio_Instituicao As String, ByVal varEstagio_NifOrientador_Unused As String, ByVal varEstagio_Semestre_Unused As Integer, ByVal varGrauIncapacidade As Integer, ByVal varIdMotivoAlteracaoEntidadeOrigem As Integer, ByVal varIdMotivoEntradaEntidadeExercicioFuncoes As Integer, ByVal varIdTipoMudancaSituacao As Integer, ByVal varTabelaOrigemIRS As Integer)
			' A new instance created here. Every value it is given comes from the arguments
			' assigned below.
			Dim item As New Pessoal()

			' Each assignment goes through the property of the same name. Save is called only
			' after the last one.
			item.Numproc = varNumproc
			item.Nome = varNome
			item.Sexo = varSexo
			item.Data_Nas = varData_Nas
			item.Id_CodPostal = varId_CodPostal
			item.Morada = varMorada
			item.Telef = varTelef
			item.Telemovel = varTelemovel
			item.Email = varEmail
			item.Fk_TipoIdentificacao = varFk_TipoIdentificacao
			item.NumeroIdentificacao = varNumeroIdentificacao
			item.Id_Arquivo = varId_Arquivo
			item.Data_Emi = varData_Emi
			item.Data_Val = varData_Val
			item.ValidadeTipoIdentNaoAplica = varValidadeTipoIdentNaoAplica
			item.Id_EstadoCivil = varId_EstadoCivil
			item.Docente = varDocente
			item.Gr = varGr
			item.Id_Categoria = varId_Categoria
			item.Escalao = varEscalao
			' Cf, Numfil, Nfildef and Numtit are taken as Double even where they look like counts,
			' so callers pass them as floating-point values.
			item.Cf = varCf
			item.Numfil = varNumfil
			item.Nfildef = varNfildef
			item.Numtit = varNumtit
			item.Decdef = varDecdef
			item.Nib = varNib
			item.Taxairs = varTaxairs
			item.Indice = varIndice
			item.Datasai = varDatasai
			item.Datainic = varDatainic
			item.Obs = varObs
			item.Id_FuncResponsavel = varId_FuncResponsavel
			item.Activo = varActivo
			item.DataConcProf = varDataConcProf
			item.ProcessoTransferido = varProcessoTransferido
			item.ExoneracaoDR = varExoneracaoDR
			item.Exoneracao = varExoneracao
			item.AposentacaoDR = varAposentacaoDR
			item.AposentacaoData = varAposentacaoData
			item.LimiteIdade = varLimiteIdade
			item.Falecimento = varFalecimento
			' Deleted is an ordinary argument here, so a row can be inserted with this flag
			' already set from the caller's value.
			item.Vinculo = varVinculo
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
			item.HorasLectivas = varHorasLectivas
			item.HorasNLectivas = varHorasNLectivas
			item.DescontaSS = varDescontaSS
			item.AbonadoNestaEscola = varAbonadoNestaEscola
			item.NumArquivo = varNumArquivo
			item.SegundoVinculo = varSegundoVinculo
			item.CLPre = varCLPre
			item.CL1Ciclo = varCL1Ciclo
			item.CL2Ciclo = varCL2Ciclo
			item.CL3Ciclo = varCL3Ciclo
			item.CLSec = varCLSec
			item.ApoioPre = varApoioPre
			item.Apoio1Ciclo = varApoio1Ciclo
			item.Apoio2Ciclo = varApoio2Ciclo
			item.Apoio3Ciclo = varApoio3Ciclo
			item.ApoioSec = varApoioSec
			item.InicioContrato = varInicioContrato
			item.TermoContrato = varTermoContrato
			item.CodProvimentoME = varCodProvimentoME
			item.Fk_TabelaUtilizadores = varFk_TabelaUtilizadores
			item.RemuneracaoTransitoria = varRemuneracaoTransitoria
			item.DataRemuneracaoTransitoria = varDataRemuneracaoTransitoria
			item.EntidadePatronalCGA = varEntidadePatronalCGA
			item.EntidadePatronalSS = varEntidadePatronalSS
			' The four audit columns are copied from the caller's arguments. The user name is
			' passed to Save separately at the end.
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.RemunTransitoriaIndice = varRemunTransitoriaIndice
			item.RemunTransitoriaIntervalo = varRemunTransitoriaIntervalo
			item.Fk_MotivoCessacaoFuncao = varFk_MotivoCessacaoFuncao
			item.DataCessacaoFuncao = varDataCessacaoFuncao
			item.NumeroSSDescontaCGA = varNumeroSSDescontaCGA
			item.IsentoIRS = varIsentoIRS
			item.TipoRendimentoIRS = varTipoRendimentoIRS
			item.NumeroMecanografico = varNumeroMecanografico
			item.EscolaExerceAgrupamento = varEscolaExerceAgrupamento
			item.Iban = varIban
			item.Swift_Bic = varSwift_Bic
			item.CodMEGrupoDocenciaMusica = varCodMEGrupoDocenciaMusica
			item.CodMEGrupoDocenciaDanca = varCodMEGrupoDocenciaDanca
			item.HorarioDoCiclo = varHorarioDoCiclo
			item.HorasAEC = varHorasAEC
			item.HorasCoadjuvacao = varHorasCoadjuvacao
			item.HorasCEF = varHorasCEF
			item.HorasEFA = varHorasEFA
			item.HorasProfissional = varHorasProfissional
			item.HorasVocacional = varHorasVocacional
			item.HorasCQEP = varHorasCQEP
			item.HorasPIEF = varHorasPIEF
			item.VinculoEntidadeME = varVinculoEntidadeME
			item.ExportarParaMunicipio = varExportarParaMunicipio
			item.NumeroFuncionarioMunicipio = varNumeroFuncionarioMunicipio
			item.Iban_MultiMoeda = varIban_MultiMoeda
			item.Swift_Bic_MultiMoeda = varSwift_Bic_MultiMoeda
			item.Nif_MultiMoeda = varNif_MultiMoeda
			item.CentroCustos_Poc = varCentroCustos_Poc
			item.RecebeDuodecimosSFN = varRecebeDuodecimosSFN
			item.NumeroAnosPermEscalao = varNumeroAnosPermEscalao
			item.ProfessorTitular = varProfessorTitular
			item.TelemovelInstitucional = varTelemovelInstitucional
			item.EmailInstitucional = varEmailInstitucional
			item.RecebeSubFeriasMultimoeda = varRecebeSubFeriasMultimoeda
			item.RecebeSubNatalMultimoeda = varRecebeSubNatalMultimoeda
			item.DescricaoCessacaoFuncoes = varDescricaoCessacaoFuncoes
			item.NumeroBeneficiarioSistSaude = varNumeroBeneficiarioSistSaude
			item.IRSArt12A = varIRSArt12A
			item.ExportaDadosSIGA = varExportaDadosSIGA
			item.ReduzTaxaCreditoHabit = varReduzTaxaCreditoHabit
			item.IRSJovem = varIRSJovem
			item.IRSJovemReducao = varIRSJovemReducao
			item.IRSAdicionalParcAbater = varIRSAdicionalParcAbater
			item.ConjugueDeficiente = varConjugueDeficiente
			item.Fk_QZPNovo = varFk_QZPNovo
			item.DataIngressoCarreira = varDataIngressoCarreira
			' The Ts_ day counts are Doubles, so fractional day values are accepted as passed.
			item.Ts_NumDias1P = varTs_NumDias1P
			item.Ts_NumDias2P = varTs_NumDias2P
			item.Ts_NumDiasTrans = varTs_NumDiasTrans
			item.Ts_NumDiasArt74 = varTs_NumDiasArt74
			item.ExportarParaIGEFE = varExportarParaIGEFE
			item.Igefe_IDPessoaUnica = varIgefe_IDPessoaUnica
			item.Igefe_UORespDados = varIgefe_UORespDados
			item.Igefe_NumMecanDGRHE = varIgefe_NumMecanDGRHE
			item.DataParaProximaProgressao = varDataParaProximaProgressao
			item.DocenteContrAposAposent = varDocenteContrAposAposent
			item.MyBrivozaID = varMyBrivozaID
			item.Ts_CalculoCongelamento1P = varTs_CalculoCongelamento1P
			item.Ts_CalculoCongelamento2P = varTs_CalculoCongelamento2P
			item.Ts_BeneficiaDL74 = varTs_BeneficiaDL74
			item.Ts_FormacaoB18002577F = varTs_FormacaoB18002577F
			item.Ts_CumpreModuloArt37ECD = varTs_CumpreModuloArt37ECD
			item.Ts_DiasRemanConcReposicao = varTs_DiasRemanConcReposicao
			item.Ts_DiasEmListaProg57Esc = varTs_DiasEmListaProg57Esc
			item.Ts_DiasNaoUtilDescong = varTs_DiasNaoUtilDescong
			item.Fk_FuncionarioResponsavelVenc = varFk_FuncionarioResponsavelVenc
			item.Ts_DataB18002577F = varTs_DataB18002577F
			' The four Ts_Prog groups, 1T to 4T, each take a Date, a String index and an Integer
			' day count, assigned as triples in that order.
			item.Ts_Prog1T_Data = varTs_Prog1T_Data
			item.Ts_Prog1T_Indice = varTs_Prog1T_Indice
			item.Ts_Prog1T_Dias = varTs_Prog1T_Dias
			item.Ts_Prog2T_Data = varTs_Prog2T_Data
			item.Ts_Prog2T_Indice = varTs_Prog2T_Indice
			item.Ts_Prog2T_Dias = varTs_Prog2T_Dias
			item.Ts_Prog3T_Data = varTs_Prog3T_Data
			item.Ts_Prog3T_Indice = varTs_Prog3T_Indice
			item.Ts_Prog3T_Dias = varTs_Prog3T_Dias
			item.Ts_Prog4T_Data = varTs_Prog4T_Data
			item.Ts_Prog4T_Indice = varTs_Prog4T_Indice
			item.Ts_Prog4T_Dias = varTs_Prog4T_Dias
			item.TipoVencimentoMultimoeda = varTipoVencimentoMultimoeda
			item.VencimentoBaseParaVencExtra = varVencimentoBaseParaVencExtra
			item.Filiacao1 = varFiliacao1
			item.Filiacao2 = varFiliacao2
			item.RegCrim_Descricao = varRegCrim_Descricao
			item.RegCrim_Emissao = varRegCrim_Emissao
			item.RegCrim_Validade = varRegCrim_Validade
			item.ObservacoesDoHorario = varObservacoesDoHorario
			item.DataReposicDefinitiva = varDataReposicDefinitiva
			item.EscalaoReposicDefinitiva = varEscalaoReposicDefinitiva
			item.Estagio_Instituicao = varEstagio_Instituicao
			' Columns whose names end in _Unused are still assigned, so callers must supply a
			' value for them in the correct position.
			item.Estagio_NifOrientador_Unused = varEstagio_NifOrientador_Unused
			item.Estagio_Semestre_Unused = varEstagio_Semestre_Unused
			item.GrauIncapacidade = varGrauIncapacidade
			item.IdMotivoAlteracaoEntidadeOrigem = varIdMotivoAlteracaoEntidadeOrigem
			item.IdMotivoEntradaEntidadeExercicioFuncoes = varIdMotivoEntradaEntidadeExercicioFuncoes
			' These two go through the properties defined above in this class. They store a
			' non-null integer even for 0, so IdTipoMudancaSituacaoHasValue and
			' TabelaOrigemIRSHasValue both read True once the row is built.
			item.IdTipoMudancaSituacao = varIdTipoMudancaSituacao
			item.TabelaOrigemIRS = varTabelaOrigemIRS

			' HttpContext.Current is non-null only while code runs inside an ASP.NET request. In
			' that case the web user's name is passed to Save.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				' Outside a web request, the name comes from the principal attached to the current
				' thread instead.
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
#End Region

	End Class

End Namespace
