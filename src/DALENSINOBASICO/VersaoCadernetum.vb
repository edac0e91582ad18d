' Maps rows of the dbo.D_VersaoCaderneta table, reached through the SubSonicProviderEnsinoBasico
' provider, to typed objects through the SubSonic ActiveRecord base. Every constructor and the
' shared Schema property first run GetTableSchema, which builds the seven-column table description
' unless the base already reports a schema and registers it with the provider. The property
' accessors then read and write values by the database names held in the Columns structure. The
' shared Insert and Update methods fill a fresh instance and call Save with the current web or
' thread user name, while the typed column accessors fetch columns by position and so depend on
' the order GetTableSchema adds them.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' This is an ActiveRecord class which wraps the D_VersaoCaderneta table.
	''' </summary>
    <Serializable()> _
    Public Class VersaoCadernetum
        Inherits ActiveRecord(Of VersaoCadernetum)
		#Region "Constructors"

        ''' <summary>
        ''' Starts a blank record for insertion: the schema comes first so the base knows the column
        ''' set, then SetDefaults, then MarkNew so the instance is flagged as a new row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor this one never calls SetDefaults; with False the
        ''' columns stay unset, with True ForceDefaults applies the database defaults, and in both
        ''' cases the record is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID; defaults are applied first and then
        ''' replaced by the loaded values, and MarkNew is not called here.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by any single column, named as in the Columns structure such as "FK_Escola", with
        ''' the same schema-then-defaults order as the key constructor.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName,columnValue)
        End Sub


        ''' <summary>
        ''' Shared and run before any instance work, so the table description exists before the base
        ''' class reads or writes a column.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region
		
		#Region ".ctors and Default Settings"
		

		#End Region
  
		
		#Region "Schema and Query Accessor"
	    ''' <summary>
	    ''' Builds the schema on first access, so shared callers such as CreateQuery and the typed
	    ''' column accessors work even before any instance exists.
	    ''' </summary>
	    Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property	
    
        Private Shared Sub GetTableSchema()           
            ' Skips the whole build when the base already reports an initialized schema, so the
            ' call every constructor makes does no repeated work.
            If Not IsSchemaInitialized Then          
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("D_VersaoCaderneta", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                ' Columns are added in a fixed order; the typed accessors near the end of the
                ' class read them by index 0 to 6, so reordering or inserting a column here
                ' changes what each accessor returns.
                schema.Columns = new TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns
                
                Dim colvarPk_VersaoCaderneta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_VersaoCaderneta.ColumnName = "PK_VersaoCaderneta"
                colvarPk_VersaoCaderneta.DataType = DbType.Int32
                colvarPk_VersaoCaderneta.MaxLength = 0
                ' The database generates this key, which is why Insert never sets
                ' Pk_VersaoCaderneta.
                colvarPk_VersaoCaderneta.AutoIncrement = true
                colvarPk_VersaoCaderneta.IsNullable = false
                colvarPk_VersaoCaderneta.IsPrimaryKey = true
                colvarPk_VersaoCaderneta.IsForeignKey = false
                colvarPk_VersaoCaderneta.IsReadOnly = false
                schema.Columns.Add(colvarPk_VersaoCaderneta)
                
                Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Escola.ColumnName = "FK_Escola"
                colvarFk_Escola.DataType = DbType.Int32
                colvarFk_Escola.MaxLength = 0
                colvarFk_Escola.AutoIncrement = false
                ' Nullable in the table; the Fk_Escola property reads null as 0, and
                ' Fk_EscolaHasValue is what tells the two apart.
                colvarFk_Escola.IsNullable = true
                colvarFk_Escola.IsPrimaryKey = false
                colvarFk_Escola.IsForeignKey = false
                colvarFk_Escola.IsReadOnly = false
                schema.Columns.Add(colvarFk_Escola)
                
                Dim colvarVersao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarVersao.ColumnName = "Versao"
                colvarVersao.DataType = DbType.AnsiString
                colvarVersao.MaxLength = 50
                colvarVersao.AutoIncrement = false
                colvarVersao.IsNullable = true
                colvarVersao.IsPrimaryKey = false
                colvarVersao.IsForeignKey = false
                colvarVersao.IsReadOnly = false
                schema.Columns.Add(colvarVersao)
                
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
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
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
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = false
                colvarModifiedBy.IsNullable = true
                colvarModifiedBy.IsPrimaryKey = false
                colvarModifiedBy.IsForeignKey = false
                colvarModifiedBy.IsReadOnly = false
                schema.Columns.Add(colvarModifiedBy)
                
                ' Kept as the class schema and registered with the provider under the table name,
                ' so the provider can resolve D_VersaoCaderneta for this class.
                BaseSchema = schema
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_VersaoCaderneta",schema)
            End If
        End Sub
        
        ''' <summary>
        ''' Goes through the Schema property rather than BaseSchema, so the schema is built first if
        ''' nothing has built it yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
		
		#End Region
		
	#Region "Props"
		
		<XmlAttribute("Pk_VersaoCaderneta")> _
		Public Property Pk_VersaoCaderneta As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_VersaoCaderneta)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_VersaoCaderneta, value)
			End Set
		End Property
		<XmlAttribute("Fk_Escola")> _
		Public Property Fk_Escola As Integer
			Get
			    ' A null column comes back as an empty Integer? and is turned into 0, so a null
			    ' FK_Escola and a stored 0 read the same here.
			    Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
				Return If(tmp.HasValue, tmp.Value, CType(Nothing, Integer))
			End Get
			Set(ByVal value As Integer)
				' Always stores a concrete Integer, so this setter cannot write null; setting
				' Fk_EscolaHasValue to False is the way to clear the column.
				SetColumnValue(Columns.Fk_Escola, value)
			End Set
		End Property
  
		''' <summary>
		''' Left out of XML output; reports whether FK_Escola holds any value, 0 included.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_EscolaHasValue As Boolean
			Get
				If (GetColumnValue(Of Integer?)(Columns.Fk_Escola) Is nothing) Then
					Return false
				End If
				Return true
			End Get
			Set(ByVal value As Boolean)
				' False writes null; True fills in 0 only when the column is null and otherwise
				' leaves it alone. Example: null column, set True, then Fk_Escola reads 0 and this
				' reads True; column holding 7, set True, it stays 7.
				Dim colValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
				If Not value Then
					SetColumnValue(Columns.Fk_Escola, Nothing)
				ElseIf value And colValue Is nothing Then
					SetColumnValue(Columns.Fk_Escola, CType(0,Integer?))
				End If
			End Set
		End Property
		<XmlAttribute("Versao")> _
		Public Property Versao As String
			Get
				Return GetColumnValue(Of String)(Columns.Versao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Versao, value)
			End Set
		End Property
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
			    Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				' A null CreatedOn reads as the fixed fallback DateTime built here instead of
				' failing, so only CreatedOnHasValue can tell a null from a stored value equal to
				' that fallback.
				Return If(tmp.HasValue, tmp.Value, New DateTime(1900, 1, 1))
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
  
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				If (GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is nothing) Then
					Return false
				End If
				Return true
			End Get
			Set(ByVal value As Boolean)
				' False writes null; True writes the same fallback DateTime the getter returns,
				' and only when the column is empty, so an existing date is never replaced by this
				' setter.
				Dim colValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And colValue Is nothing Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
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
			    Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				' Same fallback as CreatedOn: a null column reads as the fixed DateTime built on
				' this line.
				Return If(tmp.HasValue, tmp.Value, New DateTime(1900, 1, 1))
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
  
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				If (GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is nothing) Then
					Return false
				End If
				Return true
			End Get
			Set(ByVal value As Boolean)
				' Mirrors CreatedOnHasValue: False clears the column, True fills the fallback only
				' into an empty column.
				Dim colValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And colValue Is nothing Then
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
	#End Region
	
	
	#Region "Shared Accessors"
	
	#End Region
    
	
	#Region "Shared Insert Methods"
	
		''' <summary>
		''' Adds one row from the arguments, leaving out the generated key. Because each setter
		''' stores its argument as given, FK_Escola and both date columns are set to a value on the
		''' record, never null.
		''' </summary>
		Public Shared Sub Insert(varFk_Escola As Integer,varVersao As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			Dim item As New VersaoCadernetum()
			
			item.Fk_Escola = varFk_Escola
			
			item.Versao = varVersao
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
		
			' Save gets the web request user's name when a request is present, otherwise the name
			' from the current thread principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If	
			
		End Sub
	
	#End Region
	
	#Region "Shared Update Methods"
	
	    ''' <summary>
	    ''' Writes every listed column of the row whose key is varPk_VersaoCaderneta from the
	    ''' arguments without reading the row first, so a column not meant to change must still be
	    ''' passed its current value.
	    ''' </summary>
	    Public Shared Sub Update(varPk_VersaoCaderneta As Integer,varFk_Escola As Integer,varVersao As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			Dim item As New VersaoCadernetum()
			
				item.Pk_VersaoCaderneta = varPk_VersaoCaderneta
				
				item.Fk_Escola = varFk_Escola
				
				item.Versao = varVersao
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
			' The parameterless constructor marked the item new; clearing the flag before Save
			' makes the save update the existing row instead of inserting another.
			item.IsNew = False
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
			
	    End Sub
	
	#End Region
	
	#Region "Shared Delete Methods"
	
		

	#End Region
	
    
    #Region "Typed Columns"
        
        
        ''' <summary>
        ''' Index 0 is the first column added in GetTableSchema; each accessor below relies on that
        ''' order, for example index 2 is Versao and index 6 is ModifiedBy.
        ''' </summary>
        Public Shared ReadOnly Property Pk_VersaoCadernetaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property VersaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        
	#End Region	
	
	#Region "Columns Struct"
	''' <summary>
	''' Holds the database column names that the property accessors pass to GetColumnValue and
	''' SetColumnValue; each must match a ColumnName set in GetTableSchema, so Pk_VersaoCaderneta
	''' maps to "PK_VersaoCaderneta" with its upper-case prefix.
	''' </summary>
	Public Structure Columns
		
		 Public x As Integer
		 Shared Pk_VersaoCaderneta As String = "PK_VersaoCaderneta"
		 Shared Fk_Escola As String = "FK_Escola"
		 Shared Versao As String = "Versao"
		 Shared CreatedOn As String = "CreatedOn"
		 Shared CreatedBy As String = "CreatedBy"
		 Shared ModifiedOn As String = "ModifiedOn"
		 Shared ModifiedBy As String = "ModifiedBy"
	End Structure
	
	#End Region	
End Class
End Namespace
