' Maps rows of the dbo.FicheiroADMValores table to objects through SubSonic's ActiveRecord base,
' with one instance holding one row's 33 column values keyed by column name. The shared schema is
' built once, on first use, by GetTableSchema. It is then stored in BaseSchema and registered with
' the data provider. The constructors, Schema, CreateQuery and the typed column accessors all go
' through it, so it must exist before any read or write. Value properties read and write the base
' column store through the names in the Columns structure. Each nullable value-typed column has a
' HasValue companion, because its getter turns a null into 0, False or 1 January 1900. The shared
' Insert and Update methods fill a fresh instance from positional arguments and save it under the
' current user's name.
Option Strict On
Option Explicit On

Imports SubSonic
Imports SubSonic.Utilities
Imports System
Imports System.Data
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' ActiveRecord class which wraps the FicheiroADMValores table.
''' </summary>
<Serializable()> _
Public Class FicheiroADMValore
	Inherits ActiveRecord(Of FicheiroADMValore)
#Region ".ctors and Default Settings"	
	
	''' <summary>
	''' Creates an unsaved record. SetSQLProps runs first so the shared schema exists before code
	''' defaults are applied. MarkNew then flags the record as new, so a later Save goes down the
	''' insert path rather than the update path.
	''' </summary>
	Public Sub New()
		SetSQLProps()
		InitSetDefaults()
		MarkNew()
	End Sub
	
	''' <summary>
	''' With useDatabaseDefaults True, ForceDefaults is called instead of SetDefaults. With False,
	''' neither is called, so no column gets any default before MarkNew flags the record as new.
	''' This is the only constructor that skips InitSetDefaults.
	''' </summary>
	Public Sub New(useDatabaseDefaults As Boolean)
		SetSQLProps()
		If useDatabaseDefaults Then
			ForceDefaults()
		End If
		MarkNew()		
	End Sub
	
	''' <summary>
	''' Thin wrapper around the base SetDefaults. The parameterless, key and column-value
	''' constructors call it, but the Boolean constructor does not.
	''' </summary>
	Private Sub InitSetDefaults()
		SetDefaults()
	End Sub
	
	''' <summary>
	''' Loads an existing row by its primary key value after code defaults are applied. Unlike the
	''' first two constructors it does not call MarkNew, so whether the record counts as new or
	''' loaded is left to the base LoadByKey.
	''' </summary>
	Public Sub New(keyID As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
	End Sub
	
	''' <summary>
	''' Loads the row whose column columnName equals columnValue. columnName is compared against the
	''' database spelling held in Columns, for example Columns.Nif, which holds NIF, not the
	''' property name Nif.
	''' </summary>
	Public Sub New(columnName As String, columnValue As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName, columnValue)
	End Sub
	
	''' <summary>
	''' Shared and protected so that the constructors and the Schema property can reach the schema
	''' before any instance state exists. Calling it again is harmless, because GetTableSchema does
	''' nothing once the base reports the schema as initialized.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
    End Sub
	
#End Region

#Region "Schema Accessor"

	''' <summary>
	''' Lazily builds the schema on first access. Every typed column accessor and CreateQuery reads
	''' through here, so they work even when no instance of the class has been constructed yet.
	''' </summary>
	Public Shared ReadOnly Property Schema() As TableSchema.Table
		Get
			' BaseSchema is shared state on the generic base, and it is assigned only at the end
			' of GetTableSchema.
			If BaseSchema Is Nothing Then
				SetSQLProps()
			End If
			Return BaseSchema
		End Get
	End Property
	
	''' <summary>
	''' Declares every column in the table's order and publishes the finished table. The Add order
	''' fixes the position each typed column accessor reads, from 0 for PK_FicheiroADMValor to 32
	''' for AlteracaoManual. Adding, removing or moving a column therefore means updating those
	''' indexes and the Columns structure together.
	''' </summary>
	Private Shared Sub GetTableSchema() 
		' The whole build runs only while the base reports no initialized schema. Later calls skip
		' straight to the end.
		If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schema As TableSchema.Table = New TableSchema.Table("FicheiroADMValores", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
			' The table is bound to the named provider when it is created above. The registration
			' after the column list uses the same provider name, and the two must stay identical.
			schema.Columns = New TableSchema.TableColumnCollection()
			schema.SchemaName = "dbo"
			' Identity primary key. AutoIncrement marks the value as one the database assigns on
			' insert, which is why Insert takes no key argument.
			Dim colvarPkFicheiroADMValor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarPkFicheiroADMValor.ColumnName = "PK_FicheiroADMValor"
			colvarPkFicheiroADMValor.DataType = DbType.Int32
			' Every non-string column carries MaxLength 0. Only the AnsiString columns declare a
			' width: 255, 50 or 250 characters.
			colvarPkFicheiroADMValor.MaxLength = 0
			colvarPkFicheiroADMValor.AutoIncrement = True
			colvarPkFicheiroADMValor.IsNullable = False
			colvarPkFicheiroADMValor.IsPrimaryKey = True
			colvarPkFicheiroADMValor.IsForeignKey = False
			colvarPkFicheiroADMValor.IsReadOnly = False
			
            schema.Columns.Add(colvarPkFicheiroADMValor)
			
			' FK_FicheiroADM, FK_Vencimento and FK_Pessoal hold Int32 keys but are declared with
			' IsForeignKey False, and the foreign-key regions later in the class are empty.
			Dim colvarFkFicheiroADM As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFkFicheiroADM.ColumnName = "FK_FicheiroADM"
			colvarFkFicheiroADM.DataType = DbType.Int32
			colvarFkFicheiroADM.MaxLength = 0
			colvarFkFicheiroADM.AutoIncrement = False
			colvarFkFicheiroADM.IsNullable = True
			colvarFkFicheiroADM.IsPrimaryKey = False
			colvarFkFicheiroADM.IsForeignKey = False
			colvarFkFicheiroADM.IsReadOnly = False
			
            schema.Columns.Add(colvarFkFicheiroADM)
			
			' Second of the three Int32 key columns, and nullable like the other two.
			Dim colvarFkVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFkVencimento.ColumnName = "FK_Vencimento"
			colvarFkVencimento.DataType = DbType.Int32
			colvarFkVencimento.MaxLength = 0
			colvarFkVencimento.AutoIncrement = False
			colvarFkVencimento.IsNullable = True
			colvarFkVencimento.IsPrimaryKey = False
			colvarFkVencimento.IsForeignKey = False
			colvarFkVencimento.IsReadOnly = False
			
            schema.Columns.Add(colvarFkVencimento)
			
			' Third Int32 key column. Like the other two it is nullable, and its property reads
			' null as 0.
			Dim colvarFkPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFkPessoal.ColumnName = "FK_Pessoal"
			colvarFkPessoal.DataType = DbType.Int32
			colvarFkPessoal.MaxLength = 0
			colvarFkPessoal.AutoIncrement = False
			colvarFkPessoal.IsNullable = True
			colvarFkPessoal.IsPrimaryKey = False
			colvarFkPessoal.IsForeignKey = False
			colvarFkPessoal.IsReadOnly = False
			
            schema.Columns.Add(colvarFkPessoal)
			
			' AnsiString is the non-Unicode text type. This is the only text column declared with
			' a 255-character width.
			Dim colvarNomeBeneficiario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNomeBeneficiario.ColumnName = "NomeBeneficiario"
			colvarNomeBeneficiario.DataType = DbType.AnsiString
			colvarNomeBeneficiario.MaxLength = 255
			colvarNomeBeneficiario.AutoIncrement = False
			colvarNomeBeneficiario.IsNullable = True
			colvarNomeBeneficiario.IsPrimaryKey = False
			colvarNomeBeneficiario.IsForeignKey = False
			colvarNomeBeneficiario.IsReadOnly = False
			
            schema.Columns.Add(colvarNomeBeneficiario)
			
			' Int32 column that is nullable, so its property needs a HasValue companion to tell
			' null apart from 0.
			Dim colvarNumeroProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNumeroProcesso.ColumnName = "NumeroProcesso"
			colvarNumeroProcesso.DataType = DbType.Int32
			colvarNumeroProcesso.MaxLength = 0
			colvarNumeroProcesso.AutoIncrement = False
			colvarNumeroProcesso.IsNullable = True
			colvarNumeroProcesso.IsPrimaryKey = False
			colvarNumeroProcesso.IsForeignKey = False
			colvarNumeroProcesso.IsReadOnly = False
			
            schema.Columns.Add(colvarNumeroProcesso)
			
			' NIF, NUB, NCGA and NISS are all stored as 50-character AnsiString text, not as
			' numbers, so leading zeros and separators in them are kept exactly as given.
			Dim colvarNif As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNif.ColumnName = "NIF"
			colvarNif.DataType = DbType.AnsiString
			colvarNif.MaxLength = 50
			colvarNif.AutoIncrement = False
			colvarNif.IsNullable = True
			colvarNif.IsPrimaryKey = False
			colvarNif.IsForeignKey = False
			colvarNif.IsReadOnly = False
			
            schema.Columns.Add(colvarNif)
			
			Dim colvarNub As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNub.ColumnName = "NUB"
			colvarNub.DataType = DbType.AnsiString
			colvarNub.MaxLength = 50
			colvarNub.AutoIncrement = False
			colvarNub.IsNullable = True
			colvarNub.IsPrimaryKey = False
			colvarNub.IsForeignKey = False
			colvarNub.IsReadOnly = False
			
            schema.Columns.Add(colvarNub)
			
			Dim colvarNcga As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNcga.ColumnName = "NCGA"
			colvarNcga.DataType = DbType.AnsiString
			colvarNcga.MaxLength = 50
			colvarNcga.AutoIncrement = False
			colvarNcga.IsNullable = True
			colvarNcga.IsPrimaryKey = False
			colvarNcga.IsForeignKey = False
			colvarNcga.IsReadOnly = False
			
            schema.Columns.Add(colvarNcga)
			
			Dim colvarNiss As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNiss.ColumnName = "NISS"
			colvarNiss.DataType = DbType.AnsiString
			colvarNiss.MaxLength = 50
			colvarNiss.AutoIncrement = False
			colvarNiss.IsNullable = True
			colvarNiss.IsPrimaryKey = False
			colvarNiss.IsForeignKey = False
			colvarNiss.IsReadOnly = False
			
            schema.Columns.Add(colvarNiss)
			
			' AnoMesReceita and AnoMesReporte are free text of up to 50 characters. Nothing in
			' this class parses them or checks their format.
			Dim colvarAnoMesReceita As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAnoMesReceita.ColumnName = "AnoMesReceita"
			colvarAnoMesReceita.DataType = DbType.AnsiString
			colvarAnoMesReceita.MaxLength = 50
			colvarAnoMesReceita.AutoIncrement = False
			colvarAnoMesReceita.IsNullable = True
			colvarAnoMesReceita.IsPrimaryKey = False
			colvarAnoMesReceita.IsForeignKey = False
			colvarAnoMesReceita.IsReadOnly = False
			
            schema.Columns.Add(colvarAnoMesReceita)
			
			' TipoMovimento and TipoTransferencia are nullable Int32 codes. The meaning of each
			' code is not defined in this class.
			Dim colvarTipoMovimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarTipoMovimento.ColumnName = "TipoMovimento"
			colvarTipoMovimento.DataType = DbType.Int32
			colvarTipoMovimento.MaxLength = 0
			colvarTipoMovimento.AutoIncrement = False
			colvarTipoMovimento.IsNullable = True
			colvarTipoMovimento.IsPrimaryKey = False
			colvarTipoMovimento.IsForeignKey = False
			colvarTipoMovimento.IsReadOnly = False
			
            schema.Columns.Add(colvarTipoMovimento)
			
			Dim colvarAnoMesReporte As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAnoMesReporte.ColumnName = "AnoMesReporte"
			colvarAnoMesReporte.DataType = DbType.AnsiString
			colvarAnoMesReporte.MaxLength = 50
			colvarAnoMesReporte.AutoIncrement = False
			colvarAnoMesReporte.IsNullable = True
			colvarAnoMesReporte.IsPrimaryKey = False
			colvarAnoMesReporte.IsForeignKey = False
			colvarAnoMesReporte.IsReadOnly = False
			
            schema.Columns.Add(colvarAnoMesReporte)
			
			Dim colvarTipoTransferencia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarTipoTransferencia.ColumnName = "TipoTransferencia"
			colvarTipoTransferencia.DataType = DbType.Int32
			colvarTipoTransferencia.MaxLength = 0
			colvarTipoTransferencia.AutoIncrement = False
			colvarTipoTransferencia.IsNullable = True
			colvarTipoTransferencia.IsPrimaryKey = False
			colvarTipoTransferencia.IsForeignKey = False
			colvarTipoTransferencia.IsReadOnly = False
			
            schema.Columns.Add(colvarTipoTransferencia)
			
			Dim colvarNIPCTransferencia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNIPCTransferencia.ColumnName = "NIPCTransferencia"
			colvarNIPCTransferencia.DataType = DbType.AnsiString
			colvarNIPCTransferencia.MaxLength = 50
			colvarNIPCTransferencia.AutoIncrement = False
			colvarNIPCTransferencia.IsNullable = True
			colvarNIPCTransferencia.IsPrimaryKey = False
			colvarNIPCTransferencia.IsForeignKey = False
			colvarNIPCTransferencia.IsReadOnly = False
			
            schema.Columns.Add(colvarNIPCTransferencia)
			
			' Nullable DateTime column. Its property getter substitutes 1 January 1900 when the
			' stored value is null.
			Dim colvarDataTransferencia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDataTransferencia.ColumnName = "DataTransferencia"
			colvarDataTransferencia.DataType = DbType.DateTime
			colvarDataTransferencia.MaxLength = 0
			colvarDataTransferencia.AutoIncrement = False
			colvarDataTransferencia.IsNullable = True
			colvarDataTransferencia.IsPrimaryKey = False
			colvarDataTransferencia.IsForeignKey = False
			colvarDataTransferencia.IsReadOnly = False
			
            schema.Columns.Add(colvarDataTransferencia)
			
			' Remuneracao111Valor, 123, 242 and Remuneracao, the four Desconto columns, and
			' TaxaFuncionario are all nullable Double. Nothing in this class computes or checks
			' any relation between the totals and their numbered parts.
			Dim colvarRemuneracao111Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarRemuneracao111Valor.ColumnName = "Remuneracao111Valor"
			colvarRemuneracao111Valor.DataType = DbType.Double
			colvarRemuneracao111Valor.MaxLength = 0
			colvarRemuneracao111Valor.AutoIncrement = False
			colvarRemuneracao111Valor.IsNullable = True
			colvarRemuneracao111Valor.IsPrimaryKey = False
			colvarRemuneracao111Valor.IsForeignKey = False
			colvarRemuneracao111Valor.IsReadOnly = False
			
            schema.Columns.Add(colvarRemuneracao111Valor)
			
			Dim colvarRemuneracao123Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarRemuneracao123Valor.ColumnName = "Remuneracao123Valor"
			colvarRemuneracao123Valor.DataType = DbType.Double
			colvarRemuneracao123Valor.MaxLength = 0
			colvarRemuneracao123Valor.AutoIncrement = False
			colvarRemuneracao123Valor.IsNullable = True
			colvarRemuneracao123Valor.IsPrimaryKey = False
			colvarRemuneracao123Valor.IsForeignKey = False
			colvarRemuneracao123Valor.IsReadOnly = False
			
            schema.Columns.Add(colvarRemuneracao123Valor)
			
			Dim colvarRemuneracao242Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarRemuneracao242Valor.ColumnName = "Remuneracao242Valor"
			colvarRemuneracao242Valor.DataType = DbType.Double
			colvarRemuneracao242Valor.MaxLength = 0
			colvarRemuneracao242Valor.AutoIncrement = False
			colvarRemuneracao242Valor.IsNullable = True
			colvarRemuneracao242Valor.IsPrimaryKey = False
			colvarRemuneracao242Valor.IsForeignKey = False
			colvarRemuneracao242Valor.IsReadOnly = False
			
            schema.Columns.Add(colvarRemuneracao242Valor)
			
			Dim colvarRemuneracao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarRemuneracao.ColumnName = "Remuneracao"
			colvarRemuneracao.DataType = DbType.Double
			colvarRemuneracao.MaxLength = 0
			colvarRemuneracao.AutoIncrement = False
			colvarRemuneracao.IsNullable = True
			colvarRemuneracao.IsPrimaryKey = False
			colvarRemuneracao.IsForeignKey = False
			colvarRemuneracao.IsReadOnly = False
			
            schema.Columns.Add(colvarRemuneracao)
			
			Dim colvarDesconto111Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDesconto111Valor.ColumnName = "Desconto111Valor"
			colvarDesconto111Valor.DataType = DbType.Double
			colvarDesconto111Valor.MaxLength = 0
			colvarDesconto111Valor.AutoIncrement = False
			colvarDesconto111Valor.IsNullable = True
			colvarDesconto111Valor.IsPrimaryKey = False
			colvarDesconto111Valor.IsForeignKey = False
			colvarDesconto111Valor.IsReadOnly = False
			
            schema.Columns.Add(colvarDesconto111Valor)
			
			Dim colvarDesconto123Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDesconto123Valor.ColumnName = "Desconto123Valor"
			colvarDesconto123Valor.DataType = DbType.Double
			colvarDesconto123Valor.MaxLength = 0
			colvarDesconto123Valor.AutoIncrement = False
			colvarDesconto123Valor.IsNullable = True
			colvarDesconto123Valor.IsPrimaryKey = False
			colvarDesconto123Valor.IsForeignKey = False
			colvarDesconto123Valor.IsReadOnly = False
			
            schema.Columns.Add(colvarDesconto123Valor)
			
			Dim colvarDesconto242Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDesconto242Valor.ColumnName = "Desconto242Valor"
			colvarDesconto242Valor.DataType = DbType.Double
			colvarDesconto242Valor.MaxLength = 0
			colvarDesconto242Valor.AutoIncrement = False
			colvarDesconto242Valor.IsNullable = True
			colvarDesconto242Valor.IsPrimaryKey = False
			colvarDesconto242Valor.IsForeignKey = False
			colvarDesconto242Valor.IsReadOnly = False
			
            schema.Columns.Add(colvarDesconto242Valor)
			
			Dim colvarDesconto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDesconto.ColumnName = "Desconto"
			colvarDesconto.DataType = DbType.Double
			colvarDesconto.MaxLength = 0
			colvarDesconto.AutoIncrement = False
			colvarDesconto.IsNullable = True
			colvarDesconto.IsPrimaryKey = False
			colvarDesconto.IsForeignKey = False
			colvarDesconto.IsReadOnly = False
			
            schema.Columns.Add(colvarDesconto)
			
			Dim colvarTaxaFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarTaxaFuncionario.ColumnName = "TaxaFuncionario"
			colvarTaxaFuncionario.DataType = DbType.Double
			colvarTaxaFuncionario.MaxLength = 0
			colvarTaxaFuncionario.AutoIncrement = False
			colvarTaxaFuncionario.IsNullable = True
			colvarTaxaFuncionario.IsPrimaryKey = False
			colvarTaxaFuncionario.IsForeignKey = False
			colvarTaxaFuncionario.IsReadOnly = False
			
            schema.Columns.Add(colvarTaxaFuncionario)
			
			' RegistoManual and AlteracaoManual are nullable Boolean columns whose getters read
			' null as False.
			Dim colvarRegistoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarRegistoManual.ColumnName = "RegistoManual"
			colvarRegistoManual.DataType = DbType.Boolean
			colvarRegistoManual.MaxLength = 0
			colvarRegistoManual.AutoIncrement = False
			colvarRegistoManual.IsNullable = True
			colvarRegistoManual.IsPrimaryKey = False
			colvarRegistoManual.IsForeignKey = False
			colvarRegistoManual.IsReadOnly = False
			
            schema.Columns.Add(colvarRegistoManual)
			
			' Audit columns: CreatedOn, ModifiedOn and DeletedOn are nullable DateTime, and the
			' three matching By columns are 250-character text. Insert and Update write all six
			' like any other column.
			Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCreatedOn.ColumnName = "CreatedOn"
			colvarCreatedOn.DataType = DbType.DateTime
			colvarCreatedOn.MaxLength = 0
			colvarCreatedOn.AutoIncrement = False
			colvarCreatedOn.IsNullable = True
			colvarCreatedOn.IsPrimaryKey = False
			colvarCreatedOn.IsForeignKey = False
			colvarCreatedOn.IsReadOnly = False
			
            schema.Columns.Add(colvarCreatedOn)
			
			Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCreatedBy.ColumnName = "CreatedBy"
			colvarCreatedBy.DataType = DbType.AnsiString
			colvarCreatedBy.MaxLength = 250
			colvarCreatedBy.AutoIncrement = False
			colvarCreatedBy.IsNullable = True
			colvarCreatedBy.IsPrimaryKey = False
			colvarCreatedBy.IsForeignKey = False
			colvarCreatedBy.IsReadOnly = False
			
            schema.Columns.Add(colvarCreatedBy)
			
			Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarModifiedOn.ColumnName = "ModifiedOn"
			colvarModifiedOn.DataType = DbType.DateTime
			colvarModifiedOn.MaxLength = 0
			colvarModifiedOn.AutoIncrement = False
			colvarModifiedOn.IsNullable = True
			colvarModifiedOn.IsPrimaryKey = False
			colvarModifiedOn.IsForeignKey = False
			colvarModifiedOn.IsReadOnly = False
			
            schema.Columns.Add(colvarModifiedOn)
			
			Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarModifiedBy.ColumnName = "ModifiedBy"
			colvarModifiedBy.DataType = DbType.AnsiString
			colvarModifiedBy.MaxLength = 250
			colvarModifiedBy.AutoIncrement = False
			colvarModifiedBy.IsNullable = True
			colvarModifiedBy.IsPrimaryKey = False
			colvarModifiedBy.IsForeignKey = False
			colvarModifiedBy.IsReadOnly = False
			
            schema.Columns.Add(colvarModifiedBy)
			
			Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDeletedOn.ColumnName = "DeletedOn"
			colvarDeletedOn.DataType = DbType.DateTime
			colvarDeletedOn.MaxLength = 0
			colvarDeletedOn.AutoIncrement = False
			colvarDeletedOn.IsNullable = True
			colvarDeletedOn.IsPrimaryKey = False
			colvarDeletedOn.IsForeignKey = False
			colvarDeletedOn.IsReadOnly = False
			
            schema.Columns.Add(colvarDeletedOn)
			
			Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDeletedBy.ColumnName = "DeletedBy"
			colvarDeletedBy.DataType = DbType.AnsiString
			colvarDeletedBy.MaxLength = 250
			colvarDeletedBy.AutoIncrement = False
			colvarDeletedBy.IsNullable = True
			colvarDeletedBy.IsPrimaryKey = False
			colvarDeletedBy.IsForeignKey = False
			colvarDeletedBy.IsReadOnly = False
			
            schema.Columns.Add(colvarDeletedBy)
			
			Dim colvarAlteracaoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAlteracaoManual.ColumnName = "AlteracaoManual"
			colvarAlteracaoManual.DataType = DbType.Boolean
			colvarAlteracaoManual.MaxLength = 0
			colvarAlteracaoManual.AutoIncrement = False
			colvarAlteracaoManual.IsNullable = True
			colvarAlteracaoManual.IsPrimaryKey = False
			colvarAlteracaoManual.IsForeignKey = False
			colvarAlteracaoManual.IsReadOnly = False
			
            schema.Columns.Add(colvarAlteracaoManual)
			
			' BaseSchema is assigned only after all 33 columns have been added. The schema is then
			' registered with the provider under the table name, so the provider can look it up by
			' that name.
			BaseSchema = schema
			'Add this table to the Data Service
			DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("FicheiroADMValores",schema)
		End If
	End Sub
	
#End Region

#Region "Query Accessor"
	
	''' <summary>
	''' Starts a SubSonic Query against this table. Reading Schema builds the schema first if
	''' nothing else has done so.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
	
#End Region

#Region "Props"
	  
	''' <summary>
	''' Primary key value. The XML attribute names on these properties follow the property spelling,
	''' such as Pk_FicheiroADMValor, while the column store uses the database spelling in Columns,
	''' such as PK_FicheiroADMValor.
	''' </summary>
	<XmlAttribute("Pk_FicheiroADMValor")> 
	Public Property Pk_FicheiroADMValor As Integer
		Get
			' Read as a plain Integer because this column is declared not nullable.
			Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroADMValor)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Pk_FicheiroADMValor, value)
		End Set
	End Property
	
	
	''' <summary>
	''' Nullable column exposed as Integer. A null reads back as 0, and without
	''' Fk_FicheiroADMHasValue that cannot be told apart from a stored 0. The setter always stores a
	''' value, so it can never clear the column to null.
	''' </summary>
	<XmlAttribute("Fk_FicheiroADM")> 
	Public Property Fk_FicheiroADM As Integer 
		Get
			Dim varReturn As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroADM)
			' CType(Nothing, Integer) is 0, so a null FK_FicheiroADM yields 0.
			Return If(varReturn.HasValue, varReturn.Value, CType(Nothing, Integer))
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_FicheiroADM, value)
		End Set
	End Property
	
	''' <summary>
	''' Companion flag, hidden from XML so that only the value attribute serializes; a null column
	''' therefore serializes as 0. Reading the flag tells null apart from 0. Writing False clears
	''' the column to null. Writing True stores 0 only when the column is null, leaving any existing
	''' value untouched.
	''' </summary>
	<XmlIgnore()> 
	Public Property Fk_FicheiroADMHasValue As Boolean
		Get
			If GetColumnValue(Of Integer?)(Columns.Fk_FicheiroADM).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroADM)
			' Example: with FK_FicheiroADM holding 7, setting the flag True keeps 7, and setting
			' it False makes the column null. With the column null, setting True stores 0, after
			' which the getter returns 0 and the flag reads True.
			If value = False Then
				SetColumnValue(Columns.Fk_FicheiroADM, CType(Nothing, Integer?))
			ElseIf value And varValue Is Nothing Then
				' Storing a nullable 0 rather than Nothing is what makes the flag read True
				' afterwards.
				SetColumnValue(Columns.Fk_FicheiroADM, CType(0, Integer?))
			End If
		End Set
	End Property
	
	''' <summary>
	''' Same null-to-0 rule as Fk_FicheiroADM. Use Fk_VencimentoHasValue to tell a null from a real
	''' 0.
	''' </summary>
	<XmlAttribute("Fk_Vencimento")> 
	Public Property Fk_Vencimento As Integer 
		Get
			Dim varReturn As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
			Return If(varReturn.HasValue, varReturn.Value, CType(Nothing, Integer))
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Vencimento, value)
		End Set
	End Property
	
	''' <summary>
	''' Same flag rules as Fk_FicheiroADMHasValue: False clears the column to null, and True fills
	''' it with 0 only when it is null.
	''' </summary>
	<XmlIgnore()> 
	Public Property Fk_VencimentoHasValue As Boolean
		Get
			If GetColumnValue(Of Integer?)(Columns.Fk_Vencimento).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
			If value = False Then
				SetColumnValue(Columns.Fk_Vencimento, CType(Nothing, Integer?))
			ElseIf value And varValue Is Nothing Then
				SetColumnValue(Columns.Fk_Vencimento, CType(0, Integer?))
			End If
		End Set
	End Property
	
	''' <summary>
	''' Same null-to-0 rule. Fk_PessoalHasValue is the only way to tell a null from a stored 0.
	''' </summary>
	<XmlAttribute("Fk_Pessoal")> 
	Public Property Fk_Pessoal As Integer 
		Get
			Dim varReturn As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
			Return If(varReturn.HasValue, varReturn.Value, CType(Nothing, Integer))
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Pessoal, value)
		End Set
	End Property
	
	''' <summary>
	''' Same flag rules as the other key columns: False clears to null, and True fills 0 only when
	''' the column is empty.
	''' </summary>
	<XmlIgnore()> 
	Public Property Fk_PessoalHasValue As Boolean
		Get
			If GetColumnValue(Of Integer?)(Columns.Fk_Pessoal).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
			If value = False Then
				SetColumnValue(Columns.Fk_Pessoal, CType(Nothing, Integer?))
			ElseIf value And varValue Is Nothing Then
				SetColumnValue(Columns.Fk_Pessoal, CType(0, Integer?))
			End If
		End Set
	End Property
	
	''' <summary>
	''' String columns have no HasValue companion, since a String can itself be Nothing.
	''' </summary>
	<XmlAttribute("NomeBeneficiario")> 
	Public Property NomeBeneficiario As String
		Get
			Return GetColumnValue(Of String)(Columns.NomeBeneficiario)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.NomeBeneficiario, value)
		End Set
	End Property
	
	
	''' <summary>
	''' Nullable Integer read as 0 when null. NumeroProcessoHasValue separates a missing number from
	''' a stored 0.
	''' </summary>
	<XmlAttribute("NumeroProcesso")> 
	Public Property NumeroProcesso As Integer 
		Get
			Dim varReturn As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroProcesso)
			Return If(varReturn.HasValue, varReturn.Value, CType(Nothing, Integer))
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.NumeroProcesso, value)
		End Set
	End Property
	
	''' <summary>
	''' False clears NumeroProcesso to null, and True stores 0 only if it is currently null.
	''' </summary>
	<XmlIgnore()> 
	Public Property NumeroProcessoHasValue As Boolean
		Get
			If GetColumnValue(Of Integer?)(Columns.NumeroProcesso).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroProcesso)
			If value = False Then
				SetColumnValue(Columns.NumeroProcesso, CType(Nothing, Integer?))
			ElseIf value And varValue Is Nothing Then
				SetColumnValue(Columns.NumeroProcesso, CType(0, Integer?))
			End If
		End Set
	End Property
	
	''' <summary>
	''' The property spelling Nif differs in case from the column name NIF. Columns.Nif carries the
	''' database spelling used for the lookup.
	''' </summary>
	<XmlAttribute("Nif")> 
	Public Property Nif As String
		Get
			Return GetColumnValue(Of String)(Columns.Nif)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Nif, value)
		End Set
	End Property
	
	
	''' <summary>
	''' Nub, Ncga and Niss follow the same pattern, each reaching its upper-case database column
	''' through Columns.
	''' </summary>
	<XmlAttribute("Nub")> 
	Public Property Nub As String
		Get
			Return GetColumnValue(Of String)(Columns.Nub)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Nub, value)
		End Set
	End Property
	
	
	<XmlAttribute("Ncga")> 
	Public Property Ncga As String
		Get
			Return GetColumnValue(Of String)(Columns.Ncga)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Ncga, value)
		End Set
	End Property
	
	
	<XmlAttribute("Niss")> 
	Public Property Niss As String
		Get
			Return GetColumnValue(Of String)(Columns.Niss)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Niss, value)
		End Set
	End Property
	
	
	''' <summary>
	''' Stored and returned as text exactly as assigned; no date handling happens here.
	''' </summary>
	<XmlAttribute("AnoMesReceita")> 
	Public Property AnoMesReceita As String
		Get
			Return GetColumnValue(Of String)(Columns.AnoMesReceita)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.AnoMesReceita, value)
		End Set
	End Property
	
	
	''' <summary>
	''' Integer code column. A null reads as 0, so a real code of 0 can only be told apart from null
	''' through TipoMovimentoHasValue.
	''' </summary>
	<XmlAttribute("TipoMovimento")> 
	Public Property TipoMovimento As Integer 
		Get
			Dim varReturn As Integer? = GetColumnValue(Of Integer?)(Columns.TipoMovimento)
			Return If(varReturn.HasValue, varReturn.Value, CType(Nothing, Integer))
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.TipoMovimento, value)
		End Set
	End Property
	
	''' <summary>
	''' Writing False clears TipoMovimento to null, and writing True stores 0 only when it is null.
	''' </summary>
	<XmlIgnore()> 
	Public Property TipoMovimentoHasValue As Boolean
		Get
			If GetColumnValue(Of Integer?)(Columns.TipoMovimento).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.TipoMovimento)
			If value = False Then
				SetColumnValue(Columns.TipoMovimento, CType(Nothing, Integer?))
			ElseIf value And varValue Is Nothing Then
				SetColumnValue(Columns.TipoMovimento, CType(0, Integer?))
			End If
		End Set
	End Property
	
	''' <summary>
	''' Same free-text handling as AnoMesReceita, up to 50 characters.
	''' </summary>
	<XmlAttribute("AnoMesReporte")> 
	Public Property AnoMesReporte As String
		Get
			Return GetColumnValue(Of String)(Columns.AnoMesReporte)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.AnoMesReporte, value)
		End Set
	End Property
	
	
	''' <summary>
	''' Same null-to-0 rule as TipoMovimento. Check TipoTransferenciaHasValue before treating 0 as a
	''' real code.
	''' </summary>
	<XmlAttribute("TipoTransferencia")> 
	Public Property TipoTransferencia As Integer 
		Get
			Dim varReturn As Integer? = GetColumnValue(Of Integer?)(Columns.TipoTransferencia)
			Return If(varReturn.HasValue, varReturn.Value, CType(Nothing, Integer))
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.TipoTransferencia, value)
		End Set
	End Property
	
	''' <summary>
	''' False clears TipoTransferencia to null, and True fills 0 only if it is empty.
	''' </summary>
	<XmlIgnore()> 
	Public Property TipoTransferenciaHasValue As Boolean
		Get
			If GetColumnValue(Of Integer?)(Columns.TipoTransferencia).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As Integer? = GetColumnValue(Of Integer?)(Columns.TipoTransferencia)
			If value = False Then
				SetColumnValue(Columns.TipoTransferencia, CType(Nothing, Integer?))
			ElseIf value And varValue Is Nothing Then
				SetColumnValue(Columns.TipoTransferencia, CType(0, Integer?))
			End If
		End Set
	End Property
	
	''' <summary>
	''' Text of up to 50 characters, with no format checks in this class.
	''' </summary>
	<XmlAttribute("NIPCTransferencia")> 
	Public Property NIPCTransferencia As String
		Get
			Return GetColumnValue(Of String)(Columns.NIPCTransferencia)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.NIPCTransferencia, value)
		End Set
	End Property
	
	
	''' <summary>
	''' A null reads back as 1 January 1900, not DateTime.MinValue. The setter stores whatever
	''' DateTime it is given, so assigning that same 1900 date writes a real value, not a null.
	''' </summary>
	<XmlAttribute("DataTransferencia")> 
	Public Property DataTransferencia As DateTime 
		Get
			Dim varReturn As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataTransferencia)
			Return If(varReturn.HasValue, varReturn.Value, New DateTime(1900, 1, 1))
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.DataTransferencia, value)
		End Set
	End Property
	
	''' <summary>
	''' Setting True on a null DataTransferencia stores 1 January 1900, the same date the getter
	''' already returned for null. The getter's result therefore stays the same while the flag
	''' switches to True.
	''' </summary>
	<XmlIgnore()> 
	Public Property DataTransferenciaHasValue As Boolean
		Get
			If GetColumnValue(Of DateTime?)(Columns.DataTransferencia).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataTransferencia)
			If value = False Then
				SetColumnValue(Columns.DataTransferencia, CType(Nothing, DateTime?))
			ElseIf value And varValue Is Nothing Then
				SetColumnValue(Columns.DataTransferencia, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property
	
	''' <summary>
	''' Double column that reads as 0 when null. Remuneracao111ValorHasValue tells a null apart from
	''' a stored 0.0.
	''' </summary>
	<XmlAttribute("Remuneracao111Valor")> 
	Public Property Remuneracao111Valor As Double 
		Get
			Dim varReturn As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111Valor)
			Return If(varReturn.HasValue, varReturn.Value, CType(Nothing, Double))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Remuneracao111Valor, value)
		End Set
	End Property
	
	''' <summary>
	''' False clears the column to null, and True writes 0 only when it is currently null, so an
	''' existing amount is never overwritten by the flag.
	''' </summary>
	<XmlIgnore()> 
	Public Property Remuneracao111ValorHasValue As Boolean
		Get
			If GetColumnValue(Of Double?)(Columns.Remuneracao111Valor).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao111Valor)
			If value = False Then
				SetColumnValue(Columns.Remuneracao111Valor, CType(Nothing, Double?))
			ElseIf value And varValue Is Nothing Then
				SetColumnValue(Columns.Remuneracao111Valor, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Same null-to-0 rule as Remuneracao111Valor.
	''' </summary>
	<XmlAttribute("Remuneracao123Valor")> 
	Public Property Remuneracao123Valor As Double 
		Get
			Dim varReturn As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123Valor)
			Return If(varReturn.HasValue, varReturn.Value, CType(Nothing, Double))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Remuneracao123Valor, value)
		End Set
	End Property
	
	''' <summary>
	''' Same flag rules: False clears to null, and True fills 0 only when empty.
	''' </summary>
	<XmlIgnore()> 
	Public Property Remuneracao123ValorHasValue As Boolean
		Get
			If GetColumnValue(Of Double?)(Columns.Remuneracao123Valor).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao123Valor)
			If value = False Then
				SetColumnValue(Columns.Remuneracao123Valor, CType(Nothing, Double?))
			ElseIf value And varValue Is Nothing Then
				SetColumnValue(Columns.Remuneracao123Valor, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Same null-to-0 rule as the other Remuneracao amounts.
	''' </summary>
	<XmlAttribute("Remuneracao242Valor")> 
	Public Property Remuneracao242Valor As Double 
		Get
			Dim varReturn As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242Valor)
			Return If(varReturn.HasValue, varReturn.Value, CType(Nothing, Double))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Remuneracao242Valor, value)
		End Set
	End Property
	
	''' <summary>
	''' Same flag rules as Remuneracao111ValorHasValue.
	''' </summary>
	<XmlIgnore()> 
	Public Property Remuneracao242ValorHasValue As Boolean
		Get
			If GetColumnValue(Of Double?)(Columns.Remuneracao242Valor).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao242Valor)
			If value = False Then
				SetColumnValue(Columns.Remuneracao242Valor, CType(Nothing, Double?))
			ElseIf value And varValue Is Nothing Then
				SetColumnValue(Columns.Remuneracao242Valor, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Stored independently of the three numbered Remuneracao amounts, and also read as 0 when
	''' null.
	''' </summary>
	<XmlAttribute("Remuneracao")> 
	Public Property Remuneracao As Double 
		Get
			Dim varReturn As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao)
			Return If(varReturn.HasValue, varReturn.Value, CType(Nothing, Double))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Remuneracao, value)
		End Set
	End Property
	
	''' <summary>
	''' Same flag rules: False clears to null, and True fills 0 only when empty.
	''' </summary>
	<XmlIgnore()> 
	Public Property RemuneracaoHasValue As Boolean
		Get
			If GetColumnValue(Of Double?)(Columns.Remuneracao).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao)
			If value = False Then
				SetColumnValue(Columns.Remuneracao, CType(Nothing, Double?))
			ElseIf value And varValue Is Nothing Then
				SetColumnValue(Columns.Remuneracao, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Same null-to-0 rule as the Remuneracao amounts. Desconto111ValorHasValue separates a null
	''' from 0.
	''' </summary>
	<XmlAttribute("Desconto111Valor")> 
	Public Property Desconto111Valor As Double 
		Get
			Dim varReturn As Double? = GetColumnValue(Of Double?)(Columns.Desconto111Valor)
			Return If(varReturn.HasValue, varReturn.Value, CType(Nothing, Double))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Desconto111Valor, value)
		End Set
	End Property
	
	<XmlIgnore()> 
	Public Property Desconto111ValorHasValue As Boolean
		Get
			If GetColumnValue(Of Double?)(Columns.Desconto111Valor).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.Desconto111Valor)
			If value = False Then
				SetColumnValue(Columns.Desconto111Valor, CType(Nothing, Double?))
			ElseIf value And varValue Is Nothing Then
				SetColumnValue(Columns.Desconto111Valor, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Same null-to-0 rule as Desconto111Valor.
	''' </summary>
	<XmlAttribute("Desconto123Valor")> 
	Public Property Desconto123Valor As Double 
		Get
			Dim varReturn As Double? = GetColumnValue(Of Double?)(Columns.Desconto123Valor)
			Return If(varReturn.HasValue, varReturn.Value, CType(Nothing, Double))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Desconto123Valor, value)
		End Set
	End Property
	
	<XmlIgnore()> 
	Public Property Desconto123ValorHasValue As Boolean
		Get
			If GetColumnValue(Of Double?)(Columns.Desconto123Valor).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.Desconto123Valor)
			If value = False Then
				SetColumnValue(Columns.Desconto123Valor, CType(Nothing, Double?))
			ElseIf value And varValue Is Nothing Then
				SetColumnValue(Columns.Desconto123Valor, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Same null-to-0 rule as Desconto111Valor.
	''' </summary>
	<XmlAttribute("Desconto242Valor")> 
	Public Property Desconto242Valor As Double 
		Get
			Dim varReturn As Double? = GetColumnValue(Of Double?)(Columns.Desconto242Valor)
			Return If(varReturn.HasValue, varReturn.Value, CType(Nothing, Double))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Desconto242Valor, value)
		End Set
	End Property
	
	<XmlIgnore()> 
	Public Property Desconto242ValorHasValue As Boolean
		Get
			If GetColumnValue(Of Double?)(Columns.Desconto242Valor).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.Desconto242Valor)
			If value = False Then
				SetColumnValue(Columns.Desconto242Valor, CType(Nothing, Double?))
			ElseIf value And varValue Is Nothing Then
				SetColumnValue(Columns.Desconto242Valor, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Stored independently of the three numbered Desconto amounts, and read as 0 when null.
	''' </summary>
	<XmlAttribute("Desconto")> 
	Public Property Desconto As Double 
		Get
			Dim varReturn As Double? = GetColumnValue(Of Double?)(Columns.Desconto)
			Return If(varReturn.HasValue, varReturn.Value, CType(Nothing, Double))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Desconto, value)
		End Set
	End Property
	
	<XmlIgnore()> 
	Public Property DescontoHasValue As Boolean
		Get
			If GetColumnValue(Of Double?)(Columns.Desconto).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.Desconto)
			If value = False Then
				SetColumnValue(Columns.Desconto, CType(Nothing, Double?))
			ElseIf value And varValue Is Nothing Then
				SetColumnValue(Columns.Desconto, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Double read as 0 when null. TaxaFuncionarioHasValue tells a missing rate from a zero rate.
	''' </summary>
	<XmlAttribute("TaxaFuncionario")> 
	Public Property TaxaFuncionario As Double 
		Get
			Dim varReturn As Double? = GetColumnValue(Of Double?)(Columns.TaxaFuncionario)
			Return If(varReturn.HasValue, varReturn.Value, CType(Nothing, Double))
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.TaxaFuncionario, value)
		End Set
	End Property
	
	<XmlIgnore()> 
	Public Property TaxaFuncionarioHasValue As Boolean
		Get
			If GetColumnValue(Of Double?)(Columns.TaxaFuncionario).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As Double? = GetColumnValue(Of Double?)(Columns.TaxaFuncionario)
			If value = False Then
				SetColumnValue(Columns.TaxaFuncionario, CType(Nothing, Double?))
			ElseIf value And varValue Is Nothing Then
				SetColumnValue(Columns.TaxaFuncionario, 0)
			End If
		End Set
	End Property
	
	''' <summary>
	''' Nullable Boolean read as False when null. RegistoManualHasValue separates a null from a
	''' stored False.
	''' </summary>
	<XmlAttribute("RegistoManual")> 
	Public Property RegistoManual As Boolean
		Get
			Dim varReturn As Boolean? = GetColumnValue(Of Boolean?)(Columns.RegistoManual)
			Return If(varReturn.HasValue, varReturn.Value, CType(Nothing, Boolean))
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.RegistoManual, value)
		End Set
	End Property
	
	''' <summary>
	''' Setting True on a null column stores False, so the getter keeps returning False while the
	''' flag switches to True.
	''' </summary>
	<XmlIgnore()> 
	Public Property RegistoManualHasValue As Boolean
		Get
			If GetColumnValue(Of Boolean?)(Columns.RegistoManual).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.RegistoManual)
			If value = False Then
				SetColumnValue(Columns.RegistoManual, CType(Nothing, Boolean?))
			ElseIf value And varValue Is Nothing Then
				SetColumnValue(Columns.RegistoManual, CType(False, Boolean?))
			End If
		End Set
	End Property
	
	''' <summary>
	''' Null reads as 1 January 1900, the same substitute date used by DataTransferencia.
	''' </summary>
	<XmlAttribute("CreatedOn")> 
	Public Property CreatedOn As DateTime 
		Get
			Dim varReturn As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
			Return If(varReturn.HasValue, varReturn.Value, New DateTime(1900, 1, 1))
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property
	
	''' <summary>
	''' Setting True on a null CreatedOn stores 1 January 1900 as a real value.
	''' </summary>
	<XmlIgnore()> 
	Public Property CreatedOnHasValue As Boolean
		Get
			If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
			If value = False Then
				SetColumnValue(Columns.CreatedOn, CType(Nothing, DateTime?))
			ElseIf value And varValue Is Nothing Then
				SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property
	
	''' <summary>
	''' Text column of up to 250 characters. Insert and Update overwrite it with whatever they are
	''' passed.
	''' </summary>
	<XmlAttribute("CreatedBy")> 
	Public Property CreatedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CreatedBy, value)
		End Set
	End Property
	
	''' <summary>
	''' Null reads as 1 January 1900. ModifiedOnHasValue shows whether the value is real.
	''' </summary>
	<XmlAttribute("ModifiedOn")> 
	Public Property ModifiedOn As DateTime 
		Get
			Dim varReturn As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
			Return If(varReturn.HasValue, varReturn.Value, New DateTime(1900, 1, 1))
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property
	
	<XmlIgnore()> 
	Public Property ModifiedOnHasValue As Boolean
		Get
			If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
			If value = False Then
				SetColumnValue(Columns.ModifiedOn, CType(Nothing, DateTime?))
			ElseIf value And varValue Is Nothing Then
				SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property
	
	''' <summary>
	''' Text column of up to 250 characters, written from the ModifiedBy argument of Insert or
	''' Update.
	''' </summary>
	<XmlAttribute("ModifiedBy")> 
	Public Property ModifiedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.ModifiedBy, value)
		End Set
	End Property
	
	''' <summary>
	''' Null reads as 1 January 1900, so test DeletedOnHasValue before treating the row as carrying
	''' a deletion date.
	''' </summary>
	<XmlAttribute("DeletedOn")> 
	Public Property DeletedOn As DateTime 
		Get
			Dim varReturn As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
			Return If(varReturn.HasValue, varReturn.Value, New DateTime(1900, 1, 1))
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.DeletedOn, value)
		End Set
	End Property
	
	<XmlIgnore()> 
	Public Property DeletedOnHasValue As Boolean
		Get
			If GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
			If value = False Then
				SetColumnValue(Columns.DeletedOn, CType(Nothing, DateTime?))
			ElseIf value And varValue Is Nothing Then
				SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property
	
	''' <summary>
	''' Text column of up to 250 characters, with no HasValue companion.
	''' </summary>
	<XmlAttribute("DeletedBy")> 
	Public Property DeletedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.DeletedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.DeletedBy, value)
		End Set
	End Property
	
	''' <summary>
	''' Nullable Boolean read as False when null. AlteracaoManualHasValue separates null from a
	''' stored False.
	''' </summary>
	<XmlAttribute("AlteracaoManual")> 
	Public Property AlteracaoManual As Boolean
		Get
			Dim varReturn As Boolean? = GetColumnValue(Of Boolean?)(Columns.AlteracaoManual)
			Return If(varReturn.HasValue, varReturn.Value, CType(Nothing, Boolean))
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.AlteracaoManual, value)
		End Set
	End Property
	
	''' <summary>
	''' Setting True on a null column stores False, so only the flag changes, not the getter's
	''' result.
	''' </summary>
	<XmlIgnore()> 
	Public Property AlteracaoManualHasValue As Boolean
		Get
			If GetColumnValue(Of Boolean?)(Columns.AlteracaoManual).HasValue  
				Return True
			Else
				Return False
			End If
		End Get
		Set(Value As Boolean)
			Dim varValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.AlteracaoManual)
			If value = False Then
				SetColumnValue(Columns.AlteracaoManual, CType(Nothing, Boolean?))
			ElseIf value And varValue Is Nothing Then
				SetColumnValue(Columns.AlteracaoManual, CType(False, Boolean?))
			End If
		End Set
	End Property
	
#End Region

#Region "ForeignKey Properties"	
#End Region

#Region "Typed Columns"

	''' <summary>
	''' Typed accessors index Schema.Columns by position, so each index must match the Add order in
	''' GetTableSchema: 0 is PK_FicheiroADMValor, 1 is FK_FicheiroADM, and so on up to 32.
	''' </summary>
	Public Shared ReadOnly Property Pk_FicheiroADMValorColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_FicheiroADMColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property NomeBeneficiarioColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
	
	Public Shared ReadOnly Property NumeroProcessoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property
	
	''' <summary>
	''' Index 6 is the seventh column added, NIF.
	''' </summary>
	Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
	
	Public Shared ReadOnly Property NubColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(7)
		End Get
	End Property
	
	Public Shared ReadOnly Property NcgaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get
	End Property
	
	Public Shared ReadOnly Property NissColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property
	
	Public Shared ReadOnly Property AnoMesReceitaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(10)
		End Get
	End Property
	
	Public Shared ReadOnly Property TipoMovimentoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(11)
		End Get
	End Property
	
	Public Shared ReadOnly Property AnoMesReporteColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(12)
		End Get
	End Property
	
	Public Shared ReadOnly Property TipoTransferenciaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(13)
		End Get
	End Property
	
	Public Shared ReadOnly Property NIPCTransferenciaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(14)
		End Get
	End Property
	
	''' <summary>
	''' Index 15 is the sixteenth column added, DataTransferencia.
	''' </summary>
	Public Shared ReadOnly Property DataTransferenciaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(15)
		End Get
	End Property
	
	Public Shared ReadOnly Property Remuneracao111ValorColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(16)
		End Get
	End Property
	
	Public Shared ReadOnly Property Remuneracao123ValorColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(17)
		End Get
	End Property
	
	Public Shared ReadOnly Property Remuneracao242ValorColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(18)
		End Get
	End Property
	
	Public Shared ReadOnly Property RemuneracaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(19)
		End Get
	End Property
	
	Public Shared ReadOnly Property Desconto111ValorColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(20)
		End Get
	End Property
	
	Public Shared ReadOnly Property Desconto123ValorColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(21)
		End Get
	End Property
	
	Public Shared ReadOnly Property Desconto242ValorColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(22)
		End Get
	End Property
	
	Public Shared ReadOnly Property DescontoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(23)
		End Get
	End Property
	
	''' <summary>
	''' Index 24 is TaxaFuncionario, the last of the Double columns in the Add order.
	''' </summary>
	Public Shared ReadOnly Property TaxaFuncionarioColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(24)
		End Get
	End Property
	
	Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(25)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(26)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(27)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(28)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(29)
		End Get
	End Property
	
	Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(30)
		End Get
	End Property
	
	Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(31)
		End Get
	End Property
	
	Public Shared ReadOnly Property AlteracaoManualColumn() As TableSchema.TableColumn
		Get
			' Index 32 is the last column added, so this accessor relies on the schema holding all
			' 33 columns.
			Return Schema.Columns(32)
		End Get
	End Property
	
#End Region

#Region "Columns Struct"
	''' <summary>
	''' Holds the database column names as shared strings for GetColumnValue, SetColumnValue and
	''' LoadByParam. Each value must equal the ColumnName set in GetTableSchema, including case
	''' differences such as NIF and PK_FicheiroADMValor.
	''' </summary>
	Public Structure Columns
		''' <summary>
		''' A Visual Basic Structure must declare at least one instance member, and x fills that
		''' role; nothing in the class reads it.
		''' </summary>
		Dim x as System.Int32
	
		''' <summary>
		''' Field names follow the property spelling, and values follow the database spelling.
		''' </summary>
		Public Shared Pk_FicheiroADMValor As String = "PK_FicheiroADMValor"
		Public Shared Fk_FicheiroADM As String = "FK_FicheiroADM"
		Public Shared Fk_Vencimento As String = "FK_Vencimento"
		Public Shared Fk_Pessoal As String = "FK_Pessoal"
		Public Shared NomeBeneficiario As String = "NomeBeneficiario"
		Public Shared NumeroProcesso As String = "NumeroProcesso"
		Public Shared Nif As String = "NIF"
		Public Shared Nub As String = "NUB"
		Public Shared Ncga As String = "NCGA"
		Public Shared Niss As String = "NISS"
		Public Shared AnoMesReceita As String = "AnoMesReceita"
		Public Shared TipoMovimento As String = "TipoMovimento"
		Public Shared AnoMesReporte As String = "AnoMesReporte"
		Public Shared TipoTransferencia As String = "TipoTransferencia"
		Public Shared NIPCTransferencia As String = "NIPCTransferencia"
		Public Shared DataTransferencia As String = "DataTransferencia"
		Public Shared Remuneracao111Valor As String = "Remuneracao111Valor"
		Public Shared Remuneracao123Valor As String = "Remuneracao123Valor"
		Public Shared Remuneracao242Valor As String = "Remuneracao242Valor"
		Public Shared Remuneracao As String = "Remuneracao"
		Public Shared Desconto111Valor As String = "Desconto111Valor"
		Public Shared Desconto123Valor As String = "Desconto123Valor"
		Public Shared Desconto242Valor As String = "Desconto242Valor"
		Public Shared Desconto As String = "Desconto"
		Public Shared TaxaFuncionario As String = "TaxaFuncionario"
		Public Shared RegistoManual As String = "RegistoManual"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
		Public Shared DeletedOn As String = "DeletedOn"
		Public Shared DeletedBy As String = "DeletedBy"
		Public Shared AlteracaoManual As String = "AlteracaoManual"

	End Structure
#End Region

#Region "Shared Query Methods"
	
#Region "Shared Insert"	
	''' <summary>
	''' Inserts one row from positional arguments in column order, leaving out the key, which the
	''' database assigns. Every value-typed argument goes through its non-nullable setter, so this
	''' method can never store null in an Integer, Double, Boolean or DateTime column: passing 0 or
	''' 1 January 1900 stores that value. Only the String arguments can be Nothing.
	''' </summary>
	Public Shared Sub Insert(varFk_FicheiroADM As Integer _
		, varFk_Vencimento As Integer _
		, varFk_Pessoal As Integer _
		, varNomeBeneficiario As String _
		, varNumeroProcesso As Integer _
		, varNif As String _
		, varNub As String _
		, varNcga As String _
		, varNiss As String _
		, varAnoMesReceita As String _
		, varTipoMovimento As Integer _
		, varAnoMesReporte As String _
		, varTipoTransferencia As Integer _
		, varNIPCTransferencia As String _
		, varDataTransferencia As DateTime _
		, varRemuneracao111Valor As Double _
		, varRemuneracao123Valor As Double _
		, varRemuneracao242Valor As Double _
		, varRemuneracao As Double _
		, varDesconto111Valor As Double _
		, varDesconto123Valor As Double _
		, varDesconto242Valor As Double _
		, varDesconto As Double _
		, varTaxaFuncionario As Double _
		, varRegistoManual As Boolean _
		, varCreatedOn As DateTime _
		, varCreatedBy As String _
		, varModifiedOn As DateTime _
		, varModifiedBy As String _
		, varDeletedOn As DateTime _
		, varDeletedBy As String _
		, varAlteracaoManual As Boolean)
		' New() applies code defaults and marks the record new, so the Save call below inserts the
		' row.
		Dim item As New FicheiroADMValore()
		
		' Each assignment overwrites the default that the constructor applied to that column.
		item.Fk_FicheiroADM = varFk_FicheiroADM
		
		item.Fk_Vencimento = varFk_Vencimento
		
		item.Fk_Pessoal = varFk_Pessoal
		
		item.NomeBeneficiario = varNomeBeneficiario
		
		item.NumeroProcesso = varNumeroProcesso
		
		item.Nif = varNif
		
		item.Nub = varNub
		
		item.Ncga = varNcga
		
		item.Niss = varNiss
		
		item.AnoMesReceita = varAnoMesReceita
		
		item.TipoMovimento = varTipoMovimento
		
		item.AnoMesReporte = varAnoMesReporte
		
		item.TipoTransferencia = varTipoTransferencia
		
		item.NIPCTransferencia = varNIPCTransferencia
		
		' Stored as given. A 1 January 1900 copied from another record's null getter becomes a
		' real date in this row.
		item.DataTransferencia = varDataTransferencia
		
		item.Remuneracao111Valor = varRemuneracao111Valor
		
		item.Remuneracao123Valor = varRemuneracao123Valor
		
		item.Remuneracao242Valor = varRemuneracao242Valor
		
		item.Remuneracao = varRemuneracao
		
		item.Desconto111Valor = varDesconto111Valor
		
		item.Desconto123Valor = varDesconto123Valor
		
		item.Desconto242Valor = varDesconto242Valor
		
		item.Desconto = varDesconto
		
		item.TaxaFuncionario = varTaxaFuncionario
		
		item.RegistoManual = varRegistoManual
		
		' The audit dates and names are taken from the arguments like every other column.
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
		item.DeletedOn = varDeletedOn
		
		item.DeletedBy = varDeletedBy
		
		item.AlteracaoManual = varAlteracaoManual
		
	    ' Save receives a user name as its argument. Inside an ASP.NET request that name comes
	    ' from the request's user. Otherwise, for example on a background thread, it comes from
	    ' the thread principal.
	    If Not HttpContext.Current Is Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
	End Sub
#End Region

#Region "Shared Update"
	''' <summary>
	''' Overwrites the row whose key is varPk_FicheiroADMValor with every argument, without loading
	''' that row first. Every column is replaced, including CreatedOn and CreatedBy, so callers must
	''' pass the current values of any column they mean to keep. As with Insert, value-typed columns
	''' cannot be set to null here.
	''' </summary>
	Public Shared Sub Update(varPk_FicheiroADMValor As Integer, varFk_FicheiroADM As Integer _
			, varFk_Vencimento As Integer _
			, varFk_Pessoal As Integer _
			, varNomeBeneficiario As String _
			, varNumeroProcesso As Integer _
			, varNif As String _
			, varNub As String _
			, varNcga As String _
			, varNiss As String _
			, varAnoMesReceita As String _
			, varTipoMovimento As Integer _
			, varAnoMesReporte As String _
			, varTipoTransferencia As Integer _
			, varNIPCTransferencia As String _
			, varDataTransferencia As DateTime _
			, varRemuneracao111Valor As Double _
			, varRemuneracao123Valor As Double _
			, varRemuneracao242Valor As Double _
			, varRemuneracao As Double _
			, varDesconto111Valor As Double _
			, varDesconto123Valor As Double _
			, varDesconto242Valor As Double _
			, varDesconto As Double _
			, varTaxaFuncionario As Double _
			, varRegistoManual As Boolean _
			, varCreatedOn As DateTime _
			, varCreatedBy As String _
			, varModifiedOn As DateTime _
			, varModifiedBy As String _
			, varDeletedOn As DateTime _
			, varDeletedBy As String _
			, varAlteracaoManual As Boolean)
		' The fresh instance starts out new and defaulted. The key and every column are then set
		' by hand.
		Dim item As New FicheiroADMValore()
		
			' The key decides which row Save writes.
			item.Pk_FicheiroADMValor = varPk_FicheiroADMValor
				
			item.Fk_FicheiroADM = varFk_FicheiroADM
				
			item.Fk_Vencimento = varFk_Vencimento
				
			item.Fk_Pessoal = varFk_Pessoal
				
			item.NomeBeneficiario = varNomeBeneficiario
				
			item.NumeroProcesso = varNumeroProcesso
				
			item.Nif = varNif
				
			item.Nub = varNub
				
			item.Ncga = varNcga
				
			item.Niss = varNiss
				
			item.AnoMesReceita = varAnoMesReceita
				
			item.TipoMovimento = varTipoMovimento
				
			item.AnoMesReporte = varAnoMesReporte
				
			item.TipoTransferencia = varTipoTransferencia
				
			item.NIPCTransferencia = varNIPCTransferencia
				
			item.DataTransferencia = varDataTransferencia
				
			item.Remuneracao111Valor = varRemuneracao111Valor
				
			item.Remuneracao123Valor = varRemuneracao123Valor
				
			item.Remuneracao242Valor = varRemuneracao242Valor
				
			item.Remuneracao = varRemuneracao
				
			item.Desconto111Valor = varDesconto111Valor
				
			item.Desconto123Valor = varDesconto123Valor
				
			item.Desconto242Valor = varDesconto242Valor
				
			item.Desconto = varDesconto
				
			item.TaxaFuncionario = varTaxaFuncionario
				
			item.RegistoManual = varRegistoManual
				
			item.CreatedOn = varCreatedOn
				
			item.CreatedBy = varCreatedBy
				
			item.ModifiedOn = varModifiedOn
				
			item.ModifiedBy = varModifiedBy
				
			item.DeletedOn = varDeletedOn
				
			item.DeletedBy = varDeletedBy
				
			item.AlteracaoManual = varAlteracaoManual
			
	    	' Setting IsNew False after the assignments turns the save into an update of the keyed
	    	' row. Without it, the record would still be flagged new from MarkNew in the
	    	' constructor.
	    	item.IsNew = False
	    ' Chooses the user name for Save in the same way as Insert.
	    If Not HttpContext.Current Is Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
	End Sub
#End Region
	
#End Region

#Region "Private Members for Lazy Load Getters"	
#End Region

#Region "ForeignKey Getters"	
#End Region

#Region "Many To Many Helpers"	
#End Region

End Class
End Namespace
