' Maps one row of the VencimentosDescontosIRSSuplRetroDetalhes table onto a SubSonic ActiveRecord
' object. GetTableSchema builds a shared table description once and registers it with the
' provider. That description drives every typed property, the index-based column accessors and
' CreateQuery, which is why every constructor calls SetSQLProps before touching any value.
' Non-string columns are read through getters that turn NULL into 0, 0.0 or 1 January 1900, each
' paired with a HasValue property that detects or forces NULL. The shared Insert and Update
' methods fill a fresh instance from their arguments and save it under the current web user's name
' or, outside a web request, the thread principal's name.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data.Common
Imports System.Xml.Serialization
Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the VencimentosDescontosIRSSuplRetroDetalhes table.
    ''' </summary>
    <Serializable()> _
    Public Class VencimentosDescontosIRSSuplRetroDetalhe
        Inherits ActiveRecord(Of VencimentosDescontosIRSSuplRetroDetalhe)
#Region " .ctors and Default Settings "
        ''' <summary>
        ''' Constructs a new VencimentosDescontosIRSSuplRetroDetalhe object.
        ''' </summary>
        Public Sub New()
            ' Runs before the defaults and MarkNew so the shared schema exists by the time this
            ' instance first reads or writes a column.
            SetSQLProps()
            InitSetDefaults()
            ' MarkNew flags the instance as unsaved, so a later Save treats it as a new row;
            ' Update below reverses this flag by setting IsNew to False.
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is False, neither SetDefaults nor ForceDefaults runs, so the
        ''' instance starts with no defaults applied. When it is True, ForceDefaults is used in
        ''' place of the InitSetDefaults path that the other constructors take.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            ' Both branches still end with MarkNew, so the object counts as new whichever defaults
            ' path was taken.
            MarkNew()
        End Sub

        ''' <summary>
        ''' Gives the three constructors that apply the base class's SetDefaults a single shared
        ''' call site.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Constructs a new VencimentosDescontosIRSSuplRetroDetalhe object.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            ' Loads an existing row by primary key value. Unlike the first two constructors it
            ' does not call MarkNew itself, so the object's new or existing state is whatever
            ' LoadByKey leaves.
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Constructs a new VencimentosDescontosIRSSuplRetroDetalhe object.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            ' Loads the row whose columnName column equals columnValue. The Columns structure
            ' holds the database spellings to pass as columnName, for example "FF" for the Ff
            ' property and "PK_..." for the key.
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Only delegates to GetTableSchema, whose IsSchemaInitialized guard reduces the repeated
        ''' calls from every constructor and from Schema to a single check after the first build.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Built lazily. The first read of Schema builds and registers the table description if no
        ''' constructor has run yet, so shared helpers such as CreateQuery and the typed column
        ''' accessors work without creating an instance.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema stays Nothing until GetTableSchema assigns it at the end of its
                ' build, so this test triggers the build at most until that assignment has
                ' happened.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the table description in a fixed order. The position of each Columns.Add call
        ''' defines the index that the typed column accessors read: the key is 0 and DeletedBy is
        ''' 18. Inserting or reordering a column here shifts every later index and silently repoints
        ''' those accessors.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' Once the description is initialized, nothing below runs again, so BaseSchema and the
            ' provider registration stay as first built.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("VencimentosDescontosIRSSuplRetroDetalhes", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns
                Dim colvarPkVencimentosDescontosIRSSuplRetroDetalhes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' Index 0. The database spelling is "PK_" in capitals, while the property and its
                ' XML attribute use "Pk_". Columns.Pk_VencimentosDescontosIRSSuplRetroDetalhes
                ' holds the database spelling, so lookups by name find this column.
                colvarPkVencimentosDescontosIRSSuplRetroDetalhes.ColumnName = "PK_VencimentosDescontosIRSSuplRetroDetalhes"
                colvarPkVencimentosDescontosIRSSuplRetroDetalhes.DataType = DbType.Int32
                colvarPkVencimentosDescontosIRSSuplRetroDetalhes.MaxLength = 0
                ' Marked auto-increment and primary key, so the database generates this value;
                ' Insert below never assigns it.
                colvarPkVencimentosDescontosIRSSuplRetroDetalhes.AutoIncrement = True
                ' This is the only column declared not nullable. Every later column allows NULL,
                ' which is why each non-string property has a HasValue companion.
                colvarPkVencimentosDescontosIRSSuplRetroDetalhes.IsNullable = False
                colvarPkVencimentosDescontosIRSSuplRetroDetalhes.IsPrimaryKey = True
                colvarPkVencimentosDescontosIRSSuplRetroDetalhes.IsForeignKey = False
                colvarPkVencimentosDescontosIRSSuplRetroDetalhes.IsReadOnly = False
                schemaTable.Columns.Add(colvarPkVencimentosDescontosIRSSuplRetroDetalhes)

                ' Index 1. IsForeignKey is False here, so the description records no link to
                ' another table despite the Fk_ prefix; the column is stored as a plain nullable
                ' integer.
                Dim colvarFkVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkVencimento.ColumnName = "Fk_Vencimento"
                colvarFkVencimento.DataType = DbType.Int32
                colvarFkVencimento.MaxLength = 0
                colvarFkVencimento.AutoIncrement = False
                colvarFkVencimento.IsNullable = True
                colvarFkVencimento.IsPrimaryKey = False
                ' Leaving IsForeignKey False means nothing in this class follows or checks the
                ' referenced row.
                colvarFkVencimento.IsForeignKey = False
                colvarFkVencimento.IsReadOnly = False
                schemaTable.Columns.Add(colvarFkVencimento)

                ' Index 2. Ano and the following Mes at index 3 are nullable 32-bit integers that
                ' the typed getters read as 0 when NULL.
                Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarAno.ColumnName = "Ano"
                colvarAno.DataType = DbType.Int32
                colvarAno.MaxLength = 0
                colvarAno.AutoIncrement = False
                colvarAno.IsNullable = True
                colvarAno.IsPrimaryKey = False
                colvarAno.IsForeignKey = False
                colvarAno.IsReadOnly = False
                schemaTable.Columns.Add(colvarAno)

                ' Index 3, declared exactly like Ano.
                Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarMes.ColumnName = "Mes"
                colvarMes.DataType = DbType.Int32
                colvarMes.MaxLength = 0
                colvarMes.AutoIncrement = False
                colvarMes.IsNullable = True
                colvarMes.IsPrimaryKey = False
                colvarMes.IsForeignKey = False
                colvarMes.IsReadOnly = False
                schemaTable.Columns.Add(colvarMes)

                ' Index 4. The database spelling is "FF" while the property is Ff, so pass
                ' Columns.Ff rather than the property name when querying or loading by this
                ' column.
                Dim colvarFf As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFf.ColumnName = "FF"
                colvarFf.DataType = DbType.Int32
                colvarFf.MaxLength = 0
                colvarFf.AutoIncrement = False
                colvarFf.IsNullable = True
                colvarFf.IsPrimaryKey = False
                colvarFf.IsForeignKey = False
                colvarFf.IsReadOnly = False
                schemaTable.Columns.Add(colvarFf)

                ' Index 5. The eight value columns at indexes 5 to 12 are Double, not Decimal, so
                ' amounts follow binary floating-point arithmetic; for example 0.1 + 0.2 reads
                ' back as 0.30000000000000004.
                Dim colvarValorIRSInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarValorIRSInicial.ColumnName = "ValorIRSInicial"
                colvarValorIRSInicial.DataType = DbType.Double
                colvarValorIRSInicial.MaxLength = 0
                colvarValorIRSInicial.AutoIncrement = False
                colvarValorIRSInicial.IsNullable = True
                colvarValorIRSInicial.IsPrimaryKey = False
                colvarValorIRSInicial.IsForeignKey = False
                colvarValorIRSInicial.IsReadOnly = False
                schemaTable.Columns.Add(colvarValorIRSInicial)

                ' Index 6. The Inicial and Final columns come in pairs, IRS, Ferias, Natal and
                ' Pensoes in that order, and the typed accessors below follow the same order.
                Dim colvarValorIRSFinal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarValorIRSFinal.ColumnName = "ValorIRSFinal"
                colvarValorIRSFinal.DataType = DbType.Double
                colvarValorIRSFinal.MaxLength = 0
                colvarValorIRSFinal.AutoIncrement = False
                colvarValorIRSFinal.IsNullable = True
                colvarValorIRSFinal.IsPrimaryKey = False
                colvarValorIRSFinal.IsForeignKey = False
                colvarValorIRSFinal.IsReadOnly = False
                schemaTable.Columns.Add(colvarValorIRSFinal)

                ' Index 7, the first of the Ferias pair.
                Dim colvarValorIRSFeriasInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarValorIRSFeriasInicial.ColumnName = "ValorIRSFeriasInicial"
                colvarValorIRSFeriasInicial.DataType = DbType.Double
                colvarValorIRSFeriasInicial.MaxLength = 0
                colvarValorIRSFeriasInicial.AutoIncrement = False
                colvarValorIRSFeriasInicial.IsNullable = True
                colvarValorIRSFeriasInicial.IsPrimaryKey = False
                colvarValorIRSFeriasInicial.IsForeignKey = False
                colvarValorIRSFeriasInicial.IsReadOnly = False
                schemaTable.Columns.Add(colvarValorIRSFeriasInicial)

                ' Index 8, closing the Ferias pair.
                Dim colvarValorIRSFeriasFinal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarValorIRSFeriasFinal.ColumnName = "ValorIRSFeriasFinal"
                colvarValorIRSFeriasFinal.DataType = DbType.Double
                colvarValorIRSFeriasFinal.MaxLength = 0
                colvarValorIRSFeriasFinal.AutoIncrement = False
                colvarValorIRSFeriasFinal.IsNullable = True
                colvarValorIRSFeriasFinal.IsPrimaryKey = False
                colvarValorIRSFeriasFinal.IsForeignKey = False
                colvarValorIRSFeriasFinal.IsReadOnly = False
                schemaTable.Columns.Add(colvarValorIRSFeriasFinal)

                ' Index 9, the first of the Natal pair.
                Dim colvarValorIRSNatalInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarValorIRSNatalInicial.ColumnName = "ValorIRSNatalInicial"
                colvarValorIRSNatalInicial.DataType = DbType.Double
                colvarValorIRSNatalInicial.MaxLength = 0
                colvarValorIRSNatalInicial.AutoIncrement = False
                colvarValorIRSNatalInicial.IsNullable = True
                colvarValorIRSNatalInicial.IsPrimaryKey = False
                colvarValorIRSNatalInicial.IsForeignKey = False
                colvarValorIRSNatalInicial.IsReadOnly = False
                schemaTable.Columns.Add(colvarValorIRSNatalInicial)

                ' Index 10, closing the Natal pair.
                Dim colvarValorIRSNatalFinal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarValorIRSNatalFinal.ColumnName = "ValorIRSNatalFinal"
                colvarValorIRSNatalFinal.DataType = DbType.Double
                colvarValorIRSNatalFinal.MaxLength = 0
                colvarValorIRSNatalFinal.AutoIncrement = False
                colvarValorIRSNatalFinal.IsNullable = True
                colvarValorIRSNatalFinal.IsPrimaryKey = False
                colvarValorIRSNatalFinal.IsForeignKey = False
                colvarValorIRSNatalFinal.IsReadOnly = False
                schemaTable.Columns.Add(colvarValorIRSNatalFinal)

                ' Index 11. Adding a value column after the Pensoes pair would push the audit
                ' columns, and their accessors, from index 13 upward.
                Dim colvarValorIRSPensoesInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarValorIRSPensoesInicial.ColumnName = "ValorIRSPensoesInicial"
                colvarValorIRSPensoesInicial.DataType = DbType.Double
                colvarValorIRSPensoesInicial.MaxLength = 0
                colvarValorIRSPensoesInicial.AutoIncrement = False
                colvarValorIRSPensoesInicial.IsNullable = True
                colvarValorIRSPensoesInicial.IsPrimaryKey = False
                colvarValorIRSPensoesInicial.IsForeignKey = False
                colvarValorIRSPensoesInicial.IsReadOnly = False
                schemaTable.Columns.Add(colvarValorIRSPensoesInicial)

                ' Index 12, the last Double column.
                Dim colvarValorIRSPensoesFinal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarValorIRSPensoesFinal.ColumnName = "ValorIRSPensoesFinal"
                colvarValorIRSPensoesFinal.DataType = DbType.Double
                colvarValorIRSPensoesFinal.MaxLength = 0
                colvarValorIRSPensoesFinal.AutoIncrement = False
                colvarValorIRSPensoesFinal.IsNullable = True
                colvarValorIRSPensoesFinal.IsPrimaryKey = False
                colvarValorIRSPensoesFinal.IsForeignKey = False
                colvarValorIRSPensoesFinal.IsReadOnly = False
                schemaTable.Columns.Add(colvarValorIRSPensoesFinal)

                ' Index 13. The typed getter for this DateTime column substitutes 1 January 1900
                ' for NULL, so a stored date of 1 January 1900 and a NULL read the same through
                ' CreatedOn.
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedOn)

                ' Index 14. This is a non-Unicode text column of at most 250 characters;
                ' ModifiedBy and DeletedBy use the same type and length.
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedBy)

                ' Index 15, declared like CreatedOn, with the same 1900 fallback in its getter.
                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedOn)

                ' Index 16, declared like CreatedBy.
                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedBy)

                ' Index 17. DeletedOn and DeletedBy are ordinary nullable columns, and nothing in
                ' this class filters rows on them.
                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarDeletedOn)

                ' Index 18, the final column and the highest index any typed accessor reads.
                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarDeletedBy)

                ' BaseSchema is assigned only after all nineteen columns are added, so Schema
                ' never receives a partly built description from this method. The registration
                ' that follows uses the table name as its key, the same string passed to the
                ' TableSchema.Table constructor above.
                BaseSchema = schemaTable
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosDescontosIRSSuplRetroDetalhes", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Reading Schema first guarantees the description exists even when no instance has been
        ''' constructed, so the Query always has a column list.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region " Props "
        ''' <summary>
        ''' The key is declared NOT NULL, so it has no HasValue companion and is read directly as
        ''' Integer. The XML attribute is spelled Pk_, while the database column is PK_.
        ''' </summary>
        <XmlAttribute("Pk_VencimentosDescontosIRSSuplRetroDetalhes")> _
        Public Property Pk_VencimentosDescontosIRSSuplRetroDetalhes() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_VencimentosDescontosIRSSuplRetroDetalhes)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_VencimentosDescontosIRSSuplRetroDetalhes, value)
            End Set
        End Property

        ''' <summary>
        ''' Written as an XML attribute; the companion HasValue property is ignored by XML
        ''' serialization, so a NULL and a 0 serialize alike.
        ''' </summary>
        <XmlAttribute("Fk_Vencimento")> _
        Public Property Fk_Vencimento() As Integer
            Get
                ' The value is read as Nullable(Of Integer) so that a NULL column becomes 0
                ' instead of failing the conversion. For example, a row with Fk_Vencimento NULL
                ' returns 0, exactly like a row that stores 0.
                Dim colFk_Vencimento As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
                If Not colFk_Vencimento.HasValue Then
                    Return 0
                Else
                    Return colFk_Vencimento.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' This setter always stores a concrete number, so assigning 0 stores 0 and never
                ' NULL; store NULL through Fk_VencimentoHasValue = False instead.
                SetColumnValue(Columns.Fk_Vencimento, value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML because it is derived from the Fk_Vencimento column rather than stored
        ''' on its own.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_VencimentoHasValue() As Boolean
            Get
                ' Returns True exactly when the column is not NULL, which makes it the only way to
                ' tell a NULL from a stored 0.
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read before any change so the True branch can tell whether
                ' there is a value to keep.
                Dim argHasValueColumnVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
                ' False writes Nothing, clearing the column to NULL whatever it held.
                If Not value Then
                    SetColumnValue(Columns.Fk_Vencimento, Nothing)
                ElseIf value And Not argHasValueColumnVal.HasValue Then
                    SetColumnValue(Columns.Fk_Vencimento, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Ano follows the same NULL-to-0 rule as Fk_Vencimento.
        ''' </summary>
        <XmlAttribute("Ano")> _
        Public Property Ano() As Integer
            Get
                ' A NULL Ano reads as 0, and only AnoHasValue distinguishes that case from a
                ' stored 0.
                Dim colAno As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
                If Not colAno.HasValue Then
                    Return 0
                Else
                    Return colAno.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Any Integer is stored as given; no range check is applied here.
                SetColumnValue(Columns.Ano, value)
            End Set
        End Property

        ''' <summary>
        ''' XML-ignored companion reporting whether Ano is NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AnoHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Read first so that a True assignment can leave an existing year in place.
                Dim argHasValueColumnVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
                If Not value Then
                    SetColumnValue(Columns.Ano, Nothing)
                ElseIf value And Not argHasValueColumnVal.HasValue Then
                    SetColumnValue(Columns.Ano, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Mes uses the same pattern: a NULL reads as 0, and nothing here limits the stored value
        ''' to any range.
        ''' </summary>
        <XmlAttribute("Mes")> _
        Public Property Mes() As Integer
            Get
                ' Wrapped in Nullable so a NULL month returns 0 instead of throwing.
                Dim colMes As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
                If Not colMes.HasValue Then
                    Return 0
                Else
                    Return colMes.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Mes, value)
            End Set
        End Property

        ''' <summary>
        ''' XML-ignored companion that reports and controls NULL for Mes.
        ''' </summary>
        <XmlIgnore()> _
        Public Property MesHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The prior value decides whether the True branch seeds 0 or does nothing.
                Dim argHasValueColumnVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
                If Not value Then
                    SetColumnValue(Columns.Mes, Nothing)
                ElseIf value And Not argHasValueColumnVal.HasValue Then
                    SetColumnValue(Columns.Mes, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The XML attribute is spelled Ff, while Columns.Ff holds "FF"; the two spellings are
        ''' independent of each other.
        ''' </summary>
        <XmlAttribute("Ff")> _
        Public Property Ff() As Integer
            Get
                ' A NULL Ff reads as 0, so only FfHasValue can distinguish it from a stored 0.
                Dim colFf As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ff)
                If Not colFf.HasValue Then
                    Return 0
                Else
                    Return colFf.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Ff, value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML, as are all HasValue companions.
        ''' </summary>
        <XmlIgnore()> _
        Public Property FfHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ff).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Read first so that setting True can keep a current value.
                Dim argHasValueColumnVal As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ff)
                If Not value Then
                    SetColumnValue(Columns.Ff, Nothing)
                ElseIf value And Not argHasValueColumnVal.HasValue Then
                    SetColumnValue(Columns.Ff, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The value columns use the same pattern with Double and a 0.0R fallback.
        ''' </summary>
        <XmlAttribute("ValorIRSInicial")> _
        Public Property ValorIRSInicial() As Double
            Get
                ' A value that was never set and one explicitly set to 0 both return 0.0 here;
                ' ValorIRSInicialHasValue tells them apart.
                Dim colValorIRSInicial As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSInicial)
                If Not colValorIRSInicial.HasValue Then
                    Return 0.0R
                Else
                    Return colValorIRSInicial.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' The Double is stored as given, including negative numbers, because no check is
                ' applied in this setter.
                SetColumnValue(Columns.ValorIRSInicial, value)
            End Set
        End Property

        ''' <summary>
        ''' XML-ignored companion that tells a NULL ValorIRSInicial from a stored 0.0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorIRSInicialHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSInicial).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Read first so that a True assignment can leave an existing amount unchanged.
                Dim argHasValueColumnVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSInicial)
                If Not value Then
                    SetColumnValue(Columns.ValorIRSInicial, Nothing)
                ElseIf value And Not argHasValueColumnVal.HasValue Then
                    SetColumnValue(Columns.ValorIRSInicial, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' ValorIRSFinal mirrors ValorIRSInicial, including the 0.0 fallback for NULL.
        ''' </summary>
        <XmlAttribute("ValorIRSFinal")> _
        Public Property ValorIRSFinal() As Double
            Get
                ' Nullable(Of Double) absorbs a NULL before the fallback is chosen.
                Dim colValorIRSFinal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSFinal)
                If Not colValorIRSFinal.HasValue Then
                    Return 0.0R
                Else
                    Return colValorIRSFinal.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorIRSFinal, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion for the same column; False clears it to NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorIRSFinalHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSFinal).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Read first so that True does not overwrite an existing final value.
                Dim argHasValueColumnVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSFinal)
                If Not value Then
                    SetColumnValue(Columns.ValorIRSFinal, Nothing)
                ElseIf value And Not argHasValueColumnVal.HasValue Then
                    SetColumnValue(Columns.ValorIRSFinal, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' First of the Ferias pair, with the same 0.0 fallback for NULL.
        ''' </summary>
        <XmlAttribute("ValorIRSFeriasInicial")> _
        Public Property ValorIRSFeriasInicial() As Double
            Get
                ' A NULL amount reads as 0.0, so sums over rows treat missing amounts as zero.
                Dim colValorIRSFeriasInicial As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSFeriasInicial)
                If Not colValorIRSFeriasInicial.HasValue Then
                    Return 0.0R
                Else
                    Return colValorIRSFeriasInicial.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorIRSFeriasInicial, value)
            End Set
        End Property

        ''' <summary>
        ''' Distinguishes a NULL ValorIRSFeriasInicial from a stored 0.0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorIRSFeriasInicialHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSFeriasInicial).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim argHasValueColumnVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSFeriasInicial)
                If Not value Then
                    SetColumnValue(Columns.ValorIRSFeriasInicial, Nothing)
                ElseIf value And Not argHasValueColumnVal.HasValue Then
                    SetColumnValue(Columns.ValorIRSFeriasInicial, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Closing value of the Ferias pair, read and written like the others.
        ''' </summary>
        <XmlAttribute("ValorIRSFeriasFinal")> _
        Public Property ValorIRSFeriasFinal() As Double
            Get
                ' NULL becomes 0.0 here as well.
                Dim colValorIRSFeriasFinal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSFeriasFinal)
                If Not colValorIRSFeriasFinal.HasValue Then
                    Return 0.0R
                Else
                    Return colValorIRSFeriasFinal.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorIRSFeriasFinal, value)
            End Set
        End Property

        ''' <summary>
        ''' False stores NULL; True seeds 0 only when the column is NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorIRSFeriasFinalHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSFeriasFinal).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim argHasValueColumnVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSFeriasFinal)
                If Not value Then
                    SetColumnValue(Columns.ValorIRSFeriasFinal, Nothing)
                ElseIf value And Not argHasValueColumnVal.HasValue Then
                    SetColumnValue(Columns.ValorIRSFeriasFinal, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' First of the Natal pair, following the same Double pattern.
        ''' </summary>
        <XmlAttribute("ValorIRSNatalInicial")> _
        Public Property ValorIRSNatalInicial() As Double
            Get
                ' A NULL amount reads as 0.0.
                Dim colValorIRSNatalInicial As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSNatalInicial)
                If Not colValorIRSNatalInicial.HasValue Then
                    Return 0.0R
                Else
                    Return colValorIRSNatalInicial.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorIRSNatalInicial, value)
            End Set
        End Property

        ''' <summary>
        ''' Only this property reveals whether ValorIRSNatalInicial is NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorIRSNatalInicialHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSNatalInicial).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim argHasValueColumnVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSNatalInicial)
                If Not value Then
                    SetColumnValue(Columns.ValorIRSNatalInicial, Nothing)
                ElseIf value And Not argHasValueColumnVal.HasValue Then
                    SetColumnValue(Columns.ValorIRSNatalInicial, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Closing value of the Natal pair.
        ''' </summary>
        <XmlAttribute("ValorIRSNatalFinal")> _
        Public Property ValorIRSNatalFinal() As Double
            Get
                ' NULL is replaced by 0.0 before returning.
                Dim colValorIRSNatalFinal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSNatalFinal)
                If Not colValorIRSNatalFinal.HasValue Then
                    Return 0.0R
                Else
                    Return colValorIRSNatalFinal.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorIRSNatalFinal, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting False clears the column; setting True leaves an existing amount unchanged.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorIRSNatalFinalHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSNatalFinal).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim argHasValueColumnVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSNatalFinal)
                If Not value Then
                    SetColumnValue(Columns.ValorIRSNatalFinal, Nothing)
                ElseIf value And Not argHasValueColumnVal.HasValue Then
                    SetColumnValue(Columns.ValorIRSNatalFinal, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' First of the Pensoes pair, read with the same 0.0 fallback.
        ''' </summary>
        <XmlAttribute("ValorIRSPensoesInicial")> _
        Public Property ValorIRSPensoesInicial() As Double
            Get
                ' A NULL amount becomes 0.0 here.
                Dim colValorIRSPensoesInicial As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSPensoesInicial)
                If Not colValorIRSPensoesInicial.HasValue Then
                    Return 0.0R
                Else
                    Return colValorIRSPensoesInicial.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorIRSPensoesInicial, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion for ValorIRSPensoesInicial, with the same rules as the other HasValue
        ''' properties.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorIRSPensoesInicialHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSPensoesInicial).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim argHasValueColumnVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSPensoesInicial)
                If Not value Then
                    SetColumnValue(Columns.ValorIRSPensoesInicial, Nothing)
                ElseIf value And Not argHasValueColumnVal.HasValue Then
                    SetColumnValue(Columns.ValorIRSPensoesInicial, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Last of the value columns, at schema index 12.
        ''' </summary>
        <XmlAttribute("ValorIRSPensoesFinal")> _
        Public Property ValorIRSPensoesFinal() As Double
            Get
                ' NULL reads as 0.0, as for every Double column in this class.
                Dim colValorIRSPensoesFinal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSPensoesFinal)
                If Not colValorIRSPensoesFinal.HasValue Then
                    Return 0.0R
                Else
                    Return colValorIRSPensoesFinal.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorIRSPensoesFinal, value)
            End Set
        End Property

        ''' <summary>
        ''' False clears the column to NULL; True seeds 0 only when it is NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorIRSPensoesFinalHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSPensoesFinal).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim argHasValueColumnVal As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorIRSPensoesFinal)
                If Not value Then
                    SetColumnValue(Columns.ValorIRSPensoesFinal, Nothing)
                ElseIf value And Not argHasValueColumnVal.HasValue Then
                    SetColumnValue(Columns.ValorIRSPensoesFinal, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The date columns fall back to 1 January 1900 rather than DateTime.MinValue, so code
        ''' comparing against MinValue will not detect a missing date; use CreatedOnHasValue
        ''' instead.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' Nullable(Of DateTime) lets a NULL date reach the fallback branch instead of
                ' failing.
                Dim colCreatedOn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not colCreatedOn.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return colCreatedOn.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' Assigning a date always stores it, so assigning New DateTime(1900, 1, 1) stores
                ' that real date rather than NULL.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' XML-ignored companion for CreatedOn.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Read first so that True keeps an existing creation date.
                Dim argHasValueColumnVal As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not argHasValueColumnVal.HasValue Then
                    ' Seeds a NULL column with the same 1900 date the getter falls back to, so
                    ' CreatedOn returns the same value before and after.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns have no HasValue companion, and no fallback is substituted, unlike the
        ''' numeric and date getters.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Returns the column value as stored.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                ' The value goes straight to SetColumnValue; nothing here trims it to the
                ' 250-character column length.
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' ModifiedOn uses the same 1900 fallback for NULL as CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' A NULL modification date reads as 1 January 1900.
                Dim colModifiedOn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not colModifiedOn.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return colModifiedOn.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports and controls NULL for ModifiedOn.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim argHasValueColumnVal As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not argHasValueColumnVal.HasValue Then
                    ' Seeds the 1900 fallback date only when the column is NULL.
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Read and written as stored, with no fallback for NULL.
        ''' </summary>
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
        ''' DeletedOn reads as 1 January 1900 when NULL, so test DeletedOnHasValue rather than the
        ''' date to find rows without a deletion date.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                ' Nullable(Of DateTime) absorbs the NULL before the fallback is chosen.
                Dim colDeletedOn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                If Not colDeletedOn.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return colDeletedOn.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' The only reliable test for a NULL DeletedOn.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim argHasValueColumnVal As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And Not argHasValueColumnVal.HasValue Then
                    ' Setting True on a NULL column stores 1 January 1900 as an actual value,
                    ' which makes DeletedOnHasValue True from then on.
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Read and written as stored; it is the last column, at index 18.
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

#Region " ActiveRecord Methods "

        ''' <summary>
        ''' Creates and saves one new row from positional arguments given in schema order, without
        ''' the key. Every argument passes through a typed setter, so each column receives a
        ''' concrete value. Passing 0 stores 0, and passing New DateTime(1900, 1, 1) stores that
        ''' date, so this method cannot write NULL to the numeric or date columns; only the string
        ''' arguments can carry Nothing.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varFf As Integer, ByVal varValorIRSInicial As Double, ByVal varValorIRSFinal As Double, ByVal varValorIRSFeriasInicial As Double, ByVal varValorIRSFeriasFinal As Double, ByVal varValorIRSNatalInicial As Double, ByVal varValorIRSNatalFinal As Double, ByVal varValorIRSPensoesInicial As Double, ByVal varValorIRSPensoesFinal As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            ' The parameterless constructor applies defaults and marks the instance new, so Save
            ' below adds a row. The key is never assigned and is left to the database's
            ' auto-increment.
            Dim item As New VencimentosDescontosIRSSuplRetroDetalhe()

            ' Each assignment replaces whatever value the defaults placed in that column.
            item.Fk_Vencimento = varFk_Vencimento

            item.Ano = varAno

            item.Mes = varMes

            item.Ff = varFf

            ' Double arguments are stored unchanged, with no rounding applied.
            item.ValorIRSInicial = varValorIRSInicial

            item.ValorIRSFinal = varValorIRSFinal

            item.ValorIRSFeriasInicial = varValorIRSFeriasInicial

            item.ValorIRSFeriasFinal = varValorIRSFeriasFinal

            item.ValorIRSNatalInicial = varValorIRSNatalInicial

            item.ValorIRSNatalFinal = varValorIRSNatalFinal

            item.ValorIRSPensoesInicial = varValorIRSPensoesInicial

            item.ValorIRSPensoesFinal = varValorIRSPensoesFinal

            ' The three date arguments are written here, before Save runs.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' Chooses the name handed to Save: inside a web request, the request user's identity
            ' name; otherwise, the identity name of the current thread's principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites an existing row, identified by the key argument, with every supplied value.
        ''' The row is not read first, so each column is replaced, including the audit and deletion
        ''' columns; to change one field, callers must pass the current values of all the others. As
        ''' with Insert, the numeric and date columns receive concrete values and cannot be set to
        ''' NULL here.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_VencimentosDescontosIRSSuplRetroDetalhes As Integer, ByVal varFk_Vencimento As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varFf As Integer, ByVal varValorIRSInicial As Double, ByVal varValorIRSFinal As Double, ByVal varValorIRSFeriasInicial As Double, ByVal varValorIRSFeriasFinal As Double, ByVal varValorIRSNatalInicial As Double, ByVal varValorIRSNatalFinal As Double, ByVal varValorIRSPensoesInicial As Double, ByVal varValorIRSPensoesFinal As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            ' A fresh object is built rather than the row being loaded, so no database read
            ' happens before the write.
            Dim item As New VencimentosDescontosIRSSuplRetroDetalhe()

            ' The key chooses which row this save targets.
            item.Pk_VencimentosDescontosIRSSuplRetroDetalhes = varPk_VencimentosDescontosIRSSuplRetroDetalhes

            item.Fk_Vencimento = varFk_Vencimento

            item.Ano = varAno

            item.Mes = varMes

            item.Ff = varFf

            item.ValorIRSInicial = varValorIRSInicial

            item.ValorIRSFinal = varValorIRSFinal

            item.ValorIRSFeriasInicial = varValorIRSFeriasInicial

            item.ValorIRSFeriasFinal = varValorIRSFeriasFinal

            item.ValorIRSNatalInicial = varValorIRSNatalInicial

            item.ValorIRSNatalFinal = varValorIRSNatalFinal

            item.ValorIRSPensoesInicial = varValorIRSPensoesInicial

            item.ValorIRSPensoesFinal = varValorIRSPensoesFinal

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' The constructor's MarkNew left the object flagged as new. Clearing the flag is what
            ' makes Save treat it as an existing row; without this line the object would still be
            ' marked new.
            item.IsNew = False

            ' Same user-name choice as in Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region " Typed Columns "
        ''' <summary>
        ''' Reads by position, not by name, so index 0 is correct only while the key stays the first
        ''' column added in GetTableSchema. Going through Schema builds the description on first
        ''' use.
        ''' </summary>
        Public Shared ReadOnly Property Pk_VencimentosDescontosIRSSuplRetroDetalhesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        ''' <summary>
        ''' Position 1 must match the second Columns.Add call.
        ''' </summary>
        Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property FfColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        ''' <summary>
        ''' Indexes 5 to 12 map the value columns in the order GetTableSchema adds them.
        ''' </summary>
        Public Shared ReadOnly Property ValorIRSInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ValorIRSFinalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ValorIRSFeriasInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ValorIRSFeriasFinalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ValorIRSNatalInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property ValorIRSNatalFinalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property ValorIRSPensoesInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property ValorIRSPensoesFinalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        ''' <summary>
        ''' The audit accessors from index 13 to 18 assume no column is inserted before them in
        ''' GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        ''' <summary>
        ''' Index 18 is the last column. A column appended in GetTableSchema would take index 19 and
        ''' need its own accessor here.
        ''' </summary>
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property
#End Region

#Region " Columns Struct "
        ''' <summary>
        ''' Holds the database column names as shared strings for GetColumnValue, SetColumnValue,
        ''' the column-name constructor and queries. The spellings match the ColumnName values in
        ''' GetTableSchema, including "PK_" and "FF", which differ from the property names.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance field or event, and
            ''' every other member here is Shared, so this field satisfies that rule and is not read
            ''' anywhere in this class.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' These are Shared fields rather than constants and are read on every property access,
            ''' so their values must stay equal to the schema's ColumnName strings.
            ''' </summary>
            Public Shared Pk_VencimentosDescontosIRSSuplRetroDetalhes As String = "PK_VencimentosDescontosIRSSuplRetroDetalhes"
            Public Shared Fk_Vencimento As String = "Fk_Vencimento"
            Public Shared Ano As String = "Ano"
            Public Shared Mes As String = "Mes"
            ''' <summary>
            ''' Holds "FF", the database spelling, not the property name Ff.
            ''' </summary>
            Public Shared Ff As String = "FF"
            Public Shared ValorIRSInicial As String = "ValorIRSInicial"
            Public Shared ValorIRSFinal As String = "ValorIRSFinal"
            Public Shared ValorIRSFeriasInicial As String = "ValorIRSFeriasInicial"
            Public Shared ValorIRSFeriasFinal As String = "ValorIRSFeriasFinal"
            Public Shared ValorIRSNatalInicial As String = "ValorIRSNatalInicial"
            Public Shared ValorIRSNatalFinal As String = "ValorIRSNatalFinal"
            Public Shared ValorIRSPensoesInicial As String = "ValorIRSPensoesInicial"
            Public Shared ValorIRSPensoesFinal As String = "ValorIRSPensoesFinal"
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
