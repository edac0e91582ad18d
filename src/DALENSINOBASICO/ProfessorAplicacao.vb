' Maps one row of the B_ProfessorAplicacao table to a SubSonic active-record object with seven
' columns. The table schema is built once, on first use, by GetTableSchema. It is then stored in
' BaseSchema and registered with the SubSonicProviderEnsinoBasico provider. Every constructor, the
' Schema property, CreateQuery and the typed column accessors go through that step before touching
' columns. Row values live in the base class and are read and written by the column names held in
' the Columns structure. The shared Insert and Update methods build a detached instance, fill it
' and save it under the current user's name.
Imports System
Imports System.Data
Imports System.ComponentModel
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Namespace LorroTix.DALENSINOBASICO
	''' <summary>
    ''' This is an ActiveRecord class which wraps the B_ProfessorAplicacao table.
    ''' </summary>
	<Serializable()> _
	Public Class ProfessorAplicacao
        Inherits ActiveRecord(Of ProfessorAplicacao)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Sets up the schema first so the column list exists before defaults are applied; MarkNew
		''' flags the record so a later Save inserts a row rather than updating one.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, this one never calls SetDefaults. With True it
		''' calls ForceDefaults instead; with False the columns are left unset before the record is
		''' marked new.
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
		''' Applies defaults, then loads the row whose primary key equals keyID; the record is not
		''' marked new here.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Applies defaults, then loads by matching columnName against columnValue; columnName
		''' should be a database column name such as those held in Columns.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Shared so that static members such as Schema can build the schema without an instance;
		''' repeated calls do no extra work because GetTableSchema checks IsSchemaInitialized.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		#Region "Schema and Query Accessor"
	    ''' <summary>
	    ''' Builds the schema lazily on first access, so CreateQuery and the typed column properties
	    ''' never receive Nothing.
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
			' Without this guard, each construction would create a new table definition and
			' register it with the provider again.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable as TableSchema.Table = New TableSchema.Table("B_ProfessorAplicacao", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns
				
				Dim colvarPkProfessorAplicacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPkProfessorAplicacao.ColumnName = "PK_ProfessorAplicacao"
				colvarPkProfessorAplicacao.DataType = DbType.Int32
				colvarPkProfessorAplicacao.MaxLength = 0
				' The key is auto-increment: the database assigns it on insert, so Insert never
				' sets it, while Update must supply it to target a row.
				colvarPkProfessorAplicacao.AutoIncrement = True
				colvarPkProfessorAplicacao.IsNullable = False
				colvarPkProfessorAplicacao.IsPrimaryKey = True
				colvarPkProfessorAplicacao.IsForeignKey = False
				colvarPkProfessorAplicacao.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarPkProfessorAplicacao)
				
				Dim colvarCodigoAplicacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCodigoAplicacao.ColumnName = "CodigoAplicacao"
				colvarCodigoAplicacao.DataType = DbType.Int32
				colvarCodigoAplicacao.MaxLength = 0
				colvarCodigoAplicacao.AutoIncrement = False
				' This column and the ones after it are nullable. The property getters below
				' report NULL as 0 or 1900-01-01, and the matching HasValue properties report the
				' real state.
				colvarCodigoAplicacao.IsNullable = True
				colvarCodigoAplicacao.IsPrimaryKey = False
				colvarCodigoAplicacao.IsForeignKey = False
				colvarCodigoAplicacao.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarCodigoAplicacao)
				
				Dim colvarFkProfessor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkProfessor.ColumnName = "FK_Professor"
				colvarFkProfessor.DataType = DbType.Int32
				colvarFkProfessor.MaxLength = 0
				colvarFkProfessor.AutoIncrement = False
				colvarFkProfessor.IsNullable = True
				colvarFkProfessor.IsPrimaryKey = False
				colvarFkProfessor.IsForeignKey = False
				colvarFkProfessor.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarFkProfessor)
				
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
				' AnsiString with MaxLength 50 describes a non-Unicode string of at most 50
				' characters; this class does not trim longer values.
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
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
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarModifiedBy)
				
				' From here on the Schema property returns this table instead of rebuilding it.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("B_ProfessorAplicacao",schemaTable)
			End If
		End Sub
		
		''' <summary>
		''' Goes through Schema so the table definition is built before the query uses it.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region	
	
		#Region "Props"
		  
		''' <summary>
		''' XmlAttribute sets the attribute name used in XML serialization. The HasValue properties
		''' are XmlIgnore, so in XML a NULL column cannot be told apart from 0 or 1900-01-01.
		''' </summary>
		<XmlAttribute("Pk_ProfessorAplicacao")> _
		Public Property Pk_ProfessorAplicacao As Integer 
		    Get
				Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorAplicacao)
			End Get
			Set
				SetColumnValue(Columns.Pk_ProfessorAplicacao, value)
			End Set
		End Property
		  
		<XmlAttribute("CodigoAplicacao")> _
		Public Property CodigoAplicacao As Integer
			Get
				' A NULL column is reported as 0, so a stored 0 and a NULL look the same here;
				' check CodigoAplicacaoHasValue to tell them apart.
				Dim columnValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodigoAplicacao)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.CodigoAplicacao, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting False writes NULL. Setting True on a NULL column writes 0, and setting True on a
		''' column that already has a value leaves it as is. Example: if the column holds 7, setting
		''' True keeps 7, while setting False and then True ends at 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property CodigoAplicacaoHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodigoAplicacao).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodigoAplicacao)
                If Not value Then
                	SetColumnValue(Columns.CodigoAplicacao, Nothing)
                ElseIf value And Not val.HasValue Then
                	SetColumnValue(Columns.CodigoAplicacao, CType(0, Integer))
                End If 
			End Set
        End Property
		  
		<XmlAttribute("Fk_Professor")> _
		Public Property Fk_Professor As Integer
			Get
				Dim columnValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Professor)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Fk_Professor, value)
			End Set
		End Property
		
		''' <summary>
		''' Same NULL handling as CodigoAplicacaoHasValue, applied to the FK_Professor column.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_ProfessorHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Professor).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Professor)
                If Not value Then
                	SetColumnValue(Columns.Fk_Professor, Nothing)
                ElseIf value And Not val.HasValue Then
                	SetColumnValue(Columns.Fk_Professor, CType(0, Integer))
                End If 
			End Set
        End Property
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As Date
			Get
				Dim result As Date
				Dim columnValue As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
				If Not columnValue.HasValue Then
					' 1900-01-01 stands in for NULL, and a date really stored as 1900-01-01 reads
					' the same; use CreatedOnHasValue to distinguish them.
					result = New DateTime(1900, 1, 1)
				Else
					result = columnValue.Value
				End If
				Return result
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim val As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
                If Not value Then
                	SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not val.HasValue Then
                	' Turning HasValue on for a NULL date stores 1900-01-01, the same value the
                	' getter reports for NULL.
                	SetColumnValue(Columns.CreatedOn, CType(New DateTime(1900, 1, 1), Date))
                End If 
			End Set
        End Property
		  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As Date
			Get
				Dim result As Date
				Dim columnValue As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
				If Not columnValue.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = columnValue.Value
				End If
				Return result
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim val As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
                If Not value Then
                	SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not val.HasValue Then
                	SetColumnValue(Columns.ModifiedOn, CType(New DateTime(1900, 1, 1), Date))
                End If 
			End Set
        End Property
		  
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		#End Region
		
		#Region "Mutators"
	 
		''' <summary>
		''' Creates and saves a new row in one call, leaving the primary key to the database. Every
		''' parameter is a non-nullable Integer or Date, so this cannot write NULL: passing 0 stores
		''' 0.
		''' </summary>
		Public Shared Sub Insert(ByVal varCodigoAplicacao As Integer,ByVal varFk_Professor As Integer,ByVal varCreatedOn As Date,ByVal varCreatedBy As String,ByVal varModifiedOn As Date,ByVal varModifiedBy As String)
			Dim item As New ProfessorAplicacao()
			
			item.CodigoAplicacao = varCodigoAplicacao
			
			item.Fk_Professor = varFk_Professor
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
		   ' The name passed to Save comes from the web request when one exists and otherwise from
		   ' the thread's principal, so the same call works in both web and non-web code.
		   If (HttpContext.Current IsNot Nothing) Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
				
		End Sub
	
		 
		''' <summary>
		''' Overwrites every column of the row whose key is varPk_ProfessorAplicacao with the values
		''' passed in, without loading the row first. Any column that should stay the same must be
		''' passed its current value.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_ProfessorAplicacao As Integer,ByVal varCodigoAplicacao As Integer,ByVal varFk_Professor As Integer,ByVal varCreatedOn As Date,ByVal varCreatedBy As String,ByVal varModifiedOn As Date,ByVal varModifiedBy As String)
			Dim item As New ProfessorAplicacao()
			
				item.Pk_ProfessorAplicacao = varPk_ProfessorAplicacao
			
				item.CodigoAplicacao = varCodigoAplicacao
			
				item.Fk_Professor = varFk_Professor
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
			' The constructor called MarkNew, so without clearing IsNew here, Save would insert a
			' new row instead of updating the row with the given key.
			item.IsNew = False
			
			If (HttpContext.Current IsNot Nothing) Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
	
		#Region "Typed Columns"
		
        ''' <summary>
        ''' These accessors index Schema.Columns by position, so they depend on the order in which
        ''' GetTableSchema adds the columns.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ProfessorAplicacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property CodigoAplicacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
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
		''' Maps each property to its database column name, for example Fk_Professor to
		''' FK_Professor. These strings are the keys passed to GetColumnValue and SetColumnValue.
		''' </summary>
		Public Structure Columns
			
			 Public x As Integer
			 Public Shared Pk_ProfessorAplicacao As String = "PK_ProfessorAplicacao"
			 Public Shared CodigoAplicacao As String = "CodigoAplicacao"
			 Public Shared Fk_Professor As String = "FK_Professor"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
	
		End Structure
		#End Region	
	End Class
End Namespace
