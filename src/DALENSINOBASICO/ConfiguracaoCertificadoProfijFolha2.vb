' Maps rows of the D_ConfiguracaoCertificadoProfijFolha2 table to objects through SubSonic's
' ActiveRecord base. A shared table schema of 64 columns is built once, on first use, and
' registered with the SubSonicProviderEnsinoBasico provider. Every constructor and the Schema
' property build the schema first, because all column reads and writes look it up. The row has an
' integer key, 59 nullable decimals and four audit columns. The typed properties read and write
' through GetColumnValue and SetColumnValue by column name. Each decimal reads 0 for NULL and has
' a companion HasValue flag that can clear the column or fill it with 0. The static Insert and
' Update helpers save a whole row in one call. The positional column accessors depend on the order
' in which the columns are added to the schema.
Imports System
Imports System.Xml.Serialization
Imports SubSonic.DataService
Imports SubSonic.SqlQuery
Imports SubSonic


Namespace LorroTix.DALENSINOBASICO

''' <summary>
''' ActiveRecord class which wraps the D_ConfiguracaoCertificadoProfijFolha2 table.
''' </summary>
<Serializable()> _
Public Class ConfiguracaoCertificadoProfijFolha2 
    Inherits ActiveRecord(Of ConfiguracaoCertificadoProfijFolha2)

#Region ".ctors and Default Settings"


    ''' <summary>
    ''' Creates an unsaved row. The schema is built before SetDefaults runs, so the defaults have
    ''' column definitions to work against. MarkNew then makes a later Save issue an insert. Insert
    ''' relies on this constructor for its starting object.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With True, ForceDefaults applies the database defaults. With False, no default-setting call
    ''' runs at all, unlike the parameterless constructor, which always calls SetDefaults. In both
    ''' cases the object is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Shared default step for the parameterless, key and column/value constructors, so each
    ''' applies SetDefaults before marking or loading.
    ''' </summary>
    Private Sub InitSetDefaults()

        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by its primary key after defaults are applied. MarkNew is not called,
    ''' so the object's new or existing state is whatever LoadByKey leaves.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row whose named column equals columnValue. Pass a name from the Columns structure,
    ''' for example Columns.Posicao3, so that it matches the schema's column name exactly.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called by every constructor and by Schema. It only delegates, and GetTableSchema decides
    ''' whether any work is needed.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Shared table definition for the class. Reading it guarantees that the schema exists, which
    ''' is why CreateQuery and every typed column accessor go through this property rather than
    ''' reading BaseSchema directly.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema stays Nothing until GetTableSchema has run once, so the first reader
            ' triggers the build.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the table definition once and publishes it twice: as the inherited BaseSchema and as
    ''' a schema registered with the provider under the table name. The column order here fixes the
    ''' indexes that the typed column accessors return.
    ''' </summary>
    Private Shared Sub GetTableSchema()

        ' Guard against repeated constructor calls rebuilding or re-registering the schema.
        ' IsSchemaInitialized is inherited shared state, so one build serves every instance.
        If Not IsSchemaInitialized Then

            'Schema declaration
            Dim schemaTable As TableSchema.Table
            ' Binds the table to the provider named SubSonicProviderEnsinoBasico. The same name is
            ' used again when the finished schema is registered at the end of this method.
            schemaTable = New TableSchema.Table("D_ConfiguracaoCertificadoProfijFolha2", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            ' The column collection starts empty and each Add appends to it. The Nth Add therefore
            ' becomes Columns(N-1); for example, the key is the first Add and becomes Columns(0).
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            ' Sets the owning database schema of the table to dbo.
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPk_ConfiguracaoCertificadoProfijFolha2 As New TableSchema.TableColumn(schemaTable)
            ' Index 0 is the integer key, which is the only column that is non-nullable,
            ' auto-incremented and marked as the primary key. Insert never assigns it, while
            ' Update must supply it. The same name string appears in
            ' Columns.Pk_ConfiguracaoCertificadoProfijFolha2.
            colvarPk_ConfiguracaoCertificadoProfijFolha2.ColumnName = "PK_ConfiguracaoCertificadoProfijFolha2"
            colvarPk_ConfiguracaoCertificadoProfijFolha2.DataType = DbType.Int32
            colvarPk_ConfiguracaoCertificadoProfijFolha2.MaxLength = 0
            colvarPk_ConfiguracaoCertificadoProfijFolha2.AutoIncrement = True
            colvarPk_ConfiguracaoCertificadoProfijFolha2.IsNullable = False
            colvarPk_ConfiguracaoCertificadoProfijFolha2.IsPrimaryKey = True
            colvarPk_ConfiguracaoCertificadoProfijFolha2.IsForeignKey = False
            colvarPk_ConfiguracaoCertificadoProfijFolha2.IsReadOnly = False

            schemaTable.Columns.Add(colvarPk_ConfiguracaoCertificadoProfijFolha2)

            ' Index 1 is the first of 59 nullable decimal columns, which run through index 59.
            ' MaxLength is 0 on every non-string column; only CreatedBy and ModifiedBy carry a
            ' length, of 50.
            Dim colvarDataPAFX As New TableSchema.TableColumn(schemaTable)
            colvarDataPAFX.ColumnName = "DataPAFX"
            colvarDataPAFX.DataType = DbType.Decimal
            colvarDataPAFX.MaxLength = 0
            colvarDataPAFX.AutoIncrement = False
            ' Because the column is nullable, DataPAFXHasValue = False can store NULL here; the
            ' DataPAFX getter then reports 0 for it.
            colvarDataPAFX.IsNullable = True
            colvarDataPAFX.IsPrimaryKey = False
            colvarDataPAFX.IsForeignKey = False
            colvarDataPAFX.IsReadOnly = False

            schemaTable.Columns.Add(colvarDataPAFX)

            ' Index 2. DataPAFYColumn fetches this column by that position.
            Dim colvarDataPAFY As New TableSchema.TableColumn(schemaTable)
            colvarDataPAFY.ColumnName = "DataPAFY"
            colvarDataPAFY.DataType = DbType.Decimal
            colvarDataPAFY.MaxLength = 0
            colvarDataPAFY.AutoIncrement = False
            colvarDataPAFY.IsNullable = True
            colvarDataPAFY.IsPrimaryKey = False
            colvarDataPAFY.IsForeignKey = False
            colvarDataPAFY.IsReadOnly = False

            schemaTable.Columns.Add(colvarDataPAFY)

            ' Index 3. Moving this block above DataPAFY would swap what NotaPAFXColumn and
            ' DataPAFYColumn return.
            Dim colvarNotaPAFX As New TableSchema.TableColumn(schemaTable)
            colvarNotaPAFX.ColumnName = "NotaPAFX"
            colvarNotaPAFX.DataType = DbType.Decimal
            colvarNotaPAFX.MaxLength = 0
            colvarNotaPAFX.AutoIncrement = False
            colvarNotaPAFX.IsNullable = True
            colvarNotaPAFX.IsPrimaryKey = False
            colvarNotaPAFX.IsForeignKey = False
            colvarNotaPAFX.IsReadOnly = False

            schemaTable.Columns.Add(colvarNotaPAFX)

            ' Index 4, read by position through NotaPAFYColumn.
            Dim colvarNotaPAFY As New TableSchema.TableColumn(schemaTable)
            colvarNotaPAFY.ColumnName = "NotaPAFY"
            colvarNotaPAFY.DataType = DbType.Decimal
            colvarNotaPAFY.MaxLength = 0
            colvarNotaPAFY.AutoIncrement = False
            colvarNotaPAFY.IsNullable = True
            colvarNotaPAFY.IsPrimaryKey = False
            colvarNotaPAFY.IsForeignKey = False
            colvarNotaPAFY.IsReadOnly = False

            schemaTable.Columns.Add(colvarNotaPAFY)

            ' Index 5. The Schema.Columns(5) call in DataConclusaoXColumn depends on the key and
            ' the four decimal blocks before this one.
            Dim colvarDataConclusaoX As New TableSchema.TableColumn(schemaTable)
            colvarDataConclusaoX.ColumnName = "DataConclusaoX"
            colvarDataConclusaoX.DataType = DbType.Decimal
            colvarDataConclusaoX.MaxLength = 0
            colvarDataConclusaoX.AutoIncrement = False
            colvarDataConclusaoX.IsNullable = True
            colvarDataConclusaoX.IsPrimaryKey = False
            colvarDataConclusaoX.IsForeignKey = False
            colvarDataConclusaoX.IsReadOnly = False

            schemaTable.Columns.Add(colvarDataConclusaoX)

            ' Index 6. The typed accessor for this slot is DataConclusaoYColumn.
            Dim colvarDataConclusaoY As New TableSchema.TableColumn(schemaTable)
            colvarDataConclusaoY.ColumnName = "DataConclusaoY"
            colvarDataConclusaoY.DataType = DbType.Decimal
            colvarDataConclusaoY.MaxLength = 0
            colvarDataConclusaoY.AutoIncrement = False
            colvarDataConclusaoY.IsNullable = True
            colvarDataConclusaoY.IsPrimaryKey = False
            colvarDataConclusaoY.IsForeignKey = False
            colvarDataConclusaoY.IsReadOnly = False

            schemaTable.Columns.Add(colvarDataConclusaoY)

            ' Index 7, the first of the MediaFinal pair, which occupies indexes 7 and 8.
            Dim colvarMediaFinalX As New TableSchema.TableColumn(schemaTable)
            colvarMediaFinalX.ColumnName = "MediaFinalX"
            colvarMediaFinalX.DataType = DbType.Decimal
            colvarMediaFinalX.MaxLength = 0
            colvarMediaFinalX.AutoIncrement = False
            colvarMediaFinalX.IsNullable = True
            colvarMediaFinalX.IsPrimaryKey = False
            colvarMediaFinalX.IsForeignKey = False
            colvarMediaFinalX.IsReadOnly = False

            schemaTable.Columns.Add(colvarMediaFinalX)

            ' Index 8. MediaFinalYColumn returns Schema.Columns(8).
            Dim colvarMediaFinalY As New TableSchema.TableColumn(schemaTable)
            colvarMediaFinalY.ColumnName = "MediaFinalY"
            colvarMediaFinalY.DataType = DbType.Decimal
            colvarMediaFinalY.MaxLength = 0
            colvarMediaFinalY.AutoIncrement = False
            colvarMediaFinalY.IsNullable = True
            colvarMediaFinalY.IsPrimaryKey = False
            colvarMediaFinalY.IsForeignKey = False
            colvarMediaFinalY.IsReadOnly = False

            schemaTable.Columns.Add(colvarMediaFinalY)

            ' Index 9, the first of the LocalCertificado pair.
            Dim colvarLocalCertificadoX As New TableSchema.TableColumn(schemaTable)
            colvarLocalCertificadoX.ColumnName = "LocalCertificadoX"
            colvarLocalCertificadoX.DataType = DbType.Decimal
            colvarLocalCertificadoX.MaxLength = 0
            colvarLocalCertificadoX.AutoIncrement = False
            colvarLocalCertificadoX.IsNullable = True
            colvarLocalCertificadoX.IsPrimaryKey = False
            colvarLocalCertificadoX.IsForeignKey = False
            colvarLocalCertificadoX.IsReadOnly = False

            schemaTable.Columns.Add(colvarLocalCertificadoX)

            ' Index 10, the slot that LocalCertificadoYColumn reads.
            Dim colvarLocalCertificadoY As New TableSchema.TableColumn(schemaTable)
            colvarLocalCertificadoY.ColumnName = "LocalCertificadoY"
            colvarLocalCertificadoY.DataType = DbType.Decimal
            colvarLocalCertificadoY.MaxLength = 0
            colvarLocalCertificadoY.AutoIncrement = False
            colvarLocalCertificadoY.IsNullable = True
            colvarLocalCertificadoY.IsPrimaryKey = False
            colvarLocalCertificadoY.IsForeignKey = False
            colvarLocalCertificadoY.IsReadOnly = False

            schemaTable.Columns.Add(colvarLocalCertificadoY)

            ' Index 11. The Dia, Mes and Ano pairs fill indexes 11 through 16, in that order.
            Dim colvarDiaDataCertificadoX As New TableSchema.TableColumn(schemaTable)
            colvarDiaDataCertificadoX.ColumnName = "DiaDataCertificadoX"
            colvarDiaDataCertificadoX.DataType = DbType.Decimal
            colvarDiaDataCertificadoX.MaxLength = 0
            colvarDiaDataCertificadoX.AutoIncrement = False
            colvarDiaDataCertificadoX.IsNullable = True
            colvarDiaDataCertificadoX.IsPrimaryKey = False
            colvarDiaDataCertificadoX.IsForeignKey = False
            colvarDiaDataCertificadoX.IsReadOnly = False

            schemaTable.Columns.Add(colvarDiaDataCertificadoX)

            ' Index 12, the second column of the Dia pair.
            Dim colvarDiaDataCertificadoY As New TableSchema.TableColumn(schemaTable)
            colvarDiaDataCertificadoY.ColumnName = "DiaDataCertificadoY"
            colvarDiaDataCertificadoY.DataType = DbType.Decimal
            colvarDiaDataCertificadoY.MaxLength = 0
            colvarDiaDataCertificadoY.AutoIncrement = False
            colvarDiaDataCertificadoY.IsNullable = True
            colvarDiaDataCertificadoY.IsPrimaryKey = False
            colvarDiaDataCertificadoY.IsForeignKey = False
            colvarDiaDataCertificadoY.IsReadOnly = False

            schemaTable.Columns.Add(colvarDiaDataCertificadoY)

            ' Index 13, the slot used by MesDataCertificadoXColumn.
            Dim colvarMesDataCertificadoX As New TableSchema.TableColumn(schemaTable)
            colvarMesDataCertificadoX.ColumnName = "MesDataCertificadoX"
            colvarMesDataCertificadoX.DataType = DbType.Decimal
            colvarMesDataCertificadoX.MaxLength = 0
            colvarMesDataCertificadoX.AutoIncrement = False
            colvarMesDataCertificadoX.IsNullable = True
            colvarMesDataCertificadoX.IsPrimaryKey = False
            colvarMesDataCertificadoX.IsForeignKey = False
            colvarMesDataCertificadoX.IsReadOnly = False

            schemaTable.Columns.Add(colvarMesDataCertificadoX)

            ' Index 14, which MesDataCertificadoYColumn returns.
            Dim colvarMesDataCertificadoY As New TableSchema.TableColumn(schemaTable)
            colvarMesDataCertificadoY.ColumnName = "MesDataCertificadoY"
            colvarMesDataCertificadoY.DataType = DbType.Decimal
            colvarMesDataCertificadoY.MaxLength = 0
            colvarMesDataCertificadoY.AutoIncrement = False
            colvarMesDataCertificadoY.IsNullable = True
            colvarMesDataCertificadoY.IsPrimaryKey = False
            colvarMesDataCertificadoY.IsForeignKey = False
            colvarMesDataCertificadoY.IsReadOnly = False

            schemaTable.Columns.Add(colvarMesDataCertificadoY)

            ' Index 15, the first of the Ano pair.
            Dim colvarAnoDataCertificadoX As New TableSchema.TableColumn(schemaTable)
            colvarAnoDataCertificadoX.ColumnName = "AnoDataCertificadoX"
            colvarAnoDataCertificadoX.DataType = DbType.Decimal
            colvarAnoDataCertificadoX.MaxLength = 0
            colvarAnoDataCertificadoX.AutoIncrement = False
            colvarAnoDataCertificadoX.IsNullable = True
            colvarAnoDataCertificadoX.IsPrimaryKey = False
            colvarAnoDataCertificadoX.IsForeignKey = False
            colvarAnoDataCertificadoX.IsReadOnly = False

            schemaTable.Columns.Add(colvarAnoDataCertificadoX)

            ' Index 16, the last column before the Posicao run begins at index 17.
            Dim colvarAnoDataCertificadoY As New TableSchema.TableColumn(schemaTable)
            colvarAnoDataCertificadoY.ColumnName = "AnoDataCertificadoY"
            colvarAnoDataCertificadoY.DataType = DbType.Decimal
            colvarAnoDataCertificadoY.MaxLength = 0
            colvarAnoDataCertificadoY.AutoIncrement = False
            colvarAnoDataCertificadoY.IsNullable = True
            colvarAnoDataCertificadoY.IsPrimaryKey = False
            colvarAnoDataCertificadoY.IsForeignKey = False
            colvarAnoDataCertificadoY.IsReadOnly = False

            schemaTable.Columns.Add(colvarAnoDataCertificadoY)

            ' Posicao1 sits at index 17 because the key and sixteen decimal columns come before
            ' it. Throughout the run, Posicao n is at index n + 16; for example, Posicao38 is at
            ' 38 + 16 = 54.
            Dim colvarPosicao1 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao1.ColumnName = "Posicao1"
            colvarPosicao1.DataType = DbType.Decimal
            colvarPosicao1.MaxLength = 0
            colvarPosicao1.AutoIncrement = False
            colvarPosicao1.IsNullable = True
            colvarPosicao1.IsPrimaryKey = False
            colvarPosicao1.IsForeignKey = False
            colvarPosicao1.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao1)

            ' Posicao2 is at index 2 + 16 = 18.
            Dim colvarPosicao2 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao2.ColumnName = "Posicao2"
            colvarPosicao2.DataType = DbType.Decimal
            colvarPosicao2.MaxLength = 0
            colvarPosicao2.AutoIncrement = False
            colvarPosicao2.IsNullable = True
            colvarPosicao2.IsPrimaryKey = False
            colvarPosicao2.IsForeignKey = False
            colvarPosicao2.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao2)

            ' Posicao3 is at index 19.
            Dim colvarPosicao3 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao3.ColumnName = "Posicao3"
            colvarPosicao3.DataType = DbType.Decimal
            colvarPosicao3.MaxLength = 0
            colvarPosicao3.AutoIncrement = False
            colvarPosicao3.IsNullable = True
            colvarPosicao3.IsPrimaryKey = False
            colvarPosicao3.IsForeignKey = False
            colvarPosicao3.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao3)

            ' Posicao4 is at index 20.
            Dim colvarPosicao4 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao4.ColumnName = "Posicao4"
            colvarPosicao4.DataType = DbType.Decimal
            colvarPosicao4.MaxLength = 0
            colvarPosicao4.AutoIncrement = False
            colvarPosicao4.IsNullable = True
            colvarPosicao4.IsPrimaryKey = False
            colvarPosicao4.IsForeignKey = False
            colvarPosicao4.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao4)

            ' Posicao5 is at index 21.
            Dim colvarPosicao5 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao5.ColumnName = "Posicao5"
            colvarPosicao5.DataType = DbType.Decimal
            colvarPosicao5.MaxLength = 0
            colvarPosicao5.AutoIncrement = False
            colvarPosicao5.IsNullable = True
            colvarPosicao5.IsPrimaryKey = False
            colvarPosicao5.IsForeignKey = False
            colvarPosicao5.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao5)

            ' Posicao6 is at index 22.
            Dim colvarPosicao6 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao6.ColumnName = "Posicao6"
            colvarPosicao6.DataType = DbType.Decimal
            colvarPosicao6.MaxLength = 0
            colvarPosicao6.AutoIncrement = False
            colvarPosicao6.IsNullable = True
            colvarPosicao6.IsPrimaryKey = False
            colvarPosicao6.IsForeignKey = False
            colvarPosicao6.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao6)

            ' Posicao7 is at index 23.
            Dim colvarPosicao7 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao7.ColumnName = "Posicao7"
            colvarPosicao7.DataType = DbType.Decimal
            colvarPosicao7.MaxLength = 0
            colvarPosicao7.AutoIncrement = False
            colvarPosicao7.IsNullable = True
            colvarPosicao7.IsPrimaryKey = False
            colvarPosicao7.IsForeignKey = False
            colvarPosicao7.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao7)

            ' Posicao8 is at index 24.
            Dim colvarPosicao8 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao8.ColumnName = "Posicao8"
            colvarPosicao8.DataType = DbType.Decimal
            colvarPosicao8.MaxLength = 0
            colvarPosicao8.AutoIncrement = False
            colvarPosicao8.IsNullable = True
            colvarPosicao8.IsPrimaryKey = False
            colvarPosicao8.IsForeignKey = False
            colvarPosicao8.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao8)

            ' Posicao9 is at index 25.
            Dim colvarPosicao9 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao9.ColumnName = "Posicao9"
            colvarPosicao9.DataType = DbType.Decimal
            colvarPosicao9.MaxLength = 0
            colvarPosicao9.AutoIncrement = False
            colvarPosicao9.IsNullable = True
            colvarPosicao9.IsPrimaryKey = False
            colvarPosicao9.IsForeignKey = False
            colvarPosicao9.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao9)

            ' Posicao10 is at index 10 + 16 = 26.
            Dim colvarPosicao10 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao10.ColumnName = "Posicao10"
            colvarPosicao10.DataType = DbType.Decimal
            colvarPosicao10.MaxLength = 0
            colvarPosicao10.AutoIncrement = False
            colvarPosicao10.IsNullable = True
            colvarPosicao10.IsPrimaryKey = False
            colvarPosicao10.IsForeignKey = False
            colvarPosicao10.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao10)

            ' Posicao11 is at index 27.
            Dim colvarPosicao11 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao11.ColumnName = "Posicao11"
            colvarPosicao11.DataType = DbType.Decimal
            colvarPosicao11.MaxLength = 0
            colvarPosicao11.AutoIncrement = False
            colvarPosicao11.IsNullable = True
            colvarPosicao11.IsPrimaryKey = False
            colvarPosicao11.IsForeignKey = False
            colvarPosicao11.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao11)

            ' Posicao12 is at index 28.
            Dim colvarPosicao12 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao12.ColumnName = "Posicao12"
            colvarPosicao12.DataType = DbType.Decimal
            colvarPosicao12.MaxLength = 0
            colvarPosicao12.AutoIncrement = False
            colvarPosicao12.IsNullable = True
            colvarPosicao12.IsPrimaryKey = False
            colvarPosicao12.IsForeignKey = False
            colvarPosicao12.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao12)

            ' Posicao13 is at index 29.
            Dim colvarPosicao13 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao13.ColumnName = "Posicao13"
            colvarPosicao13.DataType = DbType.Decimal
            colvarPosicao13.MaxLength = 0
            colvarPosicao13.AutoIncrement = False
            colvarPosicao13.IsNullable = True
            colvarPosicao13.IsPrimaryKey = False
            colvarPosicao13.IsForeignKey = False
            colvarPosicao13.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao13)

            ' Posicao14 is at index 30.
            Dim colvarPosicao14 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao14.ColumnName = "Posicao14"
            colvarPosicao14.DataType = DbType.Decimal
            colvarPosicao14.MaxLength = 0
            colvarPosicao14.AutoIncrement = False
            colvarPosicao14.IsNullable = True
            colvarPosicao14.IsPrimaryKey = False
            colvarPosicao14.IsForeignKey = False
            colvarPosicao14.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao14)

            ' Posicao15 is at index 31.
            Dim colvarPosicao15 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao15.ColumnName = "Posicao15"
            colvarPosicao15.DataType = DbType.Decimal
            colvarPosicao15.MaxLength = 0
            colvarPosicao15.AutoIncrement = False
            colvarPosicao15.IsNullable = True
            colvarPosicao15.IsPrimaryKey = False
            colvarPosicao15.IsForeignKey = False
            colvarPosicao15.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao15)

            ' Posicao16 is at index 32.
            Dim colvarPosicao16 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao16.ColumnName = "Posicao16"
            colvarPosicao16.DataType = DbType.Decimal
            colvarPosicao16.MaxLength = 0
            colvarPosicao16.AutoIncrement = False
            colvarPosicao16.IsNullable = True
            colvarPosicao16.IsPrimaryKey = False
            colvarPosicao16.IsForeignKey = False
            colvarPosicao16.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao16)

            ' Posicao17 is at index 33.
            Dim colvarPosicao17 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao17.ColumnName = "Posicao17"
            colvarPosicao17.DataType = DbType.Decimal
            colvarPosicao17.MaxLength = 0
            colvarPosicao17.AutoIncrement = False
            colvarPosicao17.IsNullable = True
            colvarPosicao17.IsPrimaryKey = False
            colvarPosicao17.IsForeignKey = False
            colvarPosicao17.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao17)

            ' Posicao18 is at index 34.
            Dim colvarPosicao18 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao18.ColumnName = "Posicao18"
            colvarPosicao18.DataType = DbType.Decimal
            colvarPosicao18.MaxLength = 0
            colvarPosicao18.AutoIncrement = False
            colvarPosicao18.IsNullable = True
            colvarPosicao18.IsPrimaryKey = False
            colvarPosicao18.IsForeignKey = False
            colvarPosicao18.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao18)

            ' Posicao19 is at index 35.
            Dim colvarPosicao19 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao19.ColumnName = "Posicao19"
            colvarPosicao19.DataType = DbType.Decimal
            colvarPosicao19.MaxLength = 0
            colvarPosicao19.AutoIncrement = False
            colvarPosicao19.IsNullable = True
            colvarPosicao19.IsPrimaryKey = False
            colvarPosicao19.IsForeignKey = False
            colvarPosicao19.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao19)

            ' Posicao20 is at index 20 + 16 = 36.
            Dim colvarPosicao20 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao20.ColumnName = "Posicao20"
            colvarPosicao20.DataType = DbType.Decimal
            colvarPosicao20.MaxLength = 0
            colvarPosicao20.AutoIncrement = False
            colvarPosicao20.IsNullable = True
            colvarPosicao20.IsPrimaryKey = False
            colvarPosicao20.IsForeignKey = False
            colvarPosicao20.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao20)

            ' Posicao21 is at index 37.
            Dim colvarPosicao21 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao21.ColumnName = "Posicao21"
            colvarPosicao21.DataType = DbType.Decimal
            colvarPosicao21.MaxLength = 0
            colvarPosicao21.AutoIncrement = False
            colvarPosicao21.IsNullable = True
            colvarPosicao21.IsPrimaryKey = False
            colvarPosicao21.IsForeignKey = False
            colvarPosicao21.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao21)

            ' Posicao22 is at index 38.
            Dim colvarPosicao22 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao22.ColumnName = "Posicao22"
            colvarPosicao22.DataType = DbType.Decimal
            colvarPosicao22.MaxLength = 0
            colvarPosicao22.AutoIncrement = False
            colvarPosicao22.IsNullable = True
            colvarPosicao22.IsPrimaryKey = False
            colvarPosicao22.IsForeignKey = False
            colvarPosicao22.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao22)

            ' Posicao23 is at index 39.
            Dim colvarPosicao23 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao23.ColumnName = "Posicao23"
            colvarPosicao23.DataType = DbType.Decimal
            colvarPosicao23.MaxLength = 0
            colvarPosicao23.AutoIncrement = False
            colvarPosicao23.IsNullable = True
            colvarPosicao23.IsPrimaryKey = False
            colvarPosicao23.IsForeignKey = False
            colvarPosicao23.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao23)

            ' Posicao24 is at index 40.
            Dim colvarPosicao24 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao24.ColumnName = "Posicao24"
            colvarPosicao24.DataType = DbType.Decimal
            colvarPosicao24.MaxLength = 0
            colvarPosicao24.AutoIncrement = False
            colvarPosicao24.IsNullable = True
            colvarPosicao24.IsPrimaryKey = False
            colvarPosicao24.IsForeignKey = False
            colvarPosicao24.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao24)

            ' Posicao25 is at index 41.
            Dim colvarPosicao25 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao25.ColumnName = "Posicao25"
            colvarPosicao25.DataType = DbType.Decimal
            colvarPosicao25.MaxLength = 0
            colvarPosicao25.AutoIncrement = False
            colvarPosicao25.IsNullable = True
            colvarPosicao25.IsPrimaryKey = False
            colvarPosicao25.IsForeignKey = False
            colvarPosicao25.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao25)

            ' Posicao26 is at index 42.
            Dim colvarPosicao26 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao26.ColumnName = "Posicao26"
            colvarPosicao26.DataType = DbType.Decimal
            colvarPosicao26.MaxLength = 0
            colvarPosicao26.AutoIncrement = False
            colvarPosicao26.IsNullable = True
            colvarPosicao26.IsPrimaryKey = False
            colvarPosicao26.IsForeignKey = False
            colvarPosicao26.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao26)

            ' Posicao27 is at index 43.
            Dim colvarPosicao27 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao27.ColumnName = "Posicao27"
            colvarPosicao27.DataType = DbType.Decimal
            colvarPosicao27.MaxLength = 0
            colvarPosicao27.AutoIncrement = False
            colvarPosicao27.IsNullable = True
            colvarPosicao27.IsPrimaryKey = False
            colvarPosicao27.IsForeignKey = False
            colvarPosicao27.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao27)

            ' Posicao28 is at index 44.
            Dim colvarPosicao28 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao28.ColumnName = "Posicao28"
            colvarPosicao28.DataType = DbType.Decimal
            colvarPosicao28.MaxLength = 0
            colvarPosicao28.AutoIncrement = False
            colvarPosicao28.IsNullable = True
            colvarPosicao28.IsPrimaryKey = False
            colvarPosicao28.IsForeignKey = False
            colvarPosicao28.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao28)

            ' Posicao29 is at index 45.
            Dim colvarPosicao29 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao29.ColumnName = "Posicao29"
            colvarPosicao29.DataType = DbType.Decimal
            colvarPosicao29.MaxLength = 0
            colvarPosicao29.AutoIncrement = False
            colvarPosicao29.IsNullable = True
            colvarPosicao29.IsPrimaryKey = False
            colvarPosicao29.IsForeignKey = False
            colvarPosicao29.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao29)

            ' Posicao30 is at index 30 + 16 = 46.
            Dim colvarPosicao30 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao30.ColumnName = "Posicao30"
            colvarPosicao30.DataType = DbType.Decimal
            colvarPosicao30.MaxLength = 0
            colvarPosicao30.AutoIncrement = False
            colvarPosicao30.IsNullable = True
            colvarPosicao30.IsPrimaryKey = False
            colvarPosicao30.IsForeignKey = False
            colvarPosicao30.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao30)

            ' Posicao31 is at index 47.
            Dim colvarPosicao31 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao31.ColumnName = "Posicao31"
            colvarPosicao31.DataType = DbType.Decimal
            colvarPosicao31.MaxLength = 0
            colvarPosicao31.AutoIncrement = False
            colvarPosicao31.IsNullable = True
            colvarPosicao31.IsPrimaryKey = False
            colvarPosicao31.IsForeignKey = False
            colvarPosicao31.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao31)

            ' Posicao32 is at index 48.
            Dim colvarPosicao32 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao32.ColumnName = "Posicao32"
            colvarPosicao32.DataType = DbType.Decimal
            colvarPosicao32.MaxLength = 0
            colvarPosicao32.AutoIncrement = False
            colvarPosicao32.IsNullable = True
            colvarPosicao32.IsPrimaryKey = False
            colvarPosicao32.IsForeignKey = False
            colvarPosicao32.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao32)

            ' Posicao33 is at index 49.
            Dim colvarPosicao33 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao33.ColumnName = "Posicao33"
            colvarPosicao33.DataType = DbType.Decimal
            colvarPosicao33.MaxLength = 0
            colvarPosicao33.AutoIncrement = False
            colvarPosicao33.IsNullable = True
            colvarPosicao33.IsPrimaryKey = False
            colvarPosicao33.IsForeignKey = False
            colvarPosicao33.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao33)

            ' Posicao34 is at index 50.
            Dim colvarPosicao34 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao34.ColumnName = "Posicao34"
            colvarPosicao34.DataType = DbType.Decimal
            colvarPosicao34.MaxLength = 0
            colvarPosicao34.AutoIncrement = False
            colvarPosicao34.IsNullable = True
            colvarPosicao34.IsPrimaryKey = False
            colvarPosicao34.IsForeignKey = False
            colvarPosicao34.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao34)

            ' Posicao35 is at index 51.
            Dim colvarPosicao35 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao35.ColumnName = "Posicao35"
            colvarPosicao35.DataType = DbType.Decimal
            colvarPosicao35.MaxLength = 0
            colvarPosicao35.AutoIncrement = False
            colvarPosicao35.IsNullable = True
            colvarPosicao35.IsPrimaryKey = False
            colvarPosicao35.IsForeignKey = False
            colvarPosicao35.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao35)

            ' Posicao36 is at index 52.
            Dim colvarPosicao36 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao36.ColumnName = "Posicao36"
            colvarPosicao36.DataType = DbType.Decimal
            colvarPosicao36.MaxLength = 0
            colvarPosicao36.AutoIncrement = False
            colvarPosicao36.IsNullable = True
            colvarPosicao36.IsPrimaryKey = False
            colvarPosicao36.IsForeignKey = False
            colvarPosicao36.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao36)

            ' Posicao37 is at index 53.
            Dim colvarPosicao37 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao37.ColumnName = "Posicao37"
            colvarPosicao37.DataType = DbType.Decimal
            colvarPosicao37.MaxLength = 0
            colvarPosicao37.AutoIncrement = False
            colvarPosicao37.IsNullable = True
            colvarPosicao37.IsPrimaryKey = False
            colvarPosicao37.IsForeignKey = False
            colvarPosicao37.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao37)

            ' Posicao38 is at index 54, the last of the numbered run.
            Dim colvarPosicao38 As New TableSchema.TableColumn(schemaTable)
            colvarPosicao38.ColumnName = "Posicao38"
            colvarPosicao38.DataType = DbType.Decimal
            colvarPosicao38.MaxLength = 0
            colvarPosicao38.AutoIncrement = False
            colvarPosicao38.IsNullable = True
            colvarPosicao38.IsPrimaryKey = False
            colvarPosicao38.IsForeignKey = False
            colvarPosicao38.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicao38)

            ' Index 55 is the first column after the Posicao run: 38 + 16 + 1 = 55.
            Dim colvarPosicaoDominioFormacaoY As New TableSchema.TableColumn(schemaTable)
            colvarPosicaoDominioFormacaoY.ColumnName = "PosicaoDominioFormacaoY"
            colvarPosicaoDominioFormacaoY.DataType = DbType.Decimal
            colvarPosicaoDominioFormacaoY.MaxLength = 0
            colvarPosicaoDominioFormacaoY.AutoIncrement = False
            colvarPosicaoDominioFormacaoY.IsNullable = True
            colvarPosicaoDominioFormacaoY.IsPrimaryKey = False
            colvarPosicaoDominioFormacaoY.IsForeignKey = False
            colvarPosicaoDominioFormacaoY.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicaoDominioFormacaoY)

            ' Index 56. PosicaoClassicacaoYColumn reads this slot.
            Dim colvarPosicaoClassicacaoY As New TableSchema.TableColumn(schemaTable)
            colvarPosicaoClassicacaoY.ColumnName = "PosicaoClassicacaoY"
            colvarPosicaoClassicacaoY.DataType = DbType.Decimal
            colvarPosicaoClassicacaoY.MaxLength = 0
            colvarPosicaoClassicacaoY.AutoIncrement = False
            colvarPosicaoClassicacaoY.IsNullable = True
            colvarPosicaoClassicacaoY.IsPrimaryKey = False
            colvarPosicaoClassicacaoY.IsForeignKey = False
            colvarPosicaoClassicacaoY.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicaoClassicacaoY)

            ' Index 57.
            Dim colvarPosicaoDuracaoY As New TableSchema.TableColumn(schemaTable)
            colvarPosicaoDuracaoY.ColumnName = "PosicaoDuracaoY"
            colvarPosicaoDuracaoY.DataType = DbType.Decimal
            colvarPosicaoDuracaoY.MaxLength = 0
            colvarPosicaoDuracaoY.AutoIncrement = False
            colvarPosicaoDuracaoY.IsNullable = True
            colvarPosicaoDuracaoY.IsPrimaryKey = False
            colvarPosicaoDuracaoY.IsForeignKey = False
            colvarPosicaoDuracaoY.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicaoDuracaoY)

            ' Index 58, the first of the PosicaoNivelProfissional pair.
            Dim colvarPosicaoNivelProfissionalX As New TableSchema.TableColumn(schemaTable)
            colvarPosicaoNivelProfissionalX.ColumnName = "PosicaoNivelProfissionalX"
            colvarPosicaoNivelProfissionalX.DataType = DbType.Decimal
            colvarPosicaoNivelProfissionalX.MaxLength = 0
            colvarPosicaoNivelProfissionalX.AutoIncrement = False
            colvarPosicaoNivelProfissionalX.IsNullable = True
            colvarPosicaoNivelProfissionalX.IsPrimaryKey = False
            colvarPosicaoNivelProfissionalX.IsForeignKey = False
            colvarPosicaoNivelProfissionalX.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicaoNivelProfissionalX)

            ' Index 59, the last of the 59 decimal columns.
            Dim colvarPosicaoNivelProfissionalY As New TableSchema.TableColumn(schemaTable)
            colvarPosicaoNivelProfissionalY.ColumnName = "PosicaoNivelProfissionalY"
            colvarPosicaoNivelProfissionalY.DataType = DbType.Decimal
            colvarPosicaoNivelProfissionalY.MaxLength = 0
            colvarPosicaoNivelProfissionalY.AutoIncrement = False
            colvarPosicaoNivelProfissionalY.IsNullable = True
            colvarPosicaoNivelProfissionalY.IsPrimaryKey = False
            colvarPosicaoNivelProfissionalY.IsForeignKey = False
            colvarPosicaoNivelProfissionalY.IsReadOnly = False

            schemaTable.Columns.Add(colvarPosicaoNivelProfissionalY)

            ' Index 60 is a nullable DateTime. The CreatedOn getter substitutes 1 January 1900
            ' when it is NULL.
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

            ' Index 61 is an AnsiString with MaxLength 50. CreatedBy returns Nothing for NULL,
            ' with no fallback.
            Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            schemaTable.Columns.Add(colvarCreatedBy)

            ' Index 62 is the second nullable DateTime, with the same 1900 fallback in its getter.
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

            ' Index 63 is the last column; after its Add the collection holds 64 columns, indexes
            ' 0 to 63.
            Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            schemaTable.Columns.Add(colvarModifiedBy)

            ' Once BaseSchema is set, the Schema property stops calling SetSQLProps. The provider
            ' registration uses the same table name as the constructor of the table.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_ConfiguracaoCertificadoProfijFolha2", schemaTable)
        End If
    End Sub

#End Region
#Region "Query Accessor"

    ''' <summary>
    ''' Starts a SubSonic Query over this table. Because it uses Schema rather than BaseSchema, it
    ''' works even when no instance has been constructed yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Properties"

    ''' <summary>
    ''' The key property. Its XML attribute is spelled Pk_, while the column name in Columns is PK_;
    ''' reads and writes use the Columns string.
    ''' </summary>
    <XmlAttribute("Pk_ConfiguracaoCertificadoProfijFolha2")> _
    Public Property Pk_ConfiguracaoCertificadoProfijFolha2() As Integer
        Get
            ' Read as a plain Integer, because the schema marks the key column as non-nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_ConfiguracaoCertificadoProfijFolha2)
        End Get
        Set(ByVal value As Integer)
            ' Update sets the key before Save so that Save knows which row to change. Insert never
            ' calls this setter.
            SetColumnValue(Columns.Pk_ConfiguracaoCertificadoProfijFolha2, value)
        End Set
    End Property

    <XmlAttribute("DataPAFX")> _
    Public Property DataPAFX() As Decimal
        Get
            ' Reads the value as Decimal? and coalesces it with If(..., 0), so a NULL column and a
            ' stored 0 both read as 0. Use DataPAFXHasValue to tell them apart.
            Return If(GetColumnValue(Of Decimal?)(Columns.DataPAFX), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.DataPAFX, value)
        End Set
    End Property
    ''' <summary>
    ''' Excluded from XML by XmlIgnore, so XML output carries only DataPAFX. A NULL column is
    ''' therefore written as 0, and deserializing it stores a real 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataPAFXHasValue() As Boolean
        Get
            ' True exactly when the stored Decimal? is non-null; a stored 0 still reports True.
            Return If(GetColumnValue(Of Decimal?)(Columns.DataPAFX) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            ' The null check is taken before any write, so the True branch can tell whether a
            ' value already exists.
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.DataPAFX) Is Nothing
            ' Setting False clears the column to NULL and discards any value; for example, 7.25
            ' becomes NULL and DataPAFX then reads 0.
            If Not value Then
                SetColumnValue(Columns.DataPAFX, Nothing)
            Else
                ' Inside the Else branch, value is already True, so this test reduces to
                ' isValueNull. True on a NULL column fills it with 0, while True on 7.25 leaves
                ' 7.25 untouched.
                If (value And isValueNull) Then
                    SetColumnValue(Columns.DataPAFX, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("DataPAFY")> _
    Public Property DataPAFY() As Decimal
        Get
            ' Same NULL-to-0 fallback as DataPAFX. Assigning DataPAFY = 0 writes a real 0, which
            ' makes DataPAFYHasValue report True.
            Return If(GetColumnValue(Of Decimal?)(Columns.DataPAFY), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.DataPAFY, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False writes NULL, and setting True writes 0 only when the column is NULL. Toggling
    ''' False and then True on 3.5 therefore ends at 0, not 3.5.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataPAFYHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.DataPAFY) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.DataPAFY) Is Nothing
            If Not value Then
                SetColumnValue(Columns.DataPAFY, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.DataPAFY, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("NotaPAFX")> _
    Public Property NotaPAFX() As Decimal
        Get
            ' Returns 0 for NULL, so callers for whom 0 is a meaningful value must check
            ' NotaPAFXHasValue first.
            Return If(GetColumnValue(Of Decimal?)(Columns.NotaPAFX), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.NotaPAFX, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True twice in a row writes only once: the second call finds a non-null 0 and writes
    ''' nothing.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NotaPAFXHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.NotaPAFX) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.NotaPAFX) Is Nothing
            If Not value Then
                SetColumnValue(Columns.NotaPAFX, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.NotaPAFX, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("NotaPAFY")> _
    Public Property NotaPAFY() As Decimal
        Get
            ' Reads through the name in Columns.NotaPAFY. If that string and the schema's
            ' ColumnName drift apart, both the getter and the setter stop finding the column.
            Return If(GetColumnValue(Of Decimal?)(Columns.NotaPAFY), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.NotaPAFY, value)
        End Set
    End Property
    ''' <summary>
    ''' Re-reads the column on every get, so it reflects writes made through NotaPAFY immediately.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NotaPAFYHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.NotaPAFY) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.NotaPAFY) Is Nothing
            If Not value Then
                SetColumnValue(Columns.NotaPAFY, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.NotaPAFY, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("DataConclusaoX")> _
    Public Property DataConclusaoX() As Decimal
        Get
            ' Any non-null decimal comes back unchanged, negatives included; only NULL is
            ' replaced, by 0.
            Return If(GetColumnValue(Of Decimal?)(Columns.DataConclusaoX), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.DataConclusaoX, value)
        End Set
    End Property
    ''' <summary>
    ''' Reading False here means the column is NULL, even though DataConclusaoX shows 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataConclusaoXHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.DataConclusaoX) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.DataConclusaoX) Is Nothing
            If Not value Then
                SetColumnValue(Columns.DataConclusaoX, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.DataConclusaoX, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("DataConclusaoY")> _
    Public Property DataConclusaoY() As Decimal
        Get
            ' The setter stores the exact Decimal passed. This class applies no rounding or range
            ' check.
            Return If(GetColumnValue(Of Decimal?)(Columns.DataConclusaoY), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.DataConclusaoY, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False and then True leaves 0 in the column, whatever it held before the False.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataConclusaoYHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.DataConclusaoY) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.DataConclusaoY) Is Nothing
            If Not value Then
                SetColumnValue(Columns.DataConclusaoY, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.DataConclusaoY, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("MediaFinalX")> _
    Public Property MediaFinalX() As Decimal
        Get
            ' A newly constructed object reads 0 here unless a default was applied.
            ' MediaFinalXHasValue shows whether that 0 is stored or stands for NULL.
            Return If(GetColumnValue(Of Decimal?)(Columns.MediaFinalX), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.MediaFinalX, value)
        End Set
    End Property
    ''' <summary>
    ''' The setter has three branches: False writes NULL, True on NULL writes 0, and True on a value
    ''' writes nothing.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MediaFinalXHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.MediaFinalX) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.MediaFinalX) Is Nothing
            If Not value Then
                SetColumnValue(Columns.MediaFinalX, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.MediaFinalX, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("MediaFinalY")> _
    Public Property MediaFinalY() As Decimal
        Get
            ' Returned as Decimal, so arithmetic never meets Nothing. A NULL counts as 0; for
            ' example, MediaFinalX + MediaFinalY with Y NULL equals MediaFinalX.
            Return If(GetColumnValue(Of Decimal?)(Columns.MediaFinalY), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.MediaFinalY, value)
        End Set
    End Property
    ''' <summary>
    ''' Excluded from XML, so the null state of MediaFinalY is lost in XML output; only the
    ''' 0-substituted value is written.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MediaFinalYHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.MediaFinalY) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.MediaFinalY) Is Nothing
            If Not value Then
                SetColumnValue(Columns.MediaFinalY, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.MediaFinalY, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("LocalCertificadoX")> _
    Public Property LocalCertificadoX() As Decimal
        Get
            ' The key string comes from Columns.LocalCertificadoX, the same text the schema
            ' registers at index 9.
            Return If(GetColumnValue(Of Decimal?)(Columns.LocalCertificadoX), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.LocalCertificadoX, value)
        End Set
    End Property
    ''' <summary>
    ''' Check this flag before reading LocalCertificadoX whenever 0 and "not set" must be told
    ''' apart.
    ''' </summary>
    <XmlIgnore()> _
    Public Property LocalCertificadoXHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.LocalCertificadoX) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.LocalCertificadoX) Is Nothing
            If Not value Then
                SetColumnValue(Columns.LocalCertificadoX, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.LocalCertificadoX, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("LocalCertificadoY")> _
    Public Property LocalCertificadoY() As Decimal
        Get
            ' Setting a value through this property never produces NULL; only
            ' LocalCertificadoYHasValue = False does.
            Return If(GetColumnValue(Of Decimal?)(Columns.LocalCertificadoY), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.LocalCertificadoY, value)
        End Set
    End Property
    ''' <summary>
    ''' True on a non-null 12 keeps 12; True on NULL stores 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property LocalCertificadoYHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.LocalCertificadoY) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.LocalCertificadoY) Is Nothing
            If Not value Then
                SetColumnValue(Columns.LocalCertificadoY, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.LocalCertificadoY, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("DiaDataCertificadoX")> _
    Public Property DiaDataCertificadoX() As Decimal
        Get
            ' The getter never throws on NULL: the Decimal? read absorbs it and If substitutes 0.
            Return If(GetColumnValue(Of Decimal?)(Columns.DiaDataCertificadoX), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.DiaDataCertificadoX, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False on an already NULL column writes NULL again, which changes nothing in the
    ''' stored value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DiaDataCertificadoXHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.DiaDataCertificadoX) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.DiaDataCertificadoX) Is Nothing
            If Not value Then
                SetColumnValue(Columns.DiaDataCertificadoX, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.DiaDataCertificadoX, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("DiaDataCertificadoY")> _
    Public Property DiaDataCertificadoY() As Decimal
        Get
            ' The X and Y columns are independent, so setting one of them doesn't touch the other.
            Return If(GetColumnValue(Of Decimal?)(Columns.DiaDataCertificadoY), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.DiaDataCertificadoY, value)
        End Set
    End Property
    ''' <summary>
    ''' Reading this flag has no side effects; only its setter writes.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DiaDataCertificadoYHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.DiaDataCertificadoY) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.DiaDataCertificadoY) Is Nothing
            If Not value Then
                SetColumnValue(Columns.DiaDataCertificadoY, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.DiaDataCertificadoY, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("MesDataCertificadoX")> _
    Public Property MesDataCertificadoX() As Decimal
        Get
            ' Like every decimal getter in this class, it returns 0 for NULL; for example, a row
            ' loaded with a NULL here reads 0.
            Return If(GetColumnValue(Of Decimal?)(Columns.MesDataCertificadoX), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.MesDataCertificadoX, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True makes MesDataCertificadoX non-null but does not choose a value beyond 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MesDataCertificadoXHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.MesDataCertificadoX) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.MesDataCertificadoX) Is Nothing
            If Not value Then
                SetColumnValue(Columns.MesDataCertificadoX, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.MesDataCertificadoX, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("MesDataCertificadoY")> _
    Public Property MesDataCertificadoY() As Decimal
        Get
            ' Insert and Update always assign this property, so rows saved through them never keep
            ' a NULL here.
            Return If(GetColumnValue(Of Decimal?)(Columns.MesDataCertificadoY), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.MesDataCertificadoY, value)
        End Set
    End Property
    ''' <summary>
    ''' After MesDataCertificadoY = 4, this flag reads True; after it is set to False, the getter
    ''' reads 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MesDataCertificadoYHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.MesDataCertificadoY) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.MesDataCertificadoY) Is Nothing
            If Not value Then
                SetColumnValue(Columns.MesDataCertificadoY, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.MesDataCertificadoY, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("AnoDataCertificadoX")> _
    Public Property AnoDataCertificadoX() As Decimal
        Get
            ' The value is read from the column named in Columns.AnoDataCertificadoX, which sits
            ' at schema index 15.
            Return If(GetColumnValue(Of Decimal?)(Columns.AnoDataCertificadoX), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.AnoDataCertificadoX, value)
        End Set
    End Property
    ''' <summary>
    ''' Clearing to NULL is possible only through this flag, because the AnoDataCertificadoX setter
    ''' accepts a non-nullable Decimal.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoDataCertificadoXHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.AnoDataCertificadoX) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.AnoDataCertificadoX) Is Nothing
            If Not value Then
                SetColumnValue(Columns.AnoDataCertificadoX, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.AnoDataCertificadoX, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("AnoDataCertificadoY")> _
    Public Property AnoDataCertificadoY() As Decimal
        Get
            ' Returns 0 for NULL; a stored 2.5 comes back as 2.5.
            Return If(GetColumnValue(Of Decimal?)(Columns.AnoDataCertificadoY), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.AnoDataCertificadoY, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on NULL stores 0, after which AnoDataCertificadoY and this flag read 0 and
    ''' True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoDataCertificadoYHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.AnoDataCertificadoY) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.AnoDataCertificadoY) Is Nothing
            If Not value Then
                SetColumnValue(Columns.AnoDataCertificadoY, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.AnoDataCertificadoY, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao1")> _
    Public Property Posicao1() As Decimal
        Get
            ' Posicao1 through Posicao38 share this NULL-to-0 getter shape; each one reads its own
            ' column name from Columns.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao1), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao1, value)
        End Set
    End Property
    ''' <summary>
    ''' Like each flag in this class, it is excluded from XML, while Posicao1 itself is written as
    ''' an XML attribute named Posicao1.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao1HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao1) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao1) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao1, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao1, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao2")> _
    Public Property Posicao2() As Decimal
        Get
            ' A stored 0 and a NULL both read 0; Posicao2HasValue separates them.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao2), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao2, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False and then reading Posicao2 gives 0, with this flag False.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao2HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao2) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao2) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao2, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao2, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao3")> _
    Public Property Posicao3() As Decimal
        Get
            ' The setter passes the Decimal to SetColumnValue as is; for example, 15.75 is stored
            ' as 15.75.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao3), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao3, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on 15.75 is a no-op, and setting True on NULL writes 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao3HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao3) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao3) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao3, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao3, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao4")> _
    Public Property Posicao4() As Decimal
        Get
            ' The getter reads by name, not by index, so reordering schema columns doesn't affect
            ' it, though it does affect Posicao4Column.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao4), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao4, value)
        End Set
    End Property
    ''' <summary>
    ''' The only way to store NULL in Posicao4 through this class.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao4HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao4) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao4) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao4, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao4, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao5")> _
    Public Property Posicao5() As Decimal
        Get
            ' Callers that sum positions see 0 for an unset Posicao5.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao5), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao5, value)
        End Set
    End Property
    ''' <summary>
    ''' Seeding with True gives a concrete 0 that Insert and Update would also write.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao5HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao5) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao5) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao5, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao5, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao6")> _
    Public Property Posicao6() As Decimal
        Get
            ' Returns the stored decimal, or 0 when the column is NULL.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao6), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao6, value)
        End Set
    End Property
    ''' <summary>
    ''' Reads True as soon as Posicao6 holds any value, 0 included.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao6HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao6) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao6) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao6, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao6, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao7")> _
    Public Property Posicao7() As Decimal
        Get
            ' Assigning through this property always leaves a non-null value.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao7), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao7, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False turns Posicao7 into NULL, and the getter then returns 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao7HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao7) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao7) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao7, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao7, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao8")> _
    Public Property Posicao8() As Decimal
        Get
            ' Same fallback: NULL reads as 0.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao8), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao8, value)
        End Set
    End Property
    ''' <summary>
    ''' True writes only when the current value is NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao8HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao8) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao8) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao8, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao8, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao9")> _
    Public Property Posicao9() As Decimal
        Get
            ' Posicao9 at schema index 25 is read here by its name.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao9), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao9, value)
        End Set
    End Property
    ''' <summary>
    ''' False always writes NULL; True on NULL writes 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao9HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao9) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao9) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao9, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao9, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao10")> _
    Public Property Posicao10() As Decimal
        Get
            ' For example, a NULL Posicao10 and an explicit 0 are indistinguishable through this
            ' getter.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao10), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao10, value)
        End Set
    End Property
    ''' <summary>
    ''' Use this flag to distinguish the two cases above.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao10HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao10) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao10) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao10, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao10, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao11")> _
    Public Property Posicao11() As Decimal
        Get
            ' Reads the column named Posicao11, with 0 substituted for NULL.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao11), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao11, value)
        End Set
    End Property
    ''' <summary>
    ''' Repeated True calls write at most once.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao11HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao11) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao11) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao11, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao11, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao12")> _
    Public Property Posicao12() As Decimal
        Get
            ' The setter stores the given Decimal, so 0 here means a real 0 is saved.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao12), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao12, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False after Posicao12 = 3 leaves NULL, and Posicao12 then reads 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao12HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao12) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao12) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao12, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao12, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao13")> _
    Public Property Posicao13() As Decimal
        Get
            ' NULL is returned as 0.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao13), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao13, value)
        End Set
    End Property
    ''' <summary>
    ''' True keeps an existing value; for example, 8 stays 8.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao13HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao13) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao13) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao13, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao13, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao14")> _
    Public Property Posicao14() As Decimal
        Get
            ' Stored decimals pass through unchanged, and only NULL becomes 0.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao14), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao14, value)
        End Set
    End Property
    ''' <summary>
    ''' This flag and Posicao14 both read the same column on each call; they keep no cached copy.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao14HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao14) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao14) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao14, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao14, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao15")> _
    Public Property Posicao15() As Decimal
        Get
            ' Returns 0 for NULL.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao15), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao15, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False clears; setting True fills in 0 only if the column is empty.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao15HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao15) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao15) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao15, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao15, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao16")> _
    Public Property Posicao16() As Decimal
        Get
            ' Posicao16 lives at schema index 32 and is read by name here.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao16), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao16, value)
        End Set
    End Property
    ''' <summary>
    ''' After Posicao16HasValue = True on NULL, Posicao16 reads 0 and this flag reads True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao16HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao16) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao16) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao16, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao16, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao17")> _
    Public Property Posicao17() As Decimal
        Get
            ' NULL reads as 0.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao17), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao17, value)
        End Set
    End Property
    ''' <summary>
    ''' False writes NULL regardless of the prior value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao17HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao17) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao17) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao17, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao17, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao18")> _
    Public Property Posicao18() As Decimal
        Get
            ' Any non-null value is returned unchanged.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao18), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao18, value)
        End Set
    End Property
    ''' <summary>
    ''' Only this setter can reintroduce NULL into Posicao18.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao18HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao18) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao18) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao18, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao18, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao19")> _
    Public Property Posicao19() As Decimal
        Get
            ' Returns 0 when the column is NULL.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao19), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao19, value)
        End Set
    End Property
    ''' <summary>
    ''' True on a column already holding 0 performs no write.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao19HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao19) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao19) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao19, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao19, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao20")> _
    Public Property Posicao20() As Decimal
        Get
            ' The Posicao20 setter stores exactly what is passed, including 0.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao20), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao20, value)
        End Set
    End Property
    ''' <summary>
    ''' Reads True for any non-null Posicao20.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao20HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao20) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao20) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao20, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao20, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao21")> _
    Public Property Posicao21() As Decimal
        Get
            ' NULL is mapped to 0.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao21), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao21, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False and then True replaces any earlier Posicao21 with 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao21HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao21) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao21) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao21, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao21, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao22")> _
    Public Property Posicao22() As Decimal
        Get
            ' Returns the column value, or 0 when it is NULL.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao22), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao22, value)
        End Set
    End Property
    ''' <summary>
    ''' True on NULL seeds 0; True on 1.5 keeps 1.5.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao22HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao22) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao22) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao22, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao22, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao23")> _
    Public Property Posicao23() As Decimal
        Get
            ' The getter's 0 for NULL hides the null state; use the flag below to see it.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao23), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao23, value)
        End Set
    End Property
    ''' <summary>
    ''' The flag that exposes that null state.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao23HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao23) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao23) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao23, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao23, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao24")> _
    Public Property Posicao24() As Decimal
        Get
            ' Reads Posicao24 by name, returning 0 for NULL.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao24), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao24, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False on a value of 6 stores NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao24HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao24) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao24) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao24, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao24, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao25")> _
    Public Property Posicao25() As Decimal
        Get
            ' NULL reads as 0.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao25), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao25, value)
        End Set
    End Property
    ''' <summary>
    ''' At most one write per set call, and none when True finds a value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao25HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao25) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao25) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao25, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao25, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao26")> _
    Public Property Posicao26() As Decimal
        Get
            ' Stored values are returned unchanged, and NULL becomes 0.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao26), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao26, value)
        End Set
    End Property
    ''' <summary>
    ''' Reads False only when Posicao26 is NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao26HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao26) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao26) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao26, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao26, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao27")> _
    Public Property Posicao27() As Decimal
        Get
            ' Returns 0 for NULL; a stored -1 reads as -1.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao27), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao27, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True fills an empty Posicao27 with 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao27HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao27) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao27) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao27, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao27, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao28")> _
    Public Property Posicao28() As Decimal
        Get
            ' A NULL Posicao28 reads as 0.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao28), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao28, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False is the only path in this class to a NULL Posicao28.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao28HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao28) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao28) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao28, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao28, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao29")> _
    Public Property Posicao29() As Decimal
        Get
            ' Returns the stored decimal, or 0 for NULL.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao29), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao29, value)
        End Set
    End Property
    ''' <summary>
    ''' True keeps existing values and seeds 0 on NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao29HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao29) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao29) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao29, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao29, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao30")> _
    Public Property Posicao30() As Decimal
        Get
            ' Posicao30 sits at schema index 46 and is read here by name.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao30), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao30, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False and then reading Posicao30 gives 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao30HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao30) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao30) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao30, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao30, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao31")> _
    Public Property Posicao31() As Decimal
        Get
            ' NULL reads as 0.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao31), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao31, value)
        End Set
    End Property
    ''' <summary>
    ''' Reads True for any stored value, 0 included.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao31HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao31) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao31) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao31, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao31, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao32")> _
    Public Property Posicao32() As Decimal
        Get
            ' The setter writes the given Decimal unchanged.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao32), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao32, value)
        End Set
    End Property
    ''' <summary>
    ''' True on NULL writes 0; otherwise nothing is written.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao32HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao32) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao32) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao32, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao32, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao33")> _
    Public Property Posicao33() As Decimal
        Get
            ' Returns 0 for a NULL column.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao33), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao33, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False discards any stored Posicao33.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao33HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao33) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao33) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao33, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao33, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao34")> _
    Public Property Posicao34() As Decimal
        Get
            ' Stored decimals pass through; NULL becomes 0.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao34), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao34, value)
        End Set
    End Property
    ''' <summary>
    ''' After Posicao34 = 2, this flag reads True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao34HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao34) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao34) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao34, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao34, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao35")> _
    Public Property Posicao35() As Decimal
        Get
            ' NULL reads as 0.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao35), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao35, value)
        End Set
    End Property
    ''' <summary>
    ''' Repeated True calls leave the first seeded 0 in place.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao35HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao35) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao35) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao35, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao35, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao36")> _
    Public Property Posicao36() As Decimal
        Get
            ' Returns the column value, with 0 for NULL.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao36), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao36, value)
        End Set
    End Property
    ''' <summary>
    ''' False clears Posicao36 to NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao36HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao36) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao36) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao36, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao36, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao37")> _
    Public Property Posicao37() As Decimal
        Get
            ' A NULL Posicao37 reads as 0.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao37), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao37, value)
        End Set
    End Property
    ''' <summary>
    ''' True writes 0 only when Posicao37 is NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao37HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao37) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao37) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao37, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao37, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("Posicao38")> _
    Public Property Posicao38() As Decimal
        Get
            ' Last of the numbered run, at schema index 54, read by name with the NULL-to-0
            ' fallback.
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao38), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.Posicao38, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False stores NULL; setting True on NULL stores 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Posicao38HasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.Posicao38) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.Posicao38) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Posicao38, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.Posicao38, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("PosicaoDominioFormacaoY")> _
    Public Property PosicaoDominioFormacaoY() As Decimal
        Get
            ' Column at index 55, read with the NULL-to-0 fallback.
            Return If(GetColumnValue(Of Decimal?)(Columns.PosicaoDominioFormacaoY), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.PosicaoDominioFormacaoY, value)
        End Set
    End Property
    ''' <summary>
    ''' Reads True whenever PosicaoDominioFormacaoY holds a value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property PosicaoDominioFormacaoYHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.PosicaoDominioFormacaoY) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.PosicaoDominioFormacaoY) Is Nothing
            If Not value Then
                SetColumnValue(Columns.PosicaoDominioFormacaoY, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.PosicaoDominioFormacaoY, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("PosicaoClassicacaoY")> _
    Public Property PosicaoClassicacaoY() As Decimal
        Get
            ' Returns 0 for NULL; the name used is Columns.PosicaoClassicacaoY.
            Return If(GetColumnValue(Of Decimal?)(Columns.PosicaoClassicacaoY), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.PosicaoClassicacaoY, value)
        End Set
    End Property
    ''' <summary>
    ''' True seeds 0 only if the column is empty.
    ''' </summary>
    <XmlIgnore()> _
    Public Property PosicaoClassicacaoYHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.PosicaoClassicacaoY) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.PosicaoClassicacaoY) Is Nothing
            If Not value Then
                SetColumnValue(Columns.PosicaoClassicacaoY, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.PosicaoClassicacaoY, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("PosicaoDuracaoY")> _
    Public Property PosicaoDuracaoY() As Decimal
        Get
            ' NULL reads as 0.
            Return If(GetColumnValue(Of Decimal?)(Columns.PosicaoDuracaoY), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.PosicaoDuracaoY, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False clears the column to NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property PosicaoDuracaoYHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.PosicaoDuracaoY) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.PosicaoDuracaoY) Is Nothing
            If Not value Then
                SetColumnValue(Columns.PosicaoDuracaoY, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.PosicaoDuracaoY, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("PosicaoNivelProfissionalX")> _
    Public Property PosicaoNivelProfissionalX() As Decimal
        Get
            ' Returns the stored decimal, or 0 when it is NULL.
            Return If(GetColumnValue(Of Decimal?)(Columns.PosicaoNivelProfissionalX), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.PosicaoNivelProfissionalX, value)
        End Set
    End Property
    ''' <summary>
    ''' True on 9 leaves 9; True on NULL writes 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property PosicaoNivelProfissionalXHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.PosicaoNivelProfissionalX) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.PosicaoNivelProfissionalX) Is Nothing
            If Not value Then
                SetColumnValue(Columns.PosicaoNivelProfissionalX, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.PosicaoNivelProfissionalX, 0)
                End If
            End If
        End Set
    End Property


    <XmlAttribute("PosicaoNivelProfissionalY")> _
    Public Property PosicaoNivelProfissionalY() As Decimal
        Get
            ' The last decimal column, at index 59, with the same NULL-to-0 getter.
            Return If(GetColumnValue(Of Decimal?)(Columns.PosicaoNivelProfissionalY), 0)
        End Get
        Set(ByVal value As Decimal)
            SetColumnValue(Columns.PosicaoNivelProfissionalY, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False stores NULL, and the getter then reads 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property PosicaoNivelProfissionalYHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Decimal?)(Columns.PosicaoNivelProfissionalY) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Decimal?)(Columns.PosicaoNivelProfissionalY) Is Nothing
            If Not value Then
                SetColumnValue(Columns.PosicaoNivelProfissionalY, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.PosicaoNivelProfissionalY, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Data de Criação
    ''' </summary>
    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn() As DateTime
        Get
            ' A NULL CreatedOn reads as 1 January 1900. A stored value of that exact date is
            ' indistinguishable from NULL here without CreatedOnHasValue.
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            ' Insert and Update both assign this from their arguments before Save.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property


    ''' <summary>
    ''' Data de Criação
    ''' </summary>
    <XmlIgnore()>
    Public Property CreatedOnHasValue() As Boolean
        Get
            ' True whenever the stored DateTime? is non-null, including a stored 1 January 1900.
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
            ' False clears to NULL. True on NULL fills in 1 January 1900, the same date the getter
            ' uses as its fallback, so CreatedOn reads the same before and after filling.
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))

                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Utilizador de Criação
    ''' </summary>
    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy() As String
        Get
            ' No fallback: a NULL column comes back as Nothing, unlike the decimal and date
            ' properties.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property


    ''' <summary>
    ''' Data de Última Modificação
    ''' </summary>
    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn() As DateTime
        Get
            ' Same 1 January 1900 fallback as CreatedOn.
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property


    ''' <summary>
    ''' Data de Última Modificação
    ''' </summary>
    <XmlIgnore()>
    Public Property ModifiedOnHasValue() As Boolean
        Get
            ' True whenever ModifiedOn is non-null.
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            Dim isValueNull As Boolean = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
            ' False writes NULL; True on NULL writes 1 January 1900 and keeps any existing date.
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If (value And isValueNull) Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))

                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Utilizador de Última Modificação
    ''' </summary>
    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy() As String
        Get
            ' Returns Nothing when the column is NULL.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property


#End Region

#Region "Methods"

''' <summary>
''' Creates and saves one new row from the 63 non-key values. The key is left for the database,
''' since the schema marks it AutoIncrement. Each Decimal parameter is a non-nullable value type, so
''' every decimal column receives a value, at least 0, and none is stored NULL through this method.
''' </summary>
Public Shared Sub Insert(varDataPAFX As Decimal,varDataPAFY As Decimal,varNotaPAFX As Decimal,varNotaPAFY As Decimal,varDataConclusaoX As Decimal,varDataConclusaoY As Decimal,varMediaFinalX As Decimal,varMediaFinalY As Decimal,varLocalCertificadoX As Decimal,varLocalCertificadoY As Decimal,varDiaDataCertificadoX As Decimal,varDiaDataCertificadoY As Decimal,varMesDataCertificadoX As Decimal,varMesDataCertificadoY As Decimal,varAnoDataCertificadoX As Decimal,varAnoDataCertificadoY As Decimal,varPosicao1 As Decimal,varPosicao2 As Decimal,varPosicao3 As Decimal,varPosicao4 As Decimal,varPosicao5 As Decimal,varPosicao6 As Decimal,varPosicao7 As Decimal,varPosicao8 As Decimal,varPosicao9 As Decimal,varPosicao10 As Decimal,varPosicao11 As Decimal,varPosicao12 As Decimal,varPosicao13 As Decimal,varPosicao14 As Decimal,varPosicao15 As Decimal,varPosicao16 As Decimal,varPosicao17 As Decimal,varPosicao18 As Decimal,varPosicao19 As Decimal,varPosicao20 As Decimal,varPosicao21 As Decimal,varPosicao22 As Decimal,varPosicao23 As Decimal,varPosicao24 As Decimal,varPosicao25 As Decimal,varPosicao26 As Decimal,varPosicao27 As Decimal,varPosicao28 As Decimal,varPosicao29 As Decimal,varPosicao30 As Decimal,varPosicao31 As Decimal,varPosicao32 As Decimal,varPosicao33 As Decimal,varPosicao34 As Decimal,varPosicao35 As Decimal,varPosicao36 As Decimal,varPosicao37 As Decimal,varPosicao38 As Decimal,varPosicaoDominioFormacaoY As Decimal,varPosicaoClassicacaoY As Decimal,varPosicaoDuracaoY As Decimal,varPosicaoNivelProfissionalX As Decimal,varPosicaoNivelProfissionalY As Decimal,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
	' The parameterless constructor builds the schema, applies SetDefaults and marks the object
	' new, so the Save below inserts.
	Dim item As New ConfiguracaoCertificadoProfijFolha2()
	
	' Each assignment goes through its typed property and so through SetColumnValue by column
	' name. Their order doesn't matter until Save.
	item.DataPAFX = varDataPAFX
	
	item.DataPAFY = varDataPAFY
	
	item.NotaPAFX = varNotaPAFX
	
	item.NotaPAFY = varNotaPAFY
	
	item.DataConclusaoX = varDataConclusaoX
	
	item.DataConclusaoY = varDataConclusaoY
	
	item.MediaFinalX = varMediaFinalX
	
	item.MediaFinalY = varMediaFinalY
	
	item.LocalCertificadoX = varLocalCertificadoX
	
	item.LocalCertificadoY = varLocalCertificadoY
	
	item.DiaDataCertificadoX = varDiaDataCertificadoX
	
	item.DiaDataCertificadoY = varDiaDataCertificadoY
	
	item.MesDataCertificadoX = varMesDataCertificadoX
	
	item.MesDataCertificadoY = varMesDataCertificadoY
	
	item.AnoDataCertificadoX = varAnoDataCertificadoX
	
	item.AnoDataCertificadoY = varAnoDataCertificadoY
	
	' The 38 Posicao values are assigned in schema order, but the assignments work by name, so
	' order has no effect.
	item.Posicao1 = varPosicao1
	
	item.Posicao2 = varPosicao2
	
	item.Posicao3 = varPosicao3
	
	item.Posicao4 = varPosicao4
	
	item.Posicao5 = varPosicao5
	
	item.Posicao6 = varPosicao6
	
	item.Posicao7 = varPosicao7
	
	item.Posicao8 = varPosicao8
	
	item.Posicao9 = varPosicao9
	
	item.Posicao10 = varPosicao10
	
	item.Posicao11 = varPosicao11
	
	item.Posicao12 = varPosicao12
	
	item.Posicao13 = varPosicao13
	
	item.Posicao14 = varPosicao14
	
	item.Posicao15 = varPosicao15
	
	item.Posicao16 = varPosicao16
	
	item.Posicao17 = varPosicao17
	
	item.Posicao18 = varPosicao18
	
	item.Posicao19 = varPosicao19
	
	item.Posicao20 = varPosicao20
	
	item.Posicao21 = varPosicao21
	
	item.Posicao22 = varPosicao22
	
	item.Posicao23 = varPosicao23
	
	item.Posicao24 = varPosicao24
	
	item.Posicao25 = varPosicao25
	
	item.Posicao26 = varPosicao26
	
	item.Posicao27 = varPosicao27
	
	item.Posicao28 = varPosicao28
	
	item.Posicao29 = varPosicao29
	
	item.Posicao30 = varPosicao30
	
	item.Posicao31 = varPosicao31
	
	item.Posicao32 = varPosicao32
	
	item.Posicao33 = varPosicao33
	
	item.Posicao34 = varPosicao34
	
	item.Posicao35 = varPosicao35
	
	item.Posicao36 = varPosicao36
	
	item.Posicao37 = varPosicao37
	
	item.Posicao38 = varPosicao38
	
	item.PosicaoDominioFormacaoY = varPosicaoDominioFormacaoY
	
	item.PosicaoClassicacaoY = varPosicaoClassicacaoY
	
	item.PosicaoDuracaoY = varPosicaoDuracaoY
	
	item.PosicaoNivelProfissionalX = varPosicaoNivelProfissionalX
	
	item.PosicaoNivelProfissionalY = varPosicaoNivelProfissionalY
	
	' The audit date and user values are taken from the caller's arguments.
	item.CreatedOn = varCreatedOn
	
	item.CreatedBy = varCreatedBy
	
	item.ModifiedOn = varModifiedOn
	
	item.ModifiedBy = varModifiedBy
	
	' The user name passed to Save comes from the web request's user when an HttpContext exists.
	If System.Web.HttpContext.Current IsNot Nothing Then
		item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	Else
        ' Outside a web request, for example in a service or a test, Thread.CurrentPrincipal
        ' supplies the name instead.
        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	End If
End Sub

 ''' <summary>
 ''' Saves the row identified by varPk_ConfiguracaoCertificadoProfijFolha2 without loading it first.
 ''' Every column is assigned from the arguments, so callers must pass the row's existing CreatedOn
 ''' and CreatedBy if those should keep their values.
 ''' </summary>
 Public Shared Sub Update(varPk_ConfiguracaoCertificadoProfijFolha2 As Integer,varDataPAFX As Decimal,varDataPAFY As Decimal,varNotaPAFX As Decimal,varNotaPAFY As Decimal,varDataConclusaoX As Decimal,varDataConclusaoY As Decimal,varMediaFinalX As Decimal,varMediaFinalY As Decimal,varLocalCertificadoX As Decimal,varLocalCertificadoY As Decimal,varDiaDataCertificadoX As Decimal,varDiaDataCertificadoY As Decimal,varMesDataCertificadoX As Decimal,varMesDataCertificadoY As Decimal,varAnoDataCertificadoX As Decimal,varAnoDataCertificadoY As Decimal,varPosicao1 As Decimal,varPosicao2 As Decimal,varPosicao3 As Decimal,varPosicao4 As Decimal,varPosicao5 As Decimal,varPosicao6 As Decimal,varPosicao7 As Decimal,varPosicao8 As Decimal,varPosicao9 As Decimal,varPosicao10 As Decimal,varPosicao11 As Decimal,varPosicao12 As Decimal,varPosicao13 As Decimal,varPosicao14 As Decimal,varPosicao15 As Decimal,varPosicao16 As Decimal,varPosicao17 As Decimal,varPosicao18 As Decimal,varPosicao19 As Decimal,varPosicao20 As Decimal,varPosicao21 As Decimal,varPosicao22 As Decimal,varPosicao23 As Decimal,varPosicao24 As Decimal,varPosicao25 As Decimal,varPosicao26 As Decimal,varPosicao27 As Decimal,varPosicao28 As Decimal,varPosicao29 As Decimal,varPosicao30 As Decimal,varPosicao31 As Decimal,varPosicao32 As Decimal,varPosicao33 As Decimal,varPosicao34 As Decimal,varPosicao35 As Decimal,varPosicao36 As Decimal,varPosicao37 As Decimal,varPosicao38 As Decimal,varPosicaoDominioFormacaoY As Decimal,varPosicaoClassicacaoY As Decimal,varPosicaoDuracaoY As Decimal,varPosicaoNivelProfissionalX As Decimal,varPosicaoNivelProfissionalY As Decimal,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
	' Starts from a fresh object marked new; the key assignment and IsNew = False below turn the
	' Save into an update.
	Dim item As New ConfiguracaoCertificadoProfijFolha2()
	
	 ' Identifies the target row. A key with no matching row is not detected by anything in this
	 ' method.
	 item.Pk_ConfiguracaoCertificadoProfijFolha2 = varPk_ConfiguracaoCertificadoProfijFolha2
	   
	' As in Insert, the non-nullable Decimal parameters mean no decimal column can be cleared to
	' NULL through Update.
	item.DataPAFX = varDataPAFX
	
	item.DataPAFY = varDataPAFY
	
	item.NotaPAFX = varNotaPAFX
	
	item.NotaPAFY = varNotaPAFY
	
	item.DataConclusaoX = varDataConclusaoX
	
	item.DataConclusaoY = varDataConclusaoY
	
	item.MediaFinalX = varMediaFinalX
	
	item.MediaFinalY = varMediaFinalY
	
	item.LocalCertificadoX = varLocalCertificadoX
	
	item.LocalCertificadoY = varLocalCertificadoY
	
	item.DiaDataCertificadoX = varDiaDataCertificadoX
	
	item.DiaDataCertificadoY = varDiaDataCertificadoY
	
	item.MesDataCertificadoX = varMesDataCertificadoX
	
	item.MesDataCertificadoY = varMesDataCertificadoY
	
	item.AnoDataCertificadoX = varAnoDataCertificadoX
	
	item.AnoDataCertificadoY = varAnoDataCertificadoY
	
	item.Posicao1 = varPosicao1
	
	item.Posicao2 = varPosicao2
	
	item.Posicao3 = varPosicao3
	
	item.Posicao4 = varPosicao4
	
	item.Posicao5 = varPosicao5
	
	item.Posicao6 = varPosicao6
	
	item.Posicao7 = varPosicao7
	
	item.Posicao8 = varPosicao8
	
	item.Posicao9 = varPosicao9
	
	item.Posicao10 = varPosicao10
	
	item.Posicao11 = varPosicao11
	
	item.Posicao12 = varPosicao12
	
	item.Posicao13 = varPosicao13
	
	item.Posicao14 = varPosicao14
	
	item.Posicao15 = varPosicao15
	
	item.Posicao16 = varPosicao16
	
	item.Posicao17 = varPosicao17
	
	item.Posicao18 = varPosicao18
	
	item.Posicao19 = varPosicao19
	
	item.Posicao20 = varPosicao20
	
	item.Posicao21 = varPosicao21
	
	item.Posicao22 = varPosicao22
	
	item.Posicao23 = varPosicao23
	
	item.Posicao24 = varPosicao24
	
	item.Posicao25 = varPosicao25
	
	item.Posicao26 = varPosicao26
	
	item.Posicao27 = varPosicao27
	
	item.Posicao28 = varPosicao28
	
	item.Posicao29 = varPosicao29
	
	item.Posicao30 = varPosicao30
	
	item.Posicao31 = varPosicao31
	
	item.Posicao32 = varPosicao32
	
	item.Posicao33 = varPosicao33
	
	item.Posicao34 = varPosicao34
	
	item.Posicao35 = varPosicao35
	
	item.Posicao36 = varPosicao36
	
	item.Posicao37 = varPosicao37
	
	item.Posicao38 = varPosicao38
	
	item.PosicaoDominioFormacaoY = varPosicaoDominioFormacaoY
	
	item.PosicaoClassicacaoY = varPosicaoClassicacaoY
	
	item.PosicaoDuracaoY = varPosicaoDuracaoY
	
	item.PosicaoNivelProfissionalX = varPosicaoNivelProfissionalX
	
	item.PosicaoNivelProfissionalY = varPosicaoNivelProfissionalY
	
	' CreatedOn and CreatedBy are overwritten along with the rest.
	item.CreatedOn = varCreatedOn
	
	item.CreatedBy = varCreatedBy
	
	item.ModifiedOn = varModifiedOn
	
	item.ModifiedBy = varModifiedBy
	
	' Must run before Save. Without it the object stays marked new from its constructor, and Save
	' would insert a second row instead of updating.
	item.IsNew = False
	
	' Same choice of user name as Insert: the HTTP user when a request exists, otherwise the
	' thread principal.
	If System.Web.HttpContext.Current IsNot Nothing Then
		item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	Else
        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		
	End If
End Sub

#End Region

    #Region "Typed Columns"

    
    ''' <summary>
    ''' Returns Schema.Columns(0), valid only while the key remains the first Add in GetTableSchema.
    ''' Reading it builds the schema first if needed.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ConfiguracaoCertificadoProfijFolha2Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    ''' <summary>
    ''' Position 1. Like each accessor below, it goes through Schema, so it works before any
    ''' instance exists.
    ''' </summary>
    Public Shared ReadOnly Property DataPAFXColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    ''' <summary>
    ''' Position 2.
    ''' </summary>
    Public Shared ReadOnly Property DataPAFYColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    ''' <summary>
    ''' Position 3.
    ''' </summary>
    Public Shared ReadOnly Property NotaPAFXColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    ''' <summary>
    ''' Position 4.
    ''' </summary>
    Public Shared ReadOnly Property NotaPAFYColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    ''' <summary>
    ''' Position 5.
    ''' </summary>
    Public Shared ReadOnly Property DataConclusaoXColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    ''' <summary>
    ''' Position 6.
    ''' </summary>
    Public Shared ReadOnly Property DataConclusaoYColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    ''' <summary>
    ''' Position 7.
    ''' </summary>
    Public Shared ReadOnly Property MediaFinalXColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    ''' <summary>
    ''' Position 8.
    ''' </summary>
    Public Shared ReadOnly Property MediaFinalYColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    ''' <summary>
    ''' Position 9.
    ''' </summary>
    Public Shared ReadOnly Property LocalCertificadoXColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
    ''' <summary>
    ''' Position 10.
    ''' </summary>
    Public Shared ReadOnly Property LocalCertificadoYColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    
    ''' <summary>
    ''' Position 11.
    ''' </summary>
    Public Shared ReadOnly Property DiaDataCertificadoXColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
    ''' <summary>
    ''' Position 12.
    ''' </summary>
    Public Shared ReadOnly Property DiaDataCertificadoYColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    
    ''' <summary>
    ''' Position 13.
    ''' </summary>
    Public Shared ReadOnly Property MesDataCertificadoXColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    
    ''' <summary>
    ''' Position 14.
    ''' </summary>
    Public Shared ReadOnly Property MesDataCertificadoYColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property
    
    ''' <summary>
    ''' Position 15.
    ''' </summary>
    Public Shared ReadOnly Property AnoDataCertificadoXColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property
    
    ''' <summary>
    ''' Position 16.
    ''' </summary>
    Public Shared ReadOnly Property AnoDataCertificadoYColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property
    
    ''' <summary>
    ''' Position 17. Each PosicaoN accessor returns index N + 16.
    ''' </summary>
    Public Shared ReadOnly Property Posicao1Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 18.
    ''' </summary>
    Public Shared ReadOnly Property Posicao2Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 19.
    ''' </summary>
    Public Shared ReadOnly Property Posicao3Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 20.
    ''' </summary>
    Public Shared ReadOnly Property Posicao4Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 21.
    ''' </summary>
    Public Shared ReadOnly Property Posicao5Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 22.
    ''' </summary>
    Public Shared ReadOnly Property Posicao6Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 23.
    ''' </summary>
    Public Shared ReadOnly Property Posicao7Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 24.
    ''' </summary>
    Public Shared ReadOnly Property Posicao8Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 25.
    ''' </summary>
    Public Shared ReadOnly Property Posicao9Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 26.
    ''' </summary>
    Public Shared ReadOnly Property Posicao10Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 27.
    ''' </summary>
    Public Shared ReadOnly Property Posicao11Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 28.
    ''' </summary>
    Public Shared ReadOnly Property Posicao12Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 29.
    ''' </summary>
    Public Shared ReadOnly Property Posicao13Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 30.
    ''' </summary>
    Public Shared ReadOnly Property Posicao14Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 31.
    ''' </summary>
    Public Shared ReadOnly Property Posicao15Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 32.
    ''' </summary>
    Public Shared ReadOnly Property Posicao16Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 33.
    ''' </summary>
    Public Shared ReadOnly Property Posicao17Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 34.
    ''' </summary>
    Public Shared ReadOnly Property Posicao18Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 35.
    ''' </summary>
    Public Shared ReadOnly Property Posicao19Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(35)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 36.
    ''' </summary>
    Public Shared ReadOnly Property Posicao20Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(36)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 37.
    ''' </summary>
    Public Shared ReadOnly Property Posicao21Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(37)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 38.
    ''' </summary>
    Public Shared ReadOnly Property Posicao22Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(38)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 39.
    ''' </summary>
    Public Shared ReadOnly Property Posicao23Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(39)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 40.
    ''' </summary>
    Public Shared ReadOnly Property Posicao24Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(40)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 41.
    ''' </summary>
    Public Shared ReadOnly Property Posicao25Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(41)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 42.
    ''' </summary>
    Public Shared ReadOnly Property Posicao26Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(42)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 43.
    ''' </summary>
    Public Shared ReadOnly Property Posicao27Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(43)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 44.
    ''' </summary>
    Public Shared ReadOnly Property Posicao28Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(44)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 45.
    ''' </summary>
    Public Shared ReadOnly Property Posicao29Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(45)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 46.
    ''' </summary>
    Public Shared ReadOnly Property Posicao30Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(46)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 47.
    ''' </summary>
    Public Shared ReadOnly Property Posicao31Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(47)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 48.
    ''' </summary>
    Public Shared ReadOnly Property Posicao32Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(48)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 49.
    ''' </summary>
    Public Shared ReadOnly Property Posicao33Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(49)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 50.
    ''' </summary>
    Public Shared ReadOnly Property Posicao34Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(50)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 51.
    ''' </summary>
    Public Shared ReadOnly Property Posicao35Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(51)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 52.
    ''' </summary>
    Public Shared ReadOnly Property Posicao36Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(52)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 53.
    ''' </summary>
    Public Shared ReadOnly Property Posicao37Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(53)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 54, the last of the Posicao accessors.
    ''' </summary>
    Public Shared ReadOnly Property Posicao38Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(54)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 55.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoDominioFormacaoYColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(55)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 56.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoClassicacaoYColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(56)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 57.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoDuracaoYColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(57)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 58.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoNivelProfissionalXColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(58)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 59, the last decimal column.
    ''' </summary>
    Public Shared ReadOnly Property PosicaoNivelProfissionalYColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(59)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 60, the CreatedOn DateTime column.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(60)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 61, the CreatedBy string column.
    ''' </summary>
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(61)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 62, the ModifiedOn DateTime column.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(62)
        End Get
    End Property
    
    ''' <summary>
    ''' Index 63, the last column; a schema with fewer than 64 columns would make this index fail.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(63)
        End Get
    End Property
    
#End Region

#Region "Columns Struct"
    
    ''' <summary>
    ''' Column-name strings used as keys by GetColumnValue, SetColumnValue and LoadByParam. Each
    ''' must match a ColumnName set in GetTableSchema exactly.
    ''' </summary>
    Public Structure Columns
    
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member. x meets that
        ''' requirement, while the shared strings hold the names.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' Spelled PK_ like the schema column; the property and its XML attribute use Pk_.
        ''' </summary>
        Public Shared Pk_ConfiguracaoCertificadoProfijFolha2 As String = "PK_ConfiguracaoCertificadoProfijFolha2"
        ''' <summary>
        ''' Lookups use these strings by name, so their order here does not affect the positional
        ''' indexes.
        ''' </summary>
        Public Shared DataPAFX As String = "DataPAFX"
        Public Shared DataPAFY As String = "DataPAFY"
        Public Shared NotaPAFX As String = "NotaPAFX"
        Public Shared NotaPAFY As String = "NotaPAFY"
        Public Shared DataConclusaoX As String = "DataConclusaoX"
        Public Shared DataConclusaoY As String = "DataConclusaoY"
        Public Shared MediaFinalX As String = "MediaFinalX"
        Public Shared MediaFinalY As String = "MediaFinalY"
        Public Shared LocalCertificadoX As String = "LocalCertificadoX"
        Public Shared LocalCertificadoY As String = "LocalCertificadoY"
        Public Shared DiaDataCertificadoX As String = "DiaDataCertificadoX"
        Public Shared DiaDataCertificadoY As String = "DiaDataCertificadoY"
        Public Shared MesDataCertificadoX As String = "MesDataCertificadoX"
        Public Shared MesDataCertificadoY As String = "MesDataCertificadoY"
        Public Shared AnoDataCertificadoX As String = "AnoDataCertificadoX"
        Public Shared AnoDataCertificadoY As String = "AnoDataCertificadoY"
        ''' <summary>
        ''' Posicao1 through Posicao38 follow, matching schema names one for one.
        ''' </summary>
        Public Shared Posicao1 As String = "Posicao1"
        Public Shared Posicao2 As String = "Posicao2"
        Public Shared Posicao3 As String = "Posicao3"
        Public Shared Posicao4 As String = "Posicao4"
        Public Shared Posicao5 As String = "Posicao5"
        Public Shared Posicao6 As String = "Posicao6"
        Public Shared Posicao7 As String = "Posicao7"
        Public Shared Posicao8 As String = "Posicao8"
        Public Shared Posicao9 As String = "Posicao9"
        Public Shared Posicao10 As String = "Posicao10"
        Public Shared Posicao11 As String = "Posicao11"
        Public Shared Posicao12 As String = "Posicao12"
        Public Shared Posicao13 As String = "Posicao13"
        Public Shared Posicao14 As String = "Posicao14"
        Public Shared Posicao15 As String = "Posicao15"
        Public Shared Posicao16 As String = "Posicao16"
        Public Shared Posicao17 As String = "Posicao17"
        Public Shared Posicao18 As String = "Posicao18"
        Public Shared Posicao19 As String = "Posicao19"
        Public Shared Posicao20 As String = "Posicao20"
        Public Shared Posicao21 As String = "Posicao21"
        Public Shared Posicao22 As String = "Posicao22"
        Public Shared Posicao23 As String = "Posicao23"
        Public Shared Posicao24 As String = "Posicao24"
        Public Shared Posicao25 As String = "Posicao25"
        Public Shared Posicao26 As String = "Posicao26"
        Public Shared Posicao27 As String = "Posicao27"
        Public Shared Posicao28 As String = "Posicao28"
        Public Shared Posicao29 As String = "Posicao29"
        Public Shared Posicao30 As String = "Posicao30"
        Public Shared Posicao31 As String = "Posicao31"
        Public Shared Posicao32 As String = "Posicao32"
        Public Shared Posicao33 As String = "Posicao33"
        Public Shared Posicao34 As String = "Posicao34"
        Public Shared Posicao35 As String = "Posicao35"
        Public Shared Posicao36 As String = "Posicao36"
        Public Shared Posicao37 As String = "Posicao37"
        Public Shared Posicao38 As String = "Posicao38"
        ''' <summary>
        ''' The five columns after the Posicao run, matching schema indexes 55 to 59.
        ''' </summary>
        Public Shared PosicaoDominioFormacaoY As String = "PosicaoDominioFormacaoY"
        Public Shared PosicaoClassicacaoY As String = "PosicaoClassicacaoY"
        Public Shared PosicaoDuracaoY As String = "PosicaoDuracaoY"
        Public Shared PosicaoNivelProfissionalX As String = "PosicaoNivelProfissionalX"
        Public Shared PosicaoNivelProfissionalY As String = "PosicaoNivelProfissionalY"
        ''' <summary>
        ''' The audit column names, matching schema indexes 60 to 63.
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        
    End Structure
#End Region
    
End Class
End Namespace
