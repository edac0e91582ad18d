Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web


Imports System.Xml.Serialization
Imports SubSonic


Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Active record for the VencimentosDescontosIRSSupl table.
	''' </summary>
    <Serializable()> _
	Partial Public Class VencimentosDescontosIRSSupl
		Inherits ActiveRecord(Of VencimentosDescontosIRSSupl)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Constructor for a new row. The schema is set up first because defaults and column values
		''' are stored against it. MarkNew makes the next Save an insert.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			' The parameterless constructor is the one that Insert and Update use. Both of them
			' therefore start from a record that has been through SetDefaults before any argument
			' is copied in.
			InitSetDefaults()
			' MarkNew comes last, after the defaults. A Save on this record therefore inserts.
			' Update reverses this for its own record by clearing IsNew before it saves.
			MarkNew()
		End Sub
		
		''' <summary>
		''' With useDatabaseDefaults False, SetDefaults is not called and no database defaults are
		''' applied, so the columns start unset. With True, ForceDefaults applies the database
		''' defaults. Either way the record is marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			' The schema step is the same as in the parameterless constructor. The two
			' constructors differ only in which defaults step follows it.
			SetSQLProps()
			' A False argument skips every defaults call. The parameterless constructor, by
			' contrast, always runs SetDefaults through InitSetDefaults.
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			' The record is marked new on both branches. A later Save inserts unless IsNew is
			' cleared, as Update does.
			MarkNew()
		End Sub
		
		''' <summary>
		''' This is a private wrapper shared by three constructors: the parameterless one, the key
		''' one and the column/value one. Only the Boolean constructor bypasses it.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads the row with this primary key. MarkNew is not called here, so the record state
		''' comes from the load.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			' The schema, with PK_VencimentoDescontoIRSSupl marked as primary key, has to exist
			' before LoadByKey runs, because that is the column the key is matched against.
			SetSQLProps()
			' Defaults are set before the load, so any column that the load fills replaces its
			' default.
			InitSetDefaults()
			' keyID is typed Object. Nothing in this constructor checks that it is an Integer like
			' the key column.
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' columnName is a database column name, such as one of the fields in the Columns
		''' structure.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			' Column name strings are best taken from the Columns structure. For example,
			' Columns.Fk_Vencimento holds FK_Vencimento, which matches the spelling the schema
			' registers.
			SetSQLProps()
			InitSetDefaults()
			' Nothing here limits the match to one row. Fk_Vencimento, for instance, is not a key,
			' so several rows may carry the same value.
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Runs on every construction, but the schema is built only once: GetTableSchema does
		''' nothing after IsSchemaInitialized is true.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			' The method is Shared, so both the constructors and the Shared Schema property can
			' reach it without an instance.
			GetTableSchema()
		End Sub
			
		#End Region
		
		#Region "Schema and Query Accessor"
	    ''' <summary>
	    ''' The schema is built on first access, so shared members such as CreateQuery and the typed
	    ''' column properties work before any record has been constructed.
	    ''' </summary>
	    Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema stays Nothing until GetTableSchema assigns it near its end. This
                ' check therefore starts the build on the first read.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                ' After the build, this returns the same Table object that was registered with the
                ' provider. All instances and all queries made by CreateQuery share it.
                Return BaseSchema
            End Get
        End Property
		
		''' <summary>
		''' Builds the table schema once and registers it with the provider. The order of the
		''' Columns.Add calls matters: the typed column properties read Schema.Columns by position,
		''' so adding, removing or moving a column here shifts every index after it. Each ColumnName
		''' must match the database column and the matching field in the Columns structure.
		''' </summary>
		Private Shared Sub GetTableSchema()
			' Everything up to and including the registration call sits inside this check. A
			' second call therefore returns at once, without touching BaseSchema or the provider.
			If Not IsSchemaInitialized Then
                ' The provider name must match a provider configured for the application. The same
                ' name is used again when the schema is registered below, and the two must stay
                ' equal.
                Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosDescontosIRSSupl", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                ' The collection starts empty. The Add calls below fill it in the order that the
                ' typed column properties depend on.
                schema.Columns = New TableSchema.TableColumnCollection()
                ' This sets the owning database schema to dbo, which the table name passed to the
                ' Table constructor does not carry.
                schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkVencimentoDescontoIRSSupl As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				' This column is index 0 in Schema.Columns, the position that
				' Pk_VencimentoDescontoIRSSuplColumn reads.
				colvarPkVencimentoDescontoIRSSupl.ColumnName = "PK_VencimentoDescontoIRSSupl"
				' Int32 matches the Integer type of the Pk_VencimentoDescontoIRSSupl property and
				' of the key parameter to Update.
				colvarPkVencimentoDescontoIRSSupl.DataType = DbType.Int32
				' MaxLength 0 is used for every non-text column in this schema. Only the two
				' AnsiString columns, CreatedBy and ModifiedBy, have a length, 255.
				colvarPkVencimentoDescontoIRSSupl.MaxLength = 0
				' The database generates the key, which is why Insert never sets it.
				colvarPkVencimentoDescontoIRSSupl.AutoIncrement = True
				' The key is the one column declared not nullable. That is why its property is a
				' plain Integer with no HasValue companion.
				colvarPkVencimentoDescontoIRSSupl.IsNullable = False
				colvarPkVencimentoDescontoIRSSupl.IsPrimaryKey = True
				colvarPkVencimentoDescontoIRSSupl.IsForeignKey = False
				colvarPkVencimentoDescontoIRSSupl.IsReadOnly = False
				
				schema.Columns.Add(colvarPkVencimentoDescontoIRSSupl)
					
				' FK_Vencimento is index 1. It is the first of the 24 nullable columns that follow
				' the key.
				Dim colvarFkVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarFkVencimento.ColumnName = "FK_Vencimento"
				colvarFkVencimento.DataType = DbType.Int32
				colvarFkVencimento.MaxLength = 0
				colvarFkVencimento.AutoIncrement = False
				' Because the column is nullable, the property has a Fk_VencimentoHasValue
				' companion that reports and sets the NULL state.
				colvarFkVencimento.IsNullable = True
				colvarFkVencimento.IsPrimaryKey = False
				' FK_Vencimento is nullable and is not flagged as a foreign key here, so the
				' schema does not describe it as a relation to another table.
				colvarFkVencimento.IsForeignKey = False
				colvarFkVencimento.IsReadOnly = False
				
				schema.Columns.Add(colvarFkVencimento)
					
				' Indexes 2 to 4 form the first group of three Double columns: ValorTributavel,
				' TaxaAplicada and ValorDesconto. The same three-part pattern repeats for Pensoes
				' (5 to 7), AnosAnteriores (8 to 10), Ferias (15 to 17) and Natal (18 to 20).
				Dim colvarValorTributavel As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarValorTributavel.ColumnName = "ValorTributavel"
				colvarValorTributavel.DataType = DbType.Double
				colvarValorTributavel.MaxLength = 0
				colvarValorTributavel.AutoIncrement = False
				colvarValorTributavel.IsNullable = True
				colvarValorTributavel.IsPrimaryKey = False
				colvarValorTributavel.IsForeignKey = False
				colvarValorTributavel.IsReadOnly = False
				
				schema.Columns.Add(colvarValorTributavel)
					
				' The rate sits between the taxable value and the discount in each group of three.
				' No code here computes any one of the three from the others, so each is stored
				' exactly as it was set.
				Dim colvarTaxaAplicada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarTaxaAplicada.ColumnName = "TaxaAplicada"
				colvarTaxaAplicada.DataType = DbType.Double
				colvarTaxaAplicada.MaxLength = 0
				colvarTaxaAplicada.AutoIncrement = False
				colvarTaxaAplicada.IsNullable = True
				colvarTaxaAplicada.IsPrimaryKey = False
				colvarTaxaAplicada.IsForeignKey = False
				colvarTaxaAplicada.IsReadOnly = False
				
				schema.Columns.Add(colvarTaxaAplicada)
					
				Dim colvarValorDesconto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarValorDesconto.ColumnName = "ValorDesconto"
				colvarValorDesconto.DataType = DbType.Double
				colvarValorDesconto.MaxLength = 0
				colvarValorDesconto.AutoIncrement = False
				colvarValorDesconto.IsNullable = True
				colvarValorDesconto.IsPrimaryKey = False
				colvarValorDesconto.IsForeignKey = False
				colvarValorDesconto.IsReadOnly = False
				
				schema.Columns.Add(colvarValorDesconto)
					
				' ValorTributavelPensoes is index 5, the start of the Pensoes group. Its typed
				' column property reads Schema.Columns(5).
				Dim colvarValorTributavelPensoes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarValorTributavelPensoes.ColumnName = "ValorTributavelPensoes"
				colvarValorTributavelPensoes.DataType = DbType.Double
				colvarValorTributavelPensoes.MaxLength = 0
				colvarValorTributavelPensoes.AutoIncrement = False
				colvarValorTributavelPensoes.IsNullable = True
				colvarValorTributavelPensoes.IsPrimaryKey = False
				colvarValorTributavelPensoes.IsForeignKey = False
				colvarValorTributavelPensoes.IsReadOnly = False
				
				schema.Columns.Add(colvarValorTributavelPensoes)
					
				Dim colvarTaxaAplicadaPensoes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarTaxaAplicadaPensoes.ColumnName = "TaxaAplicadaPensoes"
				colvarTaxaAplicadaPensoes.DataType = DbType.Double
				colvarTaxaAplicadaPensoes.MaxLength = 0
				colvarTaxaAplicadaPensoes.AutoIncrement = False
				colvarTaxaAplicadaPensoes.IsNullable = True
				colvarTaxaAplicadaPensoes.IsPrimaryKey = False
				colvarTaxaAplicadaPensoes.IsForeignKey = False
				colvarTaxaAplicadaPensoes.IsReadOnly = False
				
				schema.Columns.Add(colvarTaxaAplicadaPensoes)
					
				Dim colvarValorDescontoPensoes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarValorDescontoPensoes.ColumnName = "ValorDescontoPensoes"
				colvarValorDescontoPensoes.DataType = DbType.Double
				colvarValorDescontoPensoes.MaxLength = 0
				colvarValorDescontoPensoes.AutoIncrement = False
				colvarValorDescontoPensoes.IsNullable = True
				colvarValorDescontoPensoes.IsPrimaryKey = False
				colvarValorDescontoPensoes.IsForeignKey = False
				colvarValorDescontoPensoes.IsReadOnly = False
				
				schema.Columns.Add(colvarValorDescontoPensoes)
					
				' ValorTributavelAnosAnteriores is index 8, the start of the AnosAnteriores group,
				' which ends at index 10.
				Dim colvarValorTributavelAnosAnteriores As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarValorTributavelAnosAnteriores.ColumnName = "ValorTributavelAnosAnteriores"
				colvarValorTributavelAnosAnteriores.DataType = DbType.Double
				colvarValorTributavelAnosAnteriores.MaxLength = 0
				colvarValorTributavelAnosAnteriores.AutoIncrement = False
				colvarValorTributavelAnosAnteriores.IsNullable = True
				colvarValorTributavelAnosAnteriores.IsPrimaryKey = False
				colvarValorTributavelAnosAnteriores.IsForeignKey = False
				colvarValorTributavelAnosAnteriores.IsReadOnly = False
				
				schema.Columns.Add(colvarValorTributavelAnosAnteriores)
					
				Dim colvarTaxaAplicadaAnosAnteriores As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarTaxaAplicadaAnosAnteriores.ColumnName = "TaxaAplicadaAnosAnteriores"
				colvarTaxaAplicadaAnosAnteriores.DataType = DbType.Double
				colvarTaxaAplicadaAnosAnteriores.MaxLength = 0
				colvarTaxaAplicadaAnosAnteriores.AutoIncrement = False
				colvarTaxaAplicadaAnosAnteriores.IsNullable = True
				colvarTaxaAplicadaAnosAnteriores.IsPrimaryKey = False
				colvarTaxaAplicadaAnosAnteriores.IsForeignKey = False
				colvarTaxaAplicadaAnosAnteriores.IsReadOnly = False
				
				schema.Columns.Add(colvarTaxaAplicadaAnosAnteriores)
					
				Dim colvarValorDescontoAnosAnteriores As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarValorDescontoAnosAnteriores.ColumnName = "ValorDescontoAnosAnteriores"
				colvarValorDescontoAnosAnteriores.DataType = DbType.Double
				colvarValorDescontoAnosAnteriores.MaxLength = 0
				colvarValorDescontoAnosAnteriores.AutoIncrement = False
				colvarValorDescontoAnosAnteriores.IsNullable = True
				colvarValorDescontoAnosAnteriores.IsPrimaryKey = False
				colvarValorDescontoAnosAnteriores.IsForeignKey = False
				colvarValorDescontoAnosAnteriores.IsReadOnly = False
				
				schema.Columns.Add(colvarValorDescontoAnosAnteriores)
					
				' CreatedOn is nullable, so a row written by some other path may hold no creation
				' date. The Insert method here always assigns one from its argument.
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
				' The column is non-Unicode text of at most 255 characters; user names written
				' here must fit that.
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 255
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
					
				' ModifiedBy has the same non-Unicode type and 255-character limit as CreatedBy.
				' Its index is 14, the last of the four audit columns.
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 255
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				
				schema.Columns.Add(colvarModifiedBy)
					
				' ValorTributavelFerias is index 15, the start of the Ferias group, placed after
				' the audit columns.
				Dim colvarValorTributavelFerias As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarValorTributavelFerias.ColumnName = "ValorTributavelFerias"
				colvarValorTributavelFerias.DataType = DbType.Double
				colvarValorTributavelFerias.MaxLength = 0
				colvarValorTributavelFerias.AutoIncrement = False
				colvarValorTributavelFerias.IsNullable = True
				colvarValorTributavelFerias.IsPrimaryKey = False
				colvarValorTributavelFerias.IsForeignKey = False
				colvarValorTributavelFerias.IsReadOnly = False
				
				schema.Columns.Add(colvarValorTributavelFerias)
					
				Dim colvarTaxaAplicadaFerias As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarTaxaAplicadaFerias.ColumnName = "TaxaAplicadaFerias"
				colvarTaxaAplicadaFerias.DataType = DbType.Double
				colvarTaxaAplicadaFerias.MaxLength = 0
				colvarTaxaAplicadaFerias.AutoIncrement = False
				colvarTaxaAplicadaFerias.IsNullable = True
				colvarTaxaAplicadaFerias.IsPrimaryKey = False
				colvarTaxaAplicadaFerias.IsForeignKey = False
				colvarTaxaAplicadaFerias.IsReadOnly = False
				
				schema.Columns.Add(colvarTaxaAplicadaFerias)
					
				Dim colvarValorDescontoFerias As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarValorDescontoFerias.ColumnName = "ValorDescontoFerias"
				colvarValorDescontoFerias.DataType = DbType.Double
				colvarValorDescontoFerias.MaxLength = 0
				colvarValorDescontoFerias.AutoIncrement = False
				colvarValorDescontoFerias.IsNullable = True
				colvarValorDescontoFerias.IsPrimaryKey = False
				colvarValorDescontoFerias.IsForeignKey = False
				colvarValorDescontoFerias.IsReadOnly = False
				
				schema.Columns.Add(colvarValorDescontoFerias)
					
				' ValorTributavelNatal is index 18, the start of the Natal group, which runs to
				' index 20.
				Dim colvarValorTributavelNatal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarValorTributavelNatal.ColumnName = "ValorTributavelNatal"
				colvarValorTributavelNatal.DataType = DbType.Double
				colvarValorTributavelNatal.MaxLength = 0
				colvarValorTributavelNatal.AutoIncrement = False
				colvarValorTributavelNatal.IsNullable = True
				colvarValorTributavelNatal.IsPrimaryKey = False
				colvarValorTributavelNatal.IsForeignKey = False
				colvarValorTributavelNatal.IsReadOnly = False
				
				schema.Columns.Add(colvarValorTributavelNatal)
					
				Dim colvarTaxaAplicadaNatal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarTaxaAplicadaNatal.ColumnName = "TaxaAplicadaNatal"
				colvarTaxaAplicadaNatal.DataType = DbType.Double
				colvarTaxaAplicadaNatal.MaxLength = 0
				colvarTaxaAplicadaNatal.AutoIncrement = False
				colvarTaxaAplicadaNatal.IsNullable = True
				colvarTaxaAplicadaNatal.IsPrimaryKey = False
				colvarTaxaAplicadaNatal.IsForeignKey = False
				colvarTaxaAplicadaNatal.IsReadOnly = False
				
				schema.Columns.Add(colvarTaxaAplicadaNatal)
					
				Dim colvarValorDescontoNatal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarValorDescontoNatal.ColumnName = "ValorDescontoNatal"
				colvarValorDescontoNatal.DataType = DbType.Double
				colvarValorDescontoNatal.MaxLength = 0
				colvarValorDescontoNatal.AutoIncrement = False
				colvarValorDescontoNatal.IsNullable = True
				colvarValorDescontoNatal.IsPrimaryKey = False
				colvarValorDescontoNatal.IsForeignKey = False
				colvarValorDescontoNatal.IsReadOnly = False
				
				schema.Columns.Add(colvarValorDescontoNatal)
					
				' AcertoRetroativos is index 21. The four Acerto columns have no matching rate or
				' discount column. They are named for the base amount and for the Ferias, Natal
				' and Pensoes groups; there is none for AnosAnteriores.
				Dim colvarAcertoRetroativos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarAcertoRetroativos.ColumnName = "AcertoRetroativos"
				colvarAcertoRetroativos.DataType = DbType.Double
				colvarAcertoRetroativos.MaxLength = 0
				colvarAcertoRetroativos.AutoIncrement = False
				colvarAcertoRetroativos.IsNullable = True
				colvarAcertoRetroativos.IsPrimaryKey = False
				colvarAcertoRetroativos.IsForeignKey = False
				colvarAcertoRetroativos.IsReadOnly = False
				
				schema.Columns.Add(colvarAcertoRetroativos)
					
				Dim colvarAcertoRetroativosFerias As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarAcertoRetroativosFerias.ColumnName = "AcertoRetroativosFerias"
				colvarAcertoRetroativosFerias.DataType = DbType.Double
				colvarAcertoRetroativosFerias.MaxLength = 0
				colvarAcertoRetroativosFerias.AutoIncrement = False
				colvarAcertoRetroativosFerias.IsNullable = True
				colvarAcertoRetroativosFerias.IsPrimaryKey = False
				colvarAcertoRetroativosFerias.IsForeignKey = False
				colvarAcertoRetroativosFerias.IsReadOnly = False
				
				schema.Columns.Add(colvarAcertoRetroativosFerias)
					
				Dim colvarAcertoRetroativosNatal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarAcertoRetroativosNatal.ColumnName = "AcertoRetroativosNatal"
				colvarAcertoRetroativosNatal.DataType = DbType.Double
				colvarAcertoRetroativosNatal.MaxLength = 0
				colvarAcertoRetroativosNatal.AutoIncrement = False
				colvarAcertoRetroativosNatal.IsNullable = True
				colvarAcertoRetroativosNatal.IsPrimaryKey = False
				colvarAcertoRetroativosNatal.IsForeignKey = False
				colvarAcertoRetroativosNatal.IsReadOnly = False
				
				schema.Columns.Add(colvarAcertoRetroativosNatal)
					
				' AcertoRetroativosPensoes is index 24, the last column. It closes the list that
				' the typed column properties count through.
				Dim colvarAcertoRetroativosPensoes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)				
				colvarAcertoRetroativosPensoes.ColumnName = "AcertoRetroativosPensoes"
				colvarAcertoRetroativosPensoes.DataType = DbType.Double
				colvarAcertoRetroativosPensoes.MaxLength = 0
				colvarAcertoRetroativosPensoes.AutoIncrement = False
				colvarAcertoRetroativosPensoes.IsNullable = True
				colvarAcertoRetroativosPensoes.IsPrimaryKey = False
				colvarAcertoRetroativosPensoes.IsForeignKey = False
				colvarAcertoRetroativosPensoes.IsReadOnly = False
				
				' After this Add the collection holds 25 columns, at indexes 0 to 24, with 19 of
				' type Double, 2 DateTime, 2 AnsiString and 2 Int32.
				schema.Columns.Add(colvarAcertoRetroativosPensoes)
				
				' BaseSchema is assigned before registration, so Schema returns this table from
				' here on. Registering it under the table name lets queries built through the
				' provider find it by that name.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("VencimentosDescontosIRSSupl",schema)
			End If
		End Sub
		
		''' <summary>
		''' Returns a new query over this table. Reading Schema builds the schema first if needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			' Each call returns a separate Query object built over the one shared schema.
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' Non-nullable, matching the key column. The XML attribute name differs in case from the
		''' database column name PK_VencimentoDescontoIRSSupl.
		''' </summary>
		<XmlAttribute("Pk_VencimentoDescontoIRSSupl")> _
		Public Property Pk_VencimentoDescontoIRSSupl() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoDescontoIRSSupl)
			End Get
			Set(ByVal value As Integer)
				' The key setter writes the column like any other property. Update relies on it to
				' name the row it targets.
				SetColumnValue(Columns.Pk_VencimentoDescontoIRSSupl, value)
			End Set
		End Property
		  
		''' <summary>
		''' Every serialized column is written as an XML attribute, and each HasValue companion is
		''' marked XmlIgnore. Each column therefore appears once, as an attribute on the record's
		''' element.
		''' </summary>
		<XmlAttribute("Fk_Vencimento")> _
		Public Property Fk_Vencimento() As Integer
			Get
				' A NULL column reads as 0, the same as a stored zero. Fk_VencimentoHasValue tells
				' the two apart.
				Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
				' For example, a stored 7 returns 7, while both NULL and a stored 0 return 0.
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' Assigning any Integer, 0 included, makes the column non-NULL. Only setting
				' Fk_VencimentoHasValue to False stores NULL again.
				SetColumnValue(Columns.Fk_Vencimento, value)
			End Set
		End Property
		''' <summary>
		''' Only the value property is written to XML. A NULL column is serialized as 0 there, and
		''' its null state is not carried.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_VencimentoHasValue() as Boolean 
			Get
				' The column is read as Integer?, so NULL survives the read here, where the
				' Fk_Vencimento getter would hide it.
				Return GetColumnValue(Of Integer?)(Columns.Fk_Vencimento).HasValue
			End Get
			Set(Value as boolean)
				' Setting False stores NULL. Setting True fills in 0 only when the column is NULL
				' and leaves an existing value alone, so a stored 42 stays 42.
				Dim t as Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
				' For example, with the column at 42, setting False stores NULL. Setting True
				' afterwards stores 0, not 42, because the old value is already gone.
				If Not Value Then
					SetColumnValue(Columns.Fk_Vencimento, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.Fk_Vencimento, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' XML serialization reads through this getter, so a NULL ValorTributavel is written as 0.
		''' When that XML is read back in, the setter stores a real 0.
		''' </summary>
		<XmlAttribute("ValorTributavel")> _
		Public Property ValorTributavel() As Double
			Get
				' NULL reads as 0 here as well. ValorTributavelHasValue tells a missing amount
				' from a zero amount. Every Double property below follows the same rule.
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.ValorTributavel)
				' For example, NULL returns 0, and a stored 1250.5 returns 1250.5 unchanged.
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				' The setter takes a non-nullable Double, so it cannot store NULL. Clearing the
				' column goes through ValorTributavelHasValue instead.
				SetColumnValue(Columns.ValorTributavel, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ValorTributavelHasValue() as Boolean 
			Get
				' This is True whenever the column holds a number, 0 included. It is False only
				' for NULL.
				Return GetColumnValue(Of Double?)(Columns.ValorTributavel).HasValue
			End Get
			Set(Value as boolean)
				' Same rule as Fk_VencimentoHasValue: False stores NULL, True stores 0 only when
				' the column is NULL. Every HasValue property below behaves this way.
				Dim t as Double? = GetColumnValue(Of Double?)(Columns.ValorTributavel)
				If Not Value Then
					SetColumnValue(Columns.ValorTributavel, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.ValorTributavel, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' No range is enforced on the rate. Any Double, including a negative value or one above 1
		''' or 100, is stored as given.
		''' </summary>
		<XmlAttribute("TaxaAplicada")> _
		Public Property TaxaAplicada() As Double
			Get
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.TaxaAplicada)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				' The setter stores the rate without checking it against ValorTributavel or
				' ValorDesconto.
				SetColumnValue(Columns.TaxaAplicada, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property TaxaAplicadaHasValue() as Boolean 
			Get
				Return GetColumnValue(Of Double?)(Columns.TaxaAplicada).HasValue
			End Get
			Set(Value as boolean)
				Dim t as Double? = GetColumnValue(Of Double?)(Columns.TaxaAplicada)
				If Not Value Then
					SetColumnValue(Columns.TaxaAplicada, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.TaxaAplicada, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' The discount is stored on its own and is never derived here from ValorTributavel and
		''' TaxaAplicada. Changing either of those leaves this value as it was.
		''' </summary>
		<XmlAttribute("ValorDesconto")> _
		Public Property ValorDesconto() As Double
			Get
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.ValorDesconto)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				' Like the other amounts, this writes the number as given. Zero is stored as 0,
				' not NULL.
				SetColumnValue(Columns.ValorDesconto, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ValorDescontoHasValue() as Boolean 
			Get
				Return GetColumnValue(Of Double?)(Columns.ValorDesconto).HasValue
			End Get
			Set(Value as boolean)
				Dim t as Double? = GetColumnValue(Of Double?)(Columns.ValorDesconto)
				If Not Value Then
					SetColumnValue(Columns.ValorDesconto, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.ValorDesconto, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' The Pensoes group follows the same pattern as the base group: value, rate and discount,
		''' each nullable on its own.
		''' </summary>
		<XmlAttribute("ValorTributavelPensoes")> _
		Public Property ValorTributavelPensoes() As Double
			Get
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.ValorTributavelPensoes)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				' Setting this column changes only ValorTributavelPensoes. The base
				' ValorTributavel is untouched.
				SetColumnValue(Columns.ValorTributavelPensoes, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ValorTributavelPensoesHasValue() as Boolean 
			Get
				Return GetColumnValue(Of Double?)(Columns.ValorTributavelPensoes).HasValue
			End Get
			Set(Value as boolean)
				Dim t as Double? = GetColumnValue(Of Double?)(Columns.ValorTributavelPensoes)
				If Not Value Then
					SetColumnValue(Columns.ValorTributavelPensoes, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.ValorTributavelPensoes, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' This is the rate for the Pensoes group. As with TaxaAplicada, no range is enforced.
		''' </summary>
		<XmlAttribute("TaxaAplicadaPensoes")> _
		Public Property TaxaAplicadaPensoes() As Double
			Get
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.TaxaAplicadaPensoes)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.TaxaAplicadaPensoes, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property TaxaAplicadaPensoesHasValue() as Boolean 
			Get
				Return GetColumnValue(Of Double?)(Columns.TaxaAplicadaPensoes).HasValue
			End Get
			Set(Value as boolean)
				Dim t as Double? = GetColumnValue(Of Double?)(Columns.TaxaAplicadaPensoes)
				If Not Value Then
					SetColumnValue(Columns.TaxaAplicadaPensoes, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.TaxaAplicadaPensoes, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' This is the discount for the Pensoes group. It is stored independently of the Pensoes
		''' value and rate.
		''' </summary>
		<XmlAttribute("ValorDescontoPensoes")> _
		Public Property ValorDescontoPensoes() As Double
			Get
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.ValorDescontoPensoes)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorDescontoPensoes, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ValorDescontoPensoesHasValue() as Boolean 
			Get
				Return GetColumnValue(Of Double?)(Columns.ValorDescontoPensoes).HasValue
			End Get
			Set(Value as boolean)
				Dim t as Double? = GetColumnValue(Of Double?)(Columns.ValorDescontoPensoes)
				If Not Value Then
					SetColumnValue(Columns.ValorDescontoPensoes, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.ValorDescontoPensoes, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' The AnosAnteriores group repeats the value, rate and discount pattern. Each property
		''' pair reads and writes only its own column.
		''' </summary>
		<XmlAttribute("ValorTributavelAnosAnteriores")> _
		Public Property ValorTributavelAnosAnteriores() As Double
			Get
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.ValorTributavelAnosAnteriores)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorTributavelAnosAnteriores, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ValorTributavelAnosAnterioresHasValue() as Boolean 
			Get
				Return GetColumnValue(Of Double?)(Columns.ValorTributavelAnosAnteriores).HasValue
			End Get
			Set(Value as boolean)
				Dim t as Double? = GetColumnValue(Of Double?)(Columns.ValorTributavelAnosAnteriores)
				If Not Value Then
					SetColumnValue(Columns.ValorTributavelAnosAnteriores, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.ValorTributavelAnosAnteriores, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' This is the rate for the AnosAnteriores group. A NULL rate reads as 0 through this
		''' getter.
		''' </summary>
		<XmlAttribute("TaxaAplicadaAnosAnteriores")> _
		Public Property TaxaAplicadaAnosAnteriores() As Double
			Get
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.TaxaAplicadaAnosAnteriores)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.TaxaAplicadaAnosAnteriores, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property TaxaAplicadaAnosAnterioresHasValue() as Boolean 
			Get
				Return GetColumnValue(Of Double?)(Columns.TaxaAplicadaAnosAnteriores).HasValue
			End Get
			Set(Value as boolean)
				Dim t as Double? = GetColumnValue(Of Double?)(Columns.TaxaAplicadaAnosAnteriores)
				If Not Value Then
					SetColumnValue(Columns.TaxaAplicadaAnosAnteriores, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.TaxaAplicadaAnosAnteriores, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' This is the discount for the AnosAnteriores group, index 10, the last Double before the
		''' audit columns.
		''' </summary>
		<XmlAttribute("ValorDescontoAnosAnteriores")> _
		Public Property ValorDescontoAnosAnteriores() As Double
			Get
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.ValorDescontoAnosAnteriores)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorDescontoAnosAnteriores, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ValorDescontoAnosAnterioresHasValue() as Boolean 
			Get
				Return GetColumnValue(Of Double?)(Columns.ValorDescontoAnosAnteriores).HasValue
			End Get
			Set(Value as boolean)
				Dim t as Double? = GetColumnValue(Of Double?)(Columns.ValorDescontoAnosAnteriores)
				If Not Value Then
					SetColumnValue(Columns.ValorDescontoAnosAnteriores, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.ValorDescontoAnosAnteriores, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' XML serialization reads through this getter, so a NULL CreatedOn is written as 1 January
		''' 1900. Reading that XML back in stores that date as a real value.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' A NULL CreatedOn reads as 1 January 1900 instead of raising an error. A stored
				' date of 1 January 1900 therefore looks the same as NULL through this property;
				' only CreatedOnHasValue tells them apart.
				Dim c As DateTime
				Dim d As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not d.HasValue Then
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set(ByVal value As DateTime)
				' Setting any DateTime, including 1 January 1900, makes the column non-NULL. A
				' DateTime cannot be Nothing, so clearing goes through CreatedOnHasValue.
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() as Boolean 
			Get
				Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
			End Get
			Set(Value as boolean)
				Dim t as DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not Value Then
					' Storing NULL makes the CreatedOn getter return 1 January 1900 again, and
					' CreatedOnHasValue return False.
					SetColumnValue(Columns.CreatedOn, Nothing)
				Else If Value and not t.HasValue Then
					' On a NULL column, setting True writes 1 January 1900, after which HasValue
					' reports True for that date.
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		''' <summary>
		''' XmlSerializer writes no attribute for a string that is Nothing. A NULL CreatedBy
		''' therefore leaves no CreatedBy attribute in the XML.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' Returns Nothing for a NULL column. The two string columns have no HasValue
				' companion.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				' An empty string is stored as an empty string, separate from NULL. Nothing here
				' converts one into the other.
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim c As DateTime
				' Same rule as CreatedOn: NULL reads as 1 January 1900.
				Dim d As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not d.HasValue Then
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set(ByVal value As DateTime)
				' Both Insert and Update set this from their arguments. No method here stamps it
				' with the current time.
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() as Boolean 
			Get
				Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
			End Get
			Set(Value as boolean)
				Dim t as DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not Value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				' The getter returns Nothing when the column is NULL, as CreatedBy does.
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				' Because there is no ModifiedByHasValue, assigning Nothing here is the way to set
				' this column back to NULL, the same call the HasValue setters make.
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		  
		''' <summary>
		''' The Ferias group occupies indexes 15 to 17 in the schema and follows the value, rate and
		''' discount pattern.
		''' </summary>
		<XmlAttribute("ValorTributavelFerias")> _
		Public Property ValorTributavelFerias() As Double
			Get
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.ValorTributavelFerias)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorTributavelFerias, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ValorTributavelFeriasHasValue() as Boolean 
			Get
				Return GetColumnValue(Of Double?)(Columns.ValorTributavelFerias).HasValue
			End Get
			Set(Value as boolean)
				Dim t as Double? = GetColumnValue(Of Double?)(Columns.ValorTributavelFerias)
				If Not Value Then
					SetColumnValue(Columns.ValorTributavelFerias, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.ValorTributavelFerias, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' This is the rate for the Ferias group. As with every rate here, no range is enforced.
		''' </summary>
		<XmlAttribute("TaxaAplicadaFerias")> _
		Public Property TaxaAplicadaFerias() As Double
			Get
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.TaxaAplicadaFerias)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.TaxaAplicadaFerias, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property TaxaAplicadaFeriasHasValue() as Boolean 
			Get
				Return GetColumnValue(Of Double?)(Columns.TaxaAplicadaFerias).HasValue
			End Get
			Set(Value as boolean)
				Dim t as Double? = GetColumnValue(Of Double?)(Columns.TaxaAplicadaFerias)
				If Not Value Then
					SetColumnValue(Columns.TaxaAplicadaFerias, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.TaxaAplicadaFerias, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' This is the discount for the Ferias group. It is stored independently of the Ferias
		''' value and rate.
		''' </summary>
		<XmlAttribute("ValorDescontoFerias")> _
		Public Property ValorDescontoFerias() As Double
			Get
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.ValorDescontoFerias)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorDescontoFerias, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ValorDescontoFeriasHasValue() as Boolean 
			Get
				Return GetColumnValue(Of Double?)(Columns.ValorDescontoFerias).HasValue
			End Get
			Set(Value as boolean)
				Dim t as Double? = GetColumnValue(Of Double?)(Columns.ValorDescontoFerias)
				If Not Value Then
					SetColumnValue(Columns.ValorDescontoFerias, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.ValorDescontoFerias, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' The Natal group occupies indexes 18 to 20 and repeats the same pattern.
		''' </summary>
		<XmlAttribute("ValorTributavelNatal")> _
		Public Property ValorTributavelNatal() As Double
			Get
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.ValorTributavelNatal)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorTributavelNatal, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ValorTributavelNatalHasValue() as Boolean 
			Get
				Return GetColumnValue(Of Double?)(Columns.ValorTributavelNatal).HasValue
			End Get
			Set(Value as boolean)
				Dim t as Double? = GetColumnValue(Of Double?)(Columns.ValorTributavelNatal)
				If Not Value Then
					SetColumnValue(Columns.ValorTributavelNatal, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.ValorTributavelNatal, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' This is the rate for the Natal group. A NULL rate reads as 0.
		''' </summary>
		<XmlAttribute("TaxaAplicadaNatal")> _
		Public Property TaxaAplicadaNatal() As Double
			Get
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.TaxaAplicadaNatal)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.TaxaAplicadaNatal, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property TaxaAplicadaNatalHasValue() as Boolean 
			Get
				Return GetColumnValue(Of Double?)(Columns.TaxaAplicadaNatal).HasValue
			End Get
			Set(Value as boolean)
				Dim t as Double? = GetColumnValue(Of Double?)(Columns.TaxaAplicadaNatal)
				If Not Value Then
					SetColumnValue(Columns.TaxaAplicadaNatal, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.TaxaAplicadaNatal, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' This is the discount for the Natal group, index 20, the last column of a three-column
		''' group.
		''' </summary>
		<XmlAttribute("ValorDescontoNatal")> _
		Public Property ValorDescontoNatal() As Double
			Get
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.ValorDescontoNatal)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorDescontoNatal, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ValorDescontoNatalHasValue() as Boolean 
			Get
				Return GetColumnValue(Of Double?)(Columns.ValorDescontoNatal).HasValue
			End Get
			Set(Value as boolean)
				Dim t as Double? = GetColumnValue(Of Double?)(Columns.ValorDescontoNatal)
				If Not Value Then
					SetColumnValue(Columns.ValorDescontoNatal, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.ValorDescontoNatal, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' This is a single Double with no rate or discount companion. Like the other amounts, it
		''' reads NULL as 0.
		''' </summary>
		<XmlAttribute("AcertoRetroativos")> _
		Public Property AcertoRetroativos() As Double
			Get
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.AcertoRetroativos)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.AcertoRetroativos, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property AcertoRetroativosHasValue() as Boolean 
			Get
				Return GetColumnValue(Of Double?)(Columns.AcertoRetroativos).HasValue
			End Get
			Set(Value as boolean)
				Dim t as Double? = GetColumnValue(Of Double?)(Columns.AcertoRetroativos)
				If Not Value Then
					SetColumnValue(Columns.AcertoRetroativos, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.AcertoRetroativos, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' This is the Acerto column for the Ferias group, index 22. It reads and writes only its
		''' own column.
		''' </summary>
		<XmlAttribute("AcertoRetroativosFerias")> _
		Public Property AcertoRetroativosFerias() As Double
			Get
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.AcertoRetroativosFerias)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.AcertoRetroativosFerias, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property AcertoRetroativosFeriasHasValue() as Boolean 
			Get
				Return GetColumnValue(Of Double?)(Columns.AcertoRetroativosFerias).HasValue
			End Get
			Set(Value as boolean)
				Dim t as Double? = GetColumnValue(Of Double?)(Columns.AcertoRetroativosFerias)
				If Not Value Then
					SetColumnValue(Columns.AcertoRetroativosFerias, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.AcertoRetroativosFerias, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' This is the Acerto column for the Natal group, index 23.
		''' </summary>
		<XmlAttribute("AcertoRetroativosNatal")> _
		Public Property AcertoRetroativosNatal() As Double
			Get
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.AcertoRetroativosNatal)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.AcertoRetroativosNatal, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property AcertoRetroativosNatalHasValue() as Boolean 
			Get
				Return GetColumnValue(Of Double?)(Columns.AcertoRetroativosNatal).HasValue
			End Get
			Set(Value as boolean)
				Dim t as Double? = GetColumnValue(Of Double?)(Columns.AcertoRetroativosNatal)
				If Not Value Then
					SetColumnValue(Columns.AcertoRetroativosNatal, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.AcertoRetroativosNatal, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' This is the last column property. Its typed column is index 24, and its Columns field is
		''' the last string in the structure.
		''' </summary>
		<XmlAttribute("AcertoRetroativosPensoes")> _
		Public Property AcertoRetroativosPensoes() As Double
			Get
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.AcertoRetroativosPensoes)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.AcertoRetroativosPensoes, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property AcertoRetroativosPensoesHasValue() as Boolean 
			Get
				Return GetColumnValue(Of Double?)(Columns.AcertoRetroativosPensoes).HasValue
			End Get
			Set(Value as boolean)
				Dim t as Double? = GetColumnValue(Of Double?)(Columns.AcertoRetroativosPensoes)
				If Not Value Then
					SetColumnValue(Columns.AcertoRetroativosPensoes, Nothing)
				Else If Value and not t.HasValue Then
					SetColumnValue(Columns.AcertoRetroativosPensoes, 0)
				End If
			End Set
		End Property
		
		#End Region
		
		#Region "Insert and Update"
		
	    ''' <summary>
	    ''' Inserts one row built from the arguments. The key is not a parameter because the column
	    ''' is auto-increment and the database assigns it. Every other column is set here, so none
	    ''' of them is stored as NULL by this path; a zero amount is stored as 0.
	    ''' </summary>
	    Public Shared Sub Insert(ByVal varFk_Vencimento As Integer ,ByVal varValorTributavel As Double ,ByVal varTaxaAplicada As Double ,ByVal varValorDesconto As Double ,ByVal varValorTributavelPensoes As Double ,ByVal varTaxaAplicadaPensoes As Double ,ByVal varValorDescontoPensoes As Double ,ByVal varValorTributavelAnosAnteriores As Double ,ByVal varTaxaAplicadaAnosAnteriores As Double ,ByVal varValorDescontoAnosAnteriores As Double ,ByVal varCreatedOn As DateTime ,ByVal varCreatedBy As String ,ByVal varModifiedOn As DateTime ,ByVal varModifiedBy As String ,ByVal varValorTributavelFerias As Double ,ByVal varTaxaAplicadaFerias As Double ,ByVal varValorDescontoFerias As Double ,ByVal varValorTributavelNatal As Double ,ByVal varTaxaAplicadaNatal As Double ,ByVal varValorDescontoNatal As Double ,ByVal varAcertoRetroativos As Double ,ByVal varAcertoRetroativosFerias As Double ,ByVal varAcertoRetroativosNatal As Double ,ByVal varAcertoRetroativosPensoes As Double )
		    ' The parameterless constructor builds the schema, runs SetDefaults and marks the
		    ' record new, so the Save at the end inserts.
		    Dim item As New VencimentosDescontosIRSSupl()
			
			' A zero here is stored as 0, not NULL; Insert has no way to leave the link empty.
			item.Fk_Vencimento = varFk_Vencimento
			
			' Each Double argument is stored even when it is 0. A row written by Insert therefore
			' has HasValue True for all 19 Double columns.
			item.ValorTributavel = varValorTributavel
			
			item.TaxaAplicada = varTaxaAplicada
			
			item.ValorDesconto = varValorDesconto
			
			item.ValorTributavelPensoes = varValorTributavelPensoes
			
			item.TaxaAplicadaPensoes = varTaxaAplicadaPensoes
			
			item.ValorDescontoPensoes = varValorDescontoPensoes
			
			item.ValorTributavelAnosAnteriores = varValorTributavelAnosAnteriores
			
			item.TaxaAplicadaAnosAnteriores = varTaxaAplicadaAnosAnteriores
			
			item.ValorDescontoAnosAnteriores = varValorDescontoAnosAnteriores
			
			' CreatedOn and ModifiedOn are taken from the caller as given, and the user names are
			' passed in separately from the name handed to Save.
			item.CreatedOn = varCreatedOn
			
			' The argument is passed through unchanged. No default user name is substituted here.
			item.CreatedBy = varCreatedBy
			
			' ModifiedOn is written on insert as well, so a new row carries both timestamps
			' exactly as the caller supplied them.
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			' The parameters follow the schema order, with the four audit values in the middle.
			' Callers passing arguments by position have to keep that order.
			item.ValorTributavelFerias = varValorTributavelFerias
			
			item.TaxaAplicadaFerias = varTaxaAplicadaFerias
			
			item.ValorDescontoFerias = varValorDescontoFerias
			
			item.ValorTributavelNatal = varValorTributavelNatal
			
			item.TaxaAplicadaNatal = varTaxaAplicadaNatal
			
			item.ValorDescontoNatal = varValorDescontoNatal
			
			item.AcertoRetroativos = varAcertoRetroativos
			
			item.AcertoRetroativosFerias = varAcertoRetroativosFerias
			
			item.AcertoRetroativosNatal = varAcertoRetroativosNatal
			
			' This is the last assignment. All 24 columns other than the key have now been set.
			item.AcertoRetroativosPensoes = varAcertoRetroativosPensoes
			
		
		    ' HttpContext.Current is Nothing outside an ASP.NET request, for example on a
		    ' background thread or in a batch job. In that case the thread principal supplies the
		    ' user name. Both branches hand the name to Save as the acting user.
		    If System.Web.HttpContext.Current IsNot Nothing Then
                ' Because the record was marked new, Save inserts it, and the database assigns the
                ' auto-increment key.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' The name comes from the principal attached to the current thread, so it depends
                ' on how the host set that principal.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub
		

	    ''' <summary>
	    ''' Update builds a fresh record instead of loading the stored row, so every column is
	    ''' overwritten with the arguments, including CreatedOn and CreatedBy. Callers must pass the
	    ''' stored creation values back in, or those values are replaced. No column can be set back
	    ''' to NULL through this method, because every value parameter is a non-nullable type.
	    ''' </summary>
	    Public Shared Sub Update(ByVal varPk_VencimentoDescontoIRSSupl As Integer ,ByVal varFk_Vencimento As Integer ,ByVal varValorTributavel As Double ,ByVal varTaxaAplicada As Double ,ByVal varValorDesconto As Double ,ByVal varValorTributavelPensoes As Double ,ByVal varTaxaAplicadaPensoes As Double ,ByVal varValorDescontoPensoes As Double ,ByVal varValorTributavelAnosAnteriores As Double ,ByVal varTaxaAplicadaAnosAnteriores As Double ,ByVal varValorDescontoAnosAnteriores As Double ,ByVal varCreatedOn As DateTime ,ByVal varCreatedBy As String ,ByVal varModifiedOn As DateTime ,ByVal varModifiedBy As String ,ByVal varValorTributavelFerias As Double ,ByVal varTaxaAplicadaFerias As Double ,ByVal varValorDescontoFerias As Double ,ByVal varValorTributavelNatal As Double ,ByVal varTaxaAplicadaNatal As Double ,ByVal varValorDescontoNatal As Double ,ByVal varAcertoRetroativos As Double ,ByVal varAcertoRetroativosFerias As Double ,ByVal varAcertoRetroativosNatal As Double ,ByVal varAcertoRetroativosPensoes As Double )
			' The parameterless constructor runs SetDefaults, but every column is then overwritten
			' by an argument, so no default reaches the database through this update.
			Dim item As New VencimentosDescontosIRSSupl()
			
				' The key decides which row is updated, so it must be the key of a row that
				' already exists.
				item.Pk_VencimentoDescontoIRSSupl = varPk_VencimentoDescontoIRSSupl
			
				item.Fk_Vencimento = varFk_Vencimento
			
				item.ValorTributavel = varValorTributavel
			
				item.TaxaAplicada = varTaxaAplicada
			
				item.ValorDesconto = varValorDesconto
			
				item.ValorTributavelPensoes = varValorTributavelPensoes
			
				item.TaxaAplicadaPensoes = varTaxaAplicadaPensoes
			
				item.ValorDescontoPensoes = varValorDescontoPensoes
			
				item.ValorTributavelAnosAnteriores = varValorTributavelAnosAnteriores
			
				item.TaxaAplicadaAnosAnteriores = varTaxaAplicadaAnosAnteriores
			
				item.ValorDescontoAnosAnteriores = varValorDescontoAnosAnteriores
			
				' For example, a caller that reads CreatedOn from a row where it is NULL gets 1
				' January 1900. Passing that back here stores that date in place of the NULL.
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
				' For example, a caller that reads ValorTributavelFerias from a row where it is
				' NULL gets 0. Passing it back here turns the NULL into a stored 0.
				item.ValorTributavelFerias = varValorTributavelFerias
			
				item.TaxaAplicadaFerias = varTaxaAplicadaFerias
			
				item.ValorDescontoFerias = varValorDescontoFerias
			
				item.ValorTributavelNatal = varValorTributavelNatal
			
				item.TaxaAplicadaNatal = varTaxaAplicadaNatal
			
				item.ValorDescontoNatal = varValorDescontoNatal
			
				item.AcertoRetroativos = varAcertoRetroativos
			
				item.AcertoRetroativosFerias = varAcertoRetroativosFerias
			
				item.AcertoRetroativosNatal = varAcertoRetroativosNatal
			
				' This is the last column assignment. All 25 columns, the key included, are now
				' set before Save.
				item.AcertoRetroativosPensoes = varAcertoRetroativosPensoes
			
			' The constructor marked the record new. Clearing IsNew before Save is what makes Save
			' update the row with this key instead of inserting a new row. Without this line every
			' call would insert.
			item.IsNew = False
			
		    ' Same user lookup as in Insert; if the source of the user name changes, the two
		    ' places must change together.
		    If System.Web.HttpContext.Current IsNot Nothing Then
                ' With IsNew cleared, Save writes an update for the row whose key was assigned
                ' above, rather than an insert.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' This is the same thread-principal fallback as in Insert, used when no HTTP
                ' request is active.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub

		
		#End Region
		
		
		#Region "Typed Columns"
		''' <summary>
		''' Each index must equal the column's position in GetTableSchema, counting from 0. The key
		''' is 0, FK_Vencimento is 1, and AcertoRetroativosPensoes, the 25th column added, is 24.
		''' </summary>
		Public Shared ReadOnly Property Pk_VencimentoDescontoIRSSuplColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
            Get
                ' Index 1 matches FK_Vencimento, the second column added.
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorTributavelColumn() As TableSchema.TableColumn
            Get
                ' Index 2 matches ValorTributavel, the first column of the base group.
                Return Schema.Columns(2)
            End Get
        End Property
        
        Public Shared ReadOnly Property TaxaAplicadaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorDescontoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorTributavelPensoesColumn() As TableSchema.TableColumn
            Get
                ' Index 5 is the first column of the Pensoes group.
                Return Schema.Columns(5)
            End Get
        End Property
        
        Public Shared ReadOnly Property TaxaAplicadaPensoesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorDescontoPensoesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorTributavelAnosAnterioresColumn() As TableSchema.TableColumn
            Get
                ' Index 8 is the first column of the AnosAnteriores group.
                Return Schema.Columns(8)
            End Get
        End Property
        
        Public Shared ReadOnly Property TaxaAplicadaAnosAnterioresColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorDescontoAnosAnterioresColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
        
        ''' <summary>
        ''' CreatedOn is the 12th column added, so its index is 11. The four audit columns sit
        ''' between the prior-year group and the holiday group, not at the end, so the indexes after
        ''' 14 depend on them too.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                ' Index 12 is CreatedBy, one of the two AnsiString columns.
                Return Schema.Columns(12)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 14 is ModifiedBy, the last audit column.
                Return Schema.Columns(14)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorTributavelFeriasColumn() As TableSchema.TableColumn
            Get
                ' Index 15 is the first column after the four audit columns, which start at 11.
                Return Schema.Columns(15)
            End Get
        End Property
        
        Public Shared ReadOnly Property TaxaAplicadaFeriasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorDescontoFeriasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorTributavelNatalColumn() As TableSchema.TableColumn
            Get
                ' Index 18 is the first column of the Natal group.
                Return Schema.Columns(18)
            End Get
        End Property
        
        Public Shared ReadOnly Property TaxaAplicadaNatalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorDescontoNatalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property
        
        Public Shared ReadOnly Property AcertoRetroativosColumn() As TableSchema.TableColumn
            Get
                ' Index 21 is the first of the four Acerto columns.
                Return Schema.Columns(21)
            End Get
        End Property
        
        Public Shared ReadOnly Property AcertoRetroativosFeriasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(22)
            End Get
        End Property
        
        Public Shared ReadOnly Property AcertoRetroativosNatalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(23)
            End Get
        End Property
        
        Public Shared ReadOnly Property AcertoRetroativosPensoesColumn() As TableSchema.TableColumn
            Get
                ' This is the highest valid index. A column added to the schema later would take
                ' index 25.
                Return Schema.Columns(24)
            End Get
        End Property
        
		#End Region	
		
		#Region "Columns Struct"
		''' <summary>
		''' Column name strings used with GetColumnValue, SetColumnValue and LoadByParam. Each must
		''' equal the ColumnName given in GetTableSchema. For the two key columns the database name
		''' differs from the member name in case.
		''' </summary>
		Public Structure Columns
		
			 ''' <summary>
			 ''' A Visual Basic Structure must declare at least one instance member, which is why
			 ''' this field exists; nothing reads it.
			 ''' </summary>
			 Dim x as Integer
			 
			 ''' <summary>
			 ''' Every property, typed or HasValue, reads this field each time it runs, so the value
			 ''' here decides which column the key property touches.
			 ''' </summary>
			 Public Shared Pk_VencimentoDescontoIRSSupl As String = "PK_VencimentoDescontoIRSSupl"
			 ''' <summary>
			 ''' The database column is FK_Vencimento with upper-case FK, while the property and its
			 ''' XML attribute are spelled Fk_Vencimento.
			 ''' </summary>
			 Public Shared Fk_Vencimento As String = "FK_Vencimento"
			 ''' <summary>
			 ''' From this field on, each string equals its member name exactly.
			 ''' </summary>
			 Public Shared ValorTributavel As String = "ValorTributavel"
			 Public Shared TaxaAplicada As String = "TaxaAplicada"
			 Public Shared ValorDesconto As String = "ValorDesconto"
			 Public Shared ValorTributavelPensoes As String = "ValorTributavelPensoes"
			 Public Shared TaxaAplicadaPensoes As String = "TaxaAplicadaPensoes"
			 Public Shared ValorDescontoPensoes As String = "ValorDescontoPensoes"
			 Public Shared ValorTributavelAnosAnteriores As String = "ValorTributavelAnosAnteriores"
			 Public Shared TaxaAplicadaAnosAnteriores As String = "TaxaAplicadaAnosAnteriores"
			 Public Shared ValorDescontoAnosAnteriores As String = "ValorDescontoAnosAnteriores"
			 ''' <summary>
			 ''' The four audit names follow the AnosAnteriores names here, in the same order as in
			 ''' the schema. Nothing reads these fields by position, only by name.
			 ''' </summary>
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
			 Public Shared ValorTributavelFerias As String = "ValorTributavelFerias"
			 Public Shared TaxaAplicadaFerias As String = "TaxaAplicadaFerias"
			 Public Shared ValorDescontoFerias As String = "ValorDescontoFerias"
			 Public Shared ValorTributavelNatal As String = "ValorTributavelNatal"
			 Public Shared TaxaAplicadaNatal As String = "TaxaAplicadaNatal"
			 Public Shared ValorDescontoNatal As String = "ValorDescontoNatal"
			 Public Shared AcertoRetroativos As String = "AcertoRetroativos"
			 Public Shared AcertoRetroativosFerias As String = "AcertoRetroativosFerias"
			 Public Shared AcertoRetroativosNatal As String = "AcertoRetroativosNatal"
			 ''' <summary>
			 ''' This is the last name in the structure. It matches the column added last in
			 ''' GetTableSchema.
			 ''' </summary>
			 Public Shared AcertoRetroativosPensoes As String = "AcertoRetroativosPensoes"
			
		End Structure
		#End Region
		
	End Class
	
End Namespace
