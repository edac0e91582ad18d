' Maps each row of the dbo table VencimentosEmpregoInsercao, reached through the
' SubSonicProviderInovarPessoal provider, onto a SubSonic ActiveRecord object. The table schema is
' built once on first use and registered with the provider. Every constructor, query and
' typed-column accessor goes through that schema. Properties read and write column values by the
' name strings held in the Columns structure, turning database nulls into fixed fallbacks and
' exposing companion HasValue flags to tell them apart. The shared Insert and Update methods fill
' a fresh instance from plain arguments and save it under the current web or thread user name.
Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService

Namespace LorroTix.DALPESSOAL
<Serializable()> _
Public Class VencimentosEmpregoInsercao
    Inherits ActiveRecord(Of VencimentosEmpregoInsercao)
    #Region "Default Settings"
    ''' <summary>
    ''' Constructor for a new row: the schema is ensured first, then the in-code defaults are
    ''' applied and the object is marked new, so a later Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this skips SetDefaults. With True it calls
    ''' ForceDefaults instead, and with False it applies neither before marking the row new.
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
    ''' Loads the row whose primary key equals keyID. The schema must exist before loading, hence
    ''' SetSQLProps runs before LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row matching a single column value, where columnName is a database column name
    ''' such as those held in Columns.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared entry point that ensures the schema is built. It is called at the start of every
    ''' constructor and by the Schema property.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    #End Region
    
    #Region "Schema and Query Accessor"
	Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema lazily on first access, so CreateQuery and the typed column
            ' properties work even before any instance has been constructed.
            If BaseSchema Is Nothing Then
                SetSQLProps
            End If
            Return BaseSchema
       End Get
    End Property
    
    Private Shared Sub GetTableSchema() 
        ' The IsSchemaInitialized guard skips the whole build once the schema exists, so the
        ' column setup below runs only until the first successful build.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosEmpregoInsercao", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            ' Columns are added in a fixed order, and the typed column properties further down
            ' read them back by position 0 to 7, so that order must be kept.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            
            Dim colvarPkVencimentoEmpregoInsercao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkVencimentoEmpregoInsercao.ColumnName = "PK_VencimentoEmpregoInsercao"
            colvarPkVencimentoEmpregoInsercao.DataType = DbType.Int32
            colvarPkVencimentoEmpregoInsercao.MaxLength = 0
            ' Identity key: AutoIncrement means the database supplies the value on insert, so new
            ' rows do not need Pk_VencimentoEmpregoInsercao set.
            colvarPkVencimentoEmpregoInsercao.AutoIncrement = True
            colvarPkVencimentoEmpregoInsercao.IsNullable = False
            colvarPkVencimentoEmpregoInsercao.IsPrimaryKey = True
            colvarPkVencimentoEmpregoInsercao.IsForeignKey = False
            colvarPkVencimentoEmpregoInsercao.IsReadOnly = False
            schema.Columns.Add(colvarPkVencimentoEmpregoInsercao)
            
            Dim colvarFkVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkVencimento.ColumnName = "FK_Vencimento"
            colvarFkVencimento.DataType = DbType.Int32
            colvarFkVencimento.MaxLength = 0
            colvarFkVencimento.AutoIncrement = False
            ' FK_Vencimento is nullable, which is why the Fk_Vencimento property needs a fallback
            ' and a HasValue companion.
            colvarFkVencimento.IsNullable = True
            colvarFkVencimento.IsPrimaryKey = False
            colvarFkVencimento.IsForeignKey = False
            colvarFkVencimento.IsReadOnly = False
            schema.Columns.Add(colvarFkVencimento)
            
            Dim colvarValorFixo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorFixo.ColumnName = "ValorFixo"
            colvarValorFixo.DataType = DbType.Double
            colvarValorFixo.MaxLength = 0
            colvarValorFixo.AutoIncrement = False
            colvarValorFixo.IsNullable = True
            colvarValorFixo.IsPrimaryKey = False
            colvarValorFixo.IsForeignKey = False
            colvarValorFixo.IsReadOnly = False
            schema.Columns.Add(colvarValorFixo)
            
            Dim colvarValorFixoR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorFixoR.ColumnName = "ValorFixoR"
            colvarValorFixoR.DataType = DbType.Double
            colvarValorFixoR.MaxLength = 0
            colvarValorFixoR.AutoIncrement = False
            colvarValorFixoR.IsNullable = True
            colvarValorFixoR.IsPrimaryKey = False
            colvarValorFixoR.IsForeignKey = False
            colvarValorFixoR.IsReadOnly = False
            schema.Columns.Add(colvarValorFixoR)
            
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
            ' AnsiString with MaxLength 255 describes a non-Unicode text column of at most 255
            ' characters; ModifiedBy uses the same shape.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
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
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)
            
            ' From here on BaseSchema is what the Schema property, CreateQuery and the typed
            ' column accessors return.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("VencimentosEmpregoInsercao",schema)
        End If
    End Sub
    
    ''' <summary>
    ''' Returns a SubSonic Query over this table; going through Schema builds the schema first when
    ''' needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
    #End Region
    
    #Region "Props"
    <XmlAttribute("Pk_VencimentoEmpregoInsercao")> _
	Public Property Pk_VencimentoEmpregoInsercao As Integer
        Get
            ' Read without a nullable wrapper because the key column does not allow nulls.
            Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoEmpregoInsercao)
        End Get
		Set
           SetColumnValue(Columns.Pk_VencimentoEmpregoInsercao, Value)
        End Set
    End Property
    
    <XmlAttribute("Fk_Vencimento")> _
	Public Property Fk_Vencimento As Integer
        Get
            ' A null maps to 0, so a stored 0 and a missing value look the same here. Use
            ' Fk_VencimentoHasValue to tell them apart.
            Dim retVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
            If Not retVal.HasValue Then
                Return 0
            Else
                Return retVal.Value
            End If
        End Get
		Set
           SetColumnValue(Columns.Fk_Vencimento, Value)
        End Set
    End Property
	
	''' <summary>
	''' Companion flag that exposes and controls whether FK_Vencimento holds null. It is excluded
	''' from XML so only the value itself is serialized.
	''' </summary>
	<XmlIgnore()> _
	Public Property Fk_VencimentoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Vencimento) IsNot Nothing, True, False)
        End Get 
		Set(ByVal value As Boolean)
			Dim retVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
			' Setting False writes a null. Setting True fills in 0 only when the column is
			' currently null and leaves an existing value untouched. For example, with
			' FK_Vencimento at 7, True keeps 7; with it null, True stores 0 and the getter then
			' returns 0.
			If value = False Then
				SetColumnValue(Columns.Fk_Vencimento, Nothing)
			ElseIf value = True And Not retVal.HasValue Then
				SetColumnValue(Columns.Fk_Vencimento, 0)
			End If
		End Set
    End Property
    
    <XmlAttribute("ValorFixo")> _
	Public Property ValorFixo As Double
        Get
            ' Same null-to-fallback rule as Fk_Vencimento: a null ValorFixo reads as 0.0.
            Dim retVal As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
            If Not retVal.HasValue Then
                Return 0.0
            Else
                Return retVal.Value
            End If
        End Get
		Set
           SetColumnValue(Columns.ValorFixo, Value)
        End Set
    End Property
	
	''' <summary>
	''' Follows the same rule as Fk_VencimentoHasValue: False stores null, and True stores 0 only if
	''' ValorFixo is currently null.
	''' </summary>
	<XmlIgnore()> _
	Public Property ValorFixoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.ValorFixo) IsNot Nothing, True, False)
        End Get 
		Set(ByVal value As Boolean)
			Dim retVal As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
			If value = False Then
				SetColumnValue(Columns.ValorFixo, Nothing)
			ElseIf value = True And Not retVal.HasValue Then
				SetColumnValue(Columns.ValorFixo, 0)
			End If
		End Set
    End Property
    
    <XmlAttribute("ValorFixoR")> _
	Public Property ValorFixoR As Double
        Get
            ' A null ValorFixoR also reads as 0.0, indistinguishable from a stored zero without
            ' ValorFixoRHasValue.
            Dim retVal As Double? = GetColumnValue(Of Double?)(Columns.ValorFixoR)
            If Not retVal.HasValue Then
                Return 0.0
            Else
                Return retVal.Value
            End If
        End Get
		Set
           SetColumnValue(Columns.ValorFixoR, Value)
        End Set
    End Property
	
	<XmlIgnore()> _
	Public Property ValorFixoRHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.ValorFixoR) IsNot Nothing, True, False)
        End Get 
		Set(ByVal value As Boolean)
			' The current value is read first so that setting True never overwrites an existing
			' ValorFixoR.
			Dim retVal As Double? = GetColumnValue(Of Double?)(Columns.ValorFixoR)
			If value = False Then
				SetColumnValue(Columns.ValorFixoR, Nothing)
			ElseIf value = True And Not retVal.HasValue Then
				SetColumnValue(Columns.ValorFixoR, 0)
			End If
		End Set
    End Property
    
    <XmlAttribute("CreatedOn")> _
	Public Property CreatedOn As DateTime
        Get
            Dim retVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not retVal.HasValue Then
                ' A null date reads as 1 January 1900, the same sentinel the CreatedOnHasValue
                ' setter writes. Check CreatedOnHasValue to tell a real date from null.
                Return New DateTime(1900, 1, 1)
            Else
                Return retVal.Value
            End If
        End Get
		Set
           SetColumnValue(Columns.CreatedOn, Value)
        End Set
    End Property
	
	<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing, True, False)
        End Get 
		Set(ByVal value As Boolean)
			Dim retVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
			If value = False Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			ElseIf value = True And Not retVal.HasValue Then
				' Setting True on a null column stores the 1900-01-01 sentinel. CreatedOnHasValue
				' then reports True while CreatedOn shows the same date it showed for null.
				SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
			End If
		End Set
    End Property
    
    <XmlAttribute("CreatedBy")> _
	Public Property CreatedBy As String
        Get
            ' Strings get no fallback: a null column comes back as Nothing, so there is no
            ' CreatedByHasValue companion.
            Return GetColumnValue(Of String)(Columns.CreatedBy )
        End Get
		Set
           SetColumnValue(Columns.CreatedBy, Value)
        End Set
    End Property
    
    <XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn As DateTime
        Get
            Dim retVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not retVal.HasValue Then
                ' Same 1900-01-01 fallback for a null ModifiedOn. ModifiedOnHasValue distinguishes
                ' it from a real value.
                Return New DateTime(1900, 1, 1)
            Else
                Return retVal.Value
            End If
        End Get
		Set
           SetColumnValue(Columns.ModifiedOn, Value)
        End Set
    End Property
	
	<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing, True, False)
        End Get 
		Set(ByVal value As Boolean)
			Dim retVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
			If value = False Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			ElseIf value = True And Not retVal.HasValue Then
				SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
			End If
		End Set
    End Property
    
    <XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy As String
        Get
            ' Like CreatedBy, returns Nothing when the column is null.
            Return GetColumnValue(Of String)(Columns.ModifiedBy )
        End Get
		Set
           SetColumnValue(Columns.ModifiedBy, Value)
        End Set
    End Property
    
    #End Region
    
    
     #Region "Inserts AND Updates"
    Public Shared Sub Insert(ByVal varFk_Vencimento As Integer,ByVal varValorFixo As Double,ByVal varValorFixoR As Double,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String)
        ' New() applies SetDefaults and marks the row new, so Save inserts. Every column except
        ' the key is then assigned from the arguments, and the numeric and date ones are
        ' non-nullable, so they never stay null through this method (passing 0 stores 0, not
        ' null).
        Dim item As New VencimentosEmpregoInsercao()	
        item.Fk_Vencimento = VarFk_Vencimento
        item.ValorFixo = VarValorFixo
        item.ValorFixoR = VarValorFixoR
        item.CreatedOn = VarCreatedOn
        item.CreatedBy = VarCreatedBy
        item.ModifiedOn = VarModifiedOn
        item.ModifiedBy = VarModifiedBy
	
        ' The user name handed to Save comes from the web request's user when an HttpContext
        ' exists, and otherwise from the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
    Public Shared Sub Update(ByVal varPk_VencimentoEmpregoInsercao As Integer,ByVal varFk_Vencimento As Integer,ByVal varValorFixo As Double,ByVal varValorFixoR As Double,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String)
        ' Builds a detached instance from the arguments rather than loading the row, so no
        ' database read happens before saving.
        Dim item As New VencimentosEmpregoInsercao()	
		item.Pk_VencimentoEmpregoInsercao = VarPk_VencimentoEmpregoInsercao
        item.Fk_Vencimento = VarFk_Vencimento
        item.ValorFixo = VarValorFixo
        item.ValorFixoR = VarValorFixoR
        item.CreatedOn = VarCreatedOn
        item.CreatedBy = VarCreatedBy
        item.ModifiedOn = VarModifiedOn
        item.ModifiedBy = VarModifiedBy
	    ' Clearing IsNew makes Save treat the object as an existing row and update the row with
	    ' this key instead of inserting. All column values come from the arguments.
	    item.IsNew = false
	
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
	
    #End Region
	
	#Region "Typed Columns"
    
    Public Shared ReadOnly Property Pk_VencimentoEmpregoInsercaoColumn() As TableSchema.TableColumn
        Get
            ' Index 0 works only because the primary key is the first column added in
            ' GetTableSchema. Each typed column property depends on that add order, so reordering
            ' the adds shifts what they return.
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
            ' Position 3 is ValorFixoR, the fourth column added.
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
            ' Position 7 is ModifiedBy, the last of the eight columns added.
            Return Schema.Columns(7)
        End Get
    End Property
    
    #End Region
    
    #Region "Columns Struct"
    ''' <summary>
    ''' Column name strings used as keys by GetColumnValue and SetColumnValue. Each must name a
    ''' column defined in GetTableSchema, such as PK_VencimentoEmpregoInsercao, even where the
    ''' property spelling differs.
    ''' </summary>
    Public Structure Columns
        Dim x AS Integer
        Public Shared Pk_VencimentoEmpregoInsercao As String = "PK_VencimentoEmpregoInsercao"
        Public Shared Fk_Vencimento As String = "FK_Vencimento"
        Public Shared ValorFixo As String = "ValorFixo"
        Public Shared ValorFixoR As String = "ValorFixoR"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"	
    End Structure
    #End Region
    
End Class
End Namespace
