' Maps one row of the FicheirosEquipaPedagogicaActas table in the SubSonicProviderImagens data
' source to an object through SubSonic's ActiveRecord base: a file held as binary, its name,
' description, number and created/modified audit fields. Every constructor and the Schema property
' funnel into GetTableSchema, which builds the shared column definitions once and registers them
' with the provider, so the schema exists before any value is read, defaulted or loaded.
' Properties read and write through GetColumnValue and SetColumnValue, keyed by the Columns names.
' The positional column accessors rely on the order in which columns were added. The shared Insert
' and Update helpers fill a fresh instance and save it under the current user's name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization
Imports System.Web

Namespace LorroTix.DALIMAGENS

''' <summary>
''' This is an ActiveRecord class which wraps the FicheirosEquipaPedagogicaActas table.
''' </summary>
<Serializable()> _
Partial Public Class FicheirosEquipaPedagogicaActa
    Inherits ActiveRecord(Of FicheirosEquipaPedagogicaActa)


#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Creates an unsaved record. The schema is built first so that SetDefaults and MarkNew act on
    ''' a defined table. The instance is then flagged new so Save inserts rather than updates.
    ''' </summary>
    Public Sub New()
      SetSQLProps
      InitSetDefaults
      MarkNew()
    End Sub
    
    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults. With False the
    ''' record starts with no defaults applied; with True, ForceDefaults is used instead.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
      SetSQLProps
      If useDatabaseDefaults Then
            ForceDefaults()
      End If
      MarkNew()
    End Sub

    ''' <summary>
    ''' Thin wrapper so the constructors share one call for applying the base class defaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        Me.SetDefaults()
    End Sub
    
    ''' <summary>
    ''' Loads an existing row by primary key after defaults are applied, so any loaded value
    ''' overrides its default. MarkNew is not called here, leaving the record's new/old state to
    ''' LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
      SetSQLProps
      InitSetDefaults
      LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads by an arbitrary column and value, e.g. ("Nome", "x") matches on the Nome column. It
    ''' follows the same schema-then-defaults order as the key constructor.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
      SetSQLProps
      InitSetDefaults
      LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Shared entry point that every constructor and the Schema property use to make sure the table
    ''' definition exists.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
      GetTableSchema()
    End Sub
    
#End Region


#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Lazily builds the schema on first access, so shared callers such as CreateQuery work even
    ''' before any instance has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get 
               If BaseSchema Is Nothing Then
                  SetSQLProps
               End If
               Return BaseSchema
        End Get
    End Property
    
    Private Shared Sub GetTableSchema()
           ' This guard makes the build run once per type; later calls leave the existing
           ' BaseSchema and provider registration untouched.
           If Not IsSchemaInitialized Then
            'Schema declaration
           Dim schema As TableSchema.Table = New TableSchema.Table("FicheirosEquipaPedagogicaActas", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
           schema.Columns = New TableSchema.TableColumnCollection
            schema.SchemaName = "dbo"
                    ' Columns are added in a fixed order that the typed column accessors below
                    ' depend on, index 0 through 8. Inserting or reordering a column here shifts
                    ' those indexes.
                    Dim colvarPkFicheirosEquipaPedagogicaActas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarPkFicheirosEquipaPedagogicaActas.ColumnName = "PK_FicheirosEquipaPedagogicaActas"
        colvarPkFicheirosEquipaPedagogicaActas.DataType = DbType.Int32
        colvarPkFicheirosEquipaPedagogicaActas.MaxLength = 0
        ' The key is auto-incremented by the database, which is why Insert never assigns it.
        colvarPkFicheirosEquipaPedagogicaActas.AutoIncrement = true
        colvarPkFicheirosEquipaPedagogicaActas.IsNullable = False
        colvarPkFicheirosEquipaPedagogicaActas.IsPrimaryKey = true
        colvarPkFicheirosEquipaPedagogicaActas.IsForeignKey = False
        colvarPkFicheirosEquipaPedagogicaActas.IsReadOnly = False
        
            schema.Columns.Add(colvarPkFicheirosEquipaPedagogicaActas)
        
        Dim colvarFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFicheiro.ColumnName = "Ficheiro"
        colvarFicheiro.DataType = DbType.Binary
        ' 2147483647 is Integer.MaxValue, the length used for an unbounded binary column holding
        ' the file contents.
        colvarFicheiro.MaxLength = 2147483647
        colvarFicheiro.AutoIncrement = false
        colvarFicheiro.IsNullable = True
        colvarFicheiro.IsPrimaryKey = false
        colvarFicheiro.IsForeignKey = False
        colvarFicheiro.IsReadOnly = False
        
            schema.Columns.Add(colvarFicheiro)
        
        Dim colvarNome As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarNome.ColumnName = "Nome"
        ' AnsiString marks the text columns as non-Unicode. Nome allows at most 200 characters,
        ' CreatedBy and ModifiedBy 50, and Descricao 5000.
        colvarNome.DataType = DbType.AnsiString
        colvarNome.MaxLength = 200
        colvarNome.AutoIncrement = false
        colvarNome.IsNullable = True
        colvarNome.IsPrimaryKey = false
        colvarNome.IsForeignKey = False
        colvarNome.IsReadOnly = False
        
            schema.Columns.Add(colvarNome)
        
        Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarCreatedOn.ColumnName = "CreatedOn"
        colvarCreatedOn.DataType = DbType.DateTime
        colvarCreatedOn.MaxLength = 0
        colvarCreatedOn.AutoIncrement = false
        colvarCreatedOn.IsNullable = True
        colvarCreatedOn.IsPrimaryKey = false
        colvarCreatedOn.IsForeignKey = False
        colvarCreatedOn.IsReadOnly = False
        
            schema.Columns.Add(colvarCreatedOn)
        
        Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarCreatedBy.ColumnName = "CreatedBy"
        colvarCreatedBy.DataType = DbType.AnsiString
        colvarCreatedBy.MaxLength = 50
        colvarCreatedBy.AutoIncrement = false
        colvarCreatedBy.IsNullable = True
        colvarCreatedBy.IsPrimaryKey = false
        colvarCreatedBy.IsForeignKey = False
        colvarCreatedBy.IsReadOnly = False
        
            schema.Columns.Add(colvarCreatedBy)
        
        Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarModifiedOn.ColumnName = "ModifiedOn"
        colvarModifiedOn.DataType = DbType.DateTime
        colvarModifiedOn.MaxLength = 0
        colvarModifiedOn.AutoIncrement = false
        colvarModifiedOn.IsNullable = True
        colvarModifiedOn.IsPrimaryKey = false
        colvarModifiedOn.IsForeignKey = False
        colvarModifiedOn.IsReadOnly = False
        
            schema.Columns.Add(colvarModifiedOn)
        
        Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarModifiedBy.ColumnName = "ModifiedBy"
        colvarModifiedBy.DataType = DbType.AnsiString
        colvarModifiedBy.MaxLength = 50
        colvarModifiedBy.AutoIncrement = false
        colvarModifiedBy.IsNullable = True
        colvarModifiedBy.IsPrimaryKey = false
        colvarModifiedBy.IsForeignKey = False
        colvarModifiedBy.IsReadOnly = False
        
            schema.Columns.Add(colvarModifiedBy)
        
        Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarDescricao.ColumnName = "Descricao"
        colvarDescricao.DataType = DbType.AnsiString
        colvarDescricao.MaxLength = 5000
        colvarDescricao.AutoIncrement = false
        colvarDescricao.IsNullable = True
        colvarDescricao.IsPrimaryKey = false
        colvarDescricao.IsForeignKey = False
        colvarDescricao.IsReadOnly = False
        
            schema.Columns.Add(colvarDescricao)
        
        Dim colvarNumero As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarNumero.ColumnName = "Numero"
        colvarNumero.DataType = DbType.Int32
        colvarNumero.MaxLength = 0
        colvarNumero.AutoIncrement = false
        colvarNumero.IsNullable = True
        colvarNumero.IsPrimaryKey = false
        colvarNumero.IsForeignKey = False
        colvarNumero.IsReadOnly = False
        
            schema.Columns.Add(colvarNumero)
        
            ' The finished schema is stored as the shared BaseSchema before being registered with
            ' the provider, so the Schema property returns it from then on.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderImagens").AddSchema("FicheirosEquipaPedagogicaActas",schema)
        End If
    End Sub
    
    ''' <summary>
    ''' Returns a SubSonic Query bound to this table's schema, building the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region
    
#Region "Props"
    <XmlAttribute("Pk_FicheirosEquipaPedagogicaActas")> _
    Public Property Pk_FicheirosEquipaPedagogicaActas As Integer
        Get
            ' Values are read and written through the base class by column name from the Columns
            ' structure, so the names there must match those added to the schema.
            Return GetColumnValue(Of Integer)(Columns.Pk_FicheirosEquipaPedagogicaActas)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_FicheirosEquipaPedagogicaActas, value)
        End Set
    End Property
    
    <XmlAttribute("Ficheiro")> _
    Public Property Ficheiro As byte()
        Get
            Return GetColumnValue(Of byte())(Columns.Ficheiro)
        End Get
        Set(value As byte())
            SetColumnValue(Columns.Ficheiro, value)
        End Set
    End Property
    
    <XmlAttribute("Nome")> _
    Public Property Nome As string
        Get
            Return GetColumnValue(Of string)(Columns.Nome)
        End Get
        Set(value As string)
            SetColumnValue(Columns.Nome, value)
        End Set
    End Property
    
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As DateTime
        Get
            ' A database null is reported as 1 January 1900 rather than raising an error, so a
            ' real date cannot be told apart from a missing one here; use CreatedOnHasValue for
            ' that.
            Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime )) (Columns.CreatedOn)
            If result Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Exposes whether CreatedOn is null. It is excluded from XML so it does not duplicate
    ''' CreatedOn.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue As Boolean
        Get
            Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime )) (Columns.CreatedOn)
            If result IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim oldValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime )) (Columns.CreatedOn)
            ' Setting False writes a null. Setting True on a null column stores 1 January 1900,
            ' matching the getter's placeholder. Setting True when a date is already present
            ' changes nothing.
            If not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not oldValue.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As string
        Get
            Return GetColumnValue(Of string)(Columns.CreatedBy)
        End Get
        Set(value As string)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
    
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As DateTime
        Get
            ' Same null handling as CreatedOn: a missing value reads as 1 January 1900, and
            ' ModifiedOnHasValue tells the two cases apart.
            Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime )) (Columns.ModifiedOn)
            If result Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue As Boolean
        Get
            Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime )) (Columns.ModifiedOn)
            If result IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim oldValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime )) (Columns.ModifiedOn)
            If not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not oldValue.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As string
        Get
            Return GetColumnValue(Of string)(Columns.ModifiedBy)
        End Get
        Set(value As string)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
    
    <XmlAttribute("Descricao")> _
    Public Property Descricao As string
        Get
            Return GetColumnValue(Of string)(Columns.Descricao)
        End Get
        Set(value As string)
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property
    
    <XmlAttribute("Numero")> _
    Public Property Numero As Integer
        Get
            ' A null Numero reads as 0, so 0 is ambiguous between a stored zero and no value;
            ' NumeroHasValue distinguishes them.
            Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer )) (Columns.Numero)
            If result Is Nothing Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Numero, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property NumeroHasValue As Boolean
        Get
            Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer )) (Columns.Numero)
            If result IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim oldValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer )) (Columns.Numero)
            ' False clears Numero to null, True on a null column stores 0, and True with a value
            ' already present keeps that value.
            If not value Then
                SetColumnValue(Columns.Numero, Nothing)
            ElseIf value And Not oldValue.HasValue Then
                SetColumnValue(Columns.Numero, 0)
            End If
        End Set
    End Property
    
#End Region

#Region "Typed Columns"
    
        Public Shared ReadOnly Property Pk_FicheirosEquipaPedagogicaActasColumn() As TableSchema.TableColumn
            Get
                ' Positional lookup: index 0 is the key column because it was added first in
                ' GetTableSchema. Each accessor below follows the same order, e.g. NumeroColumn is
                ' index 8 as the ninth column added.
                Return Schema.Columns(0)
            End Get
        End Property
    
        Public Shared ReadOnly Property FicheiroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
    
        Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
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
    
        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
    
        Public Shared ReadOnly Property NumeroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
    
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Column names as stored in the database, used as keys for GetColumnValue and SetColumnValue
    ''' and shared rather than held per instance.
    ''' </summary>
    Public Structure Columns
        
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, and every other
        ''' member here is Shared, so this field satisfies that rule.
        ''' </summary>
        Dim x As Integer
         
        Public Shared Pk_FicheirosEquipaPedagogicaActas As String = "PK_FicheirosEquipaPedagogicaActas"
        Public Shared Ficheiro As String = "Ficheiro"
        Public Shared Nome As String = "Nome"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Descricao As String = "Descricao"
        Public Shared Numero As String = "Numero"
    End Structure
#End Region
#Region "Shared Methods"
''' <summary>
''' Creates and saves a new row in one call, leaving the key unset for the database to generate.
''' Values pass straight to the properties, so a CreatedOn of 1 January 1900 is stored as that date,
''' not as null.
''' </summary>
Public Shared Sub Insert(varFicheiro as byte(),varNome as string,varCreatedOn as DateTime,varCreatedBy as String,varModifiedOn as DateTime,varModifiedBy as String,varDescricao as String,varNumero as Integer)
    Dim item As New FicheirosEquipaPedagogicaActa()

        item.Ficheiro = varFicheiro
        
        item.Nome = varNome
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.Descricao = varDescricao
        
        item.Numero = varNumero
        
    ' The name passed to Save comes from the web request's user when running under ASP.NET.
    ' Otherwise it comes from the thread's principal, e.g. a background job's identity.
    If Not HttpContext.Current Is Nothing Then
         item.Save(HttpContext.Current.User.Identity.Name)
      Else
         item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
      End If
End Sub

''' <summary>
''' Overwrites an existing row identified by the key without loading it first. Every column is
''' assigned from the arguments, so callers must pass the current values of any field they do not
''' mean to change, including the file bytes.
''' </summary>
Public Shared Sub Update(varPk_FicheirosEquipaPedagogicaActas as Integer,varFicheiro as byte(),varNome as string,varCreatedOn as DateTime,varCreatedBy as String,varModifiedOn as DateTime,varModifiedBy as String,varDescricao as String,varNumero as Integer)
    Dim item As New FicheirosEquipaPedagogicaActa()

        item.Pk_FicheirosEquipaPedagogicaActas = varPk_FicheirosEquipaPedagogicaActas
        
        item.Ficheiro = varFicheiro
        
        item.Nome = varNome
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.Descricao = varDescricao
        
        item.Numero = varNumero
        
        ' Clearing IsNew is what makes Save update the row with this key instead of inserting a
        ' new one; the parameterless constructor had marked it new.
        item.IsNew = false
        
    If Not HttpContext.Current Is Nothing Then
         item.Save(HttpContext.Current.User.Identity.Name)
      Else
         item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
      End If
End Sub


#End Region

End Class
End Namespace
