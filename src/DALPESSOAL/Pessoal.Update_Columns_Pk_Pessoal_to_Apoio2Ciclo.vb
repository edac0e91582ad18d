' Writes one Pessoal row back to the database from a flat list of values, and exposes the table's
' column schema objects by their fixed position. Update does not read the row first: it builds a
' fresh record in memory, copies every argument into the property of the same name, marks the
' record as not new so that Save updates the row whose key is Pk_Pessoal, and takes the acting
' user name from the web request or from the thread principal. The column accessors read the
' shared Schema.Columns at fixed zero-based positions 0 to 68, and those positions follow the same
' order as Update's arguments and assignments.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports SubSonic
Imports SubSonic.utilities
Imports System.Web
Imports System.Threading

Namespace LorroTix.DALPESSOAL

''' <summary>
''' This is an ActiveRecord class which wraps the Pessoal table.
''' </summary>
Partial Public Class Pessoal
    Inherits ActiveRecord(Of Pessoal)


#Region "Overloaded Update"


    ''' <summary>
    ''' Atualização de dados para aplicação WEB (WF-Galmelio)
    ''' </summary>
    ''' <param name="varPk_Pessoal"></param>
    ''' <param name="varNumproc"></param>
    ''' <param name="varNome"></param>
    ''' <param name="varSexo"></param>
    ''' <param name="varData_Nas"></param>
    ''' <param name="varId_CodPostal"></param>
    ''' <param name="varMorada"></param>
    ''' <param name="varTelef"></param>
    ''' <param name="varTelemovel"></param>
    ''' <param name="varEmail"></param>
    ''' <param name="varFk_TipoIdentificacao"></param>
    ''' <param name="varNumeroIdentificacao"></param>
    ''' <param name="varId_Arquivo"></param>
    ''' <param name="varData_Emi"></param>
    ''' <param name="varData_Val"></param>
    ''' <param name="varValidadeTipoIdentNaoAplica"></param>
    ''' <param name="varId_EstadoCivil"></param>
    ''' <param name="varDocente"></param>
    ''' <param name="varGr"></param>
    ''' <param name="varId_Categoria"></param>
    ''' <param name="varEscalao"></param>
    ''' <param name="varCf"></param>
    ''' <param name="varNumfil"></param>
    ''' <param name="varNfildef"></param>
    ''' <param name="varNumtit"></param>
    ''' <param name="varDecdef"></param>
    ''' <param name="varNib"></param>
    ''' <param name="varTaxairs"></param>
    ''' <param name="varIndice"></param>
    ''' <param name="varDatasai"></param>
    ''' <param name="varDatainic"></param>
    ''' <param name="varObs"></param>
    ''' <param name="varId_FuncResponsavel"></param>
    ''' <param name="varActivo"></param>
    ''' <param name="varDataConcProf"></param>
    ''' <param name="varProcessoTransferido"></param>
    ''' <param name="varExoneracaoDR"></param>
    ''' <param name="varExoneracao"></param>
    ''' <param name="varAposentacaoDR"></param>
    ''' <param name="varAposentacaoData"></param>
    ''' <param name="varLimiteIdade"></param>
    ''' <param name="varFalecimento"></param>
    ''' <param name="varVinculo"></param>
    ''' <param name="varDeleted"></param>
    ''' <param name="varDataEntradaEscola"></param>
    ''' <param name="varNacionalidade"></param>
    ''' <param name="varDistrito"></param>
    ''' <param name="varConcelho"></param>
    ''' <param name="varFreguesia"></param>
    ''' <param name="varProvimento"></param>
    ''' <param name="varEscola"></param>
    ''' <param name="varSituacao"></param>
    ''' <param name="varDescricaoSituacao"></param>
    ''' <param name="varSubstituicaoTemporaria"></param>
    ''' <param name="varAcumulacao"></param>
    ''' <param name="varHorasLectivas"></param>
    ''' <param name="varHorasNLectivas"></param>
    ''' <param name="varDescontaSS"></param>
    ''' <param name="varAbonadoNestaEscola"></param>
    ''' <param name="varNumArquivo"></param>
    ''' <param name="varSegundoVinculo"></param>
    ''' <param name="varCLPre"></param>
    ''' <param name="varCL1Ciclo"></param>
    ''' <param name="varCL2Ciclo"></param>
    ''' <param name="varCL3Ciclo"></param>
    ''' <param name="varCLSec"></param>
    ''' <param name="varApoioPre"></param>
    ''' <param name="varApoio1Ciclo"></param>
    ''' <param name="varApoio2Ciclo"></param>
    ''' <param name="varApoio3Ciclo"></param>
    ''' <param name="varApoioSec"></param>
    ''' <param name="varInicioContrato"></param>
    ''' <param name="varTermoContrato"></param>
    ''' <param name="varCodProvimentoME"></param>
    ''' <param name="varFk_TabelaUtilizadores"></param>
    ''' <param name="varRemuneracaoTransitoria"></param>
    ''' <param name="varDataRemuneracaoTransitoria"></param>
    ''' <param name="varEntidadePatronalCGA"></param>
    ''' <param name="varEntidadePatronalSS"></param>
    ''' <param name="varCreatedOn"></param>
    ''' <param name="varCreatedBy"></param>
    ''' <param name="varModifiedOn"></param>
    ''' <param name="varModifiedBy"></param>
    ''' <param name="varRemunTransitoriaIndice"></param>
    ''' <param name="varRemunTransitoriaIntervalo"></param>
    ''' <param name="varFk_MotivoCessacaoFuncao"></param>
    ''' <param name="varDataCessacaoFuncao"></param>
    ''' <param name="varNumeroSSDescontaCGA"></param>
    ''' <param name="varIsentoIRS"></param>
    ''' <param name="varTipoRendimentoIRS"></param>
    ''' <param name="varNumeroMecanografico"></param>
    ''' <param name="varEscolaExerceAgrupamento"></param>
    ''' <param name="varIban"></param>
    ''' <param name="varSwift_Bic"></param>
    ''' <param name="varCodMEGrupoDocenciaMusica"></param>
    ''' <param name="varCodMEGrupoDocenciaDanca"></param>
    ''' <param name="varHorarioDoCiclo"></param>
    ''' <param name="varHorasAEC"></param>
    ''' <param name="varHorasCoadjuvacao"></param>
    ''' <param name="varHorasCEF"></param>
    ''' <param name="varHorasEFA"></param>
    ''' <param name="varHorasProfissional"></param>
    ''' <param name="varHorasVocacional"></param>
    ''' <param name="varHorasCQEP"></param>
    ''' <param name="varHorasPIEF"></param>
    ''' <param name="varVinculoEntidadeME"></param>
    ''' <param name="varExportarParaMunicipio"></param>
    ''' <param name="varNumeroFuncionarioMunicipio"></param>
    ''' <param name="varIban_MultiMoeda"></param>
    ''' <param name="varSwift_Bic_MultiMoeda"></param>
    ''' <param name="varNif_MultiMoeda"></param>
    ''' <param name="varCentroCustos_Poc"></param>
    ''' <param name="varRecebeDuodecimosSFN"></param>
    ''' <param name="varNumeroAnosPermEscalao"></param>
    ''' <param name="varProfessorTitular"></param>
    ''' <param name="varTelemovelInstitucional"></param>
    ''' <param name="varEmailInstitucional"></param>
    ''' <param name="varRecebeSubFeriasMultimoeda"></param>
    ''' <param name="varRecebeSubNatalMultimoeda"></param>
    ''' <param name="varDescricaoCessacaoFuncoes"></param>
    ''' <param name="varNumeroBeneficiarioSistSaude"></param>
    ''' <param name="varIRSArt12A"></param>
    ''' <param name="varExportaDadosSIGA"></param>
    ''' <param name="varReduzTaxaCreditoHabit"></param>
    ''' <param name="varIRSJovem"></param>
    ''' <param name="varIRSJovemReducao"></param>
    ''' <param name="varIRSAdicionalParcAbater"></param>
    ''' <param name="varConjugueDeficiente"></param>
    ''' <param name="varFk_QZPNovo"></param>
    ''' <param name="varDataIngressoCarreira"></param>
    ''' <param name="varTs_NumDias1P"></param>
    ''' <param name="varTs_NumDias2P"></param>
    ''' <param name="varTs_NumDiasTrans"></param>
    ''' <param name="varTs_NumDiasArt74"></param>
    ''' <param name="varExportarParaIGEFE"></param>
    ''' <param name="varIgefe_IDPessoaUnica"></param>
    ''' <param name="varIgefe_UORespDados"></param>
    ''' <param name="varIgefe_NumMecanDGRHE"></param>
    ''' <param name="varDataParaProximaProgressao"></param>
    ''' <param name="varDocenteContrAposAposent"></param>
    ''' <param name="varMyBrivozaID"></param>
    ''' <param name="varTs_CalculoCongelamento1P"></param>
    ''' <param name="varTs_CalculoCongelamento2P"></param>
    ''' <param name="varTs_BeneficiaDL74"></param>
    ''' <param name="varTs_FormacaoB18002577F"></param>
    ''' <param name="varTs_CumpreModuloArt37ECD"></param>
    ''' <param name="varTs_DiasRemanConcReposicao"></param>
    ''' <param name="varTs_DiasEmListaProg57Esc"></param>
    ''' <param name="varTs_DiasNaoUtilDescong"></param>
    ''' <param name="varFk_FuncionarioResponsavelVenc"></param>
    ''' <param name="varTs_DataB18002577F"></param>
    ''' <param name="varTs_Prog1T_Data"></param>
    ''' <param name="varTs_Prog1T_Indice"></param>
    ''' <param name="varTs_Prog1T_Dias"></param>
    ''' <param name="varTs_Prog2T_Data"></param>
    ''' <param name="varTs_Prog2T_Indice"></param>
    ''' <param name="varTs_Prog2T_Dias"></param>
    ''' <param name="varTs_Prog3T_Data"></param>
    ''' <param name="varTs_Prog3T_Indice"></param>
    ''' <param name="varTs_Prog3T_Dias"></param>
    ''' <param name="varTs_Prog4T_Data"></param>
    ''' <param name="varTs_Prog4T_Indice"></param>
    ''' <param name="varTs_Prog4T_Dias"></param>
    ''' <param name="varTipoVencimentoMultimoeda"></param>
    ''' <param name="varVencimentoBaseParaVencExtra"></param>
    ''' <param name="varFiliacao1"></param>
    ''' <param name="varFiliacao2"></param>
    ''' <param name="varRegCrim_Descricao"></param>
    ''' <param name="varRegCrim_Emissao"></param>
    ''' <param name="varRegCrim_Validade"></param>
    ''' <param name="varObservacoesDoHorario"></param>
    ''' <param name="varDataReposicDefinitiva"></param>
    ''' <param name="varEscalaoReposicDefinitiva"></param>
    ''' <param name="varEstagio_Instituicao"></param>
    ''' <param name="varEstagio_NifOrientador_Unused"></param>
    ''' <param name="varEstagio_Semestre_Unused"></param>
    ''' <param name="varGrauIncapacidade"></param>
    ''' <param name="varIdMotivoAlteracaoEntidadeOrigem"></param>
    ''' <param name="varIdMotivoEntradaEntidadeExercicioFuncoes"></param>
    ''' <param name="varIdTipoMudancaSituacao"></param>
    ''' <param name="varTabelaOrigemIRS"></param>
    Public Shared Sub Update(varPk_Pessoal As Integer, varNumproc As Integer, varNome As String, varSexo As String, varData_Nas As DateTime, varId_CodPostal As Integer, varMorada As String, varTelef As String,
                             varTelemovel As String, varEmail As String, varFk_TipoIdentificacao As Integer, varNumeroIdentificacao As String, varId_Arquivo As Integer, varData_Emi As DateTime, varData_Val As DateTime,
                             varValidadeTipoIdentNaoAplica As Boolean, varId_EstadoCivil As Integer, varDocente As String, varGr As String, varId_Categoria As Integer, varEscalao As String,
                             varCf As Double, varNumfil As Double, varNfildef As Double, varNumtit As Double, varDecdef As String, varNib As String, varTaxairs As Double, varIndice As Double,
                             varDatasai As DateTime, varDatainic As DateTime, varObs As String, varId_FuncResponsavel As Integer, varActivo As Boolean, varDataConcProf As DateTime, varProcessoTransferido As String,
                             varExoneracaoDR As String, varExoneracao As DateTime, varAposentacaoDR As String, varAposentacaoData As DateTime, varLimiteIdade As DateTime, varFalecimento As DateTime, varVinculo As Integer,
                             varDeleted As Boolean, varDataEntradaEscola As DateTime, varNacionalidade As Integer, varDistrito As Integer, varConcelho As Integer, varFreguesia As Integer, varProvimento As Integer,
                             varEscola As Integer, varSituacao As Integer, varDescricaoSituacao As String, varSubstituicaoTemporaria As Boolean, varAcumulacao As String, varHorasLectivas As Integer, varHorasNLectivas As Integer,
                             varDescontaSS As Boolean, varAbonadoNestaEscola As Boolean, varNumArquivo As String, varSegundoVinculo As Integer, varCLPre As Integer, varCL1Ciclo As Integer, varCL2Ciclo As Integer, varCL3Ciclo As Integer,
                             varCLSec As Integer, varApoioPre As Integer, varApoio1Ciclo As Integer, varApoio2Ciclo As Integer, varApoio3Ciclo As Integer, varApoioSec As Integer, varInicioContrato As DateTime,
                             varTermoContrato As DateTime, varCodProvimentoME As String, varFk_TabelaUtilizadores As Integer, varRemuneracaoTransitoria As Double, varDataRemuneracaoTransitoria As DateTime, varEntidadePatronalCGA As Double,
                             varEntidadePatronalSS As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varRemunTransitoriaIndice As Integer, varRemunTransitoriaIntervalo As Integer,
                             varFk_MotivoCessacaoFuncao As Integer, varDataCessacaoFuncao As DateTime, varNumeroSSDescontaCGA As String, varIsentoIRS As Boolean,
                             varTipoRendimentoIRS As String, varNumeroMecanografico As String, varEscolaExerceAgrupamento As Boolean, varIban As String, varSwift_Bic As String, varCodMEGrupoDocenciaMusica As String, varCodMEGrupoDocenciaDanca As String,
                             varHorarioDoCiclo As Integer, varHorasAEC As Integer, varHorasCoadjuvacao As Integer, varHorasCEF As Integer, varHorasEFA As Integer, varHorasProfissional As Integer, varHorasVocacional As Integer, varHorasCQEP As Integer, varHorasPIEF As Integer,
                             varVinculoEntidadeME As String, varExportarParaMunicipio As Boolean, varNumeroFuncionarioMunicipio As String, varIban_MultiMoeda As String, varSwift_Bic_MultiMoeda As String, varNif_MultiMoeda As String, varCentroCustos_Poc As String, varRecebeDuodecimosSFN As Boolean,
                             varNumeroAnosPermEscalao As Integer, varProfessorTitular As Boolean, varTelemovelInstitucional As String, varEmailInstitucional As String, varRecebeSubFeriasMultimoeda As Boolean, varRecebeSubNatalMultimoeda As Boolean,
                             varDescricaoCessacaoFuncoes As String, varNumeroBeneficiarioSistSaude As String, varIRSArt12A As Boolean, varExportaDadosSIGA As Boolean, varReduzTaxaCreditoHabit As Boolean,
                             varIRSJovem As Boolean, varIRSJovemReducao As Double, varIRSAdicionalParcAbater As Integer, varConjugueDeficiente As String, varFk_QZPNovo As Integer, varDataIngressoCarreira As DateTime, varTs_NumDias1P As Double, varTs_NumDias2P As Double, varTs_NumDiasTrans As Double, varTs_NumDiasArt74 As Double,
                             varExportarParaIGEFE As Boolean, varIgefe_IDPessoaUnica As String, varIgefe_UORespDados As String, varIgefe_NumMecanDGRHE As String, varDataParaProximaProgressao As DateTime, varDocenteContrAposAposent As Boolean, varMyBrivozaID As String, varTs_CalculoCongelamento1P As Double, varTs_CalculoCongelamento2P As Double, varTs_BeneficiaDL74 As Boolean,
                             varTs_FormacaoB18002577F As Boolean, varTs_CumpreModuloArt37ECD As Boolean, varTs_DiasRemanConcReposicao As Double, varTs_DiasEmListaProg57Esc As Double, varTs_DiasNaoUtilDescong As Double, varFk_FuncionarioResponsavelVenc As Integer, varTs_DataB18002577F As DateTime,
                             varTs_Prog1T_Data As DateTime, varTs_Prog1T_Indice As String, varTs_Prog1T_Dias As Integer, varTs_Prog2T_Data As DateTime, varTs_Prog2T_Indice As String, varTs_Prog2T_Dias As Integer, varTs_Prog3T_Data As DateTime, varTs_Prog3T_Indice As String, varTs_Prog3T_Dias As Integer, varTs_Prog4T_Data As DateTime, varTs_Prog4T_Indice As String, varTs_Prog4T_Dias As Integer, varTipoVencimentoMultimoeda As String,
                             varVencimentoBaseParaVencExtra As Double, varFiliacao1 As String, varFiliacao2 As String, varRegCrim_Descricao As String, varRegCrim_Emissao As DateTime, varRegCrim_Validade As DateTime, varObservacoesDoHorario As String, varDataReposicDefinitiva As DateTime, varEscalaoReposicDefinitiva As String, varEstagio_Instituicao As String, varEstagio_NifOrientador_Unused As String, varEstagio_Semestre_Unused As Integer, varGrauIncapacidade As Integer, varIdMotivoAlteracaoEntidadeOrigem As Integer, varIdMotivoEntradaEntidadeExercicioFuncoes As Integer, varIdTipoMudancaSituacao As Integer, varTabelaOrigemIRS As Integer)

        ' The record is built from scratch rather than loaded, so every column assigned below
        ' takes the caller's value. A caller who wants to change one field must still pass the
        ' current values of all the others. The Integer, Double, Boolean and DateTime parameters
        ' are non-nullable value types, so this method always supplies a real value such as 0,
        ' False or DateTime.MinValue; in VB, passing Nothing for a DateTime arrives as
        ' DateTime.MinValue.
        Dim item As New Pessoal()

        ' The key is what ties this in-memory record to an existing row. Because IsNew is set to
        ' False further down, Save targets the row with this key; for example, varPk_Pessoal = 42
        ' overwrites row 42 and no other.
        item.Pk_Pessoal = varPk_Pessoal
        item.Numproc = varNumproc
        ' Strings are copied exactly as given, with no trimming and no length check. Nothing is
        ' turned into an empty string here, and any limit on length is left to the schema or the
        ' database.
        item.Nome = varNome
        item.Sexo = varSexo
        ' A caller with no birth date still has to pass some DateTime. Passing Nothing gives
        ' DateTime.MinValue, and that is the value assigned.
        item.Data_Nas = varData_Nas
        item.Id_CodPostal = varId_CodPostal
        item.Morada = varMorada
        item.Telef = varTelef
        item.Telemovel = varTelemovel
        item.Email = varEmail
        ' Id values such as this one are copied as integers. Nothing in this method checks that
        ' they refer to an existing row in another table.
        item.Fk_TipoIdentificacao = varFk_TipoIdentificacao
        item.NumeroIdentificacao = varNumeroIdentificacao
        item.Id_Arquivo = varId_Arquivo
        item.Data_Emi = varData_Emi
        item.Data_Val = varData_Val
        ' The method does not interpret this flag. Data_Emi and Data_Val above are written whether
        ' it is True or False.
        item.ValidadeTipoIdentNaoAplica = varValidadeTipoIdentNaoAplica
        item.Id_EstadoCivil = varId_EstadoCivil
        item.Docente = varDocente
        item.Gr = varGr
        item.Id_Categoria = varId_Categoria
        item.Escalao = varEscalao
        ' Double values are stored without rounding or range checks, so the caller decides their
        ' scale and precision.
        item.Cf = varCf
        item.Numfil = varNumfil
        item.Nfildef = varNfildef
        item.Numtit = varNumtit
        item.Decdef = varDecdef
        item.Nib = varNib
        item.Taxairs = varTaxairs
        item.Indice = varIndice
        ' No ordering is enforced between this date and Datainic. An exit date earlier than the
        ' start date is written as given.
        item.Datasai = varDatasai
        item.Datainic = varDatainic
        item.Obs = varObs
        item.Id_FuncResponsavel = varId_FuncResponsavel
        ' The active flag is written exactly as passed, and nothing else in the method depends on
        ' it.
        item.Activo = varActivo
        item.DataConcProf = varDataConcProf
        item.ProcessoTransferido = varProcessoTransferido
        item.ExoneracaoDR = varExoneracaoDR
        item.Exoneracao = varExoneracao
        item.AposentacaoDR = varAposentacaoDR
        item.AposentacaoData = varAposentacaoData
        item.LimiteIdade = varLimiteIdade
        item.Falecimento = varFalecimento
        item.Vinculo = varVinculo
        ' Setting Deleted to True only stores the flag on the row. The method still calls Save as
        ' an update, so the row itself remains in the table.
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
        ' The two hour counts are written independently. This method neither sums nor bounds them.
        item.HorasLectivas = varHorasLectivas
        item.HorasNLectivas = varHorasNLectivas
        item.DescontaSS = varDescontaSS
        item.AbonadoNestaEscola = varAbonadoNestaEscola
        item.NumArquivo = varNumArquivo
        item.SegundoVinculo = varSegundoVinculo
        ' The five CL values and the five Apoio values that follow are per-cycle integers assigned
        ' one by one, with no cross-check between them. Together they fill schema positions 61 to
        ' 70, and the accessors in this file stop at 68 (Apoio2Ciclo).
        item.CLPre = varCLPre
        item.CL1Ciclo = varCL1Ciclo
        item.CL2Ciclo = varCL2Ciclo
        item.CL3Ciclo = varCL3Ciclo
        item.CLSec = varCLSec
        ' These go into columns 66 to 70 of the column order, right after CLSec at 65.
        item.ApoioPre = varApoioPre
        item.Apoio1Ciclo = varApoio1Ciclo
        item.Apoio2Ciclo = varApoio2Ciclo
        item.Apoio3Ciclo = varApoio3Ciclo
        item.ApoioSec = varApoioSec
        item.InicioContrato = varInicioContrato
        item.TermoContrato = varTermoContrato
        item.CodProvimentoME = varCodProvimentoME
        item.Fk_TabelaUtilizadores = varFk_TabelaUtilizadores
        ' Amounts and their companion date are stored separately. Nothing links the date to
        ' whether the amount is zero.
        item.RemuneracaoTransitoria = varRemuneracaoTransitoria
        item.DataRemuneracaoTransitoria = varDataRemuneracaoTransitoria
        item.EntidadePatronalCGA = varEntidadePatronalCGA
        item.EntidadePatronalSS = varEntidadePatronalSS
        ' Creation data is assigned like any other column. A caller that passes new values here
        ' replaces what was recorded when the row was created, so the original values must be
        ' passed to keep them.
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        ' The modification fields are also taken from the arguments. The user name handed to Save
        ' below is a separate value taken from the request or the thread.
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.RemunTransitoriaIndice = varRemunTransitoriaIndice
        item.RemunTransitoriaIntervalo = varRemunTransitoriaIntervalo
        ' The cessation reason and its date are written independently. A zero reason with a real
        ' date, or the other way round, is stored as given.
        item.Fk_MotivoCessacaoFuncao = varFk_MotivoCessacaoFuncao
        item.DataCessacaoFuncao = varDataCessacaoFuncao
        item.NumeroSSDescontaCGA = varNumeroSSDescontaCGA
        item.IsentoIRS = varIsentoIRS
        item.TipoRendimentoIRS = varTipoRendimentoIRS
        item.NumeroMecanografico = varNumeroMecanografico
        item.EscolaExerceAgrupamento = varEscolaExerceAgrupamento
        ' Bank identifiers are copied as plain strings with no format validation in this method.
        item.Iban = varIban
        item.Swift_Bic = varSwift_Bic
        item.CodMEGrupoDocenciaMusica = varCodMEGrupoDocenciaMusica
        item.CodMEGrupoDocenciaDanca = varCodMEGrupoDocenciaDanca
        ' The hour counts from here through HorasPIEF are separate integer columns. Each is
        ' overwritten, so a caller must pass 0 or the current value for any it does not mean to
        ' change.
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
        ' These multi-currency fields are independent of Iban and Swift_Bic above. Updating one
        ' set leaves the other set to whatever the caller passes.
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
        ' The flag and its reduction value are stored as given. A reduction passed with IRSJovem =
        ' False is still written, because the method applies no rule that ties them together.
        item.IRSJovem = varIRSJovem
        item.IRSJovemReducao = varIRSJovemReducao
        item.IRSAdicionalParcAbater = varIRSAdicionalParcAbater
        item.ConjugueDeficiente = varConjugueDeficiente
        item.Fk_QZPNovo = varFk_QZPNovo
        item.DataIngressoCarreira = varDataIngressoCarreira
        ' The Ts_ day counts are Doubles, so fractional days are kept exactly as the caller
        ' computed them.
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
        ' These computed values are written as supplied. The method performs no calculation of its
        ' own.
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
        ' Four progression sets follow, each with a date, an index string and a day count. The
        ' four dates are not checked for order, and an unused set still gets whatever values are
        ' passed, for example DateTime.MinValue, an empty index and 0.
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
        ' The description, issue date and validity date are assigned separately. A validity date
        ' earlier than the issue date is not rejected here.
        item.RegCrim_Descricao = varRegCrim_Descricao
        item.RegCrim_Emissao = varRegCrim_Emissao
        item.RegCrim_Validade = varRegCrim_Validade
        item.ObservacoesDoHorario = varObservacoesDoHorario
        ' The date and the step of the definitive repositioning are written independently of
        ' Escalao above.
        item.DataReposicDefinitiva = varDataReposicDefinitiva
        item.EscalaoReposicDefinitiva = varEscalaoReposicDefinitiva
        item.Estagio_Instituicao = varEstagio_Instituicao
        ' Every parameter, including these two, is assigned to its column, so whatever the caller
        ' passes overwrites the stored values.
        item.Estagio_NifOrientador_Unused = varEstagio_NifOrientador_Unused
        item.Estagio_Semestre_Unused = varEstagio_Semestre_Unused
        item.GrauIncapacidade = varGrauIncapacidade
        item.IdMotivoAlteracaoEntidadeOrigem = varIdMotivoAlteracaoEntidadeOrigem
        item.IdMotivoEntradaEntidadeExercicioFuncoes = varIdMotivoEntradaEntidadeExercicioFuncoes
        item.IdTipoMudancaSituacao = varIdTipoMudancaSituacao
        ' This is the last column set. Each parameter in the signature has exactly one matching
        ' assignment, in the same order as the parameter list.
        item.TabelaOrigemIRS = varTabelaOrigemIRS
        ' A freshly constructed record counts as new. Without this line, Save would try to insert
        ' a row instead of updating the row identified by Pk_Pessoal. It must come after the
        ' assignments and before Save.
        item.IsNew = False

        ' HttpContext.Current is Nothing outside an ASP.NET request, for example in a background
        ' thread or a desktop host. The branch picks the identity source that exists in the
        ' current environment.
        If HttpContext.Current IsNot Nothing Then
            ' Inside a web request, the authenticated request user's name is passed to Save as the
            ' acting user.
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            ' Outside a request, the name comes from the principal attached to the current thread.
            ' That principal is whatever the host process or the calling code has set.
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Each accessor returns the TableColumn at a fixed zero-based position in the shared Schema,
    ''' for use wherever a column object rather than a value is needed. The positions are
    ''' hard-coded, so if the table's column order changes, an accessor silently returns a different
    ''' column. Position 0 is the key column that Update uses to target the row.
    ''' </summary>
    Public Shared ReadOnly Property Pk_PessoalColumn() As SubSonic.TableSchema.TableColumn
        Get
            ' Columns(0) is the first column. Every accessor's index is one less than the column's
            ' ordinal position in the table.
            Return Schema.Columns(0)
        End Get
    End Property
    ''' <summary>
    ''' Position 1 follows the key, matching the second argument of Update.
    ''' </summary>
    Public Shared ReadOnly Property NumprocColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    Public Shared ReadOnly Property NomeColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    Public Shared ReadOnly Property SexoColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    Public Shared ReadOnly Property Data_NasColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    Public Shared ReadOnly Property Id_CodPostalColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    Public Shared ReadOnly Property MoradaColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    Public Shared ReadOnly Property TelefColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    Public Shared ReadOnly Property TelemovelColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    Public Shared ReadOnly Property EmailColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    ''' <summary>
    ''' Position 10 matches the eleventh Update argument. Counting parameters from zero gives the
    ''' index for any accessor.
    ''' </summary>
    Public Shared ReadOnly Property Fk_TipoIdentificacaoColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    Public Shared ReadOnly Property NumeroIdentificacaoColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    Public Shared ReadOnly Property Id_ArquivoColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    Public Shared ReadOnly Property Data_EmiColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    Public Shared ReadOnly Property Data_ValColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property
    ''' <summary>
    ''' Position 15 is the flag that sits after the two identification dates at 13 and 14. The same
    ''' order holds in Update's assignments.
    ''' </summary>
    Public Shared ReadOnly Property ValidadeTipoIdentNaoAplicaColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property
    Public Shared ReadOnly Property Id_EstadoCivilColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property
    Public Shared ReadOnly Property DocenteColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property
    Public Shared ReadOnly Property GrColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property
    Public Shared ReadOnly Property Id_CategoriaColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property
    Public Shared ReadOnly Property EscalaoColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property
    Public Shared ReadOnly Property CfColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property
    Public Shared ReadOnly Property NumfilColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property
    Public Shared ReadOnly Property NfildefColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property
    Public Shared ReadOnly Property NumtitColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property
    Public Shared ReadOnly Property DecdefColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property
    Public Shared ReadOnly Property NibColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property
    Public Shared ReadOnly Property TaxairsColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property
    Public Shared ReadOnly Property IndiceColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property
    Public Shared ReadOnly Property DatasaiColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property
    Public Shared ReadOnly Property DatainicColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property
    Public Shared ReadOnly Property ObsColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property
    Public Shared ReadOnly Property Id_FuncResponsavelColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property
    Public Shared ReadOnly Property ActivoColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property
    Public Shared ReadOnly Property DataConcProfColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property
    Public Shared ReadOnly Property ProcessoTransferidoColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(35)
        End Get
    End Property
    Public Shared ReadOnly Property ExoneracaoDRColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(36)
        End Get
    End Property
    Public Shared ReadOnly Property ExoneracaoColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(37)
        End Get
    End Property
    Public Shared ReadOnly Property AposentacaoDRColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(38)
        End Get
    End Property
    Public Shared ReadOnly Property AposentacaoDataColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(39)
        End Get
    End Property
    Public Shared ReadOnly Property LimiteIdadeColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(40)
        End Get
    End Property
    Public Shared ReadOnly Property FalecimentoColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(41)
        End Get
    End Property
    Public Shared ReadOnly Property VinculoColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(42)
        End Get
    End Property
    ''' <summary>
    ''' Position 43 holds the Deleted flag, the same column that Update writes without removing the
    ''' row.
    ''' </summary>
    Public Shared ReadOnly Property DeletedColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(43)
        End Get
    End Property
    Public Shared ReadOnly Property DataEntradaEscolaColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(44)
        End Get
    End Property
    Public Shared ReadOnly Property NacionalidadeColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(45)
        End Get
    End Property
    Public Shared ReadOnly Property DistritoColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(46)
        End Get
    End Property
    Public Shared ReadOnly Property ConcelhoColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(47)
        End Get
    End Property
    Public Shared ReadOnly Property FreguesiaColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(48)
        End Get
    End Property
    Public Shared ReadOnly Property ProvimentoColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(49)
        End Get
    End Property
    Public Shared ReadOnly Property EscolaColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(50)
        End Get
    End Property
    Public Shared ReadOnly Property SituacaoColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(51)
        End Get
    End Property
    Public Shared ReadOnly Property DescricaoSituacaoColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(52)
        End Get
    End Property
    Public Shared ReadOnly Property SubstituicaoTemporariaColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(53)
        End Get
    End Property
    Public Shared ReadOnly Property AcumulacaoColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(54)
        End Get
    End Property
    Public Shared ReadOnly Property HorasLectivasColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(55)
        End Get
    End Property
    Public Shared ReadOnly Property HorasNLectivasColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(56)
        End Get
    End Property
    Public Shared ReadOnly Property DescontaSSColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(57)
        End Get
    End Property
    Public Shared ReadOnly Property AbonadoNestaEscolaColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(58)
        End Get
    End Property
    Public Shared ReadOnly Property NumArquivoColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(59)
        End Get
    End Property
    Public Shared ReadOnly Property SegundoVinculoColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(60)
        End Get
    End Property
    ''' <summary>
    ''' Positions 61 to 65 are the five CL columns, in the same pre-school, first, second, third
    ''' cycle and secondary order as their assignments in Update.
    ''' </summary>
    Public Shared ReadOnly Property CLPreColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(61)
        End Get
    End Property
    Public Shared ReadOnly Property CL1CicloColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(62)
        End Get
    End Property
    Public Shared ReadOnly Property CL2CicloColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(63)
        End Get
    End Property
    Public Shared ReadOnly Property CL3CicloColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(64)
        End Get
    End Property
    Public Shared ReadOnly Property CLSecColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(65)
        End Get
    End Property
    ''' <summary>
    ''' Positions 66 to 68 begin the Apoio columns, mirroring the CL block that comes just before
    ''' them.
    ''' </summary>
    Public Shared ReadOnly Property ApoioPreColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(66)
        End Get
    End Property
    Public Shared ReadOnly Property Apoio1CicloColumn() As SubSonic.TableSchema.TableColumn
        Get
            Return Schema.Columns(67)
        End Get
    End Property
    ''' <summary>
    ''' Position 68 is the highest index exposed here. Worked example: Apoio2Ciclo is the 69th
    ''' argument of Update, so its zero-based index is 69 − 1 = 68.
    ''' </summary>
    Public Shared ReadOnly Property Apoio2CicloColumn() As SubSonic.TableSchema.TableColumn
        Get
            ' Indexing Schema.Columns directly depends on the schema having at least 69 columns in
            ' this exact order. A schema with fewer columns would make this getter fail at
            ' runtime.
            Return Schema.Columns(68)
        End Get
    End Property
#End Region

End Class
End Namespace
