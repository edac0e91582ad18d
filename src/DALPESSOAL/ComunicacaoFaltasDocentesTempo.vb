' Maps one row of the ComunicacaoFaltasDocentesTempos table onto a SubSonic ActiveRecord. The
' table has an identity key, a nullable integer link column, seven nullable Boolean flags and four
' audit columns. The table description is built once, lazily, by GetTableSchema. It is cached in
' BaseSchema and registered with the provider, and every constructor, query and typed-column
' accessor goes through it first. Property getters and setters read and write row values by the
' name strings held in the Columns structure, so those names must match the schema. The shared
' Insert and Update methods fill a fresh instance from arguments and save it under the current
' user's name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
''' <summary>
''' This is an ActiveRecord class which wraps the ComunicacaoFaltasDocentesTempos table.
''' </summary>
<Serializable()> _
Public Class ComunicacaoFaltasDocentesTempo
    Inherits ActiveRecord(Of ComunicacaoFaltasDocentesTempo)
    
    #Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Builds or reuses the schema, applies the base SetDefaults, then marks the instance new so
    ''' that a later Save treats it as a row to be inserted.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Unlike the parameterless constructor, this skips SetDefaults. When useDatabaseDefaults is
    ''' True, ForceDefaults runs instead; when it is False, no default step runs at all, and the
    ''' instance is still marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Thin wrapper over the base SetDefaults, shared by every constructor except the Boolean one.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
    
    ''' <summary>
    ''' Loads an existing row by primary key. SetSQLProps must run first because loading needs the
    ''' schema. MarkNew is not called here, so the loaded state decides whether Save inserts or
    ''' updates.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads the row matching one column value. columnName is expected to be one of the strings in
    ''' Columns, for example Columns.Fk_ComunicacaoFalta, so that it matches a schema ColumnName.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Shared entry point used by the constructors and the Schema getter. Calling it repeatedly is
    ''' cheap because GetTableSchema does nothing once the schema is initialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    
    #End Region
    
    #Region "Schema and Query Accessor"
	''' <summary>
	''' The first access finds BaseSchema empty and triggers the build; later accesses return the
	''' cached table object.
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
    ''' Runs its body only while IsSchemaInitialized is False. The order in which columns are added
    ''' fixes their indexes, 0 through 12, which the Typed Columns accessors read. Inserting or
    ''' reordering an Add call therefore shifts every accessor after it.
    ''' </summary>
    Private Shared Sub GetTableSchema() 
        If Not IsSchemaInitialized Then
        'Schema declaration
        Dim schema As TableSchema.Table = New TableSchema.Table("ComunicacaoFaltasDocentesTempos", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        'columns
        
        Dim colvarPk_ComunicacaoFaltasDocentesTempos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarPk_ComunicacaoFaltasDocentesTempos.ColumnName = "PK_ComunicacaoFaltasDocentesTempos"
        colvarPk_ComunicacaoFaltasDocentesTempos.DataType = DbType.Int32
        colvarPk_ComunicacaoFaltasDocentesTempos.MaxLength = 0
        colvarPk_ComunicacaoFaltasDocentesTempos.AutoIncrement = True
        colvarPk_ComunicacaoFaltasDocentesTempos.IsNullable = False
        colvarPk_ComunicacaoFaltasDocentesTempos.IsPrimaryKey = True
        colvarPk_ComunicacaoFaltasDocentesTempos.IsForeignKey = False
        colvarPk_ComunicacaoFaltasDocentesTempos.IsReadOnly = False
        schema.Columns.Add(colvarPk_ComunicacaoFaltasDocentesTempos)
        
        ' Despite its name, the column is declared with IsForeignKey False and IsNullable True; no
        ' relationship is described in this schema.
        Dim colvarFk_ComunicacaoFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFk_ComunicacaoFalta.ColumnName = "FK_ComunicacaoFalta"
        colvarFk_ComunicacaoFalta.DataType = DbType.Int32
        colvarFk_ComunicacaoFalta.MaxLength = 0
        colvarFk_ComunicacaoFalta.AutoIncrement = False
        colvarFk_ComunicacaoFalta.IsNullable = True
        colvarFk_ComunicacaoFalta.IsPrimaryKey = False
        colvarFk_ComunicacaoFalta.IsForeignKey = False
        colvarFk_ComunicacaoFalta.IsReadOnly = False
        schema.Columns.Add(colvarFk_ComunicacaoFalta)
        
        ' The seven FaltaNTempo columns share identical settings (nullable Boolean, not key, not
        ' read-only) and differ only in ColumnName.
        Dim colvarFalta1Tempo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFalta1Tempo.ColumnName = "Falta1Tempo"
        colvarFalta1Tempo.DataType = DbType.Boolean
        colvarFalta1Tempo.MaxLength = 0
        colvarFalta1Tempo.AutoIncrement = False
        colvarFalta1Tempo.IsNullable = True
        colvarFalta1Tempo.IsPrimaryKey = False
        colvarFalta1Tempo.IsForeignKey = False
        colvarFalta1Tempo.IsReadOnly = False
        schema.Columns.Add(colvarFalta1Tempo)
        
        Dim colvarFalta2Tempo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFalta2Tempo.ColumnName = "Falta2Tempo"
        colvarFalta2Tempo.DataType = DbType.Boolean
        colvarFalta2Tempo.MaxLength = 0
        colvarFalta2Tempo.AutoIncrement = False
        colvarFalta2Tempo.IsNullable = True
        colvarFalta2Tempo.IsPrimaryKey = False
        colvarFalta2Tempo.IsForeignKey = False
        colvarFalta2Tempo.IsReadOnly = False
        schema.Columns.Add(colvarFalta2Tempo)
        
        Dim colvarFalta3Tempo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFalta3Tempo.ColumnName = "Falta3Tempo"
        colvarFalta3Tempo.DataType = DbType.Boolean
        colvarFalta3Tempo.MaxLength = 0
        colvarFalta3Tempo.AutoIncrement = False
        colvarFalta3Tempo.IsNullable = True
        colvarFalta3Tempo.IsPrimaryKey = False
        colvarFalta3Tempo.IsForeignKey = False
        colvarFalta3Tempo.IsReadOnly = False
        schema.Columns.Add(colvarFalta3Tempo)
        
        Dim colvarFalta4Tempo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFalta4Tempo.ColumnName = "Falta4Tempo"
        colvarFalta4Tempo.DataType = DbType.Boolean
        colvarFalta4Tempo.MaxLength = 0
        colvarFalta4Tempo.AutoIncrement = False
        colvarFalta4Tempo.IsNullable = True
        colvarFalta4Tempo.IsPrimaryKey = False
        colvarFalta4Tempo.IsForeignKey = False
        colvarFalta4Tempo.IsReadOnly = False
        schema.Columns.Add(colvarFalta4Tempo)
        
        Dim colvarFalta5Tempo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFalta5Tempo.ColumnName = "Falta5Tempo"
        colvarFalta5Tempo.DataType = DbType.Boolean
        colvarFalta5Tempo.MaxLength = 0
        colvarFalta5Tempo.AutoIncrement = False
        colvarFalta5Tempo.IsNullable = True
        colvarFalta5Tempo.IsPrimaryKey = False
        colvarFalta5Tempo.IsForeignKey = False
        colvarFalta5Tempo.IsReadOnly = False
        schema.Columns.Add(colvarFalta5Tempo)
        
        Dim colvarFalta6Tempo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFalta6Tempo.ColumnName = "Falta6Tempo"
        colvarFalta6Tempo.DataType = DbType.Boolean
        colvarFalta6Tempo.MaxLength = 0
        colvarFalta6Tempo.AutoIncrement = False
        colvarFalta6Tempo.IsNullable = True
        colvarFalta6Tempo.IsPrimaryKey = False
        colvarFalta6Tempo.IsForeignKey = False
        colvarFalta6Tempo.IsReadOnly = False
        schema.Columns.Add(colvarFalta6Tempo)
        
        Dim colvarFalta7Tempo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFalta7Tempo.ColumnName = "Falta7Tempo"
        colvarFalta7Tempo.DataType = DbType.Boolean
        colvarFalta7Tempo.MaxLength = 0
        colvarFalta7Tempo.AutoIncrement = False
        colvarFalta7Tempo.IsNullable = True
        colvarFalta7Tempo.IsPrimaryKey = False
        colvarFalta7Tempo.IsForeignKey = False
        colvarFalta7Tempo.IsReadOnly = False
        schema.Columns.Add(colvarFalta7Tempo)
        
        ' The four audit columns come last, at indexes 9 to 12. The two DateTime columns have
        ' MaxLength 0 and the two AnsiString columns are limited to 50.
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
        
        ' BaseSchema is set before registration so that the Schema getter can return this object
        ' as soon as the build finishes.
        BaseSchema = schema
		'add this schema to the provider
		'so we can query it later
		DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("ComunicacaoFaltasDocentesTempos", schema)
        End if
    End Sub
    
	''' <summary>
	''' Passing Schema rather than BaseSchema ensures the table description is built before the
	''' query object uses it.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
	
    #End Region
    
    #Region "Props"
    
          
    ''' <summary>
    ''' Read directly as a non-nullable Integer, unlike the other numeric column, which goes through
    ''' Nullable(Of Integer).
    ''' </summary>
    <XmlAttribute("Pk_ComunicacaoFaltasDocentesTempos")> _
    Public Property [Pk_ComunicacaoFaltasDocentesTempos]() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ComunicacaoFaltasDocentesTempos)
        End Get
        Set
            SetColumnValue(Columns.Pk_ComunicacaoFaltasDocentesTempos, Value)
        End Set
    End Property
  
    <XmlAttribute("Fk_ComunicacaoFalta")> _
    Public Property [Fk_ComunicacaoFalta]() As Integer
        Get
            ' A null column collapses to 0, because CType(Nothing, Integer) is 0, so a stored 0
            ' and a null read the same. Fk_ComunicacaoFaltaHasValue tells the two apart.
            Dim columnInfo = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ComunicacaoFalta)
            Return If(columnInfo Is Nothing, CType(Nothing, Integer), columnInfo.Value)
        End Get
        Set
            ' Assigning through this property always stores a concrete Integer. Clearing the
            ' column back to null is done by setting Fk_ComunicacaoFaltaHasValue to False.
            SetColumnValue(Columns.Fk_ComunicacaoFalta, Value)
        End Set
    End Property
  
  
  ''' <summary>
  ''' Setting False writes Nothing to the column. Setting True only writes 0 when the column is
  ''' currently null, for example null becomes 0 while an existing 42 stays 42. XmlIgnore keeps this
  ''' helper out of XML serialization.
  ''' </summary>
  <XmlIgnore()> _
	Public Property Fk_ComunicacaoFaltaHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ComunicacaoFalta) Is Nothing
		End Get
		Set
			If Not value Then
        SetColumnValue(Columns.Fk_ComunicacaoFalta, Nothing)
      Else
        ' Reached only when value is True, so the outcome depends solely on whether the column is
        ' currently null.
        If value And GetColumnValue(Of nullable(Of integer))(Columns.Fk_ComunicacaoFalta) Is Nothing then 
        SetColumnValue(Columns.Fk_ComunicacaoFalta, 0)
				End If
			End If
		End Set
	End Property
  
    <XmlAttribute("Falta1Tempo")> _
    Public Property [Falta1Tempo]() As Boolean
        Get
            ' A null flag reads as False, the same as a stored False; Falta1TempoHasValue
            ' distinguishes them.
            Dim columnInfo = GetColumnValue(Of Nullable(Of Boolean))(Columns.Falta1Tempo)
            Return If(columnInfo Is Nothing, CType(Nothing, Boolean), columnInfo.Value)
        End Get
        Set
            SetColumnValue(Columns.Falta1Tempo, Value)
        End Set
    End Property
  
  
  ''' <summary>
  ''' Same null-tracking rules as Fk_ComunicacaoFaltaHasValue. Setting True on a null flag stores
  ''' False, so the getter still returns False afterward.
  ''' </summary>
  <XmlIgnore()> _
	Public Property Falta1TempoHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.Falta1Tempo) Is Nothing
		End Get
		Set
			If Not value Then
        SetColumnValue(Columns.Falta1Tempo, Nothing)
      Else
        If value And GetColumnValue(Of nullable(Of boolean))(Columns.Falta1Tempo) Is Nothing then 
        SetColumnValue(Columns.Falta1Tempo, False)
				End If
			End If
		End Set
	End Property
  
    ''' <summary>
    ''' Falta2Tempo through Falta7Tempo repeat the Falta1Tempo pattern exactly. Each reads null as
    ''' False and is bound only to its own Columns name, so copying a block requires changing both
    ''' name references.
    ''' </summary>
    <XmlAttribute("Falta2Tempo")> _
    Public Property [Falta2Tempo]() As Boolean
        Get
            Dim columnInfo = GetColumnValue(Of Nullable(Of Boolean))(Columns.Falta2Tempo)
            Return If(columnInfo Is Nothing, CType(Nothing, Boolean), columnInfo.Value)
        End Get
        Set
            SetColumnValue(Columns.Falta2Tempo, Value)
        End Set
    End Property
  
  
  <XmlIgnore()> _
	Public Property Falta2TempoHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.Falta2Tempo) Is Nothing
		End Get
		Set
			If Not value Then
        SetColumnValue(Columns.Falta2Tempo, Nothing)
      Else
        ' As with the other flags, an already stored True or False is left untouched when HasValue
        ' is set to True.
        If value And GetColumnValue(Of nullable(Of boolean))(Columns.Falta2Tempo) Is Nothing then 
        SetColumnValue(Columns.Falta2Tempo, False)
				End If
			End If
		End Set
	End Property
  
    <XmlAttribute("Falta3Tempo")> _
    Public Property [Falta3Tempo]() As Boolean
        Get
            Dim columnInfo = GetColumnValue(Of Nullable(Of Boolean))(Columns.Falta3Tempo)
            Return If(columnInfo Is Nothing, CType(Nothing, Boolean), columnInfo.Value)
        End Get
        Set
            SetColumnValue(Columns.Falta3Tempo, Value)
        End Set
    End Property
  
  
  <XmlIgnore()> _
	Public Property Falta3TempoHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.Falta3Tempo) Is Nothing
		End Get
		Set
			If Not value Then
        SetColumnValue(Columns.Falta3Tempo, Nothing)
      Else
        If value And GetColumnValue(Of nullable(Of boolean))(Columns.Falta3Tempo) Is Nothing then 
        SetColumnValue(Columns.Falta3Tempo, False)
				End If
			End If
		End Set
	End Property
  
    <XmlAttribute("Falta4Tempo")> _
    Public Property [Falta4Tempo]() As Boolean
        Get
            Dim columnInfo = GetColumnValue(Of Nullable(Of Boolean))(Columns.Falta4Tempo)
            Return If(columnInfo Is Nothing, CType(Nothing, Boolean), columnInfo.Value)
        End Get
        Set
            SetColumnValue(Columns.Falta4Tempo, Value)
        End Set
    End Property
  
  
  <XmlIgnore()> _
	Public Property Falta4TempoHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.Falta4Tempo) Is Nothing
		End Get
		Set
			If Not value Then
        SetColumnValue(Columns.Falta4Tempo, Nothing)
      Else
        ' Only a null Falta4Tempo is replaced, and it is replaced with False.
        If value And GetColumnValue(Of nullable(Of boolean))(Columns.Falta4Tempo) Is Nothing then 
        SetColumnValue(Columns.Falta4Tempo, False)
				End If
			End If
		End Set
	End Property
  
    <XmlAttribute("Falta5Tempo")> _
    Public Property [Falta5Tempo]() As Boolean
        Get
            Dim columnInfo = GetColumnValue(Of Nullable(Of Boolean))(Columns.Falta5Tempo)
            Return If(columnInfo Is Nothing, CType(Nothing, Boolean), columnInfo.Value)
        End Get
        Set
            SetColumnValue(Columns.Falta5Tempo, Value)
        End Set
    End Property
  
  
  <XmlIgnore()> _
	Public Property Falta5TempoHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.Falta5Tempo) Is Nothing
		End Get
		Set
			If Not value Then
        SetColumnValue(Columns.Falta5Tempo, Nothing)
      Else
        If value And GetColumnValue(Of nullable(Of boolean))(Columns.Falta5Tempo) Is Nothing then 
        SetColumnValue(Columns.Falta5Tempo, False)
				End If
			End If
		End Set
	End Property
  
    <XmlAttribute("Falta6Tempo")> _
    Public Property [Falta6Tempo]() As Boolean
        Get
            Dim columnInfo = GetColumnValue(Of Nullable(Of Boolean))(Columns.Falta6Tempo)
            Return If(columnInfo Is Nothing, CType(Nothing, Boolean), columnInfo.Value)
        End Get
        Set
            SetColumnValue(Columns.Falta6Tempo, Value)
        End Set
    End Property
  
  
  <XmlIgnore()> _
	Public Property Falta6TempoHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.Falta6Tempo) Is Nothing
		End Get
		Set
			If Not value Then
        SetColumnValue(Columns.Falta6Tempo, Nothing)
      Else
        ' Setting Falta6TempoHasValue to True on a null column makes Falta6Tempo read False and
        ' Falta6TempoHasValue read True.
        If value And GetColumnValue(Of nullable(Of boolean))(Columns.Falta6Tempo) Is Nothing then 
        SetColumnValue(Columns.Falta6Tempo, False)
				End If
			End If
		End Set
	End Property
  
    <XmlAttribute("Falta7Tempo")> _
    Public Property [Falta7Tempo]() As Boolean
        Get
            Dim columnInfo = GetColumnValue(Of Nullable(Of Boolean))(Columns.Falta7Tempo)
            Return If(columnInfo Is Nothing, CType(Nothing, Boolean), columnInfo.Value)
        End Get
        Set
            SetColumnValue(Columns.Falta7Tempo, Value)
        End Set
    End Property
  
  
  <XmlIgnore()> _
	Public Property Falta7TempoHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.Falta7Tempo) Is Nothing
		End Get
		Set
			If Not value Then
        SetColumnValue(Columns.Falta7Tempo, Nothing)
      Else
        ' Last of the seven flag helpers; its column sits at schema index 8.
        If value And GetColumnValue(Of nullable(Of boolean))(Columns.Falta7Tempo) Is Nothing then 
        SetColumnValue(Columns.Falta7Tempo, False)
				End If
			End If
		End Set
	End Property
  
    <XmlAttribute("CreatedOn")> _
    Public Property [CreatedOn]() As Date
        Get
            Dim columnInfo = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            ' A null CreatedOn reads as the fixed DateTime built here rather than
            ' DateTime.MinValue, so a row actually holding that date cannot be told from null
            ' without CreatedOnHasValue.
            Return If(columnInfo Is Nothing, New DateTime(1900, 1, 1), columnInfo.Value)
        End Get
        Set
            SetColumnValue(Columns.CreatedOn, Value)
        End Set
    End Property
  
  
  <XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
		End Get
		Set
			If Not value Then
        SetColumnValue(Columns.CreatedOn, Nothing)
      Else
        If value And GetColumnValue(Of nullable(Of DateTime))(Columns.CreatedOn) Is Nothing then 
        ' Writes the same fixed DateTime the getter substitutes for null, so turning HasValue on
        ' does not change what CreatedOn returns.
        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End If
		End Set
	End Property
  
    <XmlAttribute("CreatedBy")> _
    Public Property [CreatedBy]() As String
        Get
            ' No substitution is applied to this String column, unlike the date and Boolean
            ' getters, so callers may receive Nothing.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set
            SetColumnValue(Columns.CreatedBy, Value)
        End Set
    End Property
  
    <XmlAttribute("ModifiedOn")> _
    Public Property [ModifiedOn]() As Date
        Get
            Dim columnInfo = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            ' ModifiedOn uses the same fixed-date substitution for null as CreatedOn.
            Return If(columnInfo Is Nothing, New DateTime(1900, 1, 1), columnInfo.Value)
        End Get
        Set
            SetColumnValue(Columns.ModifiedOn, Value)
        End Set
    End Property
  
  
  <XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
		End Get
		Set
			If Not value Then
        SetColumnValue(Columns.ModifiedOn, Nothing)
      Else
        If value And GetColumnValue(Of nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing then 
        ' Matches the ModifiedOn getter's null substitute, as in the CreatedOn helper.
        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End If
		End Set
	End Property
  
    <XmlAttribute("ModifiedBy")> _
    Public Property [ModifiedBy]() As String
        Get
            ' Like CreatedBy, returned without any substitute for null.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set
            SetColumnValue(Columns.ModifiedBy, Value)
        End Set
    End Property
  
    #End Region
    
    #Region "ObjectDataSource support"
    
    ''' <summary>
    ''' The parameterless constructor marks the item new, so Save inserts it. Every column except
    ''' the identity key is assigned from non-nullable arguments, so this method cannot insert a
    ''' null for those nullable columns.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_ComunicacaoFalta As Integer, ByVal varFalta1Tempo As Boolean, ByVal varFalta2Tempo As Boolean, ByVal varFalta3Tempo As Boolean, ByVal varFalta4Tempo As Boolean, ByVal varFalta5Tempo As Boolean, ByVal varFalta6Tempo As Boolean, ByVal varFalta7Tempo As Boolean, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
        Dim item As ComunicacaoFaltasDocentesTempo = New ComunicacaoFaltasDocentesTempo()
        item.Fk_ComunicacaoFalta = varFk_ComunicacaoFalta
        item.Falta1Tempo = varFalta1Tempo
        item.Falta2Tempo = varFalta2Tempo
        item.Falta3Tempo = varFalta3Tempo
        item.Falta4Tempo = varFalta4Tempo
        item.Falta5Tempo = varFalta5Tempo
        item.Falta6Tempo = varFalta6Tempo
        item.Falta7Tempo = varFalta7Tempo
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' Inside a web request, the request's user name is passed to Save. Outside one, for
        ' example in a service or test, the thread's current principal is used instead.
        If Not System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
    ''' <summary>
    ''' Builds a fresh item instead of loading the existing row, so every non-key column is
    ''' overwritten from the arguments. varPk_ComunicacaoFaltasDocentesTempos identifies which row
    ''' to target.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ComunicacaoFaltasDocentesTempos As Integer, ByVal varFk_ComunicacaoFalta As Integer, ByVal varFalta1Tempo As Boolean, ByVal varFalta2Tempo As Boolean, ByVal varFalta3Tempo As Boolean, ByVal varFalta4Tempo As Boolean, ByVal varFalta5Tempo As Boolean, ByVal varFalta6Tempo As Boolean, ByVal varFalta7Tempo As Boolean, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
        Dim item As ComunicacaoFaltasDocentesTempo = New ComunicacaoFaltasDocentesTempo()
        item.Pk_ComunicacaoFaltasDocentesTempos = varPk_ComunicacaoFaltasDocentesTempos
        item.Fk_ComunicacaoFalta = varFk_ComunicacaoFalta
        item.Falta1Tempo = varFalta1Tempo
        item.Falta2Tempo = varFalta2Tempo
        item.Falta3Tempo = varFalta3Tempo
        item.Falta4Tempo = varFalta4Tempo
        item.Falta5Tempo = varFalta5Tempo
        item.Falta6Tempo = varFalta6Tempo
        item.Falta7Tempo = varFalta7Tempo
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' Overrides the MarkNew done by the parameterless constructor. Without it, Save would
        ' treat the item as a new row rather than as the existing row identified by the key.
        item.IsNew = False
        ' Saves under the same user name choice as Insert: the web request user when a request
        ' exists, otherwise the thread principal.
        If Not System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
    #End Region
    
    #Region "Typed Columns"
    
    ''' <summary>
    ''' Each accessor returns a column by position, so its index must equal that column's add order
    ''' in GetTableSchema. Going through Schema builds the table description on first use.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ComunicacaoFaltasDocentesTemposColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_ComunicacaoFaltaColumn() As TableSchema.TableColumn
        Get
            ' Index 1 is the second column added, FK_ComunicacaoFalta.
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property Falta1TempoColumn() As TableSchema.TableColumn
        Get
            ' Flag columns occupy indexes 2 to 8, with FaltaNTempo at index N + 1; for example,
            ' Falta5Tempo is at index 6.
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property Falta2TempoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property Falta3TempoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property Falta4TempoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property Falta5TempoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property Falta6TempoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property Falta7TempoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' The audit columns follow the flags: CreatedOn at 9, CreatedBy at 10, ModifiedOn at
            ' 11 and ModifiedBy at 12.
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
            ' Index 12 is the thirteenth and final column added to the schema.
            Return Schema.Columns(12)
        End Get
    End Property
    
    #End Region
    
    #Region "Columns Struct"
    ''' <summary>
    ''' Holds the column name strings used by every property getter and setter and accepted by
    ''' LoadByParam. Each value must equal a ColumnName in GetTableSchema, for example the key field
    ''' holds the upper-case PK_ form, not the property's Pk_ spelling.
    ''' </summary>
    Public Structure Columns
        
        ''' <summary>
        ''' A Visual Basic Structure needs at least one instance member, and the Shared fields below
        ''' do not count, so this field exists only to make the declaration valid.
        ''' </summary>
        Dim x As Integer
        
        ''' <summary>
        ''' These are Shared fields that are not ReadOnly, so assigning one changes the name that
        ''' every instance and property uses from then on.
        ''' </summary>
        Public Shared Pk_ComunicacaoFaltasDocentesTempos As String = "PK_ComunicacaoFaltasDocentesTempos"
                
        ''' <summary>
        ''' The string uses the FK_ prefix of the schema column, while the field name uses Fk_.
        ''' </summary>
        Public Shared Fk_ComunicacaoFalta As String = "FK_ComunicacaoFalta"
                
        Public Shared Falta1Tempo As String = "Falta1Tempo"
                
        Public Shared Falta2Tempo As String = "Falta2Tempo"
                
        Public Shared Falta3Tempo As String = "Falta3Tempo"
                
        Public Shared Falta4Tempo As String = "Falta4Tempo"
                
        Public Shared Falta5Tempo As String = "Falta5Tempo"
                
        Public Shared Falta6Tempo As String = "Falta6Tempo"
                
        Public Shared Falta7Tempo As String = "Falta7Tempo"
                
        ''' <summary>
        ''' The audit column names match their schema entries exactly, including case.
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
                
        Public Shared CreatedBy As String = "CreatedBy"
                
        Public Shared ModifiedOn As String = "ModifiedOn"
                
        Public Shared ModifiedBy As String = "ModifiedBy"
                
    End Structure
    
    #End Region
    
End Class
End Namespace
