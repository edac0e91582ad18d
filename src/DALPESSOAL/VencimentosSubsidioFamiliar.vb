' Maps rows of the dbo.VencimentosSubsidioFamiliar table, reached through the
' SubSonicProviderInovarPessoal provider, onto a SubSonic ActiveRecord with one typed property per
' column. The table layout is built in code once, kept as the shared base schema and registered
' with the provider. Every constructor, the Schema accessor and CreateQuery pass through
' SetSQLProps, so the layout exists before any load, query or save. Nullable columns read as plain
' values, and a companion HasValue flag shows or clears the database null. Shared Insert and
' Update helpers fill a fresh record from arguments and save it under the current web or thread
' user name.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the VencimentosSubsidioFamiliar table.
    ''' </summary>
    <Serializable()> _
    Public Class VencimentosSubsidioFamiliar
        Inherits ActiveRecord(Of VencimentosSubsidioFamiliar)
#Region "Constructors"
        ''' <summary>
        ''' Creates an empty record meant for insertion. SetSQLProps runs first so the shared schema
        ''' is in place before SetDefaults and MarkNew run. The record is then flagged new, so a
        ''' later Save inserts it rather than updating an existing row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub
        ''' <summary>
        ''' Creates a new record whose starting values depend on the flag. True calls ForceDefaults.
        ''' False leaves the record with neither ForceDefaults nor SetDefaults, unlike the
        ''' parameterless constructor. In both cases the record is marked new, so Save inserts it.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Wraps SetDefaults so the three constructors that start from default values share one
        ''' call; the Boolean constructor does not go through it.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key, PK_VencimentoSubsidioFamiliar, equals keyID. Defaults
        ''' are set before LoadByKey, so when a row is loaded its values replace them. MarkNew is
        ''' not called here, unlike the constructors for fresh records.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row where the named column equals columnValue, for example New
        ''' VencimentosSubsidioFamiliar(Columns.Fk_Vencimento, 12) to look up by FK_Vencimento.
        ''' Passing one of the Columns strings keeps the name spelled as the schema has it.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared entry point used by every constructor and by Schema. It only delegates to
        ''' GetTableSchema, which builds the layout only while it is not yet initialized.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region
#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Gives the table layout to shared code such as CreateQuery and the column accessors. When
        ''' BaseSchema is still Nothing it builds the layout on the spot, so no record has to be
        ''' constructed before querying.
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
        ''' Builds the in-memory description of the table: one TableColumn per database column,
        ''' added in a fixed order that the indexed column accessors further down rely on. The
        ''' result becomes BaseSchema and is registered with the provider under the table name.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' Guard so the schema is built and registered only when not yet initialized; later
            ' constructor calls then skip the whole block.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("VencimentosSubsidioFamiliar", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                ' Columns are kept in add order. Position 0 is the primary key and position 20 is
                ' the last column, matching Schema.Columns(0) through Schema.Columns(20) below.
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                ' Sets the owning database schema of the table to dbo.
                schemaTable.SchemaName = "dbo"
                'columns

                Dim colvarPk_VencimentoSubsidioFamiliar As New TableSchema.TableColumn(schemaTable)
                ' The database column name uses upper-case PK_, while the property uses Pk_. The
                ' Columns.Pk_VencimentoSubsidioFamiliar string carries the database spelling, so
                ' reads and writes use the right name.
                colvarPk_VencimentoSubsidioFamiliar.ColumnName = "PK_VencimentoSubsidioFamiliar"
                colvarPk_VencimentoSubsidioFamiliar.DataType = DbType.Int32
                colvarPk_VencimentoSubsidioFamiliar.MaxLength = 0
                ' The key is auto-increment and not nullable. Insert below never sets
                ' Pk_VencimentoSubsidioFamiliar, and Update has to receive it as an argument.
                colvarPk_VencimentoSubsidioFamiliar.AutoIncrement = True
                colvarPk_VencimentoSubsidioFamiliar.IsNullable = False
                colvarPk_VencimentoSubsidioFamiliar.IsPrimaryKey = True
                colvarPk_VencimentoSubsidioFamiliar.IsForeignKey = False
                colvarPk_VencimentoSubsidioFamiliar.IsReadOnly = False
                schemaTable.Columns.Add(colvarPk_VencimentoSubsidioFamiliar)

                ' FK_Vencimento is an Int32 that may be NULL. It is flagged IsForeignKey = False
                ' below, so this schema records no relation for it.
                Dim colvarFk_Vencimento As New TableSchema.TableColumn(schemaTable)
                colvarFk_Vencimento.ColumnName = "FK_Vencimento"
                colvarFk_Vencimento.DataType = DbType.Int32
                colvarFk_Vencimento.MaxLength = 0
                colvarFk_Vencimento.AutoIncrement = False
                colvarFk_Vencimento.IsNullable = True
                colvarFk_Vencimento.IsPrimaryKey = False
                colvarFk_Vencimento.IsForeignKey = False
                colvarFk_Vencimento.IsReadOnly = False
                schemaTable.Columns.Add(colvarFk_Vencimento)

                ' EscalaoAbono and the counts that follow are nullable Int32 columns. Every
                ' non-text column here has MaxLength 0; only the two AnsiString columns carry a
                ' length of 255.
                Dim colvarEscalaoAbono As New TableSchema.TableColumn(schemaTable)
                colvarEscalaoAbono.ColumnName = "EscalaoAbono"
                colvarEscalaoAbono.DataType = DbType.Int32
                colvarEscalaoAbono.MaxLength = 0
                colvarEscalaoAbono.AutoIncrement = False
                colvarEscalaoAbono.IsNullable = True
                colvarEscalaoAbono.IsPrimaryKey = False
                colvarEscalaoAbono.IsForeignKey = False
                colvarEscalaoAbono.IsReadOnly = False
                schemaTable.Columns.Add(colvarEscalaoAbono)

                Dim colvarValorGravidez As New TableSchema.TableColumn(schemaTable)
                colvarValorGravidez.ColumnName = "ValorGravidez"
                ' ValorGravidez and the other Valor, Montante and Retroactivos columns are
                ' DbType.Double, so their properties and the Insert and Update parameters are
                ' Double.
                colvarValorGravidez.DataType = DbType.Double
                colvarValorGravidez.MaxLength = 0
                colvarValorGravidez.AutoIncrement = False
                colvarValorGravidez.IsNullable = True
                colvarValorGravidez.IsPrimaryKey = False
                colvarValorGravidez.IsForeignKey = False
                colvarValorGravidez.IsReadOnly = False
                schemaTable.Columns.Add(colvarValorGravidez)

                Dim colvarNumFilhosMenorUmAno As New TableSchema.TableColumn(schemaTable)
                colvarNumFilhosMenorUmAno.ColumnName = "NumFilhosMenorUmAno"
                colvarNumFilhosMenorUmAno.DataType = DbType.Int32
                colvarNumFilhosMenorUmAno.MaxLength = 0
                colvarNumFilhosMenorUmAno.AutoIncrement = False
                colvarNumFilhosMenorUmAno.IsNullable = True
                colvarNumFilhosMenorUmAno.IsPrimaryKey = False
                colvarNumFilhosMenorUmAno.IsForeignKey = False
                colvarNumFilhosMenorUmAno.IsReadOnly = False
                schemaTable.Columns.Add(colvarNumFilhosMenorUmAno)

                Dim colvarValorFilhosMenorUmAno As New TableSchema.TableColumn(schemaTable)
                colvarValorFilhosMenorUmAno.ColumnName = "ValorFilhosMenorUmAno"
                colvarValorFilhosMenorUmAno.DataType = DbType.Double
                colvarValorFilhosMenorUmAno.MaxLength = 0
                colvarValorFilhosMenorUmAno.AutoIncrement = False
                colvarValorFilhosMenorUmAno.IsNullable = True
                colvarValorFilhosMenorUmAno.IsPrimaryKey = False
                colvarValorFilhosMenorUmAno.IsForeignKey = False
                colvarValorFilhosMenorUmAno.IsReadOnly = False
                schemaTable.Columns.Add(colvarValorFilhosMenorUmAno)

                Dim colvarNumFilhosMaiorUmAno As New TableSchema.TableColumn(schemaTable)
                colvarNumFilhosMaiorUmAno.ColumnName = "NumFilhosMaiorUmAno"
                colvarNumFilhosMaiorUmAno.DataType = DbType.Int32
                colvarNumFilhosMaiorUmAno.MaxLength = 0
                colvarNumFilhosMaiorUmAno.AutoIncrement = False
                colvarNumFilhosMaiorUmAno.IsNullable = True
                colvarNumFilhosMaiorUmAno.IsPrimaryKey = False
                colvarNumFilhosMaiorUmAno.IsForeignKey = False
                colvarNumFilhosMaiorUmAno.IsReadOnly = False
                schemaTable.Columns.Add(colvarNumFilhosMaiorUmAno)

                Dim colvarValorFilhosMaiorUmAno As New TableSchema.TableColumn(schemaTable)
                colvarValorFilhosMaiorUmAno.ColumnName = "ValorFilhosMaiorUmAno"
                colvarValorFilhosMaiorUmAno.DataType = DbType.Double
                colvarValorFilhosMaiorUmAno.MaxLength = 0
                colvarValorFilhosMaiorUmAno.AutoIncrement = False
                colvarValorFilhosMaiorUmAno.IsNullable = True
                colvarValorFilhosMaiorUmAno.IsPrimaryKey = False
                colvarValorFilhosMaiorUmAno.IsForeignKey = False
                colvarValorFilhosMaiorUmAno.IsReadOnly = False
                schemaTable.Columns.Add(colvarValorFilhosMaiorUmAno)

                Dim colvarNumFilhosDeficientes As New TableSchema.TableColumn(schemaTable)
                colvarNumFilhosDeficientes.ColumnName = "NumFilhosDeficientes"
                colvarNumFilhosDeficientes.DataType = DbType.Int32
                colvarNumFilhosDeficientes.MaxLength = 0
                colvarNumFilhosDeficientes.AutoIncrement = False
                colvarNumFilhosDeficientes.IsNullable = True
                colvarNumFilhosDeficientes.IsPrimaryKey = False
                colvarNumFilhosDeficientes.IsForeignKey = False
                colvarNumFilhosDeficientes.IsReadOnly = False
                schemaTable.Columns.Add(colvarNumFilhosDeficientes)

                Dim colvarValorFilhosDef As New TableSchema.TableColumn(schemaTable)
                colvarValorFilhosDef.ColumnName = "ValorFilhosDef"
                colvarValorFilhosDef.DataType = DbType.Double
                colvarValorFilhosDef.MaxLength = 0
                colvarValorFilhosDef.AutoIncrement = False
                colvarValorFilhosDef.IsNullable = True
                colvarValorFilhosDef.IsPrimaryKey = False
                colvarValorFilhosDef.IsForeignKey = False
                colvarValorFilhosDef.IsReadOnly = False
                schemaTable.Columns.Add(colvarValorFilhosDef)

                Dim colvarValorRegimeMonoparental As New TableSchema.TableColumn(schemaTable)
                colvarValorRegimeMonoparental.ColumnName = "ValorRegimeMonoparental"
                colvarValorRegimeMonoparental.DataType = DbType.Double
                colvarValorRegimeMonoparental.MaxLength = 0
                colvarValorRegimeMonoparental.AutoIncrement = False
                colvarValorRegimeMonoparental.IsNullable = True
                colvarValorRegimeMonoparental.IsPrimaryKey = False
                colvarValorRegimeMonoparental.IsForeignKey = False
                colvarValorRegimeMonoparental.IsReadOnly = False
                schemaTable.Columns.Add(colvarValorRegimeMonoparental)

                Dim colvarMontanteAdicional As New TableSchema.TableColumn(schemaTable)
                colvarMontanteAdicional.ColumnName = "MontanteAdicional"
                colvarMontanteAdicional.DataType = DbType.Double
                colvarMontanteAdicional.MaxLength = 0
                colvarMontanteAdicional.AutoIncrement = False
                colvarMontanteAdicional.IsNullable = True
                colvarMontanteAdicional.IsPrimaryKey = False
                colvarMontanteAdicional.IsForeignKey = False
                colvarMontanteAdicional.IsReadOnly = False
                schemaTable.Columns.Add(colvarMontanteAdicional)

                Dim colvarValorBolsas As New TableSchema.TableColumn(schemaTable)
                colvarValorBolsas.ColumnName = "ValorBolsas"
                colvarValorBolsas.DataType = DbType.Double
                colvarValorBolsas.MaxLength = 0
                colvarValorBolsas.AutoIncrement = False
                colvarValorBolsas.IsNullable = True
                colvarValorBolsas.IsPrimaryKey = False
                colvarValorBolsas.IsForeignKey = False
                colvarValorBolsas.IsReadOnly = False
                schemaTable.Columns.Add(colvarValorBolsas)

                Dim colvarRetroactivosAno As New TableSchema.TableColumn(schemaTable)
                colvarRetroactivosAno.ColumnName = "RetroactivosAno"
                colvarRetroactivosAno.DataType = DbType.Double
                colvarRetroactivosAno.MaxLength = 0
                colvarRetroactivosAno.AutoIncrement = False
                colvarRetroactivosAno.IsNullable = True
                colvarRetroactivosAno.IsPrimaryKey = False
                colvarRetroactivosAno.IsForeignKey = False
                colvarRetroactivosAno.IsReadOnly = False
                schemaTable.Columns.Add(colvarRetroactivosAno)

                Dim colvarRetroactivosAnosAnteriores As New TableSchema.TableColumn(schemaTable)
                colvarRetroactivosAnosAnteriores.ColumnName = "RetroactivosAnosAnteriores"
                colvarRetroactivosAnosAnteriores.DataType = DbType.Double
                colvarRetroactivosAnosAnteriores.MaxLength = 0
                colvarRetroactivosAnosAnteriores.AutoIncrement = False
                colvarRetroactivosAnosAnteriores.IsNullable = True
                colvarRetroactivosAnosAnteriores.IsPrimaryKey = False
                colvarRetroactivosAnosAnteriores.IsForeignKey = False
                colvarRetroactivosAnosAnteriores.IsReadOnly = False
                schemaTable.Columns.Add(colvarRetroactivosAnosAnteriores)

                ' CreatedOn and ModifiedOn are nullable DateTime columns, and CreatedBy and
                ' ModifiedBy are nullable text columns. Together they fill positions 15 to 18,
                ' between the amount columns and the two 12-to-36-month columns.
                Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedOn)

                ' AnsiString with MaxLength 255 declares a non-Unicode text column of up to 255
                ' characters for the saving user's name.
                Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 255
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedBy)

                ' This column is added after the audit columns, so it takes position 19 and its
                ' amount column takes position 20. Adding a new column anywhere above would shift
                ' these positions and the accessors that hard-code them.
                Dim colvarNumFilhosEntre12e36Meses As New TableSchema.TableColumn(schemaTable)
                colvarNumFilhosEntre12e36Meses.ColumnName = "NumFilhosEntre12e36Meses"
                colvarNumFilhosEntre12e36Meses.DataType = DbType.Int32
                colvarNumFilhosEntre12e36Meses.MaxLength = 0
                colvarNumFilhosEntre12e36Meses.AutoIncrement = False
                colvarNumFilhosEntre12e36Meses.IsNullable = True
                colvarNumFilhosEntre12e36Meses.IsPrimaryKey = False
                colvarNumFilhosEntre12e36Meses.IsForeignKey = False
                colvarNumFilhosEntre12e36Meses.IsReadOnly = False
                schemaTable.Columns.Add(colvarNumFilhosEntre12e36Meses)

                Dim colvarValorFilhosEntre12e36Meses As New TableSchema.TableColumn(schemaTable)
                colvarValorFilhosEntre12e36Meses.ColumnName = "ValorFilhosEntre12e36Meses"
                colvarValorFilhosEntre12e36Meses.DataType = DbType.Double
                colvarValorFilhosEntre12e36Meses.MaxLength = 0
                colvarValorFilhosEntre12e36Meses.AutoIncrement = False
                colvarValorFilhosEntre12e36Meses.IsNullable = True
                colvarValorFilhosEntre12e36Meses.IsPrimaryKey = False
                colvarValorFilhosEntre12e36Meses.IsForeignKey = False
                colvarValorFilhosEntre12e36Meses.IsReadOnly = False
                schemaTable.Columns.Add(colvarValorFilhosEntre12e36Meses)

                ' The schema is published as BaseSchema and then added to the provider. The
                ' provider entry is keyed by the table name, so queries built through the provider
                ' resolve to this same layout.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("VencimentosSubsidioFamiliar", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Starts a SubSonic Query against this table. Going through Schema rather than BaseSchema
        ''' ensures the layout has been built even if no record was constructed yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"
        ''' <summary>
        ''' Primary key, read and written as a plain Integer with no HasValue companion because the
        ''' column is not nullable.
        ''' </summary>
        <XmlAttribute("Pk_VencimentoSubsidioFamiliar")> _
        Public Property Pk_VencimentoSubsidioFamiliar() As Integer
            Get
                Return MyBase.GetColumnValue(Of Integer)(Columns.Pk_VencimentoSubsidioFamiliar)
            End Get
            Set(ByVal value As Integer)
                MyBase.SetColumnValue(Columns.Pk_VencimentoSubsidioFamiliar, value)
            End Set
        End Property

        ''' <summary>
        ''' Nullable column exposed as Integer. The getter reads it as Nullable(Of Integer) and
        ''' turns NULL into Nothing, which for Integer is 0. A NULL FK_Vencimento and a stored 0
        ''' therefore both read as 0; check Fk_VencimentoHasValue to tell them apart.
        ''' </summary>
        <XmlAttribute("Fk_Vencimento")> _
        Public Property Fk_Vencimento() As Integer
            Get
                Dim mybaseValue = MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
                If (Not mybaseValue.HasValue) Then
                    Return Nothing
                Else
                    Return mybaseValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Any Integer assigned here is stored, so this setter cannot write NULL. Clearing
                ' the column goes through Fk_VencimentoHasValue = False.
                MyBase.SetColumnValue(Columns.Fk_Vencimento, value)
            End Set
        End Property
        ''' <summary>
        ''' This flag is not serialized to XML, so the null state does not survive an XML round
        ''' trip. A NULL column is written through the Fk_Vencimento attribute as 0 and comes back
        ''' as a stored 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_VencimentoHasValue() As Boolean
            Get
                Return MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' Reads the current value first, so switching the flag on does not overwrite a
                ' value that is already present.
                Dim val = MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
                If (Not value) Then
                    ' False clears the column to NULL whatever it held. For example, a stored 5
                    ' becomes NULL, and the getter then reads 0.
                    MyBase.SetColumnValue(Columns.Fk_Vencimento, Nothing)
                Else
                    ' True only acts when the column is NULL, and then stores 0; a stored 5 stays
                    ' 5.
                    If (value And (Not val.HasValue)) Then
                        MyBase.SetColumnValue(Columns.Fk_Vencimento, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Follows the same nullable pattern as Fk_Vencimento: NULL reads as 0, and
        ''' EscalaoAbonoHasValue reports whether a value is stored.
        ''' </summary>
        <XmlAttribute("EscalaoAbono")> _
        Public Property EscalaoAbono() As Integer
            Get
                Dim mybaseValue = MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.EscalaoAbono)
                If (Not mybaseValue.HasValue) Then
                    Return Nothing
                Else
                    Return mybaseValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                MyBase.SetColumnValue(Columns.EscalaoAbono, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False stores NULL; setting True stores 0 only if EscalaoAbono is currently NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property EscalaoAbonoHasValue() As Boolean
            Get
                Return MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.EscalaoAbono).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim val = MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.EscalaoAbono)
                If (Not value) Then
                    MyBase.SetColumnValue(Columns.EscalaoAbono, Nothing)
                Else
                    If (value And (Not val.HasValue)) Then
                        MyBase.SetColumnValue(Columns.EscalaoAbono, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double version of the nullable pattern. NULL reads as 0.0 (Nothing for Double), so a
        ''' zero amount and a missing amount look the same unless ValorGravidezHasValue is checked.
        ''' </summary>
        <XmlAttribute("ValorGravidez")> _
        Public Property ValorGravidez() As Double
            Get
                Dim mybaseValue = MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorGravidez)
                If (Not mybaseValue.HasValue) Then
                    Return Nothing
                Else
                    Return mybaseValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                MyBase.SetColumnValue(Columns.ValorGravidez, value)
            End Set
        End Property
        ''' <summary>
        ''' Set False to write NULL to ValorGravidez. Set True to turn a NULL into 0.0 while leaving
        ''' an existing amount, such as 12.5, untouched.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorGravidezHasValue() As Boolean
            Get
                Return MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorGravidez).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim val = MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorGravidez)
                If (Not value) Then
                    MyBase.SetColumnValue(Columns.ValorGravidez, Nothing)
                Else
                    If (value And (Not val.HasValue)) Then
                        MyBase.SetColumnValue(Columns.ValorGravidez, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable count. NULL reads as 0, and NumFilhosMenorUmAnoHasValue tells a stored 0 from
        ''' NULL.
        ''' </summary>
        <XmlAttribute("NumFilhosMenorUmAno")> _
        Public Property NumFilhosMenorUmAno() As Integer
            Get
                Dim mybaseValue = MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.NumFilhosMenorUmAno)
                If (Not mybaseValue.HasValue) Then
                    Return Nothing
                Else
                    Return mybaseValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                MyBase.SetColumnValue(Columns.NumFilhosMenorUmAno, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property NumFilhosMenorUmAnoHasValue() As Boolean
            Get
                Return MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.NumFilhosMenorUmAno).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim val = MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.NumFilhosMenorUmAno)
                If (Not value) Then
                    MyBase.SetColumnValue(Columns.NumFilhosMenorUmAno, Nothing)
                Else
                    If (value And (Not val.HasValue)) Then
                        MyBase.SetColumnValue(Columns.NumFilhosMenorUmAno, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double amount stored beside NumFilhosMenorUmAno. Each column is set independently, and
        ''' nothing in this class keeps a count and its amount consistent.
        ''' </summary>
        <XmlAttribute("ValorFilhosMenorUmAno")> _
        Public Property ValorFilhosMenorUmAno() As Double
            Get
                Dim mybaseValue = MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorFilhosMenorUmAno)
                If (Not mybaseValue.HasValue) Then
                    Return Nothing
                Else
                    Return mybaseValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                MyBase.SetColumnValue(Columns.ValorFilhosMenorUmAno, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ValorFilhosMenorUmAnoHasValue() As Boolean
            Get
                Return MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorFilhosMenorUmAno).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim val = MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorFilhosMenorUmAno)
                If (Not value) Then
                    MyBase.SetColumnValue(Columns.ValorFilhosMenorUmAno, Nothing)
                Else
                    If (value And (Not val.HasValue)) Then
                        MyBase.SetColumnValue(Columns.ValorFilhosMenorUmAno, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable count at position 6. NULL reads as 0, and NumFilhosMaiorUmAnoHasValue serves as
        ''' the null test.
        ''' </summary>
        <XmlAttribute("NumFilhosMaiorUmAno")> _
        Public Property NumFilhosMaiorUmAno() As Integer
            Get
                Dim mybaseValue = MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.NumFilhosMaiorUmAno)
                If (Not mybaseValue.HasValue) Then
                    Return Nothing
                Else
                    Return mybaseValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                MyBase.SetColumnValue(Columns.NumFilhosMaiorUmAno, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property NumFilhosMaiorUmAnoHasValue() As Boolean
            Get
                Return MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.NumFilhosMaiorUmAno).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim val = MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.NumFilhosMaiorUmAno)
                If (Not value) Then
                    MyBase.SetColumnValue(Columns.NumFilhosMaiorUmAno, Nothing)
                Else
                    If (value And (Not val.HasValue)) Then
                        MyBase.SetColumnValue(Columns.NumFilhosMaiorUmAno, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double amount at schema position 7; NULL reads as 0.0.
        ''' </summary>
        <XmlAttribute("ValorFilhosMaiorUmAno")> _
        Public Property ValorFilhosMaiorUmAno() As Double
            Get
                Dim mybaseValue = MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorFilhosMaiorUmAno)
                If (Not mybaseValue.HasValue) Then
                    Return Nothing
                Else
                    Return mybaseValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                MyBase.SetColumnValue(Columns.ValorFilhosMaiorUmAno, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ValorFilhosMaiorUmAnoHasValue() As Boolean
            Get
                Return MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorFilhosMaiorUmAno).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim val = MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorFilhosMaiorUmAno)
                If (Not value) Then
                    MyBase.SetColumnValue(Columns.ValorFilhosMaiorUmAno, Nothing)
                Else
                    If (value And (Not val.HasValue)) Then
                        MyBase.SetColumnValue(Columns.ValorFilhosMaiorUmAno, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable count at position 8; a stored 0 and NULL both read as 0.
        ''' </summary>
        <XmlAttribute("NumFilhosDeficientes")> _
        Public Property NumFilhosDeficientes() As Integer
            Get
                Dim mybaseValue = MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.NumFilhosDeficientes)
                If (Not mybaseValue.HasValue) Then
                    Return Nothing
                Else
                    Return mybaseValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                MyBase.SetColumnValue(Columns.NumFilhosDeficientes, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property NumFilhosDeficientesHasValue() As Boolean
            Get
                Return MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.NumFilhosDeficientes).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim val = MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.NumFilhosDeficientes)
                If (Not value) Then
                    MyBase.SetColumnValue(Columns.NumFilhosDeficientes, Nothing)
                Else
                    If (value And (Not val.HasValue)) Then
                        MyBase.SetColumnValue(Columns.NumFilhosDeficientes, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double amount at position 9, stored under the database name ValorFilhosDef; NULL reads
        ''' as 0.0.
        ''' </summary>
        <XmlAttribute("ValorFilhosDef")> _
        Public Property ValorFilhosDef() As Double
            Get
                Dim mybaseValue = MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorFilhosDef)
                If (Not mybaseValue.HasValue) Then
                    Return Nothing
                Else
                    Return mybaseValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                MyBase.SetColumnValue(Columns.ValorFilhosDef, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ValorFilhosDefHasValue() As Boolean
            Get
                Return MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorFilhosDef).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim val = MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorFilhosDef)
                If (Not value) Then
                    MyBase.SetColumnValue(Columns.ValorFilhosDef, Nothing)
                Else
                    If (value And (Not val.HasValue)) Then
                        MyBase.SetColumnValue(Columns.ValorFilhosDef, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable Double at position 10. Assigning any Double, including 0.0, makes the column
        ''' non-null.
        ''' </summary>
        <XmlAttribute("ValorRegimeMonoparental")> _
        Public Property ValorRegimeMonoparental() As Double
            Get
                Dim mybaseValue = MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorRegimeMonoparental)
                If (Not mybaseValue.HasValue) Then
                    Return Nothing
                Else
                    Return mybaseValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                MyBase.SetColumnValue(Columns.ValorRegimeMonoparental, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ValorRegimeMonoparentalHasValue() As Boolean
            Get
                Return MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorRegimeMonoparental).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim val = MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorRegimeMonoparental)
                If (Not value) Then
                    MyBase.SetColumnValue(Columns.ValorRegimeMonoparental, Nothing)
                Else
                    If (value And (Not val.HasValue)) Then
                        MyBase.SetColumnValue(Columns.ValorRegimeMonoparental, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable Double at position 11. This setter stores whatever Double it gets, so clearing
        ''' the column takes MontanteAdicionalHasValue = False.
        ''' </summary>
        <XmlAttribute("MontanteAdicional")> _
        Public Property MontanteAdicional() As Double
            Get
                Dim mybaseValue = MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.MontanteAdicional)
                If (Not mybaseValue.HasValue) Then
                    Return Nothing
                Else
                    Return mybaseValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                MyBase.SetColumnValue(Columns.MontanteAdicional, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property MontanteAdicionalHasValue() As Boolean
            Get
                Return MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.MontanteAdicional).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim val = MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.MontanteAdicional)
                If (Not value) Then
                    MyBase.SetColumnValue(Columns.MontanteAdicional, Nothing)
                Else
                    If (value And (Not val.HasValue)) Then
                        MyBase.SetColumnValue(Columns.MontanteAdicional, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable Double at position 12; NULL reads as 0.0.
        ''' </summary>
        <XmlAttribute("ValorBolsas")> _
        Public Property ValorBolsas() As Double
            Get
                Dim mybaseValue = MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorBolsas)
                If (Not mybaseValue.HasValue) Then
                    Return Nothing
                Else
                    Return mybaseValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                MyBase.SetColumnValue(Columns.ValorBolsas, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ValorBolsasHasValue() As Boolean
            Get
                Return MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorBolsas).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim val = MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorBolsas)
                If (Not value) Then
                    MyBase.SetColumnValue(Columns.ValorBolsas, Nothing)
                Else
                    If (value And (Not val.HasValue)) Then
                        MyBase.SetColumnValue(Columns.ValorBolsas, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable Double at position 13. It and RetroactivosAnosAnteriores are separate columns,
        ''' and this class keeps no link between them.
        ''' </summary>
        <XmlAttribute("RetroactivosAno")> _
        Public Property RetroactivosAno() As Double
            Get
                Dim mybaseValue = MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.RetroactivosAno)
                If (Not mybaseValue.HasValue) Then
                    Return Nothing
                Else
                    Return mybaseValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                MyBase.SetColumnValue(Columns.RetroactivosAno, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property RetroactivosAnoHasValue() As Boolean
            Get
                Return MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.RetroactivosAno).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim val = MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.RetroactivosAno)
                If (Not value) Then
                    MyBase.SetColumnValue(Columns.RetroactivosAno, Nothing)
                Else
                    If (value And (Not val.HasValue)) Then
                        MyBase.SetColumnValue(Columns.RetroactivosAno, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable Double at position 14, the last column before the audit columns.
        ''' </summary>
        <XmlAttribute("RetroactivosAnosAnteriores")> _
        Public Property RetroactivosAnosAnteriores() As Double
            Get
                Dim mybaseValue = MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.RetroactivosAnosAnteriores)
                If (Not mybaseValue.HasValue) Then
                    Return Nothing
                Else
                    Return mybaseValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                MyBase.SetColumnValue(Columns.RetroactivosAnosAnteriores, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property RetroactivosAnosAnterioresHasValue() As Boolean
            Get
                Return MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.RetroactivosAnosAnteriores).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim val = MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.RetroactivosAnosAnteriores)
                If (Not value) Then
                    MyBase.SetColumnValue(Columns.RetroactivosAnosAnteriores, Nothing)
                Else
                    If (value And (Not val.HasValue)) Then
                        MyBase.SetColumnValue(Columns.RetroactivosAnosAnteriores, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Unlike the numeric properties, a NULL CreatedOn does not read as Nothing. It reads as
        ''' the fixed early date built in the getter, so date comparisons should test
        ''' CreatedOnHasValue rather than rely on that marker.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim mybaseValue = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If (Not mybaseValue.HasValue) Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return mybaseValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                MyBase.SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return MyBase.GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim val = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If (Not value) Then
                    MyBase.SetColumnValue(Columns.CreatedOn, Nothing)
                Else
                    If (value And (Not val.HasValue)) Then
                        ' Switching the flag on for a NULL CreatedOn stores that same fixed date.
                        ' The getter reads the same before and after, while CreatedOnHasValue
                        ' flips from False to True.
                        MyBase.SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Passed straight through as String, with no HasValue companion and no substitute value.
        ''' Length against the 255-character column is not checked here.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return MyBase.GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                MyBase.SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Same fixed-date handling as CreatedOn: NULL reads as that early date, and
        ''' ModifiedOnHasValue tells the two apart.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim mybaseValue = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If (Not mybaseValue.HasValue) Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return mybaseValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                MyBase.SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' False stores NULL; True stores the fixed early date only if ModifiedOn is currently
        ''' NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return MyBase.GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim val = MyBase.GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If (Not value) Then
                    MyBase.SetColumnValue(Columns.ModifiedOn, Nothing)
                Else
                    If (value And (Not val.HasValue)) Then
                        MyBase.SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Passed straight through as String like CreatedBy, with no HasValue companion.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return MyBase.GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                MyBase.SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Nullable count at schema position 19. NULL reads as 0, and
        ''' NumFilhosEntre12e36MesesHasValue tells the two apart.
        ''' </summary>
        <XmlAttribute("NumFilhosEntre12e36Meses")> _
        Public Property NumFilhosEntre12e36Meses() As Integer
            Get
                Dim mybaseValue = MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.NumFilhosEntre12e36Meses)
                If (Not mybaseValue.HasValue) Then
                    Return Nothing
                Else
                    Return mybaseValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                MyBase.SetColumnValue(Columns.NumFilhosEntre12e36Meses, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False stores NULL; setting True stores 0 only when the count is NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property NumFilhosEntre12e36MesesHasValue() As Boolean
            Get
                Return MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.NumFilhosEntre12e36Meses).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim val = MyBase.GetColumnValue(Of Nullable(Of Integer))(Columns.NumFilhosEntre12e36Meses)
                If (Not value) Then
                    MyBase.SetColumnValue(Columns.NumFilhosEntre12e36Meses, Nothing)
                Else
                    If (value And (Not val.HasValue)) Then
                        MyBase.SetColumnValue(Columns.NumFilhosEntre12e36Meses, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double amount at schema position 20, the last column; NULL reads as 0.0.
        ''' </summary>
        <XmlAttribute("ValorFilhosEntre12e36Meses")> _
        Public Property ValorFilhosEntre12e36Meses() As Double
            Get
                Dim mybaseValue = MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorFilhosEntre12e36Meses)
                If (Not mybaseValue.HasValue) Then
                    Return Nothing
                Else
                    Return mybaseValue.Value
                End If
            End Get
            Set(ByVal value As Double)
                MyBase.SetColumnValue(Columns.ValorFilhosEntre12e36Meses, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting True on a NULL amount stores 0.0; on a stored amount it changes nothing.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorFilhosEntre12e36MesesHasValue() As Boolean
            Get
                Return MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorFilhosEntre12e36Meses).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim val = MyBase.GetColumnValue(Of Nullable(Of Double))(Columns.ValorFilhosEntre12e36Meses)
                If (Not value) Then
                    MyBase.SetColumnValue(Columns.ValorFilhosEntre12e36Meses, Nothing)
                Else
                    If (value And (Not val.HasValue)) Then
                        MyBase.SetColumnValue(Columns.ValorFilhosEntre12e36Meses, 0)
                    End If
                End If
            End Set
        End Property

#End Region
#Region "ForeignKey Properties"

#End Region
#Region "Aggregate Helpers"

#End Region
#Region "Helpers"

        ''' <summary>
        ''' Adds one row from the given values. Every non-key column is passed in schema order, from
        ''' position 1 to 20, while the key is left to the auto-increment column. Each typed setter
        ''' stores what it is given, so the numeric and date columns receive values rather than NULL
        ''' through this helper.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, _
		 ByVal varEscalaoAbono As Integer, _
		 ByVal varValorGravidez As Double, _
		 ByVal varNumFilhosMenorUmAno As Integer, _
		 ByVal varValorFilhosMenorUmAno As Double, _
		 ByVal varNumFilhosMaiorUmAno As Integer, _
		 ByVal varValorFilhosMaiorUmAno As Double, _
		 ByVal varNumFilhosDeficientes As Integer, _
		 ByVal varValorFilhosDef As Double, _
		 ByVal varValorRegimeMonoparental As Double, _
		 ByVal varMontanteAdicional As Double, _
		 ByVal varValorBolsas As Double, _
		 ByVal varRetroactivosAno As Double, _
		 ByVal varRetroactivosAnosAnteriores As Double, _
		 ByVal varCreatedOn As DateTime, _
		 ByVal varCreatedBy As String, _
		 ByVal varModifiedOn As DateTime, _
		 ByVal varModifiedBy As String, _
		 ByVal varNumFilhosEntre12e36Meses As Integer, _
		 ByVal varValorFilhosEntre12e36Meses As Double)
            ' The parameterless constructor applies SetDefaults and marks the record new, so Save
            ' below inserts rather than updates. All twenty assignments then override those
            ' defaults.
            Dim item As New VencimentosSubsidioFamiliar()

            item.Fk_Vencimento = varFk_Vencimento

            item.EscalaoAbono = varEscalaoAbono

            item.ValorGravidez = varValorGravidez

            item.NumFilhosMenorUmAno = varNumFilhosMenorUmAno

            item.ValorFilhosMenorUmAno = varValorFilhosMenorUmAno

            item.NumFilhosMaiorUmAno = varNumFilhosMaiorUmAno

            item.ValorFilhosMaiorUmAno = varValorFilhosMaiorUmAno

            item.NumFilhosDeficientes = varNumFilhosDeficientes

            item.ValorFilhosDef = varValorFilhosDef

            item.ValorRegimeMonoparental = varValorRegimeMonoparental

            item.MontanteAdicional = varMontanteAdicional

            item.ValorBolsas = varValorBolsas

            item.RetroactivosAno = varRetroactivosAno

            item.RetroactivosAnosAnteriores = varRetroactivosAnosAnteriores

            ' Audit values are taken from the arguments like every other column. The caller
            ' therefore decides what CreatedOn, CreatedBy, ModifiedOn and ModifiedBy hold before
            ' Save receives the user name.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.NumFilhosEntre12e36Meses = varNumFilhosEntre12e36Meses

            item.ValorFilhosEntre12e36Meses = varValorFilhosEntre12e36Meses

            ' In a web request the name comes from HttpContext.Current.User. Outside one, for
            ' example in a service or a test run, it falls back to the identity name of the
            ' current thread principal.
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites the existing row identified by varPk_VencimentoSubsidioFamiliar with the
        ''' given values. The row is not loaded first, so every column, including CreatedOn and
        ''' CreatedBy, takes the argument values; to keep the original audit data the caller must
        ''' pass it back in. Typed setters store every argument, so columns that were NULL hold
        ''' values after the update.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_VencimentoSubsidioFamiliar As Integer, _
		 ByVal varFk_Vencimento As Integer, _
		 ByVal varEscalaoAbono As Integer, _
		 ByVal varValorGravidez As Double, _
		 ByVal varNumFilhosMenorUmAno As Integer, _
		 ByVal varValorFilhosMenorUmAno As Double, _
		 ByVal varNumFilhosMaiorUmAno As Integer, _
		 ByVal varValorFilhosMaiorUmAno As Double, _
		 ByVal varNumFilhosDeficientes As Integer, _
		 ByVal varValorFilhosDef As Double, _
		 ByVal varValorRegimeMonoparental As Double, _
		 ByVal varMontanteAdicional As Double, _
		 ByVal varValorBolsas As Double, _
		 ByVal varRetroactivosAno As Double, _
		 ByVal varRetroactivosAnosAnteriores As Double, _
		 ByVal varCreatedOn As DateTime, _
		 ByVal varCreatedBy As String, _
		 ByVal varModifiedOn As DateTime, _
		 ByVal varModifiedBy As String, _
		 ByVal varNumFilhosEntre12e36Meses As Integer, _
		 ByVal varValorFilhosEntre12e36Meses As Double)
            ' A fresh record starts as new, holding SetDefaults values that the assignments below
            ' replace.
            Dim item As New VencimentosSubsidioFamiliar()

            ' The key selects the row to change. For example, passing 42 targets the row whose
            ' PK_VencimentoSubsidioFamiliar is 42.
            item.Pk_VencimentoSubsidioFamiliar = varPk_VencimentoSubsidioFamiliar

            item.Fk_Vencimento = varFk_Vencimento

            item.EscalaoAbono = varEscalaoAbono

            item.ValorGravidez = varValorGravidez

            item.NumFilhosMenorUmAno = varNumFilhosMenorUmAno

            item.ValorFilhosMenorUmAno = varValorFilhosMenorUmAno

            item.NumFilhosMaiorUmAno = varNumFilhosMaiorUmAno

            item.ValorFilhosMaiorUmAno = varValorFilhosMaiorUmAno

            item.NumFilhosDeficientes = varNumFilhosDeficientes

            item.ValorFilhosDef = varValorFilhosDef

            item.ValorRegimeMonoparental = varValorRegimeMonoparental

            item.MontanteAdicional = varMontanteAdicional

            item.ValorBolsas = varValorBolsas

            item.RetroactivosAno = varRetroactivosAno

            item.RetroactivosAnosAnteriores = varRetroactivosAnosAnteriores

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.NumFilhosEntre12e36Meses = varNumFilhosEntre12e36Meses

            item.ValorFilhosEntre12e36Meses = varValorFilhosEntre12e36Meses

            ' Clearing IsNew makes Save take its update path. Without this line, the MarkNew call
            ' in the constructor would lead Save to insert a new row instead of changing the
            ' existing one.
            item.IsNew = False

            ' Uses the same user-name choice as Insert: the web user when a request context
            ' exists, otherwise the thread principal.
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region
#Region "Columns Struct"
        ''' <summary>
        ''' Returns column schema objects by position in Schema.Columns, so each index must match
        ''' the add order in GetTableSchema. Index 0 is the key, 1 is FK_Vencimento, 15 to 18 are
        ''' the audit columns and 20 is ValorFilhosEntre12e36Meses. Reading any of them through
        ''' Schema builds the layout if needed.
        ''' </summary>
        Public Shared ReadOnly Property Pk_VencimentoSubsidioFamiliarColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is FK_Vencimento, whose descriptor is nullable and not marked as a
                ' foreign key.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property EscalaoAbonoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property ValorGravidezColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property NumFilhosMenorUmAnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property ValorFilhosMenorUmAnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property NumFilhosMaiorUmAnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ValorFilhosMaiorUmAnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        ''' <summary>
        ''' Indexes 3 to 14 follow the schema's alternation of counts and amounts. For example, 8 is
        ''' NumFilhosDeficientes and 9 is ValorFilhosDef.
        ''' </summary>
        Public Shared ReadOnly Property NumFilhosDeficientesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ValorFilhosDefColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property ValorRegimeMonoparentalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property MontanteAdicionalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property ValorBolsasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property RetroactivosAnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property RetroactivosAnosAnterioresColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        ''' <summary>
        ''' Positions 15 to 18 hold the audit columns in the order CreatedOn, CreatedBy, ModifiedOn,
        ''' ModifiedBy.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        ''' <summary>
        ''' Index 19 reaches NumFilhosEntre12e36Meses because that column was added after
        ''' ModifiedBy.
        ''' </summary>
        Public Shared ReadOnly Property NumFilhosEntre12e36MesesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property ValorFilhosEntre12e36MesesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property

#End Region

        ''' <summary>
        ''' Holds the database column names as shared strings. The properties and HasValue flags
        ''' pass these to the base class, and callers can pass them to LoadByParam, so every access
        ''' uses the database spelling. They are shared fields, not constants, so assigning one
        ''' elsewhere would change the name used by every record.
        ''' </summary>
        Public Structure Columns
            Public x As Integer

            ''' <summary>
            ''' Upper-case PK_ and FK_ follow the database column names, not the property names Pk_
            ''' and Fk_.
            ''' </summary>
            Public Shared Pk_VencimentoSubsidioFamiliar As String = "PK_VencimentoSubsidioFamiliar"
            Public Shared Fk_Vencimento As String = "FK_Vencimento"
            Public Shared EscalaoAbono As String = "EscalaoAbono"
            Public Shared ValorGravidez As String = "ValorGravidez"
            Public Shared NumFilhosMenorUmAno As String = "NumFilhosMenorUmAno"
            Public Shared ValorFilhosMenorUmAno As String = "ValorFilhosMenorUmAno"
            Public Shared NumFilhosMaiorUmAno As String = "NumFilhosMaiorUmAno"
            Public Shared ValorFilhosMaiorUmAno As String = "ValorFilhosMaiorUmAno"
            Public Shared NumFilhosDeficientes As String = "NumFilhosDeficientes"
            Public Shared ValorFilhosDef As String = "ValorFilhosDef"
            Public Shared ValorRegimeMonoparental As String = "ValorRegimeMonoparental"
            Public Shared MontanteAdicional As String = "MontanteAdicional"
            Public Shared ValorBolsas As String = "ValorBolsas"
            Public Shared RetroactivosAno As String = "RetroactivosAno"
            Public Shared RetroactivosAnosAnteriores As String = "RetroactivosAnosAnteriores"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared NumFilhosEntre12e36Meses As String = "NumFilhosEntre12e36Meses"
            Public Shared ValorFilhosEntre12e36Meses As String = "ValorFilhosEntre12e36Meses"
        End Structure

    End Class

End Namespace
