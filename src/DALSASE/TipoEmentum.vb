' Maps one row of the dbo.R_TipoEmenta table to an object through SubSonic's ActiveRecord base.
' Every constructor first runs SetSQLProps, which builds the column schema once and registers it
' with the SubSonicProviderGallerex provider. The Schema property, CreateQuery and the Shared
' column properties all read that same shared schema. Instance properties read and write values by
' the string names kept in the Columns structure, so those names must match the ColumnName values
' set in GetTableSchema. The Shared Insert and Update methods fill a fresh instance from arguments
' and save it under the current web or thread user name.
Imports System
Imports System.Data
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE

''' <summary>
''' Active record for one row of R_TipoEmenta on the SubSonicProviderGallerex provider. Getters turn a
''' null in a nullable column into a fixed default, so each such column also has a HasValue flag
''' that tells real values from nulls.
''' </summary>
<Serializable()> _
Public Class TipoEmentum
    Inherits ActiveRecord(Of TipoEmentum)
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Builds a blank row in a set order: first the schema, then the base class defaults, then
    ''' MarkNew so that a later Save inserts rather than updates.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps
        InitSetDefaults
        MarkNew
    End Sub
    
    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults replaces the SetDefaults step that the other
    ''' constructors run through InitSetDefaults. When it is False, neither runs. In both cases the
    ''' instance is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps
        if useDatabaseDefaults Then
			ForceDefaults()
        End If
        MarkNew()
    End Sub
    
    Private Sub InitSetDefaults()
        SetDefaults
    End Sub
    
    ''' <summary>
    ''' Loads the existing row whose primary key equals keyID. The schema must exist before
    ''' LoadByKey runs, which is why SetSQLProps comes first.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps
		InitSetDefaults
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads the row that matches a single column and value pair. columnName is expected to be one
    ''' of the Columns names, such as Columns.NomeTipoEmenta.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps
        InitSetDefaults
        LoadByParam(columnName,columnValue)
    End Sub

    ''' <summary>
    ''' Called at the start of every constructor and lazily from Schema, so the table description
    ''' exists before any load, save or query.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region

    #Region "Schema and Query Accessor"
	''' <summary>
	''' Builds the schema on first access. Static callers such as CreateQuery or the column
	''' properties therefore work even before any instance has been constructed.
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
	''' The IsSchemaInitialized guard means the columns are built and registered with the provider
	''' only once per type, and later calls do nothing. The order of the Add calls below fixes the
	''' indexes 0 to 8 that the Shared column properties rely on.
	''' </summary>
	Private Shared Sub GetTableSchema() 
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("R_TipoEmenta", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            
            Dim colvarPkTipoEmenta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkTipoEmenta.ColumnName = "PK_TipoEmenta"
            colvarPkTipoEmenta.DataType = DbType.Int32
            colvarPkTipoEmenta.MaxLength = 0
            ' PK_TipoEmenta is generated by the database and is never null. That is why Insert
            ' leaves Pk_TipoEmenta unset and only Update assigns it.
            colvarPkTipoEmenta.AutoIncrement = true
            colvarPkTipoEmenta.IsNullable = false
            colvarPkTipoEmenta.IsPrimaryKey = true
            colvarPkTipoEmenta.IsForeignKey = false
            colvarPkTipoEmenta.IsReadOnly = false
            schema.Columns.Add(colvarPkTipoEmenta)
            
            Dim colvarFkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkEscola.ColumnName = "FK_Escola"
            colvarFkEscola.DataType = DbType.Int32
            colvarFkEscola.MaxLength = 0
            colvarFkEscola.AutoIncrement = false
            colvarFkEscola.IsNullable = true
            colvarFkEscola.IsPrimaryKey = false
            colvarFkEscola.IsForeignKey = false
            colvarFkEscola.IsReadOnly = false
            schema.Columns.Add(colvarFkEscola)
            
            Dim colvarNomeTipoEmenta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNomeTipoEmenta.ColumnName = "NomeTipoEmenta"
            ' AnsiString with MaxLength 255 describes a non-Unicode text column of up to 255
            ' characters. CreatedBy, ModifiedBy and FK_ProgramaExterno below are the same kind of
            ' column with length 50.
            colvarNomeTipoEmenta.DataType = DbType.AnsiString
            colvarNomeTipoEmenta.MaxLength = 255
            colvarNomeTipoEmenta.AutoIncrement = false
            colvarNomeTipoEmenta.IsNullable = true
            colvarNomeTipoEmenta.IsPrimaryKey = false
            colvarNomeTipoEmenta.IsForeignKey = false
            colvarNomeTipoEmenta.IsReadOnly = false
            schema.Columns.Add(colvarNomeTipoEmenta)
            
            Dim colvarEmentaActiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarEmentaActiva.ColumnName = "EmentaActiva"
            colvarEmentaActiva.DataType = DbType.Boolean
            colvarEmentaActiva.MaxLength = 0
            colvarEmentaActiva.AutoIncrement = false
            colvarEmentaActiva.IsNullable = true
            colvarEmentaActiva.IsPrimaryKey = false
            colvarEmentaActiva.IsForeignKey = false
            colvarEmentaActiva.IsReadOnly = false
            schema.Columns.Add(colvarEmentaActiva)
            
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
            
            Dim colvarFkProgramaExterno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkProgramaExterno.ColumnName = "FK_ProgramaExterno"
            colvarFkProgramaExterno.DataType = DbType.AnsiString
            colvarFkProgramaExterno.MaxLength = 50
            colvarFkProgramaExterno.AutoIncrement = false
            colvarFkProgramaExterno.IsNullable = true
            colvarFkProgramaExterno.IsPrimaryKey = false
            colvarFkProgramaExterno.IsForeignKey = false
            colvarFkProgramaExterno.IsReadOnly = false
            schema.Columns.Add(colvarFkProgramaExterno)
            
            ' BaseSchema is assigned before registration, so from here on the Schema property
            ' returns the built table without rebuilding it.
            BaseSchema = schema
            ' Add this BaseSchema to the Master Schema Table
            DataService.Providers("SubSonicProviderGallerex").AddSchema("R_TipoEmenta",schema)
        End If
    End Sub
    
    ''' <summary>
    ''' Returns a new Query over this table. Reading Schema builds the table description first if
    ''' that has not yet happened.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
	
	#End Region

    #Region "Props"
    
  
    ''' <summary>
    ''' The key column is declared not nullable, so this getter reads it directly with no null
    ''' default and has no HasValue companion.
    ''' </summary>
    <XmlAttribute("Pk_TipoEmenta")> 
	Public Property Pk_TipoEmenta As Integer 
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_TipoEmenta)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Pk_TipoEmenta, value)
		End Set
	End Property
		
	  
    <XmlAttribute("Fk_Escola")> 
	Public Property Fk_Escola As Integer 
		Get
			' Example: a row whose FK_Escola is NULL reads as 0 here, exactly like a stored 0.
			' Only Fk_EscolaHasValue tells the two cases apart.
			Dim nv As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
			If Not nv.HasValue Then
				Return 0
			Else
				Return nv.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Escola, value)
		End Set
	End Property
		  
	''' <summary>
	''' XmlIgnore keeps this flag out of XML serialization, so only the Fk_Escola value itself
	''' appears as an attribute.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_EscolaHasValue() As Boolean
	    Get
			 return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing
	    End Get
	    Set(ByVal value As Boolean)
	        Dim nv As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)

	        ' Setting the flag to False clears the column to null. Setting it to True writes 0
	        ' only when the column is currently null, and otherwise keeps the stored value.
	        ' Example: with FK_Escola = 7, setting True leaves 7; with NULL, setting True stores
	        ' 0.
	        If Not value Then
	            SetColumnValue(Columns.Fk_Escola, Nothing)
	        ElseIf value And Not (nv IsNot Nothing) Then
	            SetColumnValue(Columns.Fk_Escola, 0)
	        End If
	    End Set
	End Property
  
    <XmlAttribute("NomeTipoEmenta")> 
	Public Property NomeTipoEmenta As String 
		Get
			' String columns have no HasValue companion. Whatever GetColumnValue returns for a
			' null is passed through unchanged.
			Return GetColumnValue(Of String)(Columns.NomeTipoEmenta)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.NomeTipoEmenta, value)
		End Set
	End Property
		
	  
    <XmlAttribute("EmentaActiva")> 
	Public Property EmentaActiva As Boolean 
		Get
			' Example: a NULL EmentaActiva reads as False, the same as a stored False, so check
			' EmentaActivaHasValue when the difference matters.
			Dim nv As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.EmentaActiva)
			If Not nv.HasValue Then
				Return False
			Else
				Return nv.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.EmentaActiva, value)
		End Set
	End Property
		  
	<XmlIgnore()> _
	Public Property EmentaActivaHasValue() As Boolean
	    Get
			 return Not GetColumnValue(Of System.Nullable(Of Boolean))(Columns.EmentaActiva) Is Nothing
	    End Get
	    Set(ByVal value As Boolean)
	        Dim nv As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.EmentaActiva)

	        ' Follows the same pattern as Fk_EscolaHasValue. False clears the column to null, and
	        ' True writes False only when the column is currently null.
	        If Not value Then
	            SetColumnValue(Columns.EmentaActiva, Nothing)
	        ElseIf value And Not (nv IsNot Nothing) Then
	            SetColumnValue(Columns.EmentaActiva, False)
	        End If
	    End Set
	End Property
  
    <XmlAttribute("CreatedOn")> 
	Public Property CreatedOn As DateTime 
		Get
			Dim nv As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
			If Not nv.HasValue Then
				' A null CreatedOn reads as this fixed DateTime rather than DateTime.MinValue.
				' Code that needs to detect a missing date should test CreatedOnHasValue instead
				' of comparing against this value.
				Return New DateTime(1900, 1, 1)
			Else
				Return nv.Value
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property
		  
	<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
	    Get
			 return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
	    End Get
	    Set(ByVal value As Boolean)
	        Dim nv As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)

	        If Not value Then
	            SetColumnValue(Columns.CreatedOn, Nothing)
	        ElseIf value And Not (nv IsNot Nothing) Then
	            ' Switching on a null CreatedOn stores the same fixed DateTime that the getter
	            ' already returns for null. The value read back therefore looks unchanged, but
	            ' CreatedOnHasValue becomes True.
	            SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
	        End If
	    End Set
	End Property
  
    <XmlAttribute("CreatedBy")> 
	Public Property CreatedBy As String 
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CreatedBy, value)
		End Set
	End Property
		
	  
    <XmlAttribute("ModifiedOn")> 
	Public Property ModifiedOn As DateTime 
		Get
			Dim nv As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
			If Not nv.HasValue Then
				' ModifiedOn uses the same null default as CreatedOn, and its HasValue flag below
				' behaves the same way.
				Return New DateTime(1900, 1, 1)
			Else
				Return nv.Value
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property
		  
	<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
	    Get
			 return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
	    End Get
	    Set(ByVal value As Boolean)
	        Dim nv As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)

	        If Not value Then
	            SetColumnValue(Columns.ModifiedOn, Nothing)
	        ElseIf value And Not (nv IsNot Nothing) Then
	            SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
	        End If
	    End Set
	End Property
  
    <XmlAttribute("ModifiedBy")> 
	Public Property ModifiedBy As String 
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.ModifiedBy, value)
		End Set
	End Property
		
	  
    <XmlAttribute("Fk_ProgramaExterno")> 
	Public Property Fk_ProgramaExterno As String 
		Get
			Return GetColumnValue(Of String)(Columns.Fk_ProgramaExterno)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Fk_ProgramaExterno, value)
		End Set
	End Property
		
	
	#End Region
	
	
    #Region "Methods"
    
	
	
''' <summary>
''' Creates and saves a new row from the eight non-key columns. No key is passed because the
''' database generates PK_TipoEmenta. The integer, Boolean and DateTime arguments are value types,
''' so this method cannot store NULL in those four columns.
''' </summary>
Public Shared Sub Insert(varFk_Escola As Integer,varNomeTipoEmenta As String,varEmentaActiva As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varFk_ProgramaExterno As String)
	Dim item As New TipoEmentum()
	
	item.Fk_Escola = varFk_Escola
    
    item.NomeTipoEmenta = varNomeTipoEmenta
    
    item.EmentaActiva = varEmentaActiva
    
    item.CreatedOn = varCreatedOn
    
    item.CreatedBy = varCreatedBy
    
    item.ModifiedOn = varModifiedOn
    
    item.ModifiedBy = varModifiedBy
    
    item.Fk_ProgramaExterno = varFk_ProgramaExterno
    
    ' The user name passed to Save comes from the current web request when there is one, and
    ' otherwise from the thread principal, so the method also works outside ASP.NET.
    If (Not System.Web.HttpContext.Current Is Nothing) Then
        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
    Else
        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
    End If

End Sub


''' <summary>
''' Writes the given values over the row whose key is varPk_TipoEmenta without loading it first.
''' Every column, including CreatedOn and CreatedBy, is replaced by the arguments, so callers must
''' pass the current values of any columns they want to keep.
''' </summary>
Public Shared Sub Update(varPk_TipoEmenta As Integer,varFk_Escola As Integer,varNomeTipoEmenta As String,varEmentaActiva As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varFk_ProgramaExterno As String)
	Dim item As New TipoEmentum()
	
	    item.Pk_TipoEmenta = varPk_TipoEmenta
    
	item.Fk_Escola = varFk_Escola
    
    item.NomeTipoEmenta = varNomeTipoEmenta
    
    item.EmentaActiva = varEmentaActiva
    
    item.CreatedOn = varCreatedOn
    
    item.CreatedBy = varCreatedBy
    
    item.ModifiedOn = varModifiedOn
    
    item.ModifiedBy = varModifiedBy
    
    item.Fk_ProgramaExterno = varFk_ProgramaExterno
    
	    ' Clearing IsNew makes Save treat the instance as an existing row keyed by Pk_TipoEmenta
	    ' rather than inserting a new one.
	    item.IsNew = False
    
    If (Not System.Web.HttpContext.Current Is Nothing) Then
        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
    Else
        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
    End If
End Sub

	
	#End Region
    
    #Region "Shared Columns"
    
        ''' <summary>
        ''' Columns are fetched by position, so these indexes must follow the Add order in
        ''' GetTableSchema: PK_TipoEmenta is 0 and FK_ProgramaExterno is 8.
        ''' </summary>
        Public Shared ReadOnly Property Pk_TipoEmentaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

    
        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

    
        Public Shared ReadOnly Property NomeTipoEmentaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

    
        Public Shared ReadOnly Property EmentaActivaColumn() As TableSchema.TableColumn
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

    
        Public Shared ReadOnly Property Fk_ProgramaExternoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

    
    #End Region

	

	
    #Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names that the properties pass to GetColumnValue and
    ''' SetColumnValue. The property-style names map to the database spelling, for example
    ''' Pk_TipoEmenta to "PK_TipoEmenta". These fields are Shared rather than Const, so assigning
    ''' one at run time would redirect every property that uses it.
    ''' </summary>
    Public Structure Columns
	
	
		''' <summary>
		''' Visual Basic requires a Structure to declare at least one instance member. All the other
		''' members are Shared, so this field meets that requirement.
		''' </summary>
		Dim x As Int32
		 
        
        Public Shared Pk_TipoEmenta As String = "PK_TipoEmenta"
         
        
        Public Shared Fk_Escola As String = "FK_Escola"
         
        
        Public Shared NomeTipoEmenta As String = "NomeTipoEmenta"
         
        
        Public Shared EmentaActiva As String = "EmentaActiva"
         
        
        Public Shared CreatedOn As String = "CreatedOn"
         
        
        Public Shared CreatedBy As String = "CreatedBy"
         
        
        Public Shared ModifiedOn As String = "ModifiedOn"
         
        
        Public Shared ModifiedBy As String = "ModifiedBy"
         
        
        Public Shared Fk_ProgramaExterno As String = "FK_ProgramaExterno"
         
        
    End Structure
    
    #End Region
End Class
End Namespace
