' Maps one row of the dbo table FM_DocenteEmUso, reached through the SubSonicProviderFModulares
' provider, to an active-record object with seven typed properties. Every constructor first builds
' or reuses the shared table schema, then either marks the object new or loads an existing row, so
' properties read and write through the base class's column store. The schema is built once,
' stored in BaseSchema and registered with the provider. The positional column accessors and the
' Columns name constants both depend on the order and names used when the columns are added there.
' The shared Insert and Update helpers fill a fresh object and save it under the current web or
' thread user name.
Imports System.ComponentModel.DataAnnotations
Imports System.Linq.Expressions
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports ServiceStack.OrmLite

Namespace LorroTix.DALFormacoes
    ''' <summary>
    ''' Serializable so instances can be binary-serialized. Loading, change tracking and saving come
    ''' from the ActiveRecord base, keyed on the column names declared below.
    ''' </summary>
    <Serializable()> _
    Public Class DocenteEmUso
        Inherits ActiveRecord(Of DocenteEmUso)
#Region " Schema and Query Accessor  "

        ''' <summary>
        ''' Creates an unsaved record. The schema must exist before defaults are applied, and
        ''' MarkNew makes the next Save an insert rather than an update.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub
        ''' <summary>
        ''' With useDatabaseDefaults False, no default step runs at all, so columns stay at their
        ''' empty values until set. With True, ForceDefaults is used in place of the regular
        ''' SetDefaults path.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub


        ''' <summary>
        ''' The single place through which the other constructors apply SetDefaults.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key Pk_DocenteEmUso equals keyID. Defaults are set first and
        ''' then replaced by whatever values the load brings back.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row by matching columnName to columnValue. Passing one of the Columns constants
        ''' keeps the name in step with a schema column.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Lazily ensures the schema exists, so shared callers such as CreateQuery and the column
        ''' accessors work even before any instance has been constructed.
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
        ''' Does its work only while the schema is not yet initialized. Later calls, which every
        ''' constructor makes, do nothing.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("FM_DocenteEmUso", TableType.Table, DataService.GetInstance("SubSonicProviderFModulares"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkDocenteEmUso As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
                colvarPkDocenteEmUso.ColumnName = "Pk_DocenteEmUso"
                colvarPkDocenteEmUso.DataType = DbType.Int32
                colvarPkDocenteEmUso.MaxLength = 0
                ' Identity key assigned by the database on insert. For that reason Insert never
                ' sets it, while Update must supply it to target the right row.
                colvarPkDocenteEmUso.AutoIncrement = true
                colvarPkDocenteEmUso.IsNullable = false
                colvarPkDocenteEmUso.IsPrimaryKey = true
                colvarPkDocenteEmUso.IsForeignKey = false
                colvarPkDocenteEmUso.IsReadOnly = false
                schema.Columns.Add(colvarPkDocenteEmUso)

                Dim colvarFkDocente As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
                colvarFkDocente.ColumnName = "Fk_Docente"
                colvarFkDocente.DataType = DbType.Int32
                colvarFkDocente.MaxLength = 0
                colvarFkDocente.AutoIncrement = false
                colvarFkDocente.IsNullable = false
                colvarFkDocente.IsPrimaryKey = false
                colvarFkDocente.IsForeignKey = false
                colvarFkDocente.IsReadOnly = false
                ' DefaultSetting holds the SQL default expression as text; ((0)) is a zero default
                ' for this non-nullable integer.
                colvarFkDocente.DefaultSetting = "((0))"
                schema.Columns.Add(colvarFkDocente)

                Dim colvarProcesso As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
                colvarProcesso.ColumnName = "Processo"
                colvarProcesso.DataType = DbType.Int32
                colvarProcesso.MaxLength = 0
                colvarProcesso.AutoIncrement = false
                colvarProcesso.IsNullable = false
                colvarProcesso.IsPrimaryKey = false
                colvarProcesso.IsForeignKey = false
                colvarProcesso.IsReadOnly = false
                colvarProcesso.DefaultSetting = "((0))"
                schema.Columns.Add(colvarProcesso)

                Dim colvarCreatedOn As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = false
                colvarCreatedOn.IsNullable = false
                colvarCreatedOn.IsPrimaryKey = false
                colvarCreatedOn.IsForeignKey = false
                colvarCreatedOn.IsReadOnly = false
                ' (getdate()) is the SQL Server current-time default. Both timestamp columns carry
                ' it and both are non-nullable.
                colvarCreatedOn.DefaultSetting = "(getdate())"
                schema.Columns.Add(colvarCreatedOn)

                Dim colvarModifiedOn As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = false
                colvarModifiedOn.IsNullable = false
                colvarModifiedOn.IsPrimaryKey = false
                colvarModifiedOn.IsForeignKey = false
                colvarModifiedOn.IsReadOnly = false
                colvarModifiedOn.DefaultSetting = "(getdate())"
                schema.Columns.Add(colvarModifiedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                ' AnsiString with MaxLength 255 is a non-Unicode string of at most 255 characters.
                ' CreatedBy and ModifiedBy are the only nullable columns in this table.
                colvarCreatedBy.MaxLength = 255
                colvarCreatedBy.AutoIncrement = false
                colvarCreatedBy.IsNullable = true
                colvarCreatedBy.IsPrimaryKey = false
                colvarCreatedBy.IsForeignKey = false
                colvarCreatedBy.IsReadOnly = false
                schema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedBy As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = false
                colvarModifiedBy.IsNullable = true
                colvarModifiedBy.IsPrimaryKey = false
                colvarModifiedBy.IsForeignKey = false
                colvarModifiedBy.IsReadOnly = false
                schema.Columns.Add(colvarModifiedBy)

                ' BaseSchema is assigned before registration so Schema returns it from now on.
                ' Registering under the table name lets provider-level queries resolve
                ' FM_DocenteEmUso.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderFModulares").AddSchema("FM_DocenteEmUso", schema)
            End If
        End Sub

        ''' <summary>
        ''' Starts a SubSonic Query against this table. Going through Schema guarantees the schema
        ''' is initialized first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region " Props "
          
        ''' <summary>
        ''' Each property gets and sets the base column value by its Columns name. XmlAttribute
        ''' makes it serialize as an attribute with that same name.
        ''' </summary>
        <XmlAttribute("Pk_DocenteEmUso")> _
        Public Property Pk_DocenteEmUso As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_DocenteEmUso)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_DocenteEmUso, value)
            End Set
        End Property

        <XmlAttribute("Fk_Docente")> _
        Public Property Fk_Docente As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Docente)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Docente, value)
            End Set
        End Property

        <XmlAttribute("Processo")> _
        Public Property Processo As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Processo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Processo, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As DateTime
            Get
                Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As DateTime
            Get
                Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region

#Region " Data Access Shortcuts "

        '''<summary>
        ''' Inserts a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Insert( _
        ByVal varFk_Docente As Integer, _
        ByVal varProcesso As Integer, _
        ByVal varCreatedOn As DateTime, _
        ByVal varModifiedOn As DateTime, _
        ByVal varCreatedBy As String, _
        ByVal varModifiedBy As String _
        )
            ' New() applies defaults and marks the object new, so Save performs an insert and the
            ' identity key comes from the database.
            Dim item As New DocenteEmUso()
            item.Fk_Docente = varFk_Docente
            item.Processo = varProcesso
            item.CreatedOn = varCreatedOn
            item.ModifiedOn = varModifiedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedBy = varModifiedBy
            ' Inside a web request the request user's name is passed to Save as the acting user;
            ' outside one, the thread principal's name is passed instead.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        '''<summary>
        ''' Updates a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Update( _
        ByVal varPk_DocenteEmUso As Integer, _
        ByVal varFk_Docente As Integer, _
        ByVal varProcesso As Integer, _
        ByVal varCreatedOn As DateTime, _
        ByVal varModifiedOn As DateTime, _
        ByVal varCreatedBy As String, _
        ByVal varModifiedBy As String _
            )
            ' The record is built from the arguments rather than loaded, so every column,
            ' including CreatedOn and CreatedBy, is written exactly as the caller passes it.
            Dim item As New DocenteEmUso()
            item.Pk_DocenteEmUso = varPk_DocenteEmUso
            item.Fk_Docente = varFk_Docente
            item.Processo = varProcesso
            item.CreatedOn = varCreatedOn
            item.ModifiedOn = varModifiedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedBy = varModifiedBy
            ' Clearing IsNew makes Save update the existing row identified by varPk_DocenteEmUso
            ' instead of inserting a new one.
            item.IsNew = False
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region " Columns Struct "
            
    ''' <summary>
    ''' Indexes 0 to 6 follow the order of schema.Columns.Add in GetTableSchema. Reordering or
    ''' inserting a column there shifts every one of these accessors.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DocenteEmUsoColumn() As TableSchema.TableColumn
        Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DocenteColumn() As TableSchema.TableColumn
        Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property ProcessoColumn() As TableSchema.TableColumn
        Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
                Return Schema.Columns(6)
            End Get
        End Property
        
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Column-name constants used by the properties and available to callers for LoadByParam or
    ''' queries. They must match the ColumnName values in GetTableSchema exactly.
    ''' </summary>
    Public Structure Columns
            
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, and this field
        ''' provides it; the shared strings carry all the meaning.
        ''' </summary>
        Dim x As Integer
            Public Shared Pk_DocenteEmUso As String = "Pk_DocenteEmUso"
        Public Shared Fk_Docente As String = "Fk_Docente"
        Public Shared Processo As String = "Processo"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedBy As String = "ModifiedBy"
        
End Structure
#End Region
            
        End Class
End Namespace
