Imports System.Xml.Schema
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web
Imports System.Threading

Namespace LorroTix.DALSASE
	''' <summary>
	''' Active record for the dbo.D_Configuracoes table, reached through the "SubSonicProviderGallerex"
	''' provider. Each property reads or writes one column by the name held in Columns. Nullable
	''' value columns read through a default (0, False or 1900-01-01), and each has a matching
	''' ...HasValue property for the null state. String columns return Nothing when null.
	''' </summary>
	<Serializable()> _
	Public Class Configuraco
		Inherits ActiveRecord(Of Configuraco)
		''' <summary>
		''' The schema is built first so that defaults and column values attach to the registered
		''' table. SetDefaults follows, and MarkNew makes the first Save an insert.
		''' </summary>
		Public Sub New()
			' The parameterless, keyID and column/value constructors all start the same way:
			' schema first, then defaults. Only their last step differs, MarkNew here and a load
			' in the other two. InitSetDefaults only forwards to SetDefaults, so all three apply
			' the same defaults.
			SetSQLProps()
            InitSetDefaults()
			' Insert builds its item through this constructor and relies on this mark so that Save
			' inserts. Update builds its item the same way and must clear the mark with IsNew =
			' False. Without that, its Save would add a second row instead of overwriting the row
			' named by Pk_Configuracao.
			MarkNew()
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, this one never calls SetDefaults. With
		''' useDatabaseDefaults False the record starts with no defaults applied at all.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			' SetSQLProps still runs first here, so the shared schema exists before ForceDefaults
			' or MarkNew touch the record, as in the other constructors.
			SetSQLProps()
			' Only the True branch applies any defaults, and it uses ForceDefaults rather than
			' InitSetDefaults. The two kinds of defaulting therefore never run in the same
			' construction.
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			' MarkNew sits outside the If, so both values of useDatabaseDefaults give a record
			' whose first Save inserts.
			MarkNew()
		End Sub
        ''' <summary>
        ''' Private forwarder used by the parameterless, keyID and column/value constructors. A
        ''' change to SetDefaults reaches all three, but not the Boolean constructor, which never
        ''' calls this.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub
		''' <summary>
		''' keyID is matched against the primary key. The load runs after SetDefaults, so values
		''' read from the row replace the defaults.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			' The schema must exist before LoadByKey runs, because the load matches keyID against
			' the column the schema marks with IsPrimaryKey. That column is PK_Configuracao alone.
			SetSQLProps()
            InitSetDefaults()
			' keyID is typed Object, so the compiler accepts any value. It is compared with
			' PK_Configuracao, an Int32 column, so an Integer 5 selects the row whose key is 5.
			' Unlike the parameterless constructor, this one never calls MarkNew.
			LoadByKey(keyID)
		End Sub
 		
		''' <summary>
		''' columnName is a database column name, such as the values in Columns, not a property
		''' name. The first matching row is loaded over the defaults.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
            InitSetDefaults()
			' Pass a field of Columns rather than a property name. For the key the two differ in
			' case: "PK_Configuracao" in the database against Pk_Configuracao as a property. Like
			' the keyID constructor, this one calls no MarkNew.
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' GetTableSchema builds the schema only while IsSchemaInitialized is False. This lets
		''' every constructor call this first without rebuilding the schema.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			' Every constructor and the Schema property come through here, so GetTableSchema is
			' the single place where the columns are defined. Being Shared, the schema belongs to
			' the type and is used by every record of it.
			GetTableSchema()
		End Sub
		
		
		''' <summary>
		''' The schema is built lazily on first access. This lets shared members such as CreateQuery
		''' and the *Column properties work before any instance has been created.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' Once GetTableSchema has assigned BaseSchema it stays set. Every later read skips
				' SetSQLProps and returns the same Table object that CreateQuery and the Column
				' properties use.
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' Called only from SetSQLProps. The Add order below fixes the indexes that the Column
		''' properties read by number. Inserting a new column anywhere except after
		''' NaoImportaEmentasSIGE shifts the index of every column after it, and those properties
		''' would then return the wrong column.
		''' </summary>
		Private Shared Sub GetTableSchema()
			' The schema is built once. Later calls return without creating columns or registering
			' with the provider again.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("D_Configuracoes", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
				' A fresh, empty collection. Each Add below appends to it in order, so the first
				' column added lands at index 0.
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'Columns
				
				Dim colvarPk_Configuracao As New TableSchema.TableColumn(schema)
				' The database name has an upper-case PK. Columns.Pk_Configuracao holds this same
				' spelling, so GetColumnValue and SetColumnValue find the column even though the
				' property is called Pk_Configuracao.
				colvarPk_Configuracao.ColumnName = "PK_Configuracao"
				colvarPk_Configuracao.DataType = DbType.Int32
				colvarPk_Configuracao.MaxLength = 0
				' The database generates this key on insert. Insert never supplies it, and Update
				' sets it only to point at an existing row.
				colvarPk_Configuracao.AutoIncrement = True
				colvarPk_Configuracao.IsNullable = False
				' PK_Configuracao is the only column marked as primary key. It is what LoadByKey
				' matches against and what picks the row when Update saves.
				colvarPk_Configuracao.IsPrimaryKey = True
				colvarPk_Configuracao.IsForeignKey = False
				colvarPk_Configuracao.IsReadOnly = False
				
				schema.Columns.Add(colvarPk_Configuracao)
				
				Dim colvarFk_Escola As New TableSchema.TableColumn(schema)
				' IsForeignKey is set False just below, so despite its prefix the schema records
				' no relationship for this column. The ForeignKey Properties and Objects regions
				' are empty, matching that.
				colvarFk_Escola.ColumnName = "FK_Escola"
				colvarFk_Escola.DataType = DbType.Int32
				colvarFk_Escola.MaxLength = 0
				colvarFk_Escola.AutoIncrement = False
				' Every column after the key is nullable. The properties below map null to a
				' default for value types and pass Nothing through for strings.
				colvarFk_Escola.IsNullable = True
				colvarFk_Escola.IsPrimaryKey = False
				colvarFk_Escola.IsForeignKey = False
				colvarFk_Escola.IsReadOnly = False
				
				' This is the second column added, so Fk_EscolaColumn reads it at index 1.
				schema.Columns.Add(colvarFk_Escola)
				
				Dim colvarNomeResponsavelGallerex As New TableSchema.TableColumn(schema)
				colvarNomeResponsavelGallerex.ColumnName = "NomeResponsavelGallerex"
				' AnsiString maps to a non-Unicode column, and MaxLength is its declared size, 255
				' characters here. Columns that are not strings use MaxLength 0.
				colvarNomeResponsavelGallerex.DataType = DbType.AnsiString
				colvarNomeResponsavelGallerex.MaxLength = 255
				colvarNomeResponsavelGallerex.AutoIncrement = False
				colvarNomeResponsavelGallerex.IsNullable = True
				colvarNomeResponsavelGallerex.IsPrimaryKey = False
				colvarNomeResponsavelGallerex.IsForeignKey = False
				colvarNomeResponsavelGallerex.IsReadOnly = False
				
				schema.Columns.Add(colvarNomeResponsavelGallerex)
				
				Dim colvarDataDevolverComunicadoGALLEREX As New TableSchema.TableColumn(schema)
				colvarDataDevolverComunicadoGALLEREX.ColumnName = "DataDevolverComunicadoGALLEREX"
				' One of only two DateTime columns; DiretorValidadeBI is the other. Both
				' properties read a null as 1900-01-01.
				colvarDataDevolverComunicadoGALLEREX.DataType = DbType.DateTime
				colvarDataDevolverComunicadoGALLEREX.MaxLength = 0
				colvarDataDevolverComunicadoGALLEREX.AutoIncrement = False
				colvarDataDevolverComunicadoGALLEREX.IsNullable = True
				colvarDataDevolverComunicadoGALLEREX.IsPrimaryKey = False
				colvarDataDevolverComunicadoGALLEREX.IsForeignKey = False
				colvarDataDevolverComunicadoGALLEREX.IsReadOnly = False
				
				schema.Columns.Add(colvarDataDevolverComunicadoGALLEREX)
				
				Dim colvarValorSenhaAlimentacao As New TableSchema.TableColumn(schema)
				colvarValorSenhaAlimentacao.ColumnName = "ValorSenhaAlimentacao"
				' Held as a binary floating-point Double, so a price such as 0.10 is stored
				' approximately rather than as an exact decimal.
				colvarValorSenhaAlimentacao.DataType = DbType.Double
				colvarValorSenhaAlimentacao.MaxLength = 0
				colvarValorSenhaAlimentacao.AutoIncrement = False
				colvarValorSenhaAlimentacao.IsNullable = True
				colvarValorSenhaAlimentacao.IsPrimaryKey = False
				colvarValorSenhaAlimentacao.IsForeignKey = False
				colvarValorSenhaAlimentacao.IsReadOnly = False
				
				' This is the fifth column added, so ValorSenhaAlimentacaoColumn reads it at index
				' 4.
				schema.Columns.Add(colvarValorSenhaAlimentacao)
				
				Dim colvarUsaSige2 As New TableSchema.TableColumn(schema)
				colvarUsaSige2.ColumnName = "UsaSige2"
				' The first of eight Boolean columns. The others are UsaSige3,
				' ReqSegurosPorAnoCivil, ColocaNCompromissoDocBolsaMerito,
				' CalculoMapa7ASenhasPorFolhaCofre, ImprimeDataRelatorios, EntradaManualProdutos
				' and NaoImportaEmentasSIGE.
				colvarUsaSige2.DataType = DbType.Boolean
				colvarUsaSige2.MaxLength = 0
				colvarUsaSige2.AutoIncrement = False
				colvarUsaSige2.IsNullable = True
				colvarUsaSige2.IsPrimaryKey = False
				colvarUsaSige2.IsForeignKey = False
				colvarUsaSige2.IsReadOnly = False
				
				schema.Columns.Add(colvarUsaSige2)
				
				Dim colvarUsaSige3 As New TableSchema.TableColumn(schema)
				colvarUsaSige3.ColumnName = "UsaSige3"
				colvarUsaSige3.DataType = DbType.Boolean
				colvarUsaSige3.MaxLength = 0
				colvarUsaSige3.AutoIncrement = False
				colvarUsaSige3.IsNullable = True
				colvarUsaSige3.IsPrimaryKey = False
				colvarUsaSige3.IsForeignKey = False
				colvarUsaSige3.IsReadOnly = False
				
				schema.Columns.Add(colvarUsaSige3)
				
				Dim colvarReqSegurosPorAnoCivil As New TableSchema.TableColumn(schema)
				colvarReqSegurosPorAnoCivil.ColumnName = "ReqSegurosPorAnoCivil"
				colvarReqSegurosPorAnoCivil.DataType = DbType.Boolean
				colvarReqSegurosPorAnoCivil.MaxLength = 0
				colvarReqSegurosPorAnoCivil.AutoIncrement = False
				colvarReqSegurosPorAnoCivil.IsNullable = True
				colvarReqSegurosPorAnoCivil.IsPrimaryKey = False
				colvarReqSegurosPorAnoCivil.IsForeignKey = False
				colvarReqSegurosPorAnoCivil.IsReadOnly = False
				
				schema.Columns.Add(colvarReqSegurosPorAnoCivil)
				
				Dim colvarDescricaoDRE As New TableSchema.TableColumn(schema)
				colvarDescricaoDRE.ColumnName = "DescricaoDRE"
				colvarDescricaoDRE.DataType = DbType.AnsiString
				' At 500 characters, DescricaoDRE is the second largest size in this table, after
				' the three 1000-character E360 columns.
				colvarDescricaoDRE.MaxLength = 500
				colvarDescricaoDRE.AutoIncrement = False
				colvarDescricaoDRE.IsNullable = True
				colvarDescricaoDRE.IsPrimaryKey = False
				colvarDescricaoDRE.IsForeignKey = False
				colvarDescricaoDRE.IsReadOnly = False
				
				schema.Columns.Add(colvarDescricaoDRE)
				
				Dim colvarColocaNCompromissoDocBolsaMerito As New TableSchema.TableColumn(schema)
				colvarColocaNCompromissoDocBolsaMerito.ColumnName = "ColocaNCompromissoDocBolsaMerito"
				colvarColocaNCompromissoDocBolsaMerito.DataType = DbType.Boolean
				colvarColocaNCompromissoDocBolsaMerito.MaxLength = 0
				colvarColocaNCompromissoDocBolsaMerito.AutoIncrement = False
				colvarColocaNCompromissoDocBolsaMerito.IsNullable = True
				colvarColocaNCompromissoDocBolsaMerito.IsPrimaryKey = False
				colvarColocaNCompromissoDocBolsaMerito.IsForeignKey = False
				colvarColocaNCompromissoDocBolsaMerito.IsReadOnly = False
				
				schema.Columns.Add(colvarColocaNCompromissoDocBolsaMerito)
				
				Dim colvarCalculoMapa7ASenhasPorFolhaCofre As New TableSchema.TableColumn(schema)
				colvarCalculoMapa7ASenhasPorFolhaCofre.ColumnName = "CalculoMapa7ASenhasPorFolhaCofre"
				colvarCalculoMapa7ASenhasPorFolhaCofre.DataType = DbType.Boolean
				colvarCalculoMapa7ASenhasPorFolhaCofre.MaxLength = 0
				colvarCalculoMapa7ASenhasPorFolhaCofre.AutoIncrement = False
				colvarCalculoMapa7ASenhasPorFolhaCofre.IsNullable = True
				colvarCalculoMapa7ASenhasPorFolhaCofre.IsPrimaryKey = False
				colvarCalculoMapa7ASenhasPorFolhaCofre.IsForeignKey = False
				colvarCalculoMapa7ASenhasPorFolhaCofre.IsReadOnly = False
				
				schema.Columns.Add(colvarCalculoMapa7ASenhasPorFolhaCofre)
				
				Dim colvarNomeEscolaImpressao As New TableSchema.TableColumn(schema)
				colvarNomeEscolaImpressao.ColumnName = "NomeEscolaImpressao"
				colvarNomeEscolaImpressao.DataType = DbType.AnsiString
				colvarNomeEscolaImpressao.MaxLength = 300
				colvarNomeEscolaImpressao.AutoIncrement = False
				colvarNomeEscolaImpressao.IsNullable = True
				colvarNomeEscolaImpressao.IsPrimaryKey = False
				colvarNomeEscolaImpressao.IsForeignKey = False
				colvarNomeEscolaImpressao.IsReadOnly = False
				
				schema.Columns.Add(colvarNomeEscolaImpressao)
				
				Dim colvarCodEscolaMISI As New TableSchema.TableColumn(schema)
				colvarCodEscolaMISI.ColumnName = "CodEscolaMISI"
				colvarCodEscolaMISI.DataType = DbType.AnsiString
				colvarCodEscolaMISI.MaxLength = 50
				colvarCodEscolaMISI.AutoIncrement = False
				colvarCodEscolaMISI.IsNullable = True
				colvarCodEscolaMISI.IsPrimaryKey = False
				colvarCodEscolaMISI.IsForeignKey = False
				colvarCodEscolaMISI.IsReadOnly = False
				
				schema.Columns.Add(colvarCodEscolaMISI)
				
				Dim colvarNomeTesoureiro As New TableSchema.TableColumn(schema)
				colvarNomeTesoureiro.ColumnName = "NomeTesoureiro"
				colvarNomeTesoureiro.DataType = DbType.AnsiString
				colvarNomeTesoureiro.MaxLength = 300
				colvarNomeTesoureiro.AutoIncrement = False
				colvarNomeTesoureiro.IsNullable = True
				colvarNomeTesoureiro.IsPrimaryKey = False
				colvarNomeTesoureiro.IsForeignKey = False
				colvarNomeTesoureiro.IsReadOnly = False
				
				schema.Columns.Add(colvarNomeTesoureiro)
				
				Dim colvarDecretoLeiBolsaMerito As New TableSchema.TableColumn(schema)
				colvarDecretoLeiBolsaMerito.ColumnName = "DecretoLeiBolsaMerito"
				colvarDecretoLeiBolsaMerito.DataType = DbType.AnsiString
				colvarDecretoLeiBolsaMerito.MaxLength = 300
				colvarDecretoLeiBolsaMerito.AutoIncrement = False
				colvarDecretoLeiBolsaMerito.IsNullable = True
				colvarDecretoLeiBolsaMerito.IsPrimaryKey = False
				colvarDecretoLeiBolsaMerito.IsForeignKey = False
				colvarDecretoLeiBolsaMerito.IsReadOnly = False
				
				schema.Columns.Add(colvarDecretoLeiBolsaMerito)
				
				Dim colvarNIFEscola As New TableSchema.TableColumn(schema)
				' NIFEscola is held as text rather than as a number, so leading zeros and any
				' non-digit characters are kept as entered.
				colvarNIFEscola.ColumnName = "NIFEscola"
				colvarNIFEscola.DataType = DbType.AnsiString
				colvarNIFEscola.MaxLength = 50
				colvarNIFEscola.AutoIncrement = False
				colvarNIFEscola.IsNullable = True
				colvarNIFEscola.IsPrimaryKey = False
				colvarNIFEscola.IsForeignKey = False
				colvarNIFEscola.IsReadOnly = False
				
				schema.Columns.Add(colvarNIFEscola)
				
				Dim colvarImprimeDataRelatorios As New TableSchema.TableColumn(schema)
				colvarImprimeDataRelatorios.ColumnName = "ImprimeDataRelatorios"
				colvarImprimeDataRelatorios.DataType = DbType.Boolean
				colvarImprimeDataRelatorios.MaxLength = 0
				colvarImprimeDataRelatorios.AutoIncrement = False
				colvarImprimeDataRelatorios.IsNullable = True
				colvarImprimeDataRelatorios.IsPrimaryKey = False
				colvarImprimeDataRelatorios.IsForeignKey = False
				colvarImprimeDataRelatorios.IsReadOnly = False
				
				schema.Columns.Add(colvarImprimeDataRelatorios)
				
				Dim colvarNomeEscolaSedeAgrupamentoImpressao As New TableSchema.TableColumn(schema)
				colvarNomeEscolaSedeAgrupamentoImpressao.ColumnName = "NomeEscolaSedeAgrupamentoImpressao"
				colvarNomeEscolaSedeAgrupamentoImpressao.DataType = DbType.AnsiString
				colvarNomeEscolaSedeAgrupamentoImpressao.MaxLength = 255
				colvarNomeEscolaSedeAgrupamentoImpressao.AutoIncrement = False
				colvarNomeEscolaSedeAgrupamentoImpressao.IsNullable = True
				colvarNomeEscolaSedeAgrupamentoImpressao.IsPrimaryKey = False
				colvarNomeEscolaSedeAgrupamentoImpressao.IsForeignKey = False
				colvarNomeEscolaSedeAgrupamentoImpressao.IsReadOnly = False
				
				schema.Columns.Add(colvarNomeEscolaSedeAgrupamentoImpressao)
				
				Dim colvarNomeAgrupamentoImpressao As New TableSchema.TableColumn(schema)
				colvarNomeAgrupamentoImpressao.ColumnName = "NomeAgrupamentoImpressao"
				colvarNomeAgrupamentoImpressao.DataType = DbType.AnsiString
				colvarNomeAgrupamentoImpressao.MaxLength = 255
				colvarNomeAgrupamentoImpressao.AutoIncrement = False
				colvarNomeAgrupamentoImpressao.IsNullable = True
				colvarNomeAgrupamentoImpressao.IsPrimaryKey = False
				colvarNomeAgrupamentoImpressao.IsForeignKey = False
				colvarNomeAgrupamentoImpressao.IsReadOnly = False
				
				schema.Columns.Add(colvarNomeAgrupamentoImpressao)
				
				Dim colvarBIEscola As New TableSchema.TableColumn(schema)
				colvarBIEscola.ColumnName = "BIEscola"
				colvarBIEscola.DataType = DbType.AnsiString
				colvarBIEscola.MaxLength = 50
				colvarBIEscola.AutoIncrement = False
				colvarBIEscola.IsNullable = True
				colvarBIEscola.IsPrimaryKey = False
				colvarBIEscola.IsForeignKey = False
				colvarBIEscola.IsReadOnly = False
				
				schema.Columns.Add(colvarBIEscola)
				
				Dim colvarDiretorNaturalDe As New TableSchema.TableColumn(schema)
				colvarDiretorNaturalDe.ColumnName = "DiretorNaturalDe"
				colvarDiretorNaturalDe.DataType = DbType.AnsiString
				colvarDiretorNaturalDe.MaxLength = 50
				colvarDiretorNaturalDe.AutoIncrement = False
				colvarDiretorNaturalDe.IsNullable = True
				colvarDiretorNaturalDe.IsPrimaryKey = False
				colvarDiretorNaturalDe.IsForeignKey = False
				colvarDiretorNaturalDe.IsReadOnly = False
				
				schema.Columns.Add(colvarDiretorNaturalDe)
				
				Dim colvarDiretorConcelhoDe As New TableSchema.TableColumn(schema)
				colvarDiretorConcelhoDe.ColumnName = "DiretorConcelhoDe"
				colvarDiretorConcelhoDe.DataType = DbType.AnsiString
				colvarDiretorConcelhoDe.MaxLength = 50
				colvarDiretorConcelhoDe.AutoIncrement = False
				colvarDiretorConcelhoDe.IsNullable = True
				colvarDiretorConcelhoDe.IsPrimaryKey = False
				colvarDiretorConcelhoDe.IsForeignKey = False
				colvarDiretorConcelhoDe.IsReadOnly = False
				
				schema.Columns.Add(colvarDiretorConcelhoDe)
				
				Dim colvarDiretorMorada As New TableSchema.TableColumn(schema)
				colvarDiretorMorada.ColumnName = "DiretorMorada"
				colvarDiretorMorada.DataType = DbType.AnsiString
				colvarDiretorMorada.MaxLength = 255
				colvarDiretorMorada.AutoIncrement = False
				colvarDiretorMorada.IsNullable = True
				colvarDiretorMorada.IsPrimaryKey = False
				colvarDiretorMorada.IsForeignKey = False
				colvarDiretorMorada.IsReadOnly = False
				
				schema.Columns.Add(colvarDiretorMorada)
				
				Dim colvarDiretorBI As New TableSchema.TableColumn(schema)
				colvarDiretorBI.ColumnName = "DiretorBI"
				colvarDiretorBI.DataType = DbType.AnsiString
				' DiretorBI and DiretorNIF are the narrowest columns in the table, 15 characters
				' each.
				colvarDiretorBI.MaxLength = 15
				colvarDiretorBI.AutoIncrement = False
				colvarDiretorBI.IsNullable = True
				colvarDiretorBI.IsPrimaryKey = False
				colvarDiretorBI.IsForeignKey = False
				colvarDiretorBI.IsReadOnly = False
				
				schema.Columns.Add(colvarDiretorBI)
				
				Dim colvarDiretorValidadeBI As New TableSchema.TableColumn(schema)
				colvarDiretorValidadeBI.ColumnName = "DiretorValidadeBI"
				' This is the twenty-fifth column added, so DiretorValidadeBIColumn reads it at
				' index 24.
				colvarDiretorValidadeBI.DataType = DbType.DateTime
				colvarDiretorValidadeBI.MaxLength = 0
				colvarDiretorValidadeBI.AutoIncrement = False
				colvarDiretorValidadeBI.IsNullable = True
				colvarDiretorValidadeBI.IsPrimaryKey = False
				colvarDiretorValidadeBI.IsForeignKey = False
				colvarDiretorValidadeBI.IsReadOnly = False
				
				schema.Columns.Add(colvarDiretorValidadeBI)
				
				Dim colvarDiretorNIF As New TableSchema.TableColumn(schema)
				colvarDiretorNIF.ColumnName = "DiretorNIF"
				colvarDiretorNIF.DataType = DbType.AnsiString
				colvarDiretorNIF.MaxLength = 15
				colvarDiretorNIF.AutoIncrement = False
				colvarDiretorNIF.IsNullable = True
				colvarDiretorNIF.IsPrimaryKey = False
				colvarDiretorNIF.IsForeignKey = False
				colvarDiretorNIF.IsReadOnly = False
				
				schema.Columns.Add(colvarDiretorNIF)
				
				Dim colvarEntradaManualProdutos As New TableSchema.TableColumn(schema)
				colvarEntradaManualProdutos.ColumnName = "EntradaManualProdutos"
				colvarEntradaManualProdutos.DataType = DbType.Boolean
				colvarEntradaManualProdutos.MaxLength = 0
				colvarEntradaManualProdutos.AutoIncrement = False
				colvarEntradaManualProdutos.IsNullable = True
				colvarEntradaManualProdutos.IsPrimaryKey = False
				colvarEntradaManualProdutos.IsForeignKey = False
				colvarEntradaManualProdutos.IsReadOnly = False
				
				schema.Columns.Add(colvarEntradaManualProdutos)
				
				Dim colvarEnderecoE360 As New TableSchema.TableColumn(schema)
				colvarEnderecoE360.ColumnName = "EnderecoE360"
				colvarEnderecoE360.DataType = DbType.AnsiString
				' EnderecoE360, LoginE360 and PasswordE360 share the largest size in the table,
				' 1000 characters each.
				colvarEnderecoE360.MaxLength = 1000
				colvarEnderecoE360.AutoIncrement = False
				colvarEnderecoE360.IsNullable = True
				colvarEnderecoE360.IsPrimaryKey = False
				colvarEnderecoE360.IsForeignKey = False
				colvarEnderecoE360.IsReadOnly = False
				
				schema.Columns.Add(colvarEnderecoE360)
				
				Dim colvarLoginE360 As New TableSchema.TableColumn(schema)
				colvarLoginE360.ColumnName = "LoginE360"
				colvarLoginE360.DataType = DbType.AnsiString
				colvarLoginE360.MaxLength = 1000
				colvarLoginE360.AutoIncrement = False
				colvarLoginE360.IsNullable = True
				colvarLoginE360.IsPrimaryKey = False
				colvarLoginE360.IsForeignKey = False
				colvarLoginE360.IsReadOnly = False
				
				schema.Columns.Add(colvarLoginE360)
				
				Dim colvarPasswordE360 As New TableSchema.TableColumn(schema)
				colvarPasswordE360.ColumnName = "PasswordE360"
				colvarPasswordE360.DataType = DbType.AnsiString
				colvarPasswordE360.MaxLength = 1000
				colvarPasswordE360.AutoIncrement = False
				colvarPasswordE360.IsNullable = True
				colvarPasswordE360.IsPrimaryKey = False
				colvarPasswordE360.IsForeignKey = False
				colvarPasswordE360.IsReadOnly = False
				
				schema.Columns.Add(colvarPasswordE360)
				
				Dim colvarWebServiceSigeMunicipio As New TableSchema.TableColumn(schema)
				colvarWebServiceSigeMunicipio.ColumnName = "WebServiceSigeMunicipio"
				colvarWebServiceSigeMunicipio.DataType = DbType.AnsiString
				colvarWebServiceSigeMunicipio.MaxLength = 200
				colvarWebServiceSigeMunicipio.AutoIncrement = False
				colvarWebServiceSigeMunicipio.IsNullable = True
				colvarWebServiceSigeMunicipio.IsPrimaryKey = False
				colvarWebServiceSigeMunicipio.IsForeignKey = False
				colvarWebServiceSigeMunicipio.IsReadOnly = False
				
				schema.Columns.Add(colvarWebServiceSigeMunicipio)
				
				Dim colvarNaoImportaEmentasSIGE As New TableSchema.TableColumn(schema)
				colvarNaoImportaEmentasSIGE.ColumnName = "NaoImportaEmentasSIGE"
				colvarNaoImportaEmentasSIGE.DataType = DbType.Boolean
				colvarNaoImportaEmentasSIGE.MaxLength = 0
				colvarNaoImportaEmentasSIGE.AutoIncrement = False
				colvarNaoImportaEmentasSIGE.IsNullable = True
				colvarNaoImportaEmentasSIGE.IsPrimaryKey = False
				colvarNaoImportaEmentasSIGE.IsForeignKey = False
				colvarNaoImportaEmentasSIGE.IsReadOnly = False
				
				' The last of the 32 columns added. NaoImportaEmentasSIGEColumn reads it at index
				' 31.
				schema.Columns.Add(colvarNaoImportaEmentasSIGE)
				
				
				' BaseSchema must be assigned before the schema is registered and the method
				' returns. The Schema property tests it for Nothing to decide whether to build.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGallerex").AddSchema("D_Configuracoes", schema)
			End If
		End Sub
		
		''' <summary>
		''' Going through Schema means the table schema is built on demand, even when no instance
		''' exists yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			' Each call returns a new Query over the one shared schema. Conditions added to one
			' returned query therefore do not appear in another.
			Return New Query(Schema)
		End Function
				
		#Region "Props"
		  
		''' <summary>
		''' Holds the auto-increment key. Update sets it to choose which row is overwritten.
		''' </summary>
		<XmlAttribute("Pk_Configuracao")> _
		Public Property Pk_Configuracao() As Integer 
			Get
				' The key is read as a plain Integer, not Integer?, because PK_Configuracao is
				' declared not nullable and has no HasValue companion.
				Return GetColumnValue(Of Integer)(Columns.Pk_Configuracao)
			End Get
			Set
				' Nothing checks the value here. Any Integer, including 0 or a negative number, is
				' accepted, and it only takes effect when Save runs as an update.
				SetColumnValue(Columns.Pk_Configuracao, value)
			End Set
		End Property
		  
		<XmlAttribute("Fk_Escola")> _
		Public Property Fk_Escola() As Integer 
			Get
				' A null FK_Escola reads as 0, because Nothing converted to Integer is 0. Use
				' Fk_EscolaHasValue to tell a null from a stored 0.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
				If Not columnValue.HasValue Then
					Return Nothing
				Else
					' Returning the Integer? as Integer unwraps it. This branch runs only when
					' HasValue is True, so the unwrap cannot fail; a stored 42 reads as 42.
					Return columnValue
				End If
			End Get
			Set
				' This setter always writes a number. To store null, set Fk_EscolaHasValue to
				' False instead.
				SetColumnValue(Columns.Fk_Escola, value)
			End Set
		End Property	
			
		''' <summary>
		''' XmlIgnore keeps this flag out of XML, so a row with a null FK_Escola is written as 0.
		''' Reading that XML back calls the setter and stores 0, not null.
		''' </summary>
		<XmlIgnore()> _
		    Public Property Fk_EscolaHasValue() As Boolean
				Get
					' True exactly when FK_Escola is not null. The read goes through Integer?, so
					' a stored 0 still counts as a value.
					If GetColumnValue(Of Integer?)(Columns.Fk_Escola).HasValue Then
						Return True
					Else
						Return False
					End If
				End Get
				Set(ByVal value As Boolean)
					' Setting False writes null. Setting True writes 0 only when the column is
					' currently null and leaves an existing value untouched.
					Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
					If Not value Then
						SetColumnValue(Columns.Fk_Escola, Nothing)
					Else If value And (Not columnValue.HasValue) Then
						' Trace: with FK_Escola null, setting True stores 0; Fk_Escola still reads
						' 0, but Fk_EscolaHasValue now reads True. With FK_Escola holding 7,
						' setting True leaves 7. Setting False from either state stores null.
						SetColumnValue(Columns.Fk_Escola, CType(0,Integer))
					End If
				End Set
			End Property
		  
		<XmlAttribute("NomeResponsavelGallerex")> _
		Public Property NomeResponsavelGallerex() As String 
			Get
				' String columns have no HasValue companion. Nothing here means the row holds
				' null, while a stored empty string is a value of its own.
				Return GetColumnValue(Of String)(Columns.NomeResponsavelGallerex)
			End Get
			Set
				' Assigning Nothing writes null. Through the properties, this is the only way to
				' clear a string column.
				SetColumnValue(Columns.NomeResponsavelGallerex, value)
			End Set
		End Property
		  
		<XmlAttribute("DataDevolverComunicadoGALLEREX")> _
		Public Property DataDevolverComunicadoGALLEREX() As DateTime 
			Get
				' The read is through DateTime?, so a null column can be detected before the
				' fallback date is chosen.
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataDevolverComunicadoGALLEREX)
				If Not columnValue.HasValue Then
					' A null date reads as 1 January 1900 instead of failing.
					' DataDevolverComunicadoGALLEREXHasValue tells that apart from a real stored date.
					Return New DateTime(1900, 1, 1)
				Else
					Return columnValue
				End If
			End Get
			Set
				' The setter always stores a concrete date. Assigning back a value read from a
				' null column therefore writes 1900-01-01 into the row instead of keeping it null.
				SetColumnValue(Columns.DataDevolverComunicadoGALLEREX, value)
			End Set
		End Property	
			
		<XmlIgnore()> _
		    Public Property DataDevolverComunicadoGALLEREXHasValue() As Boolean
				Get
					' A row that truly holds 1900-01-01 and a row holding null read the same
					' through the date property. Only this property tells them apart.
					If GetColumnValue(Of DateTime?)(Columns.DataDevolverComunicadoGALLEREX).HasValue Then
						Return True
					Else
						Return False
					End If
				End Get
				Set(ByVal value As Boolean)
					Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataDevolverComunicadoGALLEREX)
					If Not value Then
						' Setting False is the only way to make this date null again, since the
						' date property's setter always writes a concrete value.
						SetColumnValue(Columns.DataDevolverComunicadoGALLEREX, Nothing)
					Else If value And (Not columnValue.HasValue) Then
						' This is the same 1900-01-01 value the getter returns for null. After
						' setting True the property reads the same as before, but the column is no
						' longer null.
						SetColumnValue(Columns.DataDevolverComunicadoGALLEREX, New DateTime(1900, 1, 1))
					End If
				End Set
			End Property
		  
		<XmlAttribute("ValorSenhaAlimentacao")> _
		Public Property ValorSenhaAlimentacao() As Double 
			Get
				' A null price reads as 0.0, the conversion of Nothing to Double.
				' ValorSenhaAlimentacaoHasValue separates a missing price from a price of zero.
				Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.ValorSenhaAlimentacao)
				If Not columnValue.HasValue Then
					Return Nothing
				Else
					' Unwraps the stored Double when present, so a stored 0.5 reads as 0.5.
					Return columnValue
				End If
			End Get
			Set
				' Like the other value-typed setters, this cannot write null. Set
				' ValorSenhaAlimentacaoHasValue to False for that.
				SetColumnValue(Columns.ValorSenhaAlimentacao, value)
			End Set
		End Property	
			
		<XmlIgnore()> _
		    Public Property ValorSenhaAlimentacaoHasValue() As Boolean
				Get
					' Only this property tells a missing price from a stored 0.0, since
					' ValorSenhaAlimentacao reads both as 0.
					If GetColumnValue(Of Double?)(Columns.ValorSenhaAlimentacao).HasValue Then
						Return True
					Else
						Return False
					End If
				End Get
				Set(ByVal value As Boolean)
					Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.ValorSenhaAlimentacao)
					' Setting False clears the price to null, whatever it held before.
					If Not value Then
						SetColumnValue(Columns.ValorSenhaAlimentacao, Nothing)
					Else If value And (Not columnValue.HasValue) Then
						SetColumnValue(Columns.ValorSenhaAlimentacao, CType(0,Integer))
					End If
				End Set
			End Property
		  
		<XmlAttribute("UsaSige2")> _
		Public Property UsaSige2() As Boolean 
			Get
				' A null flag reads as False, and UsaSige2HasValue separates an unset flag from a
				' stored False. Every Boolean property below follows the same rule.
				Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.UsaSige2)
				If Not columnValue.HasValue Then
					Return False
				Else
					' Unwraps the stored flag, so a stored True reads True. A stored False reads
					' False, exactly as a null does.
					Return columnValue
				End If
			End Get
			Set
				' Writes True or False, never null. Setting UsaSige2HasValue to False is how to
				' clear it.
				SetColumnValue(Columns.UsaSige2, value)
			End Set
		End Property	
			
		<XmlIgnore()> _
		    Public Property UsaSige2HasValue() As Boolean
				Get
					' The read goes through Boolean?, so a stored False counts as a value here
					' even though UsaSige2 reads it the same as null.
					If GetColumnValue(Of Boolean?)(Columns.UsaSige2).HasValue Then
						Return True
					Else
						Return False
					End If
				End Get
				Set(ByVal value As Boolean)
					' Trace: with the flag null, setting True stores False, so UsaSige2 still
					' reads False while UsaSige2HasValue now reads True. With a stored True,
					' setting True keeps True. Setting False stores null.
					Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.UsaSige2)
					If Not value Then
						SetColumnValue(Columns.UsaSige2, Nothing)
					Else If value And (Not columnValue.HasValue) Then
						' CType(0, Boolean) is False, so marking the flag as present when it was
						' null stores False.
						SetColumnValue(Columns.UsaSige2, CType(0,Boolean))
					End If
				End Set
			End Property
		  
		<XmlAttribute("UsaSige3")> _
		Public Property UsaSige3() As Boolean 
			Get
				' Same null-as-False reading as UsaSige2, with UsaSige3HasValue as the way to see
				' or set the null state.
				Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.UsaSige3)
				If Not columnValue.HasValue Then
					Return False
				Else
					Return columnValue
				End If
			End Get
			Set
				SetColumnValue(Columns.UsaSige3, value)
			End Set
		End Property	
			
		<XmlIgnore()> _
		    Public Property UsaSige3HasValue() As Boolean
				Get
					If GetColumnValue(Of Boolean?)(Columns.UsaSige3).HasValue Then
						Return True
					Else
						Return False
					End If
				End Get
				Set(ByVal value As Boolean)
					' Same three outcomes as the UsaSige2HasValue setter: null then True gives a
					' stored False, an existing value is kept, and False gives null.
					Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.UsaSige3)
					If Not value Then
						SetColumnValue(Columns.UsaSige3, Nothing)
					Else If value And (Not columnValue.HasValue) Then
						SetColumnValue(Columns.UsaSige3, CType(0,Boolean))
					End If
				End Set
			End Property
		  
		<XmlAttribute("ReqSegurosPorAnoCivil")> _
		Public Property ReqSegurosPorAnoCivil() As Boolean 
			Get
				' A null ReqSegurosPorAnoCivil reads as False. Code that must treat "not
				' configured" differently from "off" has to check ReqSegurosPorAnoCivilHasValue.
				Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.ReqSegurosPorAnoCivil)
				If Not columnValue.HasValue Then
					Return False
				Else
					Return columnValue
				End If
			End Get
			Set
				SetColumnValue(Columns.ReqSegurosPorAnoCivil, value)
			End Set
		End Property	
			
		<XmlIgnore()> _
		    Public Property ReqSegurosPorAnoCivilHasValue() As Boolean
				Get
					If GetColumnValue(Of Boolean?)(Columns.ReqSegurosPorAnoCivil).HasValue Then
						Return True
					Else
						Return False
					End If
				End Get
				Set(ByVal value As Boolean)
					Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.ReqSegurosPorAnoCivil)
					If Not value Then
						SetColumnValue(Columns.ReqSegurosPorAnoCivil, Nothing)
					Else If value And (Not columnValue.HasValue) Then
						SetColumnValue(Columns.ReqSegurosPorAnoCivil, CType(0,Boolean))
					End If
				End Set
			End Property
		  
		<XmlAttribute("DescricaoDRE")> _
		Public Property DescricaoDRE() As String 
			Get
				' The schema declares up to 500 characters for this column, but the property
				' passes the string on without checking its length.
				Return GetColumnValue(Of String)(Columns.DescricaoDRE)
			End Get
			Set
				SetColumnValue(Columns.DescricaoDRE, value)
			End Set
		End Property
		  
		<XmlAttribute("ColocaNCompromissoDocBolsaMerito")> _
		Public Property ColocaNCompromissoDocBolsaMerito() As Boolean 
			Get
				' Null reads as False here too. ColocaNCompromissoDocBolsaMeritoHasValue tells an
				' unset flag from a stored False.
				Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.ColocaNCompromissoDocBolsaMerito)
				If Not columnValue.HasValue Then
					Return False
				Else
					Return columnValue
				End If
			End Get
			Set
				SetColumnValue(Columns.ColocaNCompromissoDocBolsaMerito, value)
			End Set
		End Property	
			
		<XmlIgnore()> _
		    Public Property ColocaNCompromissoDocBolsaMeritoHasValue() As Boolean
				Get
					If GetColumnValue(Of Boolean?)(Columns.ColocaNCompromissoDocBolsaMerito).HasValue Then
						Return True
					Else
						Return False
					End If
				End Get
				Set(ByVal value As Boolean)
					Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.ColocaNCompromissoDocBolsaMerito)
					If Not value Then
						SetColumnValue(Columns.ColocaNCompromissoDocBolsaMerito, Nothing)
					Else If value And (Not columnValue.HasValue) Then
						SetColumnValue(Columns.ColocaNCompromissoDocBolsaMerito, CType(0,Boolean))
					End If
				End Set
			End Property
		  
		<XmlAttribute("CalculoMapa7ASenhasPorFolhaCofre")> _
		Public Property CalculoMapa7ASenhasPorFolhaCofre() As Boolean 
			Get
				' As with the other flags, a null column and a stored False both read False here.
				Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.CalculoMapa7ASenhasPorFolhaCofre)
				If Not columnValue.HasValue Then
					Return False
				Else
					Return columnValue
				End If
			End Get
			Set
				SetColumnValue(Columns.CalculoMapa7ASenhasPorFolhaCofre, value)
			End Set
		End Property	
			
		<XmlIgnore()> _
		    Public Property CalculoMapa7ASenhasPorFolhaCofreHasValue() As Boolean
				Get
					If GetColumnValue(Of Boolean?)(Columns.CalculoMapa7ASenhasPorFolhaCofre).HasValue Then
						Return True
					Else
						Return False
					End If
				End Get
				Set(ByVal value As Boolean)
					Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.CalculoMapa7ASenhasPorFolhaCofre)
					If Not value Then
						SetColumnValue(Columns.CalculoMapa7ASenhasPorFolhaCofre, Nothing)
					Else If value And (Not columnValue.HasValue) Then
						SetColumnValue(Columns.CalculoMapa7ASenhasPorFolhaCofre, CType(0,Boolean))
					End If
				End Set
			End Property
		  
		<XmlAttribute("NomeEscolaImpressao")> _
		Public Property NomeEscolaImpressao() As String 
			Get
				' Declared at 300 characters in the schema. The property itself neither trims nor
				' checks the string.
				Return GetColumnValue(Of String)(Columns.NomeEscolaImpressao)
			End Get
			Set
				SetColumnValue(Columns.NomeEscolaImpressao, value)
			End Set
		End Property
		  
		<XmlAttribute("CodEscolaMISI")> _
		Public Property CodEscolaMISI() As String 
			Get
				Return GetColumnValue(Of String)(Columns.CodEscolaMISI)
			End Get
			Set
				SetColumnValue(Columns.CodEscolaMISI, value)
			End Set
		End Property
		  
		<XmlAttribute("NomeTesoureiro")> _
		Public Property NomeTesoureiro() As String 
			Get
				Return GetColumnValue(Of String)(Columns.NomeTesoureiro)
			End Get
			Set
				SetColumnValue(Columns.NomeTesoureiro, value)
			End Set
		End Property
		  
		<XmlAttribute("DecretoLeiBolsaMerito")> _
		Public Property DecretoLeiBolsaMerito() As String 
			Get
				Return GetColumnValue(Of String)(Columns.DecretoLeiBolsaMerito)
			End Get
			Set
				SetColumnValue(Columns.DecretoLeiBolsaMerito, value)
			End Set
		End Property
		  
		<XmlAttribute("NIFEscola")> _
		Public Property NIFEscola() As String 
			Get
				' Returns the stored text as it is, because NIFEscola is an AnsiString column
				' rather than a numeric one.
				Return GetColumnValue(Of String)(Columns.NIFEscola)
			End Get
			Set
				SetColumnValue(Columns.NIFEscola, value)
			End Set
		End Property
		  
		<XmlAttribute("ImprimeDataRelatorios")> _
		Public Property ImprimeDataRelatorios() As Boolean 
			Get
				' Null reads as False. ImprimeDataRelatoriosHasValue gives the null state.
				Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.ImprimeDataRelatorios)
				If Not columnValue.HasValue Then
					Return False
				Else
					Return columnValue
				End If
			End Get
			Set
				SetColumnValue(Columns.ImprimeDataRelatorios, value)
			End Set
		End Property	
			
		<XmlIgnore()> _
		    Public Property ImprimeDataRelatoriosHasValue() As Boolean
				Get
					If GetColumnValue(Of Boolean?)(Columns.ImprimeDataRelatorios).HasValue Then
						Return True
					Else
						Return False
					End If
				End Get
				Set(ByVal value As Boolean)
					Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.ImprimeDataRelatorios)
					If Not value Then
						SetColumnValue(Columns.ImprimeDataRelatorios, Nothing)
					Else If value And (Not columnValue.HasValue) Then
						SetColumnValue(Columns.ImprimeDataRelatorios, CType(0,Boolean))
					End If
				End Set
			End Property
		  
		<XmlAttribute("NomeEscolaSedeAgrupamentoImpressao")> _
		Public Property NomeEscolaSedeAgrupamentoImpressao() As String 
			Get
				' NomeEscolaSedeAgrupamentoImpressao and NomeAgrupamentoImpressao are separate
				' 255-character columns, each with its own property; neither is derived from the
				' other.
				Return GetColumnValue(Of String)(Columns.NomeEscolaSedeAgrupamentoImpressao)
			End Get
			Set
				SetColumnValue(Columns.NomeEscolaSedeAgrupamentoImpressao, value)
			End Set
		End Property
		  
		<XmlAttribute("NomeAgrupamentoImpressao")> _
		Public Property NomeAgrupamentoImpressao() As String 
			Get
				Return GetColumnValue(Of String)(Columns.NomeAgrupamentoImpressao)
			End Get
			Set
				SetColumnValue(Columns.NomeAgrupamentoImpressao, value)
			End Set
		End Property
		  
		<XmlAttribute("BIEscola")> _
		Public Property BIEscola() As String 
			Get
				Return GetColumnValue(Of String)(Columns.BIEscola)
			End Get
			Set
				SetColumnValue(Columns.BIEscola, value)
			End Set
		End Property
		  
		<XmlAttribute("DiretorNaturalDe")> _
		Public Property DiretorNaturalDe() As String 
			Get
				Return GetColumnValue(Of String)(Columns.DiretorNaturalDe)
			End Get
			Set
				SetColumnValue(Columns.DiretorNaturalDe, value)
			End Set
		End Property
		  
		<XmlAttribute("DiretorConcelhoDe")> _
		Public Property DiretorConcelhoDe() As String 
			Get
				Return GetColumnValue(Of String)(Columns.DiretorConcelhoDe)
			End Get
			Set
				SetColumnValue(Columns.DiretorConcelhoDe, value)
			End Set
		End Property
		  
		<XmlAttribute("DiretorMorada")> _
		Public Property DiretorMorada() As String 
			Get
				Return GetColumnValue(Of String)(Columns.DiretorMorada)
			End Get
			Set
				SetColumnValue(Columns.DiretorMorada, value)
			End Set
		End Property
		  
		<XmlAttribute("DiretorBI")> _
		Public Property DiretorBI() As String 
			Get
				' The schema declares 15 characters for this column, the smallest string size in
				' the table, shared only with DiretorNIF.
				Return GetColumnValue(Of String)(Columns.DiretorBI)
			End Get
			Set
				SetColumnValue(Columns.DiretorBI, value)
			End Set
		End Property
		  
		<XmlAttribute("DiretorValidadeBI")> _
		Public Property DiretorValidadeBI() As DateTime 
			Get
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DiretorValidadeBI)
				If Not columnValue.HasValue Then
					' A null expiry date reads as 1 January 1900. DiretorValidadeBIHasValue
					' separates that from a stored date, and the same write-back rule as
					' DataDevolverComunicadoGALLEREX applies.
					Return New DateTime(1900, 1, 1)
				Else
					Return columnValue
				End If
			End Get
			Set
				SetColumnValue(Columns.DiretorValidadeBI, value)
			End Set
		End Property	
			
		<XmlIgnore()> _
		    Public Property DiretorValidadeBIHasValue() As Boolean
				Get
					' Reads through DateTime?, so this is True for any stored date, 1900-01-01
					' included, and False only for null.
					If GetColumnValue(Of DateTime?)(Columns.DiretorValidadeBI).HasValue Then
						Return True
					Else
						Return False
					End If
				End Get
				Set(ByVal value As Boolean)
					Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DiretorValidadeBI)
					If Not value Then
						' Setting False is the only way back to null for this date, because
						' DiretorValidadeBI's setter always writes a concrete DateTime.
						SetColumnValue(Columns.DiretorValidadeBI, Nothing)
					Else If value And (Not columnValue.HasValue) Then
						SetColumnValue(Columns.DiretorValidadeBI, New DateTime(1900, 1, 1))
					End If
				End Set
			End Property
		  
		<XmlAttribute("DiretorNIF")> _
		Public Property DiretorNIF() As String 
			Get
				Return GetColumnValue(Of String)(Columns.DiretorNIF)
			End Get
			Set
				SetColumnValue(Columns.DiretorNIF, value)
			End Set
		End Property
		  
		<XmlAttribute("EntradaManualProdutos")> _
		Public Property EntradaManualProdutos() As Boolean 
			Get
				Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.EntradaManualProdutos)
				If Not columnValue.HasValue Then
					Return False
				Else
					Return columnValue
				End If
			End Get
			Set
				' Writes True or False only. EntradaManualProdutosHasValue = False is what clears
				' the flag to null.
				SetColumnValue(Columns.EntradaManualProdutos, value)
			End Set
		End Property	
			
		<XmlIgnore()> _
		    Public Property EntradaManualProdutosHasValue() As Boolean
				Get
					' The read goes through Boolean?, so a stored False counts as a value here.
					If GetColumnValue(Of Boolean?)(Columns.EntradaManualProdutos).HasValue Then
						Return True
					Else
						Return False
					End If
				End Get
				Set(ByVal value As Boolean)
					Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.EntradaManualProdutos)
					If Not value Then
						SetColumnValue(Columns.EntradaManualProdutos, Nothing)
					Else If value And (Not columnValue.HasValue) Then
						SetColumnValue(Columns.EntradaManualProdutos, CType(0,Boolean))
					End If
				End Set
			End Property
		  
		<XmlAttribute("EnderecoE360")> _
		Public Property EnderecoE360() As String 
			Get
				Return GetColumnValue(Of String)(Columns.EnderecoE360)
			End Get
			Set
				SetColumnValue(Columns.EnderecoE360, value)
			End Set
		End Property
		  
		<XmlAttribute("LoginE360")> _
		Public Property LoginE360() As String 
			Get
				Return GetColumnValue(Of String)(Columns.LoginE360)
			End Get
			Set
				SetColumnValue(Columns.LoginE360, value)
			End Set
		End Property
		  
		<XmlAttribute("PasswordE360")> _
		Public Property PasswordE360() As String 
			Get
				Return GetColumnValue(Of String)(Columns.PasswordE360)
			End Get
			Set
				SetColumnValue(Columns.PasswordE360, value)
			End Set
		End Property
		  
		<XmlAttribute("WebServiceSigeMunicipio")> _
		Public Property WebServiceSigeMunicipio() As String 
			Get
				' The schema declares up to 200 characters for this column. Nothing returns the
				' same as a null column.
				Return GetColumnValue(Of String)(Columns.WebServiceSigeMunicipio)
			End Get
			Set
				SetColumnValue(Columns.WebServiceSigeMunicipio, value)
			End Set
		End Property
		  
		<XmlAttribute("NaoImportaEmentasSIGE")> _
		Public Property NaoImportaEmentasSIGE() As Boolean 
			Get
				' The last flag in the table, with the same null-as-False reading as the other
				' seven.
				Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.NaoImportaEmentasSIGE)
				If Not columnValue.HasValue Then
					Return False
				Else
					Return columnValue
				End If
			End Get
			Set
				SetColumnValue(Columns.NaoImportaEmentasSIGE, value)
			End Set
		End Property	
			
		<XmlIgnore()> _
		    Public Property NaoImportaEmentasSIGEHasValue() As Boolean
				Get
					If GetColumnValue(Of Boolean?)(Columns.NaoImportaEmentasSIGE).HasValue Then
						Return True
					Else
						Return False
					End If
				End Get
				Set(ByVal value As Boolean)
					Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.NaoImportaEmentasSIGE)
					If Not value Then
						SetColumnValue(Columns.NaoImportaEmentasSIGE, Nothing)
					Else If value And (Not columnValue.HasValue) Then
						' As in the other flag setters, this stores False, so the flag reads the
						' same as before but the column is no longer null.
						SetColumnValue(Columns.NaoImportaEmentasSIGE, CType(0,Boolean))
					End If
				End Set
			End Property
		
		#End Region
		
		#Region "ForeignKey Properties"
		
		#End Region	
		
		#Region "Objects"
		
		#End Region



        #Region "AddingAreasProtected"
		    ''' <summary>
		    ''' Pk_Configuracao is not a parameter because the column is auto-increment and the
		    ''' database assigns it. Value-typed arguments cannot carry null, so Fk_Escola, both
		    ''' dates, the price and every flag are always stored with a value. Only the String
		    ''' arguments can leave a column null, when passed Nothing.
		    ''' </summary>
		    Public Shared Sub Insert(ByVal varFk_Escola As Integer,ByVal varNomeResponsavelGallerex As String,ByVal varDataDevolverComunicadoGALLEREX As DateTime,ByVal varValorSenhaAlimentacao As Double,ByVal varUsaSige2 As Boolean,ByVal varUsaSige3 As Boolean,ByVal varReqSegurosPorAnoCivil As Boolean,ByVal varDescricaoDRE As String,ByVal varColocaNCompromissoDocBolsaMerito As Boolean,ByVal varCalculoMapa7ASenhasPorFolhaCofre As Boolean,ByVal varNomeEscolaImpressao As String,ByVal varCodEscolaMISI As String,ByVal varNomeTesoureiro As String,ByVal varDecretoLeiBolsaMerito As String,ByVal varNIFEscola As String,ByVal varImprimeDataRelatorios As Boolean,ByVal varNomeEscolaSedeAgrupamentoImpressao As String,ByVal varNomeAgrupamentoImpressao As String,ByVal varBIEscola As String,ByVal varDiretorNaturalDe As String,ByVal varDiretorConcelhoDe As String,ByVal varDiretorMorada As String,ByVal varDiretorBI As String,ByVal varDiretorValidadeBI As DateTime,ByVal varDiretorNIF As String,ByVal varEntradaManualProdutos As Boolean,ByVal varEnderecoE360 As String,ByVal varLoginE360 As String,ByVal varPasswordE360 As String,ByVal varWebServiceSigeMunicipio As String,ByVal varNaoImportaEmentasSIGE As Boolean)
			' New() applies SetDefaults and marks the item new, so Save below inserts a row. Every
			' column except the key is then overwritten from the arguments.
			Dim item As New Configuraco()
			
			' Each assignment goes through the property setter. An Fk_Escola argument of 0 is
			' therefore stored as 0, not as null.
			item.Fk_Escola = varFk_Escola
			
			item.NomeResponsavelGallerex = varNomeResponsavelGallerex
			
			' The date is stored exactly as passed. Passing 1900-01-01, the value the getter uses
			' for null, stores that date rather than null.
			item.DataDevolverComunicadoGALLEREX = varDataDevolverComunicadoGALLEREX
			
			item.ValorSenhaAlimentacao = varValorSenhaAlimentacao
			
			' Every flag argument is stored as True or False, so Insert never leaves any of the
			' eight flags null.
			item.UsaSige2 = varUsaSige2
			
			item.UsaSige3 = varUsaSige3
			
			item.ReqSegurosPorAnoCivil = varReqSegurosPorAnoCivil
			
			' String arguments pass through unchanged: Nothing stores null and an empty string
			' stores an empty string.
			item.DescricaoDRE = varDescricaoDRE
			
			item.ColocaNCompromissoDocBolsaMerito = varColocaNCompromissoDocBolsaMerito
			
			item.CalculoMapa7ASenhasPorFolhaCofre = varCalculoMapa7ASenhasPorFolhaCofre
			
			item.NomeEscolaImpressao = varNomeEscolaImpressao
			
			item.CodEscolaMISI = varCodEscolaMISI
			
			item.NomeTesoureiro = varNomeTesoureiro
			
			item.DecretoLeiBolsaMerito = varDecretoLeiBolsaMerito
			
			item.NIFEscola = varNIFEscola
			
			item.ImprimeDataRelatorios = varImprimeDataRelatorios
			
			item.NomeEscolaSedeAgrupamentoImpressao = varNomeEscolaSedeAgrupamentoImpressao
			
			item.NomeAgrupamentoImpressao = varNomeAgrupamentoImpressao
			
			item.BIEscola = varBIEscola
			
			item.DiretorNaturalDe = varDiretorNaturalDe
			
			item.DiretorConcelhoDe = varDiretorConcelhoDe
			
			item.DiretorMorada = varDiretorMorada
			
			item.DiretorBI = varDiretorBI
			
			item.DiretorValidadeBI = varDiretorValidadeBI
			
			item.DiretorNIF = varDiretorNIF
			
			item.EntradaManualProdutos = varEntradaManualProdutos
			
			item.EnderecoE360 = varEnderecoE360
			
			item.LoginE360 = varLoginE360
			
			item.PasswordE360 = varPasswordE360
			
			item.WebServiceSigeMunicipio = varWebServiceSigeMunicipio
			
			' After this last assignment every column except PK_Configuracao has been written from
			' the arguments. Their order does not affect the saved row.
			item.NaoImportaEmentasSIGE = varNaoImportaEmentasSIGE
		
			
			' HttpContext.Current is Nothing outside an ASP.NET request, such as on a background
			' thread or in a test. In that case the user name handed to Save comes from the thread
			' principal; inside a request it comes from the request's user.
			If System.Web.HttpContext.Current Is Nothing Then
                ' Thread.CurrentPrincipal is read only on this branch, so inside a request the
                ' thread principal plays no part in the name passed to Save.
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            Else
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            End If
		End Sub
	
		''' <summary>
		''' Takes the same arguments as Insert, in the same order, with varPk_Configuracao added in
		''' front to name the row to overwrite.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_Configuracao As Integer,ByVal varFk_Escola As Integer,ByVal varNomeResponsavelGallerex As String,ByVal varDataDevolverComunicadoGALLEREX As DateTime,ByVal varValorSenhaAlimentacao As Double,ByVal varUsaSige2 As Boolean,ByVal varUsaSige3 As Boolean,ByVal varReqSegurosPorAnoCivil As Boolean,ByVal varDescricaoDRE As String,ByVal varColocaNCompromissoDocBolsaMerito As Boolean,ByVal varCalculoMapa7ASenhasPorFolhaCofre As Boolean,ByVal varNomeEscolaImpressao As String,ByVal varCodEscolaMISI As String,ByVal varNomeTesoureiro As String,ByVal varDecretoLeiBolsaMerito As String,ByVal varNIFEscola As String,ByVal varImprimeDataRelatorios As Boolean,ByVal varNomeEscolaSedeAgrupamentoImpressao As String,ByVal varNomeAgrupamentoImpressao As String,ByVal varBIEscola As String,ByVal varDiretorNaturalDe As String,ByVal varDiretorConcelhoDe As String,ByVal varDiretorMorada As String,ByVal varDiretorBI As String,ByVal varDiretorValidadeBI As DateTime,ByVal varDiretorNIF As String,ByVal varEntradaManualProdutos As Boolean,ByVal varEnderecoE360 As String,ByVal varLoginE360 As String,ByVal varPasswordE360 As String,ByVal varWebServiceSigeMunicipio As String,ByVal varNaoImportaEmentasSIGE As Boolean)
			' Every column is written from the arguments and the row is never read first, so a
			' column that should not change must be passed its current value. Value-typed
			' arguments cannot carry null, so this method cannot clear Fk_Escola, the two dates,
			' the price or any flag.
			Dim item As New Configuraco()
			
				' Example: Update(5, ...) sets PK_Configuracao to 5 here. With IsNew cleared
				' below, Save then writes the other 31 arguments over the row whose key is 5.
				item.Pk_Configuracao = varPk_Configuracao
			
				item.Fk_Escola = varFk_Escola
			
				item.NomeResponsavelGallerex = varNomeResponsavelGallerex
			
				item.DataDevolverComunicadoGALLEREX = varDataDevolverComunicadoGALLEREX
			
				' A price of 0 here is stored as 0.0. This method has no way to put the price back
				' to null.
				item.ValorSenhaAlimentacao = varValorSenhaAlimentacao
			
				item.UsaSige2 = varUsaSige2
			
				item.UsaSige3 = varUsaSige3
			
				item.ReqSegurosPorAnoCivil = varReqSegurosPorAnoCivil
			
				item.DescricaoDRE = varDescricaoDRE
			
				item.ColocaNCompromissoDocBolsaMerito = varColocaNCompromissoDocBolsaMerito
			
				item.CalculoMapa7ASenhasPorFolhaCofre = varCalculoMapa7ASenhasPorFolhaCofre
			
				item.NomeEscolaImpressao = varNomeEscolaImpressao
			
				item.CodEscolaMISI = varCodEscolaMISI
			
				item.NomeTesoureiro = varNomeTesoureiro
			
				item.DecretoLeiBolsaMerito = varDecretoLeiBolsaMerito
			
				item.NIFEscola = varNIFEscola
			
				item.ImprimeDataRelatorios = varImprimeDataRelatorios
			
				item.NomeEscolaSedeAgrupamentoImpressao = varNomeEscolaSedeAgrupamentoImpressao
			
				item.NomeAgrupamentoImpressao = varNomeAgrupamentoImpressao
			
				item.BIEscola = varBIEscola
			
				item.DiretorNaturalDe = varDiretorNaturalDe
			
				item.DiretorConcelhoDe = varDiretorConcelhoDe
			
				item.DiretorMorada = varDiretorMorada
			
				item.DiretorBI = varDiretorBI
			
				item.DiretorValidadeBI = varDiretorValidadeBI
			
				item.DiretorNIF = varDiretorNIF
			
				item.EntradaManualProdutos = varEntradaManualProdutos
			
				item.EnderecoE360 = varEnderecoE360
			
				item.LoginE360 = varLoginE360
			
				item.PasswordE360 = varPasswordE360
			
				item.WebServiceSigeMunicipio = varWebServiceSigeMunicipio
			
				' After this line all 32 columns, key included, are set from the arguments, so the
				' saved row matches what was passed, column for column.
				item.NaoImportaEmentasSIGE = varNaoImportaEmentasSIGE
			
			' The item came from the parameterless constructor, which marks it new. Clearing IsNew
			' makes Save treat it as an existing row matched on Pk_Configuracao instead of
			' inserting another one.
			item.IsNew = False
			
			' Same user-name rule as in Insert: the thread principal outside a request, the
			' request's user inside one.
			If System.Web.HttpContext.Current Is Nothing Then
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            Else
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            End If
		End Sub
    #End Region


		#Region "Columns Struct"
		''' <summary>
		''' These indexes follow the Add order in GetTableSchema. For example, DescricaoDRE is the
		''' ninth column added, so it sits at index 8.
		''' </summary>
		Public Shared ReadOnly Property Pk_ConfiguracaoColumn() As TableSchema.TableColumn
			Get
				' Example: PK_Configuracao is added first, so this returns index 0. The
				' TableColumn returned carries the settings from GetTableSchema, such as
				' AutoIncrement True. Going through Schema builds the schema first if needed.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property NomeResponsavelGallerexColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataDevolverComunicadoGALLEREXColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorSenhaAlimentacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property UsaSige2Column() As TableSchema.TableColumn
			Get
				' UsaSige2 is the sixth Add in GetTableSchema, so it sits at index 5.
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property UsaSige3Column() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property ReqSegurosPorAnoCivilColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property DescricaoDREColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property ColocaNCompromissoDocBolsaMeritoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property CalculoMapa7ASenhasPorFolhaCofreColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property NomeEscolaImpressaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property CodEscolaMISIColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property NomeTesoureiroColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property DecretoLeiBolsaMeritoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property NIFEscolaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property ImprimeDataRelatoriosColumn() As TableSchema.TableColumn
			Get
				' ImprimeDataRelatorios is the seventeenth Add, so it sits at index 16.
				Return Schema.Columns(16)
			End Get
		End Property
		
		Public Shared ReadOnly Property NomeEscolaSedeAgrupamentoImpressaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		Public Shared ReadOnly Property NomeAgrupamentoImpressaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property
		
		Public Shared ReadOnly Property BIEscolaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property
		
		Public Shared ReadOnly Property DiretorNaturalDeColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get
		End Property
		
		Public Shared ReadOnly Property DiretorConcelhoDeColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(21)
			End Get
		End Property
		
		Public Shared ReadOnly Property DiretorMoradaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(22)
			End Get
		End Property
		
		Public Shared ReadOnly Property DiretorBIColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(23)
			End Get
		End Property
		
		Public Shared ReadOnly Property DiretorValidadeBIColumn() As TableSchema.TableColumn
			Get
				' DiretorValidadeBI is the twenty-fifth Add, so it sits at index 24.
				Return Schema.Columns(24)
			End Get
		End Property
		
		Public Shared ReadOnly Property DiretorNIFColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(25)
			End Get
		End Property
		
		Public Shared ReadOnly Property EntradaManualProdutosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(26)
			End Get
		End Property
		
		Public Shared ReadOnly Property EnderecoE360Column() As TableSchema.TableColumn
			Get
				Return Schema.Columns(27)
			End Get
		End Property
		
		Public Shared ReadOnly Property LoginE360Column() As TableSchema.TableColumn
			Get
				Return Schema.Columns(28)
			End Get
		End Property
		
		Public Shared ReadOnly Property PasswordE360Column() As TableSchema.TableColumn
			Get
				' PasswordE360 is the thirtieth Add, so it sits at index 29.
				Return Schema.Columns(29)
			End Get
		End Property
		
		Public Shared ReadOnly Property WebServiceSigeMunicipioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(30)
			End Get
		End Property
		
		Public Shared ReadOnly Property NaoImportaEmentasSIGEColumn() As TableSchema.TableColumn
			Get
				' The highest index, 31, belongs to the last column added. A new column appended
				' in GetTableSchema would take index 32.
				Return Schema.Columns(31)
			End Get
		End Property
		
		#End Region	
		
		#Region "Columns Struct"
		''' <summary>
		''' These are the database column names used by GetColumnValue, SetColumnValue and
		''' LoadByParam. The key is spelled "PK_Configuracao" with an upper-case PK, unlike the
		''' property name Pk_Configuracao.
		''' </summary>
		Public Structure Columns
			 ''' <summary>
			 ''' A Visual Basic Structure must declare at least one instance member. Every name
			 ''' below is Shared, so this field is what lets the Structure compile.
			 ''' </summary>
			 Public x As Integer
			    
			 ''' <summary>
			 ''' Property getters and setters pass these strings to GetColumnValue and
			 ''' SetColumnValue, so each must equal a ColumnName set in GetTableSchema. Renaming a
			 ''' database column means changing both places together.
			 ''' </summary>
			 Public Shared Pk_Configuracao As String = "PK_Configuracao"
			 ''' <summary>
			 ''' FK_Escola is spelled with an upper-case FK, like the key, while the property is
			 ''' named Fk_Escola.
			 ''' </summary>
			 Public Shared Fk_Escola As String = "FK_Escola"
			 Public Shared NomeResponsavelGallerex As String = "NomeResponsavelGallerex"
			 ''' <summary>
			 ''' Here the string and the property share the upper-case GALLEREX suffix, so the two
			 ''' names match exactly.
			 ''' </summary>
			 Public Shared DataDevolverComunicadoGALLEREX As String = "DataDevolverComunicadoGALLEREX"
			 Public Shared ValorSenhaAlimentacao As String = "ValorSenhaAlimentacao"
			 Public Shared UsaSige2 As String = "UsaSige2"
			 Public Shared UsaSige3 As String = "UsaSige3"
			 Public Shared ReqSegurosPorAnoCivil As String = "ReqSegurosPorAnoCivil"
			 Public Shared DescricaoDRE As String = "DescricaoDRE"
			 Public Shared ColocaNCompromissoDocBolsaMerito As String = "ColocaNCompromissoDocBolsaMerito"
			 Public Shared CalculoMapa7ASenhasPorFolhaCofre As String = "CalculoMapa7ASenhasPorFolhaCofre"
			 Public Shared NomeEscolaImpressao As String = "NomeEscolaImpressao"
			 Public Shared CodEscolaMISI As String = "CodEscolaMISI"
			 Public Shared NomeTesoureiro As String = "NomeTesoureiro"
			 Public Shared DecretoLeiBolsaMerito As String = "DecretoLeiBolsaMerito"
			 Public Shared NIFEscola As String = "NIFEscola"
			 Public Shared ImprimeDataRelatorios As String = "ImprimeDataRelatorios"
			 Public Shared NomeEscolaSedeAgrupamentoImpressao As String = "NomeEscolaSedeAgrupamentoImpressao"
			 Public Shared NomeAgrupamentoImpressao As String = "NomeAgrupamentoImpressao"
			 Public Shared BIEscola As String = "BIEscola"
			 Public Shared DiretorNaturalDe As String = "DiretorNaturalDe"
			 Public Shared DiretorConcelhoDe As String = "DiretorConcelhoDe"
			 Public Shared DiretorMorada As String = "DiretorMorada"
			 Public Shared DiretorBI As String = "DiretorBI"
			 Public Shared DiretorValidadeBI As String = "DiretorValidadeBI"
			 Public Shared DiretorNIF As String = "DiretorNIF"
			 Public Shared EntradaManualProdutos As String = "EntradaManualProdutos"
			 Public Shared EnderecoE360 As String = "EnderecoE360"
			 Public Shared LoginE360 As String = "LoginE360"
			 Public Shared PasswordE360 As String = "PasswordE360"
			 Public Shared WebServiceSigeMunicipio As String = "WebServiceSigeMunicipio"
			 ''' <summary>
			 ''' The last name, matching the last column added in GetTableSchema.
			 ''' </summary>
			 Public Shared NaoImportaEmentasSIGE As String = "NaoImportaEmentasSIGE"
						
		End Structure
		#End Region	
	End Class
End Namespace
