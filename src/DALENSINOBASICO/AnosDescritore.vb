' Maps one row of the CA_AnosDescritores table, reached through the SubSonicProviderEnsinoBasico
' provider, as a SubSonic ActiveRecord. Every constructor first calls SetSQLProps, which builds
' and registers the table schema once, and only then applies defaults and either marks the object
' new or loads a row. The properties read and write column values by the names kept in the Columns
' structure. Each nullable column has a companion HasValue property, because its getter hides null
' behind a fixed fallback. The shared Insert and Update methods fill a fresh object and save it
' under the name of the current web user or thread principal.
Option Explicit On
Option Strict On

Imports System
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlGeneration.Schema

Namespace LorroTix.DALENSINOBASICO
	 <Serializable()> _
	Public Class AnosDescritore
		Inherits ActiveRecord(Of AnosDescritore)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds the schema if needed, applies the schema defaults and marks the object new, so a
		''' later Save inserts a row instead of updating one.
		''' </summary>
		Public Sub New()
		  SetSQLProps()
		  InitSetDefaults()
		  MarkNew()
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, a False argument applies no defaults at all, and a
		''' True argument uses ForceDefaults instead of SetDefaults. Either way the object is marked
		''' new.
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
		''' Loads the row whose primary key equals keyID. The object is not marked new, so a later
		''' Save updates that row.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
		  SetSQLProps()
		  InitSetDefaults()
		  LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads the row in which the named column equals columnValue. The column name should be
		''' one of the strings in the Columns structure.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		  SetSQLProps()
		  InitSetDefaults()
		  LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Every constructor and the Schema getter go through this method. GetTableSchema checks
		''' IsSchemaInitialized, so calling it again after the first time does nothing.
		''' </summary>
		Protected Shared Sub SetSQLProps()
          GetTableSchema()
        End Sub
		#End Region
		
		#Region "Schema Accessor"
		''' <summary>
		''' Builds the schema lazily, so shared members such as CreateQuery and the typed column
		''' accessors work before any instance has been created.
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
		''' Columns are added in the order 0 to 7, and the typed column properties below read them
		''' back by those positions. Inserting a column or changing this order shifts every index
		''' after it.
		''' </summary>
		Private Shared Sub GetTableSchema()
		    If Not IsSchemaInitialized Then
		    	'Schema declaration
            	Dim schema as new TableSchema.Table("CA_AnosDescritores", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            	schema.Columns = New TableSchema.TableColumnCollection()
            	schema.SchemaName = "dbo"
            	'columns
            	
                Dim colvarPk_AnosDescritor As New TableSchema.TableColumn(schema)
                colvarPk_AnosDescritor.ColumnName = "Pk_AnosDescritor"
                colvarPk_AnosDescritor.DataType = DbType.Int32
				colvarPk_AnosDescritor.MaxLength = 0
                colvarPk_AnosDescritor.AutoIncrement = True
                colvarPk_AnosDescritor.IsNullable = False
                colvarPk_AnosDescritor.IsPrimaryKey = True
                colvarPk_AnosDescritor.IsForeignKey = False
                colvarPk_AnosDescritor.IsReadOnly = False
                
                schema.Columns.Add(colvarPk_AnosDescritor)
                
                ' The two Fk_ columns are non-null integers but are declared with IsForeignKey
                ' False, so this schema describes no relation for them.
                Dim colvarFk_Descritivo As New TableSchema.TableColumn(schema)
                colvarFk_Descritivo.ColumnName = "Fk_Descritivo"
                colvarFk_Descritivo.DataType = DbType.Int32
				colvarFk_Descritivo.MaxLength = 0
                colvarFk_Descritivo.AutoIncrement = False
                colvarFk_Descritivo.IsNullable = False
                colvarFk_Descritivo.IsPrimaryKey = False
                colvarFk_Descritivo.IsForeignKey = False
                colvarFk_Descritivo.IsReadOnly = False
                
                schema.Columns.Add(colvarFk_Descritivo)
                
                Dim colvarFk_AnoNome As New TableSchema.TableColumn(schema)
                colvarFk_AnoNome.ColumnName = "Fk_AnoNome"
                colvarFk_AnoNome.DataType = DbType.Int32
				colvarFk_AnoNome.MaxLength = 0
                colvarFk_AnoNome.AutoIncrement = False
                colvarFk_AnoNome.IsNullable = False
                colvarFk_AnoNome.IsPrimaryKey = False
                colvarFk_AnoNome.IsForeignKey = False
                colvarFk_AnoNome.IsReadOnly = False
                
                schema.Columns.Add(colvarFk_AnoNome)
                
                ' Estado is the only nullable Boolean column. Its getter reports null as False,
                ' and EstadoHasValue tells null and False apart.
                Dim colvarEstado As New TableSchema.TableColumn(schema)
                colvarEstado.ColumnName = "Estado"
                colvarEstado.DataType = DbType.Boolean
				colvarEstado.MaxLength = 0
                colvarEstado.AutoIncrement = False
                colvarEstado.IsNullable = True
                colvarEstado.IsPrimaryKey = False
                colvarEstado.IsForeignKey = False
                colvarEstado.IsReadOnly = False
                
                schema.Columns.Add(colvarEstado)
                
                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                
                schema.Columns.Add(colvarCreatedOn)
                
                ' AnsiString with MaxLength 50 describes a non-Unicode text column of up to 50
                ' characters. ModifiedBy uses the same shape.
                Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                
                schema.Columns.Add(colvarCreatedBy)
                
                Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                
                schema.Columns.Add(colvarModifiedOn)
                
                Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                
                schema.Columns.Add(colvarModifiedBy)
                
                ' The schema is registered with the provider under the table name, so queries
                ' built on that name can find these column definitions.
                BaseSchema = schema
			    ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_AnosDescritores",schema)
			End If
		End Sub
		
		#End Region
		
		#Region "Query Accessor"
		''' <summary>
		''' Returns a new Query over this table, built from the lazily created Schema.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
        End Function
        
		#End Region
		
		#Region "Props"
		 ''' <summary>
		 ''' Every plain property below follows this pattern: it reads or writes the value through
		 ''' the column-name string in the Columns structure.
		 ''' </summary>
		 <XmlAttribute("Pk_AnosDescritor")> _
		Public Property Pk_AnosDescritor() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_AnosDescritor)
		End Get
		Set(value As Integer)
		    SetColumnValue(Columns.Pk_AnosDescritor,value)
		End Set
		End Property
		
        <XmlAttribute("Fk_Descritivo")> _
		Public Property Fk_Descritivo() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Fk_Descritivo)
		End Get
		Set(value As Integer)
		    SetColumnValue(Columns.Fk_Descritivo,value)
		End Set
		End Property
		
        <XmlAttribute("Fk_AnoNome")> _
		Public Property Fk_AnoNome() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Fk_AnoNome)
		End Get
		Set(value As Integer)
		    SetColumnValue(Columns.Fk_AnoNome,value)
		End Set
		End Property
		
        <XmlAttribute("Estado")> _
		Public Property Estado() As Boolean
		Get
			' A database null reads as False, so a caller cannot tell null from a stored False
			' through this getter. Check EstadoHasValue for that.
			Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Estado)
			If Not current.HasValue Then
				Return False
			Else
				Return current.Value
			End If
		End Get
		Set(value As Boolean)
		    SetColumnValue(Columns.Estado,value)
		End Set
		End Property
		
		<XmlIgnore()> _
        Public Property EstadoHasValue() As Boolean
        Get
        	Return GetColumnValue(Of Nullable(Of Boolean))(Columns.Estado).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Setting this to False writes null. Setting it to True writes False only when the
            ' column is currently null. For example, a null Estado becomes False, while a stored
            ' True stays True.
            If Not value Then
                SetColumnValue(Columns.Estado, Nothing)
            Else
            	If value Then	
            	    If Not EstadoHasValue Then
                         SetColumnValue(Columns.Estado,False)
            	    End If
                End If
            End If
        End Set
        End Property
		
        <XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As Date
		Get
			Dim current As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
			If Not current.HasValue Then
				' A null CreatedOn reads as the fixed DateTime built here. Writing that value back
				' through the setter stores it as a real value, not as null.
				Return New DateTime(1900,1,1)
			Else
				Return current.Value
			End If
		End Get
		Set(value As Date)
		    SetColumnValue(Columns.CreatedOn,value)
		End Set
		End Property
		
		<XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
        Get
        	Return GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Setting False clears CreatedOn to null. Setting True fills a null CreatedOn with the
            ' same fixed DateTime the getter returns and leaves an existing value alone.
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
            	If value Then	
            	    If Not CreatedOnHasValue Then
                         SetColumnValue(Columns.CreatedOn,New DateTime(1900,1,1))
            	    End If
                End If
            End If
        End Set
        End Property
		
        <XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(value As String)
		    SetColumnValue(Columns.CreatedBy,value)
		End Set
		End Property
		
        <XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As Date
		Get
			' A null ModifiedOn reads as the same fixed fallback DateTime as CreatedOn.
			Dim current As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
			If Not current.HasValue Then
				Return New DateTime(1900,1,1)
			Else
				Return current.Value
			End If
		End Get
		Set(value As Date)
		    SetColumnValue(Columns.ModifiedOn,value)
		End Set
		End Property
		
		<XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
        Get
        	Return GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Follows the same rules as CreatedOnHasValue, applied to ModifiedOn.
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
            	If value Then	
            	    If Not ModifiedOnHasValue Then
                         SetColumnValue(Columns.ModifiedOn,New DateTime(1900,1,1))
            	    End If
                End If
            End If
        End Set
        End Property
		
        <XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set(value As String)
		    SetColumnValue(Columns.ModifiedBy,value)
		End Set
		End Property
		
		#End Region
		
		#Region ".ctors"
		
		#End Region
		
		#Region "Inserts"
		' Inserts a record, can be used with the Object Data Source
		Public Shared Sub Insert(varFk_Descritivo As Integer,varFk_AnoNome As Integer,varEstado As Boolean,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String)
			' The parameterless constructor applies defaults and marks the object new. All non-key
			' columns are then set from the arguments, so Estado and the two dates are always
			' stored as values and never as null.
			Dim item As New AnosDescritore()
			
			item.Fk_Descritivo = varFk_Descritivo
			
			item.Fk_AnoNome = varFk_AnoNome
			
			item.Estado = varEstado
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
		
		' The audit user name comes from the web request's user when an HttpContext exists, and
		' from the thread's current principal otherwise.
		If HttpContext.Current IsNot Nothing Then
			item.Save(HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
		End Sub
		
		#End Region
		
		#Region "Updates"
		' Updates a record, can be used with the Object Data Source
		Public Shared Sub Update(varPk_AnosDescritor As Integer,varFk_Descritivo As Integer,varFk_AnoNome As Integer,varEstado As Boolean,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String)
			' The object is filled from the arguments without loading the existing row. Every
			' column is therefore written with the value given. For example, passing False for
			' varEstado stores False even when the row held null.
			Dim item As New AnosDescritore()
			
				item.Pk_AnosDescritor = varPk_AnosDescritor
				
				item.Fk_Descritivo = varFk_Descritivo
				
				item.Fk_AnoNome = varFk_AnoNome
				
				item.Estado = varEstado
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
			' Without this line Save would treat the object as new and insert a row instead of
			' updating the row whose key is varPk_AnosDescritor.
			item.IsNew = False
			
		If HttpContext.Current IsNot Nothing Then
			item.Save(HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
		End Sub
		
		#End Region
		
		#Region "Typed Columns"
		
        ''' <summary>
        ''' Each typed column property returns the schema column at a fixed position. The position
        ''' must match the order of the Add calls in GetTableSchema: 0 is the key and 7 is
        ''' ModifiedBy.
        ''' </summary>
        Public Shared ReadOnly Property Pk_AnosDescritorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_DescritivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_AnoNomeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        Public Shared ReadOnly Property EstadoColumn() As TableSchema.TableColumn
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
		
		#Region "Columns Struct"
		''' <summary>
		''' These strings are the keys used by GetColumnValue and SetColumnValue. They must match
		''' the ColumnName values set in GetTableSchema exactly.
		''' </summary>
		Public Structure Columns
			 Dim x As Integer
			 
			 Shared Pk_AnosDescritor As String = "Pk_AnosDescritor"
			 Shared Fk_Descritivo As String = "Fk_Descritivo"
			 Shared Fk_AnoNome As String = "Fk_AnoNome"
			 Shared Estado As String = "Estado"
			 Shared CreatedOn As String = "CreatedOn"
			 Shared CreatedBy As String = "CreatedBy"
			 Shared ModifiedOn As String = "ModifiedOn"
			 Shared ModifiedBy As String = "ModifiedBy"
			
		End Structure
		
		#End Region	

	End Class
End Namespace
