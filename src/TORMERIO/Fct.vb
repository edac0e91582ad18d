' Maps the D_FCT table in the dbo schema to an ActiveRecord entity, so a row can be created,
' loaded, edited and saved through typed properties. GetTableSchema builds the shared table
' definition once, stores it in BaseSchema and registers it with the
' "SubSonicProviderIdentificacao" provider. Every constructor calls SetSQLProps first, so the
' schema exists before defaults are applied or a row is loaded. Property getters and setters go
' through GetColumnValue and SetColumnValue using the names in the Columns structure, and nullable
' numeric and date columns get HasValue companions that report or clear NULL. The shared Insert
' and Update methods build a whole record from arguments and save it under the current web or
' thread user name, while the typed column properties return schema columns by position.
Imports SubSonic
Imports SubSonic.DataService
Imports SubSonic.SqlQuery
Imports SubSonic.Utilities
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO
    ''' <summary>
    ''' ActiveRecord class which wraps the D_FCT table.
    ''' </summary>
    <Serializable()> _
    Partial Public Class Fct
        Inherits ActiveRecord(Of Fct)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record. The schema is ensured first, then SetDefaults fills column
        ''' defaults through InitSetDefaults. MarkNew then flags the instance so a later Save
        ''' inserts a row instead of updating one. Insert and Update both start from this
        ''' constructor.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Creates an unsaved record whose defaults depend on the flag. True calls ForceDefaults;
        ''' False skips default setup entirely, because InitSetDefaults is not called on either
        ''' path. The record is still marked new, so Save inserts it.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Gives the key-less, key and column constructors one shared call site for SetDefaults;
        ''' New(Boolean) bypasses it and uses ForceDefaults instead.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value. Defaults are applied before LoadByKey,
        ''' so values coming from the load overwrite them. Unlike the parameterless constructor,
        ''' MarkNew is not called here.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row by matching one column to a value, for example New(Fct.Columns.CE10, 12.5).
        ''' Pass one of the Columns strings as the name so it matches a column in the schema.
        ''' Defaults are set first, and LoadByParam then replaces them with the loaded values.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared entry point used by every constructor and by the Schema property. It delegates to
        ''' GetTableSchema, whose whole body is skipped once IsSchemaInitialized is true, so
        ''' repeated calls do no rebuilding.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Lazy accessor for the table definition. If BaseSchema has not been built yet, it runs
        ''' SetSQLProps first. This lets shared members such as CreateQuery and the typed column
        ''' properties work before any Fct instance has been constructed.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema is shared across instances: the first caller builds it and later
                ' callers get the same object back.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the D_FCT definition once, guarded by IsSchemaInitialized. Columns are added in a
        ''' fixed order, from PK_FCT at position 0 to DeletedBy at position 26. The typed column
        ''' properties read them back by those positions, so inserting, removing or reordering an
        ''' Add call shifts the positions and must be matched there.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("D_FCT", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                ' A fresh column collection is created so the Add calls below fill positions
                ' starting at 0.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns
                Dim colvarPk_Fct As New TableSchema.TableColumn(schema)
                ' Position 0 is the integer identity key. AutoIncrement marks the value as
                ' database-generated, so Insert never assigns Pk_Fct. It is the only column
                ' flagged IsPrimaryKey, and Update sets it so the save targets an existing row.
                colvarPk_Fct.ColumnName = "PK_FCT"
                colvarPk_Fct.DataType = DbType.Int32
                colvarPk_Fct.MaxLength = 0
                colvarPk_Fct.AutoIncrement = True
                colvarPk_Fct.IsNullable = False
                colvarPk_Fct.IsPrimaryKey = True
                colvarPk_Fct.IsForeignKey = False
                colvarPk_Fct.IsReadOnly = False
                schema.Columns.Add(colvarPk_Fct)

                Dim colvarFk_HabilitacoesSecundario As New TableSchema.TableColumn(schema)
                ' Position 1 is a nullable integer referring to a secondary record. IsForeignKey
                ' is False, so this schema declares no relation for it, and its property getter
                ' reports NULL as 0.
                colvarFk_HabilitacoesSecundario.ColumnName = "FK_HabilitacoesSecundario"
                colvarFk_HabilitacoesSecundario.DataType = DbType.Int32
                colvarFk_HabilitacoesSecundario.MaxLength = 0
                colvarFk_HabilitacoesSecundario.AutoIncrement = False
                colvarFk_HabilitacoesSecundario.IsNullable = True
                colvarFk_HabilitacoesSecundario.IsPrimaryKey = False
                colvarFk_HabilitacoesSecundario.IsForeignKey = False
                colvarFk_HabilitacoesSecundario.IsReadOnly = False
                schema.Columns.Add(colvarFk_HabilitacoesSecundario)

                Dim colvarEntidade10 As New TableSchema.TableColumn(schema)
                ' Positions 2 to 7 form the first block of six columns with suffix 10: one text
                ' column followed by five Double columns. The suffix-11 block (positions 8 to 13)
                ' and the suffix-12 block (positions 14 to 19) repeat the same layout.
                colvarEntidade10.ColumnName = "Entidade10"
                ' AnsiString with MaxLength 8000 describes a non-Unicode text column. The Int32,
                ' Double and DateTime columns use MaxLength 0 because a length does not apply to
                ' them.
                colvarEntidade10.DataType = DbType.AnsiString
                colvarEntidade10.MaxLength = 8000
                colvarEntidade10.AutoIncrement = False
                colvarEntidade10.IsNullable = True
                colvarEntidade10.IsPrimaryKey = False
                colvarEntidade10.IsForeignKey = False
                colvarEntidade10.IsReadOnly = False
                schema.Columns.Add(colvarEntidade10)

                Dim colvarAnoLetivo10 As New TableSchema.TableColumn(schema)
                ' AnoLetivo10 is stored as Double rather than as an integer or text. The property
                ' therefore exposes it as Double, and a NULL reads back as 0.
                colvarAnoLetivo10.ColumnName = "AnoLetivo10"
                colvarAnoLetivo10.DataType = DbType.Double
                colvarAnoLetivo10.MaxLength = 0
                colvarAnoLetivo10.AutoIncrement = False
                colvarAnoLetivo10.IsNullable = True
                colvarAnoLetivo10.IsPrimaryKey = False
                colvarAnoLetivo10.IsForeignKey = False
                colvarAnoLetivo10.IsReadOnly = False
                schema.Columns.Add(colvarAnoLetivo10)

                Dim colvarHoras10 As New TableSchema.TableColumn(schema)
                ' Horas10, CE10, CI10 and FCT10 follow the same nullable Double definition. The
                ' class computes none of them from another; each holds whatever a caller stores or
                ' a load brings in.
                colvarHoras10.ColumnName = "Horas10"
                colvarHoras10.DataType = DbType.Double
                colvarHoras10.MaxLength = 0
                colvarHoras10.AutoIncrement = False
                colvarHoras10.IsNullable = True
                colvarHoras10.IsPrimaryKey = False
                colvarHoras10.IsForeignKey = False
                colvarHoras10.IsReadOnly = False
                schema.Columns.Add(colvarHoras10)

                Dim colvarCE10 As New TableSchema.TableColumn(schema)
                colvarCE10.ColumnName = "CE10"
                colvarCE10.DataType = DbType.Double
                colvarCE10.MaxLength = 0
                colvarCE10.AutoIncrement = False
                colvarCE10.IsNullable = True
                colvarCE10.IsPrimaryKey = False
                colvarCE10.IsForeignKey = False
                colvarCE10.IsReadOnly = False
                schema.Columns.Add(colvarCE10)

                Dim colvarCI10 As New TableSchema.TableColumn(schema)
                colvarCI10.ColumnName = "CI10"
                colvarCI10.DataType = DbType.Double
                colvarCI10.MaxLength = 0
                colvarCI10.AutoIncrement = False
                colvarCI10.IsNullable = True
                colvarCI10.IsPrimaryKey = False
                colvarCI10.IsForeignKey = False
                colvarCI10.IsReadOnly = False
                schema.Columns.Add(colvarCI10)

                Dim colvarFCT10 As New TableSchema.TableColumn(schema)
                colvarFCT10.ColumnName = "FCT10"
                colvarFCT10.DataType = DbType.Double
                colvarFCT10.MaxLength = 0
                colvarFCT10.AutoIncrement = False
                colvarFCT10.IsNullable = True
                colvarFCT10.IsPrimaryKey = False
                colvarFCT10.IsForeignKey = False
                colvarFCT10.IsReadOnly = False
                schema.Columns.Add(colvarFCT10)

                Dim colvarEntidade11 As New TableSchema.TableColumn(schema)
                ' Position 8 starts the suffix-11 block, which mirrors the suffix-10 columns one
                ' for one in type, nullability and length.
                colvarEntidade11.ColumnName = "Entidade11"
                colvarEntidade11.DataType = DbType.AnsiString
                colvarEntidade11.MaxLength = 8000
                colvarEntidade11.AutoIncrement = False
                colvarEntidade11.IsNullable = True
                colvarEntidade11.IsPrimaryKey = False
                colvarEntidade11.IsForeignKey = False
                colvarEntidade11.IsReadOnly = False
                schema.Columns.Add(colvarEntidade11)

                Dim colvarAnoLetivo11 As New TableSchema.TableColumn(schema)
                colvarAnoLetivo11.ColumnName = "AnoLetivo11"
                colvarAnoLetivo11.DataType = DbType.Double
                colvarAnoLetivo11.MaxLength = 0
                colvarAnoLetivo11.AutoIncrement = False
                colvarAnoLetivo11.IsNullable = True
                colvarAnoLetivo11.IsPrimaryKey = False
                colvarAnoLetivo11.IsForeignKey = False
                colvarAnoLetivo11.IsReadOnly = False
                schema.Columns.Add(colvarAnoLetivo11)

                Dim colvarHoras11 As New TableSchema.TableColumn(schema)
                colvarHoras11.ColumnName = "Horas11"
                colvarHoras11.DataType = DbType.Double
                colvarHoras11.MaxLength = 0
                colvarHoras11.AutoIncrement = False
                colvarHoras11.IsNullable = True
                colvarHoras11.IsPrimaryKey = False
                colvarHoras11.IsForeignKey = False
                colvarHoras11.IsReadOnly = False
                schema.Columns.Add(colvarHoras11)

                Dim colvarCE11 As New TableSchema.TableColumn(schema)
                colvarCE11.ColumnName = "CE11"
                colvarCE11.DataType = DbType.Double
                colvarCE11.MaxLength = 0
                colvarCE11.AutoIncrement = False
                colvarCE11.IsNullable = True
                colvarCE11.IsPrimaryKey = False
                colvarCE11.IsForeignKey = False
                colvarCE11.IsReadOnly = False
                schema.Columns.Add(colvarCE11)

                Dim colvarCI11 As New TableSchema.TableColumn(schema)
                colvarCI11.ColumnName = "CI11"
                colvarCI11.DataType = DbType.Double
                colvarCI11.MaxLength = 0
                colvarCI11.AutoIncrement = False
                colvarCI11.IsNullable = True
                colvarCI11.IsPrimaryKey = False
                colvarCI11.IsForeignKey = False
                colvarCI11.IsReadOnly = False
                schema.Columns.Add(colvarCI11)

                Dim colvarFCT11 As New TableSchema.TableColumn(schema)
                colvarFCT11.ColumnName = "FCT11"
                colvarFCT11.DataType = DbType.Double
                colvarFCT11.MaxLength = 0
                colvarFCT11.AutoIncrement = False
                colvarFCT11.IsNullable = True
                colvarFCT11.IsPrimaryKey = False
                colvarFCT11.IsForeignKey = False
                colvarFCT11.IsReadOnly = False
                schema.Columns.Add(colvarFCT11)

                Dim colvarEntidade12 As New TableSchema.TableColumn(schema)
                ' Position 14 starts the suffix-12 block, again one text column of up to 8000
                ' characters followed by five nullable Doubles.
                colvarEntidade12.ColumnName = "Entidade12"
                colvarEntidade12.DataType = DbType.AnsiString
                colvarEntidade12.MaxLength = 8000
                colvarEntidade12.AutoIncrement = False
                colvarEntidade12.IsNullable = True
                colvarEntidade12.IsPrimaryKey = False
                colvarEntidade12.IsForeignKey = False
                colvarEntidade12.IsReadOnly = False
                schema.Columns.Add(colvarEntidade12)

                Dim colvarAnoLetivo12 As New TableSchema.TableColumn(schema)
                colvarAnoLetivo12.ColumnName = "AnoLetivo12"
                colvarAnoLetivo12.DataType = DbType.Double
                colvarAnoLetivo12.MaxLength = 0
                colvarAnoLetivo12.AutoIncrement = False
                colvarAnoLetivo12.IsNullable = True
                colvarAnoLetivo12.IsPrimaryKey = False
                colvarAnoLetivo12.IsForeignKey = False
                colvarAnoLetivo12.IsReadOnly = False
                schema.Columns.Add(colvarAnoLetivo12)

                Dim colvarHoras12 As New TableSchema.TableColumn(schema)
                colvarHoras12.ColumnName = "Horas12"
                colvarHoras12.DataType = DbType.Double
                colvarHoras12.MaxLength = 0
                colvarHoras12.AutoIncrement = False
                colvarHoras12.IsNullable = True
                colvarHoras12.IsPrimaryKey = False
                colvarHoras12.IsForeignKey = False
                colvarHoras12.IsReadOnly = False
                schema.Columns.Add(colvarHoras12)

                Dim colvarCE12 As New TableSchema.TableColumn(schema)
                colvarCE12.ColumnName = "CE12"
                colvarCE12.DataType = DbType.Double
                colvarCE12.MaxLength = 0
                colvarCE12.AutoIncrement = False
                colvarCE12.IsNullable = True
                colvarCE12.IsPrimaryKey = False
                colvarCE12.IsForeignKey = False
                colvarCE12.IsReadOnly = False
                schema.Columns.Add(colvarCE12)

                Dim colvarCI12 As New TableSchema.TableColumn(schema)
                colvarCI12.ColumnName = "CI12"
                colvarCI12.DataType = DbType.Double
                colvarCI12.MaxLength = 0
                colvarCI12.AutoIncrement = False
                colvarCI12.IsNullable = True
                colvarCI12.IsPrimaryKey = False
                colvarCI12.IsForeignKey = False
                colvarCI12.IsReadOnly = False
                schema.Columns.Add(colvarCI12)

                Dim colvarFCT12 As New TableSchema.TableColumn(schema)
                colvarFCT12.ColumnName = "FCT12"
                colvarFCT12.DataType = DbType.Double
                colvarFCT12.MaxLength = 0
                colvarFCT12.AutoIncrement = False
                colvarFCT12.IsNullable = True
                colvarFCT12.IsPrimaryKey = False
                colvarFCT12.IsForeignKey = False
                colvarFCT12.IsReadOnly = False
                schema.Columns.Add(colvarFCT12)

                Dim colvarFinalFCT As New TableSchema.TableColumn(schema)
                ' Position 20 holds FinalFCT, a single nullable Double that stands apart from the
                ' three blocks.
                colvarFinalFCT.ColumnName = "FinalFCT"
                colvarFinalFCT.DataType = DbType.Double
                colvarFinalFCT.MaxLength = 0
                colvarFinalFCT.AutoIncrement = False
                colvarFinalFCT.IsNullable = True
                colvarFinalFCT.IsPrimaryKey = False
                colvarFinalFCT.IsForeignKey = False
                colvarFinalFCT.IsReadOnly = False
                schema.Columns.Add(colvarFinalFCT)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                ' Positions 21 to 26 are audit columns in On/By pairs. Each pair is a nullable
                ' DateTime followed by a nullable AnsiString of up to 250 characters.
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
                ' 250 characters is the stored limit for the user-name texts that Insert and
                ' Update copy from their arguments. The same limit applies to ModifiedBy and
                ' DeletedBy.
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
                ' DeletedOn and DeletedBy are plain nullable columns here. Nothing in this class
                ' reads them to exclude rows or writes them on its own initiative.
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

                ' Once BaseSchema is set, the Schema property returns it directly instead of
                ' calling SetSQLProps again.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_FCT", schema)
            End If
        End Sub

#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Returns a new Query over the D_FCT definition. Going through the Schema property builds
        ''' the definition first if needed, so this works with no Fct instance created.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        ''' <summary>
        ''' Key property read as a plain Integer. The XML attribute name Pk_Fct differs in case from
        ''' the database column PK_FCT; the mapping goes through the string in Columns.Pk_Fct, not
        ''' through the property name.
        ''' </summary>
        <XmlAttribute("Pk_Fct")> _
        Public Property Pk_Fct() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Fct)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Fct, value)
            End Set
        End Property

        ''' <summary>
        ''' Nullable column exposed as a non-nullable Integer, so a NULL reads back as 0. Through
        ''' this property a stored 0 and a NULL look the same; Fk_HabilitacoesSecundarioHasValue
        ''' tells them apart.
        ''' </summary>
        <XmlAttribute("Fk_HabilitacoesSecundario")> _
        Public Property Fk_HabilitacoesSecundario() As Integer
            Get
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_HabilitacoesSecundario)
                ' Value is unwrapped only when HasValue is True. Calling Value on an empty
                ' Nullable would throw InvalidOperationException.
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Assigning any Integer, including 0, stores a value and makes the column
                ' non-NULL. In this class, only the matching HasValue setter puts NULL back.
                SetColumnValue(Columns.Fk_HabilitacoesSecundario, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion flag for the nullable column, excluded from XML. Reading it tells whether the
        ''' stored value is non-NULL. Writing False clears the column to NULL, and writing True on a
        ''' NULL column stores 0. Example: if the column is NULL, setting True makes it 0; if it
        ''' holds 7, setting True keeps 7.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_HabilitacoesSecundarioHasValue() As Boolean
            Get
                ' In Visual Basic, comparing a Nullable with Nothing using IsNot is true exactly
                ' when it holds a value, so this test is equivalent to HasValue.
                If (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_HabilitacoesSecundario) IsNot Nothing) Then
                    Return True
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read before any write so the True branch can tell whether
                ' the column is already filled.
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_HabilitacoesSecundario)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_HabilitacoesSecundario, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.Fk_HabilitacoesSecundario, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Text properties have no HasValue companion. The string is returned and stored as is,
        ''' without the NULL-to-default mapping used for the numeric and date columns.
        ''' </summary>
        <XmlAttribute("Entidade10")> _
        Public Property Entidade10() As String
            Get
                Return GetColumnValue(Of String)(Columns.Entidade10)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Entidade10, value)
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as the other Double columns: the getter maps NULL to 0, so an empty year
        ''' and a stored 0 look alike here. Check AnoLetivo10HasValue to tell them apart.
        ''' </summary>
        <XmlAttribute("AnoLetivo10")> _
        Public Property AnoLetivo10() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AnoLetivo10)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.AnoLetivo10, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of serialization. The XML then carries only the Double
        ''' attribute, where a NULL column appears as 0 because the serializer reads the getter.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AnoLetivo10HasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of Double))(Columns.AnoLetivo10) IsNot Nothing) Then
                    Return True
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AnoLetivo10)
                If (Not value) Then
                    SetColumnValue(Columns.AnoLetivo10, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.AnoLetivo10, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Hours for the suffix-10 block, returning 0 when the column is NULL.
        ''' </summary>
        <XmlAttribute("Horas10")> _
        Public Property Horas10() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas10)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Horas10, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting Horas10HasValue to True turns a NULL into an explicit 0 without touching a value
        ''' that is already present.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Horas10HasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas10) IsNot Nothing) Then
                    Return True
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas10)
                If (Not value) Then
                    SetColumnValue(Columns.Horas10, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.Horas10, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The value is read through Nullable(Of Double) so a NULL is detected before unwrapping.
        ''' The stored number is returned only when HasValue is True, and 0 otherwise.
        ''' </summary>
        <XmlAttribute("CE10")> _
        Public Property CE10() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.CE10)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.CE10, value)
            End Set
        End Property

        ''' <summary>
        ''' Worked case: if CE10 holds 9.5, setting CE10HasValue to False makes CE10 read 0 and
        ''' CE10HasValue read False. Setting it back to True then stores 0, not 9.5.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CE10HasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of Double))(Columns.CE10) IsNot Nothing) Then
                    Return True
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.CE10)
                If (Not value) Then
                    SetColumnValue(Columns.CE10, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.CE10, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Example: CI10 stored as 14.5 reads 14.5. After CI10HasValue is set to False, it reads 0.
        ''' </summary>
        <XmlAttribute("CI10")> _
        Public Property CI10() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.CI10)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.CI10, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CI10HasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of Double))(Columns.CI10) IsNot Nothing) Then
                    Return True
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.CI10)
                If (Not value) Then
                    SetColumnValue(Columns.CI10, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.CI10, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Last numeric column of the suffix-10 block. Its XML attribute name matches the database
        ''' column name FCT10 exactly.
        ''' </summary>
        <XmlAttribute("FCT10")> _
        Public Property FCT10() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.FCT10)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.FCT10, value)
            End Set
        End Property

        ''' <summary>
        ''' Same three-way setter as the other flags: False clears to NULL, True on NULL stores 0,
        ''' and True on a filled column leaves it unchanged.
        ''' </summary>
        <XmlIgnore()> _
        Public Property FCT10HasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of Double))(Columns.FCT10) IsNot Nothing) Then
                    Return True
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.FCT10)
                If (Not value) Then
                    SetColumnValue(Columns.FCT10, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.FCT10, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Start of the suffix-11 properties, which repeat the suffix-10 mapping column for column.
        ''' Text is returned as stored; Doubles read NULL as 0 and come with a HasValue flag.
        ''' </summary>
        <XmlAttribute("Entidade11")> _
        Public Property Entidade11() As String
            Get
                Return GetColumnValue(Of String)(Columns.Entidade11)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Entidade11, value)
            End Set
        End Property

        ''' <summary>
        ''' Mirrors AnoLetivo10 for the suffix-11 block; a NULL year reads as 0.
        ''' </summary>
        <XmlAttribute("AnoLetivo11")> _
        Public Property AnoLetivo11() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AnoLetivo11)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.AnoLetivo11, value)
            End Set
        End Property

        ''' <summary>
        ''' The flag getter is equivalent to testing HasValue on the Nullable returned for
        ''' AnoLetivo11.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AnoLetivo11HasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of Double))(Columns.AnoLetivo11) IsNot Nothing) Then
                    Return True
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AnoLetivo11)
                If (Not value) Then
                    SetColumnValue(Columns.AnoLetivo11, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.AnoLetivo11, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Hours for the suffix-11 block, with NULL mapped to 0 like the other Doubles.
        ''' </summary>
        <XmlAttribute("Horas11")> _
        Public Property Horas11() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas11)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Horas11, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Horas11HasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas11) IsNot Nothing) Then
                    Return True
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas11)
                If (Not value) Then
                    SetColumnValue(Columns.Horas11, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.Horas11, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The CE, CI and FCT columns of the suffix-11 block repeat the suffix-10 behaviour. Each
        ''' has its own HasValue flag, and none is derived from another here.
        ''' </summary>
        <XmlAttribute("CE11")> _
        Public Property CE11() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.CE11)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.CE11, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CE11HasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of Double))(Columns.CE11) IsNot Nothing) Then
                    Return True
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.CE11)
                If (Not value) Then
                    SetColumnValue(Columns.CE11, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.CE11, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CI11")> _
        Public Property CI11() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.CI11)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.CI11, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CI11HasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of Double))(Columns.CI11) IsNot Nothing) Then
                    Return True
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.CI11)
                If (Not value) Then
                    SetColumnValue(Columns.CI11, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.CI11, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Last numeric column of the suffix-11 block.
        ''' </summary>
        <XmlAttribute("FCT11")> _
        Public Property FCT11() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.FCT11)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.FCT11, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property FCT11HasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of Double))(Columns.FCT11) IsNot Nothing) Then
                    Return True
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.FCT11)
                If (Not value) Then
                    SetColumnValue(Columns.FCT11, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.FCT11, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Start of the suffix-12 properties, with the same layout as the other two blocks.
        ''' </summary>
        <XmlAttribute("Entidade12")> _
        Public Property Entidade12() As String
            Get
                Return GetColumnValue(Of String)(Columns.Entidade12)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Entidade12, value)
            End Set
        End Property

        ''' <summary>
        ''' Mirrors AnoLetivo10 for the suffix-12 block.
        ''' </summary>
        <XmlAttribute("AnoLetivo12")> _
        Public Property AnoLetivo12() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AnoLetivo12)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.AnoLetivo12, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AnoLetivo12HasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of Double))(Columns.AnoLetivo12) IsNot Nothing) Then
                    Return True
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AnoLetivo12)
                If (Not value) Then
                    SetColumnValue(Columns.AnoLetivo12, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.AnoLetivo12, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Hours for the suffix-12 block; a NULL column reads back as 0.
        ''' </summary>
        <XmlAttribute("Horas12")> _
        Public Property Horas12() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas12)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Horas12, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Horas12HasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas12) IsNot Nothing) Then
                    Return True
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Horas12)
                If (Not value) Then
                    SetColumnValue(Columns.Horas12, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.Horas12, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CE12")> _
        Public Property CE12() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.CE12)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.CE12, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CE12HasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of Double))(Columns.CE12) IsNot Nothing) Then
                    Return True
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.CE12)
                If (Not value) Then
                    SetColumnValue(Columns.CE12, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.CE12, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CI12")> _
        Public Property CI12() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.CI12)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.CI12, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CI12HasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of Double))(Columns.CI12) IsNot Nothing) Then
                    Return True
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.CI12)
                If (Not value) Then
                    SetColumnValue(Columns.CI12, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.CI12, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Last numeric column of the suffix-12 block.
        ''' </summary>
        <XmlAttribute("FCT12")> _
        Public Property FCT12() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.FCT12)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.FCT12, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property FCT12HasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of Double))(Columns.FCT12) IsNot Nothing) Then
                    Return True
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.FCT12)
                If (Not value) Then
                    SetColumnValue(Columns.FCT12, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.FCT12, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Independent Double column. Nothing here derives it from FCT10, FCT11 or FCT12, so it
        ''' holds whatever was last assigned or loaded, and NULL reads as 0.
        ''' </summary>
        <XmlAttribute("FinalFCT")> _
        Public Property FinalFCT() As Double
            Get
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.FinalFCT)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.FinalFCT, value)
            End Set
        End Property

        ''' <summary>
        ''' Distinguishes a stored 0 from a NULL final value, which the FinalFCT getter reports
        ''' identically.
        ''' </summary>
        <XmlIgnore()> _
        Public Property FinalFCTHasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of Double))(Columns.FinalFCT) IsNot Nothing) Then
                    Return True
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.FinalFCT)
                If (Not value) Then
                    SetColumnValue(Columns.FinalFCT, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.FinalFCT, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable DateTime exposed as a plain DateTime. A NULL reads back as a fixed fallback
        ''' date built in the getter, not as DateTime.MinValue. CreatedOnHasValue tells a real value
        ''' equal to that date apart from a NULL.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not result.HasValue Then
                    ' A new DateTime is created on each NULL read. Callers detecting NULL by
                    ' comparing against the fallback compare values, not references, so this is
                    ' consistent.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Writing True on a NULL column stores the same fallback date the getter returns. After
        ''' that the getter's result is unchanged, but the flag reports True and the column holds a
        ''' real value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing) Then
                    Return True
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If (Not value) Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Insert and Update assign this from their arguments, like the other audit texts.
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
        ''' Same NULL-to-fallback-date mapping as CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not result.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Writing True on a NULL column stores the getter's fallback date; writing False clears it
        ''' to NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing) Then
                    Return True
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If (Not value) Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf (value And Not result.HasValue) Then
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
        ''' Same fallback-date mapping as the other audit dates. Insert and Update always pass a
        ''' DateTime here, so records saved through them get a concrete date rather than NULL.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                If Not result.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Only this flag's False setter can make DeletedOn NULL again once a date has been
        ''' assigned.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn) IsNot Nothing) Then
                    Return True
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                If (Not value) Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Text audit column paired with DeletedOn, returned and stored unchanged.
        ''' </summary>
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


#Region "Inserts a record, can be used with the Object Data Source"
        ''' <summary>
        ''' Builds a new record from one argument per column except the key, assigns each through
        ''' its property and saves it. The Double, Integer and DateTime arguments are not nullable,
        ''' so every numeric and date column gets a concrete value. For example, a missing year must
        ''' be passed as a number such as 0, and it is stored as 0 rather than NULL. The key comes
        ''' from the identity column.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_HabilitacoesSecundario As Integer, ByVal varEntidade10 As String, ByVal varAnoLetivo10 As Double, ByVal varHoras10 As Double, ByVal varCE10 As Double, ByVal varCI10 As Double, ByVal varFCT10 As Double, ByVal varEntidade11 As String, ByVal varAnoLetivo11 As Double, ByVal varHoras11 As Double, ByVal varCE11 As Double, ByVal varCI11 As Double, ByVal varFCT11 As Double, ByVal varEntidade12 As String, ByVal varAnoLetivo12 As Double, ByVal varHoras12 As Double, ByVal varCE12 As Double, ByVal varCI12 As Double, ByVal varFCT12 As Double, ByVal varFinalFCT As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            ' The parameterless constructor marks the item new, which is what makes the Save below
            ' an insert.
            Dim item As New Fct()

            ' Each assignment goes through the property setter, so it writes a non-NULL value even
            ' when the argument is 0.
            item.Fk_HabilitacoesSecundario = varFk_HabilitacoesSecundario

            item.Entidade10 = varEntidade10

            item.AnoLetivo10 = varAnoLetivo10

            item.Horas10 = varHoras10

            item.CE10 = varCE10

            item.CI10 = varCI10

            item.FCT10 = varFCT10

            item.Entidade11 = varEntidade11

            item.AnoLetivo11 = varAnoLetivo11

            item.Horas11 = varHoras11

            item.CE11 = varCE11

            item.CI11 = varCI11

            item.FCT11 = varFCT11

            item.Entidade12 = varEntidade12

            item.AnoLetivo12 = varAnoLetivo12

            item.Horas12 = varHoras12

            item.CE12 = varCE12

            item.CI12 = varCI12

            item.FCT12 = varFCT12

            item.FinalFCT = varFinalFCT

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' The name passed to Save comes from the web request's user when an HttpContext
            ' exists. Otherwise it comes from the current thread's principal, for example when
            ' running outside a web request.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Updates a record, can be used with the Object Data Source"
        ''' <summary>
        ''' Overwrites an existing row, identified by varPk_Fct, with values for all other columns.
        ''' Nothing is loaded first: the item starts empty and every property is assigned from the
        ''' arguments. A caller wanting to keep a column unchanged must pass its current value, or
        ''' the passed value replaces it.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_Fct As Integer, ByVal varFk_HabilitacoesSecundario As Integer, ByVal varEntidade10 As String, ByVal varAnoLetivo10 As Double, ByVal varHoras10 As Double, ByVal varCE10 As Double, ByVal varCI10 As Double, ByVal varFCT10 As Double, ByVal varEntidade11 As String, ByVal varAnoLetivo11 As Double, ByVal varHoras11 As Double, ByVal varCE11 As Double, ByVal varCI11 As Double, ByVal varFCT11 As Double, ByVal varEntidade12 As String, ByVal varAnoLetivo12 As Double, ByVal varHoras12 As Double, ByVal varCE12 As Double, ByVal varCI12 As Double, ByVal varFCT12 As Double, ByVal varFinalFCT As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As New Fct()

            ' The key decides which row the save targets. It is assigned on a new item rather than
            ' loaded.
            item.Pk_Fct = varPk_Fct

            item.Fk_HabilitacoesSecundario = varFk_HabilitacoesSecundario

            item.Entidade10 = varEntidade10

            item.AnoLetivo10 = varAnoLetivo10

            item.Horas10 = varHoras10

            item.CE10 = varCE10

            item.CI10 = varCI10

            item.FCT10 = varFCT10

            item.Entidade11 = varEntidade11

            item.AnoLetivo11 = varAnoLetivo11

            item.Horas11 = varHoras11

            item.CE11 = varCE11

            item.CI11 = varCI11

            item.FCT11 = varFCT11

            item.Entidade12 = varEntidade12

            item.AnoLetivo12 = varAnoLetivo12

            item.Horas12 = varHoras12

            item.CE12 = varCE12

            item.CI12 = varCI12

            item.FCT12 = varFCT12

            item.FinalFCT = varFinalFCT

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' The constructor marked the item new, so IsNew must be cleared after the assignments.
            ' This turns the Save below into an update of row varPk_Fct; without it the save would
            ' be attempted as an insert.
            item.IsNew = False

            ' Same user-name choice as Insert: the web request user if a context exists, otherwise
            ' the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Typed column accessors return schema columns by position, matching the Add order in
        ''' GetTableSchema; position 0 is PK_FCT. Each goes through Schema, so the definition is
        ''' built on first use.
        ''' </summary>
        Public Shared ReadOnly Property Pk_FctColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        ''' <summary>
        ''' Position 1 is FK_HabilitacoesSecundario.
        ''' </summary>
        Public Shared ReadOnly Property Fk_HabilitacoesSecundarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        ''' <summary>
        ''' Positions 2 to 7 map the suffix-10 columns in Add order, starting with Entidade10.
        ''' </summary>
        Public Shared ReadOnly Property Entidade10Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLetivo10Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Horas10Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property CE10Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property CI10Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property FCT10Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        ''' <summary>
        ''' Positions 8 to 13 map the suffix-11 columns, starting with Entidade11.
        ''' </summary>
        Public Shared ReadOnly Property Entidade11Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLetivo11Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property Horas11Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property CE11Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property CI11Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property FCT11Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        ''' <summary>
        ''' Positions 14 to 19 map the suffix-12 columns, starting with Entidade12.
        ''' </summary>
        Public Shared ReadOnly Property Entidade12Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLetivo12Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property Horas12Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property CE12Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property CI12Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property FCT12Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property

        ''' <summary>
        ''' Position 20 is FinalFCT, the column added right after the suffix-12 block.
        ''' </summary>
        Public Shared ReadOnly Property FinalFCTColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property

        ''' <summary>
        ''' Positions 21 to 26 are the audit columns in their Add order: CreatedOn, CreatedBy,
        ''' ModifiedOn, ModifiedBy, DeletedOn, DeletedBy.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(22)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(23)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(24)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(25)
            End Get
        End Property

        ''' <summary>
        ''' Position 26 is the last column added. A higher index would fall outside the collection,
        ''' so a new column needs both a new Add and a new accessor with the next position.
        ''' </summary>
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(26)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Shared column-name strings used by the property accessors and available to callers for
        ''' LoadByParam and queries. Each value must equal the ColumnName given in GetTableSchema,
        ''' because lookups go by these strings.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance member. This field meets
            ''' that rule, while the names themselves are Shared.
            ''' </summary>
            Dim x As Integer

            ''' <summary>
            ''' Two field names differ in case from their database names, PK_FCT and
            ''' FK_HabilitacoesSecundario. The string values, not the field names, are what reach
            ''' GetColumnValue and SetColumnValue.
            ''' </summary>
            Public Shared Pk_Fct As String = "PK_FCT"
            Public Shared Fk_HabilitacoesSecundario As String = "FK_HabilitacoesSecundario"
            Public Shared Entidade10 As String = "Entidade10"
            Public Shared AnoLetivo10 As String = "AnoLetivo10"
            Public Shared Horas10 As String = "Horas10"
            Public Shared CE10 As String = "CE10"
            Public Shared CI10 As String = "CI10"
            Public Shared FCT10 As String = "FCT10"
            Public Shared Entidade11 As String = "Entidade11"
            Public Shared AnoLetivo11 As String = "AnoLetivo11"
            Public Shared Horas11 As String = "Horas11"
            Public Shared CE11 As String = "CE11"
            Public Shared CI11 As String = "CI11"
            Public Shared FCT11 As String = "FCT11"
            Public Shared Entidade12 As String = "Entidade12"
            Public Shared AnoLetivo12 As String = "AnoLetivo12"
            Public Shared Horas12 As String = "Horas12"
            Public Shared CE12 As String = "CE12"
            Public Shared CI12 As String = "CI12"
            Public Shared FCT12 As String = "FCT12"
            ''' <summary>
            ''' FinalFCT is the only name here outside the three suffix blocks and the audit group.
            ''' Its string matches the ColumnName added at position 20.
            ''' </summary>
            Public Shared FinalFCT As String = "FinalFCT"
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
