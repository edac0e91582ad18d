Option Strict On
Option Explicit On

Imports System
Imports SubSonic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL

	''' <summary>
	''' This is an ActiveRecord class which wraps the VencimentosDoenca table.
	''' </summary>
    <Serializable()> _
	Partial Public Class VencimentosDoenca
        Inherits ActiveRecord(Of VencimentosDoenca)
		#Region ".ctors and Default Settings"

		''' <summary>
		''' The schema must exist before defaults are set and the object is marked new, because both
		''' steps work from the column list that SetSQLProps builds.
		''' </summary>
		Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            ' Marking the object new comes last, so it counts as unsaved and Save inserts a row
            ' unless IsNew is set to False later, as Update does. XmlSerializer also builds
            ' objects through this parameterless constructor, so a deserialized record is marked
            ' new in the same way.
            MarkNew()
        End Sub

		''' <summary>
		''' With useDatabaseDefaults False, neither SetDefaults nor ForceDefaults runs, so the
		''' object starts with no defaults applied. With True, ForceDefaults applies the defaults
		''' instead of SetDefaults.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
				ForceDefaults()
			End If
			' MarkNew runs whether or not the If branch ran, so both settings of
			' useDatabaseDefaults give an unsaved object. Only the column values the object starts
			' with differ between the two paths.
			MarkNew()
		End Sub

        ''' <summary>
        ''' Keeps default handling in one place for the constructors that use it. The
        ''' useDatabaseDefaults constructor is the only one that skips it.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

		''' <summary>
		''' Loads the row whose primary key equals keyID. Unlike the parameterless constructor and
		''' the useDatabaseDefaults constructor, it does not call MarkNew.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            ' keyID is typed Object, so an Integer, a boxed value or a string all compile here. It
            ' is handed to LoadByKey unchanged, and the primary key it targets is
            ' PK_VencimentoDoenca, the only column the schema declares with IsPrimaryKey set.
            LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads by an arbitrary column. Pass a name from the Columns structure so the spelling
		''' matches the database column.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            ' columnValue is an Object and is not checked here, so the caller decides what value
            ' type reaches LoadByParam. For an Int32 column such as Dias, pass an Integer rather
            ' than, for example, a Double or a string.
            LoadByParam(columnName,columnValue)
		End Sub

        ''' <summary>
        ''' Shared, so static members can prepare the schema as well as the constructors can.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            ' Protected and Shared, so code in this class or a derived one can start the build
            ' without an instance. Outside code starts it only through Schema, CreateQuery, a
            ' typed column accessor or a constructor.
            GetTableSchema()
        End Sub

		#End Region

        #Region "Schema and Query Accessor"

        ''' <summary>
        ''' BaseSchema is read from this Shared property, so there is one table definition for the
        ''' whole type. Every instance, every query from CreateQuery and every typed column accessor
        ''' work on that same object.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' The definition is built on first use, so shared members such as CreateQuery and
                ' the typed column accessors work even when no instance has been constructed.
                If BaseSchema Is Nothing Then
                    ' After the first build BaseSchema is no longer Nothing, so later reads skip
                    ' even the SetSQLProps call. Only the first access pays for creating the 40
                    ' column objects in GetTableSchema.
                    SetSQLProps()
                End If
                ' The property returns the shared definition itself each time. A change made to
                ' one of its columns through this property is therefore seen by every other user
                ' of the class.
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()
            ' The table definition is built once and then reused. Every constructor and the Schema
            ' property lead here, and later calls skip the build once IsSchemaInitialized reports
            ' true.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tableDef As TableSchema.Table = New TableSchema.Table("VencimentosDoenca", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                ' The collection starts empty. Each column below is created against tableDef and
                ' then added explicitly, and that Add is what gives it its position.
                tableDef.Columns = New TableSchema.TableColumnCollection()
                ' The schema name is set next to the table name given above, so the definition
                ' describes dbo.VencimentosDoenca for the provider it is registered with at the
                ' end of this method.
                tableDef.SchemaName = "dbo"
                'columns

                Dim colvarPk_VencimentoDoenca As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                ' The database name keeps the upper-case PK_ prefix. The property and the Columns
                ' constant use Pk_ as their identifiers, but they still map to this spelling.
                colvarPk_VencimentoDoenca.ColumnName = "PK_VencimentoDoenca"
                ' Int32 here matches the Integer type of the Pk_VencimentoDoenca property. Its
                ' getter reads the value with GetColumnValue(Of Integer), with no nullable wrapper
                ' and no substitution.
                colvarPk_VencimentoDoenca.DataType = DbType.[Int32]
                colvarPk_VencimentoDoenca.MaxLength = 0
                ' The database generates the key on insert, which is why Insert never assigns
                ' Pk_VencimentoDoenca.
                colvarPk_VencimentoDoenca.AutoIncrement = True
                ' This is the only column declared non-nullable. Every other column below accepts
                ' NULL.
                colvarPk_VencimentoDoenca.IsNullable = False
                ' The keyID constructor's LoadByKey call and the row that Update targets through
                ' Pk_VencimentoDoenca both rely on this being the only column marked as primary
                ' key.
                colvarPk_VencimentoDoenca.IsPrimaryKey = True
                colvarPk_VencimentoDoenca.IsForeignKey = False
                colvarPk_VencimentoDoenca.IsReadOnly = False

                ' The order of these Add calls fixes each column's position in Schema.Columns, and
                ' the typed column accessors read those positions by number: PK_VencimentoDoenca
                ' is 0 and TosybeNiaativoCorrente is 39. Reordering or inserting here means
                ' renumbering every accessor after the change.
                tableDef.Columns.Add(colvarPk_VencimentoDoenca)

                ' FK_Vencimento is the second Add, so it sits at index 1, which
                ' Fk_VencimentoColumn reads. Its Int32 type matches the Integer Fk_Vencimento
                ' property and the first Insert argument.
                Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarFk_Vencimento.ColumnName = "FK_Vencimento"
                colvarFk_Vencimento.DataType = DbType.[Int32]
                colvarFk_Vencimento.MaxLength = 0
                colvarFk_Vencimento.AutoIncrement = False
                ' Because the column is nullable, the Fk_Vencimento property reads it through
                ' Integer? and has an Fk_VencimentoHasValue companion. The non-nullable key column
                ' has neither.
                colvarFk_Vencimento.IsNullable = True
                colvarFk_Vencimento.IsPrimaryKey = False
                ' Declared here as a plain nullable integer. Nothing in this definition links
                ' FK_Vencimento to another table.
                colvarFk_Vencimento.IsForeignKey = False
                colvarFk_Vencimento.IsReadOnly = False

                tableDef.Columns.Add(colvarFk_Vencimento)

                ' Meses opens the first group at index 2. That group runs through RecupVencTotal
                ' at index 12, eleven columns in all, and the R columns later repeat those eleven
                ' in the same order.
                Dim colvarMeses As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarMeses.ColumnName = "Meses"
                colvarMeses.DataType = DbType.[Int32]
                colvarMeses.MaxLength = 0
                colvarMeses.AutoIncrement = False
                colvarMeses.IsNullable = True
                colvarMeses.IsPrimaryKey = False
                colvarMeses.IsForeignKey = False
                colvarMeses.IsReadOnly = False

                tableDef.Columns.Add(colvarMeses)

                ' Dias is index 3 and Tempos is index 4. Both are Int32, so their properties
                ' return Integer and cannot hold fractions, unlike the Double Total at index 5.
                Dim colvarDias As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarDias.ColumnName = "Dias"
                colvarDias.DataType = DbType.[Int32]
                colvarDias.MaxLength = 0
                colvarDias.AutoIncrement = False
                colvarDias.IsNullable = True
                colvarDias.IsPrimaryKey = False
                colvarDias.IsForeignKey = False
                colvarDias.IsReadOnly = False

                tableDef.Columns.Add(colvarDias)

                Dim colvarTempos As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarTempos.ColumnName = "Tempos"
                colvarTempos.DataType = DbType.[Int32]
                colvarTempos.MaxLength = 0
                colvarTempos.AutoIncrement = False
                colvarTempos.IsNullable = True
                colvarTempos.IsPrimaryKey = False
                colvarTempos.IsForeignKey = False
                colvarTempos.IsReadOnly = False

                tableDef.Columns.Add(colvarTempos)

                Dim colvarTotal As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarTotal.ColumnName = "Total"
                ' Total is a Double, while Meses, Dias and Tempos are Int32. The getters map NULL
                ' to 0 for both types.
                colvarTotal.DataType = DbType.[Double]
                colvarTotal.MaxLength = 0
                colvarTotal.AutoIncrement = False
                colvarTotal.IsNullable = True
                colvarTotal.IsPrimaryKey = False
                colvarTotal.IsForeignKey = False
                colvarTotal.IsReadOnly = False

                tableDef.Columns.Add(colvarTotal)

                ' PerdaVencDias, PerdaVencTempos and PerdaVencTotal take indexes 6 to 8. They
                ' follow the same Int32, Int32, Double pattern as Dias, Tempos and Total at 3 to
                ' 5, but have no months column in front.
                Dim colvarPerdaVencDias As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarPerdaVencDias.ColumnName = "PerdaVencDias"
                colvarPerdaVencDias.DataType = DbType.[Int32]
                colvarPerdaVencDias.MaxLength = 0
                colvarPerdaVencDias.AutoIncrement = False
                colvarPerdaVencDias.IsNullable = True
                colvarPerdaVencDias.IsPrimaryKey = False
                colvarPerdaVencDias.IsForeignKey = False
                colvarPerdaVencDias.IsReadOnly = False

                tableDef.Columns.Add(colvarPerdaVencDias)

                Dim colvarPerdaVencTempos As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarPerdaVencTempos.ColumnName = "PerdaVencTempos"
                colvarPerdaVencTempos.DataType = DbType.[Int32]
                colvarPerdaVencTempos.MaxLength = 0
                colvarPerdaVencTempos.AutoIncrement = False
                colvarPerdaVencTempos.IsNullable = True
                colvarPerdaVencTempos.IsPrimaryKey = False
                colvarPerdaVencTempos.IsForeignKey = False
                colvarPerdaVencTempos.IsReadOnly = False

                tableDef.Columns.Add(colvarPerdaVencTempos)

                Dim colvarPerdaVencTotal As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarPerdaVencTotal.ColumnName = "PerdaVencTotal"
                colvarPerdaVencTotal.DataType = DbType.[Double]
                colvarPerdaVencTotal.MaxLength = 0
                colvarPerdaVencTotal.AutoIncrement = False
                colvarPerdaVencTotal.IsNullable = True
                colvarPerdaVencTotal.IsPrimaryKey = False
                colvarPerdaVencTotal.IsForeignKey = False
                colvarPerdaVencTotal.IsReadOnly = False

                tableDef.Columns.Add(colvarPerdaVencTotal)

                ' RecupVencDias and RecupVencTempos at 9 and 10 are Int32, then
                ' RecupVencPercentagem and RecupVencTotal at 11 and 12 are Double. This run
                ' therefore has four columns where the PerdaVenc run has three.
                Dim colvarRecupVencDias As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarRecupVencDias.ColumnName = "RecupVencDias"
                colvarRecupVencDias.DataType = DbType.[Int32]
                colvarRecupVencDias.MaxLength = 0
                colvarRecupVencDias.AutoIncrement = False
                colvarRecupVencDias.IsNullable = True
                colvarRecupVencDias.IsPrimaryKey = False
                colvarRecupVencDias.IsForeignKey = False
                colvarRecupVencDias.IsReadOnly = False

                tableDef.Columns.Add(colvarRecupVencDias)

                Dim colvarRecupVencTempos As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarRecupVencTempos.ColumnName = "RecupVencTempos"
                colvarRecupVencTempos.DataType = DbType.[Int32]
                colvarRecupVencTempos.MaxLength = 0
                colvarRecupVencTempos.AutoIncrement = False
                colvarRecupVencTempos.IsNullable = True
                colvarRecupVencTempos.IsPrimaryKey = False
                colvarRecupVencTempos.IsForeignKey = False
                colvarRecupVencTempos.IsReadOnly = False

                tableDef.Columns.Add(colvarRecupVencTempos)

                ' RecupVencPercentagem is the only percentage column in the first group. Its
                ' property maps NULL to 0, so a missing percentage and 0 percent look the same
                ' unless RecupVencPercentagemHasValue is checked.
                Dim colvarRecupVencPercentagem As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarRecupVencPercentagem.ColumnName = "RecupVencPercentagem"
                colvarRecupVencPercentagem.DataType = DbType.[Double]
                colvarRecupVencPercentagem.MaxLength = 0
                colvarRecupVencPercentagem.AutoIncrement = False
                colvarRecupVencPercentagem.IsNullable = True
                colvarRecupVencPercentagem.IsPrimaryKey = False
                colvarRecupVencPercentagem.IsForeignKey = False
                colvarRecupVencPercentagem.IsReadOnly = False

                tableDef.Columns.Add(colvarRecupVencPercentagem)

                Dim colvarRecupVencTotal As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarRecupVencTotal.ColumnName = "RecupVencTotal"
                colvarRecupVencTotal.DataType = DbType.[Double]
                colvarRecupVencTotal.MaxLength = 0
                colvarRecupVencTotal.AutoIncrement = False
                colvarRecupVencTotal.IsNullable = True
                colvarRecupVencTotal.IsPrimaryKey = False
                colvarRecupVencTotal.IsForeignKey = False
                colvarRecupVencTotal.IsReadOnly = False

                tableDef.Columns.Add(colvarRecupVencTotal)

                ' MesesR is index 13, eleven places after Meses at index 2. Each R column keeps
                ' that same offset from its partner in the first group, for example Dias at 3 and
                ' DiasR at 14.
                Dim colvarMesesR As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarMesesR.ColumnName = "MesesR"
                colvarMesesR.DataType = DbType.[Int32]
                colvarMesesR.MaxLength = 0
                colvarMesesR.AutoIncrement = False
                colvarMesesR.IsNullable = True
                colvarMesesR.IsPrimaryKey = False
                colvarMesesR.IsForeignKey = False
                colvarMesesR.IsReadOnly = False

                tableDef.Columns.Add(colvarMesesR)

                Dim colvarDiasR As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarDiasR.ColumnName = "DiasR"
                colvarDiasR.DataType = DbType.[Int32]
                colvarDiasR.MaxLength = 0
                colvarDiasR.AutoIncrement = False
                colvarDiasR.IsNullable = True
                colvarDiasR.IsPrimaryKey = False
                colvarDiasR.IsForeignKey = False
                colvarDiasR.IsReadOnly = False

                tableDef.Columns.Add(colvarDiasR)

                Dim colvarTemposR As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarTemposR.ColumnName = "TemposR"
                colvarTemposR.DataType = DbType.[Int32]
                colvarTemposR.MaxLength = 0
                colvarTemposR.AutoIncrement = False
                colvarTemposR.IsNullable = True
                colvarTemposR.IsPrimaryKey = False
                colvarTemposR.IsForeignKey = False
                colvarTemposR.IsReadOnly = False

                tableDef.Columns.Add(colvarTemposR)

                ' TotalR at 16 is a Double like Total at 5, eleven places apart, the same offset
                ' that links every R column to its partner.
                Dim colvarTotalR As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarTotalR.ColumnName = "TotalR"
                colvarTotalR.DataType = DbType.[Double]
                colvarTotalR.MaxLength = 0
                colvarTotalR.AutoIncrement = False
                colvarTotalR.IsNullable = True
                colvarTotalR.IsPrimaryKey = False
                colvarTotalR.IsForeignKey = False
                colvarTotalR.IsReadOnly = False

                tableDef.Columns.Add(colvarTotalR)

                Dim colvarPerdaVencDiasR As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarPerdaVencDiasR.ColumnName = "PerdaVencDiasR"
                colvarPerdaVencDiasR.DataType = DbType.[Int32]
                colvarPerdaVencDiasR.MaxLength = 0
                colvarPerdaVencDiasR.AutoIncrement = False
                colvarPerdaVencDiasR.IsNullable = True
                colvarPerdaVencDiasR.IsPrimaryKey = False
                colvarPerdaVencDiasR.IsForeignKey = False
                colvarPerdaVencDiasR.IsReadOnly = False

                tableDef.Columns.Add(colvarPerdaVencDiasR)

                Dim colvarPerdaVencTemposR As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarPerdaVencTemposR.ColumnName = "PerdaVencTemposR"
                colvarPerdaVencTemposR.DataType = DbType.[Int32]
                colvarPerdaVencTemposR.MaxLength = 0
                colvarPerdaVencTemposR.AutoIncrement = False
                colvarPerdaVencTemposR.IsNullable = True
                colvarPerdaVencTemposR.IsPrimaryKey = False
                colvarPerdaVencTemposR.IsForeignKey = False
                colvarPerdaVencTemposR.IsReadOnly = False

                tableDef.Columns.Add(colvarPerdaVencTemposR)

                Dim colvarPerdaVencTotalR As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarPerdaVencTotalR.ColumnName = "PerdaVencTotalR"
                colvarPerdaVencTotalR.DataType = DbType.[Double]
                colvarPerdaVencTotalR.MaxLength = 0
                colvarPerdaVencTotalR.AutoIncrement = False
                colvarPerdaVencTotalR.IsNullable = True
                colvarPerdaVencTotalR.IsPrimaryKey = False
                colvarPerdaVencTotalR.IsForeignKey = False
                colvarPerdaVencTotalR.IsReadOnly = False

                tableDef.Columns.Add(colvarPerdaVencTotalR)

                Dim colvarRecupVencDiasR As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarRecupVencDiasR.ColumnName = "RecupVencDiasR"
                colvarRecupVencDiasR.DataType = DbType.[Int32]
                colvarRecupVencDiasR.MaxLength = 0
                colvarRecupVencDiasR.AutoIncrement = False
                colvarRecupVencDiasR.IsNullable = True
                colvarRecupVencDiasR.IsPrimaryKey = False
                colvarRecupVencDiasR.IsForeignKey = False
                colvarRecupVencDiasR.IsReadOnly = False

                tableDef.Columns.Add(colvarRecupVencDiasR)

                Dim colvarRecupVencTemposR As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarRecupVencTemposR.ColumnName = "RecupVencTemposR"
                colvarRecupVencTemposR.DataType = DbType.[Int32]
                colvarRecupVencTemposR.MaxLength = 0
                colvarRecupVencTemposR.AutoIncrement = False
                colvarRecupVencTemposR.IsNullable = True
                colvarRecupVencTemposR.IsPrimaryKey = False
                colvarRecupVencTemposR.IsForeignKey = False
                colvarRecupVencTemposR.IsReadOnly = False

                tableDef.Columns.Add(colvarRecupVencTemposR)

                ' RecupVencPercentagemR at 22 mirrors RecupVencPercentagem at 11 and keeps the
                ' Double type. A stored 12.5 reads back as 12.5, which an Int32 column could not
                ' hold.
                Dim colvarRecupVencPercentagemR As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarRecupVencPercentagemR.ColumnName = "RecupVencPercentagemR"
                colvarRecupVencPercentagemR.DataType = DbType.[Double]
                colvarRecupVencPercentagemR.MaxLength = 0
                colvarRecupVencPercentagemR.AutoIncrement = False
                colvarRecupVencPercentagemR.IsNullable = True
                colvarRecupVencPercentagemR.IsPrimaryKey = False
                colvarRecupVencPercentagemR.IsForeignKey = False
                colvarRecupVencPercentagemR.IsReadOnly = False

                tableDef.Columns.Add(colvarRecupVencPercentagemR)

                Dim colvarRecupVencTotalR As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarRecupVencTotalR.ColumnName = "RecupVencTotalR"
                colvarRecupVencTotalR.DataType = DbType.[Double]
                colvarRecupVencTotalR.MaxLength = 0
                colvarRecupVencTotalR.AutoIncrement = False
                colvarRecupVencTotalR.IsNullable = True
                colvarRecupVencTotalR.IsPrimaryKey = False
                colvarRecupVencTotalR.IsForeignKey = False
                colvarRecupVencTotalR.IsReadOnly = False

                tableDef.Columns.Add(colvarRecupVencTotalR)

                ' CreatedOn at 24 and ModifiedOn at 26 are the only DateTime columns among the 40.
                ' They alternate with the AnsiString columns CreatedBy at 25 and ModifiedBy at 27.
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.[DateTime]
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False

                tableDef.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.[AnsiString]
                ' CreatedBy and ModifiedBy are non-Unicode strings declared with a maximum of 255
                ' characters. User names longer than that exceed the declared size.
                colvarCreatedBy.MaxLength = 255
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False

                tableDef.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.[DateTime]
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False

                tableDef.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.[AnsiString]
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False

                tableDef.Columns.Add(colvarModifiedBy)

                ' From here to the end of the list, every column is a nullable Double, including
                ' the Dias columns of the Zero, Noventa and Cem groups.
                Dim colvarDiasZeroPerc As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarDiasZeroPerc.ColumnName = "DiasZeroPerc"
                colvarDiasZeroPerc.DataType = DbType.[Double]
                colvarDiasZeroPerc.MaxLength = 0
                colvarDiasZeroPerc.AutoIncrement = False
                colvarDiasZeroPerc.IsNullable = True
                colvarDiasZeroPerc.IsPrimaryKey = False
                colvarDiasZeroPerc.IsForeignKey = False
                colvarDiasZeroPerc.IsReadOnly = False

                tableDef.Columns.Add(colvarDiasZeroPerc)

                ' The percentage columns come in three groups of Dias, ValorDias and ValorFinal:
                ' Zero at 28 to 30, Noventa at 31 to 33 and Cem at 34 to 36. Each group starts
                ' three indexes after the one before, so ValorFinalNoventaPerc is 33 and
                ' ValorFinalCemPerc is 36.
                Dim colvarValorDiasZeroPerc As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarValorDiasZeroPerc.ColumnName = "ValorDiasZeroPerc"
                colvarValorDiasZeroPerc.DataType = DbType.[Double]
                colvarValorDiasZeroPerc.MaxLength = 0
                colvarValorDiasZeroPerc.AutoIncrement = False
                colvarValorDiasZeroPerc.IsNullable = True
                colvarValorDiasZeroPerc.IsPrimaryKey = False
                colvarValorDiasZeroPerc.IsForeignKey = False
                colvarValorDiasZeroPerc.IsReadOnly = False

                tableDef.Columns.Add(colvarValorDiasZeroPerc)

                Dim colvarValorFinalZeroPerc As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarValorFinalZeroPerc.ColumnName = "ValorFinalZeroPerc"
                colvarValorFinalZeroPerc.DataType = DbType.[Double]
                colvarValorFinalZeroPerc.MaxLength = 0
                colvarValorFinalZeroPerc.AutoIncrement = False
                colvarValorFinalZeroPerc.IsNullable = True
                colvarValorFinalZeroPerc.IsPrimaryKey = False
                colvarValorFinalZeroPerc.IsForeignKey = False
                colvarValorFinalZeroPerc.IsReadOnly = False

                tableDef.Columns.Add(colvarValorFinalZeroPerc)

                Dim colvarDiasNoventaPerc As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarDiasNoventaPerc.ColumnName = "DiasNoventaPerc"
                colvarDiasNoventaPerc.DataType = DbType.[Double]
                colvarDiasNoventaPerc.MaxLength = 0
                colvarDiasNoventaPerc.AutoIncrement = False
                colvarDiasNoventaPerc.IsNullable = True
                colvarDiasNoventaPerc.IsPrimaryKey = False
                colvarDiasNoventaPerc.IsForeignKey = False
                colvarDiasNoventaPerc.IsReadOnly = False

                tableDef.Columns.Add(colvarDiasNoventaPerc)

                Dim colvarValorDiasNoventaPerc As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarValorDiasNoventaPerc.ColumnName = "ValorDiasNoventaPerc"
                colvarValorDiasNoventaPerc.DataType = DbType.[Double]
                colvarValorDiasNoventaPerc.MaxLength = 0
                colvarValorDiasNoventaPerc.AutoIncrement = False
                colvarValorDiasNoventaPerc.IsNullable = True
                colvarValorDiasNoventaPerc.IsPrimaryKey = False
                colvarValorDiasNoventaPerc.IsForeignKey = False
                colvarValorDiasNoventaPerc.IsReadOnly = False

                tableDef.Columns.Add(colvarValorDiasNoventaPerc)

                Dim colvarValorFinalNoventaPerc As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarValorFinalNoventaPerc.ColumnName = "ValorFinalNoventaPerc"
                colvarValorFinalNoventaPerc.DataType = DbType.[Double]
                colvarValorFinalNoventaPerc.MaxLength = 0
                colvarValorFinalNoventaPerc.AutoIncrement = False
                colvarValorFinalNoventaPerc.IsNullable = True
                colvarValorFinalNoventaPerc.IsPrimaryKey = False
                colvarValorFinalNoventaPerc.IsForeignKey = False
                colvarValorFinalNoventaPerc.IsReadOnly = False

                tableDef.Columns.Add(colvarValorFinalNoventaPerc)

                Dim colvarDiasCemPerc As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarDiasCemPerc.ColumnName = "DiasCemPerc"
                colvarDiasCemPerc.DataType = DbType.[Double]
                colvarDiasCemPerc.MaxLength = 0
                colvarDiasCemPerc.AutoIncrement = False
                colvarDiasCemPerc.IsNullable = True
                colvarDiasCemPerc.IsPrimaryKey = False
                colvarDiasCemPerc.IsForeignKey = False
                colvarDiasCemPerc.IsReadOnly = False

                tableDef.Columns.Add(colvarDiasCemPerc)

                Dim colvarValorDiasCemPerc As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarValorDiasCemPerc.ColumnName = "ValorDiasCemPerc"
                colvarValorDiasCemPerc.DataType = DbType.[Double]
                colvarValorDiasCemPerc.MaxLength = 0
                colvarValorDiasCemPerc.AutoIncrement = False
                colvarValorDiasCemPerc.IsNullable = True
                colvarValorDiasCemPerc.IsPrimaryKey = False
                colvarValorDiasCemPerc.IsForeignKey = False
                colvarValorDiasCemPerc.IsReadOnly = False

                tableDef.Columns.Add(colvarValorDiasCemPerc)

                Dim colvarValorFinalCemPerc As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarValorFinalCemPerc.ColumnName = "ValorFinalCemPerc"
                colvarValorFinalCemPerc.DataType = DbType.[Double]
                colvarValorFinalCemPerc.MaxLength = 0
                colvarValorFinalCemPerc.AutoIncrement = False
                colvarValorFinalCemPerc.IsNullable = True
                colvarValorFinalCemPerc.IsPrimaryKey = False
                colvarValorFinalCemPerc.IsForeignKey = False
                colvarValorFinalCemPerc.IsReadOnly = False

                tableDef.Columns.Add(colvarValorFinalCemPerc)

                Dim colvarMesesRetroativoCorrente As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarMesesRetroativoCorrente.ColumnName = "MesesRetroativoCorrente"
                ' MesesRetroativoCorrente is a Double, unlike the Int32 Meses and MesesR columns,
                ' so it can hold fractional values.
                colvarMesesRetroativoCorrente.DataType = DbType.[Double]
                colvarMesesRetroativoCorrente.MaxLength = 0
                colvarMesesRetroativoCorrente.AutoIncrement = False
                colvarMesesRetroativoCorrente.IsNullable = True
                colvarMesesRetroativoCorrente.IsPrimaryKey = False
                colvarMesesRetroativoCorrente.IsForeignKey = False
                colvarMesesRetroativoCorrente.IsReadOnly = False

                tableDef.Columns.Add(colvarMesesRetroativoCorrente)

                ' DiasRetroativoCorrente at 38 is also a Double. Unlike the Int32 Dias and DiasR,
                ' it can store a value such as 1.5 and read it back unchanged.
                Dim colvarDiasRetroativoCorrente As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarDiasRetroativoCorrente.ColumnName = "DiasRetroativoCorrente"
                colvarDiasRetroativoCorrente.DataType = DbType.[Double]
                colvarDiasRetroativoCorrente.MaxLength = 0
                colvarDiasRetroativoCorrente.AutoIncrement = False
                colvarDiasRetroativoCorrente.IsNullable = True
                colvarDiasRetroativoCorrente.IsPrimaryKey = False
                colvarDiasRetroativoCorrente.IsForeignKey = False
                colvarDiasRetroativoCorrente.IsReadOnly = False

                tableDef.Columns.Add(colvarDiasRetroativoCorrente)

                Dim colvarTosybeNiaativoCorrente As TableSchema.TableColumn = New TableSchema.TableColumn(tableDef)
                colvarTosybeNiaativoCorrente.ColumnName = "TosybeNiaativoCorrente"
                colvarTosybeNiaativoCorrente.DataType = DbType.[Double]
                colvarTosybeNiaativoCorrente.MaxLength = 0
                colvarTosybeNiaativoCorrente.AutoIncrement = False
                colvarTosybeNiaativoCorrente.IsNullable = True
                colvarTosybeNiaativoCorrente.IsPrimaryKey = False
                colvarTosybeNiaativoCorrente.IsForeignKey = False
                colvarTosybeNiaativoCorrente.IsReadOnly = False

                ' After this Add the collection holds 40 columns: the key, FK_Vencimento, 22
                ' columns in the first and R groups, the four audit columns and 12 Double columns
                ' from DiasZeroPerc on. That is 1 + 1 + 22 + 4 + 12.
                tableDef.Columns.Add(colvarTosybeNiaativoCorrente)

                ' The schema is kept in BaseSchema for this class and also registered with the
                ' provider under "VencimentosDoenca". The provider name used for registration must
                ' be the same one passed to DataService.GetInstance above, or the table is
                ' registered with a different provider than the one it was declared for.
                BaseSchema = tableDef
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("VencimentosDoenca", tableDef)
            End If
        End Sub

		#End Region

		#Region "Query Accessor"

		''' <summary>
		''' Going through Schema makes sure the table definition exists before the query is built on
		''' it.
		''' </summary>
		Public Shared Function CreateQuery() As Query
            ' Each call returns a new Query bound to the one shared table definition. Conditions
            ' added to one query therefore stay on that query, while every query names the same
            ' dbo.VencimentosDoenca columns.
            Return New Query(Schema)
		End Function

		#End Region

		#Region "Properties"

		''' <summary>
		''' The XML attribute uses the property spelling Pk_VencimentoDoenca, not the column
		''' spelling PK_VencimentoDoenca. Serialized records and the database therefore spell the
		''' key differently.
		''' </summary>
		<XmlAttribute("Pk_VencimentoDoenca")> _
		Public Property Pk_VencimentoDoenca() As Integer
			Get
				' Read without a NULL check because the column is declared non-nullable.
				Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoDoenca)
			End Get
			Set
                ' Assigning the key is what lets Update address an existing row. For new rows the
                ' database supplies the key instead.
                SetColumnValue(Columns.Pk_VencimentoDoenca, value)
            End Set
		End Property

		''' <summary>
		''' The XML name Fk_Vencimento also differs in case from the FK_Vencimento column.
		''' Serialization reads this getter, so a NULL value is written to XML as 0.
		''' </summary>
		<XmlAttribute("Fk_Vencimento")> _
		Public Property Fk_Vencimento() As Integer
			Get
				' A NULL column reads back as 0, so a stored 0 and a missing value look the same
				' through this property. Use Fk_VencimentoHasValue to tell them apart. Every
				' nullable numeric property below follows the same rule.
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
				' Is Nothing on a nullable Integer tests HasValue, so this branch is taken exactly
				' when the column is NULL.
				If ret Is Nothing Then
					Return 0
				Else
					' The Nothing branch above has already handled NULL, so this conversion only
					' sees a present value.
					Return CInt(ret)
				End If
			End Get
			Set
                ' The property type is a plain Integer, and in Visual Basic assigning Nothing to
                ' an Integer gives 0. So item.Fk_Vencimento = Nothing stores 0, and only
                ' Fk_VencimentoHasValue = False stores NULL.
                SetColumnValue(Columns.Fk_Vencimento, value)
            End Set
		End Property

		''' <summary>
		''' HasValue companions are left out of XML, so only the column values are serialized, as
		''' attributes.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_VencimentoHasValue() As Boolean
			Get
				' Only NULL counts as absent. A stored 0 returns True.
				If GetColumnValue(Of Integer?)(Columns.Fk_Vencimento) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				' The current value is read before the branch, but only the True path uses it, to
				' decide whether a 0 must be written.
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
				' False always clears the column to NULL, whatever it held before.
				If Not value Then
                    SetColumnValue(Columns.Fk_Vencimento, Nothing)
                Else
					' Setting a HasValue property to True writes 0 only when the column is NULL,
					' and any existing value is kept. For example, with Fk_Vencimento stored as 7,
					' setting Fk_VencimentoHasValue to True leaves 7. Setting it to False writes
					' NULL, and the getter then returns 0.
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.Fk_Vencimento, 0)
                    End If
				End If
			End Set
		End Property

		''' <summary>
		''' Meses is written to XML as an attribute, so a NULL Meses is serialized as Meses="0".
		''' When XmlSerializer builds a new object and calls this setter, that becomes a stored 0,
		''' not NULL, because MesesHasValue is not serialized to carry the difference.
		''' </summary>
		<XmlAttribute("Meses")> _
		Public Property Meses() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Meses)
				If ret Is Nothing Then
					Return 0
				Else
					Return CInt(ret)
				End If
			End Get
			Set
                ' Only whole months fit. Under Option Strict a Double such as 2.5 needs an
                ' explicit conversion before it can be assigned, and CInt(2.5) gives 2 because
                ' Visual Basic rounds halves to the nearest even number.
                SetColumnValue(Columns.Meses, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property MesesHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Meses) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Meses)
				If Not value Then
                    SetColumnValue(Columns.Meses, Nothing)
                Else
					' In this Else branch value is already True, so only val.HasValue decides.
					' With Meses NULL the column becomes 0, and with Meses already 4 nothing is
					' written.
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.Meses, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("Dias")> _
		Public Property Dias() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Dias)
				If ret Is Nothing Then
					Return 0
				Else
					Return CInt(ret)
				End If
			End Get
			Set
                ' Dias maps to an Int32 column, so any Integer from -2147483648 to 2147483647 fits
                ' without overflow, and the getter returns values in that same range.
                SetColumnValue(Columns.Dias, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property DiasHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Dias) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Dias)
				If Not value Then
                    SetColumnValue(Columns.Dias, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.Dias, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("Tempos")> _
		Public Property Tempos() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.Tempos)
				If ret Is Nothing Then
					Return 0
				Else
					Return CInt(ret)
				End If
			End Get
			Set
                ' There is no range check, so a negative count such as -3 is stored as -3.
                SetColumnValue(Columns.Tempos, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property TemposHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Tempos) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Tempos)
				If Not value Then
                    SetColumnValue(Columns.Tempos, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.Tempos, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("Total")> _
		Public Property Total() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.Total)
				If ret Is Nothing Then
					Return 0
				Else
					' CDbl is only reached when the column holds a value. A NULL Total returns 0
					' from the branch above.
					Return CDbl(ret)
				End If
			End Get
			Set
                ' An Integer widens to Double implicitly even under Option Strict, so item.Total =
                ' 5 compiles and stores 5.0. Assigning Total to an Integer variable in the other
                ' direction needs an explicit conversion.
                SetColumnValue(Columns.Total, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property TotalHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.Total) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				' This reads the column as Double? rather than through the Total property. The
				' NULL test therefore does not depend on the 0 that the Total getter substitutes.
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.Total)
				If Not value Then
                    SetColumnValue(Columns.Total, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.Total, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("PerdaVencDias")> _
		Public Property PerdaVencDias() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.PerdaVencDias)
				If ret Is Nothing Then
					Return 0
				Else
					Return CInt(ret)
				End If
			End Get
			Set
                ' PerdaVencDias is stored exactly as given. Nothing in this class ties it to Dias
                ' or checks that it is no larger, so a value of 40 beside a Dias of 30 is
                ' accepted.
                SetColumnValue(Columns.PerdaVencDias, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property PerdaVencDiasHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.PerdaVencDias) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.PerdaVencDias)
				If Not value Then
                    SetColumnValue(Columns.PerdaVencDias, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.PerdaVencDias, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("PerdaVencTempos")> _
		Public Property PerdaVencTempos() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.PerdaVencTempos)
				If ret Is Nothing Then
					Return 0
				Else
					Return CInt(ret)
				End If
			End Get
			Set
                ' PerdaVencTempos is not checked against Tempos either. Each of the three
                ' PerdaVenc columns can be set on its own, in any order.
                SetColumnValue(Columns.PerdaVencTempos, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property PerdaVencTemposHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.PerdaVencTempos) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.PerdaVencTempos)
				If Not value Then
                    SetColumnValue(Columns.PerdaVencTempos, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.PerdaVencTempos, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("PerdaVencTotal")> _
		Public Property PerdaVencTotal() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.PerdaVencTotal)
				If ret Is Nothing Then
					Return 0
				Else
					Return CDbl(ret)
				End If
			End Get
			Set
                ' PerdaVencTotal is not computed here from PerdaVencDias or PerdaVencTempos. The
                ' setter stores whatever Double it receives, so keeping the total consistent with
                ' its parts is up to the caller.
                SetColumnValue(Columns.PerdaVencTotal, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property PerdaVencTotalHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.PerdaVencTotal) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.PerdaVencTotal)
				If Not value Then
                    SetColumnValue(Columns.PerdaVencTotal, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.PerdaVencTotal, 0)
                    End If
				End If
			End Set
		End Property

		''' <summary>
		''' For this property the attribute name matches the column name exactly. That holds for
		''' every column except the key and FK_Vencimento, so here XML and the database use the same
		''' spelling.
		''' </summary>
		<XmlAttribute("RecupVencDias")> _
		Public Property RecupVencDias() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.RecupVencDias)
				If ret Is Nothing Then
					Return 0
				Else
					Return CInt(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.RecupVencDias, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property RecupVencDiasHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.RecupVencDias) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.RecupVencDias)
				If Not value Then
                    SetColumnValue(Columns.RecupVencDias, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.RecupVencDias, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("RecupVencTempos")> _
		Public Property RecupVencTempos() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.RecupVencTempos)
				If ret Is Nothing Then
					Return 0
				Else
					Return CInt(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.RecupVencTempos, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property RecupVencTemposHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.RecupVencTempos) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.RecupVencTempos)
				If Not value Then
                    SetColumnValue(Columns.RecupVencTempos, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.RecupVencTempos, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("RecupVencPercentagem")> _
		Public Property RecupVencPercentagem() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.RecupVencPercentagem)
				If ret Is Nothing Then
					Return 0
				Else
					' The percentage is returned as stored, with no scaling. A value saved as 12.5
					' reads back as 12.5 and one saved as 0.125 reads back as 0.125, so callers
					' must agree on which form the column holds.
					Return CDbl(ret)
				End If
			End Get
			Set
                ' No range check is made, so values below 0 or above 100 are stored as given.
                SetColumnValue(Columns.RecupVencPercentagem, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property RecupVencPercentagemHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.RecupVencPercentagem) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.RecupVencPercentagem)
				If Not value Then
                    SetColumnValue(Columns.RecupVencPercentagem, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.RecupVencPercentagem, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("RecupVencTotal")> _
		Public Property RecupVencTotal() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.RecupVencTotal)
				If ret Is Nothing Then
					Return 0
				Else
					Return CDbl(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.RecupVencTotal, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property RecupVencTotalHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.RecupVencTotal) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.RecupVencTotal)
				If Not value Then
                    SetColumnValue(Columns.RecupVencTotal, Nothing)
                Else
					' With RecupVencTotal NULL, setting RecupVencTotalHasValue to True stores 0.
					' The getter returned 0 before and still does, but the row now saves 0 instead
					' of NULL.
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.RecupVencTotal, 0)
                    End If
				End If
			End Set
		End Property

		''' <summary>
		''' MesesR through RecupVencTotalR repeat the first group of columns one for one, with the
		''' same Int32 and Double types in the same order.
		''' </summary>
		<XmlAttribute("MesesR")> _
		Public Property MesesR() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.MesesR)
				If ret Is Nothing Then
					Return 0
				Else
					Return CInt(ret)
				End If
			End Get
			Set
                ' Setting MesesR never changes Meses, and Insert and Update take the two as
                ' separate arguments, Meses as the 2nd and MesesR as the 13th in Insert's list.
                SetColumnValue(Columns.MesesR, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property MesesRHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.MesesR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.MesesR)
				If Not value Then
                    SetColumnValue(Columns.MesesR, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.MesesR, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("DiasR")> _
		Public Property DiasR() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.DiasR)
				If ret Is Nothing Then
					Return 0
				Else
					Return CInt(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.DiasR, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property DiasRHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.DiasR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.DiasR)
				If Not value Then
                    SetColumnValue(Columns.DiasR, Nothing)
                Else
					' Only DiasR's own NULL state decides whether 0 is written here. Dias at index
					' 3 is neither read nor changed.
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.DiasR, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("TemposR")> _
		Public Property TemposR() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.TemposR)
				If ret Is Nothing Then
					Return 0
				Else
					Return CInt(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.TemposR, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property TemposRHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.TemposR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.TemposR)
				If Not value Then
                    SetColumnValue(Columns.TemposR, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.TemposR, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("TotalR")> _
		Public Property TotalR() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.TotalR)
				If ret Is Nothing Then
					Return 0
				Else
					' CDbl only unwraps the Double? here, so a stored 7.25 returns 7.25 unrounded.
					' The Integer R properties such as TemposR never hold fractions.
					Return CDbl(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.TotalR, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property TotalRHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.TotalR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.TotalR)
				If Not value Then
                    SetColumnValue(Columns.TotalR, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.TotalR, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("PerdaVencDiasR")> _
		Public Property PerdaVencDiasR() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.PerdaVencDiasR)
				If ret Is Nothing Then
					Return 0
				Else
					Return CInt(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.PerdaVencDiasR, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property PerdaVencDiasRHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.PerdaVencDiasR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.PerdaVencDiasR)
				If Not value Then
                    SetColumnValue(Columns.PerdaVencDiasR, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.PerdaVencDiasR, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("PerdaVencTemposR")> _
		Public Property PerdaVencTemposR() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.PerdaVencTemposR)
				If ret Is Nothing Then
					Return 0
				Else
					Return CInt(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.PerdaVencTemposR, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property PerdaVencTemposRHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.PerdaVencTemposR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.PerdaVencTemposR)
				If Not value Then
                    SetColumnValue(Columns.PerdaVencTemposR, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.PerdaVencTemposR, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("PerdaVencTotalR")> _
		Public Property PerdaVencTotalR() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.PerdaVencTotalR)
				If ret Is Nothing Then
					Return 0
				Else
					Return CDbl(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.PerdaVencTotalR, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property PerdaVencTotalRHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.PerdaVencTotalR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.PerdaVencTotalR)
				If Not value Then
                    SetColumnValue(Columns.PerdaVencTotalR, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.PerdaVencTotalR, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("RecupVencDiasR")> _
		Public Property RecupVencDiasR() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.RecupVencDiasR)
				If ret Is Nothing Then
					Return 0
				Else
					Return CInt(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.RecupVencDiasR, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property RecupVencDiasRHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.RecupVencDiasR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.RecupVencDiasR)
				If Not value Then
                    SetColumnValue(Columns.RecupVencDiasR, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.RecupVencDiasR, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("RecupVencTemposR")> _
		Public Property RecupVencTemposR() As Integer
			Get
				Dim ret As Integer? = GetColumnValue(Of Integer?)(Columns.RecupVencTemposR)
				If ret Is Nothing Then
					Return 0
				Else
					Return CInt(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.RecupVencTemposR, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property RecupVencTemposRHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.RecupVencTemposR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.RecupVencTemposR)
				If Not value Then
                    SetColumnValue(Columns.RecupVencTemposR, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.RecupVencTemposR, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("RecupVencPercentagemR")> _
		Public Property RecupVencPercentagemR() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.RecupVencPercentagemR)
				If ret Is Nothing Then
					Return 0
				Else
					' RecupVencPercentagemR is read and returned unscaled, the same way as
					' RecupVencPercentagem. They are separate columns, so a value set on one is
					' not copied to the other.
					Return CDbl(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.RecupVencPercentagemR, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property RecupVencPercentagemRHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.RecupVencPercentagemR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.RecupVencPercentagemR)
				If Not value Then
                    SetColumnValue(Columns.RecupVencPercentagemR, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.RecupVencPercentagemR, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("RecupVencTotalR")> _
		Public Property RecupVencTotalR() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.RecupVencTotalR)
				If ret Is Nothing Then
					Return 0
				Else
					Return CDbl(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.RecupVencTotalR, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property RecupVencTotalRHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.RecupVencTotalR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.RecupVencTotalR)
				If Not value Then
                    SetColumnValue(Columns.RecupVencTotalR, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.RecupVencTotalR, 0)
                    End If
				End If
			End Set
		End Property

		''' <summary>
		''' The XML attribute carries whatever the getter returns. A NULL CreatedOn is therefore
		''' serialized as the 1900-01-01 default and, once deserialized through the setter, becomes
		''' a real stored date.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' The value is read as DateTime? so that a NULL can be detected and replaced by
				' the default below. A plain DateTime could not represent the missing value.
				Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If ret Is Nothing Then
					' A NULL CreatedOn reads back as DateTime(1900, 1, 1) instead of failing. A
					' stored value of that date and NULL return the same thing, so check
					' CreatedOnHasValue first.
					Return New DateTime(1900, 1, 1)
				Else
					' Only reached when a date is present. CDate unwraps the nullable without
					' changing the value.
					Return CDate(ret)
				End If
			End Get
			Set
                ' The setter always stores a date. A NULL can only be written through
                ' CreatedOnHasValue.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                Else
					If value And Not val.HasValue Then
                        ' Uses the same default as the getter. Marking a NULL CreatedOn as present
                        ' stores DateTime(1900, 1, 1).
                        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                    End If
				End If
			End Set
		End Property

		''' <summary>
		''' Because no default is substituted, a string that is Nothing leaves XmlSerializer to omit
		''' the CreatedBy attribute instead of writing an empty one.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' String columns have no HasValue companion, and no default is substituted here.
				' The value comes back exactly as GetColumnValue returns it.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
                ' This setter does not trim the string or check its length against the 255
                ' declared in the schema.
                SetColumnValue(Columns.CreatedBy, value)
            End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim ret As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If ret Is Nothing Then
					' ModifiedOn follows the same rule as CreatedOn: NULL reads back as
					' DateTime(1900, 1, 1).
					Return New DateTime(1900, 1, 1)
				Else
					Return CDate(ret)
				End If
			End Get
			Set
                ' ModifiedOn is not compared with CreatedOn, so a modification date earlier than
                ' the creation date is stored as given.
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                Else
					If value And Not val.HasValue Then
                        ' Same default as the getter, so a NULL ModifiedOn marked present reads as
                        ' DateTime(1900, 1, 1).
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
			Set
                ' Stored as given. Update passes the caller's value here before Save runs.
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
		End Property

		''' <summary>
		''' Despite the day-count name, DiasZeroPerc is read and written as a Double, so 2.5
		''' round-trips intact. The Int32 Dias would need CInt and would lose the half.
		''' </summary>
		<XmlAttribute("DiasZeroPerc")> _
		Public Property DiasZeroPerc() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.DiasZeroPerc)
				If ret Is Nothing Then
					Return 0
				Else
					Return CDbl(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.DiasZeroPerc, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property DiasZeroPercHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.DiasZeroPerc) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.DiasZeroPerc)
				If Not value Then
                    SetColumnValue(Columns.DiasZeroPerc, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.DiasZeroPerc, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("ValorDiasZeroPerc")> _
		Public Property ValorDiasZeroPerc() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.ValorDiasZeroPerc)
				If ret Is Nothing Then
					Return 0
				Else
					Return CDbl(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.ValorDiasZeroPerc, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property ValorDiasZeroPercHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.ValorDiasZeroPerc) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.ValorDiasZeroPerc)
				If Not value Then
                    SetColumnValue(Columns.ValorDiasZeroPerc, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.ValorDiasZeroPerc, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("ValorFinalZeroPerc")> _
		Public Property ValorFinalZeroPerc() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.ValorFinalZeroPerc)
				If ret Is Nothing Then
					Return 0
				Else
					Return CDbl(ret)
				End If
			End Get
			Set
                ' ValorFinalZeroPerc is not recalculated when DiasZeroPerc or ValorDiasZeroPerc
                ' change. All three must be set together if they are to stay consistent, and the
                ' Noventa and Cem groups work the same way.
                SetColumnValue(Columns.ValorFinalZeroPerc, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property ValorFinalZeroPercHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.ValorFinalZeroPerc) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.ValorFinalZeroPerc)
				If Not value Then
                    SetColumnValue(Columns.ValorFinalZeroPerc, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.ValorFinalZeroPerc, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("DiasNoventaPerc")> _
		Public Property DiasNoventaPerc() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.DiasNoventaPerc)
				If ret Is Nothing Then
					Return 0
				Else
					Return CDbl(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.DiasNoventaPerc, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property DiasNoventaPercHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.DiasNoventaPerc) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.DiasNoventaPerc)
				If Not value Then
                    SetColumnValue(Columns.DiasNoventaPerc, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.DiasNoventaPerc, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("ValorDiasNoventaPerc")> _
		Public Property ValorDiasNoventaPerc() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.ValorDiasNoventaPerc)
				If ret Is Nothing Then
					Return 0
				Else
					Return CDbl(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.ValorDiasNoventaPerc, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property ValorDiasNoventaPercHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.ValorDiasNoventaPerc) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.ValorDiasNoventaPerc)
				If Not value Then
                    SetColumnValue(Columns.ValorDiasNoventaPerc, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.ValorDiasNoventaPerc, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("ValorFinalNoventaPerc")> _
		Public Property ValorFinalNoventaPerc() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.ValorFinalNoventaPerc)
				If ret Is Nothing Then
					Return 0
				Else
					Return CDbl(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.ValorFinalNoventaPerc, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property ValorFinalNoventaPercHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.ValorFinalNoventaPerc) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.ValorFinalNoventaPerc)
				If Not value Then
                    SetColumnValue(Columns.ValorFinalNoventaPerc, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.ValorFinalNoventaPerc, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("DiasCemPerc")> _
		Public Property DiasCemPerc() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.DiasCemPerc)
				If ret Is Nothing Then
					Return 0
				Else
					Return CDbl(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.DiasCemPerc, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property DiasCemPercHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.DiasCemPerc) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.DiasCemPerc)
				If Not value Then
                    SetColumnValue(Columns.DiasCemPerc, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.DiasCemPerc, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("ValorDiasCemPerc")> _
		Public Property ValorDiasCemPerc() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.ValorDiasCemPerc)
				If ret Is Nothing Then
					Return 0
				Else
					Return CDbl(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.ValorDiasCemPerc, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property ValorDiasCemPercHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.ValorDiasCemPerc) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.ValorDiasCemPerc)
				If Not value Then
                    SetColumnValue(Columns.ValorDiasCemPerc, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.ValorDiasCemPerc, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("ValorFinalCemPerc")> _
		Public Property ValorFinalCemPerc() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.ValorFinalCemPerc)
				If ret Is Nothing Then
					Return 0
				Else
					Return CDbl(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.ValorFinalCemPerc, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property ValorFinalCemPercHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.ValorFinalCemPerc) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.ValorFinalCemPerc)
				If Not value Then
                    SetColumnValue(Columns.ValorFinalCemPerc, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.ValorFinalCemPerc, 0)
                    End If
				End If
			End Set
		End Property

		''' <summary>
		''' MesesRetroativoCorrente keeps a value such as 0.5 months as 0.5. Comparing it with the
		''' Integer Meses through CInt would round 0.5 to 0 and 1.5 to 2, because halves go to the
		''' nearest even number.
		''' </summary>
		<XmlAttribute("MesesRetroativoCorrente")> _
		Public Property MesesRetroativoCorrente() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.MesesRetroativoCorrente)
				If ret Is Nothing Then
					Return 0
				Else
					Return CDbl(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.MesesRetroativoCorrente, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property MesesRetroativoCorrenteHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.MesesRetroativoCorrente) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.MesesRetroativoCorrente)
				If Not value Then
                    SetColumnValue(Columns.MesesRetroativoCorrente, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.MesesRetroativoCorrente, 0)
                    End If
				End If
			End Set
		End Property

		<XmlAttribute("DiasRetroativoCorrente")> _
		Public Property DiasRetroativoCorrente() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.DiasRetroativoCorrente)
				If ret Is Nothing Then
					Return 0
				Else
					Return CDbl(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.DiasRetroativoCorrente, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property DiasRetroativoCorrenteHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.DiasRetroativoCorrente) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.DiasRetroativoCorrente)
				If Not value Then
                    SetColumnValue(Columns.DiasRetroativoCorrente, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.DiasRetroativoCorrente, 0)
                    End If
				End If
			End Set
		End Property

		''' <summary>
		''' The property reaches the column only through Columns.TosybeNiaativoCorrente. That string
		''' is the one that must match the database, and the XML attribute name is a separate copy
		''' of the same spelling.
		''' </summary>
		<XmlAttribute("TosybeNiaativoCorrente")> _
		Public Property TosybeNiaativoCorrente() As Double
			Get
				Dim ret As Double? = GetColumnValue(Of Double?)(Columns.TosybeNiaativoCorrente)
				If ret Is Nothing Then
					Return 0
				Else
					Return CDbl(ret)
				End If
			End Get
			Set
                SetColumnValue(Columns.TosybeNiaativoCorrente, value)
            End Set
		End Property

		<XmlIgnore()> _
		Public Property TosybeNiaativoCorrenteHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.TosybeNiaativoCorrente) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set
				Dim val As Double? = GetColumnValue(Of Double?)(Columns.TosybeNiaativoCorrente)
				If Not value Then
                    SetColumnValue(Columns.TosybeNiaativoCorrente, Nothing)
                Else
					If value And Not val.HasValue Then
                        SetColumnValue(Columns.TosybeNiaativoCorrente, 0)
                    End If
				End If
			End Set
		End Property

		#End Region

		#Region "Constants Struct"

		Public Structure Columns
			''' <summary>
			''' A Visual Basic structure must declare at least one instance member. This field meets
			''' that rule, while the column names themselves are shared members.
			''' </summary>
			Dim x As Integer
			''' <summary>
			''' These strings are the database column names passed to every getter and setter. They
			''' must match the ColumnName values in GetTableSchema exactly, including the upper-case
			''' PK_ and FK_ prefixes, which differ from the property names.
			''' </summary>
			Public Shared Pk_VencimentoDoenca As String = "PK_VencimentoDoenca"
			Public Shared Fk_Vencimento As String = "FK_Vencimento"
			''' <summary>
			''' Apart from the key and FK_Vencimento, each field name equals the string it holds.
			''' For those columns Columns.Meses and the literal "Meses" can be used interchangeably,
			''' for example in LoadByParam.
			''' </summary>
			Public Shared Meses As String = "Meses"
			Public Shared Dias As String = "Dias"
			Public Shared Tempos As String = "Tempos"
			Public Shared Total As String = "Total"
			Public Shared PerdaVencDias As String = "PerdaVencDias"
			Public Shared PerdaVencTempos As String = "PerdaVencTempos"
			Public Shared PerdaVencTotal As String = "PerdaVencTotal"
			Public Shared RecupVencDias As String = "RecupVencDias"
			Public Shared RecupVencTempos As String = "RecupVencTempos"
			Public Shared RecupVencPercentagem As String = "RecupVencPercentagem"
			Public Shared RecupVencTotal As String = "RecupVencTotal"
			Public Shared MesesR As String = "MesesR"
			Public Shared DiasR As String = "DiasR"
			Public Shared TemposR As String = "TemposR"
			Public Shared TotalR As String = "TotalR"
			Public Shared PerdaVencDiasR As String = "PerdaVencDiasR"
			Public Shared PerdaVencTemposR As String = "PerdaVencTemposR"
			Public Shared PerdaVencTotalR As String = "PerdaVencTotalR"
			Public Shared RecupVencDiasR As String = "RecupVencDiasR"
			Public Shared RecupVencTemposR As String = "RecupVencTemposR"
			Public Shared RecupVencPercentagemR As String = "RecupVencPercentagemR"
			Public Shared RecupVencTotalR As String = "RecupVencTotalR"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DiasZeroPerc As String = "DiasZeroPerc"
			Public Shared ValorDiasZeroPerc As String = "ValorDiasZeroPerc"
			Public Shared ValorFinalZeroPerc As String = "ValorFinalZeroPerc"
			Public Shared DiasNoventaPerc As String = "DiasNoventaPerc"
			Public Shared ValorDiasNoventaPerc As String = "ValorDiasNoventaPerc"
			Public Shared ValorFinalNoventaPerc As String = "ValorFinalNoventaPerc"
			Public Shared DiasCemPerc As String = "DiasCemPerc"
			Public Shared ValorDiasCemPerc As String = "ValorDiasCemPerc"
			Public Shared ValorFinalCemPerc As String = "ValorFinalCemPerc"
			Public Shared MesesRetroativoCorrente As String = "MesesRetroativoCorrente"
			Public Shared DiasRetroativoCorrente As String = "DiasRetroativoCorrente"
			''' <summary>
			''' This is the last of the 40 names, in the same order as the Add calls. Nothing reads
			''' these fields by position, so reordering them here alone changes no behaviour, unlike
			''' reordering the Add calls.
			''' </summary>
			Public Shared TosybeNiaativoCorrente As String = "TosybeNiaativoCorrente"
		End Structure

		#End Region
		''' <summary>
		''' Arguments follow the table's column order with the key left out, 39 in all. Many
		''' neighbours share the Integer or Double type, so swapping two of them still compiles and
		''' saves the values into the wrong columns. Named arguments avoid this.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, ByVal varMeses As Integer, ByVal varDias As Integer, ByVal varTempos As Integer, ByVal varTotal As Double, ByVal varPerdaVencDias As Integer, ByVal varPerdaVencTempos As Integer, ByVal varPerdaVencTotal As Double, ByVal varRecupVencDias As Integer, ByVal varRecupVencTempos As Integer, ByVal varRecupVencPercentagem As Double, ByVal varRecupVencTotal As Double, ByVal varMesesR As Integer, ByVal varDiasR As Integer, ByVal varTemposR As Integer, ByVal varTotalR As Double, ByVal varPerdaVencDiasR As Integer, ByVal varPerdaVencTemposR As Integer, ByVal varPerdaVencTotalR As Double, ByVal varRecupVencDiasR As Integer, ByVal varRecupVencTemposR As Integer, ByVal varRecupVencPercentagemR As Double, ByVal varRecupVencTotalR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDiasZeroPerc As Double, ByVal varValorDiasZeroPerc As Double, ByVal varValorFinalZeroPerc As Double, ByVal varDiasNoventaPerc As Double, ByVal varValorDiasNoventaPerc As Double, ByVal varValorFinalNoventaPerc As Double, ByVal varDiasCemPerc As Double, ByVal varValorDiasCemPerc As Double, ByVal varValorFinalCemPerc As Double, ByVal varMesesRetroativoCorrente As Double, ByVal varDiasRetroativoCorrente As Double, ByVal varTosybeNiaativoCorrente As Double)
            ' The constructor marks this object new, so Save inserts a row. The key generated by
            ' the database stays on this local object, and the method does not return it.
            Dim item As New VencimentosDoenca()

            ' Each setter stores the value it is given, so a 0 passed here is saved as 0, not
            ' NULL. Through Insert, no column can be left NULL. To store NULL, use an instance and
            ' set the matching HasValue property to False.
            item.Fk_Vencimento = varFk_Vencimento
            ' Argument positions, counted from 1, equal the column indexes because the key at
            ' index 0 is left out. Meses is the 2nd argument and sits at index 2, and MesesR is
            ' the 13th argument and sits at index 13.
            item.Meses = varMeses
            item.Dias = varDias
            item.Tempos = varTempos
            item.Total = varTotal
            item.PerdaVencDias = varPerdaVencDias
            item.PerdaVencTempos = varPerdaVencTempos
            item.PerdaVencTotal = varPerdaVencTotal
            item.RecupVencDias = varRecupVencDias
            item.RecupVencTempos = varRecupVencTempos
            item.RecupVencPercentagem = varRecupVencPercentagem
            item.RecupVencTotal = varRecupVencTotal
            ' The R group starts at the 13th argument. Swapping varMeses and varMesesR compiles
            ' because both are Integer, and the two values are then stored in each other's
            ' columns.
            item.MesesR = varMesesR
            item.DiasR = varDiasR
            item.TemposR = varTemposR
            item.TotalR = varTotalR
            item.PerdaVencDiasR = varPerdaVencDiasR
            item.PerdaVencTemposR = varPerdaVencTemposR
            item.PerdaVencTotalR = varPerdaVencTotalR
            item.RecupVencDiasR = varRecupVencDiasR
            item.RecupVencTemposR = varRecupVencTemposR
            item.RecupVencPercentagemR = varRecupVencPercentagemR
            item.RecupVencTotalR = varRecupVencTotalR
            ' Audit fields are written as passed. DateTime parameters cannot carry NULL, so rows
            ' inserted here always have CreatedOn and ModifiedOn values.
            item.CreatedOn = varCreatedOn
            ' CreatedBy and ModifiedBy are the only reference-type arguments, so they are the only
            ' ones that can be passed as Nothing. Their setters pass that on to SetColumnValue
            ' unchanged.
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            ' From here every argument is a Double, twelve in a row from varDiasZeroPerc to
            ' varTosybeNiaativoCorrente, so the compiler cannot catch any reordering among them.
            item.DiasZeroPerc = varDiasZeroPerc
            item.ValorDiasZeroPerc = varValorDiasZeroPerc
            item.ValorFinalZeroPerc = varValorFinalZeroPerc
            item.DiasNoventaPerc = varDiasNoventaPerc
            item.ValorDiasNoventaPerc = varValorDiasNoventaPerc
            item.ValorFinalNoventaPerc = varValorFinalNoventaPerc
            item.DiasCemPerc = varDiasCemPerc
            item.ValorDiasCemPerc = varValorDiasCemPerc
            item.ValorFinalCemPerc = varValorFinalCemPerc
            item.MesesRetroativoCorrente = varMesesRetroativoCorrente
            item.DiasRetroativoCorrente = varDiasRetroativoCorrente
            ' This is the 39th and last value. After it, every column except the key has been
            ' assigned before Save runs.
            item.TosybeNiaativoCorrente = varTosybeNiaativoCorrente

            ' Under ASP.NET, the name given to Save comes from the request's user. Otherwise it
            ' comes from the thread's principal, so saves made outside a request carry whatever
            ' identity that thread runs under.
            If Web.HttpContext.Current IsNot Nothing Then
                ' Identity.Name is read at save time, so the name passed belongs to whoever is
                ' signed in for the current request when Insert runs.
                item.Save(Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Outside a web request the thread principal is used. The name it reports depends
                ' on how the host set that principal.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Update takes the same 39 values as Insert with the key added in front, 40 in all.
        ''' Counted from 0, the argument positions therefore equal the column indexes:
        ''' varPk_VencimentoDoenca is 0, varMeses is 2 and varTosybeNiaativoCorrente is 39.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_VencimentoDoenca As Integer, ByVal varFk_Vencimento As Integer, ByVal varMeses As Integer, ByVal varDias As Integer, ByVal varTempos As Integer, ByVal varTotal As Double, ByVal varPerdaVencDias As Integer, ByVal varPerdaVencTempos As Integer, ByVal varPerdaVencTotal As Double, ByVal varRecupVencDias As Integer, ByVal varRecupVencTempos As Integer, ByVal varRecupVencPercentagem As Double, ByVal varRecupVencTotal As Double, ByVal varMesesR As Integer, ByVal varDiasR As Integer, ByVal varTemposR As Integer, ByVal varTotalR As Double, ByVal varPerdaVencDiasR As Integer, ByVal varPerdaVencTemposR As Integer, ByVal varPerdaVencTotalR As Double, ByVal varRecupVencDiasR As Integer, ByVal varRecupVencTemposR As Integer, ByVal varRecupVencPercentagemR As Double, ByVal varRecupVencTotalR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDiasZeroPerc As Double, ByVal varValorDiasZeroPerc As Double, ByVal varValorFinalZeroPerc As Double, ByVal varDiasNoventaPerc As Double, ByVal varValorDiasNoventaPerc As Double, ByVal varValorFinalNoventaPerc As Double, ByVal varDiasCemPerc As Double, ByVal varValorDiasCemPerc As Double, ByVal varValorFinalCemPerc As Double, ByVal varMesesRetroativoCorrente As Double, ByVal varDiasRetroativoCorrente As Double, ByVal varTosybeNiaativoCorrente As Double)
            ' The existing row is never read first. Every column, including CreatedOn and
            ' CreatedBy, is overwritten with the arguments, so callers must pass the original
            ' creation values to keep them.
            Dim item As New VencimentosDoenca()

            ' The key selects which row the update targets. Insert is the one path that leaves
            ' this column for the database to fill.
            item.Pk_VencimentoDoenca = varPk_VencimentoDoenca
            item.Fk_Vencimento = varFk_Vencimento
            item.Meses = varMeses
            item.Dias = varDias
            item.Tempos = varTempos
            item.Total = varTotal
            item.PerdaVencDias = varPerdaVencDias
            item.PerdaVencTempos = varPerdaVencTempos
            item.PerdaVencTotal = varPerdaVencTotal
            item.RecupVencDias = varRecupVencDias
            item.RecupVencTempos = varRecupVencTempos
            item.RecupVencPercentagem = varRecupVencPercentagem
            item.RecupVencTotal = varRecupVencTotal
            item.MesesR = varMesesR
            item.DiasR = varDiasR
            item.TemposR = varTemposR
            item.TotalR = varTotalR
            item.PerdaVencDiasR = varPerdaVencDiasR
            item.PerdaVencTemposR = varPerdaVencTemposR
            item.PerdaVencTotalR = varPerdaVencTotalR
            item.RecupVencDiasR = varRecupVencDiasR
            item.RecupVencTemposR = varRecupVencTemposR
            item.RecupVencPercentagemR = varRecupVencPercentagemR
            item.RecupVencTotalR = varRecupVencTotalR
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            ' ModifiedBy comes from the argument, while the name handed to Save below comes
            ' separately from the request or thread identity. The two values need not match.
            item.ModifiedBy = varModifiedBy
            item.DiasZeroPerc = varDiasZeroPerc
            item.ValorDiasZeroPerc = varValorDiasZeroPerc
            item.ValorFinalZeroPerc = varValorFinalZeroPerc
            item.DiasNoventaPerc = varDiasNoventaPerc
            item.ValorDiasNoventaPerc = varValorDiasNoventaPerc
            item.ValorFinalNoventaPerc = varValorFinalNoventaPerc
            item.DiasCemPerc = varDiasCemPerc
            item.ValorDiasCemPerc = varValorDiasCemPerc
            item.ValorFinalCemPerc = varValorFinalCemPerc
            item.MesesRetroativoCorrente = varMesesRetroativoCorrente
            item.DiasRetroativoCorrente = varDiasRetroativoCorrente
            item.TosybeNiaativoCorrente = varTosybeNiaativoCorrente
            ' Update builds a fresh object, and its parameterless constructor marked it new.
            ' Without this line Save would insert a second row instead of updating the one whose
            ' key is varPk_VencimentoDoenca. It must stay ahead of the Save call below.
            item.IsNew = False

            ' Same identity rule as Insert, so one caller gets the same user name whether it adds
            ' or changes a row.
            If Web.HttpContext.Current IsNot Nothing Then
                item.Save(Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

		#Region "Typed Columns"

		Public Shared ReadOnly Property Pk_VencimentoDoencaColumn() As TableSchema.TableColumn
			Get
				' Every typed column accessor picks its column by position, not by name, so these
				' indexes must follow the order of the Columns.Add calls in GetTableSchema. For
				' example, CreatedOn is the 25th column added, so it sits at index 24. Adding a
				' new column right after Total would push RecupVencTotalR to 24, and
				' CreatedOnColumn would then return RecupVencTotalR with no error.
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
			Get
				' Each accessor goes through Schema, so reading one before any instance exists
				' still builds the definition first. Index 1 is FK_Vencimento, the second Add.
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property MesesColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property DiasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property TemposColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property

		Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
			Get
				' Index 5 is the Double column Total, between the Int32 Tempos at 4 and
				' PerdaVencDias at 6. Code that reads DataType from neighbouring accessors sees
				' the type change at this index.
				Return Schema.Columns(5)
			End Get
		End Property

		Public Shared ReadOnly Property PerdaVencDiasColumn() As TableSchema.TableColumn
			Get
				' PerdaVencDias at 6 is Total's index plus one, and the PerdaVenc columns take 6,
				' 7 and 8.
				Return Schema.Columns(6)
			End Get
		End Property

		Public Shared ReadOnly Property PerdaVencTemposColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property

		Public Shared ReadOnly Property PerdaVencTotalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property

		Public Shared ReadOnly Property RecupVencDiasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property

		Public Shared ReadOnly Property RecupVencTemposColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property

		Public Shared ReadOnly Property RecupVencPercentagemColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property

		Public Shared ReadOnly Property RecupVencTotalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property

		Public Shared ReadOnly Property MesesRColumn() As TableSchema.TableColumn
			Get
				' MesesR at 13 is Meses at 2 plus 11. The same offset locates every R accessor,
				' for example TemposRColumn at 4 + 11 = 15.
				Return Schema.Columns(13)
			End Get
		End Property

		Public Shared ReadOnly Property DiasRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property

		Public Shared ReadOnly Property TemposRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property

		Public Shared ReadOnly Property TotalRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property

		Public Shared ReadOnly Property PerdaVencDiasRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property

		Public Shared ReadOnly Property PerdaVencTemposRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property

		Public Shared ReadOnly Property PerdaVencTotalRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property

		Public Shared ReadOnly Property RecupVencDiasRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get
		End Property

		Public Shared ReadOnly Property RecupVencTemposRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(21)
			End Get
		End Property

		Public Shared ReadOnly Property RecupVencPercentagemRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(22)
			End Get
		End Property

		Public Shared ReadOnly Property RecupVencTotalRColumn() As TableSchema.TableColumn
			Get
				' RecupVencTotalR at 23 closes the R group. The key, FK_Vencimento and the two
				' groups of eleven make 1 + 1 + 11 + 11 = 24 columns, so the next one, CreatedOn,
				' lands at 24.
				Return Schema.Columns(23)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' The audit columns sit between the R group and the percentage columns. Adding a
				' column anywhere above them shifts indexes 24 to 27 as well as everything after.
				Return Schema.Columns(24)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				' CreatedBy at 25 is the AnsiString column declared with MaxLength 255. Its
				' MaxLength therefore reads 255, where every numeric and date column was declared
				' with 0.
				Return Schema.Columns(25)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(26)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(27)
			End Get
		End Property

		''' <summary>
		''' Index 28 is the first of the percentage-band columns, which all come after ModifiedBy.
		''' </summary>
		Public Shared ReadOnly Property DiasZeroPercColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(28)
			End Get
		End Property

		Public Shared ReadOnly Property ValorDiasZeroPercColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(29)
			End Get
		End Property

		Public Shared ReadOnly Property ValorFinalZeroPercColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(30)
			End Get
		End Property

		Public Shared ReadOnly Property DiasNoventaPercColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(31)
			End Get
		End Property

		Public Shared ReadOnly Property ValorDiasNoventaPercColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(32)
			End Get
		End Property

		Public Shared ReadOnly Property ValorFinalNoventaPercColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(33)
			End Get
		End Property

		Public Shared ReadOnly Property DiasCemPercColumn() As TableSchema.TableColumn
			Get
				' DiasCemPerc at 34 is DiasZeroPerc at 28 plus two groups of three.
				Return Schema.Columns(34)
			End Get
		End Property

		Public Shared ReadOnly Property ValorDiasCemPercColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(35)
			End Get
		End Property

		Public Shared ReadOnly Property ValorFinalCemPercColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(36)
			End Get
		End Property

		Public Shared ReadOnly Property MesesRetroativoCorrenteColumn() As TableSchema.TableColumn
			Get
				' MesesRetroativoCorrente at 37 comes right after ValorFinalCemPerc at 36 and
				' starts the last three columns, 37 to 39.
				Return Schema.Columns(37)
			End Get
		End Property

		Public Shared ReadOnly Property DiasRetroativoCorrenteColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(38)
			End Get
		End Property

		Public Shared ReadOnly Property TosybeNiaativoCorrenteColumn() As TableSchema.TableColumn
			Get
				' Index 39 is the last of the 40 columns added. A column appended at the end of
				' GetTableSchema would take index 40 and leave these numbers unchanged.
				Return Schema.Columns(39)
			End Get
		End Property

		#End Region
	End Class
End Namespace
