Imports SubSonic

Namespace LorroTix.DALPESSOAL

Partial Public Class Pessoal
    Inherits ActiveRecord(Of Pessoal)

    ''' <summary>
    ''' Each accessor below returns the column at a fixed ordinal in the schema SubSonic builds for
    ''' the staff table. It is not a lookup by name. The number must equal the column's position in
    ''' that schema as loaded, so adding, dropping or reordering a column in the table shifts every
    ''' later position. Nothing here checks the match. A shifted index hands back a neighbouring
    ''' column without error, and queries built from it filter or sort on the wrong field. For
    ''' example, one new column inserted before the Iban column would make IbanColumn (92) return
    ''' what is now Swift_Bic, and every accessor after it would be off by one as well.
    ''' </summary>
    Public Shared ReadOnly Property Apoio3CicloColumn() As TableSchema.TableColumn
        Get
            ' The indices run from 69 through 180 with no gaps and no repeats, one per property:
            ' 180 - 69 + 1 = 112 accessors. Keep that sequence when the list changes, because a
            ' duplicated number gives two properties the same column. Schema comes from
            ' ActiveRecord(Of Pessoal), and each getter reads it on every call with no field here
            ' holding a copy.
            Return Schema.Columns(69)
        End Get
    End Property

    ''' <summary>
    ''' ApoioSecColumn is Shared and ReadOnly, like every property after it. A caller reads it as
    ''' Pessoal.ApoioSecColumn without an instance. It gets the column's schema description, not a
    ''' value stored in any row.
    ''' </summary>
    Public Shared ReadOnly Property ApoioSecColumn() As TableSchema.TableColumn
        Get
            ' Each ordinal is 69 plus the property's zero-based place in this list. ApoioSec is
            ' second, so 69 + 1 = 70. Counting properties from the top is a quick way to check any
            ' number here.
            Return Schema.Columns(70)
        End Get
    End Property

    Public Shared ReadOnly Property InicioContratoColumn() As TableSchema.TableColumn
        Get
            ' InicioContrato at 71 and TermoContrato at 72 sit next to each other. If the table
            ' swapped these two columns, each property would return the other's column without
            ' complaint, because both return the same type.
            Return Schema.Columns(71)
        End Get
    End Property

    Public Shared ReadOnly Property TermoContratoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(72)
        End Get
    End Property

    Public Shared ReadOnly Property CodProvimentoMEColumn() As TableSchema.TableColumn
        Get
            ' CodProvimentoME is the fifth accessor, so 69 + 4 = 73.
            Return Schema.Columns(73)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TabelaUtilizadoresColumn() As TableSchema.TableColumn
        Get
            ' The TableColumn is taken from ordinal 74 whatever that column is called. The name
            ' Fk_TabelaUtilizadores is never compared with the column's own name.
            Return Schema.Columns(74)
        End Get
    End Property

    Public Shared ReadOnly Property RemuneracaoTransitoriaColumn() As TableSchema.TableColumn
        Get
            ' RemuneracaoTransitoria at 75 and DataRemuneracaoTransitoria at 76 are adjacent.
            ' RemunTransitoriaIndice and RemunTransitoriaIntervalo are at 83 and 84, with the four
            ' audit columns in between. Moving the audit columns to the end of the table would
            ' pull 83 and 84 down by four and leave 75 and 76 where they are.
            Return Schema.Columns(75)
        End Get
    End Property

    Public Shared ReadOnly Property DataRemuneracaoTransitoriaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(76)
        End Get
    End Property

    Public Shared ReadOnly Property EntidadePatronalCGAColumn() As TableSchema.TableColumn
        Get
            ' EntidadePatronalCGA at 77 and EntidadePatronalSS at 78 are the last ordinals before
            ' the audit block. One column inserted between them would push CreatedOn from 79 to
            ' 80.
            Return Schema.Columns(77)
        End Get
    End Property

    Public Shared ReadOnly Property EntidadePatronalSSColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(78)
        End Get
    End Property

    ''' <summary>
    ''' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy sit at 79 to 82, in the middle of the pay
    ''' and tax fields. Their ordinals therefore depend on every column before them, just like the
    ''' others.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(79)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(80)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(81)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(82)
        End Get
    End Property

    Public Shared ReadOnly Property RemunTransitoriaIndiceColumn() As TableSchema.TableColumn
        Get
            ' The list picks up at 83 = 82 + 1, straight after ModifiedBy. Every ordinal from here
            ' to 180 therefore counts the four audit columns.
            Return Schema.Columns(83)
        End Get
    End Property

    Public Shared ReadOnly Property RemunTransitoriaIntervaloColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(84)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_MotivoCessacaoFuncaoColumn() As TableSchema.TableColumn
        Get
            ' Fk_MotivoCessacaoFuncao at 85 and DataCessacaoFuncao at 86 are adjacent.
            ' DescricaoCessacaoFuncoes shares part of their name but sits at 119. The table's
            ' column order sets these numbers, not the names.
            Return Schema.Columns(85)
        End Get
    End Property

    Public Shared ReadOnly Property DataCessacaoFuncaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(86)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroSSDescontaCGAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(87)
        End Get
    End Property

    Public Shared ReadOnly Property IsentoIRSColumn() As TableSchema.TableColumn
        Get
            ' The IRS-named columns are not contiguous. IsentoIRS is at 88 and TipoRendimentoIRS
            ' at 89, and others appear at 121, 124, 125, 126 and 180.
            Return Schema.Columns(88)
        End Get
    End Property

    Public Shared ReadOnly Property TipoRendimentoIRSColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(89)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroMecanograficoColumn() As TableSchema.TableColumn
        Get
            ' NumeroMecanografico is the 22nd accessor, so 69 + 21 = 90.
            Return Schema.Columns(90)
        End Get
    End Property

    Public Shared ReadOnly Property EscolaExerceAgrupamentoColumn() As TableSchema.TableColumn
        Get
            ' EscolaExerceAgrupamento at 91 is the last column before the first bank pair begins
            ' at 92.
            Return Schema.Columns(91)
        End Get
    End Property

    ''' <summary>
    ''' There are two separate sets of bank fields. Iban and Swift_Bic are at 92 and 93. The
    ''' _MultiMoeda set is at 108 to 110 and carries its own Nif. A query on one set never reaches
    ''' the values stored in the other.
    ''' </summary>
    Public Shared ReadOnly Property IbanColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(92)
        End Get
    End Property

    Public Shared ReadOnly Property Swift_BicColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(93)
        End Get
    End Property

    Public Shared ReadOnly Property CodMEGrupoDocenciaMusicaColumn() As TableSchema.TableColumn
        Get
            ' The two CodMEGrupoDocencia columns differ only by suffix, at 94 for Musica and 95
            ' for Danca. If the table swapped them, nothing here would notice, because no name is
            ' checked.
            Return Schema.Columns(94)
        End Get
    End Property

    Public Shared ReadOnly Property CodMEGrupoDocenciaDancaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(95)
        End Get
    End Property

    Public Shared ReadOnly Property HorarioDoCicloColumn() As TableSchema.TableColumn
        Get
            ' HorarioDoCiclo at 96 comes right before the Horas block.
            Return Schema.Columns(96)
        End Get
    End Property

    Public Shared ReadOnly Property HorasAECColumn() As TableSchema.TableColumn
        Get
            ' The Horas columns run from 97 to 104 without a break, 104 − 97 + 1 = 8 of them. A
            ' ninth one inserted inside the block would move every accessor from that point
            ' through 180 by one.
            Return Schema.Columns(97)
        End Get
    End Property

    Public Shared ReadOnly Property HorasCoadjuvacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(98)
        End Get
    End Property

    Public Shared ReadOnly Property HorasCEFColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(99)
        End Get
    End Property

    Public Shared ReadOnly Property HorasEFAColumn() As TableSchema.TableColumn
        Get
            ' HorasEFA is fourth in the Horas block, so 97 + 3 = 100.
            Return Schema.Columns(100)
        End Get
    End Property

    Public Shared ReadOnly Property HorasProfissionalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(101)
        End Get
    End Property

    Public Shared ReadOnly Property HorasVocacionalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(102)
        End Get
    End Property

    Public Shared ReadOnly Property HorasCQEPColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(103)
        End Get
    End Property

    Public Shared ReadOnly Property HorasPIEFColumn() As TableSchema.TableColumn
        Get
            ' HorasPIEF at 104 closes the Horas block. VinculoEntidadeME follows at 105.
            Return Schema.Columns(104)
        End Get
    End Property

    Public Shared ReadOnly Property VinculoEntidadeMEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(105)
        End Get
    End Property

    Public Shared ReadOnly Property ExportarParaMunicipioColumn() As TableSchema.TableColumn
        Get
            ' ExportarParaMunicipio at 106 and NumeroFuncionarioMunicipio at 107 sit next to each
            ' other.
            Return Schema.Columns(106)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroFuncionarioMunicipioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(107)
        End Get
    End Property

    Public Shared ReadOnly Property Iban_MultiMoedaColumn() As TableSchema.TableColumn
        Get
            ' 108 is 92 + 16, so the two Iban columns are sixteen ordinals apart. A column added
            ' between them would shift only Iban_MultiMoeda and the columns after it.
            Return Schema.Columns(108)
        End Get
    End Property

    Public Shared ReadOnly Property Swift_Bic_MultiMoedaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(109)
        End Get
    End Property

    Public Shared ReadOnly Property Nif_MultiMoedaColumn() As TableSchema.TableColumn
        Get
            ' Nif_MultiMoeda at 110 ends the MultiMoeda trio. CentroCustos_Poc at 111 follows
            ' directly.
            Return Schema.Columns(110)
        End Get
    End Property

    Public Shared ReadOnly Property CentroCustos_PocColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(111)
        End Get
    End Property

    Public Shared ReadOnly Property RecebeDuodecimosSFNColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(112)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroAnosPermEscalaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(113)
        End Get
    End Property

    Public Shared ReadOnly Property ProfessorTitularColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(114)
        End Get
    End Property

    Public Shared ReadOnly Property TelemovelInstitucionalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(115)
        End Get
    End Property

    Public Shared ReadOnly Property EmailInstitucionalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(116)
        End Get
    End Property

    Public Shared ReadOnly Property RecebeSubFeriasMultimoedaColumn() As TableSchema.TableColumn
        Get
            ' RecebeSubFeriasMultimoeda at 117 and RecebeSubNatalMultimoeda at 118 lie outside the
            ' 108 to 110 trio. So does TipoVencimentoMultimoeda at 163. Columns with Multimoeda in
            ' the name do not form one range.
            Return Schema.Columns(117)
        End Get
    End Property

    Public Shared ReadOnly Property RecebeSubNatalMultimoedaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(118)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoCessacaoFuncoesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(119)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroBeneficiarioSistSaudeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(120)
        End Get
    End Property

    Public Shared ReadOnly Property IRSArt12AColumn() As TableSchema.TableColumn
        Get
            ' IRSArt12A at 121 stands apart from the contiguous IRS-named run at 124 to 126.
            Return Schema.Columns(121)
        End Get
    End Property

    Public Shared ReadOnly Property ExportaDadosSIGAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(122)
        End Get
    End Property

    Public Shared ReadOnly Property ReduzTaxaCreditoHabitColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(123)
        End Get
    End Property

    Public Shared ReadOnly Property IRSJovemColumn() As TableSchema.TableColumn
        Get
            ' IRSJovem at 124, IRSJovemReducao at 125 and IRSAdicionalParcAbater at 126 are
            ' contiguous, in that order.
            Return Schema.Columns(124)
        End Get
    End Property

    Public Shared ReadOnly Property IRSJovemReducaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(125)
        End Get
    End Property

    Public Shared ReadOnly Property IRSAdicionalParcAbaterColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(126)
        End Get
    End Property

    Public Shared ReadOnly Property ConjugueDeficienteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(127)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_QZPNovoColumn() As TableSchema.TableColumn
        Get
            ' Fk_QZPNovo is the 60th accessor, so 69 + 59 = 128.
            Return Schema.Columns(128)
        End Get
    End Property

    Public Shared ReadOnly Property DataIngressoCarreiraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(129)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_NumDias1PColumn() As TableSchema.TableColumn
        Get
            ' The four Ts_NumDias columns take 130 to 133 in the order 1P, 2P, Trans, Art74. Each
            ' one's ordinal is 130 plus its place in that order counted from zero.
            Return Schema.Columns(130)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_NumDias2PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(131)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_NumDiasTransColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(132)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_NumDiasArt74Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(133)
        End Get
    End Property

    Public Shared ReadOnly Property ExportarParaIGEFEColumn() As TableSchema.TableColumn
        Get
            ' ExportarParaIGEFE at 134 comes right before the three Igefe_ columns at 135, 136 and
            ' 137.
            Return Schema.Columns(134)
        End Get
    End Property

    Public Shared ReadOnly Property Igefe_IDPessoaUnicaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(135)
        End Get
    End Property

    Public Shared ReadOnly Property Igefe_UORespDadosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(136)
        End Get
    End Property

    Public Shared ReadOnly Property Igefe_NumMecanDGRHEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(137)
        End Get
    End Property

    Public Shared ReadOnly Property DataParaProximaProgressaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(138)
        End Get
    End Property

    Public Shared ReadOnly Property DocenteContrAposAposentColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(139)
        End Get
    End Property

    Public Shared ReadOnly Property MyBrivozaIDColumn() As TableSchema.TableColumn
        Get
            ' MyBrivozaID is the 72nd accessor, so 69 + 71 = 140.
            Return Schema.Columns(140)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_CalculoCongelamento1PColumn() As TableSchema.TableColumn
        Get
            ' Ts_CalculoCongelamento1P at 141 and 2P at 142 use the same 1P and 2P suffixes as the
            ' Ts_NumDias columns at 130 and 131. They are eleven ordinals apart, not adjacent.
            Return Schema.Columns(141)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_CalculoCongelamento2PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(142)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_BeneficiaDL74Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(143)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_FormacaoB18002577FColumn() As TableSchema.TableColumn
        Get
            ' Ts_FormacaoB18002577F at 144 and Ts_DataB18002577F at 150 share a suffix. They are
            ' six ordinals apart, with 145 to 149 between them.
            Return Schema.Columns(144)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_CumpreModuloArt37ECDColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(145)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_DiasRemanConcReposicaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(146)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_DiasEmListaProg57EscColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(147)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_DiasNaoUtilDescongColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(148)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FuncionarioResponsavelVencColumn() As TableSchema.TableColumn
        Get
            ' Fk_FuncionarioResponsavelVenc at 149 splits the Ts_ columns on either side of it,
            ' 143 to 148 and 150 onward.
            Return Schema.Columns(149)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_DataB18002577FColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(150)
        End Get
    End Property

    ''' <summary>
    ''' The four Ts_ProgNT groups repeat Data, Indice and Dias in that order, three ordinals per
    ''' group starting at 151. Group n's Data column is at 151 + 3 × (n - 1). Group 3 gives 151 + 6
    ''' = 157, and its Indice and Dias follow at 158 and 159. This pattern only holds while the
    ''' table keeps the triples adjacent and in this order.
    ''' </summary>
    Public Shared ReadOnly Property Ts_Prog1T_DataColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(151)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_Prog1T_IndiceColumn() As TableSchema.TableColumn
        Get
            ' Within each Ts_Prog group, Indice is at 152 + 3 × (n − 1) and Dias at 150 + 3 × n.
            ' Group 1 gives 152 and 153.
            Return Schema.Columns(152)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_Prog1T_DiasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(153)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_Prog2T_DataColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(154)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_Prog2T_IndiceColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(155)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_Prog2T_DiasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(156)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_Prog3T_DataColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(157)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_Prog3T_IndiceColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(158)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_Prog3T_DiasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(159)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_Prog4T_DataColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(160)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_Prog4T_IndiceColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(161)
        End Get
    End Property

    Public Shared ReadOnly Property Ts_Prog4T_DiasColumn() As TableSchema.TableColumn
        Get
            ' Ts_Prog4T_Dias at 150 + 3 × 4 = 162 is the last of the twelve Ts_Prog columns, 151
            ' through 162.
            Return Schema.Columns(162)
        End Get
    End Property

    Public Shared ReadOnly Property TipoVencimentoMultimoedaColumn() As TableSchema.TableColumn
        Get
            ' TipoVencimentoMultimoeda at 163 comes straight after the Ts_Prog block.
            ' VencimentoBaseParaVencExtra follows at 164.
            Return Schema.Columns(163)
        End Get
    End Property

    Public Shared ReadOnly Property VencimentoBaseParaVencExtraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(164)
        End Get
    End Property

    Public Shared ReadOnly Property Filiacao1Column() As TableSchema.TableColumn
        Get
            ' Filiacao1 at 165 and Filiacao2 at 166 differ only by their digit. If the table
            ' swapped them, each would return the other with no error.
            Return Schema.Columns(165)
        End Get
    End Property

    Public Shared ReadOnly Property Filiacao2Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(166)
        End Get
    End Property

    Public Shared ReadOnly Property RegCrim_DescricaoColumn() As TableSchema.TableColumn
        Get
            ' The three RegCrim_ columns run 167, 168 and 169 in the order Descricao, Emissao,
            ' Validade.
            Return Schema.Columns(167)
        End Get
    End Property

    Public Shared ReadOnly Property RegCrim_EmissaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(168)
        End Get
    End Property

    Public Shared ReadOnly Property RegCrim_ValidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(169)
        End Get
    End Property

    Public Shared ReadOnly Property ObservacoesDoHorarioColumn() As TableSchema.TableColumn
        Get
            ' ObservacoesDoHorario at 170 sits away from HorarioDoCiclo at 96, so a change between
            ' the two moves only this one.
            Return Schema.Columns(170)
        End Get
    End Property

    Public Shared ReadOnly Property DataReposicDefinitivaColumn() As TableSchema.TableColumn
        Get
            ' DataReposicDefinitiva at 171 and EscalaoReposicDefinitiva at 172 are adjacent.
            Return Schema.Columns(171)
        End Get
    End Property

    Public Shared ReadOnly Property EscalaoReposicDefinitivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(172)
        End Get
    End Property

    Public Shared ReadOnly Property Estagio_InstituicaoColumn() As TableSchema.TableColumn
        Get
            ' Estagio_Instituicao at 173 is the only Estagio_ column whose name lacks _Unused. The
            ' two that have it follow at 174 and 175.
            Return Schema.Columns(173)
        End Get
    End Property

    ''' <summary>
    ''' These two columns still occupy ordinals 174 and 175. Taking either one out of the table
    ''' moves every column after it, up to 180, down by one.
    ''' </summary>
    Public Shared ReadOnly Property Estagio_NifOrientador_UnusedColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(174)
        End Get
    End Property

    Public Shared ReadOnly Property Estagio_Semestre_UnusedColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(175)
        End Get
    End Property

    Public Shared ReadOnly Property GrauIncapacidadeColumn() As TableSchema.TableColumn
        Get
            ' GrauIncapacidade sits at 176 = 175 + 1, so its number counts both _Unused columns
            ' before it.
            Return Schema.Columns(176)
        End Get
    End Property

    Public Shared ReadOnly Property IdMotivoAlteracaoEntidadeOrigemColumn() As TableSchema.TableColumn
        Get
            ' The three Id columns take 177, 178 and 179, in the same order as these properties.
            Return Schema.Columns(177)
        End Get
    End Property

    Public Shared ReadOnly Property IdMotivoEntradaEntidadeExercicioFuncoesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(178)
        End Get
    End Property

    Public Shared ReadOnly Property IdTipoMudancaSituacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(179)
        End Get
    End Property

    ''' <summary>
    ''' At 180 this is the highest ordinal here. If the loaded schema holds fewer columns, reading
    ''' this property makes the Columns indexer fail instead of returning Nothing.
    ''' </summary>
    Public Shared ReadOnly Property TabelaOrigemIRSColumn() As TableSchema.TableColumn
        Get
            ' Columns is indexed from zero, as .NET collections are, so ordinal 180 needs at least
            ' 181 columns in the loaded schema.
            Return Schema.Columns(180)
        End Get
    End Property

    Partial Public Structure Columns
        ''' <summary>
        ''' Inside a Visual Basic Structure, Dim declares a Public field, so any code holding a
        ''' Columns value can read and write x. The language also requires a Structure to have at
        ''' least one instance field or non-Custom event across its parts, and x is one.
        ''' </summary>
        Dim x As Integer
    End Structure

End Class

End Namespace
