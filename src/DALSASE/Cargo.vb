' Maps rows of the dbo.C_Cargo table to objects through SubSonic's ActiveRecord base, with one
' typed property per column. Every constructor and the Schema property first build the shared
' column schema once and register it with the "SubSonicProviderGallerex" provider, so the schema
' is in place before any column value is read or written. Properties read and write through
' GetColumnValue and SetColumnValue using the name strings held in the Columns structure. The
' typed column accessors instead pick columns by position, so they depend on the order in which
' GetTableSchema adds them. The shared Insert and Update methods fill a fresh record from their
' arguments and save it under the current web-request or thread identity name.
Option Strict On
Option Explicit On


Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Web
Imports System.Security.Principal
Imports System.Threading


Namespace LorroTix.DALSASE

''' <summary>
''' This is an ActiveRecord class which wraps the C_Cargo table.
''' </summary>
<Serializable()> _
Public Class Cargo
    Inherits ActiveRecord(Of Cargo)
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Keyless constructor for a new row: defaults are applied and the record is marked new, so a
    ''' later Save inserts it rather than updating an existing row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Alternative new-row constructor. When useDatabaseDefaults is False, no default setter runs,
    ''' so column values stay as the base class leaves them. When it is True, ForceDefaults runs
    ''' instead of SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Wraps SetDefaults so that the keyless constructor and both loading constructors apply
    ''' defaults the same way before MarkNew or a load runs.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
    
    ''' <summary>
    ''' Loads the row whose primary key equals keyID. Unlike the two keyless constructors, it never
    ''' calls MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads by any single column. columnName must be a table column name such as the strings in
    ''' Columns, for example "Cargo", not the property name "CargoX".
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Every constructor calls this first, so the schema exists before defaults, loading or MarkNew
    ''' touch column values.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region
    
#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Lazy entry point for the shared schema. CreateQuery and the typed column accessors go
    ''' through here, so they work even before any instance has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema stays Nothing until GetTableSchema assigns it near its end, so this check
            ' is what triggers the first build.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property
    
    ''' <summary>
    ''' The provider name "SubSonicProviderGallerex" appears twice in this method. Both must name the
    ''' same configured provider, or the schema is registered with a different provider from the one
    ''' it was built for.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' Guards the whole build: once the schema is initialized, later calls, including those
        ' from every constructor, neither rebuild it nor register it again.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("C_Cargo", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            ' The key column is auto-increment and not nullable, so Insert leaves Pk_Cargo unset
            ' and the database assigns it.
            Dim idColumn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            idColumn.ColumnName = "PK_Cargo"
            idColumn.DataType = DbType.Int32
            idColumn.MaxLength = 0
            idColumn.AutoIncrement = True
            idColumn.IsNullable = False
            idColumn.IsPrimaryKey = True
            idColumn.IsForeignKey = false
            idColumn.IsReadOnly = false
            schema.Columns.Add(idColumn)
            
            Dim colvarTipoCargo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTipoCargo.ColumnName = "TipoCargo"
            ' AnsiString marks non-Unicode text. MaxLength is the declared length, here 100
            ' characters; DateTime and Int32 columns use 0 instead.
            colvarTipoCargo.DataType = DbType.AnsiString
            colvarTipoCargo.MaxLength = 100
            colvarTipoCargo.AutoIncrement = False
            colvarTipoCargo.IsNullable = True
            colvarTipoCargo.IsPrimaryKey = False
            colvarTipoCargo.IsForeignKey = False
            colvarTipoCargo.IsReadOnly = False
            
            schema.Columns.Add(colvarTipoCargo)
            
            ' The database column is named "Cargo". The Columns structure maps the CargoX property
            ' onto this name, and the typed accessor for it is index 2.
            Dim colvarCargo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCargo.ColumnName = "Cargo"
            colvarCargo.DataType = DbType.AnsiString
            colvarCargo.MaxLength = 100
            colvarCargo.AutoIncrement = False
            colvarCargo.IsNullable = True
            colvarCargo.IsPrimaryKey = False
            colvarCargo.IsForeignKey = False
            colvarCargo.IsReadOnly = False

            schema.Columns.Add(colvarCargo)

            Dim colvarNomeResponsavel As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNomeResponsavel.ColumnName = "NomeResponsavel"
            colvarNomeResponsavel.DataType = DbType.AnsiString
            colvarNomeResponsavel.MaxLength = 500
            colvarNomeResponsavel.AutoIncrement = False
            colvarNomeResponsavel.IsNullable = True
            colvarNomeResponsavel.IsPrimaryKey = False
            colvarNomeResponsavel.IsForeignKey = False
            colvarNomeResponsavel.IsReadOnly = False

            schema.Columns.Add(colvarNomeResponsavel)

            ' The shortest text column: MaxLength is 5.
            Dim colvarSexo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarSexo.ColumnName = "Sexo"
            colvarSexo.DataType = DbType.AnsiString
            colvarSexo.MaxLength = 5
            colvarSexo.AutoIncrement = False
            colvarSexo.IsNullable = True
            colvarSexo.IsPrimaryKey = False
            colvarSexo.IsForeignKey = False
            colvarSexo.IsReadOnly = False

            schema.Columns.Add(colvarSexo)

            Dim colvarMorada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMorada.ColumnName = "Morada"
            colvarMorada.DataType = DbType.AnsiString
            colvarMorada.MaxLength = 500
            colvarMorada.AutoIncrement = False
            colvarMorada.IsNullable = True
            colvarMorada.IsPrimaryKey = False
            colvarMorada.IsForeignKey = False
            colvarMorada.IsReadOnly = False

            schema.Columns.Add(colvarMorada)

            ' The two postal-code parts, CP1 and CP2, are separate 10-character columns, so they
            ' are read and written independently.
            Dim colvarCP1 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCP1.ColumnName = "CP1"
            colvarCP1.DataType = DbType.AnsiString
            colvarCP1.MaxLength = 10
            colvarCP1.AutoIncrement = False
            colvarCP1.IsNullable = True
            colvarCP1.IsPrimaryKey = False
            colvarCP1.IsForeignKey = False
            colvarCP1.IsReadOnly = False

            schema.Columns.Add(colvarCP1)

            Dim colvarCP2 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCP2.ColumnName = "CP2"
            colvarCP2.DataType = DbType.AnsiString
            colvarCP2.MaxLength = 10
            colvarCP2.AutoIncrement = False
            colvarCP2.IsNullable = True
            colvarCP2.IsPrimaryKey = False
            colvarCP2.IsForeignKey = False
            colvarCP2.IsReadOnly = False

            schema.Columns.Add(colvarCP2)

            Dim colvarLocalidade As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLocalidade.ColumnName = "Localidade"
            colvarLocalidade.DataType = DbType.AnsiString
            colvarLocalidade.MaxLength = 250
            colvarLocalidade.AutoIncrement = False
            colvarLocalidade.IsNullable = True
            colvarLocalidade.IsPrimaryKey = False
            colvarLocalidade.IsForeignKey = False
            colvarLocalidade.IsReadOnly = False

            schema.Columns.Add(colvarLocalidade)

            ' Both phone columns allow 10 characters; Fax below allows 15.
            Dim colvarTelefone1 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTelefone1.ColumnName = "Telefone1"
            colvarTelefone1.DataType = DbType.AnsiString
            colvarTelefone1.MaxLength = 10
            colvarTelefone1.AutoIncrement = False
            colvarTelefone1.IsNullable = True
            colvarTelefone1.IsPrimaryKey = False
            colvarTelefone1.IsForeignKey = False
            colvarTelefone1.IsReadOnly = False

            schema.Columns.Add(colvarTelefone1)

            Dim colvarTelefone2 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTelefone2.ColumnName = "Telefone2"
            colvarTelefone2.DataType = DbType.AnsiString
            colvarTelefone2.MaxLength = 10
            colvarTelefone2.AutoIncrement = False
            colvarTelefone2.IsNullable = True
            colvarTelefone2.IsPrimaryKey = False
            colvarTelefone2.IsForeignKey = False
            colvarTelefone2.IsReadOnly = False

            schema.Columns.Add(colvarTelefone2)

            Dim colvarFax As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFax.ColumnName = "Fax"
            colvarFax.DataType = DbType.AnsiString
            colvarFax.MaxLength = 15
            colvarFax.AutoIncrement = False
            colvarFax.IsNullable = True
            colvarFax.IsPrimaryKey = False
            colvarFax.IsForeignKey = False
            colvarFax.IsReadOnly = False

            schema.Columns.Add(colvarFax)

            Dim colvarEmail As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarEmail.ColumnName = "Email"
            colvarEmail.DataType = DbType.AnsiString
            colvarEmail.MaxLength = 100
            colvarEmail.AutoIncrement = False
            colvarEmail.IsNullable = True
            colvarEmail.IsPrimaryKey = False
            colvarEmail.IsForeignKey = False
            colvarEmail.IsReadOnly = False

            schema.Columns.Add(colvarEmail)

            ' Nullable audit date. The CreatedOn property hides NULL behind a fixed date, and
            ' CreatedOnHasValue exposes whether a date is actually stored.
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

            ' Assigning BaseSchema here is what the Schema property tests for Nothing. Until this
            ' line runs, each Schema read calls SetSQLProps again.
            BaseSchema = schema
            'add this schema to the provider
            DataService.Providers("SubSonicProviderGallerex").AddSchema("C_Cargo",schema)
        End If
    End Sub
    
    ''' <summary>
    ''' Goes through Schema, so building a query also triggers the schema build if no instance has
    ''' done so yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region
    
#Region "Props"
  
    ''' <summary>
    ''' XmlAttribute sets the serialized attribute name, here "Pk_Cargo". It differs in case from
    ''' the column name "PK_Cargo" used for storage.
    ''' </summary>
    <XmlAttribute("Pk_Cargo")> 
    Public Property Pk_Cargo As Integer
        Get
            ' Values are looked up by the column-name strings in Columns, not by the property
            ' name; for this property the string is "PK_Cargo".
            Return GetColumnValue(Of Integer)(Columns.Pk_Cargo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Cargo, value)
        End Set
    End Property
  
    <XmlAttribute("TipoCargo")> 
    Public Property TipoCargo As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoCargo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TipoCargo, value)
        End Set
    End Property
  
    ''' <summary>
    ''' Serialized as "CargoX", while Columns.CargoX makes the stored column "Cargo".
    ''' </summary>
    <XmlAttribute("CargoX")> 
    Public Property CargoX As String
        Get
            Return GetColumnValue(Of String)(Columns.CargoX)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CargoX, value)
        End Set
    End Property

    <XmlAttribute("NomeResponsavel")> 
    Public Property NomeResponsavel As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeResponsavel)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeResponsavel, value)
        End Set
    End Property

    <XmlAttribute("Sexo")> 
    Public Property Sexo As String
        Get
            Return GetColumnValue(Of String)(Columns.Sexo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Sexo, value)
        End Set
    End Property

    <XmlAttribute("Morada")> 
    Public Property Morada As String
        Get
            Return GetColumnValue(Of String)(Columns.Morada)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Morada, value)
        End Set
    End Property

    <XmlAttribute("CP1")> 
    Public Property CP1 As String
        Get
            Return GetColumnValue(Of String)(Columns.CP1)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CP1, value)
        End Set
    End Property

    <XmlAttribute("CP2")> 
    Public Property CP2 As String
        Get
            Return GetColumnValue(Of String)(Columns.CP2)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CP2, value)
        End Set
    End Property
  
    <XmlAttribute("Localidade")> 
    Public Property Localidade As String
        Get
            Return GetColumnValue(Of String)(Columns.Localidade)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Localidade, value)
        End Set
    End Property

    <XmlAttribute("Telefone1")> 
    Public Property Telefone1 As String
        Get
            Return GetColumnValue(Of String)(Columns.Telefone1)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Telefone1, value)
        End Set
    End Property

    <XmlAttribute("Telefone2")> 
    Public Property Telefone2 As String
        Get
            Return GetColumnValue(Of String)(Columns.Telefone2)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Telefone2, value)
        End Set
    End Property

    <XmlAttribute("Fax")> 
    Public Property Fax As String
        Get
            Return GetColumnValue(Of String)(Columns.Fax)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Fax, value)
        End Set
    End Property
  
    <XmlAttribute("Email")> 
    Public Property Email As String
        Get
            Return GetColumnValue(Of String)(Columns.Email)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Email, value)
        End Set
    End Property
  
    <XmlAttribute("CreatedOn")> 
    Public Property CreatedOn As DateTime
        Get
            Dim result As DateTime
            ' The value is read as Nullable so that a NULL column can be told apart from a stored
            ' date.
            Dim foo As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not foo.HasValue Then
                ' NULL reads as 1 January 1900. Through this property, a NULL column cannot be
                ' told from a stored 1900-01-01; use CreatedOnHasValue for that.
                result = New DateTime(1900, 1, 1)
            Else
                result = foo.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            ' The setter always stores a date and never NULL. Clearing the column goes through
            ' CreatedOnHasValue = False.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            ' True when the column holds a date, False when it is NULL.
            Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim foo As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            ' False clears the column to NULL. True writes 1900-01-01 only when the column is
            ' currently NULL, so an existing date is left unchanged.
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And foo Is Nothing Then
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
            ' Same NULL-to-1900-01-01 mapping as CreatedOn, with the same ambiguity; check
            ' ModifiedOnHasValue to tell the two apart.
            Dim result As DateTime
            Dim foo As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not foo.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = foo.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim foo As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            ' Same rules as CreatedOnHasValue: False stores NULL, and True fills 1900-01-01 only
            ' into a NULL column.
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And foo Is Nothing Then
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
#End Region
    
#Region "Foreign Keys" 
#End Region
    
#Region "ActiveRecord Methods"
    ''' <summary>
    ''' Inserts a new row from the arguments; the key is not an input because the database generates
    ''' it. CreatedOn and ModifiedOn are plain DateTime arguments, so both date columns are always
    ''' written with a value and never NULL.
    ''' </summary>
    Public Shared Sub Insert(ByVal varTipoCargo As String,ByVal varCargoX As String, ByVal varNomeResponsavel As String, ByVal varSexo As String, ByVal varMorada As String, ByVal varCP1 As String, ByVal varCP2 As String, ByVal varLocalidade As String,ByVal varTelefone1 As String,ByVal varTelefone2 As String,ByVal varFax As String,ByVal varEmail As String,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String)
        ' New() applies defaults and marks the record new, so the Save below inserts.
        Dim item As New Cargo()
        
        item.TipoCargo = varTipoCargo
        
        item.CargoX = varCargoX

        item.NomeResponsavel = varNomeResponsavel

        item.Sexo = varSexo

        item.Morada = varMorada

        item.CP1 = varCP1

        item.CP2 = varCP2
        
        item.Localidade = varLocalidade
        
        item.Telefone1 = varTelefone1
        
        item.Telefone2 = varTelefone2
        
        item.Fax = varFax
        
        item.Email = varEmail
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy

        ' Inside a web request, the request user's identity name is passed to Save. Outside one,
        ' the current thread principal's name is used.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes the arguments onto the row with key varPk_Cargo without reading it first, so every
    ''' column is set from an argument. Example: a CreatedOn that read back as 1900-01-01 from a
    ''' NULL column and is passed in unchanged is stored as that date, not as NULL.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Cargo As Integer, ByVal varTipoCargo As String, ByVal varCargoX As String, ByVal varNomeResponsavel As String, ByVal varSexo As String, ByVal varMorada As String, ByVal varCP1 As String, ByVal varCP2 As String, ByVal varLocalidade As String, ByVal varTelefone1 As String, ByVal varTelefone2 As String, ByVal varFax As String, ByVal varEmail As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        ' The record starts as new here, like in Insert; IsNew is cleared below before saving.
        Dim item As New Cargo()
        item.Pk_Cargo = varPk_Cargo

        item.TipoCargo = varTipoCargo

        item.CargoX = varCargoX

        item.NomeResponsavel = varNomeResponsavel

        item.Sexo = varSexo

        item.Morada = varMorada

        item.CP1 = varCP1

        item.CP2 = varCP2

        item.Localidade = varLocalidade

        item.Telefone1 = varTelefone1

        item.Telefone2 = varTelefone2

        item.Fax = varFax

        item.Email = varEmail

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' New() marked the record new. Clearing IsNew makes Save update the row with key
        ' varPk_Cargo instead of inserting another row.
        item.IsNew = false

        ' Same identity choice as in Insert: the request's user name when a web request is
        ' current, otherwise the thread principal's name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region
    
#Region "Typed Columns"
    ''' <summary>
    ''' The typed accessors index Schema.Columns by position, so they rely on the order of
    ''' Columns.Add in GetTableSchema: 0 is PK_Cargo and 16 is ModifiedBy. Adding a column earlier
    ''' in that method shifts every later index.
    ''' </summary>
    Public Shared ReadOnly Property Pk_CargoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property TipoCargoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    ''' <summary>
    ''' Index 2 is the column named "Cargo", the one behind the CargoX property.
    ''' </summary>
    Public Shared ReadOnly Property CargoXColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NomeResponsavelColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property SexoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property MoradaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CP1Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CP2Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property LocalidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property Telefone1Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property Telefone2Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property FaxColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property EmailColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 13 and 15 are the two nullable DateTime audit columns.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property
#End Region
    
#Region "Columns Struct"
    ''' <summary>
    ''' Shared column-name strings used by every property getter and setter. Changing one changes
    ''' which table column that property reads and writes.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, which this field
        ''' provides; nothing here reads it.
        ''' </summary>
        dim  x as integer
        Public Shared Pk_Cargo As String = "PK_Cargo"
        Public Shared TipoCargo As String = "TipoCargo"
        ''' <summary>
        ''' The property is CargoX but the table column is "Cargo", matching the schema and the
        ''' serialized name rules above.
        ''' </summary>
        Public Shared CargoX As String = "Cargo"
        Public Shared NomeResponsavel As String = "NomeResponsavel"
        Public Shared Sexo As String = "Sexo"
        Public Shared Morada As String = "Morada"
        Public Shared CP1 As String = "CP1"
        Public Shared CP2 As String = "CP2"
        Public Shared Localidade As String = "Localidade"
        Public Shared Telefone1 As String = "Telefone1"
        Public Shared Telefone2 As String = "Telefone2"
        Public Shared Fax As String = "Fax"
        Public Shared Email As String = "Email"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
#End Region
    
End Class
End Namespace
