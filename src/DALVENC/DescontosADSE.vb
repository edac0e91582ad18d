' Maps one database table of deduction and pay figures per employee to a SubSonic ActiveRecord, so
' each instance is one row whose columns are read and written through typed properties. The column
' layout is built once in GetTableSchema, kept as the shared BaseSchema and registered with the
' named data provider. The constructors, Schema, CreateQuery and the positional column accessors
' all rely on that layout, so it must exist before any row is loaded, set or queried. Nullable
' number and date columns appear as plain values with a paired HasValue flag, where null reads
' back as zero or 1 January 1900. The shared Insert and Update helpers fill a fresh instance from
' their arguments and save it under the current user's name.
Option Strict On
Option Explicit On

Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
	''' <summary>
	''' This is an ActiveRecord class which wraps the DescontosADSE table.
	''' </summary>
	<Serializable()> _
	Public Class DescontosADSE
		Inherits ActiveRecord(Of DescontosADSE)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds a blank row meant for inserting. The schema is ensured first because the defaults
		''' and column setters depend on it, and MarkNew comes last so that a later Save inserts.
		''' </summary>
		Public Sub New()
		  SetSQLProps()
		  InitSetDefaults()
		  MarkNew()
		End Sub
		
		''' <summary>
		''' Like the blank constructor, but SetDefaults is skipped. When useDatabaseDefaults is
		''' True, ForceDefaults is applied instead; when False, the row starts with neither kind of
		''' default.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
		  SetSQLProps()
          If (useDatabaseDefaults) Then
            ForceDefaults()
          End If
		  MarkNew()
		End Sub
        
		''' <summary>
		''' Lets several constructors share one call; SetDefaults comes from the ActiveRecord base.
		''' </summary>
		Private Sub InitSetDefaults()
		SetDefaults()
		End Sub
        
		''' <summary>
		''' Loads an existing row by its primary key, ID. Defaults are applied first and then
		''' replaced by whatever the load brings back. Unlike the blank constructors, MarkNew is not
		''' called here.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
		  SetSQLProps()
		  InitSetDefaults()
          LoadByKey(keyID)
		End Sub
        
		''' <summary>
		''' Loads the row whose named column equals columnValue; columnName should be one of the
		''' names in the Columns structure, for example Columns.IDFuncionario.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		  SetSQLProps()
		  InitSetDefaults()
		  LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Runs at the start of every constructor and from Schema, so the table layout is in place
		''' before any column value is touched.
		''' </summary>
		Protected Shared Sub SetSQLProps()
          GetTableSchema()
        End Sub
		#End Region
		
		#Region "Schema Accessor"
		''' <summary>
		''' Builds the schema on first access, so shared callers such as CreateQuery and the typed
		''' column accessors work even before any instance has been constructed.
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
		''' The column list is built only while IsSchemaInitialized is False, so later constructor
		''' calls reuse the shared BaseSchema. The order of the Add calls below fixes each column's
		''' index, which the typed column accessors read by position; inserting or reordering a
		''' column here shifts every later index.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If(Not IsSchemaInitialized)Then
				'Schema declaration
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("DescontosADSE", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
				'columns

				Dim colvarIDVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarIDVencimento.ColumnName = "IDVencimento"
				colvarIDVencimento.DataType = DbType.Int32
				colvarIDVencimento.MaxLength = 0
				colvarIDVencimento.AutoIncrement = False
				colvarIDVencimento.IsNullable = True
				colvarIDVencimento.IsPrimaryKey = False
				colvarIDVencimento.IsForeignKey = False
				colvarIDVencimento.IsReadOnly = False				
				schemaTable.Columns.Add(colvarIDVencimento)
				
				Dim colvarIDAbono As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarIDAbono.ColumnName = "IDAbono"
				colvarIDAbono.DataType = DbType.Int32
				colvarIDAbono.MaxLength = 0
				colvarIDAbono.AutoIncrement = False
				colvarIDAbono.IsNullable = True
				colvarIDAbono.IsPrimaryKey = False
				colvarIDAbono.IsForeignKey = False
				colvarIDAbono.IsReadOnly = False				
				schemaTable.Columns.Add(colvarIDAbono)
				
				Dim colvarIDFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarIDFuncionario.ColumnName = "IDFuncionario"
				colvarIDFuncionario.DataType = DbType.Int32
				colvarIDFuncionario.MaxLength = 0
				colvarIDFuncionario.AutoIncrement = False
				colvarIDFuncionario.IsNullable = True
				colvarIDFuncionario.IsPrimaryKey = False
				colvarIDFuncionario.IsForeignKey = False
				colvarIDFuncionario.IsReadOnly = False				
				schemaTable.Columns.Add(colvarIDFuncionario)
				
				Dim colvarDesconto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDesconto.ColumnName = "Desconto"
				colvarDesconto.DataType = DbType.Double
				colvarDesconto.MaxLength = 0
				colvarDesconto.AutoIncrement = False
				colvarDesconto.IsNullable = True
				colvarDesconto.IsPrimaryKey = False
				colvarDesconto.IsForeignKey = False
				colvarDesconto.IsReadOnly = False				
				schemaTable.Columns.Add(colvarDesconto)
				
				' Soma is a single fixed-width ANSI character, so the Soma property should hold at
				' most one character.
				Dim colvarSoma As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarSoma.ColumnName = "Soma"
				colvarSoma.DataType = DbType.AnsiStringFixedLength
				colvarSoma.MaxLength = 1
				colvarSoma.AutoIncrement = False
				colvarSoma.IsNullable = True
				colvarSoma.IsPrimaryKey = False
				colvarSoma.IsForeignKey = False
				colvarSoma.IsReadOnly = False				
				schemaTable.Columns.Add(colvarSoma)
				
				Dim colvarAcerto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAcerto.ColumnName = "Acerto"
				colvarAcerto.DataType = DbType.Double
				colvarAcerto.MaxLength = 0
				colvarAcerto.AutoIncrement = False
				colvarAcerto.IsNullable = True
				colvarAcerto.IsPrimaryKey = False
				colvarAcerto.IsForeignKey = False
				colvarAcerto.IsReadOnly = False				
				schemaTable.Columns.Add(colvarAcerto)
				
				Dim colvarTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarTotal.ColumnName = "Total"
				colvarTotal.DataType = DbType.Double
				colvarTotal.MaxLength = 0
				colvarTotal.AutoIncrement = False
				colvarTotal.IsNullable = True
				colvarTotal.IsPrimaryKey = False
				colvarTotal.IsForeignKey = False
				colvarTotal.IsReadOnly = False				
				schemaTable.Columns.Add(colvarTotal)
				
				Dim colvarRemuneracao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarRemuneracao.ColumnName = "Remuneracao"
				colvarRemuneracao.DataType = DbType.Double
				colvarRemuneracao.MaxLength = 0
				colvarRemuneracao.AutoIncrement = False
				colvarRemuneracao.IsNullable = True
				colvarRemuneracao.IsPrimaryKey = False
				colvarRemuneracao.IsForeignKey = False
				colvarRemuneracao.IsReadOnly = False				
				schemaTable.Columns.Add(colvarRemuneracao)
				
				' ID is the only primary key, the only auto-increment column and the only
				' non-nullable one; the database assigns it on insert, which is why Insert never
				' sets it.
				Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarId.ColumnName = "ID"
				colvarId.DataType = DbType.Int32
				colvarId.MaxLength = 0
				colvarId.AutoIncrement = True
				colvarId.IsNullable = False
				colvarId.IsPrimaryKey = True
				colvarId.IsForeignKey = False
				colvarId.IsReadOnly = False				
				schemaTable.Columns.Add(colvarId)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False				
				schemaTable.Columns.Add(colvarCreatedOn)
				
				' CreatedBy, ModifiedBy and DeletedBy each hold up to 100 ANSI characters.
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 100
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False				
				schemaTable.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False				
				schemaTable.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 100
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False				
				schemaTable.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False				
				schemaTable.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 100
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False				
				schemaTable.Columns.Add(colvarDeletedBy)
				
				' BaseSchema is assigned only after all fifteen columns are added, then registered
				' with the provider under the table name so queries on that name can find the
				' layout.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("DescontosADSE",schemaTable)
			End If
		End Sub
		#End Region
		
		#Region "Query Accessor"
		''' <summary>
		''' Returns a query over this table; going through Schema builds the layout first if needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' Null is returned as 0, so a stored 0 and a missing value look the same here;
		''' IDVencimentoHasValue tells them apart.
		''' </summary>
		<XmlAttribute("IDVencimento")> _
		Public Property IDVencimento As Integer
			Get
				Dim result? As Integer = GetColumnValue(Of Integer?)(Columns.IDVencimento)
				Return If(result Is Nothing, 0, result.Value)
			End Get
			Set
				SetColumnValue(Columns.IDVencimento, Value)
			End Set
		End Property
		
		''' <summary>
		''' Exposes whether IDVencimento is null, and is left out of XML. Setting True stores 0 only
		''' when the column is null and keeps any existing value; setting False clears it. For
		''' example, with IDVencimento at 7, setting True leaves 7, while setting False makes
		''' IDVencimento read 0 and this flag read False.
		''' </summary>
		<XmlIgnore> _
		Public Property IDVencimentoHasValue As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.IDVencimento).HasValue
			End Get
			Set
				If value Then
					If Not GetColumnValue(Of Integer?)(Columns.IDVencimento).HasValue Then
						SetColumnValue(Columns.IDVencimento, 0)
					End If
				Else
						SetColumnValue(Columns.IDVencimento, Nothing)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' Same null-to-0 rule as IDVencimento; IDAbonoHasValue shows a real null.
		''' </summary>
		<XmlAttribute("IDAbono")> _
		Public Property IDAbono As Integer
			Get
				Dim result? As Integer = GetColumnValue(Of Integer?)(Columns.IDAbono)
				Return If(result Is Nothing, 0, result.Value)
			End Get
			Set
				SetColumnValue(Columns.IDAbono, Value)
			End Set
		End Property
		
		''' <summary>
		''' Null flag for IDAbono; setting True keeps an existing value and setting False clears it.
		''' </summary>
		<XmlIgnore> _
		Public Property IDAbonoHasValue As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.IDAbono).HasValue
			End Get
			Set
				If value Then
					If Not GetColumnValue(Of Integer?)(Columns.IDAbono).HasValue Then
						SetColumnValue(Columns.IDAbono, 0)
					End If
				Else
						SetColumnValue(Columns.IDAbono, Nothing)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' Null reads as 0; IDFuncionarioHasValue shows a real null.
		''' </summary>
		<XmlAttribute("IDFuncionario")> _
		Public Property IDFuncionario As Integer
			Get
				Dim result? As Integer = GetColumnValue(Of Integer?)(Columns.IDFuncionario)
				Return If(result Is Nothing, 0, result.Value)
			End Get
			Set
				SetColumnValue(Columns.IDFuncionario, Value)
			End Set
		End Property
		
		''' <summary>
		''' Null flag for IDFuncionario, with the same set and clear rules as the other flags.
		''' </summary>
		<XmlIgnore> _
		Public Property IDFuncionarioHasValue As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.IDFuncionario).HasValue
			End Get
			Set
				If value Then
					If Not GetColumnValue(Of Integer?)(Columns.IDFuncionario).HasValue Then
						SetColumnValue(Columns.IDFuncionario, 0)
					End If
				Else
						SetColumnValue(Columns.IDFuncionario, Nothing)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' Null reads as 0.0, so a real zero deduction and a missing one differ only through
		''' DescontoHasValue.
		''' </summary>
		<XmlAttribute("Desconto")> _
		Public Property Desconto As Double
			Get
				Dim result? As Double = GetColumnValue(Of Double?)(Columns.Desconto)
				Return If(result Is Nothing, 0, result.Value)
			End Get
			Set
				SetColumnValue(Columns.Desconto, Value)
			End Set
		End Property
		
		''' <summary>
		''' Setting True on a null Desconto stores 0.0, which Desconto already reported, so only
		''' this flag changes.
		''' </summary>
		<XmlIgnore> _
		Public Property DescontoHasValue As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.Desconto).HasValue
			End Get
			Set
				If value Then
					If Not GetColumnValue(Of Double?)(Columns.Desconto).HasValue Then
						SetColumnValue(Columns.Desconto, 0)
					End If
				Else
						SetColumnValue(Columns.Desconto, Nothing)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' Text columns have no HasValue pair; a null Soma comes back as Nothing rather than being
		''' replaced.
		''' </summary>
		<XmlAttribute("Soma")> _
		Public Property Soma As String
			Get
				Return GetColumnValue(Of String)(Columns.Soma)
			End Get
			Set
				SetColumnValue(Columns.Soma, Value)
			End Set
		End Property
		  
		''' <summary>
		''' Null reads as 0.0; AcertoHasValue shows a real null.
		''' </summary>
		<XmlAttribute("Acerto")> _
		Public Property Acerto As Double
			Get
				Dim result? As Double = GetColumnValue(Of Double?)(Columns.Acerto)
				Return If(result Is Nothing, 0, result.Value)
			End Get
			Set
				SetColumnValue(Columns.Acerto, Value)
			End Set
		End Property
		
		''' <summary>
		''' Null flag for Acerto, with the same set and clear rules as the other flags.
		''' </summary>
		<XmlIgnore> _
		Public Property AcertoHasValue As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.Acerto).HasValue
			End Get
			Set
				If value Then
					If Not GetColumnValue(Of Double?)(Columns.Acerto).HasValue Then
						SetColumnValue(Columns.Acerto, 0)
					End If
				Else
						SetColumnValue(Columns.Acerto, Nothing)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' Total is stored as given; nothing here works it out from the other amounts. Null reads
		''' as 0.0.
		''' </summary>
		<XmlAttribute("Total")> _
		Public Property Total As Double
			Get
				Dim result? As Double = GetColumnValue(Of Double?)(Columns.Total)
				Return If(result Is Nothing, 0, result.Value)
			End Get
			Set
				SetColumnValue(Columns.Total, Value)
			End Set
		End Property
		
		''' <summary>
		''' Null flag for Total, with the same set and clear rules as the other flags.
		''' </summary>
		<XmlIgnore> _
		Public Property TotalHasValue As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.Total).HasValue
			End Get
			Set
				If value Then
					If Not GetColumnValue(Of Double?)(Columns.Total).HasValue Then
						SetColumnValue(Columns.Total, 0)
					End If
				Else
						SetColumnValue(Columns.Total, Nothing)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' Null reads as 0.0; RemuneracaoHasValue shows a real null.
		''' </summary>
		<XmlAttribute("Remuneracao")> _
		Public Property Remuneracao As Double
			Get
				Dim result? As Double = GetColumnValue(Of Double?)(Columns.Remuneracao)
				Return If(result Is Nothing, 0, result.Value)
			End Get
			Set
				SetColumnValue(Columns.Remuneracao, Value)
			End Set
		End Property
		
		''' <summary>
		''' Null flag for Remuneracao, with the same set and clear rules as the other flags.
		''' </summary>
		<XmlIgnore> _
		Public Property RemuneracaoHasValue As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.Remuneracao).HasValue
			End Get
			Set
				If value Then
					If Not GetColumnValue(Of Double?)(Columns.Remuneracao).HasValue Then
						SetColumnValue(Columns.Remuneracao, 0)
					End If
				Else
						SetColumnValue(Columns.Remuneracao, Nothing)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' Read without a nullable wrapper because the schema declares ID non-nullable; Update sets
		''' it to choose which row is overwritten.
		''' </summary>
		<XmlAttribute("Id")> _
		Public Property Id As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Id)
			End Get
			Set
				SetColumnValue(Columns.Id, Value)
			End Set
		End Property
		  
		''' <summary>
		''' Null reads as midnight on 1 January 1900, so that date stands for empty;
		''' CreatedOnHasValue tells it apart from a real stored value.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				Dim result? As DateTime = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				Return If(result Is Nothing, New DateTime(1900, 1, 1, 0, 0, 0), result.Value)
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, Value)
			End Set
		End Property
		
		''' <summary>
		''' Setting True on a null CreatedOn stores 1 January 1900, the same date the getter returns
		''' for null, so the flag changes while CreatedOn reads the same.
		''' </summary>
		<XmlIgnore> _
		Public Property CreatedOnHasValue As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
			End Get
			Set
				If value Then
					If Not GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
						SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
					End If
				Else
						SetColumnValue(Columns.CreatedOn, Nothing)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' Returned as stored, Nothing when the column is null.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, Value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				Dim result? As DateTime = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				Return If(result Is Nothing, New DateTime(1900, 1, 1, 0, 0, 0), result.Value)
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, Value)
			End Set
		End Property
		
		''' <summary>
		''' Null flag for ModifiedOn; setting True on a null fills in 1 January 1900.
		''' </summary>
		<XmlIgnore> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
			End Get
			Set
				If value Then
					If Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
						SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
					End If
				Else
						SetColumnValue(Columns.ModifiedOn, Nothing)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' Returned as stored, Nothing when the column is null.
		''' </summary>
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, Value)
			End Set
		End Property
		  
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn As DateTime
			Get
				Dim result? As DateTime = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				Return If(result Is Nothing, New DateTime(1900, 1, 1, 0, 0, 0), result.Value)
			End Get
			Set
				SetColumnValue(Columns.DeletedOn, Value)
			End Set
		End Property
		
		''' <summary>
		''' Null flag for DeletedOn; setting False clears the date.
		''' </summary>
		<XmlIgnore> _
		Public Property DeletedOnHasValue As Boolean
			Get
				Return GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue
			End Get
			Set
				If value Then
					If Not GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue Then
						SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
					End If
				Else
						SetColumnValue(Columns.DeletedOn, Nothing)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' Returned as stored, Nothing when the column is null.
		''' </summary>
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set
				SetColumnValue(Columns.DeletedBy, Value)
			End Set
		End Property
		
		#End Region
		
		
		
		
		#Region "Typed Columns"
		
		
        ''' <summary>
        ''' Each index matches the Add order in GetTableSchema; IDVencimento was added first, so it
        ''' is Columns(0).
        ''' </summary>
        Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
        Public Shared ReadOnly Property IDAbonoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
        Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
        Public Shared ReadOnly Property DescontoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
        Public Shared ReadOnly Property SomaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
        Public Shared ReadOnly Property AcertoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
        Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
        Public Shared ReadOnly Property RemuneracaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
        ''' <summary>
        ''' ID is the ninth column added, after the eight data columns, so its index is 8.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
        ''' <summary>
        ''' DeletedBy is the last of the fifteen columns added, so its index is 14.
        ''' </summary>
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
        #End Region	
        
            
		#Region "Columns Struct"
		''' <summary>
		''' Column names as strings for GetColumnValue, SetColumnValue and LoadByParam; each must
		''' match a ColumnName set in GetTableSchema exactly.
		''' </summary>
		Public Structure Columns
			
			 Dim x As Integer
			 Public Shared IDVencimento As String = "IDVencimento"
			 Public Shared IDAbono As String = "IDAbono"
			 Public Shared IDFuncionario As String = "IDFuncionario"
			 Public Shared Desconto As String = "Desconto"
			 Public Shared Soma As String = "Soma"
			 Public Shared Acerto As String = "Acerto"
			 Public Shared Total As String = "Total"
			 Public Shared Remuneracao As String = "Remuneracao"
			 ''' <summary>
			 ''' The property is named Id while the column name is ID, as in the schema.
			 ''' </summary>
			 Public Shared Id As String = "ID"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
			 Public Shared DeletedOn As String = "DeletedOn"
			 Public Shared DeletedBy As String = "DeletedBy"
			
		End Structure
		#End Region
		
		''' <summary>
		''' Creates and saves a new row from the arguments, leaving ID to the database. Because the
		''' parameters are not nullable, every number and date column is stored with a value:
		''' passing 0 for varDesconto stores 0, so this method cannot insert a null into those
		''' columns.
		''' </summary>
		Public Shared Sub Insert(ByVal varIDVencimento As Integer,ByVal varIDAbono As Integer,ByVal varIDFuncionario As Integer,ByVal varDesconto As Double,ByVal varSoma As String,ByVal varAcerto As Double,ByVal varTotal As Double,ByVal varRemuneracao As Double,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varDeletedOn As DateTime,ByVal varDeletedBy As String)
			Dim item As DescontosADSE = New DescontosADSE()
			
			item.IDVencimento = varIDVencimento
			
			item.IDAbono = varIDAbono
			
			item.IDFuncionario = varIDFuncionario
			
			item.Desconto = varDesconto
			
			item.Soma = varSoma
			
			item.Acerto = varAcerto
			
			item.Total = varTotal
			
			item.Remuneracao = varRemuneracao
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
			' Outside a web request there is no HttpContext, so the thread's principal supplies
			' the user name passed to Save.
			If System.Web.HttpContext.Current IsNot Nothing Then
			    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
			    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Overwrites the row whose ID is varId. Every column is written, so a caller must pass the
		''' current values of the columns it does not mean to change, including the audit dates and
		''' names.
		''' </summary>
		Public Shared Sub Update(ByVal varIDVencimento As Integer,ByVal varIDAbono As Integer,ByVal varIDFuncionario As Integer,ByVal varDesconto As Double,ByVal varSoma As String,ByVal varAcerto As Double,ByVal varTotal As Double,ByVal varRemuneracao As Double,ByVal varId As Integer,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varDeletedOn As DateTime,ByVal varDeletedBy As String)
			Dim item As DescontosADSE = New DescontosADSE()
			
				item.IDVencimento = varIDVencimento
			
				item.IDAbono = varIDAbono
			
				item.IDFuncionario = varIDFuncionario
			
				item.Desconto = varDesconto
			
				item.Soma = varSoma
			
				item.Acerto = varAcerto
			
				item.Total = varTotal
			
				item.Remuneracao = varRemuneracao
			
				item.Id = varId
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
				item.DeletedOn = varDeletedOn
			
				item.DeletedBy = varDeletedBy
			
			' The constructor marked the instance new; clearing IsNew makes Save treat it as the
			' existing row with this Id instead of inserting a copy.
			item.IsNew = False
			' Picks the user name the same way as Insert.
			If System.Web.HttpContext.Current IsNot Nothing Then
			    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
			    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
	End Class
End Namespace
