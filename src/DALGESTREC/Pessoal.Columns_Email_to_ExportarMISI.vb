Imports InovarMais.Core
Imports System.ComponentModel.DataAnnotations
Imports ServiceStack.DataAnnotations
Imports SubSonic

Namespace LorroTix.DALGESTREC
    Partial Public Class Pessoal
        Inherits ActiveRecord(Of Pessoal)

        Partial Public Structure Columns
            ''' <summary>
            ''' Visual Basic rejects a Structure that declares no instance field or event. This
            ''' field meets that rule, so removing it without adding another member stops the file
            ''' compiling.
            ''' </summary>
            Dim x As Integer
        End Structure

#Region "Table Struct"

        ''' <summary>
        ''' Each accessor below returns a column by its position in Schema.Columns, not by name. The
        ''' index and the property name stay correct only while the table schema keeps this exact
        ''' column order. Inserting, dropping or reordering a column shifts every later index, and
        ''' the property then silently returns a different column.
        ''' </summary>
        Public Shared ReadOnly Property EmailColumn() As TableSchema.TableColumn
            Get
                ' Positions in this block run from 9 to 132 without gaps, one per property, in the
                ' order the properties appear. Keep that one-to-one order when adding a column so
                ' the next index can be read off the previous property.
                Return Schema.Columns(9)
            End Get
        End Property

        ''' <summary>
        ''' NumecanColumn is the second property in the block, so its index is 9 plus 1, giving 10.
        ''' The getter keeps no field of its own, so each call indexes Schema.Columns again and
        ''' returns the column found at that position at call time.
        ''' </summary>
        Public Shared ReadOnly Property NumecanColumn() As TableSchema.TableColumn
            Get
                ' The property is Shared, so callers read it through the class, as
                ' Pessoal.NumecanColumn, with no record loaded. The index is a literal, so the
                ' column is found by position and no name lookup takes place.
                Return Schema.Columns(10)
            End Get
        End Property

        ''' <summary>
        ''' The underscore is part of the identifier, so a caller must write Numero_BiColumn.
        ''' NumeroBiColumn names no member here and would not compile.
        ''' </summary>
        Public Shared ReadOnly Property Numero_BiColumn() As TableSchema.TableColumn
            Get
                ' To check the counting rule, Email is at 9, Numecan at 10 and Numero_Bi at 11.
                ' The third property therefore returns index 11.
                Return Schema.Columns(11)
            End Get
        End Property

        ''' <summary>
        ''' Arquivo, Id_Arquivo and NumArquivo sit at positions 12, 61 and 109. They are three
        ''' separate columns, so code written against one does not read or write the others.
        ''' </summary>
        Public Shared ReadOnly Property ArquivoColumn() As TableSchema.TableColumn
            Get
                ' Counted from EmailColumn, this is the fourth property, so 9 plus 3 gives 12.
                Return Schema.Columns(12)
            End Get
        End Property

        ''' <summary>
        ''' Data_Emi and Data_Val (13 and 14) are separate columns from Data_EMI1 and Data_VAL1 (15
        ''' and 16). Only the trailing 1 tells the property names apart.
        ''' </summary>
        Public Shared ReadOnly Property Data_EmiColumn() As TableSchema.TableColumn
            Get
                ' The property name carries no index, so renaming it does not change which column
                ' is read. Only this literal decides that.
                Return Schema.Columns(13)
            End Get
        End Property

        ''' <summary>
        ''' Data_Val follows Data_Emi at 14. Every accessor returns the same TableColumn type, so
        ''' swapping two literals by mistake still compiles and only shows up as the wrong column at
        ''' run time.
        ''' </summary>
        Public Shared ReadOnly Property Data_ValColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        ''' <summary>
        ''' Visual Basic ignores letter case in names, so Data_Emi1Column and Data_EMI1Column are
        ''' the same member. Callers may use either spelling.
        ''' </summary>
        Public Shared ReadOnly Property Data_EMI1Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        ''' <summary>
        ''' Data_VAL1 at 16 is the last of the four adjacent columns that start at 13. Estado
        ''' continues the sequence at 17.
        ''' </summary>
        Public Shared ReadOnly Property Data_VAL1Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        ''' <summary>
        ''' Estado at 17 is a different column from Situacao at 95 and Situac at 57.
        ''' </summary>
        Public Shared ReadOnly Property EstadoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        ''' <summary>
        ''' DocenteColumn is the tenth property, so 9 plus 9 gives 18, which matches the literal
        ''' below.
        ''' </summary>
        Public Shared ReadOnly Property DocenteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        ''' <summary>
        ''' Vinc at 19, Vinculo at 86 and SegundoVinculo at 110 are three distinct columns. A value
        ''' set through one property does not appear in the others.
        ''' </summary>
        Public Shared ReadOnly Property VincColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property

        ''' <summary>
        ''' Nhs, Hcompleto, Gr and Cat take 20, 21, 22 and 23 in turn, with no gap, continuing from
        ''' Vinc at 19.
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

        ''' <summary>
        ''' GrColumn returns index 22. As with every accessor here, the getter only selects a column
        ''' descriptor and never touches a row value.
        ''' </summary>
        Public Shared ReadOnly Property GrColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(22)
            End Get
        End Property

        Public Shared ReadOnly Property CatColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(23)
            End Get
        End Property

        ''' <summary>
        ''' Index 24. Visual Basic treats Id and ID as the same spelling, but the underscore still
        ''' counts, so Id_CategoriaColumn and IDCategoriaColumn would be two different names.
        ''' </summary>
        Public Shared ReadOnly Property Id_CategoriaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(24)
            End Get
        End Property

        ''' <summary>
        ''' Tabela at 25 comes just before Escalao at 26. A column inserted between them in the
        ''' schema would shift Escalao and every later property by one.
        ''' </summary>
        Public Shared ReadOnly Property TabelaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(25)
            End Get
        End Property

        ''' <summary>
        ''' Escalao at 26, Escalao_Sf at 32 and IDEscalaoGrupo at 72 are separate columns.
        ''' </summary>
        Public Shared ReadOnly Property EscalaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(26)
            End Get
        End Property

        ''' <summary>
        ''' CfColumn returns index 27, the second property after Escalao at 26.
        ''' </summary>
        Public Shared ReadOnly Property CfColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(27)
            End Get
        End Property

        ''' <summary>
        ''' Habilit, Numfil and Nfildef take 28, 29 and 30 in turn. Numfil and Nfildef are separate
        ''' columns even though their names look alike.
        ''' </summary>
        Public Shared ReadOnly Property HabilitColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(28)
            End Get
        End Property

        Public Shared ReadOnly Property NumfilColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(29)
            End Get
        End Property

        Public Shared ReadOnly Property NfildefColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(30)
            End Get
        End Property

        ''' <summary>
        ''' Abonos at 31 and AbonadoNestaEscola at 107 share a stem but are different columns.
        ''' Writing one does not change the other.
        ''' </summary>
        Public Shared ReadOnly Property AbonosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(31)
            End Get
        End Property

        Public Shared ReadOnly Property Escalao_SfColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(32)
            End Get
        End Property

        ''' <summary>
        ''' Numtit is at 33, after Escalao_Sf at 32, which belongs to the Escalao group noted above.
        ''' </summary>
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

        ''' <summary>
        ''' Consbf at 35 and Repfin at 36 are consecutive and independent of each other.
        ''' </summary>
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

        ''' <summary>
        ''' Nib, Banco and Balcao take 37, 38 and 39 as three consecutive columns. Each must be read
        ''' through its own property.
        ''' </summary>
        Public Shared ReadOnly Property NibColumn() As TableSchema.TableColumn
            Get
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

        ''' <summary>
        ''' Numero_Cga keeps its underscore like Numero_Bi at 11, but Numeroadse at 42 has none.
        ''' Check each spelling against the code rather than inferring it from a neighbour.
        ''' </summary>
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

        ''' <summary>
        ''' Indice at 43 sits between Numeroadse at 42 and Numasp at 44.
        ''' </summary>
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

        ''' <summary>
        ''' Caixa_Me at 45 and Caixa_Mf at 46 differ only in their last letter. Choosing the wrong
        ''' one still compiles and returns the adjacent column.
        ''' </summary>
        Public Shared ReadOnly Property Caixa_MeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(45)
            End Get
        End Property

        Public Shared ReadOnly Property Caixa_MfColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(46)
            End Get
        End Property

        ''' <summary>
        ''' Seguro at 47 and SEGURO2 at 48 are adjacent but independent columns.
        ''' </summary>
        Public Shared ReadOnly Property SeguroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(47)
            End Get
        End Property

        ''' <summary>
        ''' The upper case in SEGURO2 has no effect, because Visual Basic names ignore case.
        ''' Seguro2Column reaches this same property.
        ''' </summary>
        Public Shared ReadOnly Property SEGURO2Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(48)
            End Get
        End Property

        ''' <summary>
        ''' Sindicato at 49 is followed by Num_Sindic at 50. The stems are similar, but these are
        ''' two columns.
        ''' </summary>
        Public Shared ReadOnly Property SindicatoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(49)
            End Get
        End Property

        ''' <summary>
        ''' As an example of a shift, a column inserted at schema position 50 would be returned by
        ''' this property. ExportarMISIColumn, still asking for 132, would then return the column
        ''' that used to be at 131.
        ''' </summary>
        Public Shared ReadOnly Property Num_SindicColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(50)
            End Get
        End Property

        ''' <summary>
        ''' Visual Basic identifiers are case-insensitive. DatatcColumn and DATATC1Column differ
        ''' only by the trailing 1. A new property whose name matches an existing one apart from
        ''' letter case, such as DataTcColumn, collides at compile time.
        ''' </summary>
        Public Shared ReadOnly Property DatatcColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(51)
            End Get
        End Property

        ''' <summary>
        ''' Datasai at 52 sits between Datatc at 51 and Datainic at 53. The same order repeats in
        ''' the 1-suffixed set at 55.
        ''' </summary>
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

        ''' <summary>
        ''' This group of three (54 to 56) follows Datatc, Datasai and Datainic (51 to 53) in the
        ''' same order. The two sets are separate columns, so each date must be read from the set it
        ''' was written to.
        ''' </summary>
        Public Shared ReadOnly Property DATATC1Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(54)
            End Get
        End Property

        ''' <summary>
        ''' DATASAI1 at 55 is 3 positions after Datasai at 52, and that offset of 3 holds for each
        ''' pair in the two sets.
        ''' </summary>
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

        ''' <summary>
        ''' Situac at 57 and Situacao at 95 are both kept. Code that filters or updates by one of
        ''' them does not see the other.
        ''' </summary>
        Public Shared ReadOnly Property SituacColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(57)
            End Get
        End Property

        ''' <summary>
        ''' Obs is at 58, just after Situac at 57.
        ''' </summary>
        Public Shared ReadOnly Property ObsColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(58)
            End Get
        End Property

        ''' <summary>
        ''' Id_EstadoCivil at 59 and Id_CodPostal at 60 are adjacent. Both keep the Id_ form with an
        ''' underscore.
        ''' </summary>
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

        ''' <summary>
        ''' Id_Arquivo is a different column from Arquivo at 12, despite the shared stem.
        ''' </summary>
        Public Shared ReadOnly Property Id_ArquivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(61)
            End Get
        End Property

        ''' <summary>
        ''' Id_FuncResponsavel is at 62. Activo follows at 63 and Extra at 64.
        ''' </summary>
        Public Shared ReadOnly Property Id_FuncResponsavelColumn() As TableSchema.TableColumn
            Get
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

        ''' <summary>
        ''' PertenceEscola at 65 and PertenceZona at 66 are separate adjacent columns, so each one
        ''' must be set on its own.
        ''' </summary>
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

        ''' <summary>
        ''' Destacado is at 67 and Requisitado at 68, each an independent column.
        ''' </summary>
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

        ''' <summary>
        ''' OndeEscola at 69 and OndeSituacao at 70 are adjacent. OndeSituacao is also separate from
        ''' Situac at 57 and Situacao at 95.
        ''' </summary>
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

        ''' <summary>
        ''' IDEscalaoGrupo uses the ID form with no underscore. Callers must not write
        ''' Id_EscalaoGrupoColumn.
        ''' </summary>
        Public Shared ReadOnly Property IDEscalaoGrupoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(72)
            End Get
        End Property

        ''' <summary>
        ''' DrColumn returns index 73. DataDR at 74 and ClassifDR at 75 follow as separate columns.
        ''' </summary>
        Public Shared ReadOnly Property DrColumn() As TableSchema.TableColumn
            Get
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

        ''' <summary>
        ''' ProcessoTransferido is at 76, just before the four columns from 77 to 80.
        ''' </summary>
        Public Shared ReadOnly Property ProcessoTransferidoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(76)
            End Get
        End Property

        ''' <summary>
        ''' ExoneracaoDR at 77 and Exoneracao at 78 are separate columns. The same holds for
        ''' AposentacaoDR at 79 and AposentacaoData at 80.
        ''' </summary>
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

        ''' <summary>
        ''' LimiteIdade at 81 and Falecimento at 82 are consecutive and independent.
        ''' </summary>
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

        ''' <summary>
        ''' TipoContrato at 84 is separate from InicioContrato at 122 and TermoContrato at 123,
        ''' despite the shared word.
        ''' </summary>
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

        ''' <summary>
        ''' Deleted at 87 is reached by position like the rest. This getter returns only the column
        ''' descriptor and applies no filtering by itself.
        ''' </summary>
        Public Shared ReadOnly Property DeletedColumn() As TableSchema.TableColumn
            Get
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

        ''' <summary>
        ''' Distrito, Concelho and Freguesia take 90, 91 and 92 in turn. Each one must be written
        ''' through its own property.
        ''' </summary>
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

        ''' <summary>
        ''' Escola at 94 is a different column from PertenceEscola at 65, OndeEscola at 69 and
        ''' IDEscolaSituacao at 102.
        ''' </summary>
        Public Shared ReadOnly Property EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(94)
            End Get
        End Property

        Public Shared ReadOnly Property SituacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(95)
            End Get
        End Property

        ''' <summary>
        ''' DescricaoSituacao at 96 is separate from Situacao at 95, so updating one leaves the
        ''' other as it was.
        ''' </summary>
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

        ''' <summary>
        ''' HorasLectivas at 100 and HorasNLectivas at 101 differ by a single N. A typo here still
        ''' compiles and silently returns the neighbouring column.
        ''' </summary>
        Public Shared ReadOnly Property HorasLectivasColumn() As TableSchema.TableColumn
            Get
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

        ''' <summary>
        ''' DescontaSS at 103 comes right before TaxaSS at 104. They are separate columns.
        ''' </summary>
        Public Shared ReadOnly Property DescontaSSColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(103)
            End Get
        End Property

        ''' <summary>
        ''' TaxaSS at 104 and TaxaSSAntiga at 127 are two columns. Writing one leaves the other
        ''' unchanged.
        ''' </summary>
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

        ''' <summary>
        ''' TipoCarreira is at 106, after BIVitalicio at 105.
        ''' </summary>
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
                Return Schema.Columns(108)
            End Get
        End Property

        ''' <summary>
        ''' NumArquivo at 109 is the third of the separate Arquivo-named columns, with Arquivo at 12
        ''' and Id_Arquivo at 61.
        ''' </summary>
        Public Shared ReadOnly Property NumArquivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(109)
            End Get
        End Property

        Public Shared ReadOnly Property SegundoVinculoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(110)
            End Get
        End Property

        ''' <summary>
        ''' CLPre through CLSec take 111 to 115, and ApoioPre through ApoioSec take 117 to 121 in
        ''' the same suffix order, with TipoADSE at 116 between them. Matching members are therefore
        ''' 6 apart, for example CL2Ciclo at 113 and Apoio2Ciclo at 119.
        ''' </summary>
        Public Shared ReadOnly Property CLPreColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(111)
            End Get
        End Property

        Public Shared ReadOnly Property CL1CicloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(112)
            End Get
        End Property

        Public Shared ReadOnly Property CL2CicloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(113)
            End Get
        End Property

        Public Shared ReadOnly Property CL3CicloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(114)
            End Get
        End Property

        Public Shared ReadOnly Property CLSecColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(115)
            End Get
        End Property

        ''' <summary>
        ''' TipoADSE at 116 is a different column from Numeroadse at 42. Case-insensitive naming
        ''' does not link them.
        ''' </summary>
        Public Shared ReadOnly Property TipoADSEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(116)
            End Get
        End Property

        Public Shared ReadOnly Property ApoioPreColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(117)
            End Get
        End Property

        Public Shared ReadOnly Property Apoio1CicloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(118)
            End Get
        End Property

        Public Shared ReadOnly Property Apoio2CicloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(119)
            End Get
        End Property

        Public Shared ReadOnly Property Apoio3CicloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(120)
            End Get
        End Property

        Public Shared ReadOnly Property ApoioSecColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(121)
            End Get
        End Property

        ''' <summary>
        ''' InicioContrato at 122 and TermoContrato at 123 are adjacent, independent columns.
        ''' </summary>
        Public Shared ReadOnly Property InicioContratoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(122)
            End Get
        End Property

        Public Shared ReadOnly Property TermoContratoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(123)
            End Get
        End Property

        Public Shared ReadOnly Property CodProvimentoMEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(124)
            End Get
        End Property

        ''' <summary>
        ''' IDNovaCategoriaME at 125 is independent of Id_Categoria at 24. Changing one does not
        ''' update the other.
        ''' </summary>
        Public Shared ReadOnly Property IDNovaCategoriaMEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(125)
            End Get
        End Property

        ''' <summary>
        ''' VencBaseNovaCategoriaME at 126 follows IDNovaCategoriaME at 125. Each must be written
        ''' through its own property.
        ''' </summary>
        Public Shared ReadOnly Property VencBaseNovaCategoriaMEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(126)
            End Get
        End Property

        Public Shared ReadOnly Property TaxaSSAntigaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(127)
            End Get
        End Property

        ''' <summary>
        ''' TipoIdentificacao_Me at 128 and NumeroIdentificacao_Me at 129 are adjacent. Both end in
        ''' _Me, written with a lower-case e.
        ''' </summary>
        Public Shared ReadOnly Property TipoIdentificacao_MeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(128)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroIdentificacao_MeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(129)
            End Get
        End Property

        ''' <summary>
        ''' VencimentoPOPH is at 130, followed by CodigoNivelRemunPNDME at 131.
        ''' </summary>
        Public Shared ReadOnly Property VencimentoPOPHColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(130)
            End Get
        End Property

        Public Shared ReadOnly Property CodigoNivelRemunPNDMEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(131)
            End Get
        End Property

        ''' <summary>
        ''' ExportarMISIColumn is the last of the 124 properties. Counting from EmailColumn, 9 plus
        ''' 123 gives 132, which confirms that no index was skipped or repeated.
        ''' </summary>
        Public Shared ReadOnly Property ExportarMISIColumn() As TableSchema.TableColumn
            Get
                ' This is the highest position used here. Index 132 means the table schema must
                ' expose at least 133 columns, 0 to 132, or this getter fails when the index runs
                ' past the end of the collection.
                Return Schema.Columns(132)
            End Get
        End Property

#End Region

    End Class
End Namespace
