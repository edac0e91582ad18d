Option Strict Off
Option Explicit On

Imports SubSonic
Imports LorroTix
Imports InovarMais.Core.Model

Namespace LorroTix.DALGESTREC

    Partial Public Class Pessoal
        Inherits ActiveRecord(Of Pessoal)

        Partial Public Structure Columns
            ''' <summary>
            ''' These are the database column names, and their case often differs from the field
            ''' name, as with Numproc for "NUMPROC" or TipoIdentificacao_Me for
            ''' "TipoIdentificacao_ME". Use the field rather than typing the string, and change a
            ''' value only when the column itself is renamed.
            ''' </summary>
            Public Shared Numproc As String = "NUMPROC"
            ''' <summary>
            ''' Every entry in this structure is a Public Shared field, not a Const, so it is a
            ''' writable variable. Assigning to it anywhere changes the name every later reader sees
            ''' for the rest of the process. It also cannot be used where a constant expression is
            ''' required, such as an attribute argument.
            ''' </summary>
            Public Shared Nome As String = "NOME"
            ''' <summary>
            ''' This value is mixed case while its neighbours are upper case, so keep it as written
            ''' rather than upper-casing it to match them.
            ''' </summary>
            Public Shared Sexo As String = "Sexo"
            Public Shared Data_Nas As String = "DATA_NAS"
            ''' <summary>
            ''' DATA_NAS and DATA_NAS1 are separate columns, and so are DATA_EMI and DATA_EMI1,
            ''' DATA_VAL and DATA_VAL1, and DATATC, DATASAI and DATAINIC with their 1 variants.
            ''' Reading one in place of the other reads a different column.
            ''' </summary>
            Public Shared Data_NAS1 As String = "DATA_NAS1"
            ''' <summary>
            ''' Morada, Codpost and Id_CodPostal further down are three separate columns, and the
            ''' value of Id_CodPostal has an upper-case ID prefix that its field name does not.
            ''' </summary>
            Public Shared Morada As String = "MORADA"
            Public Shared Codpost As String = "CODPOST"
            Public Shared Telef As String = "TELEF"
            ''' <summary>
            ''' Telemovel is mixed case and Telef is upper case, and they are two separate columns.
            ''' </summary>
            Public Shared Telemovel As String = "Telemovel"
            Public Shared Email As String = "EMAIL"
            Public Shared Numecan As String = "NUMECAN"
            ''' <summary>
            ''' The field names Numero_Bi and, later, Numero_Cga have a mixed-case suffix, while
            ''' their values are wholly upper case.
            ''' </summary>
            Public Shared Numero_Bi As String = "NUMERO_BI"
            ''' <summary>
            ''' Arquivo, Id_Arquivo and NumArquivo are three separate columns.
            ''' </summary>
            Public Shared Arquivo As String = "ARQUIVO"
            Public Shared Data_Emi As String = "DATA_EMI"
            Public Shared Data_Val As String = "DATA_VAL"
            Public Shared Data_EMI1 As String = "DATA_EMI1"
            Public Shared Data_VAL1 As String = "DATA_VAL1"
            ''' <summary>
            ''' ESTADO, SITUAC and Situacao are three distinct columns, as are VINC, Vinculo and
            ''' SegundoVinculo further down.
            ''' </summary>
            Public Shared Estado As String = "ESTADO"
            Public Shared Docente As String = "DOCENTE"
            Public Shared Vinc As String = "VINC"
            Public Shared Nhs As String = "NHS"
            Public Shared Hcompleto As String = "HCOMPLETO"
            Public Shared Gr As String = "GR"
            ''' <summary>
            ''' Cat and Id_Categoria are separate columns, and the value of Id_Categoria starts with
            ''' upper-case ID although the field starts with Id.
            ''' </summary>
            Public Shared Cat As String = "CAT"
            Public Shared Id_Categoria As String = "ID_Categoria"
            Public Shared Tabela As String = "TABELA"
            ''' <summary>
            ''' Escalao, Escalao_Sf, IDEscalaoGrupo and TipoVencEscaloes each name their own column,
            ''' and the field Escalao_Sf has a lower-case suffix where its value has an upper-case
            ''' one.
            ''' </summary>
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
            ''' <summary>
            ''' Caixa_Me and Caixa_Mf differ only in the last letter of the suffix, so a one-letter
            ''' slip selects the other column.
            ''' </summary>
            Public Shared Caixa_Me As String = "CAIXA_ME"
            Public Shared Caixa_Mf As String = "CAIXA_MF"
            Public Shared Seguro As String = "SEGURO"
            ''' <summary>
            ''' SEGURO and SEGURO2 are separate columns, with field names in different case.
            ''' </summary>
            Public Shared SEGURO2 As String = "SEGURO2"
            Public Shared Sindicato As String = "SINDICATO"
            Public Shared Num_Sindic As String = "NUM_SINDIC"
            ''' <summary>
            ''' These three fields are mixed case, while DATATC1, DATASAI1 and DATAINIC1 below are
            ''' upper case in both field and value.
            ''' </summary>
            Public Shared Datatc As String = "DATATC"
            Public Shared Datasai As String = "DATASAI"
            Public Shared Datainic As String = "DATAINIC"
            Public Shared DATATC1 As String = "DATATC1"
            Public Shared DATASAI1 As String = "DATASAI1"
            Public Shared DATAINIC1 As String = "DATAINIC1"
            Public Shared Situac As String = "SITUAC"
            Public Shared Obs As String = "OBS"
            ''' <summary>
            ''' The Id_ fields from here on have Id in the field name and ID in the value, while
            ''' later ones such as IDEscalaoGrupo and IDGrauAcademico use ID in both.
            ''' </summary>
            Public Shared Id_EstadoCivil As String = "ID_EstadoCivil"
            Public Shared Id_CodPostal As String = "ID_CodPostal"
            Public Shared Id_Arquivo As String = "ID_Arquivo"
            Public Shared Id_FuncResponsavel As String = "ID_FuncResponsavel"
            ''' <summary>
            ''' Activo and Deleted are separate columns, so reading one says nothing about the
            ''' other.
            ''' </summary>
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
            ''' <summary>
            ''' The field Dr is mixed case while its value is upper case, whereas DataDR, ClassifDR,
            ''' ExoneracaoDR and AposentacaoDR have DR upper case in both field and value.
            ''' </summary>
            Public Shared Dr As String = "DR"
            Public Shared DataDR As String = "DataDR"
            Public Shared ClassifDR As String = "ClassifDR"
            Public Shared ProcessoTransferido As String = "ProcessoTransferido"
            ''' <summary>
            ''' Exoneracao and ExoneracaoDR are a pair of separate columns, and so are
            ''' AposentacaoData and AposentacaoDR.
            ''' </summary>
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
            ''' <summary>
            ''' Escola, OndeEscola, PertenceEscola, AbonadoNestaEscola, DataEntradaEscola and
            ''' IDEscolaSituacao are all distinct columns.
            ''' </summary>
            Public Shared Escola As String = "Escola"
            Public Shared Situacao As String = "Situacao"
            Public Shared DescricaoSituacao As String = "DescricaoSituacao"
            Public Shared SubstituicaoTemporaria As String = "SubstituicaoTemporaria"
            Public Shared Acumulacao As String = "Acumulacao"
            Public Shared ApoioEducativo As String = "ApoioEducativo"
            ''' <summary>
            ''' HorasLectivas and HorasNLectivas differ by a single N, so a typo reads the other
            ''' column.
            ''' </summary>
            Public Shared HorasLectivas As String = "HorasLectivas"
            Public Shared HorasNLectivas As String = "HorasNLectivas"
            Public Shared IDEscolaSituacao As String = "IDEscolaSituacao"
            ''' <summary>
            ''' DescontaSS, TaxaSS and TaxaSSAntiga are three separate columns.
            ''' </summary>
            Public Shared DescontaSS As String = "DescontaSS"
            Public Shared TaxaSS As String = "TaxaSS"
            Public Shared BIVitalicio As String = "BIVitalicio"
            Public Shared TipoCarreira As String = "TipoCarreira"
            Public Shared AbonadoNestaEscola As String = "AbonadoNestaEscola"
            Public Shared TipoVencEscaloes As String = "TipoVencEscaloes"
            Public Shared NumArquivo As String = "NumArquivo"
            Public Shared SegundoVinculo As String = "SegundoVinculo"
            ''' <summary>
            ''' The CL fields and the Apoio fields below form two parallel sets with the same level
            ''' suffixes, Pre, 1Ciclo, 2Ciclo, 3Ciclo and Sec, and each name maps to its own column.
            ''' </summary>
            Public Shared CLPre As String = "CLPre"
            Public Shared CL1Ciclo As String = "CL1Ciclo"
            Public Shared CL2Ciclo As String = "CL2Ciclo"
            Public Shared CL3Ciclo As String = "CL3Ciclo"
            Public Shared CLSec As String = "CLSec"
            ''' <summary>
            ''' TipoADSE has ADSE upper case in the field, while Numeroadse has it lower case in the
            ''' field and upper case in the value, and the two are separate columns.
            ''' </summary>
            Public Shared TipoADSE As String = "TipoADSE"
            Public Shared ApoioPre As String = "ApoioPre"
            Public Shared Apoio1Ciclo As String = "Apoio1Ciclo"
            Public Shared Apoio2Ciclo As String = "Apoio2Ciclo"
            Public Shared Apoio3Ciclo As String = "Apoio3Ciclo"
            Public Shared ApoioSec As String = "ApoioSec"
            ''' <summary>
            ''' InicioContrato and TermoContrato are columns separate from TipoContrato above.
            ''' </summary>
            Public Shared InicioContrato As String = "InicioContrato"
            Public Shared TermoContrato As String = "TermoContrato"
            ''' <summary>
            ''' CodProvimentoME, IDNovaCategoriaME and VencBaseNovaCategoriaME have ME upper case in
            ''' the field name, unlike the two _Me fields below.
            ''' </summary>
            Public Shared CodProvimentoME As String = "CodProvimentoME"
            Public Shared IDNovaCategoriaME As String = "IDNovaCategoriaME"
            Public Shared VencBaseNovaCategoriaME As String = "VencBaseNovaCategoriaME"
            Public Shared TaxaSSAntiga As String = "TaxaSSAntiga"
            Public Shared TipoIdentificacao_Me As String = "TipoIdentificacao_ME"
            Public Shared NumeroIdentificacao_Me As String = "NumeroIdentificacao_ME"
            Public Shared VencimentoPOPH As String = "VencimentoPOPH"
            Public Shared CodigoNivelRemunPNDME As String = "CodigoNivelRemunPNDME"
            ''' <summary>
            ''' A new column needs its own field here. Because Columns is declared Partial, fields
            ''' may also be added in another Partial declaration of the same structure.
            ''' </summary>
            Public Shared ExportarMISI As String = "ExportarMISI"
        End Structure


    End Class
End Namespace
