' Maps one database table to a SubSonic ActiveRecord, so that a single row can be loaded, edited
' and saved through typed properties. The first use of the class or its schema builds a column
' schema once, keeps it in BaseSchema and registers it with the named data provider. Each property
' reads and writes its value through the base class by a column name from the Columns structure,
' and those names must match the ColumnName strings in that schema. The static Insert and Update
' methods take every field as a parameter and save under the current user's name. The typed column
' accessors find columns by their position in the schema.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' One instance holds one row of the table. Serializable lets the object be serialized as a whole,
''' and the XmlAttribute markers on the properties set how each field is written as XML.
''' </summary>
<Serializable()> _
Public Class TabelaIRT
    Inherits ActiveRecord(Of TabelaIRT)
#Region " Default Settings "
    ''' <summary>
    ''' Builds an empty record. The schema must exist before SetDefaults runs, so SetSQLProps comes
    ''' first. MarkNew then flags the record so that Save inserts it rather than updating it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew
    End Sub
    
    ''' <summary>
    ''' Unlike the parameterless constructor, this one skips SetDefaults. When the argument is True
    ''' it calls ForceDefaults instead, and when it is False the fields are left unset. In both
    ''' cases the record is still marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps
        If useDatabaseDefaults Then
            ForceDefaults
        End If
        MarkNew
    End Sub
    
    ''' <summary>
    ''' Gives the constructors that load a row one shared entry point for applying defaults before
    ''' the row's values arrive.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults
    End Sub
    
    ''' <summary>
    ''' Applies the defaults and then loads by key. It does not call MarkNew, so whether the record
    ''' counts as new after this is decided by the base-class load.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads through the base-class parameter lookup with one column name and value. Columns.*
    ''' holds valid names for the first argument.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Every constructor starts here so that the shared schema exists before any column is read or
    ''' written. GetTableSchema returns at once after the first build.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region
    
#Region " Schema and Query Accessor  "
	''' <summary>
	''' Builds the schema the first time it is needed, so static members such as CreateQuery and the
	''' typed column accessors can be used before any instance has been created.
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
    ''' IsSchemaInitialized stops the schema from being rebuilt on every constructor call. Columns
    ''' are added in a fixed order, and the typed column accessors further down depend on that
    ''' order. Adding, removing or reordering a column here means their indexes must change too.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema as TableSchema.Table
            ' The table is bound to the provider named here and placed in the dbo schema. The same
            ' provider name is used again below when the schema is registered.
            schema = New TableSchema.Table("TabelaIRT", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
			' The key is an auto-increment Int32 that cannot be null. For that reason Insert never
			' sets it, and it only has a value after a save or a load.
			Dim colvarPkIrt As New TableSchema.TableColumn(schema)
			colvarPkIrt.ColumnName = "PK_IRT"
			colvarPkIrt.DataType = DbType.Int32
			colvarPkIrt.MaxLength = 0
			colvarPkIrt.AutoIncrement = true
			colvarPkIrt.IsNullable = false
			colvarPkIrt.IsPrimaryKey = true
			colvarPkIrt.IsForeignKey = false
			colvarPkIrt.IsReadOnly = false
			schema.Columns.Add(colvarPkIrt)
			' Every column after the key is nullable. This is why each numeric and date property
			' has a matching HasValue property alongside it.
			Dim colvarAnoCivil As New TableSchema.TableColumn(schema)
			colvarAnoCivil.ColumnName = "AnoCivil"
			colvarAnoCivil.DataType = DbType.Int32
			colvarAnoCivil.MaxLength = 0
			colvarAnoCivil.AutoIncrement = false
			colvarAnoCivil.IsNullable = true
			colvarAnoCivil.IsPrimaryKey = false
			colvarAnoCivil.IsForeignKey = false
			colvarAnoCivil.IsReadOnly = false
			schema.Columns.Add(colvarAnoCivil)
			Dim colvarEscalao As New TableSchema.TableColumn(schema)
			colvarEscalao.ColumnName = "Escalao"
			' AnsiString with a MaxLength of 50 describes a non-Unicode text column of up to 50
			' characters. The Created, Modified and Deleted By columns below use 250.
			colvarEscalao.DataType = DbType.AnsiString
			colvarEscalao.MaxLength = 50
			colvarEscalao.AutoIncrement = false
			colvarEscalao.IsNullable = true
			colvarEscalao.IsPrimaryKey = false
			colvarEscalao.IsForeignKey = false
			colvarEscalao.IsReadOnly = false
			schema.Columns.Add(colvarEscalao)
			Dim colvarLimiteDe As New TableSchema.TableColumn(schema)
			colvarLimiteDe.ColumnName = "LimiteDe"
			colvarLimiteDe.DataType = DbType.Double
			colvarLimiteDe.MaxLength = 0
			colvarLimiteDe.AutoIncrement = false
			colvarLimiteDe.IsNullable = true
			colvarLimiteDe.IsPrimaryKey = false
			colvarLimiteDe.IsForeignKey = false
			colvarLimiteDe.IsReadOnly = false
			schema.Columns.Add(colvarLimiteDe)
			Dim colvarLimiteAte As New TableSchema.TableColumn(schema)
			colvarLimiteAte.ColumnName = "LimiteAte"
			colvarLimiteAte.DataType = DbType.Double
			colvarLimiteAte.MaxLength = 0
			colvarLimiteAte.AutoIncrement = false
			colvarLimiteAte.IsNullable = true
			colvarLimiteAte.IsPrimaryKey = false
			colvarLimiteAte.IsForeignKey = false
			colvarLimiteAte.IsReadOnly = false
			schema.Columns.Add(colvarLimiteAte)
			Dim colvarTipoParcela As New TableSchema.TableColumn(schema)
			colvarTipoParcela.ColumnName = "TipoParcela"
			colvarTipoParcela.DataType = DbType.AnsiString
			colvarTipoParcela.MaxLength = 50
			colvarTipoParcela.AutoIncrement = false
			colvarTipoParcela.IsNullable = true
			colvarTipoParcela.IsPrimaryKey = false
			colvarTipoParcela.IsForeignKey = false
			colvarTipoParcela.IsReadOnly = false
			schema.Columns.Add(colvarTipoParcela)
			Dim colvarValorParcela As New TableSchema.TableColumn(schema)
			colvarValorParcela.ColumnName = "ValorParcela"
			colvarValorParcela.DataType = DbType.Double
			colvarValorParcela.MaxLength = 0
			colvarValorParcela.AutoIncrement = false
			colvarValorParcela.IsNullable = true
			colvarValorParcela.IsPrimaryKey = false
			colvarValorParcela.IsForeignKey = false
			colvarValorParcela.IsReadOnly = false
			schema.Columns.Add(colvarValorParcela)
			Dim colvarTaxa As New TableSchema.TableColumn(schema)
			colvarTaxa.ColumnName = "Taxa"
			colvarTaxa.DataType = DbType.Double
			colvarTaxa.MaxLength = 0
			colvarTaxa.AutoIncrement = false
			colvarTaxa.IsNullable = true
			colvarTaxa.IsPrimaryKey = false
			colvarTaxa.IsForeignKey = false
			colvarTaxa.IsReadOnly = false
			schema.Columns.Add(colvarTaxa)
			Dim colvarTipoExcesso As New TableSchema.TableColumn(schema)
			colvarTipoExcesso.ColumnName = "TipoExcesso"
			colvarTipoExcesso.DataType = DbType.AnsiString
			colvarTipoExcesso.MaxLength = 50
			colvarTipoExcesso.AutoIncrement = false
			colvarTipoExcesso.IsNullable = true
			colvarTipoExcesso.IsPrimaryKey = false
			colvarTipoExcesso.IsForeignKey = false
			colvarTipoExcesso.IsReadOnly = false
			schema.Columns.Add(colvarTipoExcesso)
			Dim colvarValorExcesso As New TableSchema.TableColumn(schema)
			colvarValorExcesso.ColumnName = "ValorExcesso"
			colvarValorExcesso.DataType = DbType.Double
			colvarValorExcesso.MaxLength = 0
			colvarValorExcesso.AutoIncrement = false
			colvarValorExcesso.IsNullable = true
			colvarValorExcesso.IsPrimaryKey = false
			colvarValorExcesso.IsForeignKey = false
			colvarValorExcesso.IsReadOnly = false
			schema.Columns.Add(colvarValorExcesso)
			Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
			colvarCreatedOn.ColumnName = "CreatedOn"
			colvarCreatedOn.DataType = DbType.DateTime
			colvarCreatedOn.MaxLength = 0
			colvarCreatedOn.AutoIncrement = false
			colvarCreatedOn.IsNullable = true
			colvarCreatedOn.IsPrimaryKey = false
			colvarCreatedOn.IsForeignKey = false
			colvarCreatedOn.IsReadOnly = false
			schema.Columns.Add(colvarCreatedOn)
			Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
			colvarCreatedBy.ColumnName = "CreatedBy"
			colvarCreatedBy.DataType = DbType.AnsiString
			colvarCreatedBy.MaxLength = 250
			colvarCreatedBy.AutoIncrement = false
			colvarCreatedBy.IsNullable = true
			colvarCreatedBy.IsPrimaryKey = false
			colvarCreatedBy.IsForeignKey = false
			colvarCreatedBy.IsReadOnly = false
			schema.Columns.Add(colvarCreatedBy)
			Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
			colvarModifiedOn.ColumnName = "ModifiedOn"
			colvarModifiedOn.DataType = DbType.DateTime
			colvarModifiedOn.MaxLength = 0
			colvarModifiedOn.AutoIncrement = false
			colvarModifiedOn.IsNullable = true
			colvarModifiedOn.IsPrimaryKey = false
			colvarModifiedOn.IsForeignKey = false
			colvarModifiedOn.IsReadOnly = false
			schema.Columns.Add(colvarModifiedOn)
			Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
			colvarModifiedBy.ColumnName = "ModifiedBy"
			colvarModifiedBy.DataType = DbType.AnsiString
			colvarModifiedBy.MaxLength = 250
			colvarModifiedBy.AutoIncrement = false
			colvarModifiedBy.IsNullable = true
			colvarModifiedBy.IsPrimaryKey = false
			colvarModifiedBy.IsForeignKey = false
			colvarModifiedBy.IsReadOnly = false
			schema.Columns.Add(colvarModifiedBy)
			Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
			colvarDeletedOn.ColumnName = "DeletedOn"
			colvarDeletedOn.DataType = DbType.DateTime
			colvarDeletedOn.MaxLength = 0
			colvarDeletedOn.AutoIncrement = false
			colvarDeletedOn.IsNullable = true
			colvarDeletedOn.IsPrimaryKey = false
			colvarDeletedOn.IsForeignKey = false
			colvarDeletedOn.IsReadOnly = false
			schema.Columns.Add(colvarDeletedOn)
			Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
			colvarDeletedBy.ColumnName = "DeletedBy"
			colvarDeletedBy.DataType = DbType.AnsiString
			colvarDeletedBy.MaxLength = 250
			colvarDeletedBy.AutoIncrement = false
			colvarDeletedBy.IsNullable = true
			colvarDeletedBy.IsPrimaryKey = false
			colvarDeletedBy.IsForeignKey = false
			colvarDeletedBy.IsReadOnly = false
			schema.Columns.Add(colvarDeletedBy)
            ' BaseSchema is set before the schema is registered, so Schema returns the same table
            ' object that the provider holds. The registration under the table name lets later
            ' queries find this schema from the provider.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("TabelaIRT",schema)
        End If
    End Sub
    '/// <summary>
	'/// Creates a new Query object for this table
	'/// </summary>
    Public Shared Function CreateQuery() As Query
        ' Returns a new Query bound to this table's schema on every call. Going through Schema
        ' guarantees the schema has been built first.
        Return new Query(Schema)
    End Function
#End Region
    
#Region " Table Columns - Strongly Typed Properties "
    ''' <summary>
    ''' Reads the key as a non-nullable Integer. On a record that has not been saved yet, the key
    ''' column has no value from the database.
    ''' </summary>
    <XmlAttribute("Pk_Irt")> _
	Public Property Pk_Irt() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_Irt)
		End Get
		Set(value As Integer)
			SetColumnValue(Columns.Pk_Irt, value)
		End Set
	End Property
  
	''' <summary>
	''' A null AnoCivil reads as 0. A stored 0 and a missing value therefore look the same here, and
	''' only AnoCivilHasValue can tell them apart.
	''' </summary>
	<XmlAttribute("AnoCivil")> _
	Public Property AnoCivil() As Integer
		Get
			Dim val as Integer? = GetColumnValue(Of Integer?)(Columns.AnoCivil)
			If Not val.HasValue Then
				Return 0
			Else
				Return val.Value
			End If
		End Get
		Set(value As Integer)
			SetColumnValue(Columns.AnoCivil, value)
		End Set			
	End Property
	''' <summary>
	''' The getter reports whether the column holds a non-null value. In the setter, False stores
	''' Nothing, and True stores 0 only when the column is null, so an existing value such as 2010
	''' is left unchanged. The property is XmlIgnore, so it never appears in XML.
	''' </summary>
	<XmlIgnore()> _
	Public Property AnoCivilHasValue() As Boolean
		Get
			If GetColumnValue(Of Integer?)(Columns.AnoCivil).HasValue Then
				Return True
			Else
				Return False			
			End If
		End Get
		Set(value As Boolean)
			Dim val as Integer? = GetColumnValue(Of Integer?)(Columns.AnoCivil)
			If Not value Then
				SetColumnValue(Columns.AnoCivil, Nothing)
			ElseIf value And Not val.HasValue Then
				SetColumnValue(Columns.AnoCivil, 0)
			End If
		End Set
	End Property
	''' <summary>
	''' String properties pass values through unchanged, so a null column reads as Nothing. Length
	''' limits come only from the MaxLength in the schema, not from this setter.
	''' </summary>
	<XmlAttribute("Escalao")> _
	Public Property Escalao() As String
		Get
			Return GetColumnValue(Of String)(Columns.Escalao)
		End Get
		Set(value As String)
			SetColumnValue(Columns.Escalao, value)
		End Set			
	End Property
  
	''' <summary>
	''' Follows the same pattern as AnoCivil, using Double instead of Integer. A null reads as 0,
	''' and LimiteDeHasValue tells a null apart from a real 0.
	''' </summary>
	<XmlAttribute("LimiteDe")> _
	Public Property LimiteDe() As Double
		Get
			Dim val as Double? = GetColumnValue(Of Double?)(Columns.LimiteDe)
			If Not val.HasValue Then
				Return 0
			Else
				Return val.Value
			End If
		End Get
		Set(value As Double)
			SetColumnValue(Columns.LimiteDe, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property LimiteDeHasValue() As Boolean
		Get
			If GetColumnValue(Of Double?)(Columns.LimiteDe).HasValue Then
				Return True
			Else
				Return False			
			End If
		End Get
		Set(value As Boolean)
			Dim val as Double? = GetColumnValue(Of Double?)(Columns.LimiteDe)
			If Not value Then
				SetColumnValue(Columns.LimiteDe, Nothing)
			ElseIf value And Not val.HasValue Then
				SetColumnValue(Columns.LimiteDe, 0)
			End If
		End Set
	End Property
  
	<XmlAttribute("LimiteAte")> _
	Public Property LimiteAte() As Double
		Get
			Dim val as Double? = GetColumnValue(Of Double?)(Columns.LimiteAte)
			If Not val.HasValue Then
				Return 0
			Else
				Return val.Value
			End If
		End Get
		Set(value As Double)
			SetColumnValue(Columns.LimiteAte, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property LimiteAteHasValue() As Boolean
		Get
			If GetColumnValue(Of Double?)(Columns.LimiteAte).HasValue Then
				Return True
			Else
				Return False			
			End If
		End Get
		Set(value As Boolean)
			Dim val as Double? = GetColumnValue(Of Double?)(Columns.LimiteAte)
			If Not value Then
				SetColumnValue(Columns.LimiteAte, Nothing)
			ElseIf value And Not val.HasValue Then
				SetColumnValue(Columns.LimiteAte, 0)
			End If
		End Set
	End Property
	<XmlAttribute("TipoParcela")> _
	Public Property TipoParcela() As String
		Get
			Return GetColumnValue(Of String)(Columns.TipoParcela)
		End Get
		Set(value As String)
			SetColumnValue(Columns.TipoParcela, value)
		End Set			
	End Property
  
	<XmlAttribute("ValorParcela")> _
	Public Property ValorParcela() As Double
		Get
			Dim val as Double? = GetColumnValue(Of Double?)(Columns.ValorParcela)
			If Not val.HasValue Then
				Return 0
			Else
				Return val.Value
			End If
		End Get
		Set(value As Double)
			SetColumnValue(Columns.ValorParcela, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property ValorParcelaHasValue() As Boolean
		Get
			If GetColumnValue(Of Double?)(Columns.ValorParcela).HasValue Then
				Return True
			Else
				Return False			
			End If
		End Get
		Set(value As Boolean)
			Dim val as Double? = GetColumnValue(Of Double?)(Columns.ValorParcela)
			If Not value Then
				SetColumnValue(Columns.ValorParcela, Nothing)
			ElseIf value And Not val.HasValue Then
				SetColumnValue(Columns.ValorParcela, 0)
			End If
		End Set
	End Property
  
	<XmlAttribute("Taxa")> _
	Public Property Taxa() As Double
		Get
			Dim val as Double? = GetColumnValue(Of Double?)(Columns.Taxa)
			If Not val.HasValue Then
				Return 0
			Else
				Return val.Value
			End If
		End Get
		Set(value As Double)
			SetColumnValue(Columns.Taxa, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property TaxaHasValue() As Boolean
		Get
			If GetColumnValue(Of Double?)(Columns.Taxa).HasValue Then
				Return True
			Else
				Return False			
			End If
		End Get
		Set(value As Boolean)
			Dim val as Double? = GetColumnValue(Of Double?)(Columns.Taxa)
			If Not value Then
				SetColumnValue(Columns.Taxa, Nothing)
			ElseIf value And Not val.HasValue Then
				SetColumnValue(Columns.Taxa, 0)
			End If
		End Set
	End Property
	<XmlAttribute("TipoExcesso")> _
	Public Property TipoExcesso() As String
		Get
			Return GetColumnValue(Of String)(Columns.TipoExcesso)
		End Get
		Set(value As String)
			SetColumnValue(Columns.TipoExcesso, value)
		End Set			
	End Property
  
	<XmlAttribute("ValorExcesso")> _
	Public Property ValorExcesso() As Double
		Get
			Dim val as Double? = GetColumnValue(Of Double?)(Columns.ValorExcesso)
			If Not val.HasValue Then
				Return 0
			Else
				Return val.Value
			End If
		End Get
		Set(value As Double)
			SetColumnValue(Columns.ValorExcesso, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property ValorExcessoHasValue() As Boolean
		Get
			If GetColumnValue(Of Double?)(Columns.ValorExcesso).HasValue Then
				Return True
			Else
				Return False			
			End If
		End Get
		Set(value As Boolean)
			Dim val as Double? = GetColumnValue(Of Double?)(Columns.ValorExcesso)
			If Not value Then
				SetColumnValue(Columns.ValorExcesso, Nothing)
			ElseIf value And Not val.HasValue Then
				SetColumnValue(Columns.ValorExcesso, 0)
			End If
		End Set
	End Property
  
	''' <summary>
	''' A null date reads as the fixed sentinel date built here rather than raising an error. Code
	''' that reads it should check CreatedOnHasValue rather than compare it against that date.
	''' </summary>
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() As Date
		Get
			Dim val as Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
			If Not val.HasValue Then
				Return New Date(1900,1,1)
			Else
				Return val.Value
			End If
		End Get
		Set(value As Date)
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
		Get
			If GetColumnValue(Of Date?)(Columns.CreatedOn).HasValue Then
				Return True
			Else
				Return False			
			End If
		End Get
		Set(value As Boolean)
			Dim val as Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
			If Not value Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			ElseIf value And Not val.HasValue Then
				' Setting CreatedOnHasValue to True on a null column writes the same sentinel date
				' that the getter returns for null. Reading it back after that gives the same
				' value either way.
				SetColumnValue(Columns.CreatedOn, New Date(1900,1,1))
			End If
		End Set
	End Property
	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(value As String)
			SetColumnValue(Columns.CreatedBy, value)
		End Set			
	End Property
  
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn() As Date
		Get
			Dim val as Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
			If Not val.HasValue Then
				Return New Date(1900,1,1)
			Else
				Return val.Value
			End If
		End Get
		Set(value As Date)
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
		Get
			If GetColumnValue(Of Date?)(Columns.ModifiedOn).HasValue Then
				Return True
			Else
				Return False			
			End If
		End Get
		Set(value As Boolean)
			Dim val as Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
			If Not value Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			ElseIf value And Not val.HasValue Then
				SetColumnValue(Columns.ModifiedOn, New Date(1900,1,1))
			End If
		End Set
	End Property
	<XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set(value As String)
			SetColumnValue(Columns.ModifiedBy, value)
		End Set			
	End Property
  
	<XmlAttribute("DeletedOn")> _
	Public Property DeletedOn() As Date
		Get
			Dim val as Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
			If Not val.HasValue Then
				Return New Date(1900,1,1)
			Else
				Return val.Value
			End If
		End Get
		Set(value As Date)
			SetColumnValue(Columns.DeletedOn, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property DeletedOnHasValue() As Boolean
		Get
			If GetColumnValue(Of Date?)(Columns.DeletedOn).HasValue Then
				Return True
			Else
				Return False			
			End If
		End Get
		Set(value As Boolean)
			Dim val as Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
			If Not value Then
				SetColumnValue(Columns.DeletedOn, Nothing)
			ElseIf value And Not val.HasValue Then
				SetColumnValue(Columns.DeletedOn, New Date(1900,1,1))
			End If
		End Set
	End Property
	<XmlAttribute("DeletedBy")> _
	Public Property DeletedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.DeletedBy)
		End Get
		Set(value As String)
			SetColumnValue(Columns.DeletedBy, value)
		End Set			
	End Property
  
#End Region
	
#Region "ForeignKey Properties"
	
	
#End Region
    
#Region " ObjectDataSource support "
	''' <summary>
	''' Builds a new record, copies every parameter into it and saves it as a new row. The key is
	''' left to the database. Because the non-nullable parameters are passed as plain values, this
	''' path can never store null in those columns. A value of 0 or the sentinel date is stored
	''' instead.
	''' </summary>
	Public Shared Sub Insert(ByVal varAnoCivil As Integer, ByVal varEscalao As String, ByVal varLimiteDe As Double, ByVal varLimiteAte As Double, ByVal varTipoParcela As String, ByVal varValorParcela As Double, ByVal varTaxa As Double, ByVal varTipoExcesso As String, ByVal varValorExcesso As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
		Dim item As TabelaIRT = New TabelaIRT()
		item.AnoCivil = varAnoCivil
		item.Escalao = varEscalao
		item.LimiteDe = varLimiteDe
		item.LimiteAte = varLimiteAte
		item.TipoParcela = varTipoParcela
		item.ValorParcela = varValorParcela
		item.Taxa = varTaxa
		item.TipoExcesso = varTipoExcesso
		item.ValorExcesso = varValorExcesso
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		item.DeletedOn = varDeletedOn
		item.DeletedBy = varDeletedBy
		' Gives the user name to Save. Inside a web request it is the request user's identity
		' name. Otherwise it is the current thread principal's identity name.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
	''' <summary>
	''' Builds a new instance rather than loading the existing row, so every column is overwritten
	''' with the parameters. A caller that passes defaults for the fields it does not mean to change
	''' will replace them. Nullable columns cannot be set back to null through this method.
	''' </summary>
	Public Shared Sub Update(ByVal varPk_Irt As Integer, ByVal varAnoCivil As Integer, ByVal varEscalao As String, ByVal varLimiteDe As Double, ByVal varLimiteAte As Double, ByVal varTipoParcela As String, ByVal varValorParcela As Double, ByVal varTaxa As Double, ByVal varTipoExcesso As String, ByVal varValorExcesso As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
		Dim item As TabelaIRT = New TabelaIRT()
		item.Pk_Irt = varPk_Irt
		item.AnoCivil = varAnoCivil
		item.Escalao = varEscalao
		item.LimiteDe = varLimiteDe
		item.LimiteAte = varLimiteAte
		item.TipoParcela = varTipoParcela
		item.ValorParcela = varValorParcela
		item.Taxa = varTaxa
		item.TipoExcesso = varTipoExcesso
		item.ValorExcesso = varValorExcesso
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		item.DeletedOn = varDeletedOn
		item.DeletedBy = varDeletedBy
		' Clearing IsNew makes Save send an update for the row matching varPk_Irt instead of an
		' insert. Without this line, the fresh instance would be inserted as a duplicate with a
		' new key.
		item.IsNew = False
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
#End Region
	
#Region " Typed Columns "
	''' <summary>
	''' Each accessor returns a column by its position, not by its name. The positions follow the
	''' Add order in GetTableSchema, for example PK_IRT at 0 and AnoCivil at 1. Reordering the
	''' schema would silently return the wrong column.
	''' </summary>
	Public Shared ReadOnly Property Pk_IrtColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
	Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	Public Shared ReadOnly Property EscalaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	Public Shared ReadOnly Property LimiteDeColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	Public Shared ReadOnly Property LimiteAteColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
	Public Shared ReadOnly Property TipoParcelaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property
	Public Shared ReadOnly Property ValorParcelaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
	Public Shared ReadOnly Property TaxaColumn() As TableSchema.TableColumn
		Get
			' Taxa is the eighth column added in GetTableSchema, after PK_IRT, AnoCivil, Escalao,
			' LimiteDe, LimiteAte, TipoParcela and ValorParcela, so its index is 7.
			Return Schema.Columns(7)
		End Get
	End Property
	Public Shared ReadOnly Property TipoExcessoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get
	End Property
	Public Shared ReadOnly Property ValorExcessoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(10)
		End Get
	End Property
	Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(11)
		End Get
	End Property
	Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(12)
		End Get
	End Property
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(13)
		End Get
	End Property
	Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(14)
		End Get
	End Property
	Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(15)
		End Get
	End Property
#End Region
    
#Region " Columns Struct "
    ''' <summary>
    ''' Holds the column name strings used by every property getter and setter. Each string must
    ''' match the ColumnName set in GetTableSchema, or the column will not be found.
    ''' </summary>
    Public Structure Columns
		Dim x As Integer
        ''' <summary>
        ''' The member is named Pk_Irt, but the string is the upper-case PK_IRT. That string must
        ''' stay identical to the schema's ColumnName.
        ''' </summary>
        Public Shared Pk_Irt As String = "PK_IRT"
		Public Shared AnoCivil As String = "AnoCivil"
		Public Shared Escalao As String = "Escalao"
		Public Shared LimiteDe As String = "LimiteDe"
		Public Shared LimiteAte As String = "LimiteAte"
		Public Shared TipoParcela As String = "TipoParcela"
		Public Shared ValorParcela As String = "ValorParcela"
		Public Shared Taxa As String = "Taxa"
		Public Shared TipoExcesso As String = "TipoExcesso"
		Public Shared ValorExcesso As String = "ValorExcesso"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
		Public Shared DeletedOn As String = "DeletedOn"
		Public Shared DeletedBy As String = "DeletedBy"
	End Structure
#End Region
	
End Class
End Namespace
