' Maps one row of the VencimentoOutraMoedaValor table in the dbo schema onto a SubSonic
' ActiveRecord object, with one typed property per column. A single shared table definition is
' built on first need and registered with the SubSonicProviderInovarPessoal provider. The
' constructors, Schema, CreateQuery and the positional *Column properties all reach that
' definition through SetSQLProps. Nullable numeric and date columns are read as plain values, with
' 0 or 1 January 1900 returned for NULL, and each has a HasValue property that reads or sets the
' NULL state. The shared Insert and Update methods build a fresh instance from a full argument
' list and save it under the name of the current web or thread user.
Option Explicit On
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' ActiveRecord class which wraps the VencimentoOutraMoedaValor table.
    ''' </summary>
    <Serializable()> _
    Public Class VencimentoOutraMoedaValor
        Inherits ActiveRecord(Of VencimentoOutraMoedaValor)

        ''' <summary>
        ''' Builds an empty record meant for insertion. The schema has to exist before SetDefaults
        ''' applies column defaults, which is why SetSQLProps runs first. MarkNew runs last, so
        ''' defaults do not clear the new flag, and a later Save treats the object as a row to add.
        ''' The database then assigns the auto-increment key.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Variant of the parameterless constructor. With True, ForceDefaults takes the column
        ''' defaults from the database side. With False, no default step runs at all, not even
        ''' SetDefaults, so the columns keep whatever the base class starts them with. In both cases
        ''' the object is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            ' Only this branch differs from the parameterless path. The private InitSetDefaults
            ' wrapper is deliberately not called here.
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Single place where the constructors reach the base SetDefaults. Three of the four
        ''' constructors call it right after the schema is ensured.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key. Defaults are applied before the load. This
        ''' constructor does not call MarkNew itself; whether the object counts as new afterwards is
        ''' left to LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by matching a value in any named column instead of the key. Pass one of the
        ''' Columns strings, which carry the database spelling (for example FK_Pessoal rather than
        ''' Fk_Pessoal), so the name agrees with the schema built in GetTableSchema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared entry point for schema setup, called first by every constructor and by the Schema
        ''' property. The per-column getters and setters look columns up by name, so they depend on
        ''' this having run.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub


        ''' <summary>
        ''' Gives static code the table definition without needing an instance. CreateQuery and the
        ''' *Column properties read it, so the first such read builds the schema even if no object
        ''' was ever constructed.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema stays Nothing until GetTableSchema assigns it near its end. This test
                ' is what makes the first read trigger the build, and later reads return the
                ' cached definition directly.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the column list once for the type; the IsSchemaInitialized guard turns later
        ''' calls from constructors into no-ops. Columns are appended in a fixed order, and the
        ''' *Column properties further down fetch them by index. Moving a block here therefore
        ''' changes which column each of those properties returns, even though names are unaffected.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("VencimentoOutraMoedaValor", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                ' Starts from an empty collection, so the first Add below lands at index 0 and
                ' every later one at the next index.
                schema.Columns = New TableSchema.TableColumnCollection
                ' Owner name kept alongside the table name when the provider refers to this table.
                schema.SchemaName = "dbo"

                ' Index 0, the key. AutoIncrement marks the value as supplied by the database, and
                ' Insert relies on that by never setting Pk_VencimentoOutraMoedaValor. IsNullable
                ' False agrees with the key property, which reads a plain Int32 rather than a
                ' nullable one.
                Dim colvarPk_VencimentoOutraMoedaValor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_VencimentoOutraMoedaValor.ColumnName = "PK_VencimentoOutraMoedaValor"
                colvarPk_VencimentoOutraMoedaValor.DataType = DbType.Int32
                ' Zero is used as MaxLength for every non-string column in this schema; only the
                ' AnsiString columns carry a real width.
                colvarPk_VencimentoOutraMoedaValor.MaxLength = 0
                colvarPk_VencimentoOutraMoedaValor.AutoIncrement = True
                colvarPk_VencimentoOutraMoedaValor.IsNullable = False
                colvarPk_VencimentoOutraMoedaValor.IsPrimaryKey = True
                colvarPk_VencimentoOutraMoedaValor.IsForeignKey = False
                colvarPk_VencimentoOutraMoedaValor.IsReadOnly = False

                ' Added first, so Pk_VencimentoOutraMoedaValorColumn finds it at
                ' Schema.Columns(0).
                schema.Columns.Add(colvarPk_VencimentoOutraMoedaValor)

                ' Index 1. Despite its name, the schema flags it as neither a primary nor a
                ' foreign key and allows NULL, so SubSonic handles it as an ordinary optional
                ' integer. The property layer maps its NULL to 0.
                Dim colvarFk_VencimentoOutraMoedaConfig As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_VencimentoOutraMoedaConfig.ColumnName = "FK_VencimentoOutraMoedaConfig"
                colvarFk_VencimentoOutraMoedaConfig.DataType = DbType.Int32
                colvarFk_VencimentoOutraMoedaConfig.MaxLength = 0
                colvarFk_VencimentoOutraMoedaConfig.AutoIncrement = False
                colvarFk_VencimentoOutraMoedaConfig.IsNullable = True
                colvarFk_VencimentoOutraMoedaConfig.IsPrimaryKey = False
                colvarFk_VencimentoOutraMoedaConfig.IsForeignKey = False
                colvarFk_VencimentoOutraMoedaConfig.IsReadOnly = False

                schema.Columns.Add(colvarFk_VencimentoOutraMoedaConfig)

                ' Index 2, another nullable Int32 with the same flags as the one above.
                Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Vencimento.ColumnName = "FK_Vencimento"
                colvarFk_Vencimento.DataType = DbType.Int32
                colvarFk_Vencimento.MaxLength = 0
                colvarFk_Vencimento.AutoIncrement = False
                colvarFk_Vencimento.IsNullable = True
                colvarFk_Vencimento.IsPrimaryKey = False
                colvarFk_Vencimento.IsForeignKey = False
                colvarFk_Vencimento.IsReadOnly = False

                schema.Columns.Add(colvarFk_Vencimento)

                ' Index 3, the last of the three nullable integer columns. The Int32 section ends
                ' here.
                Dim colvarFk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Pessoal.ColumnName = "FK_Pessoal"
                colvarFk_Pessoal.DataType = DbType.Int32
                colvarFk_Pessoal.MaxLength = 0
                colvarFk_Pessoal.AutoIncrement = False
                colvarFk_Pessoal.IsNullable = True
                colvarFk_Pessoal.IsPrimaryKey = False
                colvarFk_Pessoal.IsForeignKey = False
                colvarFk_Pessoal.IsReadOnly = False

                schema.Columns.Add(colvarFk_Pessoal)

                ' Index 4 starts the nullable Double columns. Their properties read them through
                ' Double?, so NULL is detected before being replaced by 0.
                Dim colvarVencimentoBaseEuro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarVencimentoBaseEuro.ColumnName = "VencimentoBaseEuro"
                colvarVencimentoBaseEuro.DataType = DbType.Double
                colvarVencimentoBaseEuro.MaxLength = 0
                colvarVencimentoBaseEuro.AutoIncrement = False
                colvarVencimentoBaseEuro.IsNullable = True
                colvarVencimentoBaseEuro.IsPrimaryKey = False
                colvarVencimentoBaseEuro.IsForeignKey = False
                colvarVencimentoBaseEuro.IsReadOnly = False

                schema.Columns.Add(colvarVencimentoBaseEuro)

                ' Index 5. TaxaCambioColumn returns it by position, so it must stay the sixth
                ' column added.
                Dim colvarTaxaCambio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTaxaCambio.ColumnName = "TaxaCambio"
                colvarTaxaCambio.DataType = DbType.Double
                colvarTaxaCambio.MaxLength = 0
                colvarTaxaCambio.AutoIncrement = False
                colvarTaxaCambio.IsNullable = True
                colvarTaxaCambio.IsPrimaryKey = False
                colvarTaxaCambio.IsForeignKey = False
                colvarTaxaCambio.IsReadOnly = False

                schema.Columns.Add(colvarTaxaCambio)

                ' Index 6, a nullable Double whose property follows the same NULL-to-0 rule.
                Dim colvarValorReferencia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorReferencia.ColumnName = "ValorReferencia"
                colvarValorReferencia.DataType = DbType.Double
                colvarValorReferencia.MaxLength = 0
                colvarValorReferencia.AutoIncrement = False
                colvarValorReferencia.IsNullable = True
                colvarValorReferencia.IsPrimaryKey = False
                colvarValorReferencia.IsForeignKey = False
                colvarValorReferencia.IsReadOnly = False

                schema.Columns.Add(colvarValorReferencia)

                ' Index 7, a non-Unicode string column limited to 50 characters. Its property has
                ' no HasValue companion.
                Dim colvarValorReferenciaTipo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorReferenciaTipo.ColumnName = "ValorReferenciaTipo"
                colvarValorReferenciaTipo.DataType = DbType.AnsiString
                colvarValorReferenciaTipo.MaxLength = 50
                colvarValorReferenciaTipo.AutoIncrement = False
                colvarValorReferenciaTipo.IsNullable = True
                colvarValorReferenciaTipo.IsPrimaryKey = False
                colvarValorReferenciaTipo.IsForeignKey = False
                colvarValorReferenciaTipo.IsReadOnly = False

                schema.Columns.Add(colvarValorReferenciaTipo)

                ' Index 8, nullable Double.
                Dim colvarValorFinalEuro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorFinalEuro.ColumnName = "ValorFinalEuro"
                colvarValorFinalEuro.DataType = DbType.Double
                colvarValorFinalEuro.MaxLength = 0
                colvarValorFinalEuro.AutoIncrement = False
                colvarValorFinalEuro.IsNullable = True
                colvarValorFinalEuro.IsPrimaryKey = False
                colvarValorFinalEuro.IsForeignKey = False
                colvarValorFinalEuro.IsReadOnly = False

                schema.Columns.Add(colvarValorFinalEuro)

                ' Index 9, nullable Double; it closes the first group of value columns.
                Dim colvarValorFinalOutraMoeda As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorFinalOutraMoeda.ColumnName = "ValorFinalOutraMoeda"
                colvarValorFinalOutraMoeda.DataType = DbType.Double
                colvarValorFinalOutraMoeda.MaxLength = 0
                colvarValorFinalOutraMoeda.AutoIncrement = False
                colvarValorFinalOutraMoeda.IsNullable = True
                colvarValorFinalOutraMoeda.IsPrimaryKey = False
                colvarValorFinalOutraMoeda.IsForeignKey = False
                colvarValorFinalOutraMoeda.IsReadOnly = False

                schema.Columns.Add(colvarValorFinalOutraMoeda)

                ' Index 10. Indexes 10 to 15 are three pairs of a nullable DateTime column
                ' followed by a 250-character AnsiString column: CreatedOn/CreatedBy,
                ' ModifiedOn/ModifiedBy and DeletedOn/DeletedBy.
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
                ' Each of the three By columns has room for up to 250 non-Unicode characters.
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False

                schema.Columns.Add(colvarCreatedBy)

                ' Index 12, the second date in the pattern; its property returns 1 January 1900
                ' for NULL like the other two.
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

                ' Index 14, the third date column; its By partner follows at index 15.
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

                ' Index 16. Indexes 16 to 22 are a second group of nullable Doubles, placed after
                ' the date and user columns. Their position, not their name, is what the *Column
                ' properties rely on.
                Dim colvarValorAbonosMultiMoeda As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorAbonosMultiMoeda.ColumnName = "ValorAbonosMultiMoeda"
                colvarValorAbonosMultiMoeda.DataType = DbType.Double
                colvarValorAbonosMultiMoeda.MaxLength = 0
                colvarValorAbonosMultiMoeda.AutoIncrement = False
                colvarValorAbonosMultiMoeda.IsNullable = True
                colvarValorAbonosMultiMoeda.IsPrimaryKey = False
                colvarValorAbonosMultiMoeda.IsForeignKey = False
                colvarValorAbonosMultiMoeda.IsReadOnly = False

                schema.Columns.Add(colvarValorAbonosMultiMoeda)

                Dim colvarValorDescMultiMoeda As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorDescMultiMoeda.ColumnName = "ValorDescMultiMoeda"
                colvarValorDescMultiMoeda.DataType = DbType.Double
                colvarValorDescMultiMoeda.MaxLength = 0
                colvarValorDescMultiMoeda.AutoIncrement = False
                colvarValorDescMultiMoeda.IsNullable = True
                colvarValorDescMultiMoeda.IsPrimaryKey = False
                colvarValorDescMultiMoeda.IsForeignKey = False
                colvarValorDescMultiMoeda.IsReadOnly = False

                schema.Columns.Add(colvarValorDescMultiMoeda)

                Dim colvarValorVencBaseMultiMoeda As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorVencBaseMultiMoeda.ColumnName = "ValorVencBaseMultiMoeda"
                colvarValorVencBaseMultiMoeda.DataType = DbType.Double
                colvarValorVencBaseMultiMoeda.MaxLength = 0
                colvarValorVencBaseMultiMoeda.AutoIncrement = False
                colvarValorVencBaseMultiMoeda.IsNullable = True
                colvarValorVencBaseMultiMoeda.IsPrimaryKey = False
                colvarValorVencBaseMultiMoeda.IsForeignKey = False
                colvarValorVencBaseMultiMoeda.IsReadOnly = False

                schema.Columns.Add(colvarValorVencBaseMultiMoeda)

                Dim colvarValorVencBaseEuro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorVencBaseEuro.ColumnName = "ValorVencBaseEuro"
                colvarValorVencBaseEuro.DataType = DbType.Double
                colvarValorVencBaseEuro.MaxLength = 0
                colvarValorVencBaseEuro.AutoIncrement = False
                colvarValorVencBaseEuro.IsNullable = True
                colvarValorVencBaseEuro.IsPrimaryKey = False
                colvarValorVencBaseEuro.IsForeignKey = False
                colvarValorVencBaseEuro.IsReadOnly = False

                schema.Columns.Add(colvarValorVencBaseEuro)

                ' Index 20, nullable Double.
                Dim colvarValorSFNEuro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorSFNEuro.ColumnName = "ValorSFNEuro"
                colvarValorSFNEuro.DataType = DbType.Double
                colvarValorSFNEuro.MaxLength = 0
                colvarValorSFNEuro.AutoIncrement = False
                colvarValorSFNEuro.IsNullable = True
                colvarValorSFNEuro.IsPrimaryKey = False
                colvarValorSFNEuro.IsForeignKey = False
                colvarValorSFNEuro.IsReadOnly = False

                schema.Columns.Add(colvarValorSFNEuro)

                Dim colvarValorSFNMT As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorSFNMT.ColumnName = "ValorSFNMT"
                colvarValorSFNMT.DataType = DbType.Double
                colvarValorSFNMT.MaxLength = 0
                colvarValorSFNMT.AutoIncrement = False
                colvarValorSFNMT.IsNullable = True
                colvarValorSFNMT.IsPrimaryKey = False
                colvarValorSFNMT.IsForeignKey = False
                colvarValorSFNMT.IsReadOnly = False

                schema.Columns.Add(colvarValorSFNMT)

                ' Index 22, the last Double column.
                Dim colvarValorReferenciaSFN As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorReferenciaSFN.ColumnName = "ValorReferenciaSFN"
                colvarValorReferenciaSFN.DataType = DbType.Double
                colvarValorReferenciaSFN.MaxLength = 0
                colvarValorReferenciaSFN.AutoIncrement = False
                colvarValorReferenciaSFN.IsNullable = True
                colvarValorReferenciaSFN.IsPrimaryKey = False
                colvarValorReferenciaSFN.IsForeignKey = False
                colvarValorReferenciaSFN.IsReadOnly = False

                schema.Columns.Add(colvarValorReferenciaSFN)

                ' Index 23, the final column. Like ValorReferenciaTipo it is AnsiString with a
                ' width of 50, giving 24 columns in total, indexes 0 to 23.
                Dim colvarValorReferenciaTipoSFN As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorReferenciaTipoSFN.ColumnName = "ValorReferenciaTipoSFN"
                colvarValorReferenciaTipoSFN.DataType = DbType.AnsiString
                colvarValorReferenciaTipoSFN.MaxLength = 50
                colvarValorReferenciaTipoSFN.AutoIncrement = False
                colvarValorReferenciaTipoSFN.IsNullable = True
                colvarValorReferenciaTipoSFN.IsPrimaryKey = False
                colvarValorReferenciaTipoSFN.IsForeignKey = False
                colvarValorReferenciaTipoSFN.IsReadOnly = False

                schema.Columns.Add(colvarValorReferenciaTipoSFN)

                ' Assigning BaseSchema here makes the Schema property stop calling SetSQLProps.
                ' Registering the same object with the provider under the table name then lets
                ' queries built elsewhere resolve this table by name.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("VencimentoOutraMoedaValor", schema)
            End If
        End Sub

        ''' <summary>
        ''' Starts a SubSonic Query over this table. Going through Schema rather than BaseSchema
        ''' guarantees the definition is built even when called before any instance exists.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

        ''' <summary>
        ''' The key property is read as a non-nullable Int32 because the column cannot be NULL.
        ''' Update sets it so that Save addresses an existing row. Insert leaves it unset for the
        ''' database to fill in.
        ''' </summary>
        <XmlAttribute("Pk_VencimentoOutraMoedaValor")>
        Public Property Pk_VencimentoOutraMoedaValor As Int32
            Get
                Return GetColumnValue(Of Int32)(Columns.Pk_VencimentoOutraMoedaValor)
            End Get
            Set(value As Int32)
                SetColumnValue(Columns.Pk_VencimentoOutraMoedaValor, value)
            End Set
        End Property

        ''' <summary>
        ''' A nullable integer exposed as Int32. A stored NULL reads as 0, so this property alone
        ''' cannot tell NULL from zero; Fk_VencimentoOutraMoedaConfigHasValue can. The setter always
        ''' writes the given number and never produces NULL.
        ''' </summary>
        <XmlAttribute("Fk_VencimentoOutraMoedaConfig")>
        Public Property Fk_VencimentoOutraMoedaConfig As Int32
            Get
                ' Reading as Int32? lets a NULL column come back without a conversion failure. The
                ' If then substitutes 0, and that 0 is also what XML serialization writes for a
                ' NULL.
                Dim result = GetColumnValue(Of Int32?)(Columns.Fk_VencimentoOutraMoedaConfig)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(value As Int32)
                SetColumnValue(Columns.Fk_VencimentoOutraMoedaConfig, value)
            End Set
        End Property

        ''' <summary>
        ''' Reads or changes the NULL state of the column above, and is left out of XML. Setting
        ''' False writes NULL. Setting True writes 0 only when the column is currently NULL, so an
        ''' existing value survives. Example: the column holds 7; set True and it stays 7; set False
        ''' and it becomes NULL, after which Fk_VencimentoOutraMoedaConfig reads 0 and this property
        ''' reads False.
        ''' </summary>
        <XmlIgnore>
        Public Property [Fk_VencimentoOutraMoedaConfigHasValue] As Boolean
            Get
                Return If(GetColumnValue(Of Int32?)(Columns.Fk_VencimentoOutraMoedaConfig).HasValue, True, False)
            End Get
            Set(value As Boolean)
                ' The current value is read before either branch. Only the True branch uses it, to
                ' decide whether a 0 must be seeded.
                Dim result = GetColumnValue(Of Int32?)(Columns.Fk_VencimentoOutraMoedaConfig)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_VencimentoOutraMoedaConfig, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.Fk_VencimentoOutraMoedaConfig, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same NULL-to-0 mapping as the integer above. Pair it with Fk_VencimentoHasValue to
        ''' detect a real NULL.
        ''' </summary>
        <XmlAttribute("Fk_Vencimento")>
        Public Property Fk_Vencimento As Int32
            Get
                Dim result = GetColumnValue(Of Int32?)(Columns.Fk_Vencimento)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(value As Int32)
                SetColumnValue(Columns.Fk_Vencimento, value)
            End Set
        End Property

        ''' <summary>
        ''' Same rules as the other HasValue pairs: False clears the column to NULL, and True seeds
        ''' 0 only over NULL.
        ''' </summary>
        <XmlIgnore>
        Public Property [Fk_VencimentoHasValue] As Boolean
            Get
                Return If(GetColumnValue(Of Int32?)(Columns.Fk_Vencimento).HasValue, True, False)
            End Get
            Set(value As Boolean)
                Dim result = GetColumnValue(Of Int32?)(Columns.Fk_Vencimento)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_Vencimento, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.Fk_Vencimento, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' NULL reads as 0 here too. The XML attribute therefore carries 0 for a NULL column, and
        ''' deserializing it calls the setter, which stores 0 rather than NULL.
        ''' </summary>
        <XmlAttribute("Fk_Pessoal")>
        Public Property Fk_Pessoal As Int32
            Get
                Dim result = GetColumnValue(Of Int32?)(Columns.Fk_Pessoal)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(value As Int32)
                SetColumnValue(Columns.Fk_Pessoal, value)
            End Set
        End Property

        ''' <summary>
        ''' Controls the NULL state of Fk_Pessoal, with the same clear-or-seed behaviour as the
        ''' integer pairs above.
        ''' </summary>
        <XmlIgnore>
        Public Property [Fk_PessoalHasValue] As Boolean
            Get
                Return If(GetColumnValue(Of Int32?)(Columns.Fk_Pessoal).HasValue, True, False)
            End Get
            Set(value As Boolean)
                Dim result = GetColumnValue(Of Int32?)(Columns.Fk_Pessoal)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_Pessoal, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.Fk_Pessoal, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double columns follow the integer pattern. A NULL reads as 0, which compares equal to a
        ''' stored 0.0, so a test against zero cannot separate the two cases.
        ''' </summary>
        <XmlAttribute("VencimentoBaseEuro")>
        Public Property VencimentoBaseEuro As Double
            Get
                Dim result = GetColumnValue(Of Double?)(Columns.VencimentoBaseEuro)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.VencimentoBaseEuro, value)
            End Set
        End Property

        ''' <summary>
        ''' False stores NULL. True stores 0 only if the column is NULL, leaving a real amount
        ''' untouched.
        ''' </summary>
        <XmlIgnore>
        Public Property [VencimentoBaseEuroHasValue] As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.VencimentoBaseEuro).HasValue, True, False)
            End Get
            Set(value As Boolean)
                Dim result = GetColumnValue(Of Double?)(Columns.VencimentoBaseEuro)
                If (Not value) Then
                    SetColumnValue(Columns.VencimentoBaseEuro, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.VencimentoBaseEuro, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A NULL rate reads as 0. In Double arithmetic, dividing by it yields infinity or NaN
        ''' rather than raising an error, so TaxaCambioHasValue is the reliable way to recognise a
        ''' missing rate.
        ''' </summary>
        <XmlAttribute("TaxaCambio")>
        Public Property TaxaCambio As Double
            Get
                Dim result = GetColumnValue(Of Double?)(Columns.TaxaCambio)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.TaxaCambio, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion NULL flag for TaxaCambio. Setting it True on a NULL rate stores 0, which reads
        ''' back the same as before but now counts as present.
        ''' </summary>
        <XmlIgnore>
        Public Property [TaxaCambioHasValue] As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.TaxaCambio).HasValue, True, False)
            End Get
            Set(value As Boolean)
                Dim result = GetColumnValue(Of Double?)(Columns.TaxaCambio)
                If (Not value) Then
                    SetColumnValue(Columns.TaxaCambio, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.TaxaCambio, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' NULL maps to 0, exactly like the other Double properties.
        ''' </summary>
        <XmlAttribute("ValorReferencia")>
        Public Property ValorReferencia As Double
            Get
                Dim result = GetColumnValue(Of Double?)(Columns.ValorReferencia)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorReferencia, value)
            End Set
        End Property

        ''' <summary>
        ''' NULL flag for ValorReferencia, with the same seeding rule.
        ''' </summary>
        <XmlIgnore>
        Public Property [ValorReferenciaHasValue] As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.ValorReferencia).HasValue, True, False)
            End Get
            Set(value As Boolean)
                Dim result = GetColumnValue(Of Double?)(Columns.ValorReferencia)
                If (Not value) Then
                    SetColumnValue(Columns.ValorReferencia, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.ValorReferencia, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns get no HasValue companion and no substitute value. The getter passes on
        ''' whatever GetColumnValue yields, and when that is Nothing the XmlSerializer omits the
        ''' attribute instead of writing an empty one.
        ''' </summary>
        <XmlAttribute("ValorReferenciaTipo")>
        Public Property ValorReferenciaTipo As String
            Get
                Return GetColumnValue(Of String)(Columns.ValorReferenciaTipo)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ValorReferenciaTipo, value)
            End Set
        End Property

        ''' <summary>
        ''' Another nullable Double read with 0 in place of NULL.
        ''' </summary>
        <XmlAttribute("ValorFinalEuro")>
        Public Property ValorFinalEuro As Double
            Get
                Dim result = GetColumnValue(Of Double?)(Columns.ValorFinalEuro)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorFinalEuro, value)
            End Set
        End Property

        ''' <summary>
        ''' Same clear-to-NULL and seed-0 behaviour for ValorFinalEuro.
        ''' </summary>
        <XmlIgnore>
        Public Property [ValorFinalEuroHasValue] As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.ValorFinalEuro).HasValue, True, False)
            End Get
            Set(value As Boolean)
                Dim result = GetColumnValue(Of Double?)(Columns.ValorFinalEuro)
                If (Not value) Then
                    SetColumnValue(Columns.ValorFinalEuro, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.ValorFinalEuro, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable Double, 0 when NULL.
        ''' </summary>
        <XmlAttribute("ValorFinalOutraMoeda")>
        Public Property ValorFinalOutraMoeda As Double
            Get
                Dim result = GetColumnValue(Of Double?)(Columns.ValorFinalOutraMoeda)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorFinalOutraMoeda, value)
            End Set
        End Property

        ''' <summary>
        ''' NULL flag for ValorFinalOutraMoeda.
        ''' </summary>
        <XmlIgnore>
        Public Property [ValorFinalOutraMoedaHasValue] As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.ValorFinalOutraMoeda).HasValue, True, False)
            End Get
            Set(value As Boolean)
                Dim result = GetColumnValue(Of Double?)(Columns.ValorFinalOutraMoeda)
                If (Not value) Then
                    SetColumnValue(Columns.ValorFinalOutraMoeda, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.ValorFinalOutraMoeda, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A NULL date reads as 1 January 1900, so a stored 1900-01-01 looks the same unless
        ''' CreatedOnHasValue is checked. The setter stores the given DateTime as is.
        ''' </summary>
        <XmlAttribute("CreatedOn")>
        Public Property CreatedOn As DateTime
            Get
                Dim result = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True over NULL writes 1900-01-01, the same value the getter already returned.
        ''' Reading CreatedOn afterwards gives the same date, but this flag now reports True and the
        ''' row holds a real date.
        ''' </summary>
        <XmlIgnore>
        Public Property [CreatedOnHasValue] As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue, True, False)
            End Get
            Set(value As Boolean)
                Dim result = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If (Not value) Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' The user string is passed through without substitution. Insert and Update assign their
        ''' argument here directly, so Nothing stays Nothing.
        ''' </summary>
        <XmlAttribute("CreatedBy")>
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Same 1900-01-01 substitution as CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")>
        Public Property ModifiedOn As DateTime
            Get
                Dim result = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Seeding True over NULL writes 1900-01-01, matching the getter's substitute.
        ''' </summary>
        <XmlIgnore>
        Public Property [ModifiedOnHasValue] As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue, True, False)
            End Get
            Set(value As Boolean)
                Dim result = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If (Not value) Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain string pass-through, with no NULL handling of its own.
        ''' </summary>
        <XmlAttribute("ModifiedBy")>
        Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' A NULL DeletedOn also reads as 1900-01-01. Code deciding whether a date is present
        ''' should use DeletedOnHasValue rather than compare against that date.
        ''' </summary>
        <XmlAttribute("DeletedOn")>
        Public Property DeletedOn As DateTime
            Get
                Dim result = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' False is the only way through this class to put NULL back into DeletedOn; its date
        ''' setter always writes a value.
        ''' </summary>
        <XmlIgnore>
        Public Property [DeletedOnHasValue] As Boolean
            Get
                Return If(GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue, True, False)
            End Get
            Set(value As Boolean)
                Dim result = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                If (Not value) Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String pass-through for the third By column.
        ''' </summary>
        <XmlAttribute("DeletedBy")>
        Public Property DeletedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' The second group of Doubles starts here, each read as 0 when NULL.
        ''' </summary>
        <XmlAttribute("ValorAbonosMultiMoeda")>
        Public Property ValorAbonosMultiMoeda As Double
            Get
                Dim result = GetColumnValue(Of Double?)(Columns.ValorAbonosMultiMoeda)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorAbonosMultiMoeda, value)
            End Set
        End Property

        ''' <summary>
        ''' NULL flag for ValorAbonosMultiMoeda.
        ''' </summary>
        <XmlIgnore>
        Public Property [ValorAbonosMultiMoedaHasValue] As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.ValorAbonosMultiMoeda).HasValue, True, False)
            End Get
            Set(value As Boolean)
                Dim result = GetColumnValue(Of Double?)(Columns.ValorAbonosMultiMoeda)
                If (Not value) Then
                    SetColumnValue(Columns.ValorAbonosMultiMoeda, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.ValorAbonosMultiMoeda, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable Double, 0 for NULL.
        ''' </summary>
        <XmlAttribute("ValorDescMultiMoeda")>
        Public Property ValorDescMultiMoeda As Double
            Get
                Dim result = GetColumnValue(Of Double?)(Columns.ValorDescMultiMoeda)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorDescMultiMoeda, value)
            End Set
        End Property

        ''' <summary>
        ''' Same NULL rules as the other Double flags.
        ''' </summary>
        <XmlIgnore>
        Public Property [ValorDescMultiMoedaHasValue] As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.ValorDescMultiMoeda).HasValue, True, False)
            End Get
            Set(value As Boolean)
                Dim result = GetColumnValue(Of Double?)(Columns.ValorDescMultiMoeda)
                If (Not value) Then
                    SetColumnValue(Columns.ValorDescMultiMoeda, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.ValorDescMultiMoeda, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable Double, 0 for NULL.
        ''' </summary>
        <XmlAttribute("ValorVencBaseMultiMoeda")>
        Public Property ValorVencBaseMultiMoeda As Double
            Get
                Dim result = GetColumnValue(Of Double?)(Columns.ValorVencBaseMultiMoeda)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorVencBaseMultiMoeda, value)
            End Set
        End Property

        ''' <summary>
        ''' NULL flag for ValorVencBaseMultiMoeda.
        ''' </summary>
        <XmlIgnore>
        Public Property [ValorVencBaseMultiMoedaHasValue] As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.ValorVencBaseMultiMoeda).HasValue, True, False)
            End Get
            Set(value As Boolean)
                Dim result = GetColumnValue(Of Double?)(Columns.ValorVencBaseMultiMoeda)
                If (Not value) Then
                    SetColumnValue(Columns.ValorVencBaseMultiMoeda, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.ValorVencBaseMultiMoeda, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable Double, 0 for NULL.
        ''' </summary>
        <XmlAttribute("ValorVencBaseEuro")>
        Public Property ValorVencBaseEuro As Double
            Get
                Dim result = GetColumnValue(Of Double?)(Columns.ValorVencBaseEuro)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorVencBaseEuro, value)
            End Set
        End Property

        ''' <summary>
        ''' NULL flag for ValorVencBaseEuro.
        ''' </summary>
        <XmlIgnore>
        Public Property [ValorVencBaseEuroHasValue] As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.ValorVencBaseEuro).HasValue, True, False)
            End Get
            Set(value As Boolean)
                Dim result = GetColumnValue(Of Double?)(Columns.ValorVencBaseEuro)
                If (Not value) Then
                    SetColumnValue(Columns.ValorVencBaseEuro, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.ValorVencBaseEuro, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable Double, 0 for NULL.
        ''' </summary>
        <XmlAttribute("ValorSFNEuro")>
        Public Property ValorSFNEuro As Double
            Get
                Dim result = GetColumnValue(Of Double?)(Columns.ValorSFNEuro)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorSFNEuro, value)
            End Set
        End Property

        ''' <summary>
        ''' NULL flag for ValorSFNEuro.
        ''' </summary>
        <XmlIgnore>
        Public Property [ValorSFNEuroHasValue] As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.ValorSFNEuro).HasValue, True, False)
            End Get
            Set(value As Boolean)
                Dim result = GetColumnValue(Of Double?)(Columns.ValorSFNEuro)
                If (Not value) Then
                    SetColumnValue(Columns.ValorSFNEuro, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.ValorSFNEuro, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable Double, 0 for NULL.
        ''' </summary>
        <XmlAttribute("ValorSFNMT")>
        Public Property ValorSFNMT As Double
            Get
                Dim result = GetColumnValue(Of Double?)(Columns.ValorSFNMT)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorSFNMT, value)
            End Set
        End Property

        ''' <summary>
        ''' NULL flag for ValorSFNMT.
        ''' </summary>
        <XmlIgnore>
        Public Property [ValorSFNMTHasValue] As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.ValorSFNMT).HasValue, True, False)
            End Get
            Set(value As Boolean)
                Dim result = GetColumnValue(Of Double?)(Columns.ValorSFNMT)
                If (Not value) Then
                    SetColumnValue(Columns.ValorSFNMT, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.ValorSFNMT, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Last Double property, also 0 for NULL.
        ''' </summary>
        <XmlAttribute("ValorReferenciaSFN")>
        Public Property ValorReferenciaSFN As Double
            Get
                Dim result = GetColumnValue(Of Double?)(Columns.ValorReferenciaSFN)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorReferenciaSFN, value)
            End Set
        End Property

        ''' <summary>
        ''' NULL flag for ValorReferenciaSFN, the last HasValue pair.
        ''' </summary>
        <XmlIgnore>
        Public Property [ValorReferenciaSFNHasValue] As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.ValorReferenciaSFN).HasValue, True, False)
            End Get
            Set(value As Boolean)
                Dim result = GetColumnValue(Of Double?)(Columns.ValorReferenciaSFN)
                If (Not value) Then
                    SetColumnValue(Columns.ValorReferenciaSFN, Nothing)
                ElseIf (value And Not result.HasValue) Then
                    SetColumnValue(Columns.ValorReferenciaSFN, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Final string column. Like ValorReferenciaTipo, it has no HasValue companion, and Nothing
        ''' passes straight through.
        ''' </summary>
        <XmlAttribute("ValorReferenciaTipoSFN")>
        Public Property ValorReferenciaTipoSFN As String
            Get
                Return GetColumnValue(Of String)(Columns.ValorReferenciaTipoSFN)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ValorReferenciaTipoSFN, value)
            End Set
        End Property

        ''' <summary>
        ''' Adds one row from values for every column except the key. Each argument goes through its
        ''' property setter, so every value-typed column receives a concrete value; only the string
        ''' arguments can leave a column NULL. Dates are written as given, so passing 1900-01-01 for
        ''' DeletedOn stores that date rather than NULL. To get NULLs, build an instance and use the
        ''' HasValue properties instead.
        ''' </summary>
        Public Shared Sub Insert(varFk_VencimentoOutraMoedaConfig As Int32, varFk_Vencimento As Int32, varFk_Pessoal As Int32, varVencimentoBaseEuro As Double, varTaxaCambio As Double, varValorReferencia As Double, varValorReferenciaTipo As String, varValorFinalEuro As Double, varValorFinalOutraMoeda As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String, varValorAbonosMultiMoeda As Double, varValorDescMultiMoeda As Double, varValorVencBaseMultiMoeda As Double, varValorVencBaseEuro As Double, varValorSFNEuro As Double, varValorSFNMT As Double, varValorReferenciaSFN As Double, varValorReferenciaTipoSFN As String)
            ' The parameterless constructor applies defaults and marks the object new, so the Save
            ' below adds a row instead of updating one.
            Dim item As New VencimentoOutraMoedaValor()

            item.Fk_VencimentoOutraMoedaConfig = varFk_VencimentoOutraMoedaConfig

            item.Fk_Vencimento = varFk_Vencimento

            item.Fk_Pessoal = varFk_Pessoal

            item.VencimentoBaseEuro = varVencimentoBaseEuro

            item.TaxaCambio = varTaxaCambio

            item.ValorReferencia = varValorReferencia

            item.ValorReferenciaTipo = varValorReferenciaTipo

            item.ValorFinalEuro = varValorFinalEuro

            item.ValorFinalOutraMoeda = varValorFinalOutraMoeda

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            item.ValorAbonosMultiMoeda = varValorAbonosMultiMoeda

            item.ValorDescMultiMoeda = varValorDescMultiMoeda

            item.ValorVencBaseMultiMoeda = varValorVencBaseMultiMoeda

            item.ValorVencBaseEuro = varValorVencBaseEuro

            item.ValorSFNEuro = varValorSFNEuro

            item.ValorSFNMT = varValorSFNMT

            item.ValorReferenciaSFN = varValorReferenciaSFN

            item.ValorReferenciaTipoSFN = varValorReferenciaTipoSFN

            ' Chooses the user name handed to Save. Inside an ASP.NET request it is the request's
            ' user; otherwise it is the current thread's principal, as in service or console code.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Rewrites one row identified by the key argument, taking a value for every column.
        ''' Value-typed columns cannot be set to NULL this way, for the same reason as in Insert.
        ''' </summary>
        Public Shared Sub Update(varPk_VencimentoOutraMoedaValor As Int32, varFk_VencimentoOutraMoedaConfig As Int32, varFk_Vencimento As Int32, varFk_Pessoal As Int32, varVencimentoBaseEuro As Double, varTaxaCambio As Double, varValorReferencia As Double, varValorReferenciaTipo As String, varValorFinalEuro As Double, varValorFinalOutraMoeda As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String, varValorAbonosMultiMoeda As Double, varValorDescMultiMoeda As Double, varValorVencBaseMultiMoeda As Double, varValorVencBaseEuro As Double, varValorSFNEuro As Double, varValorSFNMT As Double, varValorReferenciaSFN As Double, varValorReferenciaTipoSFN As String)
            ' A blank object rather than a load: nothing is read from the database first. Every
            ' column is set from the arguments, including the Created and Deleted columns, so
            ' callers must pass the current values of fields they do not mean to change.
            Dim item As New VencimentoOutraMoedaValor()

            ' The key is what Save uses to address the row. Leaving it unset would aim the update
            ' at key 0.
            item.Pk_VencimentoOutraMoedaValor = varPk_VencimentoOutraMoedaValor

            item.Fk_VencimentoOutraMoedaConfig = varFk_VencimentoOutraMoedaConfig

            item.Fk_Vencimento = varFk_Vencimento

            item.Fk_Pessoal = varFk_Pessoal

            item.VencimentoBaseEuro = varVencimentoBaseEuro

            item.TaxaCambio = varTaxaCambio

            item.ValorReferencia = varValorReferencia

            item.ValorReferenciaTipo = varValorReferenciaTipo

            item.ValorFinalEuro = varValorFinalEuro

            item.ValorFinalOutraMoeda = varValorFinalOutraMoeda

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            item.ValorAbonosMultiMoeda = varValorAbonosMultiMoeda

            item.ValorDescMultiMoeda = varValorDescMultiMoeda

            item.ValorVencBaseMultiMoeda = varValorVencBaseMultiMoeda

            item.ValorVencBaseEuro = varValorVencBaseEuro

            item.ValorSFNEuro = varValorSFNEuro

            item.ValorSFNMT = varValorSFNMT

            item.ValorReferenciaSFN = varValorReferenciaSFN

            item.ValorReferenciaTipoSFN = varValorReferenciaTipoSFN

            ' The instance came from the new-record constructor, so it is flagged as existing
            ' here. Without this line, Save would insert another row instead of updating the one
            ' whose key was set above.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' The positional accessors start here. Each returns Schema.Columns(n) by index, so it
        ''' stays correct only while GetTableSchema adds the columns in the same order. Reading any
        ''' of them builds the schema on first use.
        ''' </summary>
        Public Shared ReadOnly Property Pk_VencimentoOutraMoedaValorColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_VencimentoOutraMoedaConfigColumn As TableSchema.TableColumn
            Get
                ' Index 1 matches the second Add in GetTableSchema.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_VencimentoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_PessoalColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property VencimentoBaseEuroColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property TaxaCambioColumn As TableSchema.TableColumn
            Get
                ' Index 5; for example, if a column were inserted before TaxaCambio in
                ' GetTableSchema, this would start returning ValorReferencia.
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ValorReferenciaColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ValorReferenciaTipoColumn As TableSchema.TableColumn
            Get
                ' Index 7, the first string column in the list.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ValorFinalEuroColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ValorFinalOutraMoedaColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
            Get
                ' Index 10 is the first of the six date and user columns between the two Double
                ' groups.
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property ValorAbonosMultiMoedaColumn As TableSchema.TableColumn
            Get
                ' Index 16 begins the second group of Doubles.
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property ValorDescMultiMoedaColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property ValorVencBaseMultiMoedaColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property ValorVencBaseEuroColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property ValorSFNEuroColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property

        Public Shared ReadOnly Property ValorSFNMTColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property

        Public Shared ReadOnly Property ValorReferenciaSFNColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(22)
            End Get
        End Property

        Public Shared ReadOnly Property ValorReferenciaTipoSFNColumn As TableSchema.TableColumn
            Get
                ' Index 23, the last valid index in the 24-entry collection.
                Return Schema.Columns(23)
            End Get
        End Property

        ''' <summary>
        ''' Column names used as keys by every getter and setter. The values carry the database
        ''' spelling and must equal the ColumnName strings assigned in GetTableSchema, because
        ''' lookups go by name.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member. This field
            ''' satisfies that rule, since every other member is Shared.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' PK and FK are upper case here, as in the table, unlike the property names, which
            ''' begin with Pk_ and Fk_.
            ''' </summary>
            Public Shared Pk_VencimentoOutraMoedaValor As String = "PK_VencimentoOutraMoedaValor"
            Public Shared Fk_VencimentoOutraMoedaConfig As String = "FK_VencimentoOutraMoedaConfig"
            Public Shared Fk_Vencimento As String = "FK_Vencimento"
            Public Shared Fk_Pessoal As String = "FK_Pessoal"
            Public Shared VencimentoBaseEuro As String = "VencimentoBaseEuro"
            Public Shared TaxaCambio As String = "TaxaCambio"
            Public Shared ValorReferencia As String = "ValorReferencia"
            Public Shared ValorReferenciaTipo As String = "ValorReferenciaTipo"
            Public Shared ValorFinalEuro As String = "ValorFinalEuro"
            Public Shared ValorFinalOutraMoeda As String = "ValorFinalOutraMoeda"
            ''' <summary>
            ''' The audit name strings follow the same exact-spelling rule as the value columns.
            ''' </summary>
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
            Public Shared ValorAbonosMultiMoeda As String = "ValorAbonosMultiMoeda"
            Public Shared ValorDescMultiMoeda As String = "ValorDescMultiMoeda"
            Public Shared ValorVencBaseMultiMoeda As String = "ValorVencBaseMultiMoeda"
            Public Shared ValorVencBaseEuro As String = "ValorVencBaseEuro"
            Public Shared ValorSFNEuro As String = "ValorSFNEuro"
            Public Shared ValorSFNMT As String = "ValorSFNMT"
            Public Shared ValorReferenciaSFN As String = "ValorReferenciaSFN"
            ''' <summary>
            ''' The last entry, matching index 23 in the schema.
            ''' </summary>
            Public Shared ValorReferenciaTipoSFN As String = "ValorReferenciaTipoSFN"
        End Structure

    End Class
End Namespace
