' Maps one row of the dbo table R_Mod3DREBufete to an object whose typed properties read and write
' column values held by name in the ActiveRecord base class. Every constructor first calls
' SetSQLProps, so the shared column description exists and is registered with the named provider
' before defaults are applied or a row is loaded. Nullable numeric and date columns are exposed as
' plain values that turn null into 0 or 1900-01-01, and companion HasValue properties report or
' set the null state. The shared Insert and Update methods copy a full argument list into a fresh
' instance and save it under the current web or thread user name. The Column properties return
' schema entries by position, so their indexes depend on the order in which GetTableSchema adds
' the columns.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
''' <summary>
''' Active record for table R_Mod3DREBufete in schema dbo, reached through the SubSonicProviderGallerex
''' provider. The column definitions are shared by all instances and built once, on first use.
''' </summary>
<System.Serializable()> _
Public Class Mod3DREBufete
    Inherits ActiveRecord(Of Mod3DREBufete)
#Region "Default Settings"
    ''' <summary>
    ''' Parameterless constructor, also used by Insert and Update: it builds the schema if needed,
    ''' applies column defaults through InitSetDefaults, and marks the instance new so that a plain
    ''' Save inserts a row.
    ''' </summary>
    Public Sub New()
        ' This has to run before any defaulting or loading, because those steps work from the
        ' shared column list. On the first instance of the class, this call is what builds that
        ' list.
        SetSQLProps()
        InitSetDefaults()
        ' MarkNew sets IsNew. Update clears that flag afterwards to turn the save into an update.
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' When useDatabaseDefaults is False, neither SetDefaults nor ForceDefaults runs, so the
    ''' columns start with no assigned values. When it is True, ForceDefaults is used instead of the
    ''' SetDefaults path that the parameterless constructor takes.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        ' The branch only decides how defaults are filled. MarkNew runs either way, so both
        ' variants produce a record that Save will insert.
        If useDatabaseDefaults
            ForceDefaults()
        End If
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' New(), New(keyID) and New(columnName, columnValue) call this wrapper, and New(Boolean) does
    ''' not. A change here therefore affects three of the four constructors.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
    
    ''' <summary>
    ''' Loads the row whose primary key equals keyID, for example New Mod3DREBufete(12) for the row
    ''' with PK_Mod3DREBufete 12. Defaults are applied before the load, so any column the load fills
    ''' replaces its default. MarkNew is not called here.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        ' Defaults come first, so a load that fills columns is the last writer.
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads by one column instead of the key. columnName should be one of the strings in the
    ''' Columns structure, for example Columns.Tipo, so that it matches a name the schema knows.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Protected and Shared, so instance constructors and derived code can force schema
    ''' construction without an instance. It only delegates to GetTableSchema, which skips its work
    ''' once the schema is initialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    
#End Region
    
#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Shared lazy accessor. CreateQuery and every Column property read the table description
    ''' through it, so static callers get a built schema even if no instance has been constructed
    ''' yet.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema stays Nothing until GetTableSchema assigns it at the end of its build, so
            ' the first call from here triggers the whole construction.
            If BaseSchema Is Nothing Then
                SetSQLProps
            End If
            Return BaseSchema
        End Get
    End Property
    
    ''' <summary>
    ''' Builds the table description once, guarded by IsSchemaInitialized. Columns are added in a
    ''' fixed order that assigns positions 0 to 28. The Column properties near the end of the class
    ''' index by those positions, so inserting or moving an Add shifts every later index and breaks
    ''' them unless they are renumbered.
    ''' </summary>
    Private Shared Sub GetTableSchema() 
        ' When the schema already exists, nothing below runs, so the work and the provider
        ' registration happen once per process in the normal path.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As TableSchema.Table = New TableSchema.Table("R_Mod3DREBufete", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            ' Starts from an empty collection. The position of each column is simply the order of
            ' the Add calls that follow.
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            ' The schema name qualifies the table, so generated SQL refers to dbo.R_Mod3DREBufete.
            tblSchema.SchemaName = "dbo"
            'columns
            
            Dim colvarPkMod3DREBufete As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' The database name is upper-case PK_Mod3DREBufete, while the property and the Columns
            ' field use Pk_. Only the string values have to match the database.
            colvarPkMod3DREBufete.ColumnName = "PK_Mod3DREBufete"
            colvarPkMod3DREBufete.DataType = DbType.Int32
            colvarPkMod3DREBufete.MaxLength = 0
            ' AutoIncrement marks the key as assigned by the database. Insert therefore never sets
            ' Pk_Mod3DREBufete, while Update sets it to choose the row.
            colvarPkMod3DREBufete.AutoIncrement = true
            ' This is the only non-nullable column, which is why its property reads a plain
            ' Integer with no null substitution.
            colvarPkMod3DREBufete.IsNullable = false
            ' This is the sole primary key. LoadByKey in New(keyID) and the update issued by
            ' Update both identify the row through it.
            colvarPkMod3DREBufete.IsPrimaryKey = true
            colvarPkMod3DREBufete.IsForeignKey = false
            colvarPkMod3DREBufete.IsReadOnly = false
            tblSchema.Columns.Add(colvarPkMod3DREBufete)
            
            ' Position 1. It is a nullable Int32 with IsForeignKey set to False, so this schema
            ' declares no relation to another table and any link is by value only.
            Dim colvarFkMod3DRE As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFkMod3DRE.ColumnName = "FK_Mod3DRE"
            colvarFkMod3DRE.DataType = DbType.Int32
            colvarFkMod3DRE.MaxLength = 0
            colvarFkMod3DRE.AutoIncrement = false
            ' Nullable in the database. The Fk_Mod3DRE getter reports null as 0, and
            ' Fk_Mod3DREHasValue distinguishes the two cases.
            colvarFkMod3DRE.IsNullable = true
            colvarFkMod3DRE.IsPrimaryKey = false
            colvarFkMod3DRE.IsForeignKey = false
            colvarFkMod3DRE.IsReadOnly = false
            tblSchema.Columns.Add(colvarFkMod3DRE)
            
            ' Position 2. It is a nullable integer handled with the same 0-for-null pattern as
            ' Fk_Mod3DRE.
            Dim colvarTipo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarTipo.ColumnName = "Tipo"
            colvarTipo.DataType = DbType.Int32
            colvarTipo.MaxLength = 0
            colvarTipo.AutoIncrement = false
            colvarTipo.IsNullable = true
            colvarTipo.IsPrimaryKey = false
            colvarTipo.IsForeignKey = false
            colvarTipo.IsReadOnly = false
            tblSchema.Columns.Add(colvarTipo)
            
            ' Position 3. It is the first of three AnsiString columns: non-Unicode text limited to
            ' 50 characters.
            Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarDescricao.ColumnName = "Descricao"
            ' AnsiString maps to a non-Unicode database string, so characters outside the database
            ' code page may not round-trip.
            colvarDescricao.DataType = DbType.AnsiString
            ' A limit of 50 characters is recorded here. The Descricao property setter does not
            ' check length, so longer values first meet this limit at the database.
            colvarDescricao.MaxLength = 50
            colvarDescricao.AutoIncrement = false
            colvarDescricao.IsNullable = true
            colvarDescricao.IsPrimaryKey = false
            colvarDescricao.IsForeignKey = false
            colvarDescricao.IsReadOnly = false
            tblSchema.Columns.Add(colvarDescricao)
            
            ' Position 4. Ciclo1A through Outros, positions 4 to 24, are 21 nullable Double
            ' columns with identical flags. Only ColumnName differs among them.
            Dim colvarCiclo1A As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCiclo1A.ColumnName = "Ciclo1A"
            ' The brackets in DbType.[Double] are needed because Double is a Visual Basic keyword.
            ' They select the enum member and do not change its meaning.
            colvarCiclo1A.DataType = DbType.[Double]
            ' MaxLength is 0 for fixed-size types such as Double, Int32 and DateTime. Only the
            ' string columns carry a real length.
            colvarCiclo1A.MaxLength = 0
            colvarCiclo1A.AutoIncrement = false
            colvarCiclo1A.IsNullable = true
            colvarCiclo1A.IsPrimaryKey = false
            colvarCiclo1A.IsForeignKey = false
            colvarCiclo1A.IsReadOnly = false
            tblSchema.Columns.Add(colvarCiclo1A)
            
            ' Position 5, read back by Ciclo1BColumn as Schema.Columns(5).
            Dim colvarCiclo1B As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCiclo1B.ColumnName = "Ciclo1B"
            colvarCiclo1B.DataType = DbType.[Double]
            colvarCiclo1B.MaxLength = 0
            colvarCiclo1B.AutoIncrement = false
            colvarCiclo1B.IsNullable = true
            colvarCiclo1B.IsPrimaryKey = false
            colvarCiclo1B.IsForeignKey = false
            colvarCiclo1B.IsReadOnly = false
            tblSchema.Columns.Add(colvarCiclo1B)
            
            ' Position 6.
            Dim colvarCiclo1SD As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCiclo1SD.ColumnName = "Ciclo1SD"
            colvarCiclo1SD.DataType = DbType.[Double]
            colvarCiclo1SD.MaxLength = 0
            colvarCiclo1SD.AutoIncrement = false
            colvarCiclo1SD.IsNullable = true
            colvarCiclo1SD.IsPrimaryKey = false
            colvarCiclo1SD.IsForeignKey = false
            colvarCiclo1SD.IsReadOnly = false
            tblSchema.Columns.Add(colvarCiclo1SD)
            
            ' Position 7. Each group of A, B and SD columns takes three consecutive positions, so
            ' Ciclo2A, Ciclo2B and Ciclo2SD occupy 7, 8 and 9.
            Dim colvarCiclo2A As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCiclo2A.ColumnName = "Ciclo2A"
            colvarCiclo2A.DataType = DbType.[Double]
            colvarCiclo2A.MaxLength = 0
            colvarCiclo2A.AutoIncrement = false
            colvarCiclo2A.IsNullable = true
            colvarCiclo2A.IsPrimaryKey = false
            colvarCiclo2A.IsForeignKey = false
            colvarCiclo2A.IsReadOnly = false
            tblSchema.Columns.Add(colvarCiclo2A)
            
            Dim colvarCiclo2B As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCiclo2B.ColumnName = "Ciclo2B"
            colvarCiclo2B.DataType = DbType.[Double]
            colvarCiclo2B.MaxLength = 0
            colvarCiclo2B.AutoIncrement = false
            colvarCiclo2B.IsNullable = true
            colvarCiclo2B.IsPrimaryKey = false
            colvarCiclo2B.IsForeignKey = false
            colvarCiclo2B.IsReadOnly = false
            tblSchema.Columns.Add(colvarCiclo2B)
            
            Dim colvarCiclo2SD As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCiclo2SD.ColumnName = "Ciclo2SD"
            colvarCiclo2SD.DataType = DbType.[Double]
            colvarCiclo2SD.MaxLength = 0
            colvarCiclo2SD.AutoIncrement = false
            colvarCiclo2SD.IsNullable = true
            colvarCiclo2SD.IsPrimaryKey = false
            colvarCiclo2SD.IsForeignKey = false
            colvarCiclo2SD.IsReadOnly = false
            tblSchema.Columns.Add(colvarCiclo2SD)
            
            ' Position 10, starting the third Ciclo group at 10, 11 and 12.
            Dim colvarCiclo3A As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCiclo3A.ColumnName = "Ciclo3A"
            colvarCiclo3A.DataType = DbType.[Double]
            colvarCiclo3A.MaxLength = 0
            colvarCiclo3A.AutoIncrement = false
            colvarCiclo3A.IsNullable = true
            colvarCiclo3A.IsPrimaryKey = false
            colvarCiclo3A.IsForeignKey = false
            colvarCiclo3A.IsReadOnly = false
            tblSchema.Columns.Add(colvarCiclo3A)
            
            Dim colvarCiclo3B As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCiclo3B.ColumnName = "Ciclo3B"
            colvarCiclo3B.DataType = DbType.[Double]
            colvarCiclo3B.MaxLength = 0
            colvarCiclo3B.AutoIncrement = false
            colvarCiclo3B.IsNullable = true
            colvarCiclo3B.IsPrimaryKey = false
            colvarCiclo3B.IsForeignKey = false
            colvarCiclo3B.IsReadOnly = false
            tblSchema.Columns.Add(colvarCiclo3B)
            
            Dim colvarCiclo3SD As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCiclo3SD.ColumnName = "Ciclo3SD"
            colvarCiclo3SD.DataType = DbType.[Double]
            colvarCiclo3SD.MaxLength = 0
            colvarCiclo3SD.AutoIncrement = false
            colvarCiclo3SD.IsNullable = true
            colvarCiclo3SD.IsPrimaryKey = false
            colvarCiclo3SD.IsForeignKey = false
            colvarCiclo3SD.IsReadOnly = false
            tblSchema.Columns.Add(colvarCiclo3SD)
            
            ' Position 13. SecA, SecB and SecSD take 13, 14 and 15.
            Dim colvarSecA As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarSecA.ColumnName = "SecA"
            colvarSecA.DataType = DbType.[Double]
            colvarSecA.MaxLength = 0
            colvarSecA.AutoIncrement = false
            colvarSecA.IsNullable = true
            colvarSecA.IsPrimaryKey = false
            colvarSecA.IsForeignKey = false
            colvarSecA.IsReadOnly = false
            tblSchema.Columns.Add(colvarSecA)
            
            Dim colvarSecB As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarSecB.ColumnName = "SecB"
            colvarSecB.DataType = DbType.[Double]
            colvarSecB.MaxLength = 0
            colvarSecB.AutoIncrement = false
            colvarSecB.IsNullable = true
            colvarSecB.IsPrimaryKey = false
            colvarSecB.IsForeignKey = false
            colvarSecB.IsReadOnly = false
            tblSchema.Columns.Add(colvarSecB)
            
            Dim colvarSecSD As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarSecSD.ColumnName = "SecSD"
            colvarSecSD.DataType = DbType.[Double]
            colvarSecSD.MaxLength = 0
            colvarSecSD.AutoIncrement = false
            colvarSecSD.IsNullable = true
            colvarSecSD.IsPrimaryKey = false
            colvarSecSD.IsForeignKey = false
            colvarSecSD.IsReadOnly = false
            tblSchema.Columns.Add(colvarSecSD)
            
            ' Position 16. POPHBasicoA, POPHBasicoB and POPHBasicoSD take 16, 17 and 18.
            Dim colvarPOPHBasicoA As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarPOPHBasicoA.ColumnName = "POPHBasicoA"
            colvarPOPHBasicoA.DataType = DbType.[Double]
            colvarPOPHBasicoA.MaxLength = 0
            colvarPOPHBasicoA.AutoIncrement = false
            colvarPOPHBasicoA.IsNullable = true
            colvarPOPHBasicoA.IsPrimaryKey = false
            colvarPOPHBasicoA.IsForeignKey = false
            colvarPOPHBasicoA.IsReadOnly = false
            tblSchema.Columns.Add(colvarPOPHBasicoA)
            
            Dim colvarPOPHBasicoB As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarPOPHBasicoB.ColumnName = "POPHBasicoB"
            colvarPOPHBasicoB.DataType = DbType.[Double]
            colvarPOPHBasicoB.MaxLength = 0
            colvarPOPHBasicoB.AutoIncrement = false
            colvarPOPHBasicoB.IsNullable = true
            colvarPOPHBasicoB.IsPrimaryKey = false
            colvarPOPHBasicoB.IsForeignKey = false
            colvarPOPHBasicoB.IsReadOnly = false
            tblSchema.Columns.Add(colvarPOPHBasicoB)
            
            Dim colvarPOPHBasicoSD As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarPOPHBasicoSD.ColumnName = "POPHBasicoSD"
            colvarPOPHBasicoSD.DataType = DbType.[Double]
            colvarPOPHBasicoSD.MaxLength = 0
            colvarPOPHBasicoSD.AutoIncrement = false
            colvarPOPHBasicoSD.IsNullable = true
            colvarPOPHBasicoSD.IsPrimaryKey = false
            colvarPOPHBasicoSD.IsForeignKey = false
            colvarPOPHBasicoSD.IsReadOnly = false
            tblSchema.Columns.Add(colvarPOPHBasicoSD)
            
            ' Position 19. POPHSecA, POPHSecB and POPHSecSD take 19, 20 and 21.
            Dim colvarPOPHSecA As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarPOPHSecA.ColumnName = "POPHSecA"
            colvarPOPHSecA.DataType = DbType.[Double]
            colvarPOPHSecA.MaxLength = 0
            colvarPOPHSecA.AutoIncrement = false
            colvarPOPHSecA.IsNullable = true
            colvarPOPHSecA.IsPrimaryKey = false
            colvarPOPHSecA.IsForeignKey = false
            colvarPOPHSecA.IsReadOnly = false
            tblSchema.Columns.Add(colvarPOPHSecA)
            
            Dim colvarPOPHSecB As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarPOPHSecB.ColumnName = "POPHSecB"
            colvarPOPHSecB.DataType = DbType.[Double]
            colvarPOPHSecB.MaxLength = 0
            colvarPOPHSecB.AutoIncrement = false
            colvarPOPHSecB.IsNullable = true
            colvarPOPHSecB.IsPrimaryKey = false
            colvarPOPHSecB.IsForeignKey = false
            colvarPOPHSecB.IsReadOnly = false
            tblSchema.Columns.Add(colvarPOPHSecB)
            
            Dim colvarPOPHSecSD As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarPOPHSecSD.ColumnName = "POPHSecSD"
            colvarPOPHSecSD.DataType = DbType.[Double]
            colvarPOPHSecSD.MaxLength = 0
            colvarPOPHSecSD.AutoIncrement = false
            colvarPOPHSecSD.IsNullable = true
            colvarPOPHSecSD.IsPrimaryKey = false
            colvarPOPHSecSD.IsForeignKey = false
            colvarPOPHSecSD.IsReadOnly = false
            tblSchema.Columns.Add(colvarPOPHSecSD)
            
            ' Position 22. Professores, Funcionarios and Outros take 22, 23 and 24, the last of
            ' the Double columns.
            Dim colvarProfessores As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarProfessores.ColumnName = "Professores"
            colvarProfessores.DataType = DbType.[Double]
            colvarProfessores.MaxLength = 0
            colvarProfessores.AutoIncrement = false
            colvarProfessores.IsNullable = true
            colvarProfessores.IsPrimaryKey = false
            colvarProfessores.IsForeignKey = false
            colvarProfessores.IsReadOnly = false
            tblSchema.Columns.Add(colvarProfessores)
            
            Dim colvarFuncionarios As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarFuncionarios.ColumnName = "Funcionarios"
            colvarFuncionarios.DataType = DbType.[Double]
            colvarFuncionarios.MaxLength = 0
            colvarFuncionarios.AutoIncrement = false
            colvarFuncionarios.IsNullable = true
            colvarFuncionarios.IsPrimaryKey = false
            colvarFuncionarios.IsForeignKey = false
            colvarFuncionarios.IsReadOnly = false
            tblSchema.Columns.Add(colvarFuncionarios)
            
            Dim colvarOutros As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarOutros.ColumnName = "Outros"
            colvarOutros.DataType = DbType.[Double]
            colvarOutros.MaxLength = 0
            colvarOutros.AutoIncrement = false
            colvarOutros.IsNullable = true
            colvarOutros.IsPrimaryKey = false
            colvarOutros.IsForeignKey = false
            colvarOutros.IsReadOnly = false
            tblSchema.Columns.Add(colvarOutros)
            
            ' Position 25. It is a nullable DateTime whose getter reports null as 1 January 1900.
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = false
            colvarCreatedOn.IsNullable = true
            colvarCreatedOn.IsPrimaryKey = false
            colvarCreatedOn.IsForeignKey = false
            colvarCreatedOn.IsReadOnly = false
            tblSchema.Columns.Add(colvarCreatedOn)
            
            ' Position 26. It is an AnsiString limited to 50 characters, like Descricao.
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = false
            colvarCreatedBy.IsNullable = true
            colvarCreatedBy.IsPrimaryKey = false
            colvarCreatedBy.IsForeignKey = false
            colvarCreatedBy.IsReadOnly = false
            tblSchema.Columns.Add(colvarCreatedBy)
            
            ' Position 27, the second nullable DateTime.
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = false
            colvarModifiedOn.IsNullable = true
            colvarModifiedOn.IsPrimaryKey = false
            colvarModifiedOn.IsForeignKey = false
            colvarModifiedOn.IsReadOnly = false
            tblSchema.Columns.Add(colvarModifiedOn)
            
            ' Position 28, the last Add. The collection therefore holds 29 columns, and 28 is the
            ' highest index a Column property may use.
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = false
            colvarModifiedBy.IsNullable = true
            colvarModifiedBy.IsPrimaryKey = false
            colvarModifiedBy.IsForeignKey = false
            colvarModifiedBy.IsReadOnly = false
            tblSchema.Columns.Add(colvarModifiedBy)
            
            ' BaseSchema is assigned only after every column has been added, so the Schema
            ' accessor never returns a half-built table from this thread.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("R_Mod3DREBufete",tblSchema)
        End If
    End Sub

    ''' <summary>
    ''' Going through the Schema property rather than BaseSchema means a query can be created before
    ''' any instance exists and still gets a built table.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    
    ''' <summary>
    ''' Each mapped property is serialized as an XML attribute, while every HasValue property is
    ''' marked XmlIgnore. A null numeric column therefore serializes as 0, and a null date as 1
    ''' January 1900, so the null state does not survive an XML round trip.
    ''' </summary>
    <XmlAttribute("Pk_Mod3DREBufete")> _
    Public Property Pk_Mod3DREBufete As Integer 
        Get
            ' This is read as a non-nullable Integer because the column is the non-null primary
            ' key, and no null branch is needed.
            Return GetColumnValue(Of Integer) (Columns.Pk_Mod3DREBufete)
        End Get
        Set (ByVal value As Integer)
            ' Update relies on this setter to select the row to overwrite. Insert leaves it alone
            ' so the database assigns the key.
            SetColumnValue(Columns.Pk_Mod3DREBufete,value)
        End Set
    End Property
    
    <XmlAttribute("Fk_Mod3DRE")> _
    Public Property Fk_Mod3DRE As Integer 
        Get
            ' The value is fetched as Nullable(Of Integer) so that a database null can be
            ' detected. Both null and a stored 0 then read as 0.
            Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer)) (Columns.Fk_Mod3DRE)
            If Not c.HasValue Then
                ' This is the null substitute. Callers that must tell a missing value from a real
                ' zero should test Fk_Mod3DREHasValue instead.
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Integer)
            ' The parameter is a non-nullable Integer, so this setter always stores a number.
            ' Clearing the column to null goes through Fk_Mod3DREHasValue = False.
            SetColumnValue(Columns.Fk_Mod3DRE,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_Mod3DREHasValue As Boolean
        Get
            ' A Nullable(Of Integer) with no value compares Is Nothing as True, so this returns
            ' False exactly when the column is null.
            If GetColumnValue(Of System.Nullable(Of Integer)) (Columns.Fk_Mod3DRE) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            ' The current value is read first so that setting True can leave an existing number in
            ' place.
            Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer)) (Columns.Fk_Mod3DRE)
            If Not value Then
                ' False writes Nothing, making the column null. The getter then reads 0 and this
                ' property reads False.
                SetColumnValue(Columns.Fk_Mod3DRE, Nothing)
            ElseIf value And Not c.HasValue Then
                ' True fills in 0 only when the column is null. If Fk_Mod3DRE holds 7, setting
                ' True keeps 7. If it is null, setting True stores 0, so both Fk_Mod3DRE and the
                ' HasValue property then read as a real value.
                SetColumnValue(Columns.Fk_Mod3DRE, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("Tipo")> _
    Public Property Tipo As Integer 
        Get
            ' Same null-to-0 pattern as Fk_Mod3DRE. Tipo reads 0 whether the column is null or
            ' holds 0.
            Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer)) (Columns.Tipo)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Integer)
            ' This always writes a number. Use TipoHasValue = False to store null.
            SetColumnValue(Columns.Tipo,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property TipoHasValue As Boolean
        Get
            ' Tests the nullable read directly, without substituting 0, so it reflects the stored
            ' null state.
            If GetColumnValue(Of System.Nullable(Of Integer)) (Columns.Tipo) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer)) (Columns.Tipo)
            If Not value Then
                ' Clears Tipo to null for the next save.
                SetColumnValue(Columns.Tipo, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Writes 0 only when Tipo was null. An existing Tipo such as 3 is left unchanged.
                SetColumnValue(Columns.Tipo, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("Descricao")> _
    Public Property Descricao As String 
        Get
            ' Strings need no substitute. A null Descricao comes back as Nothing, unlike the
            ' numeric properties, which never return a null.
            Return GetColumnValue(Of String) (Columns.Descricao)
        End Get
        Set (ByVal value As String)
            ' Nothing is stored as null. Any string is accepted here regardless of the
            ' 50-character limit in the schema.
            SetColumnValue(Columns.Descricao,value)
        End Set
    End Property
    
    <XmlAttribute("Ciclo1A")> _
    Public Property Ciclo1A As Double 
        Get
            ' From Ciclo1A through Outros, every Double property follows this pattern: a nullable
            ' read, 0 for null, and the stored value otherwise.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo1A)
            If Not c.HasValue Then
                ' Because null becomes 0, arithmetic on these properties treats missing values as
                ' zero. For example, if Ciclo1A holds 2.5 and Ciclo1B is null, Ciclo1A + Ciclo1B
                ' gives 2.5.
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            ' The setter parameter is a plain Double, so assigning 0 stores 0, not null. Only
            ' Ciclo1AHasValue = False produces a null.
            SetColumnValue(Columns.Ciclo1A,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property Ciclo1AHasValue As Boolean
        Get
            ' This returns False for a null column and True for any stored number, including 0.
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo1A) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            ' Reading first lets the True branch leave an existing Ciclo1A value in place.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo1A)
            If Not value Then
                ' Stores null. Afterwards Ciclo1A reads 0 and Ciclo1AHasValue reads False.
                SetColumnValue(Columns.Ciclo1A, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Stores 0 only when the column was null. A held value such as 4.25 is left
                ' unchanged.
                SetColumnValue(Columns.Ciclo1A, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("Ciclo1B")> _
    Public Property Ciclo1B As Double 
        Get
            ' Same null-to-0 read as Ciclo1A.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo1B)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            ' Always stores a number.
            SetColumnValue(Columns.Ciclo1B,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property Ciclo1BHasValue As Boolean
        Get
            ' True only when the Ciclo1B column holds a value.
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo1B) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo1B)
            If Not value Then
                ' Sets Ciclo1B to null.
                SetColumnValue(Columns.Ciclo1B, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Fills in 0 only over a null.
                SetColumnValue(Columns.Ciclo1B, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("Ciclo1SD")> _
    Public Property Ciclo1SD As Double 
        Get
            ' Returns 0 for null, so a stored 0 and a missing value look the same here.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo1SD)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            ' Assigning Ciclo1SD cannot produce null. Use Ciclo1SDHasValue for that.
            SetColumnValue(Columns.Ciclo1SD,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property Ciclo1SDHasValue As Boolean
        Get
            ' Reports the stored null state of Ciclo1SD.
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo1SD) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo1SD)
            If Not value Then
                SetColumnValue(Columns.Ciclo1SD, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Writes 0 only when Ciclo1SD was null. A held value stays.
                SetColumnValue(Columns.Ciclo1SD, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("Ciclo2A")> _
    Public Property Ciclo2A As Double 
        Get
            ' Null becomes 0, so totals over Ciclo2A across many records count null rows as zero.
            ' Their number is not reduced.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo2A)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            ' Always stores the given Double.
            SetColumnValue(Columns.Ciclo2A,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property Ciclo2AHasValue As Boolean
        Get
            ' Distinguishes a null Ciclo2A from a stored 0.
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo2A) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo2A)
            If Not value Then
                ' Clears Ciclo2A to null.
                SetColumnValue(Columns.Ciclo2A, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.Ciclo2A, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("Ciclo2B")> _
    Public Property Ciclo2B As Double 
        Get
            ' Same 0-for-null read.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo2B)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            SetColumnValue(Columns.Ciclo2B,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property Ciclo2BHasValue As Boolean
        Get
            ' True only for a stored Ciclo2B value.
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo2B) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo2B)
            If Not value Then
                SetColumnValue(Columns.Ciclo2B, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Fills in 0 only over a null Ciclo2B.
                SetColumnValue(Columns.Ciclo2B, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("Ciclo2SD")> _
    Public Property Ciclo2SD As Double 
        Get
            ' Null reads as 0. Test Ciclo2SDHasValue when the difference matters.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo2SD)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            SetColumnValue(Columns.Ciclo2SD,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property Ciclo2SDHasValue As Boolean
        Get
            ' Reports whether Ciclo2SD is stored.
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo2SD) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo2SD)
            If Not value Then
                SetColumnValue(Columns.Ciclo2SD, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Sets 0 only when Ciclo2SD was null.
                SetColumnValue(Columns.Ciclo2SD, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("Ciclo3A")> _
    Public Property Ciclo3A As Double 
        Get
            ' Same nullable-read pattern, position 10 in the schema.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo3A)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            SetColumnValue(Columns.Ciclo3A,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property Ciclo3AHasValue As Boolean
        Get
            ' True only when Ciclo3A holds a value.
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo3A) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo3A)
            If Not value Then
                SetColumnValue(Columns.Ciclo3A, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Writes 0 only over a null. An existing Ciclo3A remains.
                SetColumnValue(Columns.Ciclo3A, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("Ciclo3B")> _
    Public Property Ciclo3B As Double 
        Get
            ' Null reads as 0.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo3B)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            SetColumnValue(Columns.Ciclo3B,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property Ciclo3BHasValue As Boolean
        Get
            ' Reports the stored null state of Ciclo3B.
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo3B) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo3B)
            If Not value Then
                SetColumnValue(Columns.Ciclo3B, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.Ciclo3B, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("Ciclo3SD")> _
    Public Property Ciclo3SD As Double 
        Get
            ' Null reads as 0.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo3SD)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            SetColumnValue(Columns.Ciclo3SD,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property Ciclo3SDHasValue As Boolean
        Get
            ' True only for a stored Ciclo3SD.
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo3SD) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Ciclo3SD)
            If Not value Then
                SetColumnValue(Columns.Ciclo3SD, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.Ciclo3SD, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("SecA")> _
    Public Property SecA As Double 
        Get
            ' SecA uses the same 0-for-null read as the Ciclo properties.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.SecA)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            SetColumnValue(Columns.SecA,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property SecAHasValue As Boolean
        Get
            ' Separates a null SecA from a stored 0.
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.SecA) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.SecA)
            If Not value Then
                SetColumnValue(Columns.SecA, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Fills in 0 only when SecA was null.
                SetColumnValue(Columns.SecA, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("SecB")> _
    Public Property SecB As Double 
        Get
            ' Null reads as 0.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.SecB)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            SetColumnValue(Columns.SecB,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property SecBHasValue As Boolean
        Get
            ' Reports whether SecB is stored.
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.SecB) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.SecB)
            If Not value Then
                SetColumnValue(Columns.SecB, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.SecB, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("SecSD")> _
    Public Property SecSD As Double 
        Get
            ' Null reads as 0.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.SecSD)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            SetColumnValue(Columns.SecSD,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property SecSDHasValue As Boolean
        Get
            ' True only for a stored SecSD.
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.SecSD) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.SecSD)
            If Not value Then
                SetColumnValue(Columns.SecSD, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.SecSD, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("POPHBasicoA")> _
    Public Property POPHBasicoA As Double 
        Get
            ' Same 0-for-null read, position 16.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.POPHBasicoA)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            SetColumnValue(Columns.POPHBasicoA,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property POPHBasicoAHasValue As Boolean
        Get
            ' Reports whether POPHBasicoA is stored.
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.POPHBasicoA) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.POPHBasicoA)
            If Not value Then
                SetColumnValue(Columns.POPHBasicoA, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Writes 0 only over a null.
                SetColumnValue(Columns.POPHBasicoA, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("POPHBasicoB")> _
    Public Property POPHBasicoB As Double 
        Get
            ' Null reads as 0.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.POPHBasicoB)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            SetColumnValue(Columns.POPHBasicoB,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property POPHBasicoBHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.POPHBasicoB) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.POPHBasicoB)
            If Not value Then
                SetColumnValue(Columns.POPHBasicoB, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.POPHBasicoB, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("POPHBasicoSD")> _
    Public Property POPHBasicoSD As Double 
        Get
            ' Null reads as 0.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.POPHBasicoSD)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            SetColumnValue(Columns.POPHBasicoSD,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property POPHBasicoSDHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.POPHBasicoSD) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.POPHBasicoSD)
            If Not value Then
                SetColumnValue(Columns.POPHBasicoSD, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.POPHBasicoSD, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("POPHSecA")> _
    Public Property POPHSecA As Double 
        Get
            ' Same pattern, position 19.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.POPHSecA)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            SetColumnValue(Columns.POPHSecA,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property POPHSecAHasValue As Boolean
        Get
            ' True only when POPHSecA holds a value.
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.POPHSecA) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.POPHSecA)
            If Not value Then
                SetColumnValue(Columns.POPHSecA, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.POPHSecA, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("POPHSecB")> _
    Public Property POPHSecB As Double 
        Get
            ' Null reads as 0.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.POPHSecB)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            SetColumnValue(Columns.POPHSecB,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property POPHSecBHasValue As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.POPHSecB) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.POPHSecB)
            If Not value Then
                SetColumnValue(Columns.POPHSecB, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.POPHSecB, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("POPHSecSD")> _
    Public Property POPHSecSD As Double 
        Get
            ' Null reads as 0.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.POPHSecSD)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            SetColumnValue(Columns.POPHSecSD,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property POPHSecSDHasValue As Boolean
        Get
            ' Reports whether POPHSecSD is stored.
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.POPHSecSD) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.POPHSecSD)
            If Not value Then
                SetColumnValue(Columns.POPHSecSD, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.POPHSecSD, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("Professores")> _
    Public Property Professores As Double 
        Get
            ' Same 0-for-null read, position 22.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Professores)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            SetColumnValue(Columns.Professores,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property ProfessoresHasValue As Boolean
        Get
            ' Separates a null Professores from a stored 0.
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.Professores) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Professores)
            If Not value Then
                SetColumnValue(Columns.Professores, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.Professores, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("Funcionarios")> _
    Public Property Funcionarios As Double 
        Get
            ' Null reads as 0.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Funcionarios)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            SetColumnValue(Columns.Funcionarios,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property FuncionariosHasValue As Boolean
        Get
            ' True only for a stored Funcionarios value.
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.Funcionarios) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Funcionarios)
            If Not value Then
                SetColumnValue(Columns.Funcionarios, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.Funcionarios, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("Outros")> _
    Public Property Outros As Double 
        Get
            ' This is the last Double property and keeps the same 0-for-null read.
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Outros)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set (ByVal value As Double)
            SetColumnValue(Columns.Outros,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property OutrosHasValue As Boolean
        Get
            ' Reports whether Outros is stored.
            If GetColumnValue(Of System.Nullable(Of Double)) (Columns.Outros) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double)) (Columns.Outros)
            If Not value Then
                SetColumnValue(Columns.Outros, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Writes 0 only when Outros was null.
                SetColumnValue(Columns.Outros, 0)
            End If
        End Set
    End Property 
    
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As DateTime 
        Get
            ' Dates substitute 1 January 1900 at midnight instead of 0, built with the
            ' DateTime(year, month, day) constructor.
            Dim c As DateTime
            Dim d As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime)) (Columns.CreatedOn)
            If Not d.HasValue Then
                ' A null CreatedOn reads as 1 January 1900. A stored date equal to that value
                ' cannot be told apart from null here, so use CreatedOnHasValue.
                c = New DateTime(1900, 1, 1)
            Else
                c = d.Value
            End If
            Return c
        End Get
        Set (ByVal value As DateTime)
            ' Stores the given DateTime as is, including DateTime.MinValue if a caller passes an
            ' unset date.
            SetColumnValue(Columns.CreatedOn,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue As Boolean
        Get
            ' Returns False exactly when CreatedOn is null.
            If GetColumnValue(Of System.Nullable(Of DateTime)) (Columns.CreatedOn) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime)) (Columns.CreatedOn)
            If Not value Then
                ' Clears CreatedOn to null.
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Fills a null with the same 1 January 1900 that the getter substitutes, so the
                ' read value does not change, but the column becomes non-null.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property 
    
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String 
        Get
            ' Returns Nothing for a null column, with no substitute.
            Return GetColumnValue(Of String) (Columns.CreatedBy)
        End Get
        Set (ByVal value As String)
            ' Any string or Nothing is stored. The schema limit of 50 characters is not checked
            ' here.
            SetColumnValue(Columns.CreatedBy,value)
        End Set
    End Property
    
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As DateTime 
        Get
            ' Same date pattern as CreatedOn.
            Dim c As DateTime
            Dim d As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime)) (Columns.ModifiedOn)
            If Not d.HasValue Then
                ' A null ModifiedOn reads as 1 January 1900.
                c = New DateTime(1900, 1, 1)
            Else
                c = d.Value
            End If
            Return c
        End Get
        Set (ByVal value As DateTime)
            ' Stores the given DateTime unchanged.
            SetColumnValue(Columns.ModifiedOn,value)
        End Set
    End Property
    
    ''' <summary>
    ''' Returns true if the column's value contained in the data source is not null
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue As Boolean
        Get
            ' Reports whether ModifiedOn is stored.
            If GetColumnValue(Of System.Nullable(Of DateTime)) (Columns.ModifiedOn) Is Nothing
                Return False
            Else
                Return True
            End If
        End Get
        Set (ByVal value As Boolean)
            Dim c As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime)) (Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not c.HasValue Then
                ' Fills a null ModifiedOn with 1 January 1900, the getter's substitute.
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property 
    
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String 
        Get
            ' Returns Nothing when the column is null.
            Return GetColumnValue(Of String) (Columns.ModifiedBy)
        End Get
        Set (ByVal value As String)
            ' Stores the string or Nothing as given.
            SetColumnValue(Columns.ModifiedBy,value)
        End Set
    End Property
    
#End Region

#Region "Aggregates"

#Region "SECallable and SECustomable Methods"
    
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(varFk_Mod3DRE As Integer,varTipo As Integer,varDescricao As String,varCiclo1A As Double,varCiclo1B As Double,varCiclo1SD As Double,varCiclo2A As Double,varCiclo2B As Double,varCiclo2SD As Double,varCiclo3A As Double,varCiclo3B As Double,varCiclo3SD As Double,varSecA As Double,varSecB As Double,varSecSD As Double,varPOPHBasicoA As Double,varPOPHBasicoB As Double,varPOPHBasicoSD As Double,varPOPHSecA As Double,varPOPHSecB As Double,varPOPHSecSD As Double,varProfessores As Double,varFuncionarios As Double,varOutros As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
        ' The parameterless constructor applies defaults and marks the item new, so the Save below
        ' inserts. Pk_Mod3DREBufete is never assigned, leaving the key to the auto-increment
        ' column.
        Dim item As New Mod3DREBufete()
        
        ' Every numeric and date argument is non-nullable, so this path writes 0 or the given date
        ' rather than null. A caller needing nulls must build an instance and use its HasValue
        ' setters.
        item.Fk_Mod3DRE = varFk_Mod3DRE
        
        item.Tipo = varTipo
        
        ' Descricao may be Nothing, which stores null. Only the three string columns can be left
        ' null through Insert.
        item.Descricao = varDescricao
        
        item.Ciclo1A = varCiclo1A
        
        item.Ciclo1B = varCiclo1B
        
        item.Ciclo1SD = varCiclo1SD
        
        item.Ciclo2A = varCiclo2A
        
        item.Ciclo2B = varCiclo2B
        
        item.Ciclo2SD = varCiclo2SD
        
        item.Ciclo3A = varCiclo3A
        
        item.Ciclo3B = varCiclo3B
        
        item.Ciclo3SD = varCiclo3SD
        
        item.SecA = varSecA
        
        item.SecB = varSecB
        
        item.SecSD = varSecSD
        
        item.POPHBasicoA = varPOPHBasicoA
        
        item.POPHBasicoB = varPOPHBasicoB
        
        item.POPHBasicoSD = varPOPHBasicoSD
        
        item.POPHSecA = varPOPHSecA
        
        item.POPHSecB = varPOPHSecB
        
        item.POPHSecSD = varPOPHSecSD
        
        item.Professores = varProfessores
        
        item.Funcionarios = varFuncionarios
        
        item.Outros = varOutros
        
        ' The audit dates are stored exactly as passed. This method does not fill them with the
        ' current time.
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        ' The user name for Save comes from the current web request when one exists. Otherwise it
        ' comes from the principal on the current thread, so the same method serves both web and
        ' non-web callers.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
    '''<summary>
    ''' Updates a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Update(varPk_Mod3DREBufete As Integer,varFk_Mod3DRE As Integer,varTipo As Integer,varDescricao As String,varCiclo1A As Double,varCiclo1B As Double,varCiclo1SD As Double,varCiclo2A As Double,varCiclo2B As Double,varCiclo2SD As Double,varCiclo3A As Double,varCiclo3B As Double,varCiclo3SD As Double,varSecA As Double,varSecB As Double,varSecSD As Double,varPOPHBasicoA As Double,varPOPHBasicoB As Double,varPOPHBasicoSD As Double,varPOPHSecA As Double,varPOPHSecB As Double,varPOPHSecSD As Double,varProfessores As Double,varFuncionarios As Double,varOutros As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
        ' No row is loaded first. The fresh instance receives all 29 values from the arguments, so
        ' the update overwrites every column, including CreatedOn and CreatedBy. A caller that
        ' wants to keep stored values must pass them back in.
        Dim item As New Mod3DREBufete()
        
        ' The key picks the row that will be overwritten. With a key that matches no row, the
        ' update has nothing to change.
        item.Pk_Mod3DREBufete = varPk_Mod3DREBufete
        
        ' As in Insert, the non-nullable parameters mean a column that was null in the database
        ' becomes 0 after this update.
        item.Fk_Mod3DRE = varFk_Mod3DRE
        
        item.Tipo = varTipo
        
        item.Descricao = varDescricao
        
        item.Ciclo1A = varCiclo1A
        
        item.Ciclo1B = varCiclo1B
        
        item.Ciclo1SD = varCiclo1SD
        
        item.Ciclo2A = varCiclo2A
        
        item.Ciclo2B = varCiclo2B
        
        item.Ciclo2SD = varCiclo2SD
        
        item.Ciclo3A = varCiclo3A
        
        item.Ciclo3B = varCiclo3B
        
        item.Ciclo3SD = varCiclo3SD
        
        item.SecA = varSecA
        
        item.SecB = varSecB
        
        item.SecSD = varSecSD
        
        item.POPHBasicoA = varPOPHBasicoA
        
        item.POPHBasicoB = varPOPHBasicoB
        
        item.POPHBasicoSD = varPOPHBasicoSD
        
        item.POPHSecA = varPOPHSecA
        
        item.POPHSecB = varPOPHSecB
        
        item.POPHSecSD = varPOPHSecSD
        
        item.Professores = varProfessores
        
        item.Funcionarios = varFuncionarios
        
        item.Outros = varOutros
        
        ' The audit fields are written from the arguments like any other column.
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        ' The constructor marked the item new. Clearing IsNew after all values are set makes Save
        ' issue an update keyed on Pk_Mod3DREBufete instead of an insert.
        item.IsNew = False
        ' Same choice of user name as Insert: the web request user if present, otherwise the
        ' thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Each Column property returns the schema entry by position, not by name. Pk_Mod3DREBufete is
    ''' the first Add, so it is index 0. These indexes stay correct only while the Add order in
    ''' GetTableSchema is unchanged.
    ''' </summary>
    Public Shared ReadOnly Property Pk_Mod3DREBufeteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    ''' <summary>
    ''' Second Add, index 1.
    ''' </summary>
    Public Shared ReadOnly Property Fk_Mod3DREColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    ''' <summary>
    ''' Index 2.
    ''' </summary>
    Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    ''' <summary>
    ''' Index 3, the first string column.
    ''' </summary>
    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    Public Shared ReadOnly Property Ciclo1AColumn() As TableSchema.TableColumn
        Get
            ' Ciclo1A was the fifth Add, so its index is 4.
            Return Schema.Columns(4)
        End Get
    End Property
    Public Shared ReadOnly Property Ciclo1BColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    Public Shared ReadOnly Property Ciclo1SDColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    Public Shared ReadOnly Property Ciclo2AColumn() As TableSchema.TableColumn
        Get
            ' Index 7, the start of the second Ciclo group.
            Return Schema.Columns(7)
        End Get
    End Property
    Public Shared ReadOnly Property Ciclo2BColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    Public Shared ReadOnly Property Ciclo2SDColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    Public Shared ReadOnly Property Ciclo3AColumn() As TableSchema.TableColumn
        Get
            ' Index 10, the start of the third Ciclo group.
            Return Schema.Columns(10)
        End Get
    End Property
    Public Shared ReadOnly Property Ciclo3BColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    Public Shared ReadOnly Property Ciclo3SDColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    Public Shared ReadOnly Property SecAColumn() As TableSchema.TableColumn
        Get
            ' Index 13.
            Return Schema.Columns(13)
        End Get
    End Property
    Public Shared ReadOnly Property SecBColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property
    Public Shared ReadOnly Property SecSDColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property
    Public Shared ReadOnly Property POPHBasicoAColumn() As TableSchema.TableColumn
        Get
            ' Index 16.
            Return Schema.Columns(16)
        End Get
    End Property
    Public Shared ReadOnly Property POPHBasicoBColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property
    Public Shared ReadOnly Property POPHBasicoSDColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property
    Public Shared ReadOnly Property POPHSecAColumn() As TableSchema.TableColumn
        Get
            ' Index 19.
            Return Schema.Columns(19)
        End Get
    End Property
    Public Shared ReadOnly Property POPHSecBColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property
    Public Shared ReadOnly Property POPHSecSDColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property
    Public Shared ReadOnly Property ProfessoresColumn() As TableSchema.TableColumn
        Get
            ' Index 22.
            Return Schema.Columns(22)
        End Get
    End Property
    Public Shared ReadOnly Property FuncionariosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property
    Public Shared ReadOnly Property OutrosColumn() As TableSchema.TableColumn
        Get
            ' Index 24, the last Double column.
            Return Schema.Columns(24)
        End Get
    End Property
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 25, the first of the four audit columns.
            Return Schema.Columns(25)
        End Get
    End Property
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 28, the last valid position in a collection of 29 columns. A higher index
            ' would fall outside Schema.Columns.
            Return Schema.Columns(28)
        End Get
    End Property
    
    ''' <summary>
    ''' These shared strings are the keys that every property passes to GetColumnValue and
    ''' SetColumnValue. Each must equal the ColumnName given in GetTableSchema, for example
    ''' "PK_Mod3DREBufete", or the property would address a column the schema does not contain.
    ''' </summary>
    Public Structure Columns
        
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member. This field meets
        ''' that rule, while the shared strings carry the column names.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' These are writable shared fields, not constants. Assigning one at run time would change
        ''' the key used by every instance's property for that column.
        ''' </summary>
        Public Shared Pk_Mod3DREBufete As String = "PK_Mod3DREBufete"
        ''' <summary>
        ''' Upper-case FK, matching the database column rather than the Fk_ spelling of the field.
        ''' </summary>
        Public Shared Fk_Mod3DRE As String = "FK_Mod3DRE"
        Public Shared Tipo As String = "Tipo"
        Public Shared Descricao As String = "Descricao"
        Public Shared Ciclo1A As String = "Ciclo1A"
        Public Shared Ciclo1B As String = "Ciclo1B"
        Public Shared Ciclo1SD As String = "Ciclo1SD"
        Public Shared Ciclo2A As String = "Ciclo2A"
        Public Shared Ciclo2B As String = "Ciclo2B"
        Public Shared Ciclo2SD As String = "Ciclo2SD"
        Public Shared Ciclo3A As String = "Ciclo3A"
        Public Shared Ciclo3B As String = "Ciclo3B"
        Public Shared Ciclo3SD As String = "Ciclo3SD"
        Public Shared SecA As String = "SecA"
        Public Shared SecB As String = "SecB"
        Public Shared SecSD As String = "SecSD"
        Public Shared POPHBasicoA As String = "POPHBasicoA"
        Public Shared POPHBasicoB As String = "POPHBasicoB"
        Public Shared POPHBasicoSD As String = "POPHBasicoSD"
        Public Shared POPHSecA As String = "POPHSecA"
        Public Shared POPHSecB As String = "POPHSecB"
        Public Shared POPHSecSD As String = "POPHSecSD"
        Public Shared Professores As String = "Professores"
        Public Shared Funcionarios As String = "Funcionarios"
        Public Shared Outros As String = "Outros"
        ''' <summary>
        ''' The audit column names end the list, in the same order as their schema positions 25 to
        ''' 28.
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
    
#End Region

End Class
End Namespace
