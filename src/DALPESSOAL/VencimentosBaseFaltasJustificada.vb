' Maps one row of the VencimentosBaseFaltasJustificadas table as a SubSonic ActiveRecord with
' eight columns. Every constructor first calls SetSQLProps, which builds the table schema once and
' registers it with the named provider. Each constructor then either prepares a new record or
' loads an existing one. Property getters and setters read and write through GetColumnValue and
' SetColumnValue, keyed by the names in the Columns structure. Nullable columns are exposed as
' plain values with fallbacks, and each has a HasValue companion that shows or controls null. The
' shared Insert and Update methods fill an instance and save it under the current identity's name,
' and the typed column accessors pick schema columns by position.
Imports System
Imports System.Data
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Web
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' This is an ActiveRecord class which wraps the VencimentosBaseFaltasJustificadas table.
	''' </summary>
	<Serializable()> _
	Partial Public Class VencimentosBaseFaltasJustificada
		Inherits ActiveRecord(Of VencimentosBaseFaltasJustificada)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Constructs a new instance of the <see cref="VencimentosBaseFaltasJustificada"/> class.
		''' </summary>
		Public Sub New()
			' The schema is registered before defaults are applied, so SetDefaults and MarkNew
			' always work against a populated BaseSchema; MarkNew flags the instance so that a
			' later Save inserts a row.
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Constructs a new instance of the <see cref="VencimentosBaseFaltasJustificada"/> class.
		''' </summary>
		public Sub New(useDatabaseDefaults As Boolean)
			SetSQLProps()
			' When True, ForceDefaults is used instead of SetDefaults; when False, no defaults are
			' applied at all, which differs from the parameterless constructor.
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		
		''' <summary>
		''' Applies defaults through SetDefaults; used by every constructor except the one that
		''' takes useDatabaseDefaults.
		''' </summary>
		Private Sub InitSetDefaults()
            SetDefaults()
		End Sub
		
		
		''' <summary>
		''' Loads an instance of the <see cref="VencimentosBaseFaltasJustificada"/> class.
		''' </summary>
		''' <param name="keyID">The <see cref="System.Int32"/> key.</param>
		Public Sub New(keyID As Object)
			' The key is typed Object, so any value the base class can compare with the primary
			' key column is accepted; defaults are set first and are then overwritten by the
			' loaded row.
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads an instance of the <see cref="VencimentosBaseFaltasJustificada"/> class.
		''' </summary>
		''' <param name="columnName">The column to load the instance by.</param>
		''' <param name="columnValue">The column value to load the instance by.</param>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			' Loads the row whose named column equals columnValue; the name should be one of the
			' strings in Columns.
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Repeated calls are cheap, because GetTableSchema does nothing once IsSchemaInitialized
		''' is true.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		#End Region
		
		#Region "Schema and Query Accessor"

		''' <summary>
        ''' Provides a strongly-typed Schema for the current ActiveRecord instance
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' The schema is built lazily, so shared members such as CreateQuery or the typed
                ' column accessors work before any instance has been constructed.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property
		
		Private Shared Sub GetTableSchema()
			' The guard makes the column list below be built and registered only while the schema
			' is not yet initialized.
			If(Not IsSchemaInitialized) Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosBaseFaltasJustificadas",TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				schema.Columns = New TableSchema.TableColumnCollection()

                schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_VencimentoBaseFaltaJustificada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_VencimentoBaseFaltaJustificada.ColumnName = "PK_VencimentoBaseFaltaJustificada"
				colvarPk_VencimentoBaseFaltaJustificada.DataType = DbType.Int32
				colvarPk_VencimentoBaseFaltaJustificada.MaxLength = 0
				' The primary key is flagged as auto-increment and not nullable, so the database
				' supplies its value on insert.
				colvarPk_VencimentoBaseFaltaJustificada.AutoIncrement = true
				colvarPk_VencimentoBaseFaltaJustificada.IsNullable = false
				colvarPk_VencimentoBaseFaltaJustificada.IsPrimaryKey = true
				colvarPk_VencimentoBaseFaltaJustificada.IsForeignKey = false
				colvarPk_VencimentoBaseFaltaJustificada.IsReadOnly = false
				
				' The order of these Add calls fixes the column indices read by the typed column
				' accessors: the key is 0, FK_Vencimento 1, FK_FaltaFuncionario 2, TemposHoras 3,
				' CreatedOn 4, CreatedBy 5, ModifiedOn 6 and ModifiedBy 7. Inserting or reordering
				' a column here shifts all of those.
				schema.Columns.Add(colvarPk_VencimentoBaseFaltaJustificada)
				
				Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_Vencimento.ColumnName = "FK_Vencimento"
				colvarFk_Vencimento.DataType = DbType.Int32
				colvarFk_Vencimento.MaxLength = 0
				colvarFk_Vencimento.AutoIncrement = false
				colvarFk_Vencimento.IsNullable = true
				colvarFk_Vencimento.IsPrimaryKey = false
				' Although the name suggests a reference, the column is flagged IsForeignKey
				' false, so the schema records no relation for it; the same holds for
				' FK_FaltaFuncionario.
				colvarFk_Vencimento.IsForeignKey = false
				colvarFk_Vencimento.IsReadOnly = false
				
				schema.Columns.Add(colvarFk_Vencimento)
				
				Dim colvarFk_FaltaFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_FaltaFuncionario.ColumnName = "FK_FaltaFuncionario"
				colvarFk_FaltaFuncionario.DataType = DbType.Int32
				colvarFk_FaltaFuncionario.MaxLength = 0
				colvarFk_FaltaFuncionario.AutoIncrement = false
				colvarFk_FaltaFuncionario.IsNullable = true
				colvarFk_FaltaFuncionario.IsPrimaryKey = false
				colvarFk_FaltaFuncionario.IsForeignKey = false
				colvarFk_FaltaFuncionario.IsReadOnly = false
				
				schema.Columns.Add(colvarFk_FaltaFuncionario)
				
				Dim colvarTemposHoras As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTemposHoras.ColumnName = "TemposHoras"
				colvarTemposHoras.DataType = DbType.[Double]
				colvarTemposHoras.MaxLength = 0
				colvarTemposHoras.AutoIncrement = false
				colvarTemposHoras.IsNullable = true
				colvarTemposHoras.IsPrimaryKey = false
				colvarTemposHoras.IsForeignKey = false
				colvarTemposHoras.IsReadOnly = false
				
				schema.Columns.Add(colvarTemposHoras)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				
				schema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				' CreatedBy and ModifiedBy are non-Unicode strings of at most 255 characters.
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 255
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				
				schema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				
				schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 255
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				
				schema.Columns.Add(colvarModifiedBy)
				
				' BaseSchema is set before the provider registration, so the Schema property
				' returns this table from here on.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosBaseFaltasJustificadas",schema)
			End If
		End Sub
		
		Public Shared Function CreateQuery() As Query
			' Going through the Schema property guarantees that the schema is built before the
			' Query is constructed.
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
		<XmlAttribute("Pk_VencimentoBaseFaltaJustificada")> _
		Public Property Pk_VencimentoBaseFaltaJustificada As Integer
		Get
				' The key column is not nullable, so it is read directly as Integer with no
				' fallback.
				Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoBaseFaltaJustificada)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_VencimentoBaseFaltaJustificada, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_Vencimento")> _
		Public Property Fk_Vencimento As Integer
		Get
				' A database null reads as 0, so a stored 0 and a null look the same here;
				' Fk_VencimentoHasValue tells them apart.
				Dim dataValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
				If Not dataValue.HasValue Then
					Return 0
				Else
					Return dataValue.Value
				End If
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_Vencimento, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_VencimentoHasValue As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		
			Set(value as Boolean)
				Dim dataValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
				' Setting False writes null. Setting True writes 0 only if the column is currently
				' null, so an existing value survives: a column holding 7 stays 7, while a null
				' column becomes 0.
				If Not value Then
					SetColumnValue(Columns.Fk_Vencimento, Nothing)
				ElseIf value And Not dataValue.HasValue Then
					SetColumnValue(Columns.Fk_Vencimento, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_FaltaFuncionario")> _
		Public Property Fk_FaltaFuncionario As Integer
		Get
				' A null reads as 0, as with Fk_Vencimento; check Fk_FaltaFuncionarioHasValue to
				' distinguish the two.
				Dim dataValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FaltaFuncionario)
				If Not dataValue.HasValue Then
					Return 0
				Else
					Return dataValue.Value
				End If
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_FaltaFuncionario, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_FaltaFuncionarioHasValue As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FaltaFuncionario).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		
			Set(value as Boolean)
				Dim dataValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FaltaFuncionario)
				If Not value Then
					SetColumnValue(Columns.Fk_FaltaFuncionario, Nothing)
				ElseIf value And Not dataValue.HasValue Then
					SetColumnValue(Columns.Fk_FaltaFuncionario, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("TemposHoras")> _
		Public Property TemposHoras As Double
		Get
				' A null number of hours reads as 0.0, so a stored zero can only be told apart
				' from null through TemposHorasHasValue.
				Dim dataValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TemposHoras)
				If Not dataValue.HasValue Then
					Return 0
				Else
					Return dataValue.Value
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.TemposHoras, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TemposHorasHasValue As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Double))(Columns.TemposHoras).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		
			Set(value as Boolean)
				Dim dataValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TemposHoras)
				If Not value Then
					SetColumnValue(Columns.TemposHoras, Nothing)
				ElseIf value And Not dataValue.HasValue Then
					' Setting the flag to True on a null column stores 0.0, the same value the
					' getter returns for null.
					SetColumnValue(Columns.TemposHoras, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
		Get
				Dim dataValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				If Not dataValue.HasValue Then
					' A null date reads as 1 January 1900. A stored date with exactly that value
					' cannot be told apart from null except through CreatedOnHasValue.
					Return New DateTime(1900, 1, 1)
				Else
					Return dataValue.Value
				End If
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		
			Set(value as Boolean)
				Dim dataValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not dataValue.HasValue Then
					' Filling a null column uses the same 1 January 1900 value that the getter
					' returns for null, so reads do not change until a real date is set.
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
		Get
				' Strings have no fallback, so a null column is returned as Nothing.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
		Get
				Dim dataValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not dataValue.HasValue Then
					' Same 1 January 1900 fallback as CreatedOn; ModifiedOnHasValue reports the
					' real null state.
					Return New DateTime(1900, 1, 1)
				Else
					Return dataValue.Value
				End If
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		
			Set(value as Boolean)
				Dim dataValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not dataValue.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
		Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property

			#End Region
		

			#Region "Columns Struct"
		Public Structure Columns
			''' <summary>
			''' A Visual Basic Structure must declare at least one instance member, which is the
			''' only role of this field; the shared strings are the real content.
			''' </summary>
			Dim x As Integer
			''' <summary>
			''' Each value must equal the ColumnName set in GetTableSchema, because the property
			''' accessors look columns up by these strings.
			''' </summary>
			Public Shared Pk_VencimentoBaseFaltaJustificada As String = "PK_VencimentoBaseFaltaJustificada"
			Public Shared Fk_Vencimento As String = "FK_Vencimento"
			Public Shared Fk_FaltaFuncionario As String = "FK_FaltaFuncionario"
			Public Shared TemposHoras As String = "TemposHoras"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"

		End Structure
		#End Region
		'/// <summary>
		'/// Inserts a record, can be used with the Object Data Source
		'/// </summary>
		Public Shared Sub Insert(varFk_Vencimento As Integer,varFk_FaltaFuncionario As Integer,varTemposHoras As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			' The parameterless constructor marks the instance new, so Save inserts it and the
			' database assigns the key. Because every setter writes a value, the nullable columns
			' are stored as given (for example 0) and never as null.
			Dim item As New VencimentosBaseFaltasJustificada()
			item.Fk_Vencimento = varFk_Vencimento
			item.Fk_FaltaFuncionario = varFk_FaltaFuncionario
			item.TemposHoras = varTemposHoras
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			' Outside a web request there is no HttpContext, so the thread principal's name is
			' used; inside one, the request user's name is passed to Save.
			If HttpContext.Current Is Nothing Then
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			Else
				item.Save(HttpContext.Current.User.Identity.Name)
			End If
		End Sub

		'/// <summary>
		'/// Updates a record, can be used with the Object Data Source
		'/// </summary>
		Public Shared Sub Update(varPk_VencimentoBaseFaltaJustificada As Integer,varFk_Vencimento As Integer,varFk_FaltaFuncionario As Integer,varTemposHoras As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			' The row is not loaded first: a fresh instance is filled and IsNew is set to False,
			' so Save updates the row whose key is varPk_VencimentoBaseFaltaJustificada. Every
			' column, including CreatedOn and CreatedBy, is overwritten with the arguments.
			Dim item As New VencimentosBaseFaltasJustificada()
			item.Pk_VencimentoBaseFaltaJustificada = varPk_VencimentoBaseFaltaJustificada
			item.Fk_Vencimento = varFk_Vencimento
			item.Fk_FaltaFuncionario = varFk_FaltaFuncionario
			item.TemposHoras = varTemposHoras
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.IsNew = False
			If HttpContext.Current Is Nothing Then
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			Else
				item.Save(HttpContext.Current.User.Identity.Name)
			End If
		End Sub


		#Region "Typed Columns"
		
				
		Public Shared ReadOnly Property Pk_VencimentoBaseFaltaJustificadaColumn() As TableSchema.TableColumn
			Get
				' Columns are picked by position, so this index depends on the Add order in
				' GetTableSchema; the same holds for the accessors below.
				Return Schema.Columns(0)
			End Get
			End Property
		
		Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
			End Property
		
		Public Shared ReadOnly Property Fk_FaltaFuncionarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
			End Property
		
		Public Shared ReadOnly Property TemposHorasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
			End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
			End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
			End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
			End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
			End Property
		
		#End Region	


	End Class
End Namespace
