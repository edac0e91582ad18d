Imports System
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.TORMERIO
''' <summary>
''' ActiveRecord for one row of dbo.D_Escola on the SubSonicProviderIdentificacao provider. Each
''' nullable Integer, DateTime and Boolean column is exposed as a plain value plus a paired
''' ...HasValue property. Reading NULL gives 0, 1 Jan 1900 or False, so only the HasValue property
''' tells a NULL from a stored placeholder.
''' </summary>
<Serializable()> _
Public Class Escola
    Inherits ActiveRecord(Of Escola)
    
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Blank record for inserting. SetSQLProps comes first so the column list exists before
    ''' SetDefaults and MarkNew work on the record. MarkNew last makes Save insert.
    ''' </summary>
    Public Sub New()
        ' Builds or reuses the one shared column list before anything on this instance reads or
        ' writes a column. SetDefaults and every property getter and setter work by column name
        ' against that list, so SetSQLProps comes first in each constructor.
        SetSQLProps
        ' Goes through the private wrapper that the keyed and by-column constructors also use.
        ' New(useDatabaseDefaults) is the one constructor that skips this call.
        InitSetDefaults
        ' Nothing later in this constructor changes the new-record state, including any value
        ' SetDefaults put in place. Update clears that state again with IsNew = False when it
        ' needs an update instead of an insert.
        MarkNew()
    End Sub
    
    
    ''' <summary>
    ''' With useDatabaseDefaults = False neither SetDefaults nor ForceDefaults runs, so no defaults
    ''' are applied at all. With True, ForceDefaults takes the place of SetDefaults. In both cases
    ''' the record is marked new, so Save inserts.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' Same schema step as the default constructor, placed so that the column list exists
        ' before ForceDefaults or MarkNew touches the record.
        SetSQLProps
        ' There is no Else branch. With False, control goes straight from here to MarkNew, and the
        ' record keeps whatever the base class gave it on creation.
        If useDatabaseDefaults = True Then
            ' An ActiveRecord base-class call. In this class the useDatabaseDefaults flag is the
            ' only route to it, since no other constructor or method here calls ForceDefaults.
            ForceDefaults()
        End If
        ' Runs on both branches of the If, so an instance made this way is always new. Its Save
        ' inserts a row, and the database assigns PK_Escola.
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Private, so only this class's constructors can reach it. It holds a single call so that the
    ''' three defaulting constructors share one call site.
    ''' </summary>
    Private Sub InitSetDefaults()
        ' SetDefaults comes from the ActiveRecord base. This class adds nothing before or after
        ' it.
        SetDefaults
    End Sub
    
    ''' <summary>
    ''' Loads one row by PK_Escola. SetDefaults runs before LoadByKey, so loaded values come after
    ''' the defaults. This constructor does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        ' The schema has to be registered before LoadByKey, which reads this table's definition to
        ' find the key column to match on.
        SetSQLProps
        ' Same wrapper as the default constructor, so a keyed instance and a blank one start from
        ' identical defaults. The two paths differ only at the load step below.
        InitSetDefaults
        ' keyID is matched against PK_Escola, the one column GetTableSchema flags IsPrimaryKey =
        ' true. Because the parameter is Object, the caller supplies a value comparable with that
        ' Int32 column. For example, 42 selects the row whose PK_Escola is 42.
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads by any single column. Pass a name from the Columns structure, which uses the database
    ''' spelling (e.g. "FK_DRE"), not the property name Fk_Dre.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        ' Schema first, as in every constructor, so LoadByParam works against this table's
        ' registered definition.
        SetSQLProps
        ' Defaults are applied before the load here as well, in the same order as the keyed
        ' constructor.
        InitSetDefaults
        ' columnValue should suit the DbType the named column has in GetTableSchema: an Integer
        ' for "FK_CAE", a String for "NIF", a DateTime for "DataPortaria". Like the keyed
        ' constructor, this one does not call MarkNew.
        LoadByParam(columnName, columnValue)
    End Sub
    
    ''' <summary>
    ''' Shared because Schema and the typed column accessors need it without an instance.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' The only way into GetTableSchema, which is Private. Schema and all four constructors
        ' reach the table definition through this one call.
        GetTableSchema()
    End Sub
#End Region
    
#Region "Schema Accessor"
    
    ''' <summary>
    ''' Entry point for the table definition. Touching Schema, CreateQuery or any ...Column accessor
    ''' builds it even when no Escola has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema stays Nothing until GetTableSchema finishes, so this is also the
            ' first-use path for purely static callers.
            If BaseSchema Is Nothing Then
                ' After this call BaseSchema refers to the list GetTableSchema has just built, so
                ' the Return below hands out a filled table definition.
                SetSQLProps()
            End If
            ' Every Escola instance and every static caller receives this same shared table
            ' object. Nothing in this getter copies it, so a change made through one reference is
            ' visible through all.
            Return BaseSchema
        End Get
    End Property
    ''' <summary>
    ''' Builds the column list once per provider registration. Typed Columns reads Schema.Columns by
    ''' position, so the order of the Columns.Add calls below is part of the contract. Inserting,
    ''' removing or reordering a column here shifts every later index and points those accessors at
    ''' a different column with no error.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' Every constructor passes through here. The check keeps construction from rebuilding and
        ' re-registering the column list on each new instance.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("D_Escola", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            ' Starts empty. Each Columns.Add below appends, so the first Add becomes index 0 and
            ' the last one, ValidadeDocIdent, becomes index 57.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            ' Records the owning schema dbo alongside the table name D_Escola passed to the Table
            ' constructor above.
            schemaTable.SchemaName = "dbo"
            'columns
            
            Dim colvarPkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' Database spelling with an upper-case PK. Columns.Pk_Escola holds this same
                ' string, and that field is what the property getter and setter pass to the base
                ' class.
                colvarPkEscola.ColumnName = "PK_Escola"
                ' Int32 matches the Integer type of the Pk_Escola property and of the varPk_Escola
                ' parameter of Update.
                colvarPkEscola.DataType = DbType.Int32
                ' MaxLength 0 marks a non-string column; only the AnsiString columns carry a
                ' length.
                colvarPkEscola.MaxLength = 0
                ' Identity column filled by the database. That is why Insert takes no key
                ' parameter and why the Pk_Escola getter reads a plain Integer rather than a
                ' Nullable.
                colvarPkEscola.AutoIncrement = true
                ' The only column in the table declared not nullable. Every other column below
                ' sets IsNullable = true, and each of the non-text ones gets a HasValue property
                ' as a result.
                colvarPkEscola.IsNullable = false
                ' The single primary key. LoadByKey in the keyed constructor matches on it, and
                ' Update relies on it to pick the row that Save overwrites.
                colvarPkEscola.IsPrimaryKey = true
                ' Set to false here and on every other column in the table, so nothing in this
                ' definition links D_Escola to another table.
                colvarPkEscola.IsForeignKey = false
                ' No column in this table is declared read-only, not even this identity column.
                colvarPkEscola.IsReadOnly = false
                
            ' First Add, so this column is index 0, which Pk_EscolaColumn returns.
            schemaTable.Columns.Add(colvarPkEscola)
                
            ' Index 1. The Fk_EscolaMISI and Fk_EscolaMISIHasValue properties both read and write
            ' this column.
            Dim colvarFkEscolaMISI As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' The column name uses an upper-case FK, while the property uses Fk_.
                ' Columns.Fk_EscolaMISI maps one to the other.
                colvarFkEscolaMISI.ColumnName = "FK_EscolaMISI"
                colvarFkEscolaMISI.DataType = DbType.Int32
                colvarFkEscolaMISI.MaxLength = 0
                colvarFkEscolaMISI.AutoIncrement = false
                ' Nullable, which is why the property exposes a plain Integer plus a separate
                ' HasValue flag rather than a Nullable(Of Integer).
                colvarFkEscolaMISI.IsNullable = true
                colvarFkEscolaMISI.IsPrimaryKey = false
                ' Although named FK_, this and every other FK_ column is declared with
                ' IsForeignKey = false. The schema here therefore records no relation to another
                ' table for any of them.
                colvarFkEscolaMISI.IsForeignKey = false
                colvarFkEscolaMISI.IsReadOnly = false
                
            ' Second Add, so Fk_EscolaMISIColumn must read index 1.
            schemaTable.Columns.Add(colvarFkEscolaMISI)
                
            ' Index 2, the first of the text columns. CodigoEscolaColumn returns it.
            Dim colvarCodigoEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCodigoEscola.ColumnName = "CodigoEscola"
                ' AnsiString is a non-Unicode type, so this and the other text columns cannot hold
                ' characters outside the database code page.
                colvarCodigoEscola.DataType = DbType.AnsiString
                ' Fifty characters. The CodigoEscola setter passes its string through unchanged,
                ' so this class never trims a value to fit this width.
                colvarCodigoEscola.MaxLength = 50
                colvarCodigoEscola.AutoIncrement = false
                colvarCodigoEscola.IsNullable = true
                colvarCodigoEscola.IsPrimaryKey = false
                colvarCodigoEscola.IsForeignKey = false
                colvarCodigoEscola.IsReadOnly = false
                
            ' Third Add, index 2.
            schemaTable.Columns.Add(colvarCodigoEscola)
                
            ' Index 3.
            Dim colvarNomeEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNomeEscola.ColumnName = "NomeEscola"
                colvarNomeEscola.DataType = DbType.AnsiString
                ' 255 characters. Morada, ObsPortaria, NomeOrgaoGestao, NomeServicosAdm,
                ' NomeImpressao, LocalidadeImpressao and CodigoMunicipio use the same width.
                colvarNomeEscola.MaxLength = 255
                colvarNomeEscola.AutoIncrement = false
                colvarNomeEscola.IsNullable = true
                colvarNomeEscola.IsPrimaryKey = false
                colvarNomeEscola.IsForeignKey = false
                colvarNomeEscola.IsReadOnly = false
                
            ' Fourth Add, index 3, read by NomeEscolaColumn.
            schemaTable.Columns.Add(colvarNomeEscola)
                
            ' Index 4. A text column, so the CodCliente property is a String with no HasValue
            ' pair.
            Dim colvarCodCliente As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCodCliente.ColumnName = "CodCliente"
                colvarCodCliente.DataType = DbType.AnsiString
                colvarCodCliente.MaxLength = 50
                colvarCodCliente.AutoIncrement = false
                colvarCodCliente.IsNullable = true
                colvarCodCliente.IsPrimaryKey = false
                colvarCodCliente.IsForeignKey = false
                colvarCodCliente.IsReadOnly = false
                
            ' Index 4, read by CodClienteColumn.
            schemaTable.Columns.Add(colvarCodCliente)
                
            ' Index 5. The whole name is upper case, while FK_Distrito and FK_Concelho keep mixed
            ' case after the prefix. FK_CAE, next, follows the all-caps form.
            Dim colvarFkDre As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkDre.ColumnName = "FK_DRE"
                ' Int32. The Fk_Dre getter reads it as Nullable(Of Integer) and turns a NULL into
                ' 0.
                colvarFkDre.DataType = DbType.Int32
                colvarFkDre.MaxLength = 0
                colvarFkDre.AutoIncrement = false
                colvarFkDre.IsNullable = true
                colvarFkDre.IsPrimaryKey = false
                colvarFkDre.IsForeignKey = false
                colvarFkDre.IsReadOnly = false
                
            ' Index 5. Fk_DreColumn depends on this Add staying sixth.
            schemaTable.Columns.Add(colvarFkDre)
                
            ' Index 6, all caps like FK_DRE.
            Dim colvarFkCae As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkCae.ColumnName = "FK_CAE"
                colvarFkCae.DataType = DbType.Int32
                colvarFkCae.MaxLength = 0
                colvarFkCae.AutoIncrement = false
                colvarFkCae.IsNullable = true
                colvarFkCae.IsPrimaryKey = false
                colvarFkCae.IsForeignKey = false
                colvarFkCae.IsReadOnly = false
                
            ' Index 6, read by Fk_CaeColumn.
            schemaTable.Columns.Add(colvarFkCae)
                
            ' Index 7. Morada2 at index 40 is a second address column with a slightly shorter
            ' width.
            Dim colvarMorada As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarMorada.ColumnName = "Morada"
                colvarMorada.DataType = DbType.AnsiString
                colvarMorada.MaxLength = 255
                colvarMorada.AutoIncrement = false
                colvarMorada.IsNullable = true
                colvarMorada.IsPrimaryKey = false
                colvarMorada.IsForeignKey = false
                colvarMorada.IsReadOnly = false
                
            ' Index 7, read by MoradaColumn.
            schemaTable.Columns.Add(colvarMorada)
                
            ' Index 8, an Int32 column. The Fk_CodigoPostal property therefore reads and writes an
            ' Integer, with NULL read as 0.
            Dim colvarFkCodigoPostal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkCodigoPostal.ColumnName = "FK_CodigoPostal"
                colvarFkCodigoPostal.DataType = DbType.Int32
                colvarFkCodigoPostal.MaxLength = 0
                colvarFkCodigoPostal.AutoIncrement = false
                colvarFkCodigoPostal.IsNullable = true
                colvarFkCodigoPostal.IsPrimaryKey = false
                colvarFkCodigoPostal.IsForeignKey = false
                colvarFkCodigoPostal.IsReadOnly = false
                
            ' Index 8.
            schemaTable.Columns.Add(colvarFkCodigoPostal)
                
            ' Index 9, the first of three 50-character contact columns, followed by Telemovel and
            ' Fax.
            Dim colvarTelefone As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTelefone.ColumnName = "Telefone"
                colvarTelefone.DataType = DbType.AnsiString
                colvarTelefone.MaxLength = 50
                colvarTelefone.AutoIncrement = false
                colvarTelefone.IsNullable = true
                colvarTelefone.IsPrimaryKey = false
                colvarTelefone.IsForeignKey = false
                colvarTelefone.IsReadOnly = false
                
            ' Index 9, read by TelefoneColumn.
            schemaTable.Columns.Add(colvarTelefone)
                
            ' Index 10.
            Dim colvarTelemovel As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTelemovel.ColumnName = "Telemovel"
                colvarTelemovel.DataType = DbType.AnsiString
                colvarTelemovel.MaxLength = 50
                colvarTelemovel.AutoIncrement = false
                colvarTelemovel.IsNullable = true
                colvarTelemovel.IsPrimaryKey = false
                colvarTelemovel.IsForeignKey = false
                colvarTelemovel.IsReadOnly = false
                
            ' Index 10, read by TelemovelColumn.
            schemaTable.Columns.Add(colvarTelemovel)
                
            ' Index 11.
            Dim colvarFax As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFax.ColumnName = "Fax"
                colvarFax.DataType = DbType.AnsiString
                colvarFax.MaxLength = 50
                colvarFax.AutoIncrement = false
                colvarFax.IsNullable = true
                colvarFax.IsPrimaryKey = false
                colvarFax.IsForeignKey = false
                colvarFax.IsReadOnly = false
                
            ' Index 11, read by FaxColumn.
            schemaTable.Columns.Add(colvarFax)
                
            ' Index 12.
            Dim colvarEmail As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarEmail.ColumnName = "Email"
                colvarEmail.DataType = DbType.AnsiString
                ' Email allows 500 characters, ten times the 50 allowed for Telefone, Telemovel
                ' and Fax.
                colvarEmail.MaxLength = 500
                colvarEmail.AutoIncrement = false
                colvarEmail.IsNullable = true
                colvarEmail.IsPrimaryKey = false
                colvarEmail.IsForeignKey = false
                colvarEmail.IsReadOnly = false
                
            ' Index 12, read by EmailColumn.
            schemaTable.Columns.Add(colvarEmail)
                
            ' Index 13. A text column, with the related date stored separately in DataPortaria,
            ' which follows.
            Dim colvarPortariaEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarPortariaEscola.ColumnName = "PortariaEscola"
                colvarPortariaEscola.DataType = DbType.AnsiString
                colvarPortariaEscola.MaxLength = 50
                colvarPortariaEscola.AutoIncrement = false
                colvarPortariaEscola.IsNullable = true
                colvarPortariaEscola.IsPrimaryKey = false
                colvarPortariaEscola.IsForeignKey = false
                colvarPortariaEscola.IsReadOnly = false
                
            ' Index 13.
            schemaTable.Columns.Add(colvarPortariaEscola)
                
            ' Index 14, the first of the five nullable DateTime columns. InicioActividade,
            ' CreatedOn, ModifiedOn and ValidadeDocIdent are the others.
            Dim colvarDataPortaria As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDataPortaria.ColumnName = "DataPortaria"
                ' Nullable DateTime. The property reads NULL as 1 Jan 1900.
                colvarDataPortaria.DataType = DbType.DateTime
                colvarDataPortaria.MaxLength = 0
                colvarDataPortaria.AutoIncrement = false
                colvarDataPortaria.IsNullable = true
                colvarDataPortaria.IsPrimaryKey = false
                colvarDataPortaria.IsForeignKey = false
                colvarDataPortaria.IsReadOnly = false
                
            ' Index 14, read by DataPortariaColumn.
            schemaTable.Columns.Add(colvarDataPortaria)
                
            ' Index 15.
            Dim colvarObsPortaria As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarObsPortaria.ColumnName = "ObsPortaria"
                colvarObsPortaria.DataType = DbType.AnsiString
                colvarObsPortaria.MaxLength = 255
                colvarObsPortaria.AutoIncrement = false
                colvarObsPortaria.IsNullable = true
                colvarObsPortaria.IsPrimaryKey = false
                colvarObsPortaria.IsForeignKey = false
                colvarObsPortaria.IsReadOnly = false
                
            ' Index 15, read by ObsPortariaColumn.
            schemaTable.Columns.Add(colvarObsPortaria)
                
            ' Index 16, the first of three Int32 columns added in a row: FK_Distrito, FK_Concelho
            ' and FK_Freguesia. Each one has its own HasValue property.
            Dim colvarFkDistrito As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkDistrito.ColumnName = "FK_Distrito"
                colvarFkDistrito.DataType = DbType.Int32
                colvarFkDistrito.MaxLength = 0
                colvarFkDistrito.AutoIncrement = false
                colvarFkDistrito.IsNullable = true
                colvarFkDistrito.IsPrimaryKey = false
                colvarFkDistrito.IsForeignKey = false
                colvarFkDistrito.IsReadOnly = false
                
            ' Index 16.
            schemaTable.Columns.Add(colvarFkDistrito)
                
            ' Index 17.
            Dim colvarFkConcelho As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkConcelho.ColumnName = "FK_Concelho"
                colvarFkConcelho.DataType = DbType.Int32
                colvarFkConcelho.MaxLength = 0
                colvarFkConcelho.AutoIncrement = false
                colvarFkConcelho.IsNullable = true
                colvarFkConcelho.IsPrimaryKey = false
                colvarFkConcelho.IsForeignKey = false
                colvarFkConcelho.IsReadOnly = false
                
            ' Index 17, read by Fk_ConcelhoColumn.
            schemaTable.Columns.Add(colvarFkConcelho)
                
            ' Index 18.
            Dim colvarFkFreguesia As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkFreguesia.ColumnName = "FK_Freguesia"
                colvarFkFreguesia.DataType = DbType.Int32
                colvarFkFreguesia.MaxLength = 0
                colvarFkFreguesia.AutoIncrement = false
                colvarFkFreguesia.IsNullable = true
                colvarFkFreguesia.IsPrimaryKey = false
                colvarFkFreguesia.IsForeignKey = false
                colvarFkFreguesia.IsReadOnly = false
                
            ' Index 18, read by Fk_FreguesiaColumn.
            schemaTable.Columns.Add(colvarFkFreguesia)
                
            ' Index 19. NomeOrgaoGestao and SexoOrgaoGestao follow it, and the same three-column
            ' layout repeats for ServicosAdm at indexes 22 to 24.
            Dim colvarFkOrgaoGestao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkOrgaoGestao.ColumnName = "FK_OrgaoGestao"
                colvarFkOrgaoGestao.DataType = DbType.Int32
                colvarFkOrgaoGestao.MaxLength = 0
                colvarFkOrgaoGestao.AutoIncrement = false
                colvarFkOrgaoGestao.IsNullable = true
                colvarFkOrgaoGestao.IsPrimaryKey = false
                colvarFkOrgaoGestao.IsForeignKey = false
                colvarFkOrgaoGestao.IsReadOnly = false
                
            ' Index 19.
            schemaTable.Columns.Add(colvarFkOrgaoGestao)
                
            ' Index 20.
            Dim colvarNomeOrgaoGestao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNomeOrgaoGestao.ColumnName = "NomeOrgaoGestao"
                colvarNomeOrgaoGestao.DataType = DbType.AnsiString
                colvarNomeOrgaoGestao.MaxLength = 255
                colvarNomeOrgaoGestao.AutoIncrement = false
                colvarNomeOrgaoGestao.IsNullable = true
                colvarNomeOrgaoGestao.IsPrimaryKey = false
                colvarNomeOrgaoGestao.IsForeignKey = false
                colvarNomeOrgaoGestao.IsReadOnly = false
                
            ' Index 20, read by NomeOrgaoGestaoColumn.
            schemaTable.Columns.Add(colvarNomeOrgaoGestao)
                
            ' Index 21.
            Dim colvarSexoOrgaoGestao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarSexoOrgaoGestao.ColumnName = "SexoOrgaoGestao"
                colvarSexoOrgaoGestao.DataType = DbType.AnsiString
                ' Only two characters, as for SexoServicosAdm.
                colvarSexoOrgaoGestao.MaxLength = 2
                colvarSexoOrgaoGestao.AutoIncrement = false
                colvarSexoOrgaoGestao.IsNullable = true
                colvarSexoOrgaoGestao.IsPrimaryKey = false
                colvarSexoOrgaoGestao.IsForeignKey = false
                colvarSexoOrgaoGestao.IsReadOnly = false
                
            ' Index 21, read by SexoOrgaoGestaoColumn.
            schemaTable.Columns.Add(colvarSexoOrgaoGestao)
                
            ' Index 22.
            Dim colvarFkServicosAdm As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkServicosAdm.ColumnName = "FK_ServicosAdm"
                colvarFkServicosAdm.DataType = DbType.Int32
                colvarFkServicosAdm.MaxLength = 0
                colvarFkServicosAdm.AutoIncrement = false
                colvarFkServicosAdm.IsNullable = true
                colvarFkServicosAdm.IsPrimaryKey = false
                colvarFkServicosAdm.IsForeignKey = false
                colvarFkServicosAdm.IsReadOnly = false
                
            ' Index 22, read by Fk_ServicosAdmColumn.
            schemaTable.Columns.Add(colvarFkServicosAdm)
                
            ' Index 23.
            Dim colvarNomeServicosAdm As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNomeServicosAdm.ColumnName = "NomeServicosAdm"
                colvarNomeServicosAdm.DataType = DbType.AnsiString
                colvarNomeServicosAdm.MaxLength = 255
                colvarNomeServicosAdm.AutoIncrement = false
                colvarNomeServicosAdm.IsNullable = true
                colvarNomeServicosAdm.IsPrimaryKey = false
                colvarNomeServicosAdm.IsForeignKey = false
                colvarNomeServicosAdm.IsReadOnly = false
                
            ' Index 23.
            schemaTable.Columns.Add(colvarNomeServicosAdm)
                
            ' Index 24.
            Dim colvarSexoServicosAdm As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarSexoServicosAdm.ColumnName = "SexoServicosAdm"
                colvarSexoServicosAdm.DataType = DbType.AnsiString
                ' Two characters, the same width as SexoOrgaoGestao.
                colvarSexoServicosAdm.MaxLength = 2
                colvarSexoServicosAdm.AutoIncrement = false
                colvarSexoServicosAdm.IsNullable = true
                colvarSexoServicosAdm.IsPrimaryKey = false
                colvarSexoServicosAdm.IsForeignKey = false
                colvarSexoServicosAdm.IsReadOnly = false
                
            ' Index 24, read by SexoServicosAdmColumn.
            schemaTable.Columns.Add(colvarSexoServicosAdm)
                
            ' Index 25. The column name is all caps, NIF, and the property is Nif.
            Dim colvarNif As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNif.ColumnName = "NIF"
                colvarNif.DataType = DbType.AnsiString
                colvarNif.MaxLength = 50
                colvarNif.AutoIncrement = false
                colvarNif.IsNullable = true
                colvarNif.IsPrimaryKey = false
                colvarNif.IsForeignKey = false
                colvarNif.IsReadOnly = false
                
            ' Index 25, read by NifColumn.
            schemaTable.Columns.Add(colvarNif)
                
            ' Index 26. The column is NIB and the property is Nib.
            Dim colvarNib As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNib.ColumnName = "NIB"
                colvarNib.DataType = DbType.AnsiString
                colvarNib.MaxLength = 50
                colvarNib.AutoIncrement = false
                colvarNib.IsNullable = true
                colvarNib.IsPrimaryKey = false
                colvarNib.IsForeignKey = false
                colvarNib.IsReadOnly = false
                
            ' Index 26.
            schemaTable.Columns.Add(colvarNib)
                
            ' Index 27.
            Dim colvarFkNatureza As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkNatureza.ColumnName = "FK_Natureza"
                colvarFkNatureza.DataType = DbType.Int32
                colvarFkNatureza.MaxLength = 0
                colvarFkNatureza.AutoIncrement = false
                colvarFkNatureza.IsNullable = true
                colvarFkNatureza.IsPrimaryKey = false
                colvarFkNatureza.IsForeignKey = false
                colvarFkNatureza.IsReadOnly = false
                
            ' Index 27, read by Fk_NaturezaColumn.
            schemaTable.Columns.Add(colvarFkNatureza)
                
            ' Index 28.
            Dim colvarNumAlvara As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNumAlvara.ColumnName = "NumAlvara"
                colvarNumAlvara.DataType = DbType.AnsiString
                colvarNumAlvara.MaxLength = 50
                colvarNumAlvara.AutoIncrement = false
                colvarNumAlvara.IsNullable = true
                colvarNumAlvara.IsPrimaryKey = false
                colvarNumAlvara.IsForeignKey = false
                colvarNumAlvara.IsReadOnly = false
                
            ' Index 28.
            schemaTable.Columns.Add(colvarNumAlvara)
                
            ' Index 29. A nullable DateTime like DataPortaria, so the InicioActividade getter also
            ' returns 1 Jan 1900 for NULL.
            Dim colvarInicioActividade As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarInicioActividade.ColumnName = "InicioActividade"
                colvarInicioActividade.DataType = DbType.DateTime
                colvarInicioActividade.MaxLength = 0
                colvarInicioActividade.AutoIncrement = false
                colvarInicioActividade.IsNullable = true
                colvarInicioActividade.IsPrimaryKey = false
                colvarInicioActividade.IsForeignKey = false
                colvarInicioActividade.IsReadOnly = false
                
            ' Index 29, read by InicioActividadeColumn.
            schemaTable.Columns.Add(colvarInicioActividade)
                
            ' Index 30.
            Dim colvarNomeImpressao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNomeImpressao.ColumnName = "NomeImpressao"
                colvarNomeImpressao.DataType = DbType.AnsiString
                colvarNomeImpressao.MaxLength = 255
                colvarNomeImpressao.AutoIncrement = false
                colvarNomeImpressao.IsNullable = true
                colvarNomeImpressao.IsPrimaryKey = false
                colvarNomeImpressao.IsForeignKey = false
                colvarNomeImpressao.IsReadOnly = false
                
            ' Index 30.
            schemaTable.Columns.Add(colvarNomeImpressao)
                
            ' Index 31, the last Int32 key column before the four audit columns.
            Dim colvarFkTipoContratoME As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkTipoContratoME.ColumnName = "FK_TipoContratoME"
                colvarFkTipoContratoME.DataType = DbType.Int32
                colvarFkTipoContratoME.MaxLength = 0
                colvarFkTipoContratoME.AutoIncrement = false
                colvarFkTipoContratoME.IsNullable = true
                colvarFkTipoContratoME.IsPrimaryKey = false
                colvarFkTipoContratoME.IsForeignKey = false
                colvarFkTipoContratoME.IsReadOnly = false
                
            ' Index 31, read by Fk_TipoContratoMEColumn.
            schemaTable.Columns.Add(colvarFkTipoContratoME)
                
            ' Index 32, the first of CreatedOn, CreatedBy, ModifiedOn and ModifiedBy. All four are
            ' nullable, and no code in this class fills them on its own.
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = false
                colvarCreatedOn.IsNullable = true
                colvarCreatedOn.IsPrimaryKey = false
                colvarCreatedOn.IsForeignKey = false
                colvarCreatedOn.IsReadOnly = false
                
            ' Index 32.
            schemaTable.Columns.Add(colvarCreatedOn)
                
            ' Index 33. At 50 characters, a long identity name placed here is not shortened by the
            ' CreatedBy setter.
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = false
                colvarCreatedBy.IsNullable = true
                colvarCreatedBy.IsPrimaryKey = false
                colvarCreatedBy.IsForeignKey = false
                colvarCreatedBy.IsReadOnly = false
                
            ' Index 33.
            schemaTable.Columns.Add(colvarCreatedBy)
                
            ' Index 34.
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = false
                colvarModifiedOn.IsNullable = true
                colvarModifiedOn.IsPrimaryKey = false
                colvarModifiedOn.IsForeignKey = false
                colvarModifiedOn.IsReadOnly = false
                
            ' Index 34.
            schemaTable.Columns.Add(colvarModifiedOn)
                
            ' Index 35, the last audit column.
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = false
                colvarModifiedBy.IsNullable = true
                colvarModifiedBy.IsPrimaryKey = false
                colvarModifiedBy.IsForeignKey = false
                colvarModifiedBy.IsReadOnly = false
                
            ' Index 35.
            schemaTable.Columns.Add(colvarModifiedBy)
                
            ' Index 36.
            Dim colvarLocalidadeImpressao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarLocalidadeImpressao.ColumnName = "LocalidadeImpressao"
                colvarLocalidadeImpressao.DataType = DbType.AnsiString
                colvarLocalidadeImpressao.MaxLength = 255
                colvarLocalidadeImpressao.AutoIncrement = false
                colvarLocalidadeImpressao.IsNullable = true
                colvarLocalidadeImpressao.IsPrimaryKey = false
                colvarLocalidadeImpressao.IsForeignKey = false
                colvarLocalidadeImpressao.IsReadOnly = false
                
            ' Index 36.
            schemaTable.Columns.Add(colvarLocalidadeImpressao)
                
            ' Index 37. The column is NISS and the property is Niss.
            Dim colvarNiss As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNiss.ColumnName = "NISS"
                colvarNiss.DataType = DbType.AnsiString
                colvarNiss.MaxLength = 50
                colvarNiss.AutoIncrement = false
                colvarNiss.IsNullable = true
                colvarNiss.IsPrimaryKey = false
                colvarNiss.IsForeignKey = false
                colvarNiss.IsReadOnly = false
                
            ' Index 37.
            schemaTable.Columns.Add(colvarNiss)
                
            ' Index 38. The column is NCGA and the property is Ncga.
            Dim colvarNcga As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNcga.ColumnName = "NCGA"
                colvarNcga.DataType = DbType.AnsiString
                colvarNcga.MaxLength = 50
                colvarNcga.AutoIncrement = false
                colvarNcga.IsNullable = true
                colvarNcga.IsPrimaryKey = false
                colvarNcga.IsForeignKey = false
                colvarNcga.IsReadOnly = false
                
            ' Index 38.
            schemaTable.Columns.Add(colvarNcga)
                
            ' Index 39.
            Dim colvarCodigoPFEB As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCodigoPFEB.ColumnName = "CodigoPFEB"
                colvarCodigoPFEB.DataType = DbType.AnsiString
                colvarCodigoPFEB.MaxLength = 50
                colvarCodigoPFEB.AutoIncrement = false
                colvarCodigoPFEB.IsNullable = true
                colvarCodigoPFEB.IsPrimaryKey = false
                colvarCodigoPFEB.IsForeignKey = false
                colvarCodigoPFEB.IsReadOnly = false
                
            ' Index 39.
            schemaTable.Columns.Add(colvarCodigoPFEB)
                
            ' Index 40.
            Dim colvarMorada2 As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarMorada2.ColumnName = "Morada2"
                colvarMorada2.DataType = DbType.AnsiString
                ' Morada2 is limited to 250 characters, five fewer than Morada's 255. Copying a
                ' full-length Morada into Morada2 would exceed this column.
                colvarMorada2.MaxLength = 250
                colvarMorada2.AutoIncrement = false
                colvarMorada2.IsNullable = true
                colvarMorada2.IsPrimaryKey = false
                colvarMorada2.IsForeignKey = false
                colvarMorada2.IsReadOnly = false
                
            ' Index 40, read by Morada2Column.
            schemaTable.Columns.Add(colvarMorada2)
                
            ' Index 41, a text column of up to 250 characters.
            Dim colvarNumIDAngola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNumIDAngola.ColumnName = "NumIDAngola"
                colvarNumIDAngola.DataType = DbType.AnsiString
                colvarNumIDAngola.MaxLength = 250
                colvarNumIDAngola.AutoIncrement = false
                colvarNumIDAngola.IsNullable = true
                colvarNumIDAngola.IsPrimaryKey = false
                colvarNumIDAngola.IsForeignKey = false
                colvarNumIDAngola.IsReadOnly = false
                
            ' Index 41.
            schemaTable.Columns.Add(colvarNumIDAngola)
                
            ' Index 42, the first of the Int32 keys FK_Provincia, FK_Municipio and FK_Comuna,
            ' which are added together.
            Dim colvarFkProvincia As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkProvincia.ColumnName = "FK_Provincia"
                colvarFkProvincia.DataType = DbType.Int32
                colvarFkProvincia.MaxLength = 0
                colvarFkProvincia.AutoIncrement = false
                colvarFkProvincia.IsNullable = true
                colvarFkProvincia.IsPrimaryKey = false
                colvarFkProvincia.IsForeignKey = false
                colvarFkProvincia.IsReadOnly = false
                
            ' Index 42.
            schemaTable.Columns.Add(colvarFkProvincia)
                
            ' Index 43.
            Dim colvarFkMunicipio As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkMunicipio.ColumnName = "FK_Municipio"
                colvarFkMunicipio.DataType = DbType.Int32
                colvarFkMunicipio.MaxLength = 0
                colvarFkMunicipio.AutoIncrement = false
                colvarFkMunicipio.IsNullable = true
                colvarFkMunicipio.IsPrimaryKey = false
                colvarFkMunicipio.IsForeignKey = false
                colvarFkMunicipio.IsReadOnly = false
                
            ' Index 43.
            schemaTable.Columns.Add(colvarFkMunicipio)
                
            ' Index 44.
            Dim colvarFkComuna As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkComuna.ColumnName = "FK_Comuna"
                colvarFkComuna.DataType = DbType.Int32
                colvarFkComuna.MaxLength = 0
                colvarFkComuna.AutoIncrement = false
                colvarFkComuna.IsNullable = true
                colvarFkComuna.IsPrimaryKey = false
                colvarFkComuna.IsForeignKey = false
                colvarFkComuna.IsReadOnly = false
                
            ' Index 44.
            schemaTable.Columns.Add(colvarFkComuna)
                
            ' Index 45. It is 250 characters wide, like TipoServicoAdministrativo, which follows.
            Dim colvarTipoOrgaoGestao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTipoOrgaoGestao.ColumnName = "TipoOrgaoGestao"
                colvarTipoOrgaoGestao.DataType = DbType.AnsiString
                colvarTipoOrgaoGestao.MaxLength = 250
                colvarTipoOrgaoGestao.AutoIncrement = false
                colvarTipoOrgaoGestao.IsNullable = true
                colvarTipoOrgaoGestao.IsPrimaryKey = false
                colvarTipoOrgaoGestao.IsForeignKey = false
                colvarTipoOrgaoGestao.IsReadOnly = false
                
            ' Index 45.
            schemaTable.Columns.Add(colvarTipoOrgaoGestao)
                
            ' Index 46.
            Dim colvarTipoServicoAdministrativo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTipoServicoAdministrativo.ColumnName = "TipoServicoAdministrativo"
                colvarTipoServicoAdministrativo.DataType = DbType.AnsiString
                colvarTipoServicoAdministrativo.MaxLength = 250
                colvarTipoServicoAdministrativo.AutoIncrement = false
                colvarTipoServicoAdministrativo.IsNullable = true
                colvarTipoServicoAdministrativo.IsPrimaryKey = false
                colvarTipoServicoAdministrativo.IsForeignKey = false
                colvarTipoServicoAdministrativo.IsReadOnly = false
                
            ' Index 46.
            schemaTable.Columns.Add(colvarTipoServicoAdministrativo)
                
            ' Index 47. This is a text column, separate from the Int32 FK_Municipio at index 43.
            Dim colvarCodigoMunicipio As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCodigoMunicipio.ColumnName = "CodigoMunicipio"
                colvarCodigoMunicipio.DataType = DbType.AnsiString
                colvarCodigoMunicipio.MaxLength = 255
                colvarCodigoMunicipio.AutoIncrement = false
                colvarCodigoMunicipio.IsNullable = true
                colvarCodigoMunicipio.IsPrimaryKey = false
                colvarCodigoMunicipio.IsForeignKey = false
                colvarCodigoMunicipio.IsReadOnly = false
                
            ' Index 47.
            schemaTable.Columns.Add(colvarCodigoMunicipio)
                
            ' Index 48.
            Dim colvarEndpointCentralMatriculas As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarEndpointCentralMatriculas.ColumnName = "EndpointCentralMatriculas"
                colvarEndpointCentralMatriculas.DataType = DbType.AnsiString
                ' 8000 is the largest non-MAX varchar length. AppKey uses the same limit.
                colvarEndpointCentralMatriculas.MaxLength = 8000
                colvarEndpointCentralMatriculas.AutoIncrement = false
                colvarEndpointCentralMatriculas.IsNullable = true
                colvarEndpointCentralMatriculas.IsPrimaryKey = false
                colvarEndpointCentralMatriculas.IsForeignKey = false
                colvarEndpointCentralMatriculas.IsReadOnly = false
                
            ' Index 48, read by EndpointCentralMatriculasColumn.
            schemaTable.Columns.Add(colvarEndpointCentralMatriculas)
                
            ' Index 49.
            Dim colvarAppKey As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarAppKey.ColumnName = "AppKey"
                colvarAppKey.DataType = DbType.AnsiString
                colvarAppKey.MaxLength = 8000
                colvarAppKey.AutoIncrement = false
                colvarAppKey.IsNullable = true
                colvarAppKey.IsPrimaryKey = false
                colvarAppKey.IsForeignKey = false
                colvarAppKey.IsReadOnly = false
                
            ' Index 49, read by AppKeyColumn.
            schemaTable.Columns.Add(colvarAppKey)
                
            ' Index 50, the first of the four Boolean columns. EscolaE360, IGEFE_Automatico and
            ' AverbamentoPorDefeitoES are the others.
            Dim colvarUsaSemestres As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarUsaSemestres.ColumnName = "UsaSemestres"
                ' Nullable Boolean. The property reads NULL as False, indistinguishable from a
                ' stored False without UsaSemestresHasValue.
                colvarUsaSemestres.DataType = DbType.Boolean
                colvarUsaSemestres.MaxLength = 0
                colvarUsaSemestres.AutoIncrement = false
                colvarUsaSemestres.IsNullable = true
                colvarUsaSemestres.IsPrimaryKey = false
                colvarUsaSemestres.IsForeignKey = false
                colvarUsaSemestres.IsReadOnly = false
                
            ' Index 50.
            schemaTable.Columns.Add(colvarUsaSemestres)
                
            ' Index 51.
            Dim colvarEscolaE360 As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarEscolaE360.ColumnName = "EscolaE360"
                colvarEscolaE360.DataType = DbType.Boolean
                colvarEscolaE360.MaxLength = 0
                colvarEscolaE360.AutoIncrement = false
                colvarEscolaE360.IsNullable = true
                colvarEscolaE360.IsPrimaryKey = false
                colvarEscolaE360.IsForeignKey = false
                colvarEscolaE360.IsReadOnly = false
                
            ' Index 51.
            schemaTable.Columns.Add(colvarEscolaE360)
                
            ' Index 52. It is an Int32 and nullable, read as 0 when NULL.
            Dim colvarAnoInicialSemestres As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarAnoInicialSemestres.ColumnName = "AnoInicialSemestres"
                colvarAnoInicialSemestres.DataType = DbType.Int32
                colvarAnoInicialSemestres.MaxLength = 0
                colvarAnoInicialSemestres.AutoIncrement = false
                colvarAnoInicialSemestres.IsNullable = true
                colvarAnoInicialSemestres.IsPrimaryKey = false
                colvarAnoInicialSemestres.IsForeignKey = false
                colvarAnoInicialSemestres.IsReadOnly = false
                
            ' Index 52.
            schemaTable.Columns.Add(colvarAnoInicialSemestres)
                
            ' Index 53.
            Dim colvarIgefe_Automatico As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' Column name is upper-case IGEFE while the property and XML attribute spell it
                ' Igefe_Automatico.
                colvarIgefe_Automatico.ColumnName = "IGEFE_Automatico"
                colvarIgefe_Automatico.DataType = DbType.Boolean
                colvarIgefe_Automatico.MaxLength = 0
                colvarIgefe_Automatico.AutoIncrement = false
                colvarIgefe_Automatico.IsNullable = true
                colvarIgefe_Automatico.IsPrimaryKey = false
                colvarIgefe_Automatico.IsForeignKey = false
                colvarIgefe_Automatico.IsReadOnly = false
                
            ' Index 53, read by Igefe_AutomaticoColumn.
            schemaTable.Columns.Add(colvarIgefe_Automatico)
                
            ' Index 54, the last Boolean column.
            Dim colvarAverbamentoPorDefeitoES As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarAverbamentoPorDefeitoES.ColumnName = "AverbamentoPorDefeitoES"
                colvarAverbamentoPorDefeitoES.DataType = DbType.Boolean
                colvarAverbamentoPorDefeitoES.MaxLength = 0
                colvarAverbamentoPorDefeitoES.AutoIncrement = false
                colvarAverbamentoPorDefeitoES.IsNullable = true
                colvarAverbamentoPorDefeitoES.IsPrimaryKey = false
                colvarAverbamentoPorDefeitoES.IsForeignKey = false
                colvarAverbamentoPorDefeitoES.IsReadOnly = false
                
            ' Index 54.
            schemaTable.Columns.Add(colvarAverbamentoPorDefeitoES)
                
            ' Index 55. It is an Int32 code, while the document number follows it as the text
            ' column NumeroDocIdent.
            Dim colvarTipoDocIdent As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTipoDocIdent.ColumnName = "TipoDocIdent"
                colvarTipoDocIdent.DataType = DbType.Int32
                colvarTipoDocIdent.MaxLength = 0
                colvarTipoDocIdent.AutoIncrement = false
                colvarTipoDocIdent.IsNullable = true
                colvarTipoDocIdent.IsPrimaryKey = false
                colvarTipoDocIdent.IsForeignKey = false
                colvarTipoDocIdent.IsReadOnly = false
                
            ' Index 55.
            schemaTable.Columns.Add(colvarTipoDocIdent)
                
            ' Index 56.
            Dim colvarNumeroDocIdent As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNumeroDocIdent.ColumnName = "NumeroDocIdent"
                colvarNumeroDocIdent.DataType = DbType.AnsiString
                ' Shortest text limit in the table apart from the two Sexo columns: 32 characters.
                colvarNumeroDocIdent.MaxLength = 32
                colvarNumeroDocIdent.AutoIncrement = false
                colvarNumeroDocIdent.IsNullable = true
                colvarNumeroDocIdent.IsPrimaryKey = false
                colvarNumeroDocIdent.IsForeignKey = false
                colvarNumeroDocIdent.IsReadOnly = false
                
            ' Index 56.
            schemaTable.Columns.Add(colvarNumeroDocIdent)
                
            ' Index 57, the last column added. ValidadeDocIdentColumn reads this index.
            Dim colvarValidadeDocIdent As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarValidadeDocIdent.ColumnName = "ValidadeDocIdent"
                colvarValidadeDocIdent.DataType = DbType.DateTime
                colvarValidadeDocIdent.MaxLength = 0
                colvarValidadeDocIdent.AutoIncrement = false
                colvarValidadeDocIdent.IsNullable = true
                colvarValidadeDocIdent.IsPrimaryKey = false
                colvarValidadeDocIdent.IsForeignKey = false
                colvarValidadeDocIdent.IsReadOnly = false
                
            ' Final Add. A column appended after this point would become index 58 and would need
            ' its own entry in Columns, a property and a typed accessor.
            schemaTable.Columns.Add(colvarValidadeDocIdent)
                
            
            ' BaseSchema is assigned only after every column has been added, so Schema never
            ' returns a half-built list from this method. The AddSchema call that follows
            ' registers the table as "D_Escola" on the same provider named when schemaTable was
            ' created. The two provider strings must stay identical, or queries will look for the
            ' table on a provider that does not know it.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_Escola", schemaTable)
        End If
    End Sub
    
#End Region
    
#Region "Query Accessor"
    ''' <summary>
    ''' Goes through Schema, so the table is built and registered before the Query is created.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Each call builds a new Query object over the shared Schema. Conditions added to one
        ' returned query therefore do not carry into the next.
        Return New Query(Schema)
    End Function
#End Region
    
#Region "Props"
    
    ''' <summary>
    ''' XML attribute names follow the property spelling ("Pk_Escola"), not the column spelling
    ''' ("PK_Escola").
    ''' </summary>
    <XmlAttribute("Pk_Escola")> _
    Public Property Pk_Escola() As Integer
        Get
            ' There is no HasValue pair for this column. Because the column is declared not
            ' nullable, every loaded row has a key for this getter to return.
            Return GetColumnValue(Of Integer)(Columns.Pk_Escola)
        End Get
        Set(ByVal value As Integer)
            ' Update uses this setter to pick the target row. Insert never calls it, so the key of
            ' an inserted row comes from the database.
            SetColumnValue(Columns.Pk_Escola, value)
        End Set
    End Property
    
    ''' <summary>
    ''' The XML attribute uses the property spelling Fk_EscolaMISI, while the database column is
    ''' FK_EscolaMISI.
    ''' </summary>
    <XmlAttribute("Fk_EscolaMISI")> _
    Public Property Fk_EscolaMISI() As Integer
        Get
            ' NULL reads as 0, so a stored 0 and a NULL look the same here. The setter always
            ' stores the Integer it is given. Reading a NULL and writing it back through this
            ' property therefore turns the column into 0; use Fk_EscolaMISIHasValue = False to
            ' write NULL.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EscolaMISI)
            ' Tests the Nullable read, so the 0 below covers only the NULL case. A stored 7 comes
            ' back as 7 from the Else branch.
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Passes the Integer through unchanged. For example, setting 0 leaves
            ' Fk_EscolaMISIHasValue True afterwards, because 0 is a value and not NULL.
            SetColumnValue(Columns.Fk_EscolaMISI, value)
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this flag out of serialized output. A NULL FK_EscolaMISI is written to XML
    ''' as 0, and the XML cannot show that it was NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaMISIHasValue() As Boolean
        Get
            ' Reads the column again as Nullable(Of Integer) instead of calling the Fk_EscolaMISI
            ' getter, which has already turned NULL into 0.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EscolaMISI).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column to NULL. True fills in 0 only when the column is currently
            ' NULL and leaves an existing value untouched, so setting True never changes a
            ' non-null value.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EscolaMISI)
            If Not value Then
                ' Hands the base class Nothing for this column. This is the path this property
                ' offers for clearing FK_EscolaMISI.
                SetColumnValue(Columns.Fk_EscolaMISI, Nothing)
            ElseIf value And Not result.HasValue Then
                ' Example: with FK_EscolaMISI NULL, setting HasValue = True stores 0, after which
                ' Fk_EscolaMISI reads 0 and HasValue reads True. If the column already held 12,
                ' the 12 stays.
                SetColumnValue(Columns.Fk_EscolaMISI, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("CodigoEscola")> _
    Public Property CodigoEscola() As String
        Get
            ' String columns have no HasValue pair and no substitute value. The getter returns
            ' exactly what GetColumnValue(Of String) gives back.
            Return GetColumnValue(Of String)(Columns.CodigoEscola)
        End Get
        Set(ByVal value As String)
            ' No check against the 50-character width declared in GetTableSchema.
            SetColumnValue(Columns.CodigoEscola, value)
        End Set
    End Property
    
    <XmlAttribute("NomeEscola")> _
    Public Property NomeEscola() As String
        Get
            ' Same pass-through pattern as CodigoEscola, against the 255-character NomeEscola
            ' column.
            Return GetColumnValue(Of String)(Columns.NomeEscola)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeEscola, value)
        End Set
    End Property
    
    <XmlAttribute("CodCliente")> _
    Public Property CodCliente() As String
        Get
            ' Text read with no conversion, so the CodCliente value comes back exactly as stored.
            Return GetColumnValue(Of String)(Columns.CodCliente)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodCliente, value)
        End Set
    End Property
    
    <XmlAttribute("Fk_Dre")> _
    Public Property Fk_Dre() As Integer
        Get
            ' NULL reads as 0; check Fk_DreHasValue before treating 0 as a real FK_DRE value.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Dre)
            ' Only a NULL takes this branch. A stored 3 skips it and returns 3.
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Stores the given Integer. Insert and Update both reach FK_DRE through this setter
            ' and never through Fk_DreHasValue.
            SetColumnValue(Columns.Fk_Dre, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_DreHasValue() As Boolean
        Get
            ' Looks at the raw Nullable value, the one place where a NULL FK_DRE differs from a
            ' stored 0.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Dre).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True writes 0 only if FK_DRE is currently NULL and otherwise
            ' keeps the stored value.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Dre)
            If Not value Then
                ' Hands the base class Nothing, so FK_DRE is cleared.
                SetColumnValue(Columns.Fk_Dre, Nothing)
            ElseIf value And Not result.HasValue Then
                ' 0 is written only here. An existing value, for example 5, is kept untouched when
                ' HasValue is set to True.
                SetColumnValue(Columns.Fk_Dre, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Fk_Cae")> _
    Public Property Fk_Cae() As Integer
        Get
            ' NULL reads as 0. Writing the result back stores 0, not NULL.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Cae)
            ' The If decides between the substitute 0 and the stored FK_CAE value.
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' No HasValue check in the setter, so assigning any Integer, including 0, makes the
            ' column non-null.
            SetColumnValue(Columns.Fk_Cae, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_CaeHasValue() As Boolean
        Get
            ' Raw Nullable read. A stored 0 gives True here, while NULL gives False.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Cae).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True stores 0 only over a NULL and keeps any existing FK_CAE.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Cae)
            If Not value Then
                ' Clears FK_CAE to NULL.
                SetColumnValue(Columns.Fk_Cae, Nothing)
            ElseIf value And Not result.HasValue Then
                ' Reached only when value is True and the column is NULL. The stored result is
                ' then 0.
                SetColumnValue(Columns.Fk_Cae, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Morada")> _
    Public Property Morada() As String
        Get
            ' Plain text pass-through for Morada, with no placeholder handling.
            Return GetColumnValue(Of String)(Columns.Morada)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Morada, value)
        End Set
    End Property
    
    <XmlAttribute("Fk_CodigoPostal")> _
    Public Property Fk_CodigoPostal() As Integer
        Get
            ' NULL reads as 0, same as a stored 0.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_CodigoPostal)
            ' Distinguishes NULL from a stored value. Both a NULL and a stored 0 produce 0 from
            ' this getter.
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Stores the given code. Writing back a 0 read from a NULL column makes
            ' FK_CodigoPostal non-null.
            SetColumnValue(Columns.Fk_CodigoPostal, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_CodigoPostalHasValue() As Boolean
        Get
            ' Raw Nullable check against FK_CodigoPostal.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_CodigoPostal).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True stores 0 only when FK_CodigoPostal is NULL.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_CodigoPostal)
            If Not value Then
                ' Clears FK_CodigoPostal to NULL.
                SetColumnValue(Columns.Fk_CodigoPostal, Nothing)
            ElseIf value And Not result.HasValue Then
                ' Fills in 0 only over a NULL.
                SetColumnValue(Columns.Fk_CodigoPostal, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Telefone")> _
    Public Property Telefone() As String
        Get
            ' Pass-through for Telefone.
            Return GetColumnValue(Of String)(Columns.Telefone)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Telefone, value)
        End Set
    End Property
    
    <XmlAttribute("Telemovel")> _
    Public Property Telemovel() As String
        Get
            ' Pass-through for Telemovel.
            Return GetColumnValue(Of String)(Columns.Telemovel)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Telemovel, value)
        End Set
    End Property
    
    <XmlAttribute("Fax")> _
    Public Property Fax() As String
        Get
            ' Pass-through for Fax.
            Return GetColumnValue(Of String)(Columns.Fax)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Fax, value)
        End Set
    End Property
    
    <XmlAttribute("Email")> _
    Public Property Email() As String
        Get
            ' Pass-through for Email, against the 500-character column.
            Return GetColumnValue(Of String)(Columns.Email)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Email, value)
        End Set
    End Property
    
    <XmlAttribute("PortariaEscola")> _
    Public Property PortariaEscola() As String
        Get
            ' Pass-through for PortariaEscola.
            Return GetColumnValue(Of String)(Columns.PortariaEscola)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.PortariaEscola, value)
        End Set
    End Property
    
    <XmlAttribute("DataPortaria")> _
    Public Property DataPortaria() As DateTime
        Get
            Dim result As DateTime
            ' NULL reads as 1 Jan 1900. A stored 1900-01-01 looks the same, so check
            ' DataPortariaHasValue first.
            Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataPortaria)
            ' Only a NULL DataPortaria takes this branch. A stored date skips it and is returned
            ' as is.
            If Not stored.HasValue Then
                ' A fixed date is returned because the property type is a plain DateTime, which
                ' cannot carry Nothing as a database NULL.
                result = New DateTime(1900, 1, 1)
            Else
                result = stored.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            ' Stores any DateTime given. Writing back the value just read turns a NULL column into
            ' a real 1900-01-01 in the database.
            SetColumnValue(Columns.DataPortaria, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property DataPortariaHasValue() As Boolean
        Get
            ' Raw Nullable check. This is the only way to tell a NULL DataPortaria from a stored 1
            ' Jan 1900.
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataPortaria).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True on a NULL column stores 1 Jan 1900, a real date in the
            ' database and not NULL. An existing date is kept.
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataPortaria)
            If Not value Then
                ' Clears DataPortaria to NULL.
                SetColumnValue(Columns.DataPortaria, Nothing)
            ElseIf value And Not result.HasValue Then
                ' Writes the same fixed date the getter returns for NULL. After this, the getter's
                ' result looks the same but HasValue reports True.
                SetColumnValue(Columns.DataPortaria, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    <XmlAttribute("ObsPortaria")> _
    Public Property ObsPortaria() As String
        Get
            ' Pass-through for ObsPortaria.
            Return GetColumnValue(Of String)(Columns.ObsPortaria)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ObsPortaria, value)
        End Set
    End Property
    
    <XmlAttribute("Fk_Distrito")> _
    Public Property Fk_Distrito() As Integer
        Get
            ' NULL reads as 0; Fk_DistritoHasValue tells the two apart.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Distrito)
            ' The substitute 0 applies to NULL only.
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Stores the district key as given.
            SetColumnValue(Columns.Fk_Distrito, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_DistritoHasValue() As Boolean
        Get
            ' Raw Nullable check on FK_Distrito.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Distrito).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True fills in 0 only when FK_Distrito is NULL.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Distrito)
            If Not value Then
                ' Clears FK_Distrito.
                SetColumnValue(Columns.Fk_Distrito, Nothing)
            ElseIf value And Not result.HasValue Then
                ' 0 goes in only over a NULL column.
                SetColumnValue(Columns.Fk_Distrito, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Fk_Concelho")> _
    Public Property Fk_Concelho() As Integer
        Get
            ' NULL reads as 0; Fk_ConcelhoHasValue tells the two apart.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Concelho)
            ' The substitute 0 applies to NULL only.
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Stores the key as given, with no range check.
            SetColumnValue(Columns.Fk_Concelho, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_ConcelhoHasValue() As Boolean
        Get
            ' Raw Nullable check on FK_Concelho.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Concelho).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True fills in 0 only when FK_Concelho is NULL.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Concelho)
            If Not value Then
                ' Clears FK_Concelho.
                SetColumnValue(Columns.Fk_Concelho, Nothing)
            ElseIf value And Not result.HasValue Then
                ' 0 goes in only over a NULL column.
                SetColumnValue(Columns.Fk_Concelho, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Fk_Freguesia")> _
    Public Property Fk_Freguesia() As Integer
        Get
            ' NULL reads as 0; Fk_FreguesiaHasValue tells the two apart.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Freguesia)
            ' The substitute 0 applies to NULL only.
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Stores the key as given.
            SetColumnValue(Columns.Fk_Freguesia, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_FreguesiaHasValue() As Boolean
        Get
            ' Raw Nullable check on FK_Freguesia.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Freguesia).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True fills in 0 only when FK_Freguesia is NULL.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Freguesia)
            If Not value Then
                ' Clears FK_Freguesia.
                SetColumnValue(Columns.Fk_Freguesia, Nothing)
            ElseIf value And Not result.HasValue Then
                ' 0 goes in only over a NULL column.
                SetColumnValue(Columns.Fk_Freguesia, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Fk_OrgaoGestao")> _
    Public Property Fk_OrgaoGestao() As Integer
        Get
            ' NULL reads as 0; Fk_OrgaoGestaoHasValue tells the two apart.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_OrgaoGestao)
            ' The substitute 0 applies to NULL only.
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Stores the key as given.
            SetColumnValue(Columns.Fk_OrgaoGestao, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_OrgaoGestaoHasValue() As Boolean
        Get
            ' Raw Nullable check on FK_OrgaoGestao.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_OrgaoGestao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True fills in 0 only when FK_OrgaoGestao is NULL.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_OrgaoGestao)
            If Not value Then
                ' Clears FK_OrgaoGestao.
                SetColumnValue(Columns.Fk_OrgaoGestao, Nothing)
            ElseIf value And Not result.HasValue Then
                ' 0 goes in only over a NULL column.
                SetColumnValue(Columns.Fk_OrgaoGestao, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("NomeOrgaoGestao")> _
    Public Property NomeOrgaoGestao() As String
        Get
            ' Pass-through for NomeOrgaoGestao.
            Return GetColumnValue(Of String)(Columns.NomeOrgaoGestao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeOrgaoGestao, value)
        End Set
    End Property
    
    <XmlAttribute("SexoOrgaoGestao")> _
    Public Property SexoOrgaoGestao() As String
        Get
            ' Pass-through for the two-character SexoOrgaoGestao column. A longer string is not
            ' cut here.
            Return GetColumnValue(Of String)(Columns.SexoOrgaoGestao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.SexoOrgaoGestao, value)
        End Set
    End Property
    
    <XmlAttribute("Fk_ServicosAdm")> _
    Public Property Fk_ServicosAdm() As Integer
        Get
            ' NULL reads as 0; Fk_ServicosAdmHasValue tells the two apart.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ServicosAdm)
            ' The substitute 0 applies to NULL only.
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Stores the key as given.
            SetColumnValue(Columns.Fk_ServicosAdm, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_ServicosAdmHasValue() As Boolean
        Get
            ' Raw Nullable check on FK_ServicosAdm.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ServicosAdm).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True fills in 0 only when FK_ServicosAdm is NULL.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ServicosAdm)
            If Not value Then
                ' Clears FK_ServicosAdm.
                SetColumnValue(Columns.Fk_ServicosAdm, Nothing)
            ElseIf value And Not result.HasValue Then
                ' 0 goes in only over a NULL column.
                SetColumnValue(Columns.Fk_ServicosAdm, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("NomeServicosAdm")> _
    Public Property NomeServicosAdm() As String
        Get
            ' Pass-through for NomeServicosAdm.
            Return GetColumnValue(Of String)(Columns.NomeServicosAdm)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeServicosAdm, value)
        End Set
    End Property
    
    <XmlAttribute("SexoServicosAdm")> _
    Public Property SexoServicosAdm() As String
        Get
            ' Pass-through for SexoServicosAdm, with the same two-character column width as
            ' SexoOrgaoGestao.
            Return GetColumnValue(Of String)(Columns.SexoServicosAdm)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.SexoServicosAdm, value)
        End Set
    End Property
    
    <XmlAttribute("Nif")> _
    Public Property Nif() As String
        Get
            ' Reads column NIF through Columns.Nif.
            Return GetColumnValue(Of String)(Columns.Nif)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nif, value)
        End Set
    End Property
    
    <XmlAttribute("Nib")> _
    Public Property Nib() As String
        Get
            ' Reads column NIB through Columns.Nib.
            Return GetColumnValue(Of String)(Columns.Nib)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nib, value)
        End Set
    End Property
    
    <XmlAttribute("Fk_Natureza")> _
    Public Property Fk_Natureza() As Integer
        Get
            ' NULL reads as 0; Fk_NaturezaHasValue tells the two apart.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Natureza)
            ' The substitute 0 applies to NULL only.
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Stores the key as given.
            SetColumnValue(Columns.Fk_Natureza, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_NaturezaHasValue() As Boolean
        Get
            ' Raw Nullable check on FK_Natureza.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Natureza).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True fills in 0 only when FK_Natureza is NULL.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Natureza)
            If Not value Then
                ' Clears FK_Natureza.
                SetColumnValue(Columns.Fk_Natureza, Nothing)
            ElseIf value And Not result.HasValue Then
                ' 0 goes in only over a NULL column.
                SetColumnValue(Columns.Fk_Natureza, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("NumAlvara")> _
    Public Property NumAlvara() As String
        Get
            ' Pass-through for NumAlvara.
            Return GetColumnValue(Of String)(Columns.NumAlvara)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumAlvara, value)
        End Set
    End Property
    
    <XmlAttribute("InicioActividade")> _
    Public Property InicioActividade() As DateTime
        Get
            Dim result As DateTime
            ' NULL reads as 1 Jan 1900; check InicioActividadeHasValue before using the date.
            Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.InicioActividade)
            ' Only NULL takes this branch, so a stored date comes back unchanged.
            If Not stored.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = stored.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            ' Writing back a value read from a NULL column stores 1900-01-01 as a real date.
            SetColumnValue(Columns.InicioActividade, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property InicioActividadeHasValue() As Boolean
        Get
            ' Raw Nullable check, the only way to tell NULL from a stored 1 Jan 1900.
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.InicioActividade).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True on a NULL column stores 1 Jan 1900 as a real value.
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.InicioActividade)
            If Not value Then
                ' Clears InicioActividade.
                SetColumnValue(Columns.InicioActividade, Nothing)
            ElseIf value And Not result.HasValue Then
                ' Same fixed date the getter uses. After this, HasValue is True.
                SetColumnValue(Columns.InicioActividade, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    <XmlAttribute("NomeImpressao")> _
    Public Property NomeImpressao() As String
        Get
            ' Pass-through for NomeImpressao.
            Return GetColumnValue(Of String)(Columns.NomeImpressao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeImpressao, value)
        End Set
    End Property
    
    <XmlAttribute("Fk_TipoContratoME")> _
    Public Property Fk_TipoContratoME() As Integer
        Get
            ' NULL reads as 0; Fk_TipoContratoMEHasValue tells the two apart.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoContratoME)
            ' The substitute 0 applies to NULL only.
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Stores the key as given.
            SetColumnValue(Columns.Fk_TipoContratoME, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_TipoContratoMEHasValue() As Boolean
        Get
            ' Raw Nullable check on FK_TipoContratoME.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoContratoME).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True fills in 0 only when FK_TipoContratoME is NULL.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoContratoME)
            If Not value Then
                ' Clears FK_TipoContratoME.
                SetColumnValue(Columns.Fk_TipoContratoME, Nothing)
            ElseIf value And Not result.HasValue Then
                ' 0 goes in only over a NULL column.
                SetColumnValue(Columns.Fk_TipoContratoME, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim result As DateTime
            ' A record whose CreatedOn is NULL reads 1 Jan 1900 here rather than Nothing.
            Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not stored.HasValue Then
                ' Same 1 Jan 1900 substitute as the other date properties.
                result = New DateTime(1900, 1, 1)
            Else
                result = stored.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            ' Stores whatever date the caller gives. Insert and Update set this from their
            ' varCreatedOn argument.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            ' Raw Nullable check on CreatedOn.
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True on a NULL column stores 1 Jan 1900.
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                ' Clears CreatedOn.
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not result.HasValue Then
                ' Fills in 1 Jan 1900 only over a NULL.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' Pass-through for CreatedBy.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
    
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim result As DateTime
            ' A NULL ModifiedOn reads 1 Jan 1900, so comparisons against it treat a never-modified
            ' row as very old.
            Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not stored.HasValue Then
                ' Same 1 Jan 1900 substitute as the other date properties.
                result = New DateTime(1900, 1, 1)
            Else
                result = stored.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            ' Stores whatever date is given, with no comparison against CreatedOn.
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            ' Raw Nullable check on ModifiedOn.
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True on a NULL column stores 1 Jan 1900.
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                ' Clears ModifiedOn.
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not result.HasValue Then
                ' Fills in 1 Jan 1900 only over a NULL.
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            ' Pass-through for ModifiedBy.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
    
    <XmlAttribute("LocalidadeImpressao")> _
    Public Property LocalidadeImpressao() As String
        Get
            ' Pass-through for LocalidadeImpressao.
            Return GetColumnValue(Of String)(Columns.LocalidadeImpressao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.LocalidadeImpressao, value)
        End Set
    End Property
    
    <XmlAttribute("Niss")> _
    Public Property Niss() As String
        Get
            ' Reads column NISS through Columns.Niss.
            Return GetColumnValue(Of String)(Columns.Niss)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Niss, value)
        End Set
    End Property
    
    <XmlAttribute("Ncga")> _
    Public Property Ncga() As String
        Get
            ' Reads column NCGA through Columns.Ncga.
            Return GetColumnValue(Of String)(Columns.Ncga)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Ncga, value)
        End Set
    End Property
    
    <XmlAttribute("CodigoPFEB")> _
    Public Property CodigoPFEB() As String
        Get
            ' Pass-through for CodigoPFEB.
            Return GetColumnValue(Of String)(Columns.CodigoPFEB)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoPFEB, value)
        End Set
    End Property
    
    <XmlAttribute("Morada2")> _
    Public Property Morada2() As String
        Get
            ' Pass-through for Morada2, whose column is 250 characters wide.
            Return GetColumnValue(Of String)(Columns.Morada2)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Morada2, value)
        End Set
    End Property
    
    <XmlAttribute("NumIDAngola")> _
    Public Property NumIDAngola() As String
        Get
            ' Pass-through for NumIDAngola.
            Return GetColumnValue(Of String)(Columns.NumIDAngola)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumIDAngola, value)
        End Set
    End Property
    
    <XmlAttribute("Fk_Provincia")> _
    Public Property Fk_Provincia() As Integer
        Get
            ' NULL reads as 0; Fk_ProvinciaHasValue tells the two apart.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Provincia)
            ' The substitute 0 applies to NULL only.
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Stores the key as given.
            SetColumnValue(Columns.Fk_Provincia, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_ProvinciaHasValue() As Boolean
        Get
            ' Raw Nullable check on FK_Provincia.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Provincia).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True fills in 0 only when FK_Provincia is NULL.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Provincia)
            If Not value Then
                ' Clears FK_Provincia.
                SetColumnValue(Columns.Fk_Provincia, Nothing)
            ElseIf value And Not result.HasValue Then
                ' 0 goes in only over a NULL column.
                SetColumnValue(Columns.Fk_Provincia, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Fk_Municipio")> _
    Public Property Fk_Municipio() As Integer
        Get
            ' NULL reads as 0; Fk_MunicipioHasValue tells the two apart.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Municipio)
            ' The substitute 0 applies to NULL only.
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Stores the key as given.
            SetColumnValue(Columns.Fk_Municipio, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_MunicipioHasValue() As Boolean
        Get
            ' Raw Nullable check on FK_Municipio.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Municipio).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True fills in 0 only when FK_Municipio is NULL.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Municipio)
            If Not value Then
                ' Clears FK_Municipio.
                SetColumnValue(Columns.Fk_Municipio, Nothing)
            ElseIf value And Not result.HasValue Then
                ' 0 goes in only over a NULL column.
                SetColumnValue(Columns.Fk_Municipio, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Fk_Comuna")> _
    Public Property Fk_Comuna() As Integer
        Get
            ' NULL reads as 0; Fk_ComunaHasValue tells the two apart.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Comuna)
            ' The substitute 0 applies to NULL only.
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Stores the key as given.
            SetColumnValue(Columns.Fk_Comuna, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_ComunaHasValue() As Boolean
        Get
            ' Raw Nullable check on FK_Comuna.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Comuna).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True fills in 0 only when FK_Comuna is NULL.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Comuna)
            If Not value Then
                ' Clears FK_Comuna.
                SetColumnValue(Columns.Fk_Comuna, Nothing)
            ElseIf value And Not result.HasValue Then
                ' 0 goes in only over a NULL column.
                SetColumnValue(Columns.Fk_Comuna, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("TipoOrgaoGestao")> _
    Public Property TipoOrgaoGestao() As String
        Get
            ' Pass-through for TipoOrgaoGestao.
            Return GetColumnValue(Of String)(Columns.TipoOrgaoGestao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TipoOrgaoGestao, value)
        End Set
    End Property
    
    <XmlAttribute("TipoServicoAdministrativo")> _
    Public Property TipoServicoAdministrativo() As String
        Get
            ' Pass-through for TipoServicoAdministrativo.
            Return GetColumnValue(Of String)(Columns.TipoServicoAdministrativo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TipoServicoAdministrativo, value)
        End Set
    End Property
    
    <XmlAttribute("CodigoMunicipio")> _
    Public Property CodigoMunicipio() As String
        Get
            ' Pass-through for CodigoMunicipio, which is text and unrelated in type to the Integer
            ' Fk_Municipio.
            Return GetColumnValue(Of String)(Columns.CodigoMunicipio)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoMunicipio, value)
        End Set
    End Property
    
    <XmlAttribute("EndpointCentralMatriculas")> _
    Public Property EndpointCentralMatriculas() As String
        Get
            ' Pass-through for EndpointCentralMatriculas, against an 8000-character column.
            Return GetColumnValue(Of String)(Columns.EndpointCentralMatriculas)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.EndpointCentralMatriculas, value)
        End Set
    End Property
    
    <XmlAttribute("AppKey")> _
    Public Property AppKey() As String
        Get
            ' Pass-through for AppKey. The value is neither transformed nor checked in this class.
            Return GetColumnValue(Of String)(Columns.AppKey)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AppKey, value)
        End Set
    End Property
    
    <XmlAttribute("UsaSemestres")> _
    Public Property UsaSemestres() As Boolean
        Get
            ' NULL reads as False, the same as a stored False.
            Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.UsaSemestres)
            ' A stored True or False skips this branch and is returned as is.
            If Not result.HasValue Then
                Return False
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False stores a real False, which makes UsaSemestresHasValue True.
            SetColumnValue(Columns.UsaSemestres, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property UsaSemestresHasValue() As Boolean
        Get
            ' Raw Nullable check. NULL gives False here and a stored False gives True.
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.UsaSemestres).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL, not a stored False. True on a NULL column stores False, so the
            ' column gains a value without the setting being switched on.
            Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.UsaSemestres)
            If Not value Then
                SetColumnValue(Columns.UsaSemestres, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.UsaSemestres, False)
            End If
        End Set
    End Property
    
    <XmlAttribute("EscolaE360")> _
    Public Property EscolaE360() As Boolean
        Get
            ' NULL reads as False; EscolaE360HasValue tells the two apart.
            Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EscolaE360)
            ' Only NULL takes this branch.
            If Not result.HasValue Then
                Return False
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Assigning either Boolean makes the column non-null.
            SetColumnValue(Columns.EscolaE360, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property EscolaE360HasValue() As Boolean
        Get
            ' Raw Nullable check on EscolaE360.
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.EscolaE360).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True on a NULL column stores False rather than True.
            Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EscolaE360)
            If Not value Then
                ' Clears EscolaE360.
                SetColumnValue(Columns.EscolaE360, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.EscolaE360, False)
            End If
        End Set
    End Property
    
    <XmlAttribute("AnoInicialSemestres")> _
    Public Property AnoInicialSemestres() As Integer
        Get
            ' A NULL start year reads as 0, which is not a usable year. Check
            ' AnoInicialSemestresHasValue first.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoInicialSemestres)
            ' Only NULL takes this branch. A stored year is returned unchanged.
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Stores any Integer. The class does not check that the value is a plausible year.
            SetColumnValue(Columns.AnoInicialSemestres, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property AnoInicialSemestresHasValue() As Boolean
        Get
            ' Raw Nullable check on AnoInicialSemestres.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.AnoInicialSemestres).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True on a NULL column stores year 0.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoInicialSemestres)
            If Not value Then
                ' Clears AnoInicialSemestres.
                SetColumnValue(Columns.AnoInicialSemestres, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.AnoInicialSemestres, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("Igefe_Automatico")> _
    Public Property Igefe_Automatico() As Boolean
        Get
            ' NULL reads as False; Igefe_AutomaticoHasValue tells the two apart.
            Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Igefe_Automatico)
            ' Only NULL takes this branch.
            If Not result.HasValue Then
                Return False
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Writes to column IGEFE_Automatico through Columns.Igefe_Automatico.
            SetColumnValue(Columns.Igefe_Automatico, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Igefe_AutomaticoHasValue() As Boolean
        Get
            ' Raw Nullable check on IGEFE_Automatico.
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.Igefe_Automatico).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True on a NULL column stores False, leaving the setting off.
            Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Igefe_Automatico)
            If Not value Then
                ' Clears IGEFE_Automatico.
                SetColumnValue(Columns.Igefe_Automatico, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Igefe_Automatico, False)
            End If
        End Set
    End Property
    
    <XmlAttribute("AverbamentoPorDefeitoES")> _
    Public Property AverbamentoPorDefeitoES() As Boolean
        Get
            ' NULL reads as False; AverbamentoPorDefeitoESHasValue tells the two apart.
            Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AverbamentoPorDefeitoES)
            ' Only NULL takes this branch.
            If Not result.HasValue Then
                Return False
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Assigning either Boolean makes the column non-null.
            SetColumnValue(Columns.AverbamentoPorDefeitoES, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property AverbamentoPorDefeitoESHasValue() As Boolean
        Get
            ' Raw Nullable check on AverbamentoPorDefeitoES.
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.AverbamentoPorDefeitoES).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True on a NULL column stores False, leaving the setting off.
            Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AverbamentoPorDefeitoES)
            If Not value Then
                ' Clears AverbamentoPorDefeitoES.
                SetColumnValue(Columns.AverbamentoPorDefeitoES, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.AverbamentoPorDefeitoES, False)
            End If
        End Set
    End Property
    
    <XmlAttribute("TipoDocIdent")> _
    Public Property TipoDocIdent() As Integer
        Get
            ' NULL reads as 0, the same as a stored document type 0.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoDocIdent)
            ' Only NULL takes this branch.
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Stores the code as given, with no check against a list of allowed types.
            SetColumnValue(Columns.TipoDocIdent, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property TipoDocIdentHasValue() As Boolean
        Get
            ' Raw Nullable check on TipoDocIdent.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.TipoDocIdent).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True fills in 0 only when TipoDocIdent is NULL.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoDocIdent)
            If Not value Then
                ' Clears TipoDocIdent.
                SetColumnValue(Columns.TipoDocIdent, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.TipoDocIdent, 0)
            End If
        End Set
    End Property
    
    <XmlAttribute("NumeroDocIdent")> _
    Public Property NumeroDocIdent() As String
        Get
            ' Pass-through for NumeroDocIdent, whose column is 32 characters wide.
            Return GetColumnValue(Of String)(Columns.NumeroDocIdent)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroDocIdent, value)
        End Set
    End Property
    
    <XmlAttribute("ValidadeDocIdent")> _
    Public Property ValidadeDocIdent() As DateTime
        Get
            Dim result As DateTime
            ' NULL reads as 1 Jan 1900; a check against today would treat a missing date as long
            ' expired. Test ValidadeDocIdentHasValue first.
            Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ValidadeDocIdent)
            ' Only NULL takes this branch.
            If Not stored.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = stored.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            ' Stores the date as given. Writing back a value read from a NULL column stores
            ' 1900-01-01.
            SetColumnValue(Columns.ValidadeDocIdent, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property ValidadeDocIdentHasValue() As Boolean
        Get
            ' Raw Nullable check on ValidadeDocIdent.
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.ValidadeDocIdent).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False writes NULL. True on a NULL column stores 1 Jan 1900 as the validity date.
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ValidadeDocIdent)
            If Not value Then
                ' Clears ValidadeDocIdent.
                SetColumnValue(Columns.ValidadeDocIdent, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.ValidadeDocIdent, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
#End Region
    
#Region "Columns Struct"
    ''' <summary>
    ''' Never instantiated in this class. Only its Shared fields are read, as Columns.Name, by every
    ''' getter, setter and HasValue property.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' Visual Basic rejects a Structure with no instance member, so x is required even though
        ''' every column name below is Shared.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' Values are database column names, the strings GetColumnValue, SetColumnValue and
        ''' LoadByParam take. Several differ in case from the property names, e.g. Pk_Escola →
        ''' "PK_Escola", Fk_Dre → "FK_DRE", Nif → "NIF", Igefe_Automatico → "IGEFE_Automatico".
        ''' </summary>
        Public Shared Pk_Escola As String = "PK_Escola"
        ''' <summary>
        ''' Declared as Shared fields rather than Const, so each use reads the field's value at run
        ''' time.
        ''' </summary>
        Public Shared Fk_EscolaMISI As String = "FK_EscolaMISI"
        Public Shared CodigoEscola As String = "CodigoEscola"
        Public Shared NomeEscola As String = "NomeEscola"
        Public Shared CodCliente As String = "CodCliente"
        ''' <summary>
        ''' All caps, like FK_CAE below, while most other FK_ columns use mixed case after the
        ''' prefix.
        ''' </summary>
        Public Shared Fk_Dre As String = "FK_DRE"
        Public Shared Fk_Cae As String = "FK_CAE"
        Public Shared Morada As String = "Morada"
        Public Shared Fk_CodigoPostal As String = "FK_CodigoPostal"
        Public Shared Telefone As String = "Telefone"
        Public Shared Telemovel As String = "Telemovel"
        Public Shared Fax As String = "Fax"
        Public Shared Email As String = "Email"
        Public Shared PortariaEscola As String = "PortariaEscola"
        ''' <summary>
        ''' The string passed by both DataPortaria and DataPortariaHasValue.
        ''' </summary>
        Public Shared DataPortaria As String = "DataPortaria"
        Public Shared ObsPortaria As String = "ObsPortaria"
        Public Shared Fk_Distrito As String = "FK_Distrito"
        Public Shared Fk_Concelho As String = "FK_Concelho"
        Public Shared Fk_Freguesia As String = "FK_Freguesia"
        Public Shared Fk_OrgaoGestao As String = "FK_OrgaoGestao"
        Public Shared NomeOrgaoGestao As String = "NomeOrgaoGestao"
        Public Shared SexoOrgaoGestao As String = "SexoOrgaoGestao"
        Public Shared Fk_ServicosAdm As String = "FK_ServicosAdm"
        Public Shared NomeServicosAdm As String = "NomeServicosAdm"
        Public Shared SexoServicosAdm As String = "SexoServicosAdm"
        Public Shared Nif As String = "NIF"
        ''' <summary>
        ''' Column NIB for property Nib.
        ''' </summary>
        Public Shared Nib As String = "NIB"
        Public Shared Fk_Natureza As String = "FK_Natureza"
        Public Shared NumAlvara As String = "NumAlvara"
        Public Shared InicioActividade As String = "InicioActividade"
        Public Shared NomeImpressao As String = "NomeImpressao"
        Public Shared Fk_TipoContratoME As String = "FK_TipoContratoME"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared LocalidadeImpressao As String = "LocalidadeImpressao"
        ''' <summary>
        ''' Column NISS for property Niss.
        ''' </summary>
        Public Shared Niss As String = "NISS"
        ''' <summary>
        ''' Column NCGA for property Ncga.
        ''' </summary>
        Public Shared Ncga As String = "NCGA"
        Public Shared CodigoPFEB As String = "CodigoPFEB"
        Public Shared Morada2 As String = "Morada2"
        Public Shared NumIDAngola As String = "NumIDAngola"
        Public Shared Fk_Provincia As String = "FK_Provincia"
        Public Shared Fk_Municipio As String = "FK_Municipio"
        Public Shared Fk_Comuna As String = "FK_Comuna"
        Public Shared TipoOrgaoGestao As String = "TipoOrgaoGestao"
        Public Shared TipoServicoAdministrativo As String = "TipoServicoAdministrativo"
        Public Shared CodigoMunicipio As String = "CodigoMunicipio"
        Public Shared EndpointCentralMatriculas As String = "EndpointCentralMatriculas"
        Public Shared AppKey As String = "AppKey"
        Public Shared UsaSemestres As String = "UsaSemestres"
        Public Shared EscolaE360 As String = "EscolaE360"
        Public Shared AnoInicialSemestres As String = "AnoInicialSemestres"
        Public Shared Igefe_Automatico As String = "IGEFE_Automatico"
        Public Shared AverbamentoPorDefeitoES As String = "AverbamentoPorDefeitoES"
        Public Shared TipoDocIdent As String = "TipoDocIdent"
        Public Shared NumeroDocIdent As String = "NumeroDocIdent"
        ''' <summary>
        ''' The last of the 58 names. It matches the column added last in GetTableSchema.
        ''' </summary>
        Public Shared ValidadeDocIdent As String = "ValidadeDocIdent"
    End Structure

#End Region
    
#Region "Insert and Update Methods"
#Region "Insert"
    
    ''' <summary>
    ''' Adds one row from positional values given in schema order, minus PK_Escola, which the
    ''' database assigns. Every nullable Integer, DateTime and Boolean parameter goes through the
    ''' plain setter, so this path never writes NULL. For example, varFk_Dre = 0 stores 0 in FK_DRE,
    ''' not NULL. The Created and Modified values come from the parameters, and the current identity
    ''' name is passed separately to Save.
    ''' </summary>
    Public Shared Sub Insert(varFk_EscolaMISI As Integer,varCodigoEscola As String,varNomeEscola As String,varCodCliente As String,varFk_Dre As Integer,varFk_Cae As Integer,varMorada As String,varFk_CodigoPostal As Integer,varTelefone As String,varTelemovel As String,varFax As String,varEmail As String,varPortariaEscola As String,varDataPortaria As DateTime,varObsPortaria As String,varFk_Distrito As Integer,varFk_Concelho As Integer,varFk_Freguesia As Integer,varFk_OrgaoGestao As Integer,varNomeOrgaoGestao As String,varSexoOrgaoGestao As String,varFk_ServicosAdm As Integer,varNomeServicosAdm As String,varSexoServicosAdm As String,varNif As String,varNib As String,varFk_Natureza As Integer,varNumAlvara As String,varInicioActividade As DateTime,varNomeImpressao As String,varFk_TipoContratoME As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varLocalidadeImpressao As String,varNiss As String,varNcga As String,varCodigoPFEB As String,varMorada2 As String,varNumIDAngola As String,varFk_Provincia As Integer,varFk_Municipio As Integer,varFk_Comuna As Integer,varTipoOrgaoGestao As String,varTipoServicoAdministrativo As String,varCodigoMunicipio As String,varEndpointCentralMatriculas As String,varAppKey As String,varUsaSemestres As Boolean,varEscolaE360 As Boolean,varAnoInicialSemestres As Integer,varIgefe_Automatico As Boolean,varAverbamentoPorDefeitoES As Boolean,varTipoDocIdent As Integer,varNumeroDocIdent As String,varValidadeDocIdent As DateTime)
        ' The default constructor applies defaults and marks the record new, so the Save below
        ' inserts.
        Dim item As New Escola()
        
        ' Insert sets no Pk_Escola, so the key of the new row comes from the database. Each value
        ' below is applied on top of the defaults the constructor set.
        item.Fk_EscolaMISI = varFk_EscolaMISI
        
        item.CodigoEscola = varCodigoEscola
        
        item.NomeEscola = varNomeEscola
        
        item.CodCliente = varCodCliente
        
        ' Example: varFk_Dre = 0 leaves Fk_DreHasValue True on the saved row, because the plain
        ' setter stores 0.
        item.Fk_Dre = varFk_Dre
        
        item.Fk_Cae = varFk_Cae
        
        item.Morada = varMorada
        
        item.Fk_CodigoPostal = varFk_CodigoPostal
        
        item.Telefone = varTelefone
        
        item.Telemovel = varTelemovel
        
        item.Fax = varFax
        
        item.Email = varEmail
        
        item.PortariaEscola = varPortariaEscola
        
        ' Passing New DateTime(1900, 1, 1) stores the same date the getter shows for NULL. Later
        ' reads then need DataPortariaHasValue, which will report True, to tell the two apart.
        item.DataPortaria = varDataPortaria
        
        item.ObsPortaria = varObsPortaria
        
        item.Fk_Distrito = varFk_Distrito
        
        item.Fk_Concelho = varFk_Concelho
        
        item.Fk_Freguesia = varFk_Freguesia
        
        item.Fk_OrgaoGestao = varFk_OrgaoGestao
        
        item.NomeOrgaoGestao = varNomeOrgaoGestao
        
        item.SexoOrgaoGestao = varSexoOrgaoGestao
        
        item.Fk_ServicosAdm = varFk_ServicosAdm
        
        item.NomeServicosAdm = varNomeServicosAdm
        
        item.SexoServicosAdm = varSexoServicosAdm
        
        item.Nif = varNif
        
        item.Nib = varNib
        
        item.Fk_Natureza = varFk_Natureza
        
        item.NumAlvara = varNumAlvara
        
        ' Same rule as DataPortaria: every date parameter becomes a stored, non-null value.
        item.InicioActividade = varInicioActividade
        
        item.NomeImpressao = varNomeImpressao
        
        item.Fk_TipoContratoME = varFk_TipoContratoME
        
        ' The caller supplies this date. Insert does not read the clock.
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.LocalidadeImpressao = varLocalidadeImpressao
        
        item.Niss = varNiss
        
        item.Ncga = varNcga
        
        item.CodigoPFEB = varCodigoPFEB
        
        item.Morada2 = varMorada2
        
        item.NumIDAngola = varNumIDAngola
        
        item.Fk_Provincia = varFk_Provincia
        
        item.Fk_Municipio = varFk_Municipio
        
        item.Fk_Comuna = varFk_Comuna
        
        item.TipoOrgaoGestao = varTipoOrgaoGestao
        
        item.TipoServicoAdministrativo = varTipoServicoAdministrativo
        
        item.CodigoMunicipio = varCodigoMunicipio
        
        item.EndpointCentralMatriculas = varEndpointCentralMatriculas
        
        item.AppKey = varAppKey
        
        ' False is stored as a real False, so UsaSemestresHasValue reads True on the saved row.
        item.UsaSemestres = varUsaSemestres
        
        item.EscolaE360 = varEscolaE360
        
        ' An AnoInicialSemestres of 0 is stored as the year 0, not as NULL.
        item.AnoInicialSemestres = varAnoInicialSemestres
        
        item.Igefe_Automatico = varIgefe_Automatico
        
        item.AverbamentoPorDefeitoES = varAverbamentoPorDefeitoES
        
        item.TipoDocIdent = varTipoDocIdent
        
        item.NumeroDocIdent = varNumeroDocIdent
        
        ' Last assignment. All 57 non-key columns have now been set from parameters before Save
        ' runs.
        item.ValidadeDocIdent = varValidadeDocIdent
        
        ' Outside an ASP.NET request, such as on a background thread, in a service or in a test,
        ' HttpContext.Current is Nothing. In that case the thread principal supplies the name
        ' passed to Save.
        If System.Web.HttpContext.Current IsNot Nothing Then
            ' Save receives the identity name of the current request's user as its only argument.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            ' The thread principal's identity name is used when no HTTP context exists.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region

#Region "Update"
    
    ''' <summary>
    ''' Overwrites the whole row for varPk_Escola without loading it first. Every column is written
    ''' from the parameters, so a caller who wants to change one field must still pass the current
    ''' values of all the others. Nullable Integer, DateTime and Boolean columns cannot be set back
    ''' to NULL through this method: 0, the given date or False is stored instead.
    ''' </summary>
    Public Shared Sub Update(varPk_Escola As Integer,varFk_EscolaMISI As Integer,varCodigoEscola As String,varNomeEscola As String,varCodCliente As String,varFk_Dre As Integer,varFk_Cae As Integer,varMorada As String,varFk_CodigoPostal As Integer,varTelefone As String,varTelemovel As String,varFax As String,varEmail As String,varPortariaEscola As String,varDataPortaria As DateTime,varObsPortaria As String,varFk_Distrito As Integer,varFk_Concelho As Integer,varFk_Freguesia As Integer,varFk_OrgaoGestao As Integer,varNomeOrgaoGestao As String,varSexoOrgaoGestao As String,varFk_ServicosAdm As Integer,varNomeServicosAdm As String,varSexoServicosAdm As String,varNif As String,varNib As String,varFk_Natureza As Integer,varNumAlvara As String,varInicioActividade As DateTime,varNomeImpressao As String,varFk_TipoContratoME As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varLocalidadeImpressao As String,varNiss As String,varNcga As String,varCodigoPFEB As String,varMorada2 As String,varNumIDAngola As String,varFk_Provincia As Integer,varFk_Municipio As Integer,varFk_Comuna As Integer,varTipoOrgaoGestao As String,varTipoServicoAdministrativo As String,varCodigoMunicipio As String,varEndpointCentralMatriculas As String,varAppKey As String,varUsaSemestres As Boolean,varEscolaE360 As Boolean,varAnoInicialSemestres As Integer,varIgefe_Automatico As Boolean,varAverbamentoPorDefeitoES As Boolean,varTipoDocIdent As Integer,varNumeroDocIdent As String,varValidadeDocIdent As DateTime)
        ' A new instance rather than a load. IsNew is cleared further down so Save updates instead
        ' of inserting.
        Dim item As New Escola()
        
        ' The key chosen here decides which row the update writes to.
        item.Pk_Escola = varPk_Escola
        
        ' From here on, each assignment goes through the same property setter Insert uses, so the
        ' NULL-versus-value rules are identical for both methods.
        item.Fk_EscolaMISI = varFk_EscolaMISI
        
        item.CodigoEscola = varCodigoEscola
        
        item.NomeEscola = varNomeEscola
        
        item.CodCliente = varCodCliente
        
        ' Passing the 0 that Fk_Dre returned for a NULL row turns FK_DRE into 0 on save.
        item.Fk_Dre = varFk_Dre
        
        item.Fk_Cae = varFk_Cae
        
        item.Morada = varMorada
        
        item.Fk_CodigoPostal = varFk_CodigoPostal
        
        item.Telefone = varTelefone
        
        item.Telemovel = varTelemovel
        
        item.Fax = varFax
        
        item.Email = varEmail
        
        item.PortariaEscola = varPortariaEscola
        
        ' Passing the 1 Jan 1900 read from a NULL DataPortaria stores that date for real.
        item.DataPortaria = varDataPortaria
        
        item.ObsPortaria = varObsPortaria
        
        item.Fk_Distrito = varFk_Distrito
        
        item.Fk_Concelho = varFk_Concelho
        
        item.Fk_Freguesia = varFk_Freguesia
        
        item.Fk_OrgaoGestao = varFk_OrgaoGestao
        
        item.NomeOrgaoGestao = varNomeOrgaoGestao
        
        item.SexoOrgaoGestao = varSexoOrgaoGestao
        
        item.Fk_ServicosAdm = varFk_ServicosAdm
        
        item.NomeServicosAdm = varNomeServicosAdm
        
        item.SexoServicosAdm = varSexoServicosAdm
        
        item.Nif = varNif
        
        item.Nib = varNib
        
        item.Fk_Natureza = varFk_Natureza
        
        item.NumAlvara = varNumAlvara
        
        item.InicioActividade = varInicioActividade
        
        item.NomeImpressao = varNomeImpressao
        
        item.Fk_TipoContratoME = varFk_TipoContratoME
        
        ' The caller's CreatedOn replaces the stored one, even on an update.
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.LocalidadeImpressao = varLocalidadeImpressao
        
        item.Niss = varNiss
        
        item.Ncga = varNcga
        
        item.CodigoPFEB = varCodigoPFEB
        
        item.Morada2 = varMorada2
        
        item.NumIDAngola = varNumIDAngola
        
        item.Fk_Provincia = varFk_Provincia
        
        item.Fk_Municipio = varFk_Municipio
        
        item.Fk_Comuna = varFk_Comuna
        
        item.TipoOrgaoGestao = varTipoOrgaoGestao
        
        item.TipoServicoAdministrativo = varTipoServicoAdministrativo
        
        item.CodigoMunicipio = varCodigoMunicipio
        
        item.EndpointCentralMatriculas = varEndpointCentralMatriculas
        
        item.AppKey = varAppKey
        
        ' Every Boolean column is overwritten with the passed value. A previously NULL
        ' UsaSemestres becomes True or False.
        item.UsaSemestres = varUsaSemestres
        
        item.EscolaE360 = varEscolaE360
        
        item.AnoInicialSemestres = varAnoInicialSemestres
        
        item.Igefe_Automatico = varIgefe_Automatico
        
        item.AverbamentoPorDefeitoES = varAverbamentoPorDefeitoES
        
        item.TipoDocIdent = varTipoDocIdent
        
        item.NumeroDocIdent = varNumeroDocIdent
        
        ' Last column assignment. Every column of the row is now set before IsNew is cleared.
        item.ValidadeDocIdent = varValidadeDocIdent
        
        ' Undoes the MarkNew done by the default constructor. Without this line Save would treat
        ' the record as new and insert a fresh row, with a database-assigned key, instead of
        ' updating the row named by varPk_Escola.
        item.IsNew = False
        ' Same identity choice as Insert: the request user inside ASP.NET, the thread principal
        ' otherwise.
        If System.Web.HttpContext.Current IsNot Nothing Then
            ' Same identity source as Insert for the ASP.NET case.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            ' Same fallback to the thread principal as Insert.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region
#End Region
    
#Region "Typed Columns"
    
    
        ''' <summary>
        ''' Every accessor in this region is positional. Its index must equal the column's place in
        ''' the Add order in GetTableSchema, where index 0 is PK_Escola. Going through Schema builds
        ''' the table on first use, so these work before any Escola has been created.
        ''' </summary>
        Public Shared ReadOnly Property Pk_EscolaColumn() As TableSchema.TableColumn
            Get
                ' Index 0, PK_Escola.
                Return Schema.Columns(0)
            End Get
        End Property
    
        Public Shared ReadOnly Property Fk_EscolaMISIColumn() As TableSchema.TableColumn
            Get
                ' Index 1, FK_EscolaMISI, the second column added.
                Return Schema.Columns(1)
            End Get
        End Property
    
        Public Shared ReadOnly Property CodigoEscolaColumn() As TableSchema.TableColumn
            Get
                ' Index 2, CodigoEscola.
                Return Schema.Columns(2)
            End Get
        End Property
    
        Public Shared ReadOnly Property NomeEscolaColumn() As TableSchema.TableColumn
            Get
                ' Index 3, NomeEscola.
                Return Schema.Columns(3)
            End Get
        End Property
    
        Public Shared ReadOnly Property CodClienteColumn() As TableSchema.TableColumn
            Get
                ' Index 4, CodCliente.
                Return Schema.Columns(4)
            End Get
        End Property
    
        ''' <summary>
        ''' Index 5 is FK_DRE, the sixth column added: PK_Escola, FK_EscolaMISI, CodigoEscola,
        ''' NomeEscola, CodCliente, FK_DRE.
        ''' </summary>
        Public Shared ReadOnly Property Fk_DreColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
    
        Public Shared ReadOnly Property Fk_CaeColumn() As TableSchema.TableColumn
            Get
                ' Index 6, FK_CAE.
                Return Schema.Columns(6)
            End Get
        End Property
    
        Public Shared ReadOnly Property MoradaColumn() As TableSchema.TableColumn
            Get
                ' Index 7, Morada.
                Return Schema.Columns(7)
            End Get
        End Property
    
        Public Shared ReadOnly Property Fk_CodigoPostalColumn() As TableSchema.TableColumn
            Get
                ' Index 8, FK_CodigoPostal.
                Return Schema.Columns(8)
            End Get
        End Property
    
        Public Shared ReadOnly Property TelefoneColumn() As TableSchema.TableColumn
            Get
                ' Index 9, Telefone.
                Return Schema.Columns(9)
            End Get
        End Property
    
        Public Shared ReadOnly Property TelemovelColumn() As TableSchema.TableColumn
            Get
                ' Index 10, Telemovel.
                Return Schema.Columns(10)
            End Get
        End Property
    
        Public Shared ReadOnly Property FaxColumn() As TableSchema.TableColumn
            Get
                ' Index 11, Fax.
                Return Schema.Columns(11)
            End Get
        End Property
    
        Public Shared ReadOnly Property EmailColumn() As TableSchema.TableColumn
            Get
                ' Index 12, Email.
                Return Schema.Columns(12)
            End Get
        End Property
    
        Public Shared ReadOnly Property PortariaEscolaColumn() As TableSchema.TableColumn
            Get
                ' Index 13, PortariaEscola.
                Return Schema.Columns(13)
            End Get
        End Property
    
        Public Shared ReadOnly Property DataPortariaColumn() As TableSchema.TableColumn
            Get
                ' Index 14, DataPortaria.
                Return Schema.Columns(14)
            End Get
        End Property
    
        Public Shared ReadOnly Property ObsPortariaColumn() As TableSchema.TableColumn
            Get
                ' Index 15, ObsPortaria.
                Return Schema.Columns(15)
            End Get
        End Property
    
        Public Shared ReadOnly Property Fk_DistritoColumn() As TableSchema.TableColumn
            Get
                ' Index 16, FK_Distrito.
                Return Schema.Columns(16)
            End Get
        End Property
    
        Public Shared ReadOnly Property Fk_ConcelhoColumn() As TableSchema.TableColumn
            Get
                ' Index 17, FK_Concelho.
                Return Schema.Columns(17)
            End Get
        End Property
    
        Public Shared ReadOnly Property Fk_FreguesiaColumn() As TableSchema.TableColumn
            Get
                ' Index 18, FK_Freguesia.
                Return Schema.Columns(18)
            End Get
        End Property
    
        Public Shared ReadOnly Property Fk_OrgaoGestaoColumn() As TableSchema.TableColumn
            Get
                ' Index 19, FK_OrgaoGestao.
                Return Schema.Columns(19)
            End Get
        End Property
    
        Public Shared ReadOnly Property NomeOrgaoGestaoColumn() As TableSchema.TableColumn
            Get
                ' Index 20, NomeOrgaoGestao.
                Return Schema.Columns(20)
            End Get
        End Property
    
        Public Shared ReadOnly Property SexoOrgaoGestaoColumn() As TableSchema.TableColumn
            Get
                ' Index 21, SexoOrgaoGestao.
                Return Schema.Columns(21)
            End Get
        End Property
    
        Public Shared ReadOnly Property Fk_ServicosAdmColumn() As TableSchema.TableColumn
            Get
                ' Index 22, FK_ServicosAdm.
                Return Schema.Columns(22)
            End Get
        End Property
    
        Public Shared ReadOnly Property NomeServicosAdmColumn() As TableSchema.TableColumn
            Get
                ' Index 23, NomeServicosAdm.
                Return Schema.Columns(23)
            End Get
        End Property
    
        Public Shared ReadOnly Property SexoServicosAdmColumn() As TableSchema.TableColumn
            Get
                ' Index 24, SexoServicosAdm.
                Return Schema.Columns(24)
            End Get
        End Property
    
        Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
            Get
                ' Index 25, NIF.
                Return Schema.Columns(25)
            End Get
        End Property
    
        Public Shared ReadOnly Property NibColumn() As TableSchema.TableColumn
            Get
                ' Index 26, NIB.
                Return Schema.Columns(26)
            End Get
        End Property
    
        Public Shared ReadOnly Property Fk_NaturezaColumn() As TableSchema.TableColumn
            Get
                ' Index 27, FK_Natureza.
                Return Schema.Columns(27)
            End Get
        End Property
    
        Public Shared ReadOnly Property NumAlvaraColumn() As TableSchema.TableColumn
            Get
                ' Index 28, NumAlvara.
                Return Schema.Columns(28)
            End Get
        End Property
    
        Public Shared ReadOnly Property InicioActividadeColumn() As TableSchema.TableColumn
            Get
                ' Index 29, InicioActividade.
                Return Schema.Columns(29)
            End Get
        End Property
    
        Public Shared ReadOnly Property NomeImpressaoColumn() As TableSchema.TableColumn
            Get
                ' Index 30, NomeImpressao.
                Return Schema.Columns(30)
            End Get
        End Property
    
        Public Shared ReadOnly Property Fk_TipoContratoMEColumn() As TableSchema.TableColumn
            Get
                ' Index 31, FK_TipoContratoME, the last column before the audit group.
                Return Schema.Columns(31)
            End Get
        End Property
    
        ''' <summary>
        ''' Index 32, matching CreatedOn's place in the Add order; the audit columns follow at 33 to
        ''' 35.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(32)
            End Get
        End Property
    
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                ' Index 33, CreatedBy.
                Return Schema.Columns(33)
            End Get
        End Property
    
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 34, ModifiedOn.
                Return Schema.Columns(34)
            End Get
        End Property
    
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 35, ModifiedBy.
                Return Schema.Columns(35)
            End Get
        End Property
    
        Public Shared ReadOnly Property LocalidadeImpressaoColumn() As TableSchema.TableColumn
            Get
                ' Index 36, LocalidadeImpressao.
                Return Schema.Columns(36)
            End Get
        End Property
    
        Public Shared ReadOnly Property NissColumn() As TableSchema.TableColumn
            Get
                ' Index 37, NISS.
                Return Schema.Columns(37)
            End Get
        End Property
    
        Public Shared ReadOnly Property NcgaColumn() As TableSchema.TableColumn
            Get
                ' Index 38, NCGA.
                Return Schema.Columns(38)
            End Get
        End Property
    
        Public Shared ReadOnly Property CodigoPFEBColumn() As TableSchema.TableColumn
            Get
                ' Index 39, CodigoPFEB.
                Return Schema.Columns(39)
            End Get
        End Property
    
        Public Shared ReadOnly Property Morada2Column() As TableSchema.TableColumn
            Get
                ' Index 40, Morada2.
                Return Schema.Columns(40)
            End Get
        End Property
    
        Public Shared ReadOnly Property NumIDAngolaColumn() As TableSchema.TableColumn
            Get
                ' Index 41, NumIDAngola.
                Return Schema.Columns(41)
            End Get
        End Property
    
        Public Shared ReadOnly Property Fk_ProvinciaColumn() As TableSchema.TableColumn
            Get
                ' Index 42, FK_Provincia.
                Return Schema.Columns(42)
            End Get
        End Property
    
        Public Shared ReadOnly Property Fk_MunicipioColumn() As TableSchema.TableColumn
            Get
                ' Index 43, FK_Municipio.
                Return Schema.Columns(43)
            End Get
        End Property
    
        Public Shared ReadOnly Property Fk_ComunaColumn() As TableSchema.TableColumn
            Get
                ' Index 44, FK_Comuna.
                Return Schema.Columns(44)
            End Get
        End Property
    
        Public Shared ReadOnly Property TipoOrgaoGestaoColumn() As TableSchema.TableColumn
            Get
                ' Index 45, TipoOrgaoGestao.
                Return Schema.Columns(45)
            End Get
        End Property
    
        Public Shared ReadOnly Property TipoServicoAdministrativoColumn() As TableSchema.TableColumn
            Get
                ' Index 46, TipoServicoAdministrativo.
                Return Schema.Columns(46)
            End Get
        End Property
    
        Public Shared ReadOnly Property CodigoMunicipioColumn() As TableSchema.TableColumn
            Get
                ' Index 47, CodigoMunicipio.
                Return Schema.Columns(47)
            End Get
        End Property
    
        Public Shared ReadOnly Property EndpointCentralMatriculasColumn() As TableSchema.TableColumn
            Get
                ' Index 48, EndpointCentralMatriculas.
                Return Schema.Columns(48)
            End Get
        End Property
    
        Public Shared ReadOnly Property AppKeyColumn() As TableSchema.TableColumn
            Get
                ' Index 49, AppKey.
                Return Schema.Columns(49)
            End Get
        End Property
    
        Public Shared ReadOnly Property UsaSemestresColumn() As TableSchema.TableColumn
            Get
                ' Index 50, UsaSemestres, the first Boolean column.
                Return Schema.Columns(50)
            End Get
        End Property
    
        Public Shared ReadOnly Property EscolaE360Column() As TableSchema.TableColumn
            Get
                ' Index 51, EscolaE360.
                Return Schema.Columns(51)
            End Get
        End Property
    
        Public Shared ReadOnly Property AnoInicialSemestresColumn() As TableSchema.TableColumn
            Get
                ' Index 52, AnoInicialSemestres.
                Return Schema.Columns(52)
            End Get
        End Property
    
        Public Shared ReadOnly Property Igefe_AutomaticoColumn() As TableSchema.TableColumn
            Get
                ' Index 53, IGEFE_Automatico.
                Return Schema.Columns(53)
            End Get
        End Property
    
        Public Shared ReadOnly Property AverbamentoPorDefeitoESColumn() As TableSchema.TableColumn
            Get
                ' Index 54, AverbamentoPorDefeitoES.
                Return Schema.Columns(54)
            End Get
        End Property
    
        Public Shared ReadOnly Property TipoDocIdentColumn() As TableSchema.TableColumn
            Get
                ' Index 55, TipoDocIdent.
                Return Schema.Columns(55)
            End Get
        End Property
    
        Public Shared ReadOnly Property NumeroDocIdentColumn() As TableSchema.TableColumn
            Get
                ' Index 56, NumeroDocIdent.
                Return Schema.Columns(56)
            End Get
        End Property
    
        ''' <summary>
        ''' Index 57 is the last one: 58 columns in all, matching the 58 names in the Columns
        ''' structure.
        ''' </summary>
        Public Shared ReadOnly Property ValidadeDocIdentColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(57)
            End Get
        End Property
    
#End Region
    
End Class
End Namespace
