Option Explicit On 
Option Strict Off

Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlQuery

Namespace LorroTix.DALPESSOAL
    '''<summary>
    ''' ActiveRecord class which wraps the VencimentosSubFeriasNatal table.
    '''</summary>
    <Serializable()> _
    Public Class VencimentosSubFeriasNatal
        Inherits ActiveRecord(Of VencimentosSubFeriasNatal)

#Region "Default Settings"
        Public Sub New()
            ' The schema is built first because defaults and the new-record flag both work against
            ' the table schema held in BaseSchema.
            SetSQLProps()
            ' Default column values are applied before MarkNew, so a record saved without further
            ' assignments is inserted with those defaults.
            InitSetDefaults()
            ' MarkNew makes the next Save issue an INSERT. The loading constructors below do not
            ' call it.
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is False, neither SetDefaults nor ForceDefaults runs, unlike
        ''' the parameterless constructor, so columns start unset.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            ' As in the parameterless constructor, the schema comes first. On the very first
            ' construction in a process, GetTableSchema builds and registers it here, before
            ' ForceDefaults touches any column.
            SetSQLProps()
            ' Both branches go on to MarkNew, so the flag only decides whether ForceDefaults runs.
            ' It never changes the fact that the next Save inserts.
            If useDatabaseDefaults Then
                ' ForceDefaults runs only on request, in place of the InitSetDefaults step used by
                ' the parameterless constructor.
                ForceDefaults()
            End If
            ' No path through this constructor loads a row. Use the key or column constructors to
            ' get a record that Save will update.
            MarkNew()
        End Sub

        ''' <summary>
        ''' This is a thin wrapper so each constructor applies defaults through one call.
        ''' </summary>
        Private Sub InitSetDefaults()
            ' The three constructors that call InitSetDefaults all get exactly this one step, so a
            ' change to how they apply defaults is made here once.
            SetDefaults()
        End Sub

        ''' <summary>
        ''' The record is loaded by primary key and not marked new, so a later Save updates that
        ''' row. Defaults are applied first and then replaced by the loaded values.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            ' The schema must exist before LoadByKey, which works against this table and its key
            ' column PK_VencimentoSubFeriasNatal, the one flagged IsPrimaryKey in GetTableSchema.
            SetSQLProps()
            ' Neither this constructor nor the column constructor calls MarkNew, whatever the load
            ' finds, so the record is not flagged new even when keyID matches no row.
            InitSetDefaults()
            ' keyID is typed Object and handed on as is. The key column is Int32, so an Integer,
            ' such as a value read from Pk_VencimentoSubFeriasNatal, is the matching argument.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' The record is loaded by matching one column name against one value. The name is a
        ''' database column name such as those in Columns.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            ' Same order as the key constructor: schema first, defaults second, then the load.
            ' Only the load call differs.
            SetSQLProps()
            ' Defaults applied here stay only in columns the matched row does not supply.
            InitSetDefaults()
            ' Passing one of the Columns fields, for example Columns.Fk_Vencimento with an Integer
            ' value, keeps the name spelled exactly as GetTableSchema registers it. The instance
            ' holds at most one row even if several rows match.
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor calls this first, so the shared schema exists before any column value
        ''' is read or written.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            ' SetSQLProps only forwards here. GetTableSchema skips its body once the schema is
            ' initialized, so every constructor can call it without rebuilding anything.
            GetTableSchema()
        End Sub

#End Region

#Region "Schema Accessor"
        ''' <summary>
        ''' The schema is built lazily, so static helpers like CreateQuery and the column accessors
        ''' work even before any instance is constructed.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' This check makes any Shared member safe to call first; without it, Schema would
                ' return Nothing until a constructor ran.
                If BaseSchema Is Nothing Then
                    ' On the first access from a Shared member, this builds and registers the
                    ' schema. Afterwards BaseSchema is set and this branch is skipped.
                    SetSQLProps()
                End If
                ' Every Column accessor in the Columns Struct region and CreateQuery read the
                ' schema through this property, not through BaseSchema directly.
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Describes forty columns, indexes 0 to 39, in the order the Columns Struct accessors
        ''' index them. The provider name used to build the table and the one used to register it
        ''' are the same literal; if they diverged, the schema would be built against one provider
        ''' and registered with another.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            ' The schema is shared by all instances and is built only once; later calls return
            ' without rebuilding or re-registering it.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim _Schema As New TableSchema.Table("VencimentosSubFeriasNatal", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                ' A new empty collection, so the first Add below lands at index 0 and each later
                ' Add takes the next index.
                _Schema.Columns = New TableSchema.TableColumnCollection
                ' Generated SQL qualifies the table with the dbo schema.
                _Schema.SchemaName = "dbo"
                'columns

                Dim colvarPkVencimentoSubFeriasNatal As New TableSchema.TableColumn(_Schema)
                ' Index 0. Auto-increment, non-nullable primary key: Insert never sets it, and
                ' Update uses it to find the row.
                colvarPkVencimentoSubFeriasNatal.ColumnName = "PK_VencimentoSubFeriasNatal"
                ' Int32 matches the Integer type of the Pk_VencimentoSubFeriasNatal property and
                ' of the key parameter of Update.
                colvarPkVencimentoSubFeriasNatal.DataType = DbType.Int32
                ' MaxLength is 0 for every numeric and date column in this schema. Only CreatedBy
                ' and ModifiedBy set a length.
                colvarPkVencimentoSubFeriasNatal.MaxLength = 0
                colvarPkVencimentoSubFeriasNatal.AutoIncrement = True
                ' The key is the only column declared non-nullable. That is why its property reads
                ' a plain Integer and has no HasValue flag.
                colvarPkVencimentoSubFeriasNatal.IsNullable = False
                colvarPkVencimentoSubFeriasNatal.IsPrimaryKey = True
                ' IsForeignKey is False on every column in this schema, FK_Vencimento included.
                colvarPkVencimentoSubFeriasNatal.IsForeignKey = False
                colvarPkVencimentoSubFeriasNatal.IsReadOnly = False
                ' First Add, so this column is index 0, the one Pk_VencimentoSubFeriasNatalColumn
                ' returns.
                _Schema.Columns.Add(colvarPkVencimentoSubFeriasNatal)

                Dim colvarFkVencimento As New TableSchema.TableColumn(_Schema)
                ' Index 1. Declared as a plain nullable Int32 with IsForeignKey False, so the
                ' schema carries no foreign-key link for it.
                colvarFkVencimento.ColumnName = "FK_Vencimento"
                ' Int32, matching the Integer property Fk_Vencimento and the Integer argument that
                ' Insert and Update take for it.
                colvarFkVencimento.DataType = DbType.Int32
                colvarFkVencimento.MaxLength = 0
                colvarFkVencimento.AutoIncrement = False
                ' Nullable, so the property reads it through Nullable(Of Integer) and pairs it
                ' with Fk_VencimentoHasValue.
                colvarFkVencimento.IsNullable = True
                colvarFkVencimento.IsPrimaryKey = False
                colvarFkVencimento.IsForeignKey = False
                colvarFkVencimento.IsReadOnly = False
                ' Second Add, so index 1, the position Fk_VencimentoColumn reads.
                _Schema.Columns.Add(colvarFkVencimento)

                Dim colvarDuoDecimosF As New TableSchema.TableColumn(_Schema)
                ' Index 2, nullable Int32.
                colvarDuoDecimosF.ColumnName = "DuoDecimosF"
                ' Int32, paired with the Integer property DuoDecimosF and the Integer argument
                ' varDuoDecimosF.
                colvarDuoDecimosF.DataType = DbType.Int32
                colvarDuoDecimosF.MaxLength = 0
                colvarDuoDecimosF.AutoIncrement = False
                colvarDuoDecimosF.IsNullable = True
                colvarDuoDecimosF.IsPrimaryKey = False
                colvarDuoDecimosF.IsForeignKey = False
                colvarDuoDecimosF.IsReadOnly = False
                ' Third Add, so index 2.
                _Schema.Columns.Add(colvarDuoDecimosF)

                Dim colvarDiasF As New TableSchema.TableColumn(_Schema)
                ' Index 3, nullable Int32.
                colvarDiasF.ColumnName = "DiasF"
                ' Int32 like DuoDecimosF. Two Int32 columns followed by a Double total is a shape
                ' that repeats for the R and RAnterior columns.
                colvarDiasF.DataType = DbType.Int32
                colvarDiasF.MaxLength = 0
                colvarDiasF.AutoIncrement = False
                colvarDiasF.IsNullable = True
                colvarDiasF.IsPrimaryKey = False
                colvarDiasF.IsForeignKey = False
                colvarDiasF.IsReadOnly = False
                _Schema.Columns.Add(colvarDiasF)

                Dim colvarTotalF As New TableSchema.TableColumn(_Schema)
                ' Index 4. Double, so amounts are binary floating point: 0.1 + 0.2 reads back as
                ' 0.30000000000000004, not 0.3.
                colvarTotalF.ColumnName = "TotalF"
                colvarTotalF.DataType = DbType.Double
                colvarTotalF.MaxLength = 0
                colvarTotalF.AutoIncrement = False
                colvarTotalF.IsNullable = True
                colvarTotalF.IsPrimaryKey = False
                colvarTotalF.IsForeignKey = False
                colvarTotalF.IsReadOnly = False
                _Schema.Columns.Add(colvarTotalF)

                Dim colvarAlteracoesObrigF As New TableSchema.TableColumn(_Schema)
                ' Index 5, nullable Double.
                colvarAlteracoesObrigF.ColumnName = "AlteracoesObrigF"
                ' Double, as are both Alteracoes columns of the F group, indexes 5 and 6.
                colvarAlteracoesObrigF.DataType = DbType.Double
                colvarAlteracoesObrigF.MaxLength = 0
                colvarAlteracoesObrigF.AutoIncrement = False
                colvarAlteracoesObrigF.IsNullable = True
                colvarAlteracoesObrigF.IsPrimaryKey = False
                colvarAlteracoesObrigF.IsForeignKey = False
                colvarAlteracoesObrigF.IsReadOnly = False
                _Schema.Columns.Add(colvarAlteracoesObrigF)

                Dim colvarAlteracoesFacultF As New TableSchema.TableColumn(_Schema)
                ' Index 6, nullable Double.
                colvarAlteracoesFacultF.ColumnName = "AlteracoesFacultF"
                colvarAlteracoesFacultF.DataType = DbType.Double
                colvarAlteracoesFacultF.MaxLength = 0
                colvarAlteracoesFacultF.AutoIncrement = False
                colvarAlteracoesFacultF.IsNullable = True
                colvarAlteracoesFacultF.IsPrimaryKey = False
                colvarAlteracoesFacultF.IsForeignKey = False
                colvarAlteracoesFacultF.IsReadOnly = False
                _Schema.Columns.Add(colvarAlteracoesFacultF)

                Dim colvarDuoDecimosRF As New TableSchema.TableColumn(_Schema)
                ' Index 7, nullable Int32.
                colvarDuoDecimosRF.ColumnName = "DuoDecimosRF"
                ' Indexes 7 to 9 repeat the Int32, Int32, Double shape of indexes 2 to 4, with R
                ' added to each name.
                colvarDuoDecimosRF.DataType = DbType.Int32
                colvarDuoDecimosRF.MaxLength = 0
                colvarDuoDecimosRF.AutoIncrement = False
                colvarDuoDecimosRF.IsNullable = True
                colvarDuoDecimosRF.IsPrimaryKey = False
                colvarDuoDecimosRF.IsForeignKey = False
                colvarDuoDecimosRF.IsReadOnly = False
                _Schema.Columns.Add(colvarDuoDecimosRF)

                Dim colvarDiasRF As New TableSchema.TableColumn(_Schema)
                ' Index 8, nullable Int32.
                colvarDiasRF.ColumnName = "DiasRF"
                colvarDiasRF.DataType = DbType.Int32
                colvarDiasRF.MaxLength = 0
                colvarDiasRF.AutoIncrement = False
                colvarDiasRF.IsNullable = True
                colvarDiasRF.IsPrimaryKey = False
                colvarDiasRF.IsForeignKey = False
                colvarDiasRF.IsReadOnly = False
                _Schema.Columns.Add(colvarDiasRF)

                Dim colvarTotalRF As New TableSchema.TableColumn(_Schema)
                ' Index 9, nullable Double.
                colvarTotalRF.ColumnName = "TotalRF"
                colvarTotalRF.DataType = DbType.Double
                colvarTotalRF.MaxLength = 0
                colvarTotalRF.AutoIncrement = False
                colvarTotalRF.IsNullable = True
                colvarTotalRF.IsPrimaryKey = False
                colvarTotalRF.IsForeignKey = False
                colvarTotalRF.IsReadOnly = False
                _Schema.Columns.Add(colvarTotalRF)

                Dim colvarDuoDecimosRAnteriorF As New TableSchema.TableColumn(_Schema)
                ' Index 10, nullable Int32.
                colvarDuoDecimosRAnteriorF.ColumnName = "DuoDecimosRAnteriorF"
                ' Indexes 10 to 12 repeat that shape once more, with RAnterior in each name.
                colvarDuoDecimosRAnteriorF.DataType = DbType.Int32
                colvarDuoDecimosRAnteriorF.MaxLength = 0
                colvarDuoDecimosRAnteriorF.AutoIncrement = False
                colvarDuoDecimosRAnteriorF.IsNullable = True
                colvarDuoDecimosRAnteriorF.IsPrimaryKey = False
                colvarDuoDecimosRAnteriorF.IsForeignKey = False
                colvarDuoDecimosRAnteriorF.IsReadOnly = False
                _Schema.Columns.Add(colvarDuoDecimosRAnteriorF)

                Dim colvarDiasRAnteriorF As New TableSchema.TableColumn(_Schema)
                ' Index 11, nullable Int32.
                colvarDiasRAnteriorF.ColumnName = "DiasRAnteriorF"
                colvarDiasRAnteriorF.DataType = DbType.Int32
                colvarDiasRAnteriorF.MaxLength = 0
                colvarDiasRAnteriorF.AutoIncrement = False
                colvarDiasRAnteriorF.IsNullable = True
                colvarDiasRAnteriorF.IsPrimaryKey = False
                colvarDiasRAnteriorF.IsForeignKey = False
                colvarDiasRAnteriorF.IsReadOnly = False
                _Schema.Columns.Add(colvarDiasRAnteriorF)

                Dim colvarTotalRAnteriorF As New TableSchema.TableColumn(_Schema)
                ' Index 12, nullable Double.
                colvarTotalRAnteriorF.ColumnName = "TotalRAnteriorF"
                colvarTotalRAnteriorF.DataType = DbType.Double
                colvarTotalRAnteriorF.MaxLength = 0
                colvarTotalRAnteriorF.AutoIncrement = False
                colvarTotalRAnteriorF.IsNullable = True
                colvarTotalRAnteriorF.IsPrimaryKey = False
                colvarTotalRAnteriorF.IsForeignKey = False
                colvarTotalRAnteriorF.IsReadOnly = False
                ' Last column of the F group. The next Add starts the N group at index 13.
                _Schema.Columns.Add(colvarTotalRAnteriorF)

                Dim colvarDuoDecimosN As New TableSchema.TableColumn(_Schema)
                ' Index 13, nullable Int32. From here the same sequence of twelve columns as
                ' indexes 2 to 12 repeats with the N suffix.
                colvarDuoDecimosN.ColumnName = "DuoDecimosN"
                colvarDuoDecimosN.DataType = DbType.Int32
                colvarDuoDecimosN.MaxLength = 0
                colvarDuoDecimosN.AutoIncrement = False
                colvarDuoDecimosN.IsNullable = True
                colvarDuoDecimosN.IsPrimaryKey = False
                colvarDuoDecimosN.IsForeignKey = False
                colvarDuoDecimosN.IsReadOnly = False
                _Schema.Columns.Add(colvarDuoDecimosN)

                Dim colvarDiasN As New TableSchema.TableColumn(_Schema)
                ' Index 14, nullable Int32.
                colvarDiasN.ColumnName = "DiasN"
                colvarDiasN.DataType = DbType.Int32
                colvarDiasN.MaxLength = 0
                colvarDiasN.AutoIncrement = False
                colvarDiasN.IsNullable = True
                colvarDiasN.IsPrimaryKey = False
                colvarDiasN.IsForeignKey = False
                colvarDiasN.IsReadOnly = False
                _Schema.Columns.Add(colvarDiasN)

                Dim colvarTotalN As New TableSchema.TableColumn(_Schema)
                ' Index 15, nullable Double.
                colvarTotalN.ColumnName = "TotalN"
                colvarTotalN.DataType = DbType.Double
                colvarTotalN.MaxLength = 0
                colvarTotalN.AutoIncrement = False
                colvarTotalN.IsNullable = True
                colvarTotalN.IsPrimaryKey = False
                colvarTotalN.IsForeignKey = False
                colvarTotalN.IsReadOnly = False
                _Schema.Columns.Add(colvarTotalN)

                Dim colvarAlteracoesObrigN As New TableSchema.TableColumn(_Schema)
                ' Index 16, nullable Double.
                colvarAlteracoesObrigN.ColumnName = "AlteracoesObrigN"
                ' Double, like AlteracoesObrigF at index 5. The N group keeps the F group's types
                ' column for column: Int32 where F has Int32, Double where F has Double.
                colvarAlteracoesObrigN.DataType = DbType.Double
                colvarAlteracoesObrigN.MaxLength = 0
                colvarAlteracoesObrigN.AutoIncrement = False
                colvarAlteracoesObrigN.IsNullable = True
                colvarAlteracoesObrigN.IsPrimaryKey = False
                colvarAlteracoesObrigN.IsForeignKey = False
                colvarAlteracoesObrigN.IsReadOnly = False
                _Schema.Columns.Add(colvarAlteracoesObrigN)

                Dim colvarAlteracoesFacultN As New TableSchema.TableColumn(_Schema)
                ' Index 17, nullable Double.
                colvarAlteracoesFacultN.ColumnName = "AlteracoesFacultN"
                colvarAlteracoesFacultN.DataType = DbType.Double
                colvarAlteracoesFacultN.MaxLength = 0
                colvarAlteracoesFacultN.AutoIncrement = False
                colvarAlteracoesFacultN.IsNullable = True
                colvarAlteracoesFacultN.IsPrimaryKey = False
                colvarAlteracoesFacultN.IsForeignKey = False
                colvarAlteracoesFacultN.IsReadOnly = False
                _Schema.Columns.Add(colvarAlteracoesFacultN)

                Dim colvarDuoDecimosRN As New TableSchema.TableColumn(_Schema)
                ' Index 18, nullable Int32.
                colvarDuoDecimosRN.ColumnName = "DuoDecimosRN"
                colvarDuoDecimosRN.DataType = DbType.Int32
                colvarDuoDecimosRN.MaxLength = 0
                colvarDuoDecimosRN.AutoIncrement = False
                colvarDuoDecimosRN.IsNullable = True
                colvarDuoDecimosRN.IsPrimaryKey = False
                colvarDuoDecimosRN.IsForeignKey = False
                colvarDuoDecimosRN.IsReadOnly = False
                _Schema.Columns.Add(colvarDuoDecimosRN)

                Dim colvarDiasRN As New TableSchema.TableColumn(_Schema)
                ' Index 19, nullable Int32.
                colvarDiasRN.ColumnName = "DiasRN"
                colvarDiasRN.DataType = DbType.Int32
                colvarDiasRN.MaxLength = 0
                colvarDiasRN.AutoIncrement = False
                colvarDiasRN.IsNullable = True
                colvarDiasRN.IsPrimaryKey = False
                colvarDiasRN.IsForeignKey = False
                colvarDiasRN.IsReadOnly = False
                _Schema.Columns.Add(colvarDiasRN)

                Dim colvarTotalRN As New TableSchema.TableColumn(_Schema)
                ' Index 20, nullable Double.
                colvarTotalRN.ColumnName = "TotalRN"
                colvarTotalRN.DataType = DbType.Double
                colvarTotalRN.MaxLength = 0
                colvarTotalRN.AutoIncrement = False
                colvarTotalRN.IsNullable = True
                colvarTotalRN.IsPrimaryKey = False
                colvarTotalRN.IsForeignKey = False
                colvarTotalRN.IsReadOnly = False
                _Schema.Columns.Add(colvarTotalRN)

                Dim colvarDuoDecimosRAnteriorN As New TableSchema.TableColumn(_Schema)
                ' Index 21, nullable Int32.
                colvarDuoDecimosRAnteriorN.ColumnName = "DuoDecimosRAnteriorN"
                colvarDuoDecimosRAnteriorN.DataType = DbType.Int32
                colvarDuoDecimosRAnteriorN.MaxLength = 0
                colvarDuoDecimosRAnteriorN.AutoIncrement = False
                colvarDuoDecimosRAnteriorN.IsNullable = True
                colvarDuoDecimosRAnteriorN.IsPrimaryKey = False
                colvarDuoDecimosRAnteriorN.IsForeignKey = False
                colvarDuoDecimosRAnteriorN.IsReadOnly = False
                _Schema.Columns.Add(colvarDuoDecimosRAnteriorN)

                Dim colvarDiasRAnteriorN As New TableSchema.TableColumn(_Schema)
                ' Index 22, nullable Int32.
                colvarDiasRAnteriorN.ColumnName = "DiasRAnteriorN"
                colvarDiasRAnteriorN.DataType = DbType.Int32
                colvarDiasRAnteriorN.MaxLength = 0
                colvarDiasRAnteriorN.AutoIncrement = False
                colvarDiasRAnteriorN.IsNullable = True
                colvarDiasRAnteriorN.IsPrimaryKey = False
                colvarDiasRAnteriorN.IsForeignKey = False
                colvarDiasRAnteriorN.IsReadOnly = False
                _Schema.Columns.Add(colvarDiasRAnteriorN)

                Dim colvarTotalRAnteriorN As New TableSchema.TableColumn(_Schema)
                ' Index 23, nullable Double.
                colvarTotalRAnteriorN.ColumnName = "TotalRAnteriorN"
                colvarTotalRAnteriorN.DataType = DbType.Double
                colvarTotalRAnteriorN.MaxLength = 0
                colvarTotalRAnteriorN.AutoIncrement = False
                colvarTotalRAnteriorN.IsNullable = True
                colvarTotalRAnteriorN.IsPrimaryKey = False
                colvarTotalRAnteriorN.IsForeignKey = False
                colvarTotalRAnteriorN.IsReadOnly = False
                ' Last column of the N group, index 23. The four audit columns follow.
                _Schema.Columns.Add(colvarTotalRAnteriorN)

                Dim colvarCreatedOn As New TableSchema.TableColumn(_Schema)
                ' Index 24. Nullable DateTime, read back as 1 January 1900 when NULL.
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                _Schema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(_Schema)
                ' Index 25. AnsiString with MaxLength 255, so the value is sent as a non-Unicode
                ' string of at most 255 characters.
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                ' 255 is the only nonzero MaxLength besides ModifiedBy's. The CreatedBy setter
                ' passes its string straight to SetColumnValue without checking this length.
                colvarCreatedBy.MaxLength = 255
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                _Schema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(_Schema)
                ' Index 26. Nullable DateTime, same NULL rule as CreatedOn.
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                _Schema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(_Schema)
                ' Index 27. AnsiString with MaxLength 255, like CreatedBy.
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                ' Same type and length as CreatedBy at index 25.
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                _Schema.Columns.Add(colvarModifiedBy)

                Dim colvarAlteracoesObrigFAnosAnteriores As New TableSchema.TableColumn(_Schema)
                ' Index 28. The audit columns sit between the N group and these, so these indexes
                ' start at 28, not 24.
                colvarAlteracoesObrigFAnosAnteriores.ColumnName = "AlteracoesObrigFAnosAnteriores"
                ' Double. The four AnosAnteriores columns, indexes 28 to 31, use the same
                ' Obrig/Facult and F/N naming as the columns at indexes 5, 6, 16 and 17.
                colvarAlteracoesObrigFAnosAnteriores.DataType = DbType.Double
                colvarAlteracoesObrigFAnosAnteriores.MaxLength = 0
                colvarAlteracoesObrigFAnosAnteriores.AutoIncrement = False
                colvarAlteracoesObrigFAnosAnteriores.IsNullable = True
                colvarAlteracoesObrigFAnosAnteriores.IsPrimaryKey = False
                colvarAlteracoesObrigFAnosAnteriores.IsForeignKey = False
                colvarAlteracoesObrigFAnosAnteriores.IsReadOnly = False
                _Schema.Columns.Add(colvarAlteracoesObrigFAnosAnteriores)

                Dim colvarAlteracoesFacultFAnosAnteriores As New TableSchema.TableColumn(_Schema)
                ' Index 29, nullable Double.
                colvarAlteracoesFacultFAnosAnteriores.ColumnName = "AlteracoesFacultFAnosAnteriores"
                colvarAlteracoesFacultFAnosAnteriores.DataType = DbType.Double
                colvarAlteracoesFacultFAnosAnteriores.MaxLength = 0
                colvarAlteracoesFacultFAnosAnteriores.AutoIncrement = False
                colvarAlteracoesFacultFAnosAnteriores.IsNullable = True
                colvarAlteracoesFacultFAnosAnteriores.IsPrimaryKey = False
                colvarAlteracoesFacultFAnosAnteriores.IsForeignKey = False
                colvarAlteracoesFacultFAnosAnteriores.IsReadOnly = False
                _Schema.Columns.Add(colvarAlteracoesFacultFAnosAnteriores)

                Dim colvarAlteracoesObrigNAnosAnteriores As New TableSchema.TableColumn(_Schema)
                ' Index 30, nullable Double.
                colvarAlteracoesObrigNAnosAnteriores.ColumnName = "AlteracoesObrigNAnosAnteriores"
                colvarAlteracoesObrigNAnosAnteriores.DataType = DbType.Double
                colvarAlteracoesObrigNAnosAnteriores.MaxLength = 0
                colvarAlteracoesObrigNAnosAnteriores.AutoIncrement = False
                colvarAlteracoesObrigNAnosAnteriores.IsNullable = True
                colvarAlteracoesObrigNAnosAnteriores.IsPrimaryKey = False
                colvarAlteracoesObrigNAnosAnteriores.IsForeignKey = False
                colvarAlteracoesObrigNAnosAnteriores.IsReadOnly = False
                _Schema.Columns.Add(colvarAlteracoesObrigNAnosAnteriores)

                Dim colvarAlteracoesFacultNAnosAnteriores As New TableSchema.TableColumn(_Schema)
                ' Index 31, nullable Double.
                colvarAlteracoesFacultNAnosAnteriores.ColumnName = "AlteracoesFacultNAnosAnteriores"
                colvarAlteracoesFacultNAnosAnteriores.DataType = DbType.Double
                colvarAlteracoesFacultNAnosAnteriores.MaxLength = 0
                colvarAlteracoesFacultNAnosAnteriores.AutoIncrement = False
                colvarAlteracoesFacultNAnosAnteriores.IsNullable = True
                colvarAlteracoesFacultNAnosAnteriores.IsPrimaryKey = False
                colvarAlteracoesFacultNAnosAnteriores.IsForeignKey = False
                colvarAlteracoesFacultNAnosAnteriores.IsReadOnly = False
                _Schema.Columns.Add(colvarAlteracoesFacultNAnosAnteriores)

                Dim colvarOutrosRendimentosFerias As New TableSchema.TableColumn(_Schema)
                ' Index 32, nullable Double.
                colvarOutrosRendimentosFerias.ColumnName = "OutrosRendimentosFerias"
                ' From index 32 the columns mostly come in Ferias/Natal pairs: 32 and 33, 34 and
                ' 35, 37 and 38. NumDiasTrabalhoNatal at 36 and ValorFeriasJaPagas at 39 have no
                ' partner.
                colvarOutrosRendimentosFerias.DataType = DbType.Double
                colvarOutrosRendimentosFerias.MaxLength = 0
                colvarOutrosRendimentosFerias.AutoIncrement = False
                colvarOutrosRendimentosFerias.IsNullable = True
                colvarOutrosRendimentosFerias.IsPrimaryKey = False
                colvarOutrosRendimentosFerias.IsForeignKey = False
                colvarOutrosRendimentosFerias.IsReadOnly = False
                _Schema.Columns.Add(colvarOutrosRendimentosFerias)

                Dim colvarOutrosRendimentosNatal As New TableSchema.TableColumn(_Schema)
                ' Index 33, nullable Double.
                colvarOutrosRendimentosNatal.ColumnName = "OutrosRendimentosNatal"
                colvarOutrosRendimentosNatal.DataType = DbType.Double
                colvarOutrosRendimentosNatal.MaxLength = 0
                colvarOutrosRendimentosNatal.AutoIncrement = False
                colvarOutrosRendimentosNatal.IsNullable = True
                colvarOutrosRendimentosNatal.IsPrimaryKey = False
                colvarOutrosRendimentosNatal.IsForeignKey = False
                colvarOutrosRendimentosNatal.IsReadOnly = False
                _Schema.Columns.Add(colvarOutrosRendimentosNatal)

                Dim colvarVencimentoBaseFerias As New TableSchema.TableColumn(_Schema)
                ' Index 34, nullable Double.
                colvarVencimentoBaseFerias.ColumnName = "VencimentoBaseFerias"
                colvarVencimentoBaseFerias.DataType = DbType.Double
                colvarVencimentoBaseFerias.MaxLength = 0
                colvarVencimentoBaseFerias.AutoIncrement = False
                colvarVencimentoBaseFerias.IsNullable = True
                colvarVencimentoBaseFerias.IsPrimaryKey = False
                colvarVencimentoBaseFerias.IsForeignKey = False
                colvarVencimentoBaseFerias.IsReadOnly = False
                _Schema.Columns.Add(colvarVencimentoBaseFerias)

                Dim colvarVencimentoBaseNatal As New TableSchema.TableColumn(_Schema)
                ' Index 35, nullable Double.
                colvarVencimentoBaseNatal.ColumnName = "VencimentoBaseNatal"
                colvarVencimentoBaseNatal.DataType = DbType.Double
                colvarVencimentoBaseNatal.MaxLength = 0
                colvarVencimentoBaseNatal.AutoIncrement = False
                colvarVencimentoBaseNatal.IsNullable = True
                colvarVencimentoBaseNatal.IsPrimaryKey = False
                colvarVencimentoBaseNatal.IsForeignKey = False
                colvarVencimentoBaseNatal.IsReadOnly = False
                _Schema.Columns.Add(colvarVencimentoBaseNatal)

                Dim colvarNumDiasTrabalhoNatal As New TableSchema.TableColumn(_Schema)
                ' Index 36. A day count stored as Double, so fractional values such as 22.5 are
                ' kept rather than truncated.
                colvarNumDiasTrabalhoNatal.ColumnName = "NumDiasTrabalhoNatal"
                colvarNumDiasTrabalhoNatal.DataType = DbType.Double
                colvarNumDiasTrabalhoNatal.MaxLength = 0
                colvarNumDiasTrabalhoNatal.AutoIncrement = False
                colvarNumDiasTrabalhoNatal.IsNullable = True
                colvarNumDiasTrabalhoNatal.IsPrimaryKey = False
                colvarNumDiasTrabalhoNatal.IsForeignKey = False
                colvarNumDiasTrabalhoNatal.IsReadOnly = False
                _Schema.Columns.Add(colvarNumDiasTrabalhoNatal)

                Dim colvarValorVencBaseFerias As New TableSchema.TableColumn(_Schema)
                ' Index 37, nullable Double.
                colvarValorVencBaseFerias.ColumnName = "ValorVencBaseFerias"
                colvarValorVencBaseFerias.DataType = DbType.Double
                colvarValorVencBaseFerias.MaxLength = 0
                colvarValorVencBaseFerias.AutoIncrement = False
                colvarValorVencBaseFerias.IsNullable = True
                colvarValorVencBaseFerias.IsPrimaryKey = False
                colvarValorVencBaseFerias.IsForeignKey = False
                colvarValorVencBaseFerias.IsReadOnly = False
                _Schema.Columns.Add(colvarValorVencBaseFerias)

                Dim colvarValorVencBaseNatal As New TableSchema.TableColumn(_Schema)
                ' Index 38, nullable Double.
                colvarValorVencBaseNatal.ColumnName = "ValorVencBaseNatal"
                colvarValorVencBaseNatal.DataType = DbType.Double
                colvarValorVencBaseNatal.MaxLength = 0
                colvarValorVencBaseNatal.AutoIncrement = False
                colvarValorVencBaseNatal.IsNullable = True
                colvarValorVencBaseNatal.IsPrimaryKey = False
                colvarValorVencBaseNatal.IsForeignKey = False
                colvarValorVencBaseNatal.IsReadOnly = False
                _Schema.Columns.Add(colvarValorVencBaseNatal)

                Dim colvarValorFeriasJaPagas As New TableSchema.TableColumn(_Schema)
                ' Index 39 and the last column. A new column added after it becomes index 40.
                colvarValorFeriasJaPagas.ColumnName = "ValorFeriasJaPagas"
                colvarValorFeriasJaPagas.DataType = DbType.Double
                colvarValorFeriasJaPagas.MaxLength = 0
                colvarValorFeriasJaPagas.AutoIncrement = False
                colvarValorFeriasJaPagas.IsNullable = True
                colvarValorFeriasJaPagas.IsPrimaryKey = False
                colvarValorFeriasJaPagas.IsForeignKey = False
                colvarValorFeriasJaPagas.IsReadOnly = False
                ' Fortieth Add. After it the collection holds 40 columns, indexes 0 to 39.
                _Schema.Columns.Add(colvarValorFeriasJaPagas)

                ' BaseSchema is assigned before registration; the Schema property tests this
                ' field, so once set it is never rebuilt.
                BaseSchema = _Schema
                'Add this schema to the provider.
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("VencimentosSubFeriasNatal", _Schema)

            End If

        End Sub


        ''' <summary>
        ''' Each call returns a new Query over this table, so conditions one caller adds do not
        ''' carry into another caller's query.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            ' This goes through Schema rather than BaseSchema, so calling it first still builds
            ' and registers the schema.
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' The XML attribute name follows the property's spelling, Pk_, not the PK_ of the database
        ''' column. XML names and column names are kept separately.
        ''' </summary>
        <XmlAttribute("Pk_VencimentoSubFeriasNatal")> _
        Public Property Pk_VencimentoSubFeriasNatal() As Integer
            Get
                ' The key is read as a plain Integer because the column is not nullable; on a new,
                ' unsaved record it has no database value yet.
                Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoSubFeriasNatal)
            End Get
            Set(value As Integer)
                ' Setting the key is only meaningful before an update, as Update does; on an
                ' insert the database assigns it.
                SetColumnValue(Columns.Pk_VencimentoSubFeriasNatal, value)
            End Set
        End Property

        ''' <summary>
        ''' Value properties are serialized as XML attributes, but their HasValue flags carry
        ''' XmlIgnore. A NULL column is therefore written as 0, and deserializing calls the setter,
        ''' which stores a real 0. NULL does not survive an XML round trip.
        ''' </summary>
        <XmlAttribute("Fk_Vencimento")> _
        Public Property Fk_Vencimento() As Integer
            Get
                  ' Asking for Nullable(Of Integer) keeps NULL distinct from 0 up to the If below,
                  ' which is where that distinction is dropped.
                  Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
                  ' A NULL column and a stored 0 both read back as 0 here. Only
                  ' Fk_VencimentoHasValue tells them apart.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Integer)
                  ' Assigning any Integer, including 0, stores a non-null value. Clearing the
                  ' column goes through Fk_VencimentoHasValue = False.
                  SetColumnValue(Columns.Fk_Vencimento, value)
            End Set
        End Property

            ''' <summary>
            ''' The same HasValue pattern follows every nullable numeric and date property in this
            ''' class. Only the two String columns, CreatedBy and ModifiedBy, have no such flag.
            ''' </summary>
            <XmlIgnore()> _
            Public Property Fk_VencimentoHasValue() As Boolean
                Get
                    ' True only when the column holds a value, including 0.
                    Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento).HasValue
                End Get
                Set(value As Boolean)
                    ' The current value is read before the flag is applied so that setting True
                    ' can tell whether the column already holds something.
                    Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)

                    ' False writes NULL. True writes 0 only when the column is NULL, so an
                    ' existing value is kept. For example, with 7 stored, setting True leaves 7,
                    ' while setting False then True gives 0.
                    If value = False Then
                        ' Passing Nothing is how every HasValue setter in this class clears its
                        ' column.
                        SetColumnValue(Columns.Fk_Vencimento, Nothing)
                    Else
                        ' value is already True on this branch, so the test comes down to Not
                        ' val.HasValue.
                        If value And Not val.HasValue Then
                            ' After this write the getter still returns 0, as it did while the
                            ' column was NULL. Only Fk_VencimentoHasValue changes, from False to
                            ' True.
                            SetColumnValue(Columns.Fk_Vencimento, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Read and written only through the string key Columns.DuoDecimosF. Renaming the column
        ''' means changing that field, the schema ColumnName and this attribute name together.
        ''' </summary>
        <XmlAttribute("DuoDecimosF")> _
        Public Property DuoDecimosF() As Integer
            Get
                  ' Trace: with the column NULL, val.HasValue is False and the getter returns 0;
                  ' with 3 stored it returns 3.
                  Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DuoDecimosF)
                  ' NULL reads as 0. DuoDecimosFHasValue distinguishes a stored 0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Integer)
                  ' Any Integer is stored as given with no range check. For example, -1 is stored
                  ' as -1.
                  SetColumnValue(Columns.DuoDecimosF, value)
            End Set
        End Property

            ''' <summary>
            ''' Read DuoDecimosFHasValue before DuoDecimosF wherever a missing value must be handled
            ''' differently from zero.
            ''' </summary>
            <XmlIgnore()> _
            Public Property DuoDecimosFHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.DuoDecimosF).HasValue
                End Get
                Set(value As Boolean)
                    ' The current value is read even when value is False, where it is not used.
                    ' Only the True branch consults val.
                    Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DuoDecimosF)

                    ' False stores NULL; True keeps any existing value and fills 0 only into a
                    ' NULL.
                    If value = False Then
                        SetColumnValue(Columns.DuoDecimosF, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.DuoDecimosF, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Integer, so whole days only. Among the day counts, only NumDiasTrabalhoNatal is a Double
        ''' and can hold a fraction.
        ''' </summary>
        <XmlAttribute("DiasF")> _
        Public Property DiasF() As Integer
            Get
                  Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasF)
                  ' NULL reads as 0; check DiasFHasValue for a real zero.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Integer)
                  ' Stored as given, with no check against any range of days.
                  SetColumnValue(Columns.DiasF, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property DiasFHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasF).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasF)

                    ' False stores NULL; True writes 0 only if the column is NULL.
                    If value = False Then
                        SetColumnValue(Columns.DiasF, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.DiasF, 0)
                        End If
                    End If
                End Set
            End Property

        <XmlAttribute("TotalF")> _
        Public Property TotalF() As Double
            Get
                  ' The fallback in the getter is the Integer literal 0. The If operator widens it
                  ' to Double, so both branches yield a Double.
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalF)
                  ' NULL reads as 0.0; TotalFHasValue separates a stored 0.0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  ' TotalF can be set on its own. Nothing in this class derives it from
                  ' DuoDecimosF or DiasF or keeps them in step.
                  SetColumnValue(Columns.TotalF, value)
            End Set
        End Property

            ''' <summary>
            ''' Pairs with TotalF exactly as DuoDecimosFHasValue pairs with DuoDecimosF.
            ''' </summary>
            <XmlIgnore()> _
            Public Property TotalFHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalF).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalF)

                    ' False stores NULL; True writes 0 only over NULL.
                    If value = False Then
                        SetColumnValue(Columns.TotalF, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.TotalF, 0)
                        End If
                    End If
                End Set
            End Property

        <XmlAttribute("AlteracoesObrigF")> _
        Public Property AlteracoesObrigF() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesObrigF)
                  ' NULL reads as 0.0, which adds nothing when summed but is not a stored zero.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  ' Stored as given, positive or negative. This setter does not check the sign.
                  SetColumnValue(Columns.AlteracoesObrigF, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property AlteracoesObrigFHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesObrigF).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesObrigF)

                    ' False stores NULL; True keeps an existing value.
                    If value = False Then
                        SetColumnValue(Columns.AlteracoesObrigF, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.AlteracoesObrigF, 0)
                        End If
                    End If
                End Set
            End Property

        <XmlAttribute("AlteracoesFacultF")> _
        Public Property AlteracoesFacultF() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesFacultF)
                  ' NULL reads as 0.0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  ' Independent of AlteracoesObrigF. No code in this class combines the two
                  ' amounts.
                  SetColumnValue(Columns.AlteracoesFacultF, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property AlteracoesFacultFHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesFacultF).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesFacultF)

                    ' False stores NULL; True fills 0 only into NULL.
                    If value = False Then
                        SetColumnValue(Columns.AlteracoesFacultF, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.AlteracoesFacultF, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' R counterpart of DuoDecimosF: same Integer type and same NULL fallback, kept in its own
        ''' column at index 7.
        ''' </summary>
        <XmlAttribute("DuoDecimosRF")> _
        Public Property DuoDecimosRF() As Integer
            Get
                  Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DuoDecimosRF)
                  ' NULL reads as 0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Integer)
                  SetColumnValue(Columns.DuoDecimosRF, value)
            End Set
        End Property

            ''' <summary>
            ''' Same flag behaviour as DuoDecimosFHasValue, against the column at index 7.
            ''' </summary>
            <XmlIgnore()> _
            Public Property DuoDecimosRFHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.DuoDecimosRF).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DuoDecimosRF)

                    ' False stores NULL; True keeps an existing value.
                    If value = False Then
                        SetColumnValue(Columns.DuoDecimosRF, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.DuoDecimosRF, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 8. Behaves exactly as DiasF does, in a separate column.
        ''' </summary>
        <XmlAttribute("DiasRF")> _
        Public Property DiasRF() As Integer
            Get
                  Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasRF)
                  ' NULL reads as 0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Integer)
                  SetColumnValue(Columns.DiasRF, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property DiasRFHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasRF).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasRF)

                    ' False stores NULL; True fills 0 only into NULL.
                    If value = False Then
                        SetColumnValue(Columns.DiasRF, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.DiasRF, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 9. Double like TotalF, with the same 0.0 fallback.
        ''' </summary>
        <XmlAttribute("TotalRF")> _
        Public Property TotalRF() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRF)
                  ' NULL reads as 0.0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  SetColumnValue(Columns.TotalRF, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property TotalRFHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRF).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRF)

                    ' False stores NULL; True keeps an existing value.
                    If value = False Then
                        SetColumnValue(Columns.TotalRF, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.TotalRF, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 10. The RAnterior triple of properties closes the F group.
        ''' </summary>
        <XmlAttribute("DuoDecimosRAnteriorF")> _
        Public Property DuoDecimosRAnteriorF() As Integer
            Get
                  Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DuoDecimosRAnteriorF)
                  ' NULL reads as 0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Integer)
                  SetColumnValue(Columns.DuoDecimosRAnteriorF, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property DuoDecimosRAnteriorFHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.DuoDecimosRAnteriorF).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DuoDecimosRAnteriorF)

                    ' False stores NULL; True fills 0 only into NULL.
                    If value = False Then
                        SetColumnValue(Columns.DuoDecimosRAnteriorF, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.DuoDecimosRAnteriorF, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 11, Integer, with the same NULL rule as the other day counts.
        ''' </summary>
        <XmlAttribute("DiasRAnteriorF")> _
        Public Property DiasRAnteriorF() As Integer
            Get
                  Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasRAnteriorF)
                  ' NULL reads as 0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Integer)
                  SetColumnValue(Columns.DiasRAnteriorF, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property DiasRAnteriorFHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasRAnteriorF).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasRAnteriorF)

                    ' False stores NULL; True keeps an existing value.
                    If value = False Then
                        SetColumnValue(Columns.DiasRAnteriorF, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.DiasRAnteriorF, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 12, the last value of the F group.
        ''' </summary>
        <XmlAttribute("TotalRAnteriorF")> _
        Public Property TotalRAnteriorF() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRAnteriorF)
                  ' NULL reads as 0.0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  SetColumnValue(Columns.TotalRAnteriorF, value)
            End Set
        End Property

            ''' <summary>
            ''' Last HasValue flag of the F group. The N group's flags that follow repeat the
            ''' pattern unchanged.
            ''' </summary>
            <XmlIgnore()> _
            Public Property TotalRAnteriorFHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRAnteriorF).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRAnteriorF)

                    ' False stores NULL; True fills 0 only into NULL.
                    If value = False Then
                        SetColumnValue(Columns.TotalRAnteriorF, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.TotalRAnteriorF, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' First property of the N group. From here to TotalRAnteriorN, each property mirrors its F
        ''' counterpart with only the column name changed.
        ''' </summary>
        <XmlAttribute("DuoDecimosN")> _
        Public Property DuoDecimosN() As Integer
            Get
                  Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DuoDecimosN)
                  ' NULL reads as 0; DuoDecimosNHasValue distinguishes a stored 0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Integer)
                  SetColumnValue(Columns.DuoDecimosN, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property DuoDecimosNHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.DuoDecimosN).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DuoDecimosN)

                    ' False stores NULL; True keeps an existing value.
                    If value = False Then
                        SetColumnValue(Columns.DuoDecimosN, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.DuoDecimosN, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 14, Integer.
        ''' </summary>
        <XmlAttribute("DiasN")> _
        Public Property DiasN() As Integer
            Get
                  Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasN)
                  ' NULL reads as 0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Integer)
                  ' DiasN and DiasF are separate columns. Setting one leaves the other unchanged.
                  SetColumnValue(Columns.DiasN, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property DiasNHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasN).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasN)

                    ' False stores NULL; True fills 0 only into NULL.
                    If value = False Then
                        SetColumnValue(Columns.DiasN, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.DiasN, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 15, Double.
        ''' </summary>
        <XmlAttribute("TotalN")> _
        Public Property TotalN() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalN)
                  ' NULL reads as 0.0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  SetColumnValue(Columns.TotalN, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property TotalNHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalN).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalN)

                    ' False stores NULL; True keeps an existing value.
                    If value = False Then
                        SetColumnValue(Columns.TotalN, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.TotalN, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 16, the N counterpart of AlteracoesObrigF.
        ''' </summary>
        <XmlAttribute("AlteracoesObrigN")> _
        Public Property AlteracoesObrigN() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesObrigN)
                  ' NULL reads as 0.0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  SetColumnValue(Columns.AlteracoesObrigN, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property AlteracoesObrigNHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesObrigN).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesObrigN)

                    ' False stores NULL; True fills 0 only into NULL.
                    If value = False Then
                        SetColumnValue(Columns.AlteracoesObrigN, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.AlteracoesObrigN, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 17, the N counterpart of AlteracoesFacultF.
        ''' </summary>
        <XmlAttribute("AlteracoesFacultN")> _
        Public Property AlteracoesFacultN() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesFacultN)
                  ' NULL reads as 0.0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  SetColumnValue(Columns.AlteracoesFacultN, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property AlteracoesFacultNHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesFacultN).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesFacultN)

                    ' False stores NULL; True keeps an existing value.
                    If value = False Then
                        SetColumnValue(Columns.AlteracoesFacultN, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.AlteracoesFacultN, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 18, Integer.
        ''' </summary>
        <XmlAttribute("DuoDecimosRN")> _
        Public Property DuoDecimosRN() As Integer
            Get
                  Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DuoDecimosRN)
                  ' NULL reads as 0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Integer)
                  SetColumnValue(Columns.DuoDecimosRN, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property DuoDecimosRNHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.DuoDecimosRN).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DuoDecimosRN)

                    ' False stores NULL; True fills 0 only into NULL.
                    If value = False Then
                        SetColumnValue(Columns.DuoDecimosRN, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.DuoDecimosRN, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 19, Integer.
        ''' </summary>
        <XmlAttribute("DiasRN")> _
        Public Property DiasRN() As Integer
            Get
                  Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasRN)
                  ' NULL reads as 0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Integer)
                  SetColumnValue(Columns.DiasRN, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property DiasRNHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasRN).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasRN)

                    ' False stores NULL; True keeps an existing value.
                    If value = False Then
                        SetColumnValue(Columns.DiasRN, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.DiasRN, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 20, Double.
        ''' </summary>
        <XmlAttribute("TotalRN")> _
        Public Property TotalRN() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRN)
                  ' NULL reads as 0.0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  SetColumnValue(Columns.TotalRN, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property TotalRNHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRN).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRN)

                    ' False stores NULL; True fills 0 only into NULL.
                    If value = False Then
                        SetColumnValue(Columns.TotalRN, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.TotalRN, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 21, Integer.
        ''' </summary>
        <XmlAttribute("DuoDecimosRAnteriorN")> _
        Public Property DuoDecimosRAnteriorN() As Integer
            Get
                  Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DuoDecimosRAnteriorN)
                  ' NULL reads as 0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Integer)
                  SetColumnValue(Columns.DuoDecimosRAnteriorN, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property DuoDecimosRAnteriorNHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.DuoDecimosRAnteriorN).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DuoDecimosRAnteriorN)

                    ' False stores NULL; True keeps an existing value.
                    If value = False Then
                        SetColumnValue(Columns.DuoDecimosRAnteriorN, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.DuoDecimosRAnteriorN, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 22, Integer.
        ''' </summary>
        <XmlAttribute("DiasRAnteriorN")> _
        Public Property DiasRAnteriorN() As Integer
            Get
                  Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasRAnteriorN)
                  ' NULL reads as 0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Integer)
                  SetColumnValue(Columns.DiasRAnteriorN, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property DiasRAnteriorNHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasRAnteriorN).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.DiasRAnteriorN)

                    ' False stores NULL; True fills 0 only into NULL.
                    If value = False Then
                        SetColumnValue(Columns.DiasRAnteriorN, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.DiasRAnteriorN, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 23, the last value of the N group.
        ''' </summary>
        <XmlAttribute("TotalRAnteriorN")> _
        Public Property TotalRAnteriorN() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRAnteriorN)
                  ' NULL reads as 0.0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  SetColumnValue(Columns.TotalRAnteriorN, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property TotalRAnteriorNHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRAnteriorN).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalRAnteriorN)

                    ' False stores NULL; True keeps an existing value.
                    If value = False Then
                        SetColumnValue(Columns.TotalRAnteriorN, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.TotalRAnteriorN, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Serialized as an XML attribute. A NULL CreatedOn is written out as the 1900 date, and
        ''' reading that XML back stores 1900 as a real value.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                  Dim val As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                  ' A NULL date reads back as 1 January 1900 rather than raising an error. Code
                  ' that shows or compares CreatedOn sees that date for rows never stamped, so
                  ' CreatedOnHasValue is the only reliable test.
                  Return If(val.HasValue, val.Value, New DateTime(1900,1,1))
            End Get
            Set(value As DateTime)
                  ' The setter stores whatever DateTime it receives and does not stamp the current
                  ' time, so callers of Insert and Update supply these values.
                  SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property CreatedOnHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)

                    ' False stores NULL; True stores 1 January 1900 only when the column is NULL.
                    If value = False Then
                        ' After clearing, the getter returns 1 January 1900 until a value is set
                        ' again.
                        SetColumnValue(Columns.CreatedOn, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            ' Setting the flag True on a NULL date stores the same 1 January 1900
                            ' value the getter returns for NULL. Afterwards the getter gives the
                            ' same date, but HasValue is True.
                            SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Serialized as an XML attribute. A Nothing value is left out of the XML by the serializer
        ''' rather than written as an empty attribute.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' CreatedBy has no HasValue companion; whatever GetColumnValue returns for a NULL
                ' string is passed straight through.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                ' The string is handed on unchanged, with no trimming and no length check against
                ' the schema's 255.
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' As with CreatedOn, nothing in this class updates ModifiedOn automatically. It changes
        ''' only when assigned.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                  Dim val As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                  ' Same rule as CreatedOn: NULL reads as 1 January 1900, and ModifiedOnHasValue
                  ' separates a real value from that placeholder.
                  Return If(val.HasValue, val.Value, New DateTime(1900,1,1))
            End Get
            Set(value As DateTime)
                  SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property ModifiedOnHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)

                    ' False stores NULL; True stores 1 January 1900 only when the column is NULL.
                    If value = False Then
                        SetColumnValue(Columns.ModifiedOn, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Holds whatever string the caller assigns. Insert and Update set it from their
        ''' varModifiedBy argument.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                ' ModifiedBy also has no HasValue companion and no substitute value for NULL.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Column index 28, after the audit columns. Apart from its position, it behaves as
        ''' AlteracoesObrigF does.
        ''' </summary>
        <XmlAttribute("AlteracoesObrigFAnosAnteriores")> _
        Public Property AlteracoesObrigFAnosAnteriores() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesObrigFAnosAnteriores)
                  ' NULL reads as 0.0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  SetColumnValue(Columns.AlteracoesObrigFAnosAnteriores, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property AlteracoesObrigFAnosAnterioresHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesObrigFAnosAnteriores).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesObrigFAnosAnteriores)

                    ' False stores NULL; True fills 0 only into NULL.
                    If value = False Then
                        SetColumnValue(Columns.AlteracoesObrigFAnosAnteriores, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.AlteracoesObrigFAnosAnteriores, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 29, the Facult counterpart of the property above.
        ''' </summary>
        <XmlAttribute("AlteracoesFacultFAnosAnteriores")> _
        Public Property AlteracoesFacultFAnosAnteriores() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesFacultFAnosAnteriores)
                  ' NULL reads as 0.0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  SetColumnValue(Columns.AlteracoesFacultFAnosAnteriores, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property AlteracoesFacultFAnosAnterioresHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesFacultFAnosAnteriores).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesFacultFAnosAnteriores)

                    ' False stores NULL; True keeps an existing value.
                    If value = False Then
                        SetColumnValue(Columns.AlteracoesFacultFAnosAnteriores, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.AlteracoesFacultFAnosAnteriores, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 30, the N counterpart of AlteracoesObrigFAnosAnteriores.
        ''' </summary>
        <XmlAttribute("AlteracoesObrigNAnosAnteriores")> _
        Public Property AlteracoesObrigNAnosAnteriores() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesObrigNAnosAnteriores)
                  ' NULL reads as 0.0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  SetColumnValue(Columns.AlteracoesObrigNAnosAnteriores, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property AlteracoesObrigNAnosAnterioresHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesObrigNAnosAnteriores).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesObrigNAnosAnteriores)

                    ' False stores NULL; True fills 0 only into NULL.
                    If value = False Then
                        SetColumnValue(Columns.AlteracoesObrigNAnosAnteriores, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.AlteracoesObrigNAnosAnteriores, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 31, the last of the AnosAnteriores columns.
        ''' </summary>
        <XmlAttribute("AlteracoesFacultNAnosAnteriores")> _
        Public Property AlteracoesFacultNAnosAnteriores() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesFacultNAnosAnteriores)
                  ' NULL reads as 0.0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  SetColumnValue(Columns.AlteracoesFacultNAnosAnteriores, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property AlteracoesFacultNAnosAnterioresHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesFacultNAnosAnteriores).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AlteracoesFacultNAnosAnteriores)

                    ' False stores NULL; True keeps an existing value.
                    If value = False Then
                        SetColumnValue(Columns.AlteracoesFacultNAnosAnteriores, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.AlteracoesFacultNAnosAnteriores, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 32, the Ferias half of the OutrosRendimentos pair.
        ''' </summary>
        <XmlAttribute("OutrosRendimentosFerias")> _
        Public Property OutrosRendimentosFerias() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.OutrosRendimentosFerias)
                  ' NULL reads as 0.0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  SetColumnValue(Columns.OutrosRendimentosFerias, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property OutrosRendimentosFeriasHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.OutrosRendimentosFerias).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.OutrosRendimentosFerias)

                    ' False stores NULL; True fills 0 only into NULL.
                    If value = False Then
                        SetColumnValue(Columns.OutrosRendimentosFerias, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.OutrosRendimentosFerias, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 33, the Natal half of the same pair.
        ''' </summary>
        <XmlAttribute("OutrosRendimentosNatal")> _
        Public Property OutrosRendimentosNatal() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.OutrosRendimentosNatal)
                  ' NULL reads as 0.0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  SetColumnValue(Columns.OutrosRendimentosNatal, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property OutrosRendimentosNatalHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.OutrosRendimentosNatal).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.OutrosRendimentosNatal)

                    ' False stores NULL; True keeps an existing value.
                    If value = False Then
                        SetColumnValue(Columns.OutrosRendimentosNatal, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.OutrosRendimentosNatal, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 34, the Ferias half of the VencimentoBase pair.
        ''' </summary>
        <XmlAttribute("VencimentoBaseFerias")> _
        Public Property VencimentoBaseFerias() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoBaseFerias)
                  ' NULL reads as 0.0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  SetColumnValue(Columns.VencimentoBaseFerias, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property VencimentoBaseFeriasHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoBaseFerias).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoBaseFerias)

                    ' False stores NULL; True fills 0 only into NULL.
                    If value = False Then
                        SetColumnValue(Columns.VencimentoBaseFerias, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.VencimentoBaseFerias, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 35, the Natal half of that pair.
        ''' </summary>
        <XmlAttribute("VencimentoBaseNatal")> _
        Public Property VencimentoBaseNatal() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoBaseNatal)
                  ' NULL reads as 0.0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  SetColumnValue(Columns.VencimentoBaseNatal, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property VencimentoBaseNatalHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoBaseNatal).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.VencimentoBaseNatal)

                    ' False stores NULL; True keeps an existing value.
                    If value = False Then
                        SetColumnValue(Columns.VencimentoBaseNatal, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.VencimentoBaseNatal, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' The only day count exposed as Double. DiasF, DiasN and the other Dias properties are
        ''' Integer.
        ''' </summary>
        <XmlAttribute("NumDiasTrabalhoNatal")> _
        Public Property NumDiasTrabalhoNatal() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumDiasTrabalhoNatal)
                  ' NULL reads as 0.0. Fractional day counts come back unchanged, since the column
                  ' is Double.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  SetColumnValue(Columns.NumDiasTrabalhoNatal, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property NumDiasTrabalhoNatalHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.NumDiasTrabalhoNatal).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumDiasTrabalhoNatal)

                    ' False stores NULL; True fills 0 only into NULL.
                    If value = False Then
                        SetColumnValue(Columns.NumDiasTrabalhoNatal, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.NumDiasTrabalhoNatal, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 37. Kept in a column separate from VencimentoBaseFerias at index 34;
        ''' nothing here links the two.
        ''' </summary>
        <XmlAttribute("ValorVencBaseFerias")> _
        Public Property ValorVencBaseFerias() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorVencBaseFerias)
                  ' NULL reads as 0.0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  SetColumnValue(Columns.ValorVencBaseFerias, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property ValorVencBaseFeriasHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorVencBaseFerias).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorVencBaseFerias)

                    ' False stores NULL; True keeps an existing value.
                    If value = False Then
                        SetColumnValue(Columns.ValorVencBaseFerias, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.ValorVencBaseFerias, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 38, the Natal half of the ValorVencBase pair.
        ''' </summary>
        <XmlAttribute("ValorVencBaseNatal")> _
        Public Property ValorVencBaseNatal() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorVencBaseNatal)
                  ' NULL reads as 0.0.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  SetColumnValue(Columns.ValorVencBaseNatal, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property ValorVencBaseNatalHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorVencBaseNatal).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorVencBaseNatal)

                    ' False stores NULL; True fills 0 only into NULL.
                    If value = False Then
                        SetColumnValue(Columns.ValorVencBaseNatal, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.ValorVencBaseNatal, 0)
                        End If
                    End If
                End Set
            End Property

        ''' <summary>
        ''' Column index 39, the last column, with no Natal partner.
        ''' </summary>
        <XmlAttribute("ValorFeriasJaPagas")> _
        Public Property ValorFeriasJaPagas() As Double
            Get
                  Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFeriasJaPagas)
                  ' NULL reads as 0.0, so an unrecorded payment and a recorded zero look the same
                  ' here.
                  Return If(val.HasValue, val.Value, 0)
            End Get
            Set(value As Double)
                  ' Stored as given. Nothing here compares it with the other Ferias amounts.
                  SetColumnValue(Columns.ValorFeriasJaPagas, value)
            End Set
        End Property

            <XmlIgnore()> _
            Public Property ValorFeriasJaPagasHasValue() As Boolean
                Get
                    Return GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFeriasJaPagas).HasValue
                End Get
                Set(value As Boolean)
                    Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFeriasJaPagas)

                    ' False stores NULL; True keeps an existing value.
                    If value = False Then
                        SetColumnValue(Columns.ValorFeriasJaPagas, Nothing)
                    Else
                        If value And Not val.HasValue Then
                            SetColumnValue(Columns.ValorFeriasJaPagas, 0)
                        End If
                    End If
                End Set
            End Property

#End Region

#Region "Update/Insert ActiveRecord Methods"
        '''<summary>
        ''' Inserts a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Insert(varFk_Vencimento As Integer, varDuoDecimosF As Integer, varDiasF As Integer, varTotalF As Double, varAlteracoesObrigF As Double, varAlteracoesFacultF As Double, varDuoDecimosRF As Integer, varDiasRF As Integer, varTotalRF As Double, varDuoDecimosRAnteriorF As Integer, varDiasRAnteriorF As Integer, varTotalRAnteriorF As Double, varDuoDecimosN As Integer, varDiasN As Integer, varTotalN As Double, varAlteracoesObrigN As Double, varAlteracoesFacultN As Double, varDuoDecimosRN As Integer, varDiasRN As Integer, varTotalRN As Double, varDuoDecimosRAnteriorN As Integer, varDiasRAnteriorN As Integer, varTotalRAnteriorN As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varAlteracoesObrigFAnosAnteriores As Double, varAlteracoesFacultFAnosAnteriores As Double, varAlteracoesObrigNAnosAnteriores As Double, varAlteracoesFacultNAnosAnteriores As Double, varOutrosRendimentosFerias As Double, varOutrosRendimentosNatal As Double, varVencimentoBaseFerias As Double, varVencimentoBaseNatal As Double, varNumDiasTrabalhoNatal As Double, varValorVencBaseFerias As Double, varValorVencBaseNatal As Double, varValorFeriasJaPagas As Double)
            ' The parameterless constructor loads the schema, applies defaults and marks the
            ' record new. Every column is then assigned from the arguments, so the defaults are
            ' overwritten and no numeric or date column is left NULL. Fk_Vencimento passed as 0 is
            ' stored as 0, not NULL.
            Dim item As New VencimentosSubFeriasNatal()

            ' The key is never assigned in Insert because the column is auto-increment and the
            ' database supplies it.
            item.Fk_Vencimento = varFk_Vencimento

            ' Assignments run in schema order: the F group here, then the N group, the audit
            ' columns and the columns from index 28 on. This makes a missing assignment easy to
            ' spot when comparing with GetTableSchema.
            item.DuoDecimosF = varDuoDecimosF

            item.DiasF = varDiasF

            ' Each value setter stores a non-null value, so even an argument of 0 here leaves
            ' TotalFHasValue True.
            item.TotalF = varTotalF

            item.AlteracoesObrigF = varAlteracoesObrigF

            item.AlteracoesFacultF = varAlteracoesFacultF

            ' The R triple, indexes 7 to 9.
            item.DuoDecimosRF = varDuoDecimosRF

            item.DiasRF = varDiasRF

            item.TotalRF = varTotalRF

            ' The RAnterior triple, indexes 10 to 12, the end of the F group.
            item.DuoDecimosRAnteriorF = varDuoDecimosRAnteriorF

            item.DiasRAnteriorF = varDiasRAnteriorF

            item.TotalRAnteriorF = varTotalRAnteriorF

            ' The N group mirrors the F assignments above, argument for argument.
            item.DuoDecimosN = varDuoDecimosN

            item.DiasN = varDiasN

            item.TotalN = varTotalN

            item.AlteracoesObrigN = varAlteracoesObrigN

            item.AlteracoesFacultN = varAlteracoesFacultN

            item.DuoDecimosRN = varDuoDecimosRN

            item.DiasRN = varDiasRN

            item.TotalRN = varTotalRN

            item.DuoDecimosRAnteriorN = varDuoDecimosRAnteriorN

            item.DiasRAnteriorN = varDiasRAnteriorN

            ' Last N assignment. The audit values come next.
            item.TotalRAnteriorN = varTotalRAnteriorN

            ' The caller supplies CreatedOn, CreatedBy, ModifiedOn and ModifiedBy as well as the
            ' user name given to Save below. Both end up feeding the same audit columns.
            item.CreatedOn = varCreatedOn

            ' CreatedBy has no fallback, so a Nothing argument reaches SetColumnValue unchanged. A
            ' Nothing passed for any other argument arrives as that type's default, such as 0 or
            ' DateTime.MinValue.
            item.CreatedBy = varCreatedBy

            ' ModifiedOn comes from its own argument, so a new row can carry a ModifiedOn
            ' different from its CreatedOn.
            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Columns from index 28 onward, in schema order.
            item.AlteracoesObrigFAnosAnteriores = varAlteracoesObrigFAnosAnteriores

            item.AlteracoesFacultFAnosAnteriores = varAlteracoesFacultFAnosAnteriores

            item.AlteracoesObrigNAnosAnteriores = varAlteracoesObrigNAnosAnteriores

            item.AlteracoesFacultNAnosAnteriores = varAlteracoesFacultNAnosAnteriores

            item.OutrosRendimentosFerias = varOutrosRendimentosFerias

            item.OutrosRendimentosNatal = varOutrosRendimentosNatal

            item.VencimentoBaseFerias = varVencimentoBaseFerias

            item.VencimentoBaseNatal = varVencimentoBaseNatal

            ' NumDiasTrabalhoNatal takes a Double argument, the only day count that can carry a
            ' fraction.
            item.NumDiasTrabalhoNatal = varNumDiasTrabalhoNatal

            item.ValorVencBaseFerias = varValorVencBaseFerias

            item.ValorVencBaseNatal = varValorVencBaseNatal

            ' Last column assignment. Every column except the key is now set.
            item.ValorFeriasJaPagas = varValorFeriasJaPagas

            ' Inside a web request the user name comes from the request's principal; outside one,
            ' such as a batch or service thread, it comes from the thread principal. That name is
            ' passed to Save, which records who created or changed the row.
            If System.Web.HttpContext.Current IsNot Nothing Then
                ' Because the constructor marked the record new, this Save inserts.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Same Save overload as the request branch. Only the source of the user name
                ' differs.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


        '''<summary>
        ''' Updates a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Update(varPk_VencimentoSubFeriasNatal As Integer, varFk_Vencimento As Integer, varDuoDecimosF As Integer, varDiasF As Integer, varTotalF As Double, varAlteracoesObrigF As Double, varAlteracoesFacultF As Double, varDuoDecimosRF As Integer, varDiasRF As Integer, varTotalRF As Double, varDuoDecimosRAnteriorF As Integer, varDiasRAnteriorF As Integer, varTotalRAnteriorF As Double, varDuoDecimosN As Integer, varDiasN As Integer, varTotalN As Double, varAlteracoesObrigN As Double, varAlteracoesFacultN As Double, varDuoDecimosRN As Integer, varDiasRN As Integer, varTotalRN As Double, varDuoDecimosRAnteriorN As Integer, varDiasRAnteriorN As Integer, varTotalRAnteriorN As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varAlteracoesObrigFAnosAnteriores As Double, varAlteracoesFacultFAnosAnteriores As Double, varAlteracoesObrigNAnosAnteriores As Double, varAlteracoesFacultNAnosAnteriores As Double, varOutrosRendimentosFerias As Double, varOutrosRendimentosNatal As Double, varVencimentoBaseFerias As Double, varVencimentoBaseNatal As Double, varNumDiasTrabalhoNatal As Double, varValorVencBaseFerias As Double, varValorVencBaseNatal As Double, varValorFeriasJaPagas As Double)
            ' Update does not read the row first. It builds an unloaded record and writes every
            ' column from the arguments. A column the caller passes as 0 or Nothing replaces what
            ' is stored, and no numeric or date column can stay NULL, because each value setter
            ' stores a non-null value.
            Dim item As New VencimentosSubFeriasNatal()

            ' The key is set from the argument because it identifies the row to update. Leave this
            ' assignment in place, along with the IsNew change below.
            item.Pk_VencimentoSubFeriasNatal = varPk_VencimentoSubFeriasNatal

            ' The column assignments follow the same order as in Insert, so the two methods can be
            ' compared line by line.
            item.Fk_Vencimento = varFk_Vencimento

            item.DuoDecimosF = varDuoDecimosF

            item.DiasF = varDiasF

            item.TotalF = varTotalF

            item.AlteracoesObrigF = varAlteracoesObrigF

            item.AlteracoesFacultF = varAlteracoesFacultF

            item.DuoDecimosRF = varDuoDecimosRF

            item.DiasRF = varDiasRF

            item.TotalRF = varTotalRF

            item.DuoDecimosRAnteriorF = varDuoDecimosRAnteriorF

            item.DiasRAnteriorF = varDiasRAnteriorF

            item.TotalRAnteriorF = varTotalRAnteriorF

            ' The N group, mirroring the F assignments above.
            item.DuoDecimosN = varDuoDecimosN

            item.DiasN = varDiasN

            item.TotalN = varTotalN

            item.AlteracoesObrigN = varAlteracoesObrigN

            item.AlteracoesFacultN = varAlteracoesFacultN

            item.DuoDecimosRN = varDuoDecimosRN

            item.DiasRN = varDiasRN

            item.TotalRN = varTotalRN

            item.DuoDecimosRAnteriorN = varDuoDecimosRAnteriorN

            item.DiasRAnteriorN = varDiasRAnteriorN

            item.TotalRAnteriorN = varTotalRAnteriorN

            ' The creation stamp is overwritten from the arguments on every update, so callers
            ' pass the originally stored values if they must not change.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            ' ModifiedOn is taken from the argument. Update does not stamp the current time
            ' itself.
            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Indexes 28 onward, as in Insert.
            item.AlteracoesObrigFAnosAnteriores = varAlteracoesObrigFAnosAnteriores

            item.AlteracoesFacultFAnosAnteriores = varAlteracoesFacultFAnosAnteriores

            item.AlteracoesObrigNAnosAnteriores = varAlteracoesObrigNAnosAnteriores

            item.AlteracoesFacultNAnosAnteriores = varAlteracoesFacultNAnosAnteriores

            item.OutrosRendimentosFerias = varOutrosRendimentosFerias

            item.OutrosRendimentosNatal = varOutrosRendimentosNatal

            item.VencimentoBaseFerias = varVencimentoBaseFerias

            item.VencimentoBaseNatal = varVencimentoBaseNatal

            item.NumDiasTrabalhoNatal = varNumDiasTrabalhoNatal

            item.ValorVencBaseFerias = varValorVencBaseFerias

            item.ValorVencBaseNatal = varValorVencBaseNatal

            ' Last assignment before the new flag is cleared. Every column, including the key, is
            ' now set.
            item.ValorFeriasJaPagas = varValorFeriasJaPagas

            ' The parameterless constructor above called MarkNew, so without clearing IsNew here
            ' Save would insert a second row, with a new auto-increment key, instead of updating
            ' the row whose key was just assigned.
            item.IsNew = False
            ' Same choice of user name as in Insert, so a row changed from a request and one
            ' changed from a background thread are attributed to different identities.
            If System.Web.HttpContext.Current IsNot Nothing Then
                ' With IsNew cleared, this Save updates the row whose key was assigned above.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Background branch, identical in form to the one in Insert.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Columns Struct"
        Public Shared ReadOnly Property Pk_VencimentoSubFeriasNatalColumn() As TableSchema.TableColumn
            Get
                ' Every column accessor looks up its column by position. Each number must match
                ' the order of the Columns.Add calls in GetTableSchema: index 0 is the key because
                ' it is added first. Adding a column anywhere but after ValorFeriasJaPagas shifts
                ' every index that follows.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is FK_Vencimento, the second column added.
                Return Schema.Columns(1)
            End Get
        End Property

        ''' <summary>
        ''' Index 2 is DuoDecimosF, the third Add. The returned TableColumn carries the column's
        ''' name, type and nullability, not a row value; Columns.DuoDecimosF holds only the name
        ''' string.
        ''' </summary>
        Public Shared ReadOnly Property DuoDecimosFColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        ''' <summary>
        ''' Index 3 is DiasF, Int32.
        ''' </summary>
        Public Shared ReadOnly Property DiasFColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property TotalFColumn() As TableSchema.TableColumn
            Get
                ' Index 4 is TotalF, the fifth column added.
                Return Schema.Columns(4)
            End Get
        End Property

        ''' <summary>
        ''' Index 5 is AlteracoesObrigF, Double.
        ''' </summary>
        Public Shared ReadOnly Property AlteracoesObrigFColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        ''' <summary>
        ''' Index 6 is AlteracoesFacultF, Double.
        ''' </summary>
        Public Shared ReadOnly Property AlteracoesFacultFColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        ''' <summary>
        ''' Index 7 is DuoDecimosRF, the start of the R triple.
        ''' </summary>
        Public Shared ReadOnly Property DuoDecimosRFColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        ''' <summary>
        ''' Index 8 is DiasRF.
        ''' </summary>
        Public Shared ReadOnly Property DiasRFColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        ''' <summary>
        ''' Index 9 is TotalRF.
        ''' </summary>
        Public Shared ReadOnly Property TotalRFColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        ''' <summary>
        ''' Index 10 is DuoDecimosRAnteriorF, the start of the RAnterior triple.
        ''' </summary>
        Public Shared ReadOnly Property DuoDecimosRAnteriorFColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        ''' <summary>
        ''' Index 11 is DiasRAnteriorF.
        ''' </summary>
        Public Shared ReadOnly Property DiasRAnteriorFColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        ''' <summary>
        ''' Index 12 is TotalRAnteriorF, the last column of the F group.
        ''' </summary>
        Public Shared ReadOnly Property TotalRAnteriorFColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property DuoDecimosNColumn() As TableSchema.TableColumn
            Get
                ' Index 13 begins the N group, matching the fourteenth Add.
                Return Schema.Columns(13)
            End Get
        End Property

        ''' <summary>
        ''' Index 14 is DiasN.
        ''' </summary>
        Public Shared ReadOnly Property DiasNColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        ''' <summary>
        ''' Index 15 is TotalN.
        ''' </summary>
        Public Shared ReadOnly Property TotalNColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        ''' <summary>
        ''' Index 16 is AlteracoesObrigN.
        ''' </summary>
        Public Shared ReadOnly Property AlteracoesObrigNColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        ''' <summary>
        ''' Index 17 is AlteracoesFacultN.
        ''' </summary>
        Public Shared ReadOnly Property AlteracoesFacultNColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        ''' <summary>
        ''' Index 18 is DuoDecimosRN.
        ''' </summary>
        Public Shared ReadOnly Property DuoDecimosRNColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        ''' <summary>
        ''' Index 19 is DiasRN.
        ''' </summary>
        Public Shared ReadOnly Property DiasRNColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property

        ''' <summary>
        ''' Index 20 is TotalRN.
        ''' </summary>
        Public Shared ReadOnly Property TotalRNColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property

        ''' <summary>
        ''' Index 21 is DuoDecimosRAnteriorN.
        ''' </summary>
        Public Shared ReadOnly Property DuoDecimosRAnteriorNColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property

        ''' <summary>
        ''' Index 22 is DiasRAnteriorN.
        ''' </summary>
        Public Shared ReadOnly Property DiasRAnteriorNColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(22)
            End Get
        End Property

        ''' <summary>
        ''' Index 23 is TotalRAnteriorN, the last column of the N group.
        ''' </summary>
        Public Shared ReadOnly Property TotalRAnteriorNColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(23)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 24 is CreatedOn; the audit columns occupy 24 to 27.
                Return Schema.Columns(24)
            End Get
        End Property

        ''' <summary>
        ''' Index 25 is CreatedBy, the AnsiString column with MaxLength 255.
        ''' </summary>
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(25)
            End Get
        End Property

        ''' <summary>
        ''' Index 26 is ModifiedOn.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(26)
            End Get
        End Property

        ''' <summary>
        ''' Index 27 is ModifiedBy, the last audit column.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(27)
            End Get
        End Property

        Public Shared ReadOnly Property AlteracoesObrigFAnosAnterioresColumn() As TableSchema.TableColumn
            Get
                ' Index 28 follows the audit columns, matching the order in GetTableSchema.
                Return Schema.Columns(28)
            End Get
        End Property

        ''' <summary>
        ''' Index 29 is AlteracoesFacultFAnosAnteriores.
        ''' </summary>
        Public Shared ReadOnly Property AlteracoesFacultFAnosAnterioresColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(29)
            End Get
        End Property

        ''' <summary>
        ''' Index 30 is AlteracoesObrigNAnosAnteriores.
        ''' </summary>
        Public Shared ReadOnly Property AlteracoesObrigNAnosAnterioresColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(30)
            End Get
        End Property

        ''' <summary>
        ''' Index 31 is AlteracoesFacultNAnosAnteriores.
        ''' </summary>
        Public Shared ReadOnly Property AlteracoesFacultNAnosAnterioresColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(31)
            End Get
        End Property

        ''' <summary>
        ''' Index 32 is OutrosRendimentosFerias.
        ''' </summary>
        Public Shared ReadOnly Property OutrosRendimentosFeriasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(32)
            End Get
        End Property

        ''' <summary>
        ''' Index 33 is OutrosRendimentosNatal.
        ''' </summary>
        Public Shared ReadOnly Property OutrosRendimentosNatalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(33)
            End Get
        End Property

        ''' <summary>
        ''' Index 34 is VencimentoBaseFerias.
        ''' </summary>
        Public Shared ReadOnly Property VencimentoBaseFeriasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(34)
            End Get
        End Property

        ''' <summary>
        ''' Index 35 is VencimentoBaseNatal.
        ''' </summary>
        Public Shared ReadOnly Property VencimentoBaseNatalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(35)
            End Get
        End Property

        ''' <summary>
        ''' Index 36 is NumDiasTrabalhoNatal, the Double day count.
        ''' </summary>
        Public Shared ReadOnly Property NumDiasTrabalhoNatalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(36)
            End Get
        End Property

        ''' <summary>
        ''' Index 37 is ValorVencBaseFerias.
        ''' </summary>
        Public Shared ReadOnly Property ValorVencBaseFeriasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(37)
            End Get
        End Property

        ''' <summary>
        ''' Index 38 is ValorVencBaseNatal.
        ''' </summary>
        Public Shared ReadOnly Property ValorVencBaseNatalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(38)
            End Get
        End Property

        Public Shared ReadOnly Property ValorFeriasJaPagasColumn() As TableSchema.TableColumn
            Get
                ' Index 39 is the last column; Schema.Columns(40) does not exist.
                Return Schema.Columns(39)
            End Get
        End Property

        ''' <summary>
        ''' Only Shared string names live here. Code refers to them as Columns.TotalF, without
        ''' creating a Columns value.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, and the Shared
            ''' column names do not count. Nothing reads this field, but removing it stops the
            ''' structure compiling.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' These strings are the keys GetColumnValue and SetColumnValue use, so each must equal
            ''' the ColumnName given in GetTableSchema, including case ("PK_", "FK_").
            ''' </summary>
            Public Shared Pk_VencimentoSubFeriasNatal As String = "PK_VencimentoSubFeriasNatal"
            ''' <summary>
            ''' Upper-case FK_ as in the schema, while this field is spelled Fk_ to match the
            ''' property.
            ''' </summary>
            Public Shared Fk_Vencimento As String = "FK_Vencimento"
            Public Shared DuoDecimosF As String = "DuoDecimosF"
            Public Shared DiasF As String = "DiasF"
            Public Shared TotalF As String = "TotalF"
            Public Shared AlteracoesObrigF As String = "AlteracoesObrigF"
            Public Shared AlteracoesFacultF As String = "AlteracoesFacultF"
            Public Shared DuoDecimosRF As String = "DuoDecimosRF"
            Public Shared DiasRF As String = "DiasRF"
            Public Shared TotalRF As String = "TotalRF"
            Public Shared DuoDecimosRAnteriorF As String = "DuoDecimosRAnteriorF"
            Public Shared DiasRAnteriorF As String = "DiasRAnteriorF"
            Public Shared TotalRAnteriorF As String = "TotalRAnteriorF"
            ''' <summary>
            ''' The N group's names start here: the same eleven as the F group, with N in place of
            ''' F.
            ''' </summary>
            Public Shared DuoDecimosN As String = "DuoDecimosN"
            Public Shared DiasN As String = "DiasN"
            Public Shared TotalN As String = "TotalN"
            Public Shared AlteracoesObrigN As String = "AlteracoesObrigN"
            Public Shared AlteracoesFacultN As String = "AlteracoesFacultN"
            Public Shared DuoDecimosRN As String = "DuoDecimosRN"
            Public Shared DiasRN As String = "DiasRN"
            Public Shared TotalRN As String = "TotalRN"
            Public Shared DuoDecimosRAnteriorN As String = "DuoDecimosRAnteriorN"
            Public Shared DiasRAnteriorN As String = "DiasRAnteriorN"
            Public Shared TotalRAnteriorN As String = "TotalRAnteriorN"
            ''' <summary>
            ''' The four audit column names follow here and must stay in step with the names used
            ''' when the schema is built.
            ''' </summary>
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            ''' <summary>
            ''' Names for the columns from index 28 onward.
            ''' </summary>
            Public Shared AlteracoesObrigFAnosAnteriores As String = "AlteracoesObrigFAnosAnteriores"
            Public Shared AlteracoesFacultFAnosAnteriores As String = "AlteracoesFacultFAnosAnteriores"
            Public Shared AlteracoesObrigNAnosAnteriores As String = "AlteracoesObrigNAnosAnteriores"
            Public Shared AlteracoesFacultNAnosAnteriores As String = "AlteracoesFacultNAnosAnteriores"
            Public Shared OutrosRendimentosFerias As String = "OutrosRendimentosFerias"
            Public Shared OutrosRendimentosNatal As String = "OutrosRendimentosNatal"
            Public Shared VencimentoBaseFerias As String = "VencimentoBaseFerias"
            Public Shared VencimentoBaseNatal As String = "VencimentoBaseNatal"
            Public Shared NumDiasTrabalhoNatal As String = "NumDiasTrabalhoNatal"
            Public Shared ValorVencBaseFerias As String = "ValorVencBaseFerias"
            Public Shared ValorVencBaseNatal As String = "ValorVencBaseNatal"
            ''' <summary>
            ''' Last name, matching the column at index 39.
            ''' </summary>
            Public Shared ValorFeriasJaPagas As String = "ValorFeriasJaPagas"
        End Structure

#End Region

    End Class

End Namespace
