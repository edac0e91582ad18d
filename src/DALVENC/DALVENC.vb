' Declares the database column names for the Pessoal active record, and a collection of
' PessoalActivLectiva records that can be narrowed in memory. Pessoal.Columns holds one shared
' string per table column, so query code can name a column through a field instead of a literal.
' PessoalActivLectivaCollection.Filter works on items already in the collection. It checks each
' item against the collection's Where conditions by reading its properties through reflection, and
' removes failing items in place. Filter changes and returns the same instance, so the unfiltered
' items are gone once it returns.
Imports LorroTix.DALVENC
Imports SubSonic

Namespace LorroTix.DALVENC
    Partial Public Class Pessoal
        Inherits ActiveRecord(Of Pessoal)

        Partial Public Structure Columns
            ''' <summary>
            ''' Each field holds the name of one Pessoal column. The string often differs in case
            ''' from the field name, as with Nome and "NOME" or Fk_MotivoCessacaoFuncao and
            ''' "FK_MotivoCessacaoFuncao". Use the string value, not the field name, wherever case
            ''' matters. The fields are Public Shared, not Const, so any code can reassign one at
            ''' run time, and every later use of that field then sees the new name.
            ''' </summary>
            Public Shared Pk_Pessoal As String = "Pk_Pessoal"
            Public Shared Nome As String = "NOME"
            Public Shared Sexo As String = "Sexo"
            Public Shared Data_Nas As String = "DATA_NAS"
            ''' <summary>
            ''' Data_Nas and Data_NAS1 name two separate columns. The suffixed field keeps the
            ''' upper-case spelling of its column string, unlike its unsuffixed partner.
            ''' </summary>
            Public Shared Data_NAS1 As String = "DATA_NAS1"
            Public Shared Morada As String = "MORADA"
            Public Shared Codpost As String = "CODPOST"
            Public Shared Telef As String = "TELEF"
            Public Shared Telemovel As String = "Telemovel"
            Public Shared Email As String = "EMAIL"
            Public Shared Numecan As String = "NUMECAN"
            Public Shared Numero_Bi As String = "NUMERO_BI"
            Public Shared Arquivo As String = "ARQUIVO"
            Public Shared Data_Emi As String = "DATA_EMI"
            Public Shared Data_Val As String = "DATA_VAL"
            ''' <summary>
            ''' Data_EMI1 and Data_VAL1 follow the same pattern as Data_NAS1: they are separate
            ''' columns next to Data_Emi and Data_Val, and their field names copy the upper-case
            ''' column spelling.
            ''' </summary>
            Public Shared Data_EMI1 As String = "DATA_EMI1"
            Public Shared Data_VAL1 As String = "DATA_VAL1"
            Public Shared Estado As String = "ESTADO"
            Public Shared Docente As String = "DOCENTE"
            Public Shared Vinc As String = "VINC"
            Public Shared Nhs As String = "NHS"
            Public Shared Hcompleto As String = "HCOMPLETO"
            Public Shared Gr As String = "GR"
            Public Shared Cat As String = "CAT"
            Public Shared Id_Categoria As String = "ID_Categoria"
            Public Shared Tabela As String = "TABELA"
            Public Shared Escalao As String = "ESCALAO"
            Public Shared Cf As String = "CF"
            Public Shared Habilit As String = "HABILIT"
            Public Shared Numfil As String = "NUMFIL"
            Public Shared Nfildef As String = "NFILDEF"
            Public Shared Abonos As String = "ABONOS"
            Public Shared Escalao_Sf As String = "ESCALAO_SF"
            Public Shared Numtit As String = "NUMTIT"
            Public Shared Decdef As String = "DECDEF"
            Public Shared Consbf As String = "CONSBF"
            Public Shared Repfin As String = "REPFIN"
            Public Shared Nib As String = "NIB"
            Public Shared Banco As String = "BANCO"
            Public Shared Balcao As String = "BALCAO"
            Public Shared Numero_Cga As String = "NUMERO_CGA"
            Public Shared Taxairs As String = "TAXAIRS"
            Public Shared Numeroadse As String = "NUMEROADSE"
            Public Shared Indice As String = "INDICE"
            Public Shared Numassp As String = "NUMASSP"
            Public Shared Caixa_Me As String = "CAIXA_ME"
            Public Shared Caixa_Mf As String = "CAIXA_MF"
            Public Shared Seguro As String = "SEGURO"
            ''' <summary>
            ''' The field name SEGURO2 is all upper case while its neighbour Seguro is not. Both map
            ''' to upper-case column strings, so code that builds names from the field spelling must
            ''' not assume one casing rule.
            ''' </summary>
            Public Shared SEGURO2 As String = "SEGURO2"
            Public Shared Sindicato As String = "SINDICATO"
            Public Shared Num_Sindic As String = "NUM_SINDIC"
            Public Shared Datatc As String = "DATATC"
            Public Shared Datasai As String = "DATASAI"
            Public Shared Datainic As String = "DATAINIC"
            ''' <summary>
            ''' DATATC1, DATASAI1 and DATAINIC1 are distinct columns from Datatc, Datasai and
            ''' Datainic above. Each pair must be read or written separately.
            ''' </summary>
            Public Shared DATATC1 As String = "DATATC1"
            Public Shared DATASAI1 As String = "DATASAI1"
            Public Shared DATAINIC1 As String = "DATAINIC1"
            Public Shared Situac As String = "SITUAC"
            Public Shared Obs As String = "OBS"
            Public Shared Id_EstadoCivil As String = "ID_EstadoCivil"
            Public Shared Id_CodPostal As String = "ID_CodPostal"
            Public Shared Id_Arquivo As String = "ID_Arquivo"
            Public Shared Id_FuncResponsavel As String = "ID_FuncResponsavel"
            Public Shared Activo As String = "Activo"
            Public Shared Extra As String = "Extra"
            Public Shared PertenceEscola As String = "PertenceEscola"
            Public Shared PertenceZona As String = "PertenceZona"
            Public Shared Destacado As String = "Destacado"
            Public Shared Requisitado As String = "Requisitado"
            Public Shared OndeEscola As String = "OndeEscola"
            Public Shared OndeSituacao As String = "OndeSituacao"
            Public Shared DataConcProf As String = "DataConcProf"
            Public Shared IDEscalaoGrupo As String = "IDEscalaoGrupo"
            Public Shared Dr As String = "DR"
            Public Shared DataDR As String = "DataDR"
            Public Shared ClassifDR As String = "ClassifDR"
            Public Shared ProcessoTransferido As String = "ProcessoTransferido"
            Public Shared ExoneracaoDR As String = "ExoneracaoDR"
            Public Shared Exoneracao As String = "Exoneracao"
            Public Shared AposentacaoDR As String = "AposentacaoDR"
            Public Shared AposentacaoData As String = "AposentacaoData"
            Public Shared LimiteIdade As String = "LimiteIdade"
            Public Shared Falecimento As String = "Falecimento"
            Public Shared SegurancaSocial As String = "SegurancaSocial"
            Public Shared TipoContrato As String = "TipoContrato"
            Public Shared IDGrauAcademico As String = "IDGrauAcademico"
            Public Shared Vinculo As String = "Vinculo"
            Public Shared Deleted As String = "Deleted"
            Public Shared DataEntradaEscola As String = "DataEntradaEscola"
            Public Shared Nacionalidade As String = "Nacionalidade"
            Public Shared Distrito As String = "Distrito"
            Public Shared Concelho As String = "Concelho"
            Public Shared Freguesia As String = "Freguesia"
            Public Shared Provimento As String = "Provimento"
            Public Shared Escola As String = "Escola"
            Public Shared Situacao As String = "Situacao"
            Public Shared DescricaoSituacao As String = "DescricaoSituacao"
            Public Shared SubstituicaoTemporaria As String = "SubstituicaoTemporaria"
            Public Shared Acumulacao As String = "Acumulacao"
            Public Shared ApoioEducativo As String = "ApoioEducativo"
            Public Shared HorasLectivas As String = "HorasLectivas"
            Public Shared HorasNLectivas As String = "HorasNLectivas"
            Public Shared IDEscolaSituacao As String = "IDEscolaSituacao"
            Public Shared DescontaSS As String = "DescontaSS"
            Public Shared TaxaSS As String = "TaxaSS"
            Public Shared BIVitalicio As String = "BIVitalicio"
            Public Shared TipoCarreira As String = "TipoCarreira"
            Public Shared AbonadoNestaEscola As String = "AbonadoNestaEscola"
            Public Shared TipoVencEscaloes As String = "TipoVencEscaloes"
            Public Shared NumArquivo As String = "NumArquivo"
            Public Shared CentroCustos As String = "CentroCustos"
            Public Shared InicioVinculo As String = "InicioVinculo"
            Public Shared TermoVinculo As String = "TermoVinculo"
            Public Shared TipoIdentificacao As String = "TipoIdentificacao"
            Public Shared DescrIdentificacao As String = "DescrIdentificacao"
            Public Shared TipoPSocial As String = "TipoPSocial"
            Public Shared CaixaReligiosa As String = "CaixaReligiosa"
            Public Shared HabilitDocencia As String = "HabilitDocencia"
            Public Shared TipoAcumulacao As String = "TipoAcumulacao"
            Public Shared TipoContratoME As String = "TipoContratoME"
            Public Shared ExportarME As String = "ExportarME"
            Public Shared ExportarMEVencimento As String = "ExportarMEVencimento"
            Public Shared AfectoCantina As String = "AfectoCantina"
            Public Shared InscritoCGA15Dez As String = "InscritoCGA15Dez"
            Public Shared RecebeSFNPorDuodecimos As String = "RecebeSFNPorDuodecimos"
            Public Shared IRSSPelosDescontosCGA As String = "IRSSPelosDescontosCGA"
            Public Shared Iban As String = "IBAN"
            Public Shared Swift_Bic As String = "SWIFT_BIC"
            Public Shared TipoCCT As String = "TipoCCT"
            Public Shared DataEscalao As String = "DataEscalao"
            Public Shared Numproc As String = "NUMPROC"
            Public Shared Fk_TabelaUtilizadores As String = "Fk_TabelaUtilizadores"
            Public Shared Fk_MotivoCessacaoFuncao As String = "FK_MotivoCessacaoFuncao"
            Public Shared DataCessacaoFuncao As String = "DataCessacaoFuncao"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
            Public Shared NaoDescontaEntidade As String = "NaoDescontaEntidade"
            ''' <summary>
            ''' The field name and its column string share exactly the same spelling, so any lookup
            ''' by this name must use it as written.
            ''' </summary>
            Public Shared TaxaSSFuncinarioDescCGA As String = "TaxaSSFuncinarioDescCGA"
            Public Shared PercentagemDescAcidTrabalho As String = "PercentagemDescAcidTrabalho"
            Public Shared CodMEGrupoDocenciaMusica As String = "CodMEGrupoDocenciaMusica"
            Public Shared CodMEGrupoDocenciaDanca As String = "CodMEGrupoDocenciaDanca"
            Public Shared CLPre As String = "CLPre"
            Public Shared CL1Ciclo As String = "CL1Ciclo"
            Public Shared CL2Ciclo As String = "CL2Ciclo"
            Public Shared CL3Ciclo As String = "CL3Ciclo"
            Public Shared CLSec As String = "CLSec"
            Public Shared NumeroBeneficiarioSistSaude As String = "NumeroBeneficiarioSistSaude"
            Public Shared IsentoIRS As String = "IsentoIRS"
            Public Shared TipoRendimentoIRS As String = "TipoRendimentoIRS"
            Public Shared ReduzTaxaCreditoHabit As String = "ReduzTaxaCreditoHabit"
            Public Shared IRSJovem As String = "IRSJovem"
            Public Shared IRSJovemReducao As String = "IRSJovemReducao"
            Public Shared SubRefeicaoEmCartao As String = "SubRefeicaoEmCartao"
            Public Shared VencimentoBaseInferiorTabela As String = "VencimentoBaseInferiorTabela"
            Public Shared IRSAdicionalParcAbater As String = "IRSAdicionalParcAbater"
            Public Shared ConjugueDeficiente As String = "ConjugueDeficiente"
            Public Shared CartaoFuncionarioCor As String = "CartaoFuncionarioCor"
            Public Shared NumHorasHCompletoAlternativo As String = "NumHorasHCompletoAlternativo"
            Public Shared TelefInstitucional As String = "TelefInstitucional"
            Public Shared EmailInstitucional As String = "EmailInstitucional"
            Public Shared NumeroMinimoHorasTrab As String = "NumeroMinimoHorasTrab"
            Public Shared ExportaDadosSIGA As String = "ExportaDadosSIGA"
            Public Shared ValorSubRefeicaoFixo As String = "ValorSubRefeicaoFixo"
            Public Shared FuncRecibosVerdes As String = "FuncRecibosVerdes"
            Public Shared RecV_Honorarios As String = "RecV_Honorarios"
            Public Shared RecV_RetencaoFonte As String = "RecV_RetencaoFonte"
            Public Shared RecV_Iva As String = "RecV_Iva"
        End Structure

    End Class

    ''' <summary>
    ''' Binary serialization of this collection also requires its base type and every contained
    ''' PessoalActivLectiva to be serializable.
    ''' </summary>
    <Serializable>
    Public Class PessoalActivLectivaCollection
        Inherits ActiveList(Of PessoalActivLectiva, PessoalActivLectivaCollection)

        ''' <summary>
        ''' The constructor does no work of its own. A new collection starts with whatever state the
        ''' ActiveList base gives it.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Keeps only the items for which every Equals condition in wheres holds, and returns this
        ''' same collection. Each item is tested against the conditions in order, and the first
        ''' failing condition removes it. An empty collection or an empty condition list leaves
        ''' everything as it is. Example: three items whose property P reads Integer 1, 2, 1, with
        ''' one condition P Equals Integer 1, leave the first and third items.
        ''' </summary>
        Public Function Filter() As PessoalActivLectivaCollection
            ' The loop runs from the last index down to 0 because removing index i shifts only
            ' later items, and those were already visited. A forward loop that removed index 1
            ' would move index 2 into slot 1 and skip it. VB evaluates Count once at loop start,
            ' which is safe because indexes only decrease.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As PessoalActivLectiva = Me(i)
                ' wheres is read here but not cleared. A second call to Filter applies the same
                ' conditions to the items that remain.
                For Each condition As Where In wheres
                    ' The flag is reset for every condition, so the decision rests on the current
                    ' condition alone. A condition that passed earlier cannot shield the item from
                    ' a later one that fails.
                    Dim remove = False
                    ' ColumnName is looked up as a public instance property of the item's runtime
                    ' type, and GetProperty matches the name ignoring case. The condition must use
                    ' the property name or a column string that differs from it only in case.
                    Dim pi = item.[GetType]().GetProperty(condition.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    ' A property without a getter is skipped, and the condition counts as passed
                    ' for this item.
                    If pi.CanRead Then
                        ' The property is read with no index arguments, and the result comes back
                        ' boxed as Object. That boxed type is what the equality check below
                        ' compares.
                        Dim value = pi.GetValue(item, Nothing)
                        ' Only Comparison.Equals is handled. Any other comparison value goes
                        ' through the Select with remove still False, so such a condition never
                        ' removes an item.
                        Select Case condition.Comparison
                            Case Comparison.Equals
                                ' Object.Equals on boxed values compares type as well as value. A
                                ' property holding Integer 5 does not equal a ParameterValue of
                                ' Long 5 or the string "5", and the item is removed.
                                ' ParameterValue must carry the property's exact type. A property
                                ' value of Nothing matches only a ParameterValue of Nothing, and
                                ' the item is removed otherwise.
                                If Not Object.Equals(value, condition.ParameterValue) Then
                                    remove = True
                                End If
                                ' Exit Select leaves only the Select block. The loop over
                                ' conditions then goes on to the next condition unless remove was
                                ' set.
                                Exit Select
                        End Select
                    End If
                    ' Removal waits until the Select has run, so one failing condition is enough.
                    ' Exit For then stops checking the remaining conditions, which could otherwise
                    ' try to remove the same item again.
                    If remove Then
                        ' The item is removed from this collection itself, not from a copy, so
                        ' callers holding a reference to the collection see it shrink.
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returning Me lets the call be chained in an expression, and the result is the same
            ' object the caller already holds.
            Return Me
        End Function
    End Class
End Namespace
