' Maps one row of the D_ExportacaoIGEFELog table, reached through the
' "SubSonicProviderEnsinoBasico" provider, onto a SubSonic ActiveRecord object. Every constructor
' first calls SetSQLProps, which builds the table schema when IsSchemaInitialized is false, caches
' it in BaseSchema and registers it with the provider. Only after that does the constructor apply
' defaults, load a row by key or by column, or mark the record as new. The typed properties read
' and write column values through the names in the Columns structure. Nullable columns appear as
' plain values with a fallback, and a companion HasValue property can clear or seed them. The
' shared Insert and Update methods build a record from a full argument list and save it under the
' current web user's or thread principal's name, while the typed column accessors pick schema
' columns by their position.
Imports System
Imports System.Xml.Serialization
Imports SubSonic
Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Serializable allows binary serialization of the record, and the XmlAttribute and XmlIgnore
    ''' markers on the properties decide how XmlSerializer writes each column.
    ''' </summary>
    <Serializable()> _
    Public Class ExportacaoIGEFELog
        Inherits ActiveRecord(Of ExportacaoIGEFELog)

#Region " Constructors "

        ''' <summary>
        ''' Builds a blank record: schema first, then SetDefaults, then MarkNew. Because of MarkNew,
        ''' a later Save treats the record as a row to insert, in contrast to Update below, which
        ''' clears IsNew.
        ''' </summary>
        Public Sub New()
            ' The schema is set up before anything else so that the defaults and column access
            ' that follow have the table's column list to work from.
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults. ForceDefaults
        ''' runs only when useDatabaseDefaults is True, so passing False yields a new record with
        ''' neither defaults step applied.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Single place where the constructors apply defaults, so the keyed and column-value
        ''' constructors and the blank one all go through the same call.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value. Defaults are applied before the load,
        ''' and this constructor does not call MarkNew; the record's new or loaded state is left to
        ''' LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row by matching one named column. Pass a name from the Columns structure so that
        ''' the string matches a ColumnName declared in GetTableSchema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region " Schema and Query Accessor  "

        ''' <summary>
        ''' Shared entry point used by every constructor and by the Schema property to make sure the
        ''' table schema has been built before it is used.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema lazily on first access. Because of this, shared members such as
        ''' CreateQuery and the typed column accessors work even before any instance has been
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

        ''' <summary>
        ''' Builds the column list only while IsSchemaInitialized is false. The columns are added in
        ''' a fixed order: primary key at index 0, FK_ExportacaoIGEFE at 1, and so on up to
        ''' DeletedBy at 16. The typed column properties further down read Schema.Columns by exactly
        ''' these indexes, so inserting or reordering a column here shifts every accessor after it.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("D_ExportacaoIGEFELog", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkExportacaoIGEFELog As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Each ColumnName must equal the matching string in the Columns structure, since
                ' the properties pass those strings to GetColumnValue and SetColumnValue. Here the
                ' database name is "PK_ExportacaoIGEFELog", while the property is spelled Pk_.
                colvarPkExportacaoIGEFELog.ColumnName = "PK_ExportacaoIGEFELog"
                colvarPkExportacaoIGEFELog.DataType = DbType.Int32
                colvarPkExportacaoIGEFELog.MaxLength = 0
                ' This is an auto-increment, non-null primary key, so the database supplies the
                ' value. Insert never assigns it; Update must pass it so the right row is
                ' targeted.
                colvarPkExportacaoIGEFELog.AutoIncrement = True
                colvarPkExportacaoIGEFELog.IsNullable = False
                colvarPkExportacaoIGEFELog.IsPrimaryKey = True
                colvarPkExportacaoIGEFELog.IsForeignKey = False
                colvarPkExportacaoIGEFELog.IsReadOnly = False
                schema.Columns.Add(colvarPkExportacaoIGEFELog)

                Dim colvarFkExportacaoIGEFE As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Nullable integer declared with IsForeignKey False, so this schema records no
                ' relation to another table for it.
                colvarFkExportacaoIGEFE.ColumnName = "FK_ExportacaoIGEFE"
                colvarFkExportacaoIGEFE.DataType = DbType.Int32
                colvarFkExportacaoIGEFE.MaxLength = 0
                colvarFkExportacaoIGEFE.AutoIncrement = False
                colvarFkExportacaoIGEFE.IsNullable = True
                colvarFkExportacaoIGEFE.IsPrimaryKey = False
                colvarFkExportacaoIGEFE.IsForeignKey = False
                colvarFkExportacaoIGEFE.IsReadOnly = False
                schema.Columns.Add(colvarFkExportacaoIGEFE)

                Dim colvarVersaoSoftware As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarVersaoSoftware.ColumnName = "VersaoSoftware"
                ' AnsiString maps to non-Unicode text, and MaxLength 100 is the declared limit for
                ' this column.
                colvarVersaoSoftware.DataType = DbType.AnsiString
                colvarVersaoSoftware.MaxLength = 100
                colvarVersaoSoftware.AutoIncrement = False
                colvarVersaoSoftware.IsNullable = True
                colvarVersaoSoftware.IsPrimaryKey = False
                colvarVersaoSoftware.IsForeignKey = False
                colvarVersaoSoftware.IsReadOnly = False
                schema.Columns.Add(colvarVersaoSoftware)

                Dim colvarRelatorioErros As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarRelatorioErros.ColumnName = "RelatorioErros"
                colvarRelatorioErros.DataType = DbType.Binary
                ' 2147483647 is Int32.MaxValue, the length given to the unbounded columns: the two
                ' binary columns and RelatorioEnvioFicheiro.
                colvarRelatorioErros.MaxLength = 2147483647
                colvarRelatorioErros.AutoIncrement = False
                colvarRelatorioErros.IsNullable = True
                colvarRelatorioErros.IsPrimaryKey = False
                colvarRelatorioErros.IsForeignKey = False
                colvarRelatorioErros.IsReadOnly = False
                schema.Columns.Add(colvarRelatorioErros)

                Dim colvarFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFicheiro.ColumnName = "Ficheiro"
                ' A second unbounded binary column, exposed as a Byte array by the Ficheiro
                ' property.
                colvarFicheiro.DataType = DbType.Binary
                colvarFicheiro.MaxLength = 2147483647
                colvarFicheiro.AutoIncrement = False
                colvarFicheiro.IsNullable = True
                colvarFicheiro.IsPrimaryKey = False
                colvarFicheiro.IsForeignKey = False
                colvarFicheiro.IsReadOnly = False
                schema.Columns.Add(colvarFicheiro)

                Dim colvarNomeFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNomeFicheiro.ColumnName = "NomeFicheiro"
                colvarNomeFicheiro.DataType = DbType.AnsiString
                colvarNomeFicheiro.MaxLength = 100
                colvarNomeFicheiro.AutoIncrement = False
                colvarNomeFicheiro.IsNullable = True
                colvarNomeFicheiro.IsPrimaryKey = False
                colvarNomeFicheiro.IsForeignKey = False
                colvarNomeFicheiro.IsReadOnly = False
                schema.Columns.Add(colvarNomeFicheiro)

                Dim colvarEnderecoIP As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarEnderecoIP.ColumnName = "EnderecoIP"
                colvarEnderecoIP.DataType = DbType.AnsiString
                ' The shortest text column, declared with room for 50 characters.
                colvarEnderecoIP.MaxLength = 50
                colvarEnderecoIP.AutoIncrement = False
                colvarEnderecoIP.IsNullable = True
                colvarEnderecoIP.IsPrimaryKey = False
                colvarEnderecoIP.IsForeignKey = False
                colvarEnderecoIP.IsReadOnly = False
                schema.Columns.Add(colvarEnderecoIP)

                Dim colvarUtilizador As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarUtilizador.ColumnName = "Utilizador"
                colvarUtilizador.DataType = DbType.AnsiString
                colvarUtilizador.MaxLength = 255
                colvarUtilizador.AutoIncrement = False
                colvarUtilizador.IsNullable = True
                colvarUtilizador.IsPrimaryKey = False
                colvarUtilizador.IsForeignKey = False
                colvarUtilizador.IsReadOnly = False
                schema.Columns.Add(colvarUtilizador)

                Dim colvarEnviouFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarEnviouFicheiro.ColumnName = "EnviouFicheiro"
                ' A nullable Boolean column has three states: null, False and True. The
                ' EnviouFicheiro property reports null as False, and only EnviouFicheiroHasValue
                ' can tell null and False apart.
                colvarEnviouFicheiro.DataType = DbType.Boolean
                colvarEnviouFicheiro.MaxLength = 0
                colvarEnviouFicheiro.AutoIncrement = False
                colvarEnviouFicheiro.IsNullable = True
                colvarEnviouFicheiro.IsPrimaryKey = False
                colvarEnviouFicheiro.IsForeignKey = False
                colvarEnviouFicheiro.IsReadOnly = False
                schema.Columns.Add(colvarEnviouFicheiro)

                Dim colvarEnvioComSucesso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarEnvioComSucesso.ColumnName = "EnvioComSucesso"
                colvarEnvioComSucesso.DataType = DbType.Boolean
                colvarEnvioComSucesso.MaxLength = 0
                colvarEnvioComSucesso.AutoIncrement = False
                colvarEnvioComSucesso.IsNullable = True
                colvarEnvioComSucesso.IsPrimaryKey = False
                colvarEnvioComSucesso.IsForeignKey = False
                colvarEnvioComSucesso.IsReadOnly = False
                schema.Columns.Add(colvarEnvioComSucesso)

                Dim colvarRelatorioEnvioFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarRelatorioEnvioFicheiro.ColumnName = "RelatorioEnvioFicheiro"
                colvarRelatorioEnvioFicheiro.DataType = DbType.AnsiString
                ' Text rather than binary, unlike the other two unbounded columns, so the matching
                ' property is a String.
                colvarRelatorioEnvioFicheiro.MaxLength = 2147483647
                colvarRelatorioEnvioFicheiro.AutoIncrement = False
                colvarRelatorioEnvioFicheiro.IsNullable = True
                colvarRelatorioEnvioFicheiro.IsPrimaryKey = False
                colvarRelatorioEnvioFicheiro.IsForeignKey = False
                colvarRelatorioEnvioFicheiro.IsReadOnly = False
                schema.Columns.Add(colvarRelatorioEnvioFicheiro)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' The six audit columns from here on are all nullable. The three DateTime ones are
                ' read back with 1 January 1900 in place of null.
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
                colvarCreatedBy.MaxLength = 250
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
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                schema.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                schema.Columns.Add(colvarDeletedBy)

                ' BaseSchema is assigned before the provider registration. The Schema property
                ' tests BaseSchema Is Nothing to decide whether to build.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_ExportacaoIGEFELog", schema)
            End If
        End Sub

#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Returns a new Query bound to this table. It goes through Schema, so the schema is built
        ''' if this is the first use.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region " Table Defaults and Flags "

#End Region

#Region "Populate Entity"

#End Region

#Region " Props "

        ''' <summary>
        ''' The XML attribute name repeats the property spelling "Pk_", not the database spelling
        ''' "PK_". It affects only serialization.
        ''' </summary>
        <XmlAttribute("Pk_ExportacaoIGEFELog")> _
        Public Property Pk_ExportacaoIGEFELog() As Integer
            Get
                ' Read as a non-nullable Integer, in line with the column being declared not
                ' nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_ExportacaoIGEFELog)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_ExportacaoIGEFELog, value)
            End Set
        End Property

        ''' <summary>
        ''' The getter turns a null column into 0, so a stored 0 and a null read the same way; use
        ''' Fk_ExportacaoIGEFEHasValue to tell them apart. The setter always stores an Integer, so
        ''' it can never write null.
        ''' </summary>
        <XmlAttribute("Fk_ExportacaoIGEFE")> _
        Public Property Fk_ExportacaoIGEFE() As Integer
            Get
                Dim model = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ExportacaoIGEFE)
                If Not model.HasValue Then
                    Return 0
                Else
                    Return model.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_ExportacaoIGEFE, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this helper out of XML so only the value property is serialized. The
        ''' getter reports whether the column holds a non-null value. Setting False writes Nothing,
        ''' which clears the column. Setting True writes 0 only when the column is null and leaves
        ''' an existing value alone. For example, with 7 stored, setting True keeps 7; with null
        ''' stored, setting True stores 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ExportacaoIGEFEHasValue() As Boolean
            Get
                Dim model = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ExportacaoIGEFE)
                If model.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim model = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ExportacaoIGEFE)
                If Not value Then
                    SetColumnValue(Columns.Fk_ExportacaoIGEFE, Nothing)
                Else
                    ' In this branch value is already True, so the test comes down to whether the
                    ' column is currently null.
                    If ((value) And (Not model.HasValue)) Then
                        SetColumnValue(Columns.Fk_ExportacaoIGEFE, 0)
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("VersaoSoftware")> _
        Public Property VersaoSoftware() As String
            Get
                Return GetColumnValue(Of String)(Columns.VersaoSoftware)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.VersaoSoftware, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer writes a Byte array attribute as base64 text, so a large binary column can
        ''' produce a long attribute.
        ''' </summary>
        <XmlAttribute("RelatorioErros")> _
        Public Property RelatorioErros() As Byte()
            Get
                Return GetColumnValue(Of Byte())(Columns.RelatorioErros)
            End Get
            Set(ByVal value As Byte())
                SetColumnValue(Columns.RelatorioErros, value)
            End Set
        End Property

        ''' <summary>
        ''' Holds the unbounded binary Ficheiro column, the second of the two Byte array properties.
        ''' </summary>
        <XmlAttribute("Ficheiro")> _
        Public Property Ficheiro() As Byte()
            Get
                Return GetColumnValue(Of Byte())(Columns.Ficheiro)
            End Get
            Set(ByVal value As Byte())
                SetColumnValue(Columns.Ficheiro, value)
            End Set
        End Property

        <XmlAttribute("NomeFicheiro")> _
        Public Property NomeFicheiro() As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeFicheiro)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NomeFicheiro, value)
            End Set
        End Property

        <XmlAttribute("EnderecoIP")> _
        Public Property EnderecoIP() As String
            Get
                Return GetColumnValue(Of String)(Columns.EnderecoIP)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.EnderecoIP, value)
            End Set
        End Property

        <XmlAttribute("Utilizador")> _
        Public Property Utilizador() As String
            Get
                Return GetColumnValue(Of String)(Columns.Utilizador)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Utilizador, value)
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as the integer column: null reads as False, and the setter always stores a
        ''' Boolean, never null.
        ''' </summary>
        <XmlAttribute("EnviouFicheiro")> _
        Public Property EnviouFicheiro() As Boolean
            Get
                Dim model = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.EnviouFicheiro)
                If Not model.HasValue Then
                    Return False
                Else
                    Return model.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.EnviouFicheiro, value)
            End Set
        End Property

        ''' <summary>
        ''' Clearing with False writes Nothing. Setting True seeds False only when the column is
        ''' null, so a stored True survives being set to True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property EnviouFicheiroHasValue() As Boolean
            Get
                Dim model = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.EnviouFicheiro)
                If model.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim model = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.EnviouFicheiro)
                If Not value Then
                    SetColumnValue(Columns.EnviouFicheiro, Nothing)
                Else
                    If ((value) And (Not model.HasValue)) Then
                        SetColumnValue(Columns.EnviouFicheiro, False)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads as False here too. EnvioComSucessoHasValue separates "not recorded" from a
        ''' recorded False.
        ''' </summary>
        <XmlAttribute("EnvioComSucesso")> _
        Public Property EnvioComSucesso() As Boolean
            Get
                Dim model = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.EnvioComSucesso)
                If Not model.HasValue Then
                    Return False
                Else
                    Return model.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.EnvioComSucesso, value)
            End Set
        End Property

        ''' <summary>
        ''' Mirrors EnviouFicheiroHasValue for EnvioComSucesso, seeding False when the column is
        ''' null and set to True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property EnvioComSucessoHasValue() As Boolean
            Get
                Dim model = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.EnvioComSucesso)
                If model.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim model = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.EnvioComSucesso)
                If Not value Then
                    SetColumnValue(Columns.EnvioComSucesso, Nothing)
                Else
                    If ((value) And (Not model.HasValue)) Then
                        SetColumnValue(Columns.EnvioComSucesso, False)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' String view of the unbounded text column declared in GetTableSchema.
        ''' </summary>
        <XmlAttribute("RelatorioEnvioFicheiro")> _
        Public Property RelatorioEnvioFicheiro() As String
            Get
                Return GetColumnValue(Of String)(Columns.RelatorioEnvioFicheiro)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.RelatorioEnvioFicheiro, value)
            End Set
        End Property

        ''' <summary>
        ''' A null column is read as 1 January 1900, so a stored 1900-01-01 cannot be told apart
        ''' from null without CreatedOnHasValue. The setter always stores a date and never null.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim model = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not model.HasValue Then
                    model = New DateTime(1900, 1, 1)
                End If

                ' By this point model always holds a value, because null was replaced just above,
                ' so the conversion to DateTime does not fail.
                Return CType(model, DateTime)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting False clears CreatedOn to null. Setting True on a null column stores 1 January
        ''' 1900, and it leaves an existing date untouched.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Dim model = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If model.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim model = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                Else
                    If ((value) And (Not model.HasValue)) Then
                        ' Seeds the same 1900-01-01 date that the getter substitutes for null, so
                        ' reading CreatedOn returns the same value before and after seeding.
                        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                    End If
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
        ''' Same 1900-01-01 fallback as CreatedOn. Pair it with ModifiedOnHasValue to detect null.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim model = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not model.HasValue Then
                    model = New DateTime(1900, 1, 1)
                End If

                Return CType(model, DateTime)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Clears ModifiedOn with False, or seeds 1900-01-01 with True when null, in the same
        ''' pattern as CreatedOnHasValue.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Dim model = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If model.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim model = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                Else
                    If ((value) And (Not model.HasValue)) Then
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

        ''' <summary>
        ''' Same 1900-01-01 fallback. Pair it with DeletedOnHasValue to find out whether a deletion
        ''' date is actually stored.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim model = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                If Not model.HasValue Then
                    model = New DateTime(1900, 1, 1)
                End If

                Return CType(model, DateTime)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Clears DeletedOn with False, or seeds 1900-01-01 with True when null, in the same
        ''' pattern as the other date columns.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                Dim model = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                If model.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim model = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                Else
                    If ((value) And (Not model.HasValue)) Then
                        SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                    End If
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

#Region "ObjectDataSource support"

        ''' <summary>
        ''' Creates a record through the parameterless constructor, which marks it new, and assigns
        ''' every column except the auto-increment key before saving. Because the integer, Boolean
        ''' and DateTime setters take plain values, this method always writes non-null values to
        ''' those columns. Passing New DateTime(1900, 1, 1) as varDeletedOn stores that date, not
        ''' null. Nulls need the HasValue properties on an instance instead.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_ExportacaoIGEFE As Integer, ByVal varVersaoSoftware As String, ByVal varRelatorioErros As Byte(), ByVal varFicheiro As Byte(), ByVal varNomeFicheiro As String, ByVal varEnderecoIP As String, ByVal varUtilizador As String, ByVal varEnviouFicheiro As Boolean, ByVal varEnvioComSucesso As Boolean, ByVal varRelatorioEnvioFicheiro As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As ExportacaoIGEFELog = New ExportacaoIGEFELog()
            item.Fk_ExportacaoIGEFE = varFk_ExportacaoIGEFE
            item.VersaoSoftware = varVersaoSoftware
            item.RelatorioErros = varRelatorioErros
            item.Ficheiro = varFicheiro
            item.NomeFicheiro = varNomeFicheiro
            item.EnderecoIP = varEnderecoIP
            item.Utilizador = varUtilizador
            item.EnviouFicheiro = varEnviouFicheiro
            item.EnvioComSucesso = varEnvioComSucesso
            item.RelatorioEnvioFicheiro = varRelatorioEnvioFicheiro
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy
            ' Save is given a user name: the web request's user when an HttpContext exists,
            ' otherwise the current thread principal's name, such as in a service or console host.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Builds a fresh record instead of loading the row, assigns every column including the
        ''' key, and saves it as an existing row. Each column is overwritten with the argument
        ''' passed, so a caller must pass the current values for any column it does not mean to
        ''' change.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_ExportacaoIGEFELog As Integer, ByVal varFk_ExportacaoIGEFE As Integer, ByVal varVersaoSoftware As String, ByVal varRelatorioErros As Byte(), ByVal varFicheiro As Byte(), ByVal varNomeFicheiro As String, ByVal varEnderecoIP As String, ByVal varUtilizador As String, ByVal varEnviouFicheiro As Boolean, ByVal varEnvioComSucesso As Boolean, ByVal varRelatorioEnvioFicheiro As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As ExportacaoIGEFELog = New ExportacaoIGEFELog()
            ' The key value picks the row that Save updates. It must be an existing
            ' PK_ExportacaoIGEFELog value.
            item.Pk_ExportacaoIGEFELog = varPk_ExportacaoIGEFELog
            item.Fk_ExportacaoIGEFE = varFk_ExportacaoIGEFE
            item.VersaoSoftware = varVersaoSoftware
            item.RelatorioErros = varRelatorioErros
            item.Ficheiro = varFicheiro
            item.NomeFicheiro = varNomeFicheiro
            item.EnderecoIP = varEnderecoIP
            item.Utilizador = varUtilizador
            item.EnviouFicheiro = varEnviouFicheiro
            item.EnvioComSucesso = varEnvioComSucesso
            item.RelatorioEnvioFicheiro = varRelatorioEnvioFicheiro
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy
            ' This must come after construction. The parameterless constructor called MarkNew, and
            ' without clearing IsNew here Save would treat the record as a new row to insert.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' The typed column accessors return schema columns by position. They rely on the order in
        ''' GetTableSchema, where index 0 is the primary key and 16 is DeletedBy.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ExportacaoIGEFELogColumn() As TableSchema.TableColumn
            Get
                ' Reading Schema builds the schema on demand, so this accessor works without any
                ' instance existing.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ExportacaoIGEFEColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is FK_ExportacaoIGEFE, the second column added.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property VersaoSoftwareColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property RelatorioErrosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property FicheiroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property NomeFicheiroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property EnderecoIPColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property EnviouFicheiroColumn() As TableSchema.TableColumn
            Get
                ' Index 8 is EnviouFicheiro, the first of the two Boolean columns.
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property EnvioComSucessoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property RelatorioEnvioFicheiroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                ' Index 16 is DeletedBy, the last column added, so the collection holds 17
                ' columns.
                Return Schema.Columns(16)
            End Get
        End Property

#End Region

#Region " Columns Struct "
        ''' <summary>
        ''' Column name strings shared by the properties and by callers building queries, which
        ''' keeps the spellings in one place.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance member variable. This
            ''' field meets that rule; the shared names below are the part actually used.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' These are shared fields rather than constants, and the properties read them at each
            ''' call. Each value must stay equal to the ColumnName set in GetTableSchema, including
            ''' the "PK_" and "FK_" upper-case prefixes.
            ''' </summary>
            Public Shared Pk_ExportacaoIGEFELog As String = "PK_ExportacaoIGEFELog"
            Public Shared Fk_ExportacaoIGEFE As String = "FK_ExportacaoIGEFE"
            Public Shared VersaoSoftware As String = "VersaoSoftware"
            Public Shared RelatorioErros As String = "RelatorioErros"
            Public Shared Ficheiro As String = "Ficheiro"
            Public Shared NomeFicheiro As String = "NomeFicheiro"
            Public Shared EnderecoIP As String = "EnderecoIP"
            Public Shared Utilizador As String = "Utilizador"
            Public Shared EnviouFicheiro As String = "EnviouFicheiro"
            Public Shared EnvioComSucesso As String = "EnvioComSucesso"
            Public Shared RelatorioEnvioFicheiro As String = "RelatorioEnvioFicheiro"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"

        End Structure

#End Region

#Region "Update PK Collections"

#End Region

#Region "Deep Save"

#End Region

    End Class

End Namespace
