' Maps the dbo.S_ObservacoesComunicado table onto a SubSonic ActiveRecord. The table schema is
' shared: GetTableSchema builds it once, stores it in BaseSchema and registers it with the
' "SubSonicProviderGallerex" provider. Every constructor calls SetSQLProps first, so the schema
' exists before defaults are applied or a row is loaded. The typed properties read and write
' columns through GetColumnValue and SetColumnValue, using the names in the Columns structure.
' HasValue companions expose NULL for the nullable Int32 and DateTime columns. The shared Insert
' and Update build a record and save it under the current web user's name, or the thread
' principal's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
    ''' <summary>
    ''' Active record class for the S_ObservacoesComunicado table.
    ''' </summary>
    <Serializable> _
    Public Class ObservacoesComunicado
        Inherits ActiveRecord(Of ObservacoesComunicado)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Ensures the schema, applies SetDefaults, then calls MarkNew so that a later Save inserts
        ''' a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is False, no defaults are applied at all, unlike the
        ''' parameterless constructor, which always calls SetDefaults. MarkNew is still called, so
        ''' Save inserts either way.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then ForceDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Shared by the parameterless constructor and both loading constructors, so every one of
        ''' them applies defaults the same way.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key value after defaults are set. MarkNew is not
        ''' called, unlike the constructors that create new records.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row whose column named columnName matches columnValue, after the schema and
        ''' defaults are in place.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared so that the shared Schema property can call it without an instance; it only
        ''' forwards to GetTableSchema, which does nothing once IsSchemaInitialized is true.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema Accessor"

        ''' <summary>
        ''' Builds the schema lazily the first time it is read. This lets CreateQuery and the
        ''' positional column accessors work before any instance has been constructed.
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
        ''' Runs its body only while IsSchemaInitialized is false. The order in which columns are
        ''' added here fixes their indexes: PK_ObservacoesComunicado is 0 and DeletedBy is 9, and
        ''' the *Column accessors at the end of the class rely on those indexes. Adding or
        ''' reordering a column means those accessors must change too.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tableSchema As TableSchema.Table = New TableSchema.Table("S_ObservacoesComunicado", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                ' The table is bound to "SubSonicProviderGallerex", and the same name is used to
                ' register it below. Keep the two names in step.
                tableSchema.Columns = New TableSchema.TableColumnCollection()
                ' Queries against this table are issued under the dbo schema name.
                tableSchema.SchemaName = "dbo"
                'columns

                Dim colvarPkObservacoesComunicado As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                ' The key is marked AutoIncrement, so the database assigns it on insert. Insert
                ' never sets it; only Update supplies it.
                colvarPkObservacoesComunicado.ColumnName = "PK_ObservacoesComunicado"
                colvarPkObservacoesComunicado.DataType = DbType.Int32
                colvarPkObservacoesComunicado.MaxLength = 0
                colvarPkObservacoesComunicado.AutoIncrement = True
                colvarPkObservacoesComunicado.IsNullable = False
                colvarPkObservacoesComunicado.IsPrimaryKey = True
                colvarPkObservacoesComunicado.IsForeignKey = False
                colvarPkObservacoesComunicado.IsReadOnly = False
                tableSchema.Columns.Add(colvarPkObservacoesComunicado)

                Dim colvarTitulo As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                colvarTitulo.ColumnName = "Titulo"
                colvarTitulo.DataType = DbType.AnsiString
                ' Text columns carry their length limits here: Titulo 150, Descricao 255 and the
                ' three *By columns 250. The Int32 and DateTime columns carry 0.
                colvarTitulo.MaxLength = 150
                colvarTitulo.AutoIncrement = False
                colvarTitulo.IsNullable = True
                colvarTitulo.IsPrimaryKey = False
                colvarTitulo.IsForeignKey = False
                colvarTitulo.IsReadOnly = False
                tableSchema.Columns.Add(colvarTitulo)

                Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                colvarDescricao.ColumnName = "Descricao"
                colvarDescricao.DataType = DbType.AnsiString
                colvarDescricao.MaxLength = 255
                colvarDescricao.AutoIncrement = False
                colvarDescricao.IsNullable = True
                colvarDescricao.IsPrimaryKey = False
                colvarDescricao.IsForeignKey = False
                colvarDescricao.IsReadOnly = False
                tableSchema.Columns.Add(colvarDescricao)

                Dim colvarFkAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                ' The column is named with an FK_ prefix but is flagged IsForeignKey = False
                ' below, so the schema records no relation for it.
                colvarFkAnoLectivo.ColumnName = "FK_AnoLectivo"
                colvarFkAnoLectivo.DataType = DbType.Int32
                colvarFkAnoLectivo.MaxLength = 0
                colvarFkAnoLectivo.AutoIncrement = False
                colvarFkAnoLectivo.IsNullable = True
                colvarFkAnoLectivo.IsPrimaryKey = False
                colvarFkAnoLectivo.IsForeignKey = False
                colvarFkAnoLectivo.IsReadOnly = False
                tableSchema.Columns.Add(colvarFkAnoLectivo)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                tableSchema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                tableSchema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                tableSchema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tableSchema.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                tableSchema.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tableSchema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                tableSchema.Columns.Add(colvarDeletedBy)

                ' BaseSchema is set before registration, so Schema returns this table from now on.
                ' AddSchema makes the table queryable through the provider under the name
                ' "S_ObservacoesComunicado".
                BaseSchema = tableSchema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("S_ObservacoesComunicado", tableSchema)
            End If
        End Sub

        ''' <summary>
        ''' Reads Schema rather than BaseSchema, so calling it first still triggers the lazy schema
        ''' build.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' Setting the key alone does not turn a save into an update; Update also sets IsNew to
        ''' False for that.
        ''' </summary>
        <XmlAttribute("Pk_ObservacoesComunicado")> _
        Public Property Pk_ObservacoesComunicado() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_ObservacoesComunicado)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_ObservacoesComunicado, value)
            End Set
        End Property

        <XmlAttribute("Titulo")> _
        Public Property Titulo() As String
            Get
                Return GetColumnValue(Of String)(Columns.Titulo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Titulo, value)
            End Set
        End Property

        <XmlAttribute("Descricao")> _
        Public Property Descricao() As String
            Get
                Return GetColumnValue(Of String)(Columns.Descricao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Descricao, value)
            End Set
        End Property

        ''' <summary>
        ''' The getter turns NULL into 0, so a stored 0 and a NULL read the same;
        ''' Fk_AnoLectivoHasValue tells them apart. The setter always stores a non-null Integer.
        ''' </summary>
        <XmlAttribute("Fk_AnoLectivo")> _
        Public Property Fk_AnoLectivo() As Integer
            Get
                Dim result As Integer?
                result = GetColumnValue(Of Integer?)(Columns.Fk_AnoLectivo)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_AnoLectivo, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting False writes NULL. Setting True on a NULL column writes 0. Setting True on a
        ''' column that already has a value leaves it alone, so a stored 7 stays 7.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_AnoLectivoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_AnoLectivo).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AnoLectivo)
                If Not value Then
                    SetColumnValue(Columns.Fk_AnoLectivo, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.Fk_AnoLectivo, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A NULL column reads back as the fixed placeholder date built in the Else branch. That is
        ''' the same value CreatedOnHasValue writes when set to True, so only the HasValue property
        ''' can tell real data from the placeholder.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As DateTime?
                result = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as Fk_AnoLectivoHasValue: False writes NULL, and True fills a NULL column
        ''' with the placeholder date used by the CreatedOn getter.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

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
        ''' As with CreatedOn, a NULL ModifiedOn reads back as the placeholder date rather than
        ''' raising an error.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim result As DateTime?
                result = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' False writes NULL; True writes the placeholder date only when the column is currently
        ''' NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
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

        ''' <summary>
        ''' As with CreatedOn, a NULL DeletedOn reads back as the placeholder date, so a NULL value
        ''' cannot be detected through this getter alone.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim result As DateTime?
                result = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' False writes NULL; True writes the placeholder date only when the column is currently
        ''' NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property

#End Region


#Region "Columns Struct"

        ''' <summary>
        ''' The shared strings hold the database column names passed to GetColumnValue and
        ''' SetColumnValue. They are Public Shared fields rather than constants, so assigning one
        ''' redirects every property that uses it.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Pk_ObservacoesComunicado As String = "PK_ObservacoesComunicado"
            Public Shared Titulo As String = "Titulo"
            Public Shared Descricao As String = "Descricao"
            Public Shared Fk_AnoLectivo As String = "FK_AnoLectivo"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
        End Structure

#End Region

        ''' <summary>
        ''' Every nullable column is written with a concrete value, because the typed setters take a
        ''' non-nullable Integer or DateTime. For example, passing 0 for varFk_AnoLectivo stores 0,
        ''' not NULL. To store NULL, a caller must use an instance and its HasValue setters.
        ''' </summary>
        Public Shared Sub Insert(ByVal varTitulo As String, ByVal varDescricao As String, ByVal varFk_AnoLectivo As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim newItem As New ObservacoesComunicado()
            newItem.Titulo = varTitulo
            newItem.Descricao = varDescricao
            newItem.Fk_AnoLectivo = varFk_AnoLectivo
            newItem.CreatedOn = varCreatedOn
            newItem.CreatedBy = varCreatedBy
            newItem.ModifiedOn = varModifiedOn
            newItem.ModifiedBy = varModifiedBy
            newItem.DeletedOn = varDeletedOn
            newItem.DeletedBy = varDeletedBy
            ' Under ASP.NET the web request's user name is passed to Save; outside a request, the
            ' current thread principal's name is passed instead.
            If Not System.Web.HttpContext.Current Is Nothing Then
                newItem.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                newItem.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Builds a fresh record instead of loading one, sets the key and every column from the
        ''' arguments, and saves. All ten columns are overwritten, including the Created* values,
        ''' with whatever the caller passes.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_ObservacoesComunicado As Integer, ByVal varTitulo As String, ByVal varDescricao As String, ByVal varFk_AnoLectivo As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim newItem As New ObservacoesComunicado()
            newItem.Pk_ObservacoesComunicado = varPk_ObservacoesComunicado
            newItem.Titulo = varTitulo
            newItem.Descricao = varDescricao
            newItem.Fk_AnoLectivo = varFk_AnoLectivo
            newItem.CreatedOn = varCreatedOn
            newItem.CreatedBy = varCreatedBy
            newItem.ModifiedOn = varModifiedOn
            newItem.ModifiedBy = varModifiedBy
            newItem.DeletedOn = varDeletedOn
            newItem.DeletedBy = varDeletedBy
            ' The constructor called MarkNew, so without resetting IsNew here Save would insert a
            ' new row instead of updating the row with this key.
            newItem.IsNew = False
            If Not System.Web.HttpContext.Current Is Nothing Then
                newItem.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                newItem.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#Region "Columns"

        ''' <summary>
        ''' Each accessor returns Schema.Columns at a fixed index, which must match the order
        ''' columns are added in GetTableSchema. Reading Schema builds the schema on first use.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ObservacoesComunicadoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        Public Shared ReadOnly Property TituloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        Public Shared ReadOnly Property Fk_AnoLectivoColumn() As TableSchema.TableColumn
            Get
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
                Return Schema.Columns(7)
            End Get
        End Property
        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

#End Region

    End Class

End Namespace
