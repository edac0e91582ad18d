' Maps rows of the T_GestorTransporte table to GestorTransporte objects through SubSonic's
' ActiveRecord base. The columns hold a school key, a name, a user key and creation and
' modification stamps. GetTableSchema builds one shared table schema, stores it in BaseSchema and
' registers it with the SubSonicProviderGallerex provider; each constructor, the Schema property
' and CreateQuery reach it through SetSQLProps. Typed properties read and write values under the
' database names held in Columns, while the typed column accessors pick schema columns by
' position, so they depend on the order in which columns are added. The shared Insert and Update
' helpers fill a fresh instance and save it under the current web or thread identity.
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the T_GestorTransporte table.
    ''' </summary>
    <Serializable()> _
    Public Class GestorTransporte
        Inherits ActiveRecord(Of GestorTransporte)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record in three ordered steps: the schema is built first so the later
        ''' steps can use it, then the base class defaults are applied, then MarkNew makes a later
        ''' Save insert a row.
        ''' </summary>
        Public Sub New()

            SetSQLProps()
            InitSetDefaults()
            MarkNew()

        End Sub

        ''' <summary>
        ''' With useDatabaseDefaults True, ForceDefaults runs in place of SetDefaults; with False,
        ''' no default step runs at all before MarkNew.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Shared by the parameterless, key and column-value constructors, each of which calls it
        ''' only after SetSQLProps.
        ''' </summary>
        Private Sub InitSetDefaults()
            Me.SetDefaults()
        End Sub


        ''' <summary>
        ''' Loads an existing row by its primary key value after building the schema and applying
        ''' defaults; unlike the parameterless constructor it does not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)

            SetSQLProps()

            InitSetDefaults()

            LoadByKey(keyID)

        End Sub

        ''' <summary>
        ''' Loads the row whose column columnName equals columnValue; columnName is a database
        ''' column name such as those in Columns, for example Columns.Nome.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)

            SetSQLProps()

            InitSetDefaults()

            LoadByParam(columnName, columnValue)

        End Sub

        ''' <summary>
        ''' Entry point used by the constructors and the Schema property; it only delegates to
        ''' GetTableSchema, which does nothing once the schema is initialized.
        ''' </summary>
        Protected Shared Sub SetSQLProps()

            GetTableSchema()

        End Sub

#End Region

#Region "Schema and Query Accessors"

        ''' <summary>
        ''' Returns the shared table schema and builds it on first access, so static callers such as
        ''' CreateQuery and the typed column accessors work before any instance has been
        ''' constructed.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table

            Get

                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If

                Return BaseSchema

            End Get

        End Property

        Private Shared Sub GetTableSchema()

            ' The guard keeps the schema from being rebuilt and registered again with the provider
            ' on every constructor call.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("T_GestorTransporte", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                ' Columns are added in a fixed order below: index 0 is the primary key and index 7
                ' is ModifiedBy, which is what the typed column accessors rely on.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkGestorTransporte As New TableSchema.TableColumn(schema)
                ' Auto-increment and not nullable, so Insert leaves it unset and the database
                ' supplies the value.
                colvarPkGestorTransporte.ColumnName = "PK_GestorTransporte"
                colvarPkGestorTransporte.DataType = DbType.Int32
                colvarPkGestorTransporte.MaxLength = 0
                colvarPkGestorTransporte.AutoIncrement = True
                colvarPkGestorTransporte.IsNullable = False
                colvarPkGestorTransporte.IsPrimaryKey = True
                colvarPkGestorTransporte.IsForeignKey = False
                colvarPkGestorTransporte.IsReadOnly = False
                schema.Columns.Add(colvarPkGestorTransporte)

                ' Nullable integer; the Fk_Escola property reads NULL as 0, so only
                ' Fk_EscolaHasValue tells a missing school from a stored 0.
                Dim colvarFkEscola As New TableSchema.TableColumn(schema)
                colvarFkEscola.ColumnName = "FK_Escola"
                colvarFkEscola.DataType = DbType.Int32
                colvarFkEscola.MaxLength = 0
                colvarFkEscola.AutoIncrement = False
                colvarFkEscola.IsNullable = True
                colvarFkEscola.IsPrimaryKey = False
                colvarFkEscola.IsForeignKey = False
                colvarFkEscola.IsReadOnly = False
                schema.Columns.Add(colvarFkEscola)

                ' AnsiString of at most 255 characters; the user-name audit columns further down
                ' allow 50.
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

                Dim colvarFkUtilizador As New TableSchema.TableColumn(schema)
                colvarFkUtilizador.ColumnName = "FK_Utilizador"
                colvarFkUtilizador.DataType = DbType.Int32
                colvarFkUtilizador.MaxLength = 0
                colvarFkUtilizador.AutoIncrement = False
                colvarFkUtilizador.IsNullable = True
                colvarFkUtilizador.IsPrimaryKey = False
                colvarFkUtilizador.IsForeignKey = False
                colvarFkUtilizador.IsReadOnly = False
                schema.Columns.Add(colvarFkUtilizador)

                ' Audit columns; in this class they are written only through their properties,
                ' including from the Insert and Update parameters.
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
                colvarCreatedBy.MaxLength = 50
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
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                ' BaseSchema is set before the provider registration below. The provider name used
                ' there must be the same "SubSonicProviderGallerex" passed to DataService.GetInstance.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("T_GestorTransporte", schema)
            End If

        End Sub

        ''' <summary>
        ''' Starts a SubSonic Query against this table; reading Schema here builds the schema first
        ''' if no instance has been made yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query

            Return New Query(Schema)

        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' Serialized under the property name, while the value itself is read and written under the
        ''' database column name PK_GestorTransporte held in Columns.
        ''' </summary>
        <XmlAttribute("Pk_GestorTransporte")> _
        Public Property Pk_GestorTransporte() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_GestorTransporte)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_GestorTransporte, value)
            End Set
        End Property

        <XmlAttribute("Fk_Escola")> _
        Public Property Fk_Escola() As Integer
            Get
                ' A NULL column is read as 0; for example, a record whose Fk_EscolaHasValue was
                ' set False returns 0 here, the same as a stored 0.
                Return If(GetColumnValue(Of Integer?)(Columns.Fk_Escola), 0)
            End Get
            Set(ByVal value As Integer)
                ' Writing any value, 0 included, makes the column non-NULL.
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property

        ''' <summary>
        ''' Kept out of XML so that only the value attribute is serialized.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Escola) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Setting False stores NULL. Setting True stores 0 only when the column is NULL
                ' and otherwise keeps the current value, so a stored 5 stays 5.
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
                If Not value Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                Else
                    If value And temp Is Nothing Then
                        SetColumnValue(Columns.Fk_Escola, 0)
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("Nome")> _
        Public Property Nome() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nome)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nome, value)
            End Set
        End Property

        ''' <summary>
        ''' Same NULL handling as Fk_Escola: a NULL FK_Utilizador is read as 0.
        ''' </summary>
        <XmlAttribute("Fk_Utilizador")> _
        Public Property Fk_Utilizador() As Integer
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Fk_Utilizador), 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Utilizador, value)
            End Set
        End Property

        ''' <summary>
        ''' Same rules as Fk_EscolaHasValue, applied to FK_Utilizador.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_UtilizadorHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Utilizador) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Utilizador)
                If Not value Then
                    SetColumnValue(Columns.Fk_Utilizador, Nothing)
                Else
                    If value And temp Is Nothing Then
                        SetColumnValue(Columns.Fk_Utilizador, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' A NULL CreatedOn is read as the fixed DateTime built below, so a stored value equal to
        ''' it can only be told apart by CreatedOnHasValue.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return CType(GetColumnValue(Of DateTime?)(Columns.CreatedOn), DateTime)
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Setting True on a NULL column stores the same fixed DateTime the getter returns
                ' for NULL; setting False clears it to NULL.
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                Else
                    If value And temp Is Nothing Then
                        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns have no HasValue companion; the value is read and written as is.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Same NULL handling as CreatedOn, with the same fixed DateTime.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return CType(GetColumnValue(Of DateTime?)(Columns.ModifiedOn), DateTime)
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Same rules as CreatedOnHasValue, applied to ModifiedOn.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                Else
                    If value And temp Is Nothing Then
                        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region


        ' no foreign key tables defined (0)


        '''<summary>
        ''' Inserts a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varNome As String, ByVal varFk_Utilizador As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' The parameterless constructor marks the item new, so Save below inserts a row; the
            ' primary key is never set here and comes from the auto-increment column.
            Dim item As New GestorTransporte()

            ' Every column is assigned, so a 0 passed for Fk_Escola or Fk_Utilizador is saved as 0
            ' rather than NULL, and neither date column can be left NULL through this method.
            item.Fk_Escola = varFk_Escola

            item.Nome = varNome

            item.Fk_Utilizador = varFk_Utilizador

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Inside a web request the saving user name comes from the request's user; otherwise,
            ' such as in a service or test, it comes from the current thread's principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        '''<summary>
        ''' Updates a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Update(ByVal varPk_GestorTransporte As Integer, ByVal varFk_Escola As Integer, ByVal varNome As String, ByVal varFk_Utilizador As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' Builds an unloaded instance instead of reading the row, so every column, the audit
            ' values included, is overwritten with the arguments.
            Dim item As New GestorTransporte()

            ' The primary key value chooses which row the save updates.
            item.Pk_GestorTransporte = varPk_GestorTransporte

            item.Fk_Escola = varFk_Escola

            item.Nome = varNome

            item.Fk_Utilizador = varFk_Utilizador

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Without clearing IsNew, the MarkNew done by the constructor would make Save insert a
            ' new row instead of updating the row with this key.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


#Region "Typed Columns"


        ''' <summary>
        ''' Positional lookup: index 0 is right only because the key column is the first one added
        ''' in GetTableSchema; reordering the Add calls shifts every accessor below.
        ''' </summary>
        Public Shared ReadOnly Property Pk_GestorTransporteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property


        ''' <summary>
        ''' Index 1 is FK_Escola, the second column added.
        ''' </summary>
        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property


        ''' <summary>
        ''' Index 2 is Nome, the third column added.
        ''' </summary>
        Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property


        ''' <summary>
        ''' Index 3 is FK_Utilizador.
        ''' </summary>
        Public Shared ReadOnly Property Fk_UtilizadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property


        ''' <summary>
        ''' Indexes 4 to 7 follow the audit columns in the order they are added.
        ''' </summary>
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


        ''' <summary>
        ''' Index 7, the last of the eight columns added.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Holds the database column names passed to GetColumnValue and SetColumnValue; some differ
        ''' from the property names in case, such as FK_Escola for Fk_Escola.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' Visual Basic requires a structure to declare at least one instance member; this
            ''' field is the only one here.
            ''' </summary>
            Dim x As Integer

            ''' <summary>
            ''' Shared fields rather than constants; the properties read them on each access.
            ''' </summary>
            Public Shared Pk_GestorTransporte As String = "PK_GestorTransporte"

            Public Shared Fk_Escola As String = "FK_Escola"

            Public Shared Nome As String = "Nome"

            Public Shared Fk_Utilizador As String = "FK_Utilizador"

            Public Shared CreatedOn As String = "CreatedOn"

            Public Shared CreatedBy As String = "CreatedBy"

            Public Shared ModifiedOn As String = "ModifiedOn"

            Public Shared ModifiedBy As String = "ModifiedBy"

        End Structure

#End Region


    End Class

End Namespace
