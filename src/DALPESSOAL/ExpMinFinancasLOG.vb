' Wraps one database table as an ActiveRecord entity, with a static column schema built once and
' shared by every instance and static member. Each constructor calls SetSQLProps first, so the
' schema exists before defaults are applied or a row is loaded; the Schema property builds it
' lazily for static callers. Property accessors read and write row values through GetColumnValue
' and SetColumnValue, keyed by the name strings in the Columns structure. Nullable integer and
' date columns are exposed as plain values with a placeholder fallback, plus a companion HasValue
' property. The static Insert and Update helpers fill a fresh instance and save it under the
' current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' This is an ActiveRecord class which wraps the ExpMinFinancasLOG table.
''' </summary>
<Serializable> _
Public Class ExpMinFinancasLOG
        Inherits ActiveRecord(Of ExpMinFinancasLOG)
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Builds the schema, applies the class defaults through InitSetDefaults, then marks the record
    ''' new so that a later Save takes the insert path.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults runs instead of the class defaults. When it
    ''' is False, neither default routine runs and the columns start empty. Either way the record is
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
    ''' Loads the row whose primary key equals keyID. Defaults are applied before the load, so the
    ''' loaded values replace them. This constructor does not call MarkNew, so the record's state is
    ''' left to the load.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads the first row matching columnName = columnValue. As with the key constructor, the
    ''' defaults are applied first and the loaded values then replace them.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Only ensures the shared schema exists; GetTableSchema returns at once after the first
    ''' successful build.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    
#End Region
    
#Region "Schema and Query Accessor"
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema on demand, so static members such as CreateQuery and the typed
            ' column accessors work before any instance has been constructed.
            If BaseSchema Is Nothing Then
                SetSQLProps
            End If
            Return BaseSchema
        End Get
    End Property
    
    Private Shared Sub GetTableSchema()           
        ' The IsSchemaInitialized guard makes the build run once; later constructor calls reuse
        ' the same table object.
        If Not IsSchemaInitialized Then        
            'Schema declaration
            Dim tbl As TableSchema.Table = New TableSchema.Table("ExpMinFinancasLOG", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' The table is bound to the "SubSonicProviderGalmelioPessoal" provider, and is then
            ' given an empty column list for the Add calls below to fill.
            tbl.Columns = new TableSchema.TableColumnCollection()
            tbl.SchemaName = "dbo"
            'columns
            
            Dim colvarPkExpMinFinancasLOG As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            ' Columns are added in a fixed order, and the typed column accessors read them by
            ' position (this one is index 0). The key is an auto-increment, non-null Int32, so the
            ' database supplies its value on insert.
            colvarPkExpMinFinancasLOG.ColumnName = "PK_ExpMinFinancasLOG"
            colvarPkExpMinFinancasLOG.DataType = DbType.Int32
            colvarPkExpMinFinancasLOG.MaxLength = 0
            colvarPkExpMinFinancasLOG.AutoIncrement = true
            colvarPkExpMinFinancasLOG.IsNullable = false
            colvarPkExpMinFinancasLOG.IsPrimaryKey = true
            colvarPkExpMinFinancasLOG.IsForeignKey = false
            colvarPkExpMinFinancasLOG.IsReadOnly = false            
            tbl.Columns.Add(colvarPkExpMinFinancasLOG)
            
            Dim colvarFkExpMinFinancas As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            ' This nullable Int32 is not declared as a foreign key in the schema, so no relation
            ' to another table is described here.
            colvarFkExpMinFinancas.ColumnName = "FK_ExpMinFinancas"
            colvarFkExpMinFinancas.DataType = DbType.Int32
            colvarFkExpMinFinancas.MaxLength = 0
            colvarFkExpMinFinancas.AutoIncrement = false
            colvarFkExpMinFinancas.IsNullable = true
            colvarFkExpMinFinancas.IsPrimaryKey = false
            colvarFkExpMinFinancas.IsForeignKey = false
            colvarFkExpMinFinancas.IsReadOnly = false            
            tbl.Columns.Add(colvarFkExpMinFinancas)
            
            Dim colvarFicheiroRemuneracoes As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            ' The three binary file columns set MaxLength to Int32.MaxValue, the largest length
            ' the type allows. They are nullable, so a record may hold any subset of the three
            ' files.
            colvarFicheiroRemuneracoes.ColumnName = "FicheiroRemuneracoes"
            colvarFicheiroRemuneracoes.DataType = DbType.Binary
            colvarFicheiroRemuneracoes.MaxLength = 2147483647
            colvarFicheiroRemuneracoes.AutoIncrement = false
            colvarFicheiroRemuneracoes.IsNullable = true
            colvarFicheiroRemuneracoes.IsPrimaryKey = false
            colvarFicheiroRemuneracoes.IsForeignKey = false
            colvarFicheiroRemuneracoes.IsReadOnly = false            
            tbl.Columns.Add(colvarFicheiroRemuneracoes)
            
            Dim colvarFicheiroSuplementos As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarFicheiroSuplementos.ColumnName = "FicheiroSuplementos"
            colvarFicheiroSuplementos.DataType = DbType.Binary
            colvarFicheiroSuplementos.MaxLength = 2147483647
            colvarFicheiroSuplementos.AutoIncrement = false
            colvarFicheiroSuplementos.IsNullable = true
            colvarFicheiroSuplementos.IsPrimaryKey = false
            colvarFicheiroSuplementos.IsForeignKey = false
            colvarFicheiroSuplementos.IsReadOnly = false            
            tbl.Columns.Add(colvarFicheiroSuplementos)
            
            Dim colvarFicheiroDesempenho As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarFicheiroDesempenho.ColumnName = "FicheiroDesempenho"
            colvarFicheiroDesempenho.DataType = DbType.Binary
            colvarFicheiroDesempenho.MaxLength = 2147483647
            colvarFicheiroDesempenho.AutoIncrement = false
            colvarFicheiroDesempenho.IsNullable = true
            colvarFicheiroDesempenho.IsPrimaryKey = false
            colvarFicheiroDesempenho.IsForeignKey = false
            colvarFicheiroDesempenho.IsReadOnly = false            
            tbl.Columns.Add(colvarFicheiroDesempenho)
            
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            ' The six audit columns from here on are all nullable. The dates are DateTime, and the
            ' user names are AnsiString, limited to 250 characters.
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = false
            colvarCreatedOn.IsNullable = true
            colvarCreatedOn.IsPrimaryKey = false
            colvarCreatedOn.IsForeignKey = false
            colvarCreatedOn.IsReadOnly = false            
            tbl.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = false
            colvarCreatedBy.IsNullable = true
            colvarCreatedBy.IsPrimaryKey = false
            colvarCreatedBy.IsForeignKey = false
            colvarCreatedBy.IsReadOnly = false            
            tbl.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = false
            colvarModifiedOn.IsNullable = true
            colvarModifiedOn.IsPrimaryKey = false
            colvarModifiedOn.IsForeignKey = false
            colvarModifiedOn.IsReadOnly = false            
            tbl.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = false
            colvarModifiedBy.IsNullable = true
            colvarModifiedBy.IsPrimaryKey = false
            colvarModifiedBy.IsForeignKey = false
            colvarModifiedBy.IsReadOnly = false            
            tbl.Columns.Add(colvarModifiedBy)
            
            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = false
            colvarDeletedOn.IsNullable = true
            colvarDeletedOn.IsPrimaryKey = false
            colvarDeletedOn.IsForeignKey = false
            colvarDeletedOn.IsReadOnly = false            
            tbl.Columns.Add(colvarDeletedOn)
            
            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = false
            colvarDeletedBy.IsNullable = true
            colvarDeletedBy.IsPrimaryKey = false
            colvarDeletedBy.IsForeignKey = false
            colvarDeletedBy.IsReadOnly = false            
            tbl.Columns.Add(colvarDeletedBy)
            
            ' BaseSchema is assigned before the table is registered. The provider is then given
            ' the table under its name, so queries built later by table name can resolve its
            ' columns.
            BaseSchema = tbl
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("ExpMinFinancasLOG",tbl)
        End If
    End Sub
    
    ''' <summary>
    ''' Goes through Schema, not BaseSchema, so the lazy build runs if nothing has created the
    ''' schema yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
    
#End Region
    
#Region "Props"
  
    <XmlAttribute("Pk_ExpMinFinancasLOG")> _
    Public Property Pk_ExpMinFinancasLOG() As Integer 
        Get
            ' The key defaults to 0 on a new record until the database assigns a value on insert.
            Return GetColumnValue(Of Integer)(Columns.Pk_ExpMinFinancasLOG)
        End Get
        Set
            SetColumnValue(Columns.Pk_ExpMinFinancasLOG, value)
        End Set
    End Property
  
    <XmlAttribute("Fk_ExpMinFinancas")> _
    Public Property Fk_ExpMinFinancas() As Integer 
        Get
            ' A NULL column reads back as 0, so a real 0 and NULL look the same here; use
            ' Fk_ExpMinFinancasHasValue to tell them apart.
            Dim temp As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ExpMinFinancas)
            If Not temp Is Nothing Then
                Return temp
            Else
            Return 0
            End If
        End Get
        Set
            SetColumnValue(Columns.Fk_ExpMinFinancas, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_ExpMinFinancasHasValue() As Boolean
        Get
            ' True exactly when the stored value is non-null, whatever that value is.
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ExpMinFinancas) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            ' Setting False writes NULL. Setting True writes 0 only if the column is currently
            ' NULL and leaves an existing value alone. For example, if the column holds 42,
            ' setting True keeps 42; if it is NULL, setting True stores 0.
            Dim temp as System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ExpMinFinancas)
            if not value 
                SetColumnValue(Columns.Fk_ExpMinFinancas, Nothing)
            ElseIf value And temp.HasValue = False Then
                SetColumnValue(Columns.Fk_ExpMinFinancas, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("FicheiroRemuneracoes")> _
    Public Property FicheiroRemuneracoes() As Byte()
        Get
            ' Byte arrays pass straight through the accessor, so a NULL column gives Nothing and
            ' assigning Nothing stores NULL.
            Return GetColumnValue(Of Byte())(Columns.FicheiroRemuneracoes)
        End Get
        Set
            SetColumnValue(Columns.FicheiroRemuneracoes, value)
        End Set
    End Property
  
    <XmlAttribute("FicheiroSuplementos")> _
    Public Property FicheiroSuplementos() As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.FicheiroSuplementos)
        End Get
        Set
            SetColumnValue(Columns.FicheiroSuplementos, value)
        End Set
    End Property
  
    <XmlAttribute("FicheiroDesempenho")> _
    Public Property FicheiroDesempenho() As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.FicheiroDesempenho)
        End Get
        Set
            SetColumnValue(Columns.FicheiroDesempenho, value)
        End Set
    End Property
  
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime 
        Get
            ' A NULL date reads back as 1 January 1900. Code that compares dates should check
            ' CreatedOnHasValue rather than test for that date.
            Dim temp As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Not temp Is Nothing Then
                Return temp
            Else
            Return New System.DateTime(1900, 1, 1)
            End If
        End Get
        Set
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            ' Works like the key column's HasValue setter: False stores NULL, and True stores 1
            ' January 1900 only when the column is currently NULL.
            Dim temp as System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            if not value 
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And temp.HasValue = False Then
                SetColumnValue(Columns.CreatedOn, New System.DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String 
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
  
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime 
        Get
            ' Same fallback as CreatedOn: a NULL column reads as 1 January 1900.
            Dim temp As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not temp Is Nothing Then
                Return temp
            Else
            Return New System.DateTime(1900, 1, 1)
            End If
        End Get
        Set
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            ' False clears the column to NULL; True fills a NULL column with 1 January 1900 and
            ' leaves an existing date unchanged.
            Dim temp as System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            if not value 
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And temp.HasValue = False Then
                SetColumnValue(Columns.ModifiedOn, New System.DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String 
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
  
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime 
        Get
            ' Same fallback as the other dates: a NULL column reads as 1 January 1900.
            Dim temp As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
            If Not temp Is Nothing Then
                Return temp
            Else
            Return New System.DateTime(1900, 1, 1)
            End If
        End Get
        Set
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set
            ' Same rule as the other HasValue setters, applied to DeletedOn.
            Dim temp as System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
            if not value 
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And temp.HasValue = False Then
                SetColumnValue(Columns.DeletedOn, New System.DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String 
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property
  
#End Region
    
    
#Region "Insert and Update"

  ''' <summary>
  ''' The integer and date parameters are not nullable, so this helper always writes a value to
  ''' those columns and never NULL. For example, passing 0 for the key stores 0 rather than NULL.
  ''' The byte-array and string parameters may be Nothing, which stores NULL. The key column is left
  ''' unset so the database generates it.
  ''' </summary>
  Public Shared Sub Insert(varFk_ExpMinFinancas As Integer, varFicheiroRemuneracoes As Byte(), varFicheiroSuplementos As Byte(), varFicheiroDesempenho As Byte(), varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
	    ' The parameterless constructor applies the defaults and marks the item new, so the Save
	    ' below inserts a row.
	    Dim item As New ExpMinFinancasLOG()
	    
		
		item.Fk_ExpMinFinancas = varFk_ExpMinFinancas
		
		item.FicheiroRemuneracoes = varFicheiroRemuneracoes
		
		item.FicheiroSuplementos = varFicheiroSuplementos
		
		item.FicheiroDesempenho = varFicheiroDesempenho
		
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
		item.DeletedOn = varDeletedOn
		
		item.DeletedBy = varDeletedBy
		
	    ' Inside a web request the request user's name is passed to Save; otherwise the current
	    ' thread principal's name is used.
	    If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
    	End If
    	
	End Sub

    ''' <summary>
    ''' Builds a fresh instance instead of loading the row, so every column, audit columns included,
    ''' is overwritten with the arguments. A caller that wants to keep a stored value must pass it
    ''' back in.
    ''' </summary>
    Public Shared Sub Update(varPk_ExpMinFinancasLOG As Integer, varFk_ExpMinFinancas As Integer, varFicheiroRemuneracoes As Byte(), varFicheiroSuplementos As Byte(), varFicheiroDesempenho As Byte(), varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
       	Dim item As New ExpMinFinancasLOG()
       	
		' The primary key chosen here identifies which row the update targets.
		item.Pk_ExpMinFinancasLOG = varPk_ExpMinFinancasLOG
		
	   	item.Fk_ExpMinFinancas = varFk_ExpMinFinancas
	   	
		item.FicheiroRemuneracoes = varFicheiroRemuneracoes
		
		item.FicheiroSuplementos = varFicheiroSuplementos
		
		item.FicheiroDesempenho = varFicheiroDesempenho
		
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
		item.DeletedOn = varDeletedOn
		
		item.DeletedBy = varDeletedBy
		
		' The constructor marked the item new; clearing IsNew sends Save down the update path for
		' the given key instead of inserting a duplicate row.
		item.IsNew = False
		
        ' The same user-name choice as in Insert: the web request user if there is one, otherwise
        ' the thread principal.
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
	    
    	End Sub
    
#End Region
    
#Region "Typed Columns"
    ''' <summary>
    ''' Each typed accessor returns the column at a fixed index that matches the Add order in
    ''' GetTableSchema. Reordering those Add calls would make these accessors return the wrong
    ''' columns.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ExpMinFinancasLOGColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_ExpMinFinancasColumn() As TableSchema.TableColumn
        Get
            ' Index 1 is FK_ExpMinFinancas, the second column added in GetTableSchema.
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property FicheiroRemuneracoesColumn() As TableSchema.TableColumn
        Get
            ' Indexes 2 to 4 are the three binary file columns, in the order they were added.
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property FicheiroSuplementosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property FicheiroDesempenhoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Indexes 5 to 10 are the audit columns, in the order they were added: CreatedOn,
            ' CreatedBy, ModifiedOn, ModifiedBy, DeletedOn, DeletedBy.
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    
#End Region
    
#Region "Columns Struct"
    ''' <summary>
    ''' The shared strings are the keys the properties pass to GetColumnValue and SetColumnValue.
    ''' Each must equal the ColumnName given in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        
        Public x As Integer
        
        
        
        ''' <summary>
        ''' The value is upper-case "PK_" to match the schema's column name, even though the field
        ''' is spelled Pk_; the same holds for FK_ on the next line.
        ''' </summary>
        Public Shared Pk_ExpMinFinancasLOG As String = "PK_ExpMinFinancasLOG"
        Public Shared Fk_ExpMinFinancas As String = "FK_ExpMinFinancas"
        Public Shared FicheiroRemuneracoes As String = "FicheiroRemuneracoes"
        Public Shared FicheiroSuplementos As String = "FicheiroSuplementos"
        Public Shared FicheiroDesempenho As String = "FicheiroDesempenho"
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
