' Maps one row of the R_ReconciliacaoBancariaMovimento table in the dbo schema, reached through
' the SubSonicProviderGallerex provider, onto typed properties of an ActiveRecord. Every
' constructor first runs SetSQLProps, which builds the twelve-column table schema once and
' registers it with the provider. Column lookups, CreateQuery and the shared column accessors all
' rely on that shared schema. Each property reads and writes the record's columns by the names
' held in the Columns structure. Nullable columns get a companion HasValue flag because their
' getters replace NULL with 0 or 1900-01-01. The shared Insert and Update build a record from
' plain arguments and save it under the current identity name.
Option Strict Off

Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALSASE
	''' <summary>
	''' This is an ActiveRecord class which wraps the R_ReconciliacaoBancariaMovimento table.
	''' </summary>
	<Serializable()> _
	Public Class ReconciliacaoBancariaMovimento
		Inherits ActiveRecord(Of ReconciliacaoBancariaMovimento)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved record: application defaults from SetDefaults are applied, and
		''' MarkNew makes the next Save an insert.
		''' </summary>
		Public Sub New()
			SetSQLProps()
            InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is False, neither ForceDefaults nor SetDefaults runs, so the
		''' columns start empty; either way the record is marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' Wraps the base SetDefaults call used by the parameterless, key and column/value
		''' constructors.
		''' </summary>
		Private Sub InitSetDefaults()
    SetDefaults()
End Sub

		''' <summary>
		''' Loads the row whose primary key equals keyID; defaults are set before loading, so the
		''' loaded values replace them.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
            InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		 
		''' <summary>
		''' Loads through a single column/value condition rather than the primary key; the Columns
		''' structure supplies the column names.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
            InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub

		''' <summary>
		''' Every constructor calls this first, so the shared schema exists before any column is
		''' read, set or loaded.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema lazily on first access, so shared members such as CreateQuery and the
		''' column accessors work even before any instance is created.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
                If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		
        ''' <summary>
        ''' Builds the schema only while IsSchemaInitialized is False, so the repeat calls from each
        ''' constructor do nothing after the first. Columns are added in a fixed order, and the
        ''' shared column accessors depend on that order by index, from
        ''' PK_ReconciliacaoBancariaMovimento at 0 to ModifiedBy at 11. Inserting or reordering a
        ''' column here shifts those indexes.
        ''' </summary>
        Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("R_ReconciliacaoBancariaMovimento", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                ' A fresh column collection is created so the schema starts empty before the
                ' twelve columns are added.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns
                Dim colvarPk_ReconciliacaoBancariaMovimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_ReconciliacaoBancariaMovimento.ColumnName = "PK_ReconciliacaoBancariaMovimento"
                colvarPk_ReconciliacaoBancariaMovimento.DataType = DbType.Int32
                colvarPk_ReconciliacaoBancariaMovimento.MaxLength = 0
                colvarPk_ReconciliacaoBancariaMovimento.AutoIncrement = True
                colvarPk_ReconciliacaoBancariaMovimento.IsNullable = False
                colvarPk_ReconciliacaoBancariaMovimento.IsPrimaryKey = True
                colvarPk_ReconciliacaoBancariaMovimento.IsForeignKey = False
                colvarPk_ReconciliacaoBancariaMovimento.IsReadOnly = False
                schema.Columns.Add(colvarPk_ReconciliacaoBancariaMovimento)

                ' Both FK_ columns are nullable Int32 values; a NULL shows up through the HasValue
                ' properties rather than through the Integer getters.
                Dim colvarFk_ReconciliacaoBancaria As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_ReconciliacaoBancaria.ColumnName = "FK_ReconciliacaoBancaria"
                colvarFk_ReconciliacaoBancaria.DataType = DbType.Int32
                colvarFk_ReconciliacaoBancaria.MaxLength = 0
                colvarFk_ReconciliacaoBancaria.AutoIncrement = False
                colvarFk_ReconciliacaoBancaria.IsNullable = True
                colvarFk_ReconciliacaoBancaria.IsPrimaryKey = False
                colvarFk_ReconciliacaoBancaria.IsForeignKey = False
                colvarFk_ReconciliacaoBancaria.IsReadOnly = False
                schema.Columns.Add(colvarFk_ReconciliacaoBancaria)

                Dim colvarFk_FolhaCofreMovimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_FolhaCofreMovimento.ColumnName = "FK_FolhaCofreMovimento"
                colvarFk_FolhaCofreMovimento.DataType = DbType.Int32
                colvarFk_FolhaCofreMovimento.MaxLength = 0
                colvarFk_FolhaCofreMovimento.AutoIncrement = False
                colvarFk_FolhaCofreMovimento.IsNullable = True
                colvarFk_FolhaCofreMovimento.IsPrimaryKey = False
                colvarFk_FolhaCofreMovimento.IsForeignKey = False
                colvarFk_FolhaCofreMovimento.IsReadOnly = False
                schema.Columns.Add(colvarFk_FolhaCofreMovimento)

                ' Every column after the key is nullable, which is why the matching properties
                ' below substitute placeholders and offer HasValue flags.
                Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarData.ColumnName = "Data"
                colvarData.DataType = DbType.DateTime
                colvarData.MaxLength = 0
                colvarData.AutoIncrement = False
                colvarData.IsNullable = True
                colvarData.IsPrimaryKey = False
                colvarData.IsForeignKey = False
                colvarData.IsReadOnly = False
                schema.Columns.Add(colvarData)

                Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDescricao.ColumnName = "Descricao"
                ' Descricao is a non-Unicode string of at most 255 characters; CreatedBy and
                ' ModifiedBy below allow 50.
                colvarDescricao.DataType = DbType.AnsiString
                colvarDescricao.MaxLength = 255
                colvarDescricao.AutoIncrement = False
                colvarDescricao.IsNullable = True
                colvarDescricao.IsPrimaryKey = False
                colvarDescricao.IsForeignKey = False
                colvarDescricao.IsReadOnly = False
                schema.Columns.Add(colvarDescricao)

                Dim colvarDebito As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDebito.ColumnName = "Debito"
                ' Debito and Credito are stored as Double, so amounts carry binary floating-point
                ' rounding; for example, 0.1 + 0.2 reads back as 0.30000000000000004.
                colvarDebito.DataType = DbType.Double
                colvarDebito.MaxLength = 0
                colvarDebito.AutoIncrement = False
                colvarDebito.IsNullable = True
                colvarDebito.IsPrimaryKey = False
                colvarDebito.IsForeignKey = False
                colvarDebito.IsReadOnly = False
                schema.Columns.Add(colvarDebito)

                Dim colvarCredito As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCredito.ColumnName = "Credito"
                colvarCredito.DataType = DbType.Double
                colvarCredito.MaxLength = 0
                colvarCredito.AutoIncrement = False
                colvarCredito.IsNullable = True
                colvarCredito.IsPrimaryKey = False
                colvarCredito.IsForeignKey = False
                colvarCredito.IsReadOnly = False
                schema.Columns.Add(colvarCredito)

                Dim colvarDataMovimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDataMovimento.ColumnName = "DataMovimento"
                colvarDataMovimento.DataType = DbType.DateTime
                colvarDataMovimento.MaxLength = 0
                colvarDataMovimento.AutoIncrement = False
                colvarDataMovimento.IsNullable = True
                colvarDataMovimento.IsPrimaryKey = False
                colvarDataMovimento.IsForeignKey = False
                colvarDataMovimento.IsReadOnly = False
                schema.Columns.Add(colvarDataMovimento)

                ' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are ordinary nullable columns
                ' here, and nothing in this schema fills them automatically.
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
                colvarCreatedBy.MaxLength = 50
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
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                ' The schema is registered with the SubSonicProviderGallerex provider under the table
                ' name, so queries built later can resolve R_ReconciliacaoBancariaMovimento.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("R_ReconciliacaoBancariaMovimento",schema)
			End If
		End Sub
		
		''' <summary>
		''' Returns a fresh Query over this table; reading Schema first guarantees the schema has
		''' been built.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		  
		<XmlAttribute("Pk_ReconciliacaoBancariaMovimento")> _
		Public Property Pk_ReconciliacaoBancariaMovimento As Integer
			Get
				' The key is non-nullable, so it is read directly as Integer and has no HasValue
				' companion.
				Return GetColumnValue(Of Integer)(Columns.Pk_ReconciliacaoBancariaMovimento)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_ReconciliacaoBancariaMovimento, value)
			End Set
		End Property
		  
		<XmlAttribute("Fk_ReconciliacaoBancaria")> _
		Public Property Fk_ReconciliacaoBancaria As Integer
			Get
                ' Reads the column as Integer? so a NULL FK_ReconciliacaoBancaria comes back as 0;
                ' without Fk_ReconciliacaoBancariaHasValue, callers cannot tell NULL from a stored
                ' 0.
                Dim varResult As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ReconciliacaoBancaria)
				Return If(varResult Is Nothing, 0, varResult)
			End Get
			Set(ByVal value As Integer)
				' Always stores a non-null value; to write NULL, set
				' Fk_ReconciliacaoBancariaHasValue to False afterwards.
				SetColumnValue(Columns.Fk_ReconciliacaoBancaria, value)
			End Set
		End Property
		
		''' <summary>
		''' Excluded from XML. Reading it reports whether the column is non-NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_ReconciliacaoBancariaHasValue As Boolean
			Get
				Return If(GetColumnValue(Of Integer?)(Columns.Fk_ReconciliacaoBancaria) IsNot Nothing, True, False)
			End Get
			Set(ByVal value As Boolean)
				Dim varResult As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ReconciliacaoBancaria)
				' False clears the column to NULL whatever it held. True writes the 0 placeholder
				' only when the column is NULL, so an existing value such as 42 is kept.
				If Not value Then
				SetColumnValue(Columns.Fk_ReconciliacaoBancaria, Nothing)
				ElseIf value And varResult Is Nothing Then
				SetColumnValue(Columns.Fk_ReconciliacaoBancaria, 0) 
				End If
			End Set
		End Property
		  
		<XmlAttribute("Fk_FolhaCofreMovimento")> _
		Public Property Fk_FolhaCofreMovimento As Integer
			Get
                ' Same pattern as Fk_ReconciliacaoBancaria: NULL reads as 0, and
                ' Fk_FolhaCofreMovimentoHasValue tells the two apart.
                Dim varResult As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FolhaCofreMovimento)
				Return If(varResult Is Nothing, 0, varResult)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_FolhaCofreMovimento, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_FolhaCofreMovimentoHasValue As Boolean
			Get
				Return If(GetColumnValue(Of Integer?)(Columns.Fk_FolhaCofreMovimento) IsNot Nothing, True, False)
			End Get
			Set(ByVal value As Boolean)
				Dim varResult As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FolhaCofreMovimento)
				' False nulls the column; True fills in 0 only when the column is NULL.
				If Not value Then
				SetColumnValue(Columns.Fk_FolhaCofreMovimento, Nothing)
				ElseIf value And varResult Is Nothing Then
				SetColumnValue(Columns.Fk_FolhaCofreMovimento, 0) 
				End If
			End Set
		End Property
		  
		<XmlAttribute("Data")> _
		Public Property Data As DateTime
			Get
                Dim varResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data)
				' A NULL date reads as 1 January 1900, so a stored value of exactly that date
				' looks the same here as NULL; DataHasValue tells them apart.
				Return If(varResult Is Nothing, New DateTime(1900,1,1), varResult)
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.Data, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DataHasValue As Boolean
			Get
				Return If(GetColumnValue(Of DateTime?)(Columns.Data) IsNot Nothing, True, False)
			End Get
			Set(ByVal value As Boolean)
				Dim varResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data)
				' True on a NULL Data stores 1900-01-01, the same placeholder the getter returns,
				' so reading Data gives the same result before and after.
				If Not value Then
				SetColumnValue(Columns.Data, Nothing)
				ElseIf value And varResult Is Nothing Then
				SetColumnValue(Columns.Data, New DateTime(1900,1,1)) 
				End If
			End Set
		End Property
		  
		<XmlAttribute("Descricao")> _
		Public Property Descricao As String
			Get
				' String columns are returned as GetColumnValue yields them, with no placeholder
				' and no HasValue companion.
				Return GetColumnValue(Of String)(Columns.Descricao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Descricao, value)
			End Set
		End Property
		  
		<XmlAttribute("Debito")> _
		Public Property Debito As Double
			Get
                ' NULL reads as 0; for example, a movement with only Credito set reads Debito as 0
                ' with DebitoHasValue False.
                Dim varResult As Double? = GetColumnValue(Of Double?)(Columns.Debito)
				Return If(varResult Is Nothing, 0, varResult)
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Debito, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DebitoHasValue As Boolean
			Get
				Return If(GetColumnValue(Of Double?)(Columns.Debito) IsNot Nothing, True, False)
			End Get
			Set(ByVal value As Boolean)
				Dim varResult As Double? = GetColumnValue(Of Double?)(Columns.Debito)
				' Same rule as the other flags: False nulls the column, and True fills in 0 only
				' when it is NULL.
				If Not value Then
				SetColumnValue(Columns.Debito, Nothing)
				ElseIf value And varResult Is Nothing Then
				SetColumnValue(Columns.Debito, 0) 
				End If
			End Set
		End Property
		  
		<XmlAttribute("Credito")> _
		Public Property Credito As Double
			Get
                ' NULL reads as 0; CreditoHasValue distinguishes it from a stored zero.
                Dim varResult As Double? = GetColumnValue(Of Double?)(Columns.Credito)
				Return If(varResult Is Nothing, 0, varResult)
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Credito, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreditoHasValue As Boolean
			Get
				Return If(GetColumnValue(Of Double?)(Columns.Credito) IsNot Nothing, True, False)
			End Get
			Set(ByVal value As Boolean)
				Dim varResult As Double? = GetColumnValue(Of Double?)(Columns.Credito)
				If Not value Then
				SetColumnValue(Columns.Credito, Nothing)
				ElseIf value And varResult Is Nothing Then
				SetColumnValue(Columns.Credito, 0) 
				End If
			End Set
		End Property
		  
		<XmlAttribute("DataMovimento")> _
		Public Property DataMovimento As DateTime
			Get
                Dim varResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataMovimento)
				' NULL reads as 1900-01-01, as for Data.
				Return If(varResult Is Nothing, New DateTime(1900,1,1), varResult)
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DataMovimento, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DataMovimentoHasValue As Boolean
			Get
				Return If(GetColumnValue(Of DateTime?)(Columns.DataMovimento) IsNot Nothing, True, False)
			End Get
			Set(ByVal value As Boolean)
				Dim varResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataMovimento)
				If Not value Then
				SetColumnValue(Columns.DataMovimento, Nothing)
				ElseIf value And varResult Is Nothing Then
				SetColumnValue(Columns.DataMovimento, New DateTime(1900,1,1)) 
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
                Dim varResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				' NULL reads as 1900-01-01. Insert always passes a DateTime, so a record inserted
				' through it never stores NULL here.
				Return If(varResult Is Nothing, New DateTime(1900,1,1), varResult)
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing, True, False)
			End Get
			Set(ByVal value As Boolean)
				Dim varResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
				SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And varResult Is Nothing Then
				SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1)) 
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
                Dim varResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				Return If(varResult Is Nothing, New DateTime(1900,1,1), varResult)
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing, True, False)
			End Get
			Set(ByVal value As Boolean)
				Dim varResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And varResult Is Nothing Then
				SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1)) 
				End If
			End Set
		End Property
		  
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names used as keys for GetColumnValue and SetColumnValue; each
		''' value must match the ColumnName given in GetTableSchema.
		''' </summary>
		Public Structure Columns
			   Public x As Integer
			   Public Shared Pk_ReconciliacaoBancariaMovimento As String = "PK_ReconciliacaoBancariaMovimento"
			   Public Shared Fk_ReconciliacaoBancaria As String = "FK_ReconciliacaoBancaria"
			   Public Shared Fk_FolhaCofreMovimento As String = "FK_FolhaCofreMovimento"
			   Public Shared Data As String = "Data"
			   Public Shared Descricao As String = "Descricao"
			   Public Shared Debito As String = "Debito"
			   Public Shared Credito As String = "Credito"
			   Public Shared DataMovimento As String = "DataMovimento"
			   Public Shared CreatedOn As String = "CreatedOn"
			   Public Shared CreatedBy As String = "CreatedBy"
			   Public Shared ModifiedOn As String = "ModifiedOn"
			   Public Shared ModifiedBy As String = "ModifiedBy"
		End Structure
		#End Region
        
        #Region "Shared "
        ''' <summary>
        ''' Inserts one row from plain values. Every parameter is non-nullable, so each nullable
        ''' column is written with a value; a NULL foreign key or date has to be set through a
        ''' HasValue property on an instance instead. The key is omitted because the database
        ''' generates it.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_ReconciliacaoBancaria As Integer ,ByVal varFk_FolhaCofreMovimento As Integer ,ByVal varData As DateTime ,ByVal varDescricao As String ,ByVal varDebito As Double ,ByVal varCredito As Double ,ByVal varDataMovimento As DateTime ,ByVal varCreatedOn As DateTime ,ByVal varCreatedBy As String ,ByVal varModifiedOn As DateTime ,ByVal varModifiedBy As String )
		' The parameterless constructor marks the record new and applies SetDefaults before the
		' arguments overwrite every column.
		Dim item As New ReconciliacaoBancariaMovimento()
		
			item.Fk_ReconciliacaoBancaria = varFk_ReconciliacaoBancaria
			
			item.Fk_FolhaCofreMovimento = varFk_FolhaCofreMovimento
			
			item.Data = varData
			
			item.Descricao = varDescricao
			
			item.Debito = varDebito
			
			item.Credito = varCredito
			
			item.DataMovimento = varDataMovimento
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
	    ' Inside a web request the identity name comes from the request's user; otherwise it comes
	    ' from the thread principal, so callers outside a request still pass a name to Save.
	    If System.Web.HttpContext.Current IsNot Nothing Then
		    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	    Else
		    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If
        End Sub
        
        ''' <summary>
        ''' Overwrites every column of the row identified by varPk_ReconciliacaoBancariaMovimento
        ''' without loading it first. Any column the caller does not want changed, including
        ''' CreatedOn and CreatedBy, must be passed with its current value.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_ReconciliacaoBancariaMovimento As Integer ,ByVal varFk_ReconciliacaoBancaria As Integer ,ByVal varFk_FolhaCofreMovimento As Integer ,ByVal varData As DateTime ,ByVal varDescricao As String ,ByVal varDebito As Double ,ByVal varCredito As Double ,ByVal varDataMovimento As DateTime ,ByVal varCreatedOn As DateTime ,ByVal varCreatedBy As String ,ByVal varModifiedOn As DateTime ,ByVal varModifiedBy As String )
		Dim item As New ReconciliacaoBancariaMovimento()
		
			item.Pk_ReconciliacaoBancariaMovimento = varPk_ReconciliacaoBancariaMovimento

			item.Fk_ReconciliacaoBancaria = varFk_ReconciliacaoBancaria
			
			item.Fk_FolhaCofreMovimento = varFk_FolhaCofreMovimento
			
			item.Data = varData
			
			item.Descricao = varDescricao
			
			item.Debito = varDebito
			
			item.Credito = varCredito
			
			item.DataMovimento = varDataMovimento
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
	    ' The constructor marked the record new; clearing IsNew makes Save update the existing row
	    ' instead of inserting another one.
	    item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
		    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	    Else
		    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If
        End Sub
        
        #End Region
        
        #Region "Columns"
        ''' <summary>
        ''' Returns the key column at position 0 of the schema; these indexes follow the order of
        ''' Columns.Add in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ReconciliacaoBancariaMovimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ReconciliacaoBancariaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_FolhaCofreMovimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property DebitoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreditoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataMovimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				' Index 11 is the last of the twelve columns added.
				Return Schema.Columns(11)
			End Get
		End Property
		
		#End Region
		
		#Region "Foreign Keys"
		
		#End Region
		
    End Class
End Namespace
