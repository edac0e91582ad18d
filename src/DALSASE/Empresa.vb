' Maps one row of the dbo.T_Empresa table to an object built on SubSonic's ActiveRecord, with a
' typed property for each of its nine columns. Every constructor first calls SetSQLProps, which
' builds the column schema once and registers it with the SubSonicProviderGallerex provider. The
' shared Schema property, the typed column accessors and CreateQuery all read that schema. Getters
' and setters pass the strings in the Columns structure to GetColumnValue and SetColumnValue, so
' those strings must equal the schema's ColumnName values. The shared Insert and Update helpers
' fill a fresh instance and save it under the current user's name.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Xml.Serialization


Namespace LorroTix.DALSASE
	''' <summary>
	''' This is an ActiveRecord class which wraps the T_Empresa table.
	''' </summary>
	<Serializable> _
	Public Class Empresa
		Inherits ActiveRecord(Of Empresa)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds an unsaved record: the schema must exist before SetDefaults runs, and MarkNew
		''' comes last so a later Save inserts a row rather than updating one.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Differs from the parameterless constructor in two ways: SetDefaults is never called, and
		''' ForceDefaults runs only when useDatabaseDefaults is True; with False the record is
		''' marked new with no defaults applied.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' Only forwards to SetDefaults; the constructors call this wrapper.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
        ''' <summary>
        ''' Loads an existing row by primary key after defaults are set, so defaults are in place
        ''' before the load; no MarkNew call is made here.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub
        
        ''' <summary>
        ''' Same as the key constructor but selects the row by an arbitrary column; columnName
        ''' should be one of the strings in Columns.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub
		
		''' <summary>
		''' Runs on every construction, but GetTableSchema builds the schema only the first time, so
		''' repeated calls cost only the IsSchemaInitialized check.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema Accessor"
		''' <summary>
		''' Lets shared code reach the schema before any instance exists; the typed column accessors
		''' and CreateQuery depend on this lazy build.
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
		''' Describes each column by hand instead of reading it from the database, so a change to
		''' T_Empresa must be repeated here and in the Columns structure.
		''' </summary>
		Private Shared Sub GetTableSchema()
			' Guard that keeps the schema from being rebuilt and registered with the provider a
			' second time.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("T_Empresa", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
				' Columns are added in a fixed order; the typed accessors such as NomeColumn read
				' them by position 0 to 8, so inserting or reordering a column here shifts every
				' index.
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_Empresa As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_Empresa.ColumnName = "Pk_Empresa"
				colvarPk_Empresa.DataType = DbType.Int32
				colvarPk_Empresa.MaxLength = 0
				' Pk_Empresa is generated by the database, so its value is known only once the row
				' has been inserted.
				colvarPk_Empresa.AutoIncrement = True
				colvarPk_Empresa.IsNullable = False
				colvarPk_Empresa.IsPrimaryKey = True
				colvarPk_Empresa.IsForeignKey = False
				colvarPk_Empresa.IsReadOnly = False
				schema.Columns.Add(colvarPk_Empresa)
				
				Dim colvarNome As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarNome.ColumnName = "Nome"
				colvarNome.DataType = DbType.AnsiString
				colvarNome.MaxLength = 200
				colvarNome.AutoIncrement = False
				colvarNome.IsNullable = False
				colvarNome.IsPrimaryKey = False
				colvarNome.IsForeignKey = False
				colvarNome.IsReadOnly = False
				schema.Columns.Add(colvarNome)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = False
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				' The default is the SQL expression getdate(), so the database server's clock
				' supplies the value, not the client's.
				colvarCreatedOn.DefaultSetting = "(getdate())"
				schema.Columns.Add(colvarCreatedOn)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = False
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				colvarModifiedOn.DefaultSetting = "(getdate())"
				schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 255
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schema.Columns.Add(colvarCreatedBy)
				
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
				
				' The database name uses the capitals "FK_Escola", while the property and XML
				' attribute use "Fk_Escola"; lookups go through the Columns string, which matches
				' the database name. The column is not flagged as a foreign key.
				Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_Escola.ColumnName = "FK_Escola"
				colvarFk_Escola.DataType = DbType.Int32
				colvarFk_Escola.MaxLength = 0
				colvarFk_Escola.AutoIncrement = False
				colvarFk_Escola.IsNullable = True
				colvarFk_Escola.IsPrimaryKey = False
				colvarFk_Escola.IsForeignKey = False
				colvarFk_Escola.IsReadOnly = False
				schema.Columns.Add(colvarFk_Escola)
				
				Dim colvarFk_TipoTransporte As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_TipoTransporte.ColumnName = "FK_TipoTransporte"
				colvarFk_TipoTransporte.DataType = DbType.Int32
				colvarFk_TipoTransporte.MaxLength = 0
				colvarFk_TipoTransporte.AutoIncrement = False
				colvarFk_TipoTransporte.IsNullable = True
				colvarFk_TipoTransporte.IsPrimaryKey = False
				colvarFk_TipoTransporte.IsForeignKey = False
				colvarFk_TipoTransporte.IsReadOnly = False
				schema.Columns.Add(colvarFk_TipoTransporte)
				
				Dim colvarActiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarActiva.ColumnName = "Activa"
				colvarActiva.DataType = DbType.Boolean
				colvarActiva.MaxLength = 0
				colvarActiva.AutoIncrement = False
				colvarActiva.IsNullable = True
				colvarActiva.IsPrimaryKey = False
				colvarActiva.IsForeignKey = False
				colvarActiva.IsReadOnly = False
				schema.Columns.Add(colvarActiva)
				
				' Publishing BaseSchema here makes the Schema property stop calling SetSQLProps.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGallerex").AddSchema("T_Empresa", schema)
			End If
		End Sub
		
		#End Region
		
		#Region "Query Accessor"
		''' <summary>
		''' Returns a Query bound to this table's schema; reading Schema builds it first if no
		''' instance has been created yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Properties"
		
		''' <summary>
		''' The XML attribute names mirror the property names, so serialized output uses "Fk_Escola"
		''' even where the column name differs in case.
		''' </summary>
		<XmlAttribute("Pk_Empresa")> _
		Public Property Pk_Empresa() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Empresa)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Empresa, value)
            End Set
        End Property
		
		<XmlAttribute("Nome")> _
		Public Property Nome() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nome)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nome, value)
            End Set
        End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As Date
            Get
                Return GetColumnValue(Of Date)(Columns.CreatedOn)
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As Date
            Get
                Return GetColumnValue(Of Date)(Columns.ModifiedOn)
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property
		
		<XmlAttribute("Fk_Escola")> _
		Public Property Fk_Escola() As Integer
            Get
                ' A database NULL comes back as an empty Integer?, and GetValueOrDefault(Nothing)
                ' turns it into 0, so this getter cannot tell NULL from 0; use Fk_EscolaHasValue
                ' for that.
                Return GetColumnValue(Of Integer?)(Columns.Fk_Escola).GetValueOrDefault(Nothing)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property
		  
		''' <summary>
		''' Companion flag exposing whether FK_Escola is NULL; excluded from XML so only the value
		''' is serialized.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_EscolaHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_Escola).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' Records whether the column is already non-NULL before the value is changed.
                Dim hasValueByDefault As Boolean = GetColumnValue(Of Integer?)(Columns.Fk_Escola).HasValue
                ' False writes NULL. True on a NULL column writes 0, while True on a column that
                ' already has a value keeps it. For example, value 7 stays 7 when set to True, and
                ' becomes NULL when set to False.
                If value = False Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf value = True AndAlso hasValueByDefault = False Then
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End Set
        End Property
        
		<XmlAttribute("Fk_TipoTransporte")> _
		Public Property Fk_TipoTransporte() As Integer
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_TipoTransporte).GetValueOrDefault(Nothing)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_TipoTransporte, value)
            End Set
        End Property
		  
		<XmlIgnore()> _
		Public Property Fk_TipoTransporteHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_TipoTransporte).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim hasValueByDefault As Boolean = GetColumnValue(Of Integer?)(Columns.Fk_TipoTransporte).HasValue
                If value = False Then
                    SetColumnValue(Columns.Fk_TipoTransporte, Nothing)
                ElseIf value = True AndAlso hasValueByDefault = False Then
                    SetColumnValue(Columns.Fk_TipoTransporte, 0)
                End If
            End Set
        End Property
        
		<XmlAttribute("Activa")> _
		Public Property Activa() As Boolean
            Get
                ' A NULL Activa reads as False, the same as a stored False; ActivaHasValue tells
                ' the two apart.
                Return GetColumnValue(Of Boolean?)(Columns.Activa).GetValueOrDefault(Nothing)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Activa, value)
            End Set
        End Property
		  
		''' <summary>
		''' Works like Fk_EscolaHasValue, but when True is set on a NULL column the value written is
		''' False rather than 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property ActivaHasValue() As Boolean
            Get
                Return GetColumnValue(Of Boolean?)(Columns.Activa).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim hasValueByDefault As Boolean = GetColumnValue(Of Boolean?)(Columns.Activa).HasValue
                If value = False Then
                    SetColumnValue(Columns.Activa, Nothing)
                ElseIf value = True AndAlso hasValueByDefault = False Then
                    SetColumnValue(Columns.Activa, False)
                End If
            End Set
        End Property
        
		
		#End Region
		
		
		#Region "PrimaryKey Methods"
		
		''' <summary>
		''' Runs a new query on every call, loading each DetalhesCircuito row whose Fk_Empresa
		''' equals this record's Pk_Empresa; on an unsaved record the key has not been assigned yet.
		''' </summary>
		Public Function DetalhesCircuitoRecords() As DetalhesCircuitoCollection
			Return New DetalhesCircuitoCollection().Where(DetalhesCircuito.Columns.Fk_Empresa, Pk_Empresa).Load()
		End Function
		
		#End Region
		
		
		#Region "ForeignKey Properties"
		
		#End Region
		
	
		
		#Region "Utility Methods"
		
		#End Region
					
		#Region "Typed Columns"
		
        ''' <summary>
        ''' The Integer and Boolean parameters cannot carry Nothing, so a row inserted here always
        ''' gets 0 or a real value for FK_Escola, FK_TipoTransporte and Activa, never NULL.
        ''' CreatedOn and ModifiedOn are also set explicitly, so the getdate() defaults only apply
        ''' when those are left unset.
        ''' </summary>
        Public Shared Sub Insert(ByVal varNome As String, ByVal varCreatedOn As Date, ByVal varModifiedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedBy As String, ByVal varFk_Escola As Integer, ByVal varFk_TipoTransporte As Integer, ByVal varActiva As Boolean)
            Dim item As New Empresa()
            
            item.Nome = varNome
            
            item.CreatedOn = varCreatedOn
            
            item.ModifiedOn = varModifiedOn
            
            item.CreatedBy = varCreatedBy
            
            item.ModifiedBy = varModifiedBy
            
            item.Fk_Escola = varFk_Escola
            
            item.Fk_TipoTransporte = varFk_TipoTransporte
            
            item.Activa = varActiva
            	
            ' Inside a web request the name comes from the request's user; otherwise from the
            ' thread's principal. That name is the argument passed to Save.
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        
    
        ''' <summary>
        ''' Builds a detached instance instead of loading the row, so every column is overwritten
        ''' with the arguments, CreatedOn and CreatedBy included.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_Empresa As Integer, ByVal varNome As String, ByVal varCreatedOn As Date, ByVal varModifiedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedBy As String, ByVal varFk_Escola As Integer, ByVal varFk_TipoTransporte As Integer, ByVal varActiva As Boolean)
            Dim item As New Empresa()
            
            item.Pk_Empresa = varPk_Empresa
            
            item.Nome = varNome
            
            item.CreatedOn = varCreatedOn
            
            item.ModifiedOn = varModifiedOn
            
            item.CreatedBy = varCreatedBy
            
            item.ModifiedBy = varModifiedBy
            
            item.Fk_Escola = varFk_Escola
            
            item.Fk_TipoTransporte = varFk_TipoTransporte
            
            item.Activa = varActiva
            
            ' Clears the new flag set by the constructor so Save treats the record as the existing
            ' row identified by Pk_Empresa instead of inserting a new one.
            item.IsNew = False
            
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        
        ''' <summary>
        ''' The index 0 to 8 in each of these accessors must follow the order of the Add calls in
        ''' GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_EmpresaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_TipoTransporteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
        Public Shared ReadOnly Property ActivaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        
        #End Region
        
    
		#Region "Columns Struct"
		''' <summary>
		''' Holds the column names used for value access and by other classes in Where clauses, such
		''' as DetalhesCircuito.Columns.Fk_Empresa.
		''' </summary>
		Public Structure Columns
			
			''' <summary>
			''' A Visual Basic structure must declare at least one instance member; the names
			''' themselves are shared fields.
			''' </summary>
			Dim x As Integer
			Public Shared Pk_Empresa As String = "Pk_Empresa"
			Public Shared Nome As String = "Nome"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedBy As String = "ModifiedBy"
			''' <summary>
			''' These values use the database spelling "FK_…", not the property spelling, because
			''' they are matched against the schema's ColumnName.
			''' </summary>
			Public Shared Fk_Escola As String = "FK_Escola"
			Public Shared Fk_TipoTransporte As String = "FK_TipoTransporte"
			Public Shared Activa As String = "Activa"
			
		End Structure
		#End Region
		
		#Region "Shared Query Methods"
		
		#End Region
				
		#Region "Update PK Collections"
		
        Public Sub SetPKValues()
            
        End Sub
        #End Region
        
    
        #Region "Deep Save"
        
        ''' <summary>
        ''' Saves this record only; the default Save overload is used here, unlike Insert and
        ''' Update, which pass a user name.
        ''' </summary>
        Public Sub DeepSave()
            Save()
            
        End Sub
        #End Region
        
	End Class
End Namespace
