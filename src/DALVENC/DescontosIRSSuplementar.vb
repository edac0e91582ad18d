' Maps rows of the DescontosIRSSuplementar table, reached through the SubSonicProviderVencimentosP
' data provider, onto a SubSonic ActiveRecord object with typed properties. Every constructor
' first calls SetSQLProps, which builds the table schema under the IsSchemaInitialized guard and
' publishes it through BaseSchema and the provider, so the schema exists before defaults are
' applied or a row is loaded. Property getters and setters read and write the base class's column
' store by the name strings in the Columns structure. On read they turn database nulls into zero
' or a fixed sentinel DateTime, and they expose null separately through paired HasValue
' properties. The shared Insert and Update methods fill a fresh instance from their arguments and
' call Save with the current web or thread user name. The typed column accessors index the
' schema's column list by position, so they depend on the order in which GetTableSchema adds
' columns.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
    ''' <summary>
    ''' ActiveRecord class which wraps the DescontosIRSSuplementar table.
    ''' </summary>
    <Serializable()> _
    Public Class DescontosIRSSuplementar
        Inherits ActiveRecord(Of DescontosIRSSuplementar)
        ''' <summary>
        ''' Creates a blank record for insertion. The schema is prepared first because SetDefaults
        ''' and MarkNew work against it. SetDefaults applies the schema's column defaults, and
        ''' MarkNew flags the instance so that a later Save inserts rather than updates. Both Insert
        ''' and Update start from this constructor.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Lets the caller choose between database defaults and no defaults. With True,
        ''' ForceDefaults is called. With False, no default step runs at all, unlike the
        ''' parameterless constructor, so every column starts unset. In both cases the record is
        ''' marked new, so Save inserts.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Thin wrapper over the base class's SetDefaults, shared by the parameterless, key and
        ''' column-value constructors so that all three apply defaults the same way.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()

        End Sub

        ''' <summary>
        ''' Loads an existing row whose primary key, the ID column, equals keyID. Defaults are
        ''' applied before the load, so columns the load fills replace them. For example, passing 42
        ''' reads the row whose ID is 42.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Works like the key constructor but matches on any named column, such as
        ''' Columns.IDFuncionario with a value. Passing the constants from the Columns structure
        ''' keeps the name identical to the ColumnName declared in GetTableSchema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Schema entry point called from every constructor and from Schema. It only forwards to
        ''' GetTableSchema, whose IsSchemaInitialized guard makes repeated calls skip the build.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
        ''' <summary>
        ''' Lazily makes sure the schema exists before returning it. Because of this, shared members
        ''' such as CreateQuery and the typed column accessors work even when no instance has been
        ''' constructed yet.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema stays Nothing until GetTableSchema assigns it, after every column has
                ' been added.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the column definitions for the table in a fixed order and registers them with the
        ''' provider, but only while IsSchemaInitialized is false. The order of the Add calls
        ''' defines the positions that the typed column accessors read. Inserting, removing or
        ''' moving a column here therefore shifts every index after it and must be matched in the
        ''' Typed Columns region.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("DescontosIRSSuplementar", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                ' The table object built here is tied to the provider named
                ' SubSonicProviderVencimentosP, and the same provider name is used again when the
                ' finished schema is registered with AddSchema. Both names have to change
                ' together.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarIDVencimento As New TableSchema.TableColumn(schema)
                ' IDVencimento sits at position 0. It is a nullable Int32 that is neither primary
                ' key nor foreign key, so no relationship to another table is modelled in this
                ' schema.
                colvarIDVencimento.ColumnName = "IDVencimento"
                colvarIDVencimento.DataType = DbType.Int32
                ' Every non-string column declares a MaxLength of 0. Only the three AnsiString
                ' audit columns declare a length.
                colvarIDVencimento.MaxLength = 0
                colvarIDVencimento.AutoIncrement = False
                colvarIDVencimento.IsNullable = True
                colvarIDVencimento.IsPrimaryKey = False
                colvarIDVencimento.IsForeignKey = False
                colvarIDVencimento.IsReadOnly = False

                schema.Columns.Add(colvarIDVencimento)

                Dim colvarIDFuncionario As New TableSchema.TableColumn(schema)
                ' IDFuncionario sits at position 1 and has the same shape as IDVencimento: a
                ' nullable Int32 with no key role.
                colvarIDFuncionario.ColumnName = "IDFuncionario"
                colvarIDFuncionario.DataType = DbType.Int32
                colvarIDFuncionario.MaxLength = 0
                colvarIDFuncionario.AutoIncrement = False
                colvarIDFuncionario.IsNullable = True
                colvarIDFuncionario.IsPrimaryKey = False
                colvarIDFuncionario.IsForeignKey = False
                colvarIDFuncionario.IsReadOnly = False

                schema.Columns.Add(colvarIDFuncionario)

                Dim colvarTributavelAno As New TableSchema.TableColumn(schema)
                ' The twelve Double columns at positions 2 through 13 come in groups of three,
                ' named Tributavel, Taxa and Desconto, with the suffixes Ano, Ferias, Natal and R.
                ' All twelve are nullable. This first group, Ano, occupies positions 2 to 4.
                colvarTributavelAno.ColumnName = "TributavelAno"
                colvarTributavelAno.DataType = DbType.Double
                colvarTributavelAno.MaxLength = 0
                colvarTributavelAno.AutoIncrement = False
                colvarTributavelAno.IsNullable = True
                colvarTributavelAno.IsPrimaryKey = False
                colvarTributavelAno.IsForeignKey = False
                colvarTributavelAno.IsReadOnly = False

                schema.Columns.Add(colvarTributavelAno)

                Dim colvarTaxaAno As New TableSchema.TableColumn(schema)
                colvarTaxaAno.ColumnName = "TaxaAno"
                colvarTaxaAno.DataType = DbType.Double
                colvarTaxaAno.MaxLength = 0
                colvarTaxaAno.AutoIncrement = False
                colvarTaxaAno.IsNullable = True
                colvarTaxaAno.IsPrimaryKey = False
                colvarTaxaAno.IsForeignKey = False
                colvarTaxaAno.IsReadOnly = False

                schema.Columns.Add(colvarTaxaAno)

                Dim colvarDescontoAno As New TableSchema.TableColumn(schema)
                colvarDescontoAno.ColumnName = "DescontoAno"
                colvarDescontoAno.DataType = DbType.Double
                colvarDescontoAno.MaxLength = 0
                colvarDescontoAno.AutoIncrement = False
                colvarDescontoAno.IsNullable = True
                colvarDescontoAno.IsPrimaryKey = False
                colvarDescontoAno.IsForeignKey = False
                colvarDescontoAno.IsReadOnly = False

                schema.Columns.Add(colvarDescontoAno)

                Dim colvarTributavelFerias As New TableSchema.TableColumn(schema)
                ' Second group of three, with the Ferias suffix, at positions 5 to 7.
                colvarTributavelFerias.ColumnName = "TributavelFerias"
                colvarTributavelFerias.DataType = DbType.Double
                colvarTributavelFerias.MaxLength = 0
                colvarTributavelFerias.AutoIncrement = False
                colvarTributavelFerias.IsNullable = True
                colvarTributavelFerias.IsPrimaryKey = False
                colvarTributavelFerias.IsForeignKey = False
                colvarTributavelFerias.IsReadOnly = False

                schema.Columns.Add(colvarTributavelFerias)

                Dim colvarTaxaFerias As New TableSchema.TableColumn(schema)
                colvarTaxaFerias.ColumnName = "TaxaFerias"
                colvarTaxaFerias.DataType = DbType.Double
                colvarTaxaFerias.MaxLength = 0
                colvarTaxaFerias.AutoIncrement = False
                colvarTaxaFerias.IsNullable = True
                colvarTaxaFerias.IsPrimaryKey = False
                colvarTaxaFerias.IsForeignKey = False
                colvarTaxaFerias.IsReadOnly = False

                schema.Columns.Add(colvarTaxaFerias)

                Dim colvarDescontoFerias As New TableSchema.TableColumn(schema)
                colvarDescontoFerias.ColumnName = "DescontoFerias"
                colvarDescontoFerias.DataType = DbType.Double
                colvarDescontoFerias.MaxLength = 0
                colvarDescontoFerias.AutoIncrement = False
                colvarDescontoFerias.IsNullable = True
                colvarDescontoFerias.IsPrimaryKey = False
                colvarDescontoFerias.IsForeignKey = False
                colvarDescontoFerias.IsReadOnly = False

                schema.Columns.Add(colvarDescontoFerias)

                Dim colvarTributavelNatal As New TableSchema.TableColumn(schema)
                ' Third group of three, with the Natal suffix, at positions 8 to 10.
                colvarTributavelNatal.ColumnName = "TributavelNatal"
                colvarTributavelNatal.DataType = DbType.Double
                colvarTributavelNatal.MaxLength = 0
                colvarTributavelNatal.AutoIncrement = False
                colvarTributavelNatal.IsNullable = True
                colvarTributavelNatal.IsPrimaryKey = False
                colvarTributavelNatal.IsForeignKey = False
                colvarTributavelNatal.IsReadOnly = False

                schema.Columns.Add(colvarTributavelNatal)

                Dim colvarTaxaNatal As New TableSchema.TableColumn(schema)
                colvarTaxaNatal.ColumnName = "TaxaNatal"
                colvarTaxaNatal.DataType = DbType.Double
                colvarTaxaNatal.MaxLength = 0
                colvarTaxaNatal.AutoIncrement = False
                colvarTaxaNatal.IsNullable = True
                colvarTaxaNatal.IsPrimaryKey = False
                colvarTaxaNatal.IsForeignKey = False
                colvarTaxaNatal.IsReadOnly = False

                schema.Columns.Add(colvarTaxaNatal)

                Dim colvarDescontoNatal As New TableSchema.TableColumn(schema)
                colvarDescontoNatal.ColumnName = "DescontoNatal"
                colvarDescontoNatal.DataType = DbType.Double
                colvarDescontoNatal.MaxLength = 0
                colvarDescontoNatal.AutoIncrement = False
                colvarDescontoNatal.IsNullable = True
                colvarDescontoNatal.IsPrimaryKey = False
                colvarDescontoNatal.IsForeignKey = False
                colvarDescontoNatal.IsReadOnly = False

                schema.Columns.Add(colvarDescontoNatal)

                Dim colvarTributavelR As New TableSchema.TableColumn(schema)
                ' Fourth group of three, with the R suffix, at positions 11 to 13.
                colvarTributavelR.ColumnName = "TributavelR"
                colvarTributavelR.DataType = DbType.Double
                colvarTributavelR.MaxLength = 0
                colvarTributavelR.AutoIncrement = False
                colvarTributavelR.IsNullable = True
                colvarTributavelR.IsPrimaryKey = False
                colvarTributavelR.IsForeignKey = False
                colvarTributavelR.IsReadOnly = False

                schema.Columns.Add(colvarTributavelR)

                Dim colvarTaxaR As New TableSchema.TableColumn(schema)
                colvarTaxaR.ColumnName = "TaxaR"
                colvarTaxaR.DataType = DbType.Double
                colvarTaxaR.MaxLength = 0
                colvarTaxaR.AutoIncrement = False
                colvarTaxaR.IsNullable = True
                colvarTaxaR.IsPrimaryKey = False
                colvarTaxaR.IsForeignKey = False
                colvarTaxaR.IsReadOnly = False

                schema.Columns.Add(colvarTaxaR)

                Dim colvarDescontoR As New TableSchema.TableColumn(schema)
                colvarDescontoR.ColumnName = "DescontoR"
                colvarDescontoR.DataType = DbType.Double
                colvarDescontoR.MaxLength = 0
                colvarDescontoR.AutoIncrement = False
                colvarDescontoR.IsNullable = True
                colvarDescontoR.IsPrimaryKey = False
                colvarDescontoR.IsForeignKey = False
                colvarDescontoR.IsReadOnly = False

                schema.Columns.Add(colvarDescontoR)

                Dim colvarId As New TableSchema.TableColumn(schema)
                ' ID is the only primary key, the only auto-increment column and the only
                ' non-nullable column. It sits at position 14, after the fourteen data columns,
                ' which is why IdColumn reads index 14 rather than 0. Insert leaves it unset so
                ' that the database assigns it.
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                colvarId.AutoIncrement = True
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False

                schema.Columns.Add(colvarId)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                ' The audit columns start here at position 15. They form three pairs, one for
                ' creation, one for modification and one for deletion, each with a DateTime and an
                ' AnsiString user name, and all six are nullable.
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
                ' Declares a length of 100 for this non-Unicode user-name column. ModifiedBy and
                ' DeletedBy declare the same length.
                colvarCreatedBy.MaxLength = 100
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
                colvarModifiedBy.MaxLength = 100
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
                colvarDeletedBy.MaxLength = 100
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False

                schema.Columns.Add(colvarDeletedBy)

                ' BaseSchema is assigned only after all 21 columns are added. The Schema property
                ' treats a Nothing value as its cue to build the schema.
                BaseSchema = schema
                ' Add supported providers (SubSonicProviderVencimentosP)
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("DescontosIRSSuplementar", schema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a SubSonic Query over this table. Reading Schema here builds the schema on first
        ''' use, so a query can be created before any instance exists.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#Region "Properties"
        ''' <summary>
        ''' Reads the column as a nullable integer and returns 0 when it is null, so a stored 0 and
        ''' a null look the same through this property. Use IDVencimentoHasValue to tell them apart.
        ''' The XmlAttribute makes the property serialize as an attribute, and a null serializes as
        ''' 0.
        ''' </summary>
        <XmlAttribute("IDVencimento")> _
        Public Property IDVencimento As Integer
            Get
                Dim retVal As Integer
                ' Reading as Nullable(Of Integer) keeps a null visible at this step. The branch
                ' below then collapses a null to 0.
                Dim tempData = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
                If Not tempData.HasValue Then
                    retVal = 0
                Else
                    retVal = tempData.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Integer)
                ' The setter always stores a concrete integer, so assigning here replaces any
                ' null. The only way to write null is through the HasValue setter.
                SetColumnValue(Columns.IDVencimento, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports whether the column holds a value and, when assigned, controls nullness. False
        ''' writes null. True on a null column writes 0. True on a column that already has a value
        ''' leaves it unchanged. For example, with IDVencimento null, setting True stores 0, while
        ''' with IDVencimento 17, setting True keeps 17. XmlIgnore keeps this flag out of serialized
        ''' XML.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IDVencimentoHasValue() As Boolean
            Get
                Dim tempData = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
                Return If(tempData.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                Dim tempData = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
                ' The argument decides the branch. The current value, read just above, matters
                ' only for the True case, where it prevents an existing value from being reset to
                ' 0.
                If Not value Then
                    SetColumnValue(Columns.IDVencimento, Nothing)
                ElseIf value And Not tempData.HasValue Then
                    SetColumnValue(Columns.IDVencimento, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Uses the same null-to-zero reading as IDVencimento, so a row whose IDFuncionario is null
        ''' reports 0 here.
        ''' </summary>
        <XmlAttribute("IDFuncionario")> _
        Public Property IDFuncionario As Integer
            Get
                Dim retVal As Integer
                Dim tempData = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario)
                If Not tempData.HasValue Then
                    retVal = 0
                Else
                    retVal = tempData.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.IDFuncionario, value)
            End Set
        End Property

        ''' <summary>
        ''' Check this flag before trusting IDFuncionario, because 0 may be a real value or a null.
        ''' Setting it False nulls the column, and setting it True fills only a null column with 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IDFuncionarioHasValue() As Boolean
            Get
                Dim tempData = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario)
                Return If(tempData.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                Dim tempData = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario)
                If Not value Then
                    SetColumnValue(Columns.IDFuncionario, Nothing)
                ElseIf value And Not tempData.HasValue Then
                    SetColumnValue(Columns.IDFuncionario, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The Double columns follow the same pattern with Nullable(Of Double), and a null reads as
        ''' 0.0. Sums taken over many records therefore count missing figures as zero unless the
        ''' matching HasValue flag is checked first.
        ''' </summary>
        <XmlAttribute("TributavelAno")> _
        Public Property TributavelAno As Double
            Get
                Dim retVal As Double
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TributavelAno)
                If Not tempData.HasValue Then
                    retVal = 0
                Else
                    retVal = tempData.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                ' Assigning any Double, including 0.0, marks the column as having a value.
                ' Afterwards TributavelAnoHasValue reports True.
                SetColumnValue(Columns.TributavelAno, value)
            End Set
        End Property

        ''' <summary>
        ''' Paired flag for TributavelAno, with the same three-way setter: False clears the column,
        ''' True fills a null column with 0, and True on an existing value does nothing.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TributavelAnoHasValue() As Boolean
            Get
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TributavelAno)
                Return If(tempData.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TributavelAno)
                If Not value Then
                    SetColumnValue(Columns.TributavelAno, Nothing)
                ElseIf value And Not tempData.HasValue Then
                    SetColumnValue(Columns.TributavelAno, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' For example, a row with TaxaAno null and DescontoAno 120.5 reads back as TaxaAno 0 and
        ''' DescontoAno 120.5. Nothing here derives one column from another, and each of the three
        ''' Ano values is stored independently.
        ''' </summary>
        <XmlAttribute("TaxaAno")> _
        Public Property TaxaAno As Double
            Get
                Dim retVal As Double
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaAno)
                If Not tempData.HasValue Then
                    retVal = 0
                Else
                    retVal = tempData.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TaxaAno, value)
            End Set
        End Property

        ''' <summary>
        ''' Distinguishes a TaxaAno that was never filled from one explicitly stored as 0, which the
        ''' TaxaAno getter alone cannot do.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TaxaAnoHasValue() As Boolean
            Get
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaAno)
                Return If(tempData.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaAno)
                If Not value Then
                    SetColumnValue(Columns.TaxaAno, Nothing)
                ElseIf value And Not tempData.HasValue Then
                    SetColumnValue(Columns.TaxaAno, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same null-to-0.0 read as the other Double columns. The setter writes the given value as
        ''' is, with no rounding or range check.
        ''' </summary>
        <XmlAttribute("DescontoAno")> _
        Public Property DescontoAno As Double
            Get
                Dim retVal As Double
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.DescontoAno)
                If Not tempData.HasValue Then
                    retVal = 0
                Else
                    retVal = tempData.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.DescontoAno, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting False here nulls only DescontoAno. The other columns of the Ano group keep their
        ''' values.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DescontoAnoHasValue() As Boolean
            Get
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.DescontoAno)
                Return If(tempData.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.DescontoAno)
                If Not value Then
                    SetColumnValue(Columns.DescontoAno, Nothing)
                ElseIf value And Not tempData.HasValue Then
                    SetColumnValue(Columns.DescontoAno, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' First column of the Ferias group, read and written exactly like TributavelAno.
        ''' </summary>
        <XmlAttribute("TributavelFerias")> _
        Public Property TributavelFerias As Double
            Get
                Dim retVal As Double
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TributavelFerias)
                If Not tempData.HasValue Then
                    retVal = 0
                Else
                    retVal = tempData.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TributavelFerias, value)
            End Set
        End Property

        ''' <summary>
        ''' Same semantics as TributavelAnoHasValue, applied to the TributavelFerias column.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TributavelFeriasHasValue() As Boolean
            Get
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TributavelFerias)
                Return If(tempData.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TributavelFerias)
                If Not value Then
                    SetColumnValue(Columns.TributavelFerias, Nothing)
                ElseIf value And Not tempData.HasValue Then
                    SetColumnValue(Columns.TributavelFerias, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads TaxaFerias with null mapped to 0.0. The stored value is returned unchanged
        ''' otherwise.
        ''' </summary>
        <XmlAttribute("TaxaFerias")> _
        Public Property TaxaFerias As Double
            Get
                Dim retVal As Double
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaFerias)
                If Not tempData.HasValue Then
                    retVal = 0
                Else
                    retVal = tempData.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TaxaFerias, value)
            End Set
        End Property

        ''' <summary>
        ''' Use this flag to detect a missing TaxaFerias before using TaxaFerias in arithmetic.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TaxaFeriasHasValue() As Boolean
            Get
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaFerias)
                Return If(tempData.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaFerias)
                If Not value Then
                    SetColumnValue(Columns.TaxaFerias, Nothing)
                ElseIf value And Not tempData.HasValue Then
                    SetColumnValue(Columns.TaxaFerias, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Third column of the Ferias group, with no link in code to TributavelFerias or
        ''' TaxaFerias.
        ''' </summary>
        <XmlAttribute("DescontoFerias")> _
        Public Property DescontoFerias As Double
            Get
                Dim retVal As Double
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.DescontoFerias)
                If Not tempData.HasValue Then
                    retVal = 0
                Else
                    retVal = tempData.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.DescontoFerias, value)
            End Set
        End Property

        ''' <summary>
        ''' Switching this flag on fills a null DescontoFerias with 0 but keeps an existing figure
        ''' intact.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DescontoFeriasHasValue() As Boolean
            Get
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.DescontoFerias)
                Return If(tempData.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.DescontoFerias)
                If Not value Then
                    SetColumnValue(Columns.DescontoFerias, Nothing)
                ElseIf value And Not tempData.HasValue Then
                    SetColumnValue(Columns.DescontoFerias, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' First column of the Natal group, with null reported as 0.0.
        ''' </summary>
        <XmlAttribute("TributavelNatal")> _
        Public Property TributavelNatal As Double
            Get
                Dim retVal As Double
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TributavelNatal)
                If Not tempData.HasValue Then
                    retVal = 0
                Else
                    retVal = tempData.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TributavelNatal, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports and controls nullness of TributavelNatal using the same three-way setter as the
        ''' other flags.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TributavelNatalHasValue() As Boolean
            Get
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TributavelNatal)
                Return If(tempData.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TributavelNatal)
                If Not value Then
                    SetColumnValue(Columns.TributavelNatal, Nothing)
                ElseIf value And Not tempData.HasValue Then
                    SetColumnValue(Columns.TributavelNatal, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads TaxaNatal with the same null-to-zero collapse.
        ''' </summary>
        <XmlAttribute("TaxaNatal")> _
        Public Property TaxaNatal As Double
            Get
                Dim retVal As Double
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaNatal)
                If Not tempData.HasValue Then
                    retVal = 0
                Else
                    retVal = tempData.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TaxaNatal, value)
            End Set
        End Property

        ''' <summary>
        ''' False nulls TaxaNatal. True fills it with 0 only when it is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TaxaNatalHasValue() As Boolean
            Get
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaNatal)
                Return If(tempData.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaNatal)
                If Not value Then
                    SetColumnValue(Columns.TaxaNatal, Nothing)
                ElseIf value And Not tempData.HasValue Then
                    SetColumnValue(Columns.TaxaNatal, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Third column of the Natal group. A null serializes to XML as 0, because serialization
        ''' goes through this getter.
        ''' </summary>
        <XmlAttribute("DescontoNatal")> _
        Public Property DescontoNatal As Double
            Get
                Dim retVal As Double
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.DescontoNatal)
                If Not tempData.HasValue Then
                    retVal = 0
                Else
                    retVal = tempData.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.DescontoNatal, value)
            End Set
        End Property

        ''' <summary>
        ''' Paired flag for DescontoNatal, excluded from XML by XmlIgnore like every HasValue
        ''' property.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DescontoNatalHasValue() As Boolean
            Get
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.DescontoNatal)
                Return If(tempData.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.DescontoNatal)
                If Not value Then
                    SetColumnValue(Columns.DescontoNatal, Nothing)
                ElseIf value And Not tempData.HasValue Then
                    SetColumnValue(Columns.DescontoNatal, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' First column of the R group, the last of the four Double groups.
        ''' </summary>
        <XmlAttribute("TributavelR")> _
        Public Property TributavelR As Double
            Get
                Dim retVal As Double
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TributavelR)
                If Not tempData.HasValue Then
                    retVal = 0
                Else
                    retVal = tempData.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TributavelR, value)
            End Set
        End Property

        ''' <summary>
        ''' Same semantics as the other HasValue flags, applied to TributavelR.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TributavelRHasValue() As Boolean
            Get
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TributavelR)
                Return If(tempData.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TributavelR)
                If Not value Then
                    SetColumnValue(Columns.TributavelR, Nothing)
                ElseIf value And Not tempData.HasValue Then
                    SetColumnValue(Columns.TributavelR, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads TaxaR with null mapped to 0.0.
        ''' </summary>
        <XmlAttribute("TaxaR")> _
        Public Property TaxaR As Double
            Get
                Dim retVal As Double
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaR)
                If Not tempData.HasValue Then
                    retVal = 0
                Else
                    retVal = tempData.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TaxaR, value)
            End Set
        End Property

        ''' <summary>
        ''' Detects an unset TaxaR. Setting it True on a null column stores 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TaxaRHasValue() As Boolean
            Get
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaR)
                Return If(tempData.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaR)
                If Not value Then
                    SetColumnValue(Columns.TaxaR, Nothing)
                ElseIf value And Not tempData.HasValue Then
                    SetColumnValue(Columns.TaxaR, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Last data column, at position 13 in the schema. It is read and written like the other
        ''' Double columns.
        ''' </summary>
        <XmlAttribute("DescontoR")> _
        Public Property DescontoR As Double
            Get
                Dim retVal As Double
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.DescontoR)
                If Not tempData.HasValue Then
                    retVal = 0
                Else
                    retVal = tempData.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.DescontoR, value)
            End Set
        End Property

        ''' <summary>
        ''' Paired flag for DescontoR, and the last numeric HasValue property.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DescontoRHasValue() As Boolean
            Get
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.DescontoR)
                Return If(tempData.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                Dim tempData = GetColumnValue(Of Nullable(Of Double))(Columns.DescontoR)
                If Not value Then
                    SetColumnValue(Columns.DescontoR, Nothing)
                ElseIf value And Not tempData.HasValue Then
                    SetColumnValue(Columns.DescontoR, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Unlike the other numeric properties, ID is read as a plain Integer with no null handling
        ''' and has no HasValue companion, because the schema declares the column non-nullable.
        ''' Update sets this property before Save so that the base class knows which row to write.
        ''' </summary>
        <XmlAttribute("Id")> _
        Public Property Id As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Id, value)
            End Set
        End Property

        ''' <summary>
        ''' A null date reads as a fixed sentinel DateTime built in the getter rather than as Date's
        ''' default value. CreatedOnHasValue tells a real null apart from a stored sentinel.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As Date
            Get
                Dim retVal As Date
                Dim tempData = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
                If Not tempData.HasValue Then
                    ' ModifiedOn, DeletedOn and all three date HasValue setters use the same
                    ' sentinel. Changing it in one place only would make a sentinel written by a
                    ' HasValue setter read differently from a null.
                    retVal = New DateTime(1900, 1, 1)
                Else
                    retVal = tempData.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Dim tempData = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
                Return If(tempData.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                Dim tempData = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not tempData.HasValue Then
                    ' Switching the flag on over a null writes the same sentinel the getter
                    ' returns for null. CreatedOn therefore reads the same before and after, while
                    ' CreatedOnHasValue changes to True.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns have no null-to-default conversion and no HasValue pair. The value comes
        ''' back as a String that may be Nothing, and callers have to handle that case.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Same sentinel-on-null reading as CreatedOn, applied to the modification timestamp.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As Date
            Get
                Dim retVal As Date
                Dim tempData = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
                If Not tempData.HasValue Then
                    retVal = New DateTime(1900, 1, 1)
                Else
                    retVal = tempData.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' False nulls ModifiedOn. True fills a null ModifiedOn with the sentinel and leaves an
        ''' existing timestamp alone.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Dim tempData = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
                Return If(tempData.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                Dim tempData = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not tempData.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' User name for the last modification, up to the 100 characters declared in the schema. It
        ''' is returned as stored, with no default.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' The Insert and Update parameters are non-nullable DateTime values, so rows written
        ''' through them always carry a DeletedOn value. To keep DeletedOn null, use an instance,
        ''' set DeletedOnHasValue to False and then call Save.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn As Date
            Get
                Dim retVal As Date
                Dim tempData = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
                If Not tempData.HasValue Then
                    retVal = New DateTime(1900, 1, 1)
                Else
                    retVal = tempData.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Whether DeletedOn holds a value is visible only through this flag, because the DeletedOn
        ''' getter turns null into the sentinel.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                Dim tempData = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
                Return If(tempData.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                Dim tempData = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And Not tempData.HasValue Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' User name paired with DeletedOn. It is a plain string with no default on null.
        ''' </summary>
        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Creates and saves a new row from scalar arguments. Every numeric and date column
        ''' receives a concrete value because the parameters are non-nullable, so this method cannot
        ''' store null in them. For example, varTaxaAno = 0 stores 0, not null. ID is not among the
        ''' parameters and is left to the database's auto-increment.
        ''' </summary>
        Public Shared Sub Insert(ByVal varIDVencimento As Integer, ByVal varIDFuncionario As Integer, ByVal varTributavelAno As Double, ByVal varTaxaAno As Double, ByVal varDescontoAno As Double, ByVal varTributavelFerias As Double, ByVal varTaxaFerias As Double, ByVal varDescontoFerias As Double, ByVal varTributavelNatal As Double, ByVal varTaxaNatal As Double, ByVal varDescontoNatal As Double, ByVal varTributavelR As Double, ByVal varTaxaR As Double, ByVal varDescontoR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            ' The parameterless constructor marks the item new and applies defaults, and the
            ' assignments below replace those defaults column by column.
            Dim item As New DescontosIRSSuplementar()

            item.IDVencimento = varIDVencimento

            item.IDFuncionario = varIDFuncionario

            item.TributavelAno = varTributavelAno

            item.TaxaAno = varTaxaAno

            item.DescontoAno = varDescontoAno

            item.TributavelFerias = varTributavelFerias

            item.TaxaFerias = varTaxaFerias

            item.DescontoFerias = varDescontoFerias

            item.TributavelNatal = varTributavelNatal

            item.TaxaNatal = varTaxaNatal

            item.DescontoNatal = varDescontoNatal

            item.TributavelR = varTributavelR

            item.TaxaR = varTaxaR

            item.DescontoR = varDescontoR

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' Chooses the acting user name. Inside a web request it uses the request's user, and
            ' otherwise it uses the current thread's principal. Save receives that name as the
            ' user performing the change.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Writes a full row identified by varId without reading it first. Every column, the audit
        ''' columns included, is replaced by the arguments, so a caller who wants to change one
        ''' figure must pass the current values of all the others. As in Insert, no numeric or date
        ''' column can be set to null here.
        ''' </summary>
        Public Shared Sub Update(ByVal varIDVencimento As Integer, ByVal varIDFuncionario As Integer, ByVal varTributavelAno As Double, ByVal varTaxaAno As Double, ByVal varDescontoAno As Double, ByVal varTributavelFerias As Double, ByVal varTaxaFerias As Double, ByVal varDescontoFerias As Double, ByVal varTributavelNatal As Double, ByVal varTaxaNatal As Double, ByVal varDescontoNatal As Double, ByVal varTributavelR As Double, ByVal varTaxaR As Double, ByVal varDescontoR As Double, ByVal varId As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As New DescontosIRSSuplementar()

            item.IDVencimento = varIDVencimento

            item.IDFuncionario = varIDFuncionario

            item.TributavelAno = varTributavelAno

            item.TaxaAno = varTaxaAno

            item.DescontoAno = varDescontoAno

            item.TributavelFerias = varTributavelFerias

            item.TaxaFerias = varTaxaFerias

            item.DescontoFerias = varDescontoFerias

            item.TributavelNatal = varTributavelNatal

            item.TaxaNatal = varTaxaNatal

            item.DescontoNatal = varDescontoNatal

            item.TributavelR = varTributavelR

            item.TaxaR = varTaxaR

            item.DescontoR = varDescontoR

            ' The key must be set before Save so that the write targets the row whose ID equals
            ' varId.
            item.Id = varId

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' The parameterless constructor marked the item new. Clearing IsNew turns Save into an
            ' update of the row keyed by Id. Without this line, Save would attempt an insert
            ' instead.
            item.IsNew = False

            ' Uses the same user-name choice as Insert: the web request's user when there is one,
            ' and the thread principal otherwise.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


#Region "Typed Columns"

        ''' <summary>
        ''' The typed accessors return column objects by position in the schema's collection, for
        ''' use in queries. Each index must match the Add order in GetTableSchema. For example,
        ''' index 0 is IDVencimento because it is added first. Reading Schema builds the schema if
        ''' needed.
        ''' </summary>
        Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property


        ''' <summary>
        ''' Index 1 matches IDFuncionario, the second column added.
        ''' </summary>
        Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property


        ''' <summary>
        ''' Indices 2 to 4 cover the Ano group in the order Tributavel, Taxa, Desconto.
        ''' </summary>
        Public Shared ReadOnly Property TributavelAnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property


        Public Shared ReadOnly Property TaxaAnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property


        Public Shared ReadOnly Property DescontoAnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property


        ''' <summary>
        ''' Indices 5 to 7 cover the Ferias group in the same order.
        ''' </summary>
        Public Shared ReadOnly Property TributavelFeriasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property


        Public Shared ReadOnly Property TaxaFeriasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property


        Public Shared ReadOnly Property DescontoFeriasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property


        ''' <summary>
        ''' Indices 8 to 10 cover the Natal group.
        ''' </summary>
        Public Shared ReadOnly Property TributavelNatalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property


        Public Shared ReadOnly Property TaxaNatalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property


        Public Shared ReadOnly Property DescontoNatalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property


        ''' <summary>
        ''' Indices 11 to 13 cover the R group, the last of the Double columns.
        ''' </summary>
        Public Shared ReadOnly Property TributavelRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property


        Public Shared ReadOnly Property TaxaRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property


        Public Shared ReadOnly Property DescontoRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property


        ''' <summary>
        ''' Index 14 holds ID, the fifteenth column added, right after the fourteen data columns.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property


        ''' <summary>
        ''' Indices 15 to 20 cover the audit columns in creation, modification and deletion order,
        ''' alternating between date and user name.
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


        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property


        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                ' Index 20 is the last column. The collection holds 21 columns, so any index above
                ' 20 is out of range.
                Return Schema.Columns(20)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the column-name strings passed to GetColumnValue, SetColumnValue and LoadByParam.
        ''' Each string must match the ColumnName set in GetTableSchema exactly as written there.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' Visual Basic requires a Structure to declare at least one instance member, and this
            ''' field meets that requirement. The structure is otherwise used only through its
            ''' shared fields.
            ''' </summary>
            Dim x As Integer
            Public Shared IDVencimento As String = "IDVencimento"
            Public Shared IDFuncionario As String = "IDFuncionario"
            Public Shared TributavelAno As String = "TributavelAno"
            Public Shared TaxaAno As String = "TaxaAno"
            Public Shared DescontoAno As String = "DescontoAno"
            Public Shared TributavelFerias As String = "TributavelFerias"
            Public Shared TaxaFerias As String = "TaxaFerias"
            Public Shared DescontoFerias As String = "DescontoFerias"
            Public Shared TributavelNatal As String = "TributavelNatal"
            Public Shared TaxaNatal As String = "TaxaNatal"
            Public Shared DescontoNatal As String = "DescontoNatal"
            Public Shared TributavelR As String = "TributavelR"
            Public Shared TaxaR As String = "TaxaR"
            Public Shared DescontoR As String = "DescontoR"
            ''' <summary>
            ''' The property is named Id, but the database column is ID. Column lookups use this
            ''' string, not the property name.
            ''' </summary>
            Public Shared Id As String = "ID"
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
