' Exposes shared read-only properties on the SubSonic ActiveRecord class Pessoal, one for each
' column descriptor at positions 25 through 170 of the table schema. Every getter works the same
' way: it indexes Schema.Columns with a fixed zero-based ordinal and returns the
' TableSchema.TableColumn object at that position, not a value from any row. The properties store
' nothing, so each call reads through Schema again. The mapping rests on one ordering rule: the
' schema's column order and these integer literals must change together. A nested partial Columns
' structure closes the class.
Imports SubSonic
Namespace LorroTix.DALVENC
    Partial Public Class Pessoal
        Inherits ActiveRecord(Of Pessoal)

#Region " Table Columns "

        ''' <summary>
        ''' Shared, so callers read it as Pessoal.TabelaColumn without creating a record. It is the
        ''' lowest position here, 25, which is the 26th entry in the zero-based collection.
        ''' </summary>
        Public Shared ReadOnly Property TabelaColumn() As TableSchema.TableColumn
            Get
                ' The ordinal is a hard-coded literal, and the property name plays no part in the
                ' lookup. If the schema gains a column anywhere before position 25, every getter
                ' from here down shifts by one. TabelaColumn would then return what EscalaoColumn
                ' returns today, and nothing fails at compile time.
                Return Schema.Columns(25)
            End Get
        End Property

        Public Shared ReadOnly Property EscalaoColumn() As TableSchema.TableColumn
            Get
                ' The indexes step by exactly one per property, in declaration order: Tabela 25,
                ' Escalao 26, Cf 27. Keeping that unbroken run makes drift easy to spot, because
                ' any property can be checked as 25 plus its place in the region minus one.
                Return Schema.Columns(26)
            End Get
        End Property

        Public Shared ReadOnly Property CfColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(27)
            End Get
        End Property

        Public Shared ReadOnly Property HabilitColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(28)
            End Get
        End Property

        Public Shared ReadOnly Property NumfilColumn() As TableSchema.TableColumn
            Get
                ' Numfil gets 29, the fifth property: 25 + 5 - 1 = 29. A new property placed
                ' between two existing ones would need every later literal renumbered to keep this
                ' rule.
                Return Schema.Columns(29)
            End Get
        End Property

        Public Shared ReadOnly Property NfildefColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(30)
            End Get
        End Property

        Public Shared ReadOnly Property AbonosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(31)
            End Get
        End Property

        Public Shared ReadOnly Property Escalao_SfColumn() As TableSchema.TableColumn
            Get
                ' The underscore in Escalao_SfColumn is part of the name as written, and the
                ' lookup is still only positional. Renaming the property does not move it off
                ' position 32. Changing the literal moves it, even if the name stays the same.
                Return Schema.Columns(32)
            End Get
        End Property

        Public Shared ReadOnly Property NumtitColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(33)
            End Get
        End Property

        Public Shared ReadOnly Property DecdefColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(34)
            End Get
        End Property

        Public Shared ReadOnly Property ConsbfColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(35)
            End Get
        End Property

        Public Shared ReadOnly Property RepfinColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(36)
            End Get
        End Property

        Public Shared ReadOnly Property NibColumn() As TableSchema.TableColumn
            Get
                ' NibColumn, Banco and Balcao sit at 37, 38 and 39. A call such as
                ' Pessoal.NibColumn runs Schema.Columns(37) and yields the 38th descriptor in the
                ' list.
                Return Schema.Columns(37)
            End Get
        End Property

        Public Shared ReadOnly Property BancoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(38)
            End Get
        End Property

        Public Shared ReadOnly Property BalcaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(39)
            End Get
        End Property

        Public Shared ReadOnly Property Numero_CgaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(40)
            End Get
        End Property

        Public Shared ReadOnly Property TaxairsColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(41)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroadseColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(42)
            End Get
        End Property

        Public Shared ReadOnly Property IndiceColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(43)
            End Get
        End Property

        Public Shared ReadOnly Property NumasspColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(44)
            End Get
        End Property

        Public Shared ReadOnly Property Caixa_MeColumn() As TableSchema.TableColumn
            Get
                ' Caixa_Me and Caixa_Mf are separate positions, 45 and 46, not one column read two
                ' ways. Swapping their literals would compile cleanly and silently swap the
                ' descriptors that callers receive.
                Return Schema.Columns(45)
            End Get
        End Property

        Public Shared ReadOnly Property Caixa_MfColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(46)
            End Get
        End Property

        Public Shared ReadOnly Property SeguroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(47)
            End Get
        End Property

        Public Shared ReadOnly Property SEGURO2Column() As TableSchema.TableColumn
            Get
                ' VB identifiers ignore case, so SEGURO2Column and SeguroColumn differ only
                ' through the trailing 2. A new property that differed from an existing one only
                ' in letter case, for example a second Seguro spelled in capitals, would clash at
                ' compile time.
                Return Schema.Columns(48)
            End Get
        End Property

        Public Shared ReadOnly Property SindicatoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(49)
            End Get
        End Property

        Public Shared ReadOnly Property Num_SindicColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(50)
            End Get
        End Property

        Public Shared ReadOnly Property DatatcColumn() As TableSchema.TableColumn
            Get
                ' Datatc, Datasai and Datainic occupy 51, 52 and 53. Their upper-case counterparts
                ' ending in 1 occupy 54, 55 and 56, so each pair sits exactly three positions
                ' apart.
                Return Schema.Columns(51)
            End Get
        End Property

        Public Shared ReadOnly Property DatasaiColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(52)
            End Get
        End Property

        Public Shared ReadOnly Property DatainicColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(53)
            End Get
        End Property

        Public Shared ReadOnly Property DATATC1Column() As TableSchema.TableColumn
            Get
                ' DATATC1Column reads position 54, not 51. The trailing 1 makes it a different
                ' identifier from DatatcColumn, and the two must not be merged just because the
                ' names look alike.
                Return Schema.Columns(54)
            End Get
        End Property

        Public Shared ReadOnly Property DATASAI1Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(55)
            End Get
        End Property

        Public Shared ReadOnly Property DATAINIC1Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(56)
            End Get
        End Property

        Public Shared ReadOnly Property SituacColumn() As TableSchema.TableColumn
            Get
                ' SituacColumn is position 57, and SituacaoColumn further down is position 95.
                ' These are distinct descriptors despite the shared stem, so a caller that picks
                ' the wrong one gets a different column without any error.
                Return Schema.Columns(57)
            End Get
        End Property

        Public Shared ReadOnly Property ObsColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(58)
            End Get
        End Property

        Public Shared ReadOnly Property Id_EstadoCivilColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(59)
            End Get
        End Property

        Public Shared ReadOnly Property Id_CodPostalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(60)
            End Get
        End Property

        Public Shared ReadOnly Property Id_ArquivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(61)
            End Get
        End Property

        Public Shared ReadOnly Property Id_FuncResponsavelColumn() As TableSchema.TableColumn
            Get
                ' The Id_ prefixed properties run from 59 to 62 and return descriptors only. Any
                ' key relationship they take part in lies in the schema itself, not in these
                ' getters.
                Return Schema.Columns(62)
            End Get
        End Property

        Public Shared ReadOnly Property ActivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(63)
            End Get
        End Property

        Public Shared ReadOnly Property ExtraColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(64)
            End Get
        End Property

        Public Shared ReadOnly Property PertenceEscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(65)
            End Get
        End Property

        Public Shared ReadOnly Property PertenceZonaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(66)
            End Get
        End Property

        Public Shared ReadOnly Property DestacadoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(67)
            End Get
        End Property

        Public Shared ReadOnly Property RequisitadoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(68)
            End Get
        End Property

        Public Shared ReadOnly Property OndeEscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(69)
            End Get
        End Property

        Public Shared ReadOnly Property OndeSituacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(70)
            End Get
        End Property

        Public Shared ReadOnly Property DataConcProfColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(71)
            End Get
        End Property

        Public Shared ReadOnly Property IDEscalaoGrupoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(72)
            End Get
        End Property

        Public Shared ReadOnly Property DrColumn() As TableSchema.TableColumn
            Get
                ' DrColumn (73) is followed by DataDR, ClassifDR, ProcessoTransferido and
                ' ExoneracaoDR at 74 to 77, then Exoneracao at 78. The DR-suffixed and unsuffixed
                ' properties are separate positions throughout this stretch.
                Return Schema.Columns(73)
            End Get
        End Property

        Public Shared ReadOnly Property DataDRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(74)
            End Get
        End Property

        Public Shared ReadOnly Property ClassifDRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(75)
            End Get
        End Property

        Public Shared ReadOnly Property ProcessoTransferidoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(76)
            End Get
        End Property

        Public Shared ReadOnly Property ExoneracaoDRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(77)
            End Get
        End Property

        Public Shared ReadOnly Property ExoneracaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(78)
            End Get
        End Property

        Public Shared ReadOnly Property AposentacaoDRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(79)
            End Get
        End Property

        Public Shared ReadOnly Property AposentacaoDataColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(80)
            End Get
        End Property

        Public Shared ReadOnly Property LimiteIdadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(81)
            End Get
        End Property

        Public Shared ReadOnly Property FalecimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(82)
            End Get
        End Property

        Public Shared ReadOnly Property SegurancaSocialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(83)
            End Get
        End Property

        Public Shared ReadOnly Property TipoContratoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(84)
            End Get
        End Property

        Public Shared ReadOnly Property IDGrauAcademicoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(85)
            End Get
        End Property

        Public Shared ReadOnly Property VinculoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(86)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedColumn() As TableSchema.TableColumn
            Get
                ' DeletedColumn at 87 is unrelated by position to DeletedOnColumn (138) and
                ' DeletedByColumn (139). Each reads its own slot, so code that needs all three
                ' must ask for all three.
                Return Schema.Columns(87)
            End Get
        End Property

        Public Shared ReadOnly Property DataEntradaEscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(88)
            End Get
        End Property

        Public Shared ReadOnly Property NacionalidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(89)
            End Get
        End Property

        Public Shared ReadOnly Property DistritoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(90)
            End Get
        End Property

        Public Shared ReadOnly Property ConcelhoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(91)
            End Get
        End Property

        Public Shared ReadOnly Property FreguesiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(92)
            End Get
        End Property

        Public Shared ReadOnly Property ProvimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(93)
            End Get
        End Property

        Public Shared ReadOnly Property EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(94)
            End Get
        End Property

        Public Shared ReadOnly Property SituacaoColumn() As TableSchema.TableColumn
            Get
                ' SituacaoColumn at 95 and DescricaoSituacaoColumn at 96 sit next to each other,
                ' but nothing here links them. Each getter returns only its own slot.
                Return Schema.Columns(95)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoSituacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(96)
            End Get
        End Property

        Public Shared ReadOnly Property SubstituicaoTemporariaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(97)
            End Get
        End Property

        Public Shared ReadOnly Property AcumulacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(98)
            End Get
        End Property

        Public Shared ReadOnly Property ApoioEducativoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(99)
            End Get
        End Property

        Public Shared ReadOnly Property HorasLectivasColumn() As TableSchema.TableColumn
            Get
                ' HorasLectivas is the 76th property in the region, so its ordinal is 25 + 76 - 1
                ' = 100. This is the first three-digit index, and the arithmetic is a quick check
                ' that no slot was skipped before it.
                Return Schema.Columns(100)
            End Get
        End Property

        Public Shared ReadOnly Property HorasNLectivasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(101)
            End Get
        End Property

        Public Shared ReadOnly Property IDEscolaSituacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(102)
            End Get
        End Property

        Public Shared ReadOnly Property DescontaSSColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(103)
            End Get
        End Property

        Public Shared ReadOnly Property TaxaSSColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(104)
            End Get
        End Property

        Public Shared ReadOnly Property BIVitalicioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(105)
            End Get
        End Property

        Public Shared ReadOnly Property TipoCarreiraColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(106)
            End Get
        End Property

        Public Shared ReadOnly Property AbonadoNestaEscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(107)
            End Get
        End Property

        Public Shared ReadOnly Property TipoVencEscaloesColumn() As TableSchema.TableColumn
            Get
                ' TipoVencEscaloesColumn is position 108, which is 25 + 84 - 1 for the 84th
                ' property. Further on, NumArquivo (109) is separate from Id_ArquivoColumn (61)
                ' earlier.
                Return Schema.Columns(108)
            End Get
        End Property

        Public Shared ReadOnly Property NumArquivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(109)
            End Get
        End Property

        Public Shared ReadOnly Property CentroCustosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(110)
            End Get
        End Property

        Public Shared ReadOnly Property InicioVinculoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(111)
            End Get
        End Property

        Public Shared ReadOnly Property TermoVinculoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(112)
            End Get
        End Property

        Public Shared ReadOnly Property TipoIdentificacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(113)
            End Get
        End Property

        Public Shared ReadOnly Property DescrIdentificacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(114)
            End Get
        End Property

        Public Shared ReadOnly Property TipoPSocialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(115)
            End Get
        End Property

        Public Shared ReadOnly Property CaixaReligiosaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(116)
            End Get
        End Property

        Public Shared ReadOnly Property HabilitDocenciaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(117)
            End Get
        End Property

        Public Shared ReadOnly Property TipoAcumulacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(118)
            End Get
        End Property

        ''' <summary>
        ''' TipoContratoMEColumn (119) and TipoContratoColumn (84) are different positions. The same
        ''' holds for ExportarME (120) and ExportarMEVencimento (121), which sit next to each other
        ''' but read separate slots.
        ''' </summary>
        Public Shared ReadOnly Property TipoContratoMEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(119)
            End Get
        End Property

        Public Shared ReadOnly Property ExportarMEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(120)
            End Get
        End Property

        Public Shared ReadOnly Property ExportarMEVencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(121)
            End Get
        End Property

        Public Shared ReadOnly Property AfectoCantinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(122)
            End Get
        End Property

        Public Shared ReadOnly Property InscritoCGA15DezColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(123)
            End Get
        End Property

        Public Shared ReadOnly Property RecebeSFNPorDuodecimosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(124)
            End Get
        End Property

        Public Shared ReadOnly Property IRSSPelosDescontosCGAColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(125)
            End Get
        End Property

        Public Shared ReadOnly Property IbanColumn() As TableSchema.TableColumn
            Get
                ' IbanColumn and Swift_BicColumn take 126 and 127. They are not next to Nib, Banco
                ' and Balcao at 37 to 39, so code that gathers these columns together must name
                ' each one.
                Return Schema.Columns(126)
            End Get
        End Property

        Public Shared ReadOnly Property Swift_BicColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(127)
            End Get
        End Property

        Public Shared ReadOnly Property TipoCCTColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(128)
            End Get
        End Property

        Public Shared ReadOnly Property DataEscalaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(129)
            End Get
        End Property

        Public Shared ReadOnly Property NumprocColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(130)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TabelaUtilizadoresColumn() As TableSchema.TableColumn
            Get
                ' The Fk_ prefixed properties at 131 and 132 return column descriptors like every
                ' other getter here. Nothing in this code enforces or resolves a reference between
                ' tables.
                Return Schema.Columns(131)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_MotivoCessacaoFuncaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(132)
            End Get
        End Property

        Public Shared ReadOnly Property DataCessacaoFuncaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(133)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, DeletedOn and DeletedBy fill six
                ' contiguous positions, 134 through 139. Like every getter here, these only read
                ' positions; nothing in this code fills or changes them.
                Return Schema.Columns(134)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(135)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(136)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(137)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(138)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(139)
            End Get
        End Property

        Public Shared ReadOnly Property NaoDescontaEntidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(140)
            End Get
        End Property

        Public Shared ReadOnly Property TaxaSSFuncinarioDescCGAColumn() As TableSchema.TableColumn
            Get
                ' The name TaxaSSFuncinarioDescCGAColumn is kept exactly as spelled. Callers bind
                ' to this identifier, so correcting its spelling would break every reference,
                ' while its position, 141, would stay the same.
                Return Schema.Columns(141)
            End Get
        End Property

        Public Shared ReadOnly Property PercentagemDescAcidTrabalhoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(142)
            End Get
        End Property

        Public Shared ReadOnly Property CodMEGrupoDocenciaMusicaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(143)
            End Get
        End Property

        Public Shared ReadOnly Property CodMEGrupoDocenciaDancaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(144)
            End Get
        End Property

        Public Shared ReadOnly Property CLPreColumn() As TableSchema.TableColumn
            Get
                ' CLPre, CL1Ciclo, CL2Ciclo, CL3Ciclo and CLSec take five consecutive slots, 145
                ' to 149, in that order. Reordering the declarations without renumbering them
                ' would not change which descriptor each returns.
                Return Schema.Columns(145)
            End Get
        End Property

        Public Shared ReadOnly Property CL1CicloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(146)
            End Get
        End Property

        Public Shared ReadOnly Property CL2CicloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(147)
            End Get
        End Property

        Public Shared ReadOnly Property CL3CicloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(148)
            End Get
        End Property

        Public Shared ReadOnly Property CLSecColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(149)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroBeneficiarioSistSaudeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(150)
            End Get
        End Property

        Public Shared ReadOnly Property IsentoIRSColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(151)
            End Get
        End Property

        Public Shared ReadOnly Property TipoRendimentoIRSColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(152)
            End Get
        End Property

        Public Shared ReadOnly Property ReduzTaxaCreditoHabitColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(153)
            End Get
        End Property

        Public Shared ReadOnly Property IRSJovemColumn() As TableSchema.TableColumn
            Get
                ' IRSJovemColumn (154) and IRSJovemReducaoColumn (155) are adjacent but separate.
                ' Each getter is independent, and neither looks at the other.
                Return Schema.Columns(154)
            End Get
        End Property

        Public Shared ReadOnly Property IRSJovemReducaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(155)
            End Get
        End Property

        Public Shared ReadOnly Property SubRefeicaoEmCartaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(156)
            End Get
        End Property

        Public Shared ReadOnly Property VencimentoBaseInferiorTabelaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(157)
            End Get
        End Property

        Public Shared ReadOnly Property IRSAdicionalParcAbaterColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(158)
            End Get
        End Property

        Public Shared ReadOnly Property ConjugueDeficienteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(159)
            End Get
        End Property

        Public Shared ReadOnly Property CartaoFuncionarioCorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(160)
            End Get
        End Property

        Public Shared ReadOnly Property NumHorasHCompletoAlternativoColumn() As TableSchema.TableColumn
            Get
                ' Position 161 is 25 + 137 - 1 for the 137th property in this region. That matches
                ' the one-step pattern and confirms the run is still unbroken here.
                Return Schema.Columns(161)
            End Get
        End Property

        Public Shared ReadOnly Property TelefInstitucionalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(162)
            End Get
        End Property

        Public Shared ReadOnly Property EmailInstitucionalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(163)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroMinimoHorasTrabColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(164)
            End Get
        End Property

        Public Shared ReadOnly Property ExportaDadosSIGAColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(165)
            End Get
        End Property

        Public Shared ReadOnly Property ValorSubRefeicaoFixoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(166)
            End Get
        End Property

        Public Shared ReadOnly Property FuncRecibosVerdesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(167)
            End Get
        End Property

        Public Shared ReadOnly Property RecV_HonorariosColumn() As TableSchema.TableColumn
            Get
                ' The three RecV_ prefixed properties fill the last three slots, 168, 169 and 170,
                ' directly after FuncRecibosVerdesColumn at 167.
                Return Schema.Columns(168)
            End Get
        End Property

        Public Shared ReadOnly Property RecV_RetencaoFonteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(169)
            End Get
        End Property

        Public Shared ReadOnly Property RecV_IvaColumn() As TableSchema.TableColumn
            Get
                ' The highest ordinal here is 170, so the schema's column collection must hold at
                ' least 171 entries. If it holds fewer, this getter fails with an out-of-range
                ' error when called, not when the class loads. From 25 to 170 inclusive, this
                ' region declares 146 properties with no gaps.
                Return Schema.Columns(170)
            End Get
        End Property

#End Region

        Partial Public Structure Columns
            ''' <summary>
            ''' In a VB Structure, Dim declares a Public field, so x is visible wherever
            ''' Pessoal.Columns is. As a value-type field it starts at 0. The structure is partial,
            ''' so it can be extended in other partial declarations. Inside Pessoal, an unqualified
            ''' Columns names this nested type, which is why every getter above writes
            ''' Schema.Columns to reach the schema's collection.
            ''' </summary>
            Dim x As Integer
        End Structure
    End Class
End Namespace
