' Maps rows of the dbo.ExpMinFinancasSuplementos table onto a SubSonic ActiveRecord, so one
' instance holds one row and reads or writes its columns by name. Every constructor first builds
' the table schema once per type and registers it with the "SubSonicProviderGalmelioPessoal"
' provider, then marks the record new or loads it by key or by one column. Typed properties read
' and write column values through the inherited GetColumnValue and SetColumnValue, using the names
' kept in the Columns structure. Nullable numeric and date columns also get a companion HasValue
' flag, because their typed getters turn NULL into 0 or 1 January 1900. The shared Insert and
' Update methods serve data-bound callers by filling a fresh record and saving it under the
' current user's name.
#Region "Imports"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports InovarMais.Avaliacoes
Imports i9.Services
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
#End Region


' ReSharper disable once CheckNamespace
Namespace LorroTix.DALPESSOAL
    
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the ExpMinFinancasSuplementos table.
    ''' </summary>
    <Serializable()> _
    Public Class ExpMinFinancasSuplemento
        Inherits ActiveRecord(Of ExpMinFinancasSuplemento)
        
        #Region ".ctors and Default Settings"
        
        ''' <summary>
        ''' Builds a blank record: the schema must exist before SetDefaults and MarkNew run, and
        ''' MarkNew makes a later Save issue an INSERT.
        ''' </summary>
        Public Sub New()
          SetSQLProps
          InitSetDefaults
          MarkNew
        End Sub
        
        ''' <summary>
        ''' Alternative blank record that applies the base class's forced defaults only when asked;
        ''' with False neither SetDefaults nor ForceDefaults runs, so columns start unset.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
          SetSQLProps
          If useDatabaseDefaults Then
             ForceDefaults
          End If
          MarkNew
        End Sub
        
        ''' <summary>
        ''' Wrapper that lets the constructors apply the base class defaults through a single call.
        ''' </summary>
        Private Sub InitSetDefaults()
          SetDefaults
        End Sub
        
        ''' <summary>
        ''' Loads the row whose primary key equals keyID; defaults are applied first and then
        ''' overwritten by whatever the load reads.
        ''' </summary>
        Public Sub New(keyID As Object)
          SetSQLProps
          InitSetDefaults
          LoadByKey(keyID)
        End Sub
        
        ''' <summary>
        ''' Loads by matching one column against a value, e.g. New
        ''' ExpMinFinancasSuplemento("Processo", 42) takes a row whose Processo is 42.
        ''' </summary>
        Public Sub New(columnName As String, columnValue As Object)
          SetSQLProps
          InitSetDefaults
          LoadByParam(columnName,columnValue)
        End Sub
        
        ''' <summary>
        ''' Shared entry point the constructors and the Schema property use to make sure the table
        ''' schema is built before any column access.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
          GetTableSchema()
        End Sub
        
        ''' <summary>
        ''' Lazily builds the schema on first use, so shared members such as CreateQuery and the
        ''' typed column properties work without constructing a record first.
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
        ''' Runs once per type: IsSchemaInitialized guards the body, so later constructors reuse the
        ''' same column list instead of rebuilding it.
        ''' </summary>
        Private Shared Sub GetTableSchema()
          If Not IsSchemaInitialized Then
          'Schema declaration
          Dim schema As New TableSchema.Table("ExpMinFinancasSuplementos", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
          ' Columns are added in a fixed order, and the typed column properties further down read
          ' them by position, so adding or reordering a column here means renumbering those
          ' indexes.
          schema.Columns = New TableSchema.TableColumnCollection()
          schema.SchemaName = "dbo"
          ' Identity key: AutoIncrement tells the framework the database supplies the value on
          ' insert.
          Dim colvarPkExpMinFinancasSuplementos As New TableSchema.TableColumn(schema)
          colvarPkExpMinFinancasSuplementos.ColumnName = "PK_ExpMinFinancasSuplementos"
          colvarPkExpMinFinancasSuplementos.DataType = DbType.Int32
          colvarPkExpMinFinancasSuplementos.MaxLength = 0
          colvarPkExpMinFinancasSuplementos.AutoIncrement = True
          colvarPkExpMinFinancasSuplementos.IsNullable = False
          colvarPkExpMinFinancasSuplementos.IsPrimaryKey = True
          colvarPkExpMinFinancasSuplementos.IsForeignKey = False
          colvarPkExpMinFinancasSuplementos.IsReadOnly = False
          schema.Columns.Add(colvarPkExpMinFinancasSuplementos)
          
          ' Although named like a reference, this column is declared with IsForeignKey False, so
          ' the framework treats it as a plain nullable integer.
          Dim colvarFkExpMinFinancas As New TableSchema.TableColumn(schema)
          colvarFkExpMinFinancas.ColumnName = "FK_ExpMinFinancas"
          colvarFkExpMinFinancas.DataType = DbType.Int32
          colvarFkExpMinFinancas.MaxLength = 0
          colvarFkExpMinFinancas.AutoIncrement = False
          colvarFkExpMinFinancas.IsNullable = True
          colvarFkExpMinFinancas.IsPrimaryKey = False
          colvarFkExpMinFinancas.IsForeignKey = False
          colvarFkExpMinFinancas.IsReadOnly = False
          schema.Columns.Add(colvarFkExpMinFinancas)
          
          Dim colvarFkPessoal As New TableSchema.TableColumn(schema)
          colvarFkPessoal.ColumnName = "FK_Pessoal"
          colvarFkPessoal.DataType = DbType.Int32
          colvarFkPessoal.MaxLength = 0
          colvarFkPessoal.AutoIncrement = False
          colvarFkPessoal.IsNullable = True
          colvarFkPessoal.IsPrimaryKey = False
          colvarFkPessoal.IsForeignKey = False
          colvarFkPessoal.IsReadOnly = False
          schema.Columns.Add(colvarFkPessoal)
          
          Dim colvarProcesso As New TableSchema.TableColumn(schema)
          colvarProcesso.ColumnName = "Processo"
          colvarProcesso.DataType = DbType.Int32
          colvarProcesso.MaxLength = 0
          colvarProcesso.AutoIncrement = False
          colvarProcesso.IsNullable = True
          colvarProcesso.IsPrimaryKey = False
          colvarProcesso.IsForeignKey = False
          colvarProcesso.IsReadOnly = False
          schema.Columns.Add(colvarProcesso)
          
          ' AnsiString with MaxLength 255 describes a non-Unicode text column limited to 255
          ' characters.
          Dim colvarNome As New TableSchema.TableColumn(schema)
          colvarNome.ColumnName = "Nome"
          colvarNome.DataType = DbType.AnsiString
          colvarNome.MaxLength = 255
          colvarNome.AutoIncrement = False
          colvarNome.IsNullable = True
          colvarNome.IsPrimaryKey = False
          colvarNome.IsForeignKey = False
          colvarNome.IsReadOnly = False
          schema.Columns.Add(colvarNome)
          
          Dim colvarFrequencia As New TableSchema.TableColumn(schema)
          colvarFrequencia.ColumnName = "Frequencia"
          colvarFrequencia.DataType = DbType.Int32
          colvarFrequencia.MaxLength = 0
          colvarFrequencia.AutoIncrement = False
          colvarFrequencia.IsNullable = True
          colvarFrequencia.IsPrimaryKey = False
          colvarFrequencia.IsForeignKey = False
          colvarFrequencia.IsReadOnly = False
          schema.Columns.Add(colvarFrequencia)
          
          Dim colvarDesignacao As New TableSchema.TableColumn(schema)
          colvarDesignacao.ColumnName = "Designacao"
          colvarDesignacao.DataType = DbType.AnsiString
          colvarDesignacao.MaxLength = 255
          colvarDesignacao.AutoIncrement = False
          colvarDesignacao.IsNullable = True
          colvarDesignacao.IsPrimaryKey = False
          colvarDesignacao.IsForeignKey = False
          colvarDesignacao.IsReadOnly = False
          schema.Columns.Add(colvarDesignacao)
          
          ' Stored as a double, so amounts use binary floating point rather than a decimal type.
          Dim colvarMontante As New TableSchema.TableColumn(schema)
          colvarMontante.ColumnName = "Montante"
          colvarMontante.DataType = DbType.Double
          colvarMontante.MaxLength = 0
          colvarMontante.AutoIncrement = False
          colvarMontante.IsNullable = True
          colvarMontante.IsPrimaryKey = False
          colvarMontante.IsForeignKey = False
          colvarMontante.IsReadOnly = False
          schema.Columns.Add(colvarMontante)
          
          Dim colvarTipoMontante As New TableSchema.TableColumn(schema)
          colvarTipoMontante.ColumnName = "TipoMontante"
          colvarTipoMontante.DataType = DbType.AnsiString
          colvarTipoMontante.MaxLength = 50
          colvarTipoMontante.AutoIncrement = False
          colvarTipoMontante.IsNullable = True
          colvarTipoMontante.IsPrimaryKey = False
          colvarTipoMontante.IsForeignKey = False
          colvarTipoMontante.IsReadOnly = False
          schema.Columns.Add(colvarTipoMontante)
          
          ' The audit columns that follow are nullable like every other non-key column; their
          ' typed getters substitute 1 January 1900 for NULL dates.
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
          
          Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
          colvarCreatedBy.ColumnName = "CreatedBy"
          colvarCreatedBy.DataType = DbType.AnsiString
          colvarCreatedBy.MaxLength = 250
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
          colvarModifiedBy.MaxLength = 250
          colvarModifiedBy.AutoIncrement = False
          colvarModifiedBy.IsNullable = True
          colvarModifiedBy.IsPrimaryKey = False
          colvarModifiedBy.IsForeignKey = False
          colvarModifiedBy.IsReadOnly = False
          schema.Columns.Add(colvarModifiedBy)
          
          Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
          colvarDeletedOn.ColumnName = "DeletedOn"
          colvarDeletedOn.DataType = DbType.DateTime
          colvarDeletedOn.MaxLength = 0
          colvarDeletedOn.AutoIncrement = False
          colvarDeletedOn.IsNullable = True
          colvarDeletedOn.IsPrimaryKey = False
          colvarDeletedOn.IsForeignKey = False
          colvarDeletedOn.IsReadOnly = False
          schema.Columns.Add(colvarDeletedOn)
          
          Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
          colvarDeletedBy.ColumnName = "DeletedBy"
          colvarDeletedBy.DataType = DbType.AnsiString
          colvarDeletedBy.MaxLength = 250
          colvarDeletedBy.AutoIncrement = False
          colvarDeletedBy.IsNullable = True
          colvarDeletedBy.IsPrimaryKey = False
          colvarDeletedBy.IsForeignKey = False
          colvarDeletedBy.IsReadOnly = False
          schema.Columns.Add(colvarDeletedBy)
          
          ' BaseSchema must be set here, since the Schema property returns it and would otherwise
          ' build the schema again on each call.
          BaseSchema = schema
          ' add this schema to the provider
          '  so we can query it later
          DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("ExpMinFinancasSuplementos",schema)
          End If
        End Sub
        
        ''' <summary>
        ''' Starts a SubSonic Query against this table's schema; reading Schema first ensures the
        ''' schema exists.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
          Return New Query(Schema)
        End Function
        #End Region
        
        #Region "Props"
        
        ''' <summary>
        ''' The key is non-nullable, so the getter reads it as a plain Integer with no HasValue
        ''' companion.
        ''' </summary>
        <XmlAttribute("Pk_ExpMinFinancasSuplementos")>
        Public Property Pk_ExpMinFinancasSuplementos As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_ExpMinFinancasSuplementos)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_ExpMinFinancasSuplementos, value)
            End Set
        End Property 
          
        <XmlAttribute("Fk_ExpMinFinancas")>
        Public Property Fk_ExpMinFinancas As Int32
            Get
                ' NULL in the database reads back as 0, e.g. a row whose FK_ExpMinFinancas is NULL
                ' reports 0 here and False from Fk_ExpMinFinancasHasValue.
                Dim data = GetColumnValue(Of Int32?)(Columns.Fk_ExpMinFinancas)
                Return If(data.HasValue, data.Value, New Int32())
            End Get
            Set(value As Int32)
                SetColumnValue(Columns.Fk_ExpMinFinancas, value)
            End Set
        End Property
        ''' <summary>
        ''' Separates a stored 0 from NULL, and is excluded from XML so only the typed value is
        ''' serialized.
        ''' </summary>
        <XmlIgnore>
        Public Property Fk_ExpMinFinancasHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Int32?)(Columns.Fk_ExpMinFinancas) Is Nothing
            End Get
            Set(value as Boolean)
                Dim data = GetColumnValue(Of Int32?)(Columns.Fk_ExpMinFinancas)
                ' False writes NULL; True writes 0 only when the column is NULL, so a value
                ' already present is kept, e.g. 17 stays 17.
                If Not value Then
                   SetColumnValue(Columns.Fk_ExpMinFinancas, Nothing)
                ElseIf value And Not data.HasValue
                   SetColumnValue(Columns.Fk_ExpMinFinancas, New Int32())
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same nullable pattern as above: NULL reads as 0, and assigning any value through the
        ''' setter always stores a non-null number.
        ''' </summary>
        <XmlAttribute("Fk_Pessoal")>
        Public Property Fk_Pessoal As Int32
            Get
                Dim data = GetColumnValue(Of Int32?)(Columns.Fk_Pessoal)
                Return If(data.HasValue, data.Value, New Int32())
            End Get
            Set(value As Int32)
                SetColumnValue(Columns.Fk_Pessoal, value)
            End Set
        End Property
        <XmlIgnore>
        Public Property Fk_PessoalHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Int32?)(Columns.Fk_Pessoal) Is Nothing
            End Get
            Set(value as Boolean)
                Dim data = GetColumnValue(Of Int32?)(Columns.Fk_Pessoal)
                If Not value Then
                   SetColumnValue(Columns.Fk_Pessoal, Nothing)
                ElseIf value And Not data.HasValue
                   SetColumnValue(Columns.Fk_Pessoal, New Int32())
                End If
            End Set
        End Property
        ''' <summary>
        ''' Nullable integer with the same NULL-as-0 reading; check ProcessoHasValue to tell a
        ''' missing value from a real 0.
        ''' </summary>
        <XmlAttribute("Processo")>
        Public Property Processo As Int32
            Get
                Dim data = GetColumnValue(Of Int32?)(Columns.Processo)
                Return If(data.HasValue, data.Value, New Int32())
            End Get
            Set(value As Int32)
                SetColumnValue(Columns.Processo, value)
            End Set
        End Property
        <XmlIgnore>
        Public Property ProcessoHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Int32?)(Columns.Processo) Is Nothing
            End Get
            Set(value as Boolean)
                Dim data = GetColumnValue(Of Int32?)(Columns.Processo)
                If Not value Then
                   SetColumnValue(Columns.Processo, Nothing)
                ElseIf value And Not data.HasValue
                   SetColumnValue(Columns.Processo, New Int32())
                End If
            End Set
        End Property
        ''' <summary>
        ''' Text columns pass values straight through, so NULL comes back as Nothing and needs no
        ''' HasValue flag.
        ''' </summary>
        <XmlAttribute("Nome")>
        Public Property Nome As [String]
            Get
                Return GetColumnValue(Of [String])(Columns.Nome)
            End Get
            Set(value As [String])
                SetColumnValue(Columns.Nome, value)
            End Set
        End Property 
          
        ''' <summary>
        ''' Nullable integer: NULL reads as 0, and FrequenciaHasValue tells whether a value is
        ''' really stored.
        ''' </summary>
        <XmlAttribute("Frequencia")>
        Public Property Frequencia As Int32
            Get
                Dim data = GetColumnValue(Of Int32?)(Columns.Frequencia)
                Return If(data.HasValue, data.Value, New Int32())
            End Get
            Set(value As Int32)
                SetColumnValue(Columns.Frequencia, value)
            End Set
        End Property
        <XmlIgnore>
        Public Property FrequenciaHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Int32?)(Columns.Frequencia) Is Nothing
            End Get
            Set(value as Boolean)
                Dim data = GetColumnValue(Of Int32?)(Columns.Frequencia)
                If Not value Then
                   SetColumnValue(Columns.Frequencia, Nothing)
                ElseIf value And Not data.HasValue
                   SetColumnValue(Columns.Frequencia, New Int32())
                End If
            End Set
        End Property
        <XmlAttribute("Designacao")>
        Public Property Designacao As [String]
            Get
                Return GetColumnValue(Of [String])(Columns.Designacao)
            End Get
            Set(value As [String])
                SetColumnValue(Columns.Designacao, value)
            End Set
        End Property 
          
        ''' <summary>
        ''' A NULL amount reads as 0.0, which looks the same as a stored zero unless
        ''' MontanteHasValue is checked.
        ''' </summary>
        <XmlAttribute("Montante")>
        Public Property Montante As Double
            Get
                Dim data = GetColumnValue(Of Double?)(Columns.Montante)
                Return If(data.HasValue, data.Value, New Double())
            End Get
            Set(value As Double)
                SetColumnValue(Columns.Montante, value)
            End Set
        End Property
        <XmlIgnore>
        Public Property MontanteHasValue As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.Montante) Is Nothing
            End Get
            Set(value as Boolean)
                Dim data = GetColumnValue(Of Double?)(Columns.Montante)
                If Not value Then
                   SetColumnValue(Columns.Montante, Nothing)
                ElseIf value And Not data.HasValue
                   ' Setting the flag to True on a NULL amount stores 0 so the column becomes
                   ' non-null.
                   SetColumnValue(Columns.Montante, 0)
                End If
            End Set
        End Property
        <XmlAttribute("TipoMontante")>
        Public Property TipoMontante As [String]
            Get
                Return GetColumnValue(Of [String])(Columns.TipoMontante)
            End Get
            Set(value As [String])
                SetColumnValue(Columns.TipoMontante, value)
            End Set
        End Property 
          
        ''' <summary>
        ''' A NULL date reads as 1 January 1900 rather than DateTime.MinValue, so callers comparing
        ''' against that date are really testing for NULL.
        ''' </summary>
        <XmlAttribute("CreatedOn")>
        Public Property CreatedOn As DateTime
            Get
                Dim data = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                Return If(data.HasValue, data.Value, New DateTime(1900, 1, 1))
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        <XmlIgnore>
        Public Property CreatedOnHasValue As Boolean
            Get
                Return Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
            End Get
            Set(value as Boolean)
                Dim data = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                   SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not data.HasValue
                   ' Turning the flag on for a NULL date stores 1 January 1900, the same value the
                   ' getter reports for NULL.
                   SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        <XmlAttribute("CreatedBy")>
        Public Property CreatedBy As [String]
            Get
                Return GetColumnValue(Of [String])(Columns.CreatedBy)
            End Get
            Set(value As [String])
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property 
          
        ''' <summary>
        ''' Same NULL-as-1900 rule as CreatedOn; ModifiedOnHasValue distinguishes a real date from
        ''' the substitute.
        ''' </summary>
        <XmlAttribute("ModifiedOn")>
        Public Property ModifiedOn As DateTime
            Get
                Dim data = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                Return If(data.HasValue, data.Value, New DateTime(1900, 1, 1))
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore>
        Public Property ModifiedOnHasValue As Boolean
            Get
                Return Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
            End Get
            Set(value as Boolean)
                Dim data = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                   SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not data.HasValue
                   SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        <XmlAttribute("ModifiedBy")>
        Public Property ModifiedBy As [String]
            Get
                Return GetColumnValue(Of [String])(Columns.ModifiedBy)
            End Get
            Set(value As [String])
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property 
          
        ''' <summary>
        ''' Same date pattern; a stored 1 January 1900 and a NULL both read the same here, and only
        ''' DeletedOnHasValue tells them apart.
        ''' </summary>
        <XmlAttribute("DeletedOn")>
        Public Property DeletedOn As DateTime
            Get
                Dim data = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                Return If(data.HasValue, data.Value, New DateTime(1900, 1, 1))
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property
        <XmlIgnore>
        Public Property DeletedOnHasValue As Boolean
            Get
                Return Not GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing
            End Get
            Set(value as Boolean)
                Dim data = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                If Not value Then
                   SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And Not data.HasValue
                   SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        <XmlAttribute("DeletedBy")>
        Public Property DeletedBy As [String]
            Get
                Return GetColumnValue(Of [String])(Columns.DeletedBy)
            End Get
            Set(value As [String])
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property 
        #End Region
        
        #Region "ObjectDataSource support"
        
        ''' <summary>
        ''' Creates and saves a new row from individual arguments. Every argument goes through a
        ''' typed setter, so no column ends up NULL; passing 0 stores 0, and a NULL can only come
        ''' from a string argument of Nothing.
        ''' </summary>
        Public Shared Sub Insert(varFk_ExpMinFinancas As Integer, varFk_Pessoal As Integer, varProcesso As Integer, varNome As String, varFrequencia As Integer, varDesignacao As String, varMontante As Double, varTipoMontante As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
            Dim item As New ExpMinFinancasSuplemento()
            item.Fk_ExpMinFinancas = varFk_ExpMinFinancas
            item.Fk_Pessoal = varFk_Pessoal
            item.Processo = varProcesso
            item.Nome = varNome
            item.Frequencia = varFrequencia
            item.Designacao = varDesignacao
            item.Montante = varMontante
            item.TipoMontante = varTipoMontante
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy
            ' Saves under the web request's user name when running inside an HTTP request,
            ' otherwise under the current thread principal's name.
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        
        ''' <summary>
        ''' Writes all columns of the row identified by varPk_ExpMinFinancasSuplementos without
        ''' loading it first, so every column is overwritten with the arguments, including the audit
        ''' fields passed in.
        ''' </summary>
        Public Shared Sub Update(varPk_ExpMinFinancasSuplementos As Integer, varFk_ExpMinFinancas As Integer, varFk_Pessoal As Integer, varProcesso As Integer, varNome As String, varFrequencia As Integer, varDesignacao As String, varMontante As Double, varTipoMontante As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
            Dim item As New ExpMinFinancasSuplemento()
            item.Pk_ExpMinFinancasSuplementos = varPk_ExpMinFinancasSuplementos
            item.Fk_ExpMinFinancas = varFk_ExpMinFinancas
            item.Fk_Pessoal = varFk_Pessoal
            item.Processo = varProcesso
            item.Nome = varNome
            item.Frequencia = varFrequencia
            item.Designacao = varDesignacao
            item.Montante = varMontante
            item.TipoMontante = varTipoMontante
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy
            ' Clearing IsNew makes Save issue an UPDATE keyed on the primary key instead of an
            ' INSERT that would create a new identity.
            item.IsNew = False
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        #End Region
        
        #Region "Typed Columns"
        
        ''' <summary>
        ''' Each typed column property returns a schema column by position, which is valid only
        ''' while the order of Columns.Add calls in GetTableSchema stays the same.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ExpMinFinancasSuplementosColumn() As TableSchema.TableColumn
            Get
                ' Index 0 is the first column added, the identity key.
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_ExpMinFinancasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProcessoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        Public Shared ReadOnly Property FrequenciaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        Public Shared ReadOnly Property MontanteColumn() As TableSchema.TableColumn
            Get
                ' Index 7 is the eighth column added, Montante.
                Return Schema.Columns(7)
            End Get
        End Property
        
        Public Shared ReadOnly Property TipoMontanteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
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
                Return Schema.Columns(12)
            End Get
        End Property
        
        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                ' Index 14 is the last of the fifteen columns added.
                Return Schema.Columns(14)
            End Get
        End Property
        #End Region
        
        #Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names used by every property getter and setter; each string
        ''' must match a ColumnName given in GetTableSchema, or column lookups miss.
        ''' </summary>
        Public Structure Columns
           ''' <summary>
           ''' A Visual Basic structure must declare at least one instance member, which this field
           ''' provides; the column names themselves are shared.
           ''' </summary>
           Dim x As Integer
           ''' <summary>
           ''' Uses the database's upper-case PK/FK spelling even though the property name differs
           ''' in case.
           ''' </summary>
           Public Shared Pk_ExpMinFinancasSuplementos As String = "PK_ExpMinFinancasSuplementos"
           Public Shared Fk_ExpMinFinancas As String = "FK_ExpMinFinancas"
           Public Shared Fk_Pessoal As String = "FK_Pessoal"
           Public Shared Processo As String = "Processo"
           Public Shared Nome As String = "Nome"
           Public Shared Frequencia As String = "Frequencia"
           Public Shared Designacao As String = "Designacao"
           Public Shared Montante As String = "Montante"
           Public Shared TipoMontante As String = "TipoMontante"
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
