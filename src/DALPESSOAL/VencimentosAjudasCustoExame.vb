' Maps rows of the dbo.VencimentosAjudasCustoExames table to objects through SubSonic's
' ActiveRecord base class. Its ten-column schema is built once, stored in BaseSchema and
' registered with the SubSonicProviderGalmelioPessoal provider. Every constructor calls
' SetSQLProps first, so the schema exists before defaults are applied or a row is loaded. Each
' property reads and writes its column by the name held in Columns. Nullable columns appear as
' plain values, each with a companion HasValue property that tells a null apart from the fallback
' value. The shared Insert and Update helpers fill a fresh instance from their arguments and save
' it under the current user's name.
Imports System
Imports System.Data
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' This is an ActiveRecord class which wraps the VencimentosAjudasCustoExames table.
	''' </summary>
	<Serializable()> _
	Public Class VencimentosAjudasCustoExame
		Inherits ActiveRecord(Of VencimentosAjudasCustoExame)
		
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds an unsaved record in three steps: the schema first, then SetDefaults from the
		''' base class, then MarkNew so that a later Save inserts a row rather than updating one.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Unlike the parameterless form, this constructor never calls SetDefaults. With
		''' useDatabaseDefaults True, the base class's ForceDefaults runs instead. Either way the
		''' record is still marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
        
		''' <summary>
		''' Wraps the base SetDefaults so that the parameterless, keyed and column-value
		''' constructors share the same default step.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
        
		''' <summary>
		''' Defaults are applied before LoadByKey, so the load works on an instance that already
		''' carries them. MarkNew is not called here, unlike in the two constructors above.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		 
		''' <summary>
		''' Follows the same order as the keyed constructor, but the row is chosen by the value of a
		''' named column. Pass a name from Columns so that it matches the schema's database
		''' spelling.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Shared and repeatable: GetTableSchema builds nothing once IsSchemaInitialized is True,
		''' so every constructor can call this safely before touching BaseSchema.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Gives lazy access for shared members such as CreateQuery and the typed column
		''' properties, which may run before any instance has been constructed.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps
                End If
                Return BaseSchema
            End Get
        End Property
		
		''' <summary>
		''' Declares the columns in database order. The position of each Columns.Add call is the
		''' index read by the typed column properties at the end of the class, so inserting or
		''' reordering a column here shifts all of them.
		''' </summary>
		Private Shared Sub GetTableSchema()           
            If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("VencimentosAjudasCustoExames", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns
				
				Dim colvarPkVencimentoAjudaCustoExame As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPkVencimentoAjudaCustoExame.ColumnName = "PK_VencimentoAjudaCustoExame"
				colvarPkVencimentoAjudaCustoExame.DataType = DbType.Int32
				colvarPkVencimentoAjudaCustoExame.MaxLength = 0
				' The database assigns this key on insert. That is why Insert takes no key
				' argument while Update requires one.
				colvarPkVencimentoAjudaCustoExame.AutoIncrement = True
				colvarPkVencimentoAjudaCustoExame.IsNullable = False
				colvarPkVencimentoAjudaCustoExame.IsPrimaryKey = True
				colvarPkVencimentoAjudaCustoExame.IsForeignKey = False
				colvarPkVencimentoAjudaCustoExame.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarPkVencimentoAjudaCustoExame)
				
				Dim colvarFkVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkVencimento.ColumnName = "FK_Vencimento"
				colvarFkVencimento.DataType = DbType.Int32
				colvarFkVencimento.MaxLength = 0
				colvarFkVencimento.AutoIncrement = False
				' Every column after the key is nullable. The numeric and date properties
				' therefore come with HasValue companions, while the three string columns expose
				' the stored String directly.
				colvarFkVencimento.IsNullable = True
				colvarFkVencimento.IsPrimaryKey = False
				colvarFkVencimento.IsForeignKey = False
				colvarFkVencimento.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarFkVencimento)
				
				Dim colvarValorFixo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarValorFixo.ColumnName = "ValorFixo"
				colvarValorFixo.DataType = DbType.Double
				colvarValorFixo.MaxLength = 0
				colvarValorFixo.AutoIncrement = False
				colvarValorFixo.IsNullable = True
				colvarValorFixo.IsPrimaryKey = False
				colvarValorFixo.IsForeignKey = False
				colvarValorFixo.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarValorFixo)
				
				Dim colvarValorFixoR As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarValorFixoR.ColumnName = "ValorFixoR"
				colvarValorFixoR.DataType = DbType.Double
				colvarValorFixoR.MaxLength = 0
				colvarValorFixoR.AutoIncrement = False
				colvarValorFixoR.IsNullable = True
				colvarValorFixoR.IsPrimaryKey = False
				colvarValorFixoR.IsForeignKey = False
				colvarValorFixoR.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarValorFixoR)
				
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
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				' AnsiString with MaxLength 250 describes non-Unicode text of up to 250
				' characters. The CreatedBy property itself neither trims nor checks the length.
				colvarCreatedBy.MaxLength = 250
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
				colvarModifiedBy.MaxLength = 250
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
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarDeletedBy)
				
				' BaseSchema is what later calls to Schema return. The provider registration below
				' keys the same object by the table name.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosAjudasCustoExames",schemaTable)
			End If
		End Sub
		
		''' <summary>
		''' Uses Schema rather than BaseSchema so that a query can be created before any record has
		''' been constructed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		  
		''' <summary>
		''' The key is read as a plain Integer with no null fallback, because the column is declared
		''' non-nullable.
		''' </summary>
		<XmlAttribute("Pk_VencimentoAjudaCustoExame")> _
		Public Property Pk_VencimentoAjudaCustoExame As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoAjudaCustoExame)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_VencimentoAjudaCustoExame, value)
			End Set
		End Property
		  
		<XmlAttribute("Fk_Vencimento")> _
		Public Property Fk_Vencimento As Integer
			Get
				' A database null reads as 0, so a 0 here can mean either null or a stored zero.
				' Check Fk_VencimentoHasValue to tell the two apart.
				Dim varReturnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
				If Not varReturnValue.HasValue Then
					Return 0
				Else
					Return varReturnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Vencimento, value)
			End Set
		End Property
		''' <summary>
		''' Reports whether FK_Vencimento holds a value. The same pattern is repeated for ValorFixo,
		''' ValorFixoR and the three date columns.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_VencimentoHasValue As Boolean
			Get
				Dim varReturnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
				If varReturnValue.HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				Dim varReturnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
				' Setting False writes Nothing to the column. Setting True only fills a null
				' column with 0 and leaves an existing value alone. A column holding 42 stays 42;
				' a null column becomes 0, the getter still returns 0, but HasValue now reads
				' True.
				If Not value Then
					SetColumnValue(Columns.Fk_Vencimento, Nothing)
				ElseIf value And Not varReturnValue.HasValue Then
					SetColumnValue(Columns.Fk_Vencimento, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("ValorFixo")> _
		Public Property ValorFixo As Double
			Get
				' Uses the same null-to-0 rule as Fk_Vencimento, so a ValorFixo read back as 0.0
				' may have been null.
				Dim varReturnValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
				If Not varReturnValue.HasValue Then
					Return 0
				Else
					Return varReturnValue.Value
				End If
			End Get
			Set(ByVal value As Double)
				' Assigning through this setter always stores a non-null number, so even assigning
				' 0 makes ValorFixoHasValue True.
				SetColumnValue(Columns.ValorFixo, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ValorFixoHasValue As Boolean
			Get
				Dim varReturnValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
				If varReturnValue.HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				Dim varReturnValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
				If Not value Then
					SetColumnValue(Columns.ValorFixo, Nothing)
				ElseIf value And Not varReturnValue.HasValue Then
					SetColumnValue(Columns.ValorFixo, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("ValorFixoR")> _
		Public Property ValorFixoR As Double
			Get
				Dim varReturnValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixoR)
				If Not varReturnValue.HasValue Then
					Return 0
				Else
					Return varReturnValue.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorFixoR, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ValorFixoRHasValue As Boolean
			Get
				Dim varReturnValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixoR)
				If varReturnValue.HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				Dim varReturnValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixoR)
				If Not value Then
					SetColumnValue(Columns.ValorFixoR, Nothing)
				ElseIf value And Not varReturnValue.HasValue Then
					SetColumnValue(Columns.ValorFixoR, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				Dim varReturnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not varReturnValue.HasValue Then
					' A null date reads as 1 January 1900. That is also the date CreatedOnHasValue
					' writes when set to True on a null column, so the getter and the companion
					' property agree on the fallback.
					Return New DateTime(1900, 1, 1)
				Else
					Return varReturnValue.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				Dim varReturnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If varReturnValue.HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				Dim varReturnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not varReturnValue.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				' The string is passed through from GetColumnValue with no fallback value and no
				' HasValue companion.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				Dim varReturnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not varReturnValue.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return varReturnValue.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				Dim varReturnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If varReturnValue.HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				Dim varReturnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not varReturnValue.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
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
		  
		''' <summary>
		''' DeletedOn and DeletedBy are ordinary columns here. Nothing in this class filters on them
		''' or fills them when a record is deleted.
		''' </summary>
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn As DateTime
			Get
				Dim varReturnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				If Not varReturnValue.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return varReturnValue.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property DeletedOnHasValue As Boolean
			Get
				Dim varReturnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				If varReturnValue.HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				Dim varReturnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				If Not value Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value And Not varReturnValue.HasValue Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property
		
		#End Region
		
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names as shared strings, so the properties above and any
		''' callers pass the same text to GetColumnValue, SetColumnValue and LoadByParam. The
		''' database spellings PK_ and FK_ differ in case from the property names.
		''' </summary>
		Public Structure Columns
			
			 ''' <summary>
			 ''' A VB structure must declare at least one instance member, and x meets that rule.
			 ''' The column names themselves are the shared fields below.
			 ''' </summary>
			 Dim x As Integer
			 Public Shared Pk_VencimentoAjudaCustoExame As String = "PK_VencimentoAjudaCustoExame"
			 Public Shared Fk_Vencimento As String = "FK_Vencimento"
			 Public Shared ValorFixo As String = "ValorFixo"
			 Public Shared ValorFixoR As String = "ValorFixoR"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
			 Public Shared DeletedOn As String = "DeletedOn"
			 Public Shared DeletedBy As String = "DeletedBy"
			
		End Structure
		
		#End Region
		
		''' <summary>
		''' The parameters are not nullable, so each nullable column receives a concrete value.
		''' DeletedOn, for example, is stored as whatever date is passed and never as null. The key
		''' is left for the database to assign.
		''' </summary>
		Public Shared Sub Insert( varFk_Vencimento As Integer,  varValorFixo As Double,  varValorFixoR As Double,  varCreatedOn As DateTime,  varCreatedBy As String,  varModifiedOn As DateTime,  varModifiedBy As String,  varDeletedOn As DateTime,  varDeletedBy As String)
			Dim item as VencimentosAjudasCustoExame = new VencimentosAjudasCustoExame()
			
			item.Fk_Vencimento = varFk_Vencimento
			item.ValorFixo = varValorFixo
			item.ValorFixoR = varValorFixoR
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
		
			' Outside an ASP.NET request, HttpContext.Current is Nothing, so the thread's
			' principal supplies the user name passed to Save. Inside a request, the web user's
			' name is used.
			If HttpContext.Current Is Nothing Then
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			else
				item.Save(HttpContext.Current.User.Identity.Name)			
			end if 
		End Sub
		
		''' <summary>
		''' Writes to the row with the given key without reading it first. A new instance is filled
		''' from the arguments and then flagged as existing.
		''' </summary>
		Public Shared Sub Update( varPk_VencimentoAjudaCustoExame As Integer,  varFk_Vencimento As Integer,  varValorFixo As Double,  varValorFixoR As Double,  varCreatedOn As DateTime,  varCreatedBy As String,  varModifiedOn As DateTime,  varModifiedBy As String,  varDeletedOn As DateTime,  varDeletedBy As String)
			Dim item as VencimentosAjudasCustoExame = new VencimentosAjudasCustoExame()
			
				item.Pk_VencimentoAjudaCustoExame = varPk_VencimentoAjudaCustoExame
				item.Fk_Vencimento = varFk_Vencimento
				item.ValorFixo = varValorFixo
				item.ValorFixoR = varValorFixoR
				item.CreatedOn = varCreatedOn
				item.CreatedBy = varCreatedBy
				item.ModifiedOn = varModifiedOn
				item.ModifiedBy = varModifiedBy
				item.DeletedOn = varDeletedOn
				item.DeletedBy = varDeletedBy
			' The constructor marked this instance as new. Clearing IsNew makes Save update the
			' row identified by varPk_VencimentoAjudaCustoExame instead of inserting a second row.
			item.IsNew = False
			
			If HttpContext.Current Is Nothing Then
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			else
				item.Save(HttpContext.Current.User.Identity.Name)			
			end if 
		End Sub
		
		#Region "Typed Columns"
		
        ''' <summary>
        ''' Index 0 matches the first Columns.Add in GetTableSchema. Each accessor below relies on
        ''' that same order, up to DeletedBy at index 9.
        ''' </summary>
        Public Shared ReadOnly Property Pk_VencimentoAjudaCustoExameColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorFixoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValorFixoRColumn() As TableSchema.TableColumn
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
        
        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        
		#End Region	
	End Class
End Namespace
