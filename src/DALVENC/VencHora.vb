' Maps one row of the VencHoras table onto a SubSonic ActiveRecord object: the table's 45 columns
' are described once in a shared schema, and each column is exposed as a typed property. Every
' constructor calls SetSQLProps first, so the schema is built and registered with the
' SubSonicProviderVencimentosP provider before any column value is read or written, and Schema
' rebuilds it lazily if it is still empty. Property getters and setters go through GetColumnValue
' and SetColumnValue. They are keyed by the strings in the nested Columns structure, which must
' equal the ColumnName values set in GetTableSchema. Nullable columns read as 0 or 1 January 1900
' when empty, and a paired HasValue property tells an empty column from a stored zero or date. The
' shared Insert and Update helpers fill a fresh instance from a full argument list and save it
' under the current web or thread user name, while the XxxColumn properties fetch schema columns
' by the position at which GetTableSchema added them.
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web

Namespace LorroTix.DALVENC
''' <summary>
''' ActiveRecord class which wraps the VencHoras table.
''' </summary>
<Serializable()> _
Public Class VencHora
    Inherits ActiveRecord(Of VencHora)
#Region "Constructors"
    ''' <summary>
    ''' Creates an unsaved row. The schema is set up first so the columns exist before defaults are
    ''' applied, and MarkNew comes last so that a later Save treats the object as a row to insert.
    ''' Insert and Update both build their item through this constructor; Update then clears the new
    ''' flag itself.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this path never calls SetDefaults. With True it calls
    ''' ForceDefaults instead, and with False it applies no defaults at all. In both cases the
    ''' object ends up marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Private wrapper so the parameterless constructor and the two loading constructors share one
    ''' default step. It forwards straight to the base SetDefaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by its primary key, which in this schema is the single ID column.
    ''' Defaults are set before LoadByKey runs, so the values read from the row are written over
    ''' them. MarkNew is not called here, unlike the two constructors above.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Works like the key constructor but matches on any column, for example New
    ''' VencHora(VencHora.Columns.IDFuncionario, 7). Passing one of the Columns strings keeps the
    ''' name identical to the schema's ColumnName.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared entry point used by every constructor and by Schema. Its only work is GetTableSchema,
    ''' and that method's IsSchemaInitialized check makes repeated calls return without rebuilding
    ''' anything.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region
#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Shared accessor for the table description. It builds the schema on first use even if no
    ''' VencHora has been constructed yet, so static callers such as CreateQuery and the XxxColumn
    ''' properties can run first.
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
    ''' Builds the table description only while IsSchemaInitialized is false. Each column gets its
    ''' name, DbType, length, nullability and key flags and is appended in a fixed order. That order
    ''' is the index used by the XxxColumn properties, so inserting, removing or reordering an Add
    ''' call shifts every later index.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As New TableSchema.Table("VencHoras", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarId As New TableSchema.TableColumn(schemaTable)
            ' ID is the only primary key and is generated by the database, so Insert never assigns
            ' it, while Update must supply it to pick the row. The column name is upper-case ID,
            ' which is why Columns.Id holds "ID" rather than "Id".
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False

            schemaTable.Columns.Add(colvarId)

            ' IDVencimento, like every column after ID, is declared nullable. MaxLength stays 0
            ' for all numeric and date columns; only the three AnsiString audit columns are given
            ' a length.
            Dim colvarIDVencimento As New TableSchema.TableColumn(schemaTable)
            colvarIDVencimento.ColumnName = "IDVencimento"
            colvarIDVencimento.DataType = DbType.Int32
            colvarIDVencimento.MaxLength = 0
            colvarIDVencimento.AutoIncrement = False
            colvarIDVencimento.IsNullable = True
            colvarIDVencimento.IsPrimaryKey = False
            ' No column in this schema is flagged as a foreign key. IDVencimento and IDFuncionario
            ' are plain Int32 columns with no relation declared here.
            colvarIDVencimento.IsForeignKey = False
            colvarIDVencimento.IsReadOnly = False

            schemaTable.Columns.Add(colvarIDVencimento)

            ' Schema position 2. Like IDVencimento, it is an Int32 that may be NULL.
            Dim colvarIDFuncionario As New TableSchema.TableColumn(schemaTable)
            colvarIDFuncionario.ColumnName = "IDFuncionario"
            colvarIDFuncionario.DataType = DbType.Int32
            colvarIDFuncionario.MaxLength = 0
            colvarIDFuncionario.AutoIncrement = False
            colvarIDFuncionario.IsNullable = True
            colvarIDFuncionario.IsPrimaryKey = False
            colvarIDFuncionario.IsForeignKey = False
            colvarIDFuncionario.IsReadOnly = False

            schemaTable.Columns.Add(colvarIDFuncionario)

            ' AnoCivil and Mes, at positions 3 and 4, are stored as plain Int32 values. The schema
            ' declares no range for either.
            Dim colvarAnoCivil As New TableSchema.TableColumn(schemaTable)
            colvarAnoCivil.ColumnName = "AnoCivil"
            colvarAnoCivil.DataType = DbType.Int32
            colvarAnoCivil.MaxLength = 0
            colvarAnoCivil.AutoIncrement = False
            colvarAnoCivil.IsNullable = True
            colvarAnoCivil.IsPrimaryKey = False
            colvarAnoCivil.IsForeignKey = False
            colvarAnoCivil.IsReadOnly = False

            schemaTable.Columns.Add(colvarAnoCivil)

            Dim colvarMes As New TableSchema.TableColumn(schemaTable)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False

            schemaTable.Columns.Add(colvarMes)

            ' Coef1D starts a block of 24 Double columns. It is made of eight Coef, Horas, Valor
            ' triples with the suffixes 1D, 2D, 1N, 2N, 1DR, 2DR, 1NR and 2NR, in that order. They
            ' occupy positions 5 through 28, three per suffix, so Coef1N sits at 5 + 2 × 3 = 11.
            Dim colvarCoef1D As New TableSchema.TableColumn(schemaTable)
            colvarCoef1D.ColumnName = "Coef1D"
            ' DbType.Double matches the Double? reads used by the property getters. Changing the
            ' type here would also require changing those reads and the Double parameters of
            ' Insert and Update.
            colvarCoef1D.DataType = DbType.Double
            colvarCoef1D.MaxLength = 0
            colvarCoef1D.AutoIncrement = False
            colvarCoef1D.IsNullable = True
            colvarCoef1D.IsPrimaryKey = False
            colvarCoef1D.IsForeignKey = False
            colvarCoef1D.IsReadOnly = False

            schemaTable.Columns.Add(colvarCoef1D)

            ' Position 6: the middle member of the 1D triple.
            Dim colvarHoras1D As New TableSchema.TableColumn(schemaTable)
            colvarHoras1D.ColumnName = "Horas1D"
            colvarHoras1D.DataType = DbType.Double
            colvarHoras1D.MaxLength = 0
            colvarHoras1D.AutoIncrement = False
            colvarHoras1D.IsNullable = True
            colvarHoras1D.IsPrimaryKey = False
            colvarHoras1D.IsForeignKey = False
            colvarHoras1D.IsReadOnly = False

            schemaTable.Columns.Add(colvarHoras1D)

            ' Position 7, closing the 1D triple. The next triple starts at 8.
            Dim colvarValor1D As New TableSchema.TableColumn(schemaTable)
            colvarValor1D.ColumnName = "Valor1D"
            colvarValor1D.DataType = DbType.Double
            colvarValor1D.MaxLength = 0
            colvarValor1D.AutoIncrement = False
            colvarValor1D.IsNullable = True
            colvarValor1D.IsPrimaryKey = False
            colvarValor1D.IsForeignKey = False
            colvarValor1D.IsReadOnly = False

            schemaTable.Columns.Add(colvarValor1D)

            ' Position 8: first member of the 2D triple, three places after Coef1D.
            Dim colvarCoef2D As New TableSchema.TableColumn(schemaTable)
            colvarCoef2D.ColumnName = "Coef2D"
            colvarCoef2D.DataType = DbType.Double
            colvarCoef2D.MaxLength = 0
            colvarCoef2D.AutoIncrement = False
            colvarCoef2D.IsNullable = True
            colvarCoef2D.IsPrimaryKey = False
            colvarCoef2D.IsForeignKey = False
            colvarCoef2D.IsReadOnly = False

            schemaTable.Columns.Add(colvarCoef2D)

            Dim colvarHoras2D As New TableSchema.TableColumn(schemaTable)
            colvarHoras2D.ColumnName = "Horas2D"
            colvarHoras2D.DataType = DbType.Double
            colvarHoras2D.MaxLength = 0
            colvarHoras2D.AutoIncrement = False
            colvarHoras2D.IsNullable = True
            colvarHoras2D.IsPrimaryKey = False
            colvarHoras2D.IsForeignKey = False
            colvarHoras2D.IsReadOnly = False

            schemaTable.Columns.Add(colvarHoras2D)

            Dim colvarValor2D As New TableSchema.TableColumn(schemaTable)
            colvarValor2D.ColumnName = "Valor2D"
            colvarValor2D.DataType = DbType.Double
            colvarValor2D.MaxLength = 0
            colvarValor2D.AutoIncrement = False
            colvarValor2D.IsNullable = True
            colvarValor2D.IsPrimaryKey = False
            colvarValor2D.IsForeignKey = False
            colvarValor2D.IsReadOnly = False

            schemaTable.Columns.Add(colvarValor2D)

            ' Position 11: the 1N triple, the third in the suffix order.
            Dim colvarCoef1N As New TableSchema.TableColumn(schemaTable)
            colvarCoef1N.ColumnName = "Coef1N"
            colvarCoef1N.DataType = DbType.Double
            colvarCoef1N.MaxLength = 0
            colvarCoef1N.AutoIncrement = False
            colvarCoef1N.IsNullable = True
            colvarCoef1N.IsPrimaryKey = False
            colvarCoef1N.IsForeignKey = False
            colvarCoef1N.IsReadOnly = False

            schemaTable.Columns.Add(colvarCoef1N)

            Dim colvarHoras1N As New TableSchema.TableColumn(schemaTable)
            colvarHoras1N.ColumnName = "Horas1N"
            colvarHoras1N.DataType = DbType.Double
            colvarHoras1N.MaxLength = 0
            colvarHoras1N.AutoIncrement = False
            colvarHoras1N.IsNullable = True
            colvarHoras1N.IsPrimaryKey = False
            colvarHoras1N.IsForeignKey = False
            colvarHoras1N.IsReadOnly = False

            schemaTable.Columns.Add(colvarHoras1N)

            Dim colvarValor1N As New TableSchema.TableColumn(schemaTable)
            colvarValor1N.ColumnName = "Valor1N"
            colvarValor1N.DataType = DbType.Double
            colvarValor1N.MaxLength = 0
            colvarValor1N.AutoIncrement = False
            colvarValor1N.IsNullable = True
            colvarValor1N.IsPrimaryKey = False
            colvarValor1N.IsForeignKey = False
            colvarValor1N.IsReadOnly = False

            schemaTable.Columns.Add(colvarValor1N)

            ' Position 14: the 2N triple, the last of the four suffixes without R.
            Dim colvarCoef2N As New TableSchema.TableColumn(schemaTable)
            colvarCoef2N.ColumnName = "Coef2N"
            colvarCoef2N.DataType = DbType.Double
            colvarCoef2N.MaxLength = 0
            colvarCoef2N.AutoIncrement = False
            colvarCoef2N.IsNullable = True
            colvarCoef2N.IsPrimaryKey = False
            colvarCoef2N.IsForeignKey = False
            colvarCoef2N.IsReadOnly = False

            schemaTable.Columns.Add(colvarCoef2N)

            Dim colvarHoras2N As New TableSchema.TableColumn(schemaTable)
            colvarHoras2N.ColumnName = "Horas2N"
            colvarHoras2N.DataType = DbType.Double
            colvarHoras2N.MaxLength = 0
            colvarHoras2N.AutoIncrement = False
            colvarHoras2N.IsNullable = True
            colvarHoras2N.IsPrimaryKey = False
            colvarHoras2N.IsForeignKey = False
            colvarHoras2N.IsReadOnly = False

            schemaTable.Columns.Add(colvarHoras2N)

            Dim colvarValor2N As New TableSchema.TableColumn(schemaTable)
            colvarValor2N.ColumnName = "Valor2N"
            colvarValor2N.DataType = DbType.Double
            colvarValor2N.MaxLength = 0
            colvarValor2N.AutoIncrement = False
            colvarValor2N.IsNullable = True
            colvarValor2N.IsPrimaryKey = False
            colvarValor2N.IsForeignKey = False
            colvarValor2N.IsReadOnly = False

            schemaTable.Columns.Add(colvarValor2N)

            ' Position 17 = 5 + 4 × 3: first of the four R triples, which repeat the 1D, 2D, 1N,
            ' 2N order.
            Dim colvarCoef1DR As New TableSchema.TableColumn(schemaTable)
            colvarCoef1DR.ColumnName = "Coef1DR"
            colvarCoef1DR.DataType = DbType.Double
            colvarCoef1DR.MaxLength = 0
            colvarCoef1DR.AutoIncrement = False
            colvarCoef1DR.IsNullable = True
            colvarCoef1DR.IsPrimaryKey = False
            colvarCoef1DR.IsForeignKey = False
            colvarCoef1DR.IsReadOnly = False

            schemaTable.Columns.Add(colvarCoef1DR)

            Dim colvarHoras1DR As New TableSchema.TableColumn(schemaTable)
            colvarHoras1DR.ColumnName = "Horas1DR"
            colvarHoras1DR.DataType = DbType.Double
            colvarHoras1DR.MaxLength = 0
            colvarHoras1DR.AutoIncrement = False
            colvarHoras1DR.IsNullable = True
            colvarHoras1DR.IsPrimaryKey = False
            colvarHoras1DR.IsForeignKey = False
            colvarHoras1DR.IsReadOnly = False

            schemaTable.Columns.Add(colvarHoras1DR)

            Dim colvarValor1DR As New TableSchema.TableColumn(schemaTable)
            colvarValor1DR.ColumnName = "Valor1DR"
            colvarValor1DR.DataType = DbType.Double
            colvarValor1DR.MaxLength = 0
            colvarValor1DR.AutoIncrement = False
            colvarValor1DR.IsNullable = True
            colvarValor1DR.IsPrimaryKey = False
            colvarValor1DR.IsForeignKey = False
            colvarValor1DR.IsReadOnly = False

            schemaTable.Columns.Add(colvarValor1DR)

            Dim colvarCoef2DR As New TableSchema.TableColumn(schemaTable)
            colvarCoef2DR.ColumnName = "Coef2DR"
            colvarCoef2DR.DataType = DbType.Double
            colvarCoef2DR.MaxLength = 0
            colvarCoef2DR.AutoIncrement = False
            colvarCoef2DR.IsNullable = True
            colvarCoef2DR.IsPrimaryKey = False
            colvarCoef2DR.IsForeignKey = False
            colvarCoef2DR.IsReadOnly = False

            schemaTable.Columns.Add(colvarCoef2DR)

            Dim colvarHoras2DR As New TableSchema.TableColumn(schemaTable)
            colvarHoras2DR.ColumnName = "Horas2DR"
            colvarHoras2DR.DataType = DbType.Double
            colvarHoras2DR.MaxLength = 0
            colvarHoras2DR.AutoIncrement = False
            colvarHoras2DR.IsNullable = True
            colvarHoras2DR.IsPrimaryKey = False
            colvarHoras2DR.IsForeignKey = False
            colvarHoras2DR.IsReadOnly = False

            schemaTable.Columns.Add(colvarHoras2DR)

            Dim colvarValor2DR As New TableSchema.TableColumn(schemaTable)
            colvarValor2DR.ColumnName = "Valor2DR"
            colvarValor2DR.DataType = DbType.Double
            colvarValor2DR.MaxLength = 0
            colvarValor2DR.AutoIncrement = False
            colvarValor2DR.IsNullable = True
            colvarValor2DR.IsPrimaryKey = False
            colvarValor2DR.IsForeignKey = False
            colvarValor2DR.IsReadOnly = False

            schemaTable.Columns.Add(colvarValor2DR)

            ' Position 23: the 1NR triple. Coef2NR, Horas2NR and Valor2NR then fill 26 to 28.
            Dim colvarCoef1NR As New TableSchema.TableColumn(schemaTable)
            colvarCoef1NR.ColumnName = "Coef1NR"
            colvarCoef1NR.DataType = DbType.Double
            colvarCoef1NR.MaxLength = 0
            colvarCoef1NR.AutoIncrement = False
            colvarCoef1NR.IsNullable = True
            colvarCoef1NR.IsPrimaryKey = False
            colvarCoef1NR.IsForeignKey = False
            colvarCoef1NR.IsReadOnly = False

            schemaTable.Columns.Add(colvarCoef1NR)

            Dim colvarHoras1NR As New TableSchema.TableColumn(schemaTable)
            colvarHoras1NR.ColumnName = "Horas1NR"
            colvarHoras1NR.DataType = DbType.Double
            colvarHoras1NR.MaxLength = 0
            colvarHoras1NR.AutoIncrement = False
            colvarHoras1NR.IsNullable = True
            colvarHoras1NR.IsPrimaryKey = False
            colvarHoras1NR.IsForeignKey = False
            colvarHoras1NR.IsReadOnly = False

            schemaTable.Columns.Add(colvarHoras1NR)

            Dim colvarValor1NR As New TableSchema.TableColumn(schemaTable)
            colvarValor1NR.ColumnName = "Valor1NR"
            colvarValor1NR.DataType = DbType.Double
            colvarValor1NR.MaxLength = 0
            colvarValor1NR.AutoIncrement = False
            colvarValor1NR.IsNullable = True
            colvarValor1NR.IsPrimaryKey = False
            colvarValor1NR.IsForeignKey = False
            colvarValor1NR.IsReadOnly = False

            schemaTable.Columns.Add(colvarValor1NR)

            Dim colvarCoef2NR As New TableSchema.TableColumn(schemaTable)
            colvarCoef2NR.ColumnName = "Coef2NR"
            colvarCoef2NR.DataType = DbType.Double
            colvarCoef2NR.MaxLength = 0
            colvarCoef2NR.AutoIncrement = False
            colvarCoef2NR.IsNullable = True
            colvarCoef2NR.IsPrimaryKey = False
            colvarCoef2NR.IsForeignKey = False
            colvarCoef2NR.IsReadOnly = False

            schemaTable.Columns.Add(colvarCoef2NR)

            Dim colvarHoras2NR As New TableSchema.TableColumn(schemaTable)
            colvarHoras2NR.ColumnName = "Horas2NR"
            colvarHoras2NR.DataType = DbType.Double
            colvarHoras2NR.MaxLength = 0
            colvarHoras2NR.AutoIncrement = False
            colvarHoras2NR.IsNullable = True
            colvarHoras2NR.IsPrimaryKey = False
            colvarHoras2NR.IsForeignKey = False
            colvarHoras2NR.IsReadOnly = False

            schemaTable.Columns.Add(colvarHoras2NR)

            Dim colvarValor2NR As New TableSchema.TableColumn(schemaTable)
            colvarValor2NR.ColumnName = "Valor2NR"
            colvarValor2NR.DataType = DbType.Double
            colvarValor2NR.MaxLength = 0
            colvarValor2NR.AutoIncrement = False
            colvarValor2NR.IsNullable = True
            colvarValor2NR.IsPrimaryKey = False
            colvarValor2NR.IsForeignKey = False
            colvarValor2NR.IsReadOnly = False

            schemaTable.Columns.Add(colvarValor2NR)

            ' ValorFixo and ValorFixoR sit between the triples and the VHora block, at positions
            ' 29 and 30.
            Dim colvarValorFixo As New TableSchema.TableColumn(schemaTable)
            colvarValorFixo.ColumnName = "ValorFixo"
            colvarValorFixo.DataType = DbType.Double
            colvarValorFixo.MaxLength = 0
            colvarValorFixo.AutoIncrement = False
            colvarValorFixo.IsNullable = True
            colvarValorFixo.IsPrimaryKey = False
            colvarValorFixo.IsForeignKey = False
            colvarValorFixo.IsReadOnly = False

            schemaTable.Columns.Add(colvarValorFixo)

            Dim colvarValorFixoR As New TableSchema.TableColumn(schemaTable)
            colvarValorFixoR.ColumnName = "ValorFixoR"
            colvarValorFixoR.DataType = DbType.Double
            colvarValorFixoR.MaxLength = 0
            colvarValorFixoR.AutoIncrement = False
            colvarValorFixoR.IsNullable = True
            colvarValorFixoR.IsPrimaryKey = False
            colvarValorFixoR.IsForeignKey = False
            colvarValorFixoR.IsReadOnly = False

            schemaTable.Columns.Add(colvarValorFixoR)

            ' VHora1D begins eight single Double columns, one per suffix, in the same 1D, 2D, 1N,
            ' 2N, 1DR, 2DR, 1NR, 2NR order as the triples. They sit at positions 31 to 38.
            Dim colvarVHora1D As New TableSchema.TableColumn(schemaTable)
            colvarVHora1D.ColumnName = "VHora1D"
            colvarVHora1D.DataType = DbType.Double
            colvarVHora1D.MaxLength = 0
            colvarVHora1D.AutoIncrement = False
            colvarVHora1D.IsNullable = True
            colvarVHora1D.IsPrimaryKey = False
            colvarVHora1D.IsForeignKey = False
            colvarVHora1D.IsReadOnly = False

            schemaTable.Columns.Add(colvarVHora1D)

            Dim colvarVHora2D As New TableSchema.TableColumn(schemaTable)
            colvarVHora2D.ColumnName = "VHora2D"
            colvarVHora2D.DataType = DbType.Double
            colvarVHora2D.MaxLength = 0
            colvarVHora2D.AutoIncrement = False
            colvarVHora2D.IsNullable = True
            colvarVHora2D.IsPrimaryKey = False
            colvarVHora2D.IsForeignKey = False
            colvarVHora2D.IsReadOnly = False

            schemaTable.Columns.Add(colvarVHora2D)

            Dim colvarVHora1N As New TableSchema.TableColumn(schemaTable)
            colvarVHora1N.ColumnName = "VHora1N"
            colvarVHora1N.DataType = DbType.Double
            colvarVHora1N.MaxLength = 0
            colvarVHora1N.AutoIncrement = False
            colvarVHora1N.IsNullable = True
            colvarVHora1N.IsPrimaryKey = False
            colvarVHora1N.IsForeignKey = False
            colvarVHora1N.IsReadOnly = False

            schemaTable.Columns.Add(colvarVHora1N)

            Dim colvarVHora2N As New TableSchema.TableColumn(schemaTable)
            colvarVHora2N.ColumnName = "VHora2N"
            colvarVHora2N.DataType = DbType.Double
            colvarVHora2N.MaxLength = 0
            colvarVHora2N.AutoIncrement = False
            colvarVHora2N.IsNullable = True
            colvarVHora2N.IsPrimaryKey = False
            colvarVHora2N.IsForeignKey = False
            colvarVHora2N.IsReadOnly = False

            schemaTable.Columns.Add(colvarVHora2N)

            Dim colvarVHora1DR As New TableSchema.TableColumn(schemaTable)
            colvarVHora1DR.ColumnName = "VHora1DR"
            colvarVHora1DR.DataType = DbType.Double
            colvarVHora1DR.MaxLength = 0
            colvarVHora1DR.AutoIncrement = False
            colvarVHora1DR.IsNullable = True
            colvarVHora1DR.IsPrimaryKey = False
            colvarVHora1DR.IsForeignKey = False
            colvarVHora1DR.IsReadOnly = False

            schemaTable.Columns.Add(colvarVHora1DR)

            Dim colvarVHora2DR As New TableSchema.TableColumn(schemaTable)
            colvarVHora2DR.ColumnName = "VHora2DR"
            colvarVHora2DR.DataType = DbType.Double
            colvarVHora2DR.MaxLength = 0
            colvarVHora2DR.AutoIncrement = False
            colvarVHora2DR.IsNullable = True
            colvarVHora2DR.IsPrimaryKey = False
            colvarVHora2DR.IsForeignKey = False
            colvarVHora2DR.IsReadOnly = False

            schemaTable.Columns.Add(colvarVHora2DR)

            Dim colvarVHora1NR As New TableSchema.TableColumn(schemaTable)
            colvarVHora1NR.ColumnName = "VHora1NR"
            colvarVHora1NR.DataType = DbType.Double
            colvarVHora1NR.MaxLength = 0
            colvarVHora1NR.AutoIncrement = False
            colvarVHora1NR.IsNullable = True
            colvarVHora1NR.IsPrimaryKey = False
            colvarVHora1NR.IsForeignKey = False
            colvarVHora1NR.IsReadOnly = False

            schemaTable.Columns.Add(colvarVHora1NR)

            Dim colvarVHora2NR As New TableSchema.TableColumn(schemaTable)
            colvarVHora2NR.ColumnName = "VHora2NR"
            colvarVHora2NR.DataType = DbType.Double
            colvarVHora2NR.MaxLength = 0
            colvarVHora2NR.AutoIncrement = False
            colvarVHora2NR.IsNullable = True
            colvarVHora2NR.IsPrimaryKey = False
            colvarVHora2NR.IsForeignKey = False
            colvarVHora2NR.IsReadOnly = False

            schemaTable.Columns.Add(colvarVHora2NR)

            ' The audit columns follow at positions 39 to 44 as three On/By pairs, each a nullable
            ' DateTime followed by a nullable AnsiString.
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

            Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' The length of 100 applies to the user-name strings. The CreatedBy, ModifiedBy and
            ' DeletedBy properties do no trimming or length checks, so a longer value is handed to
            ' Save unchanged.
            colvarCreatedBy.MaxLength = 100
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
            colvarModifiedBy.MaxLength = 100
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            schemaTable.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As New TableSchema.TableColumn(schemaTable)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False

            schemaTable.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As New TableSchema.TableColumn(schemaTable)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 100
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False

            schemaTable.Columns.Add(colvarDeletedBy)

            ' Schema tests BaseSchema for Nothing, and BaseSchema is set only after all 45 columns
            ' have been added.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencHoras", schemaTable)
        End If
    End Sub

#End Region
#Region "Query Accessor"
    ''' <summary>
    ''' Starts a SubSonic Query over the VencHoras schema. Reading Schema here builds the schema
    ''' first if no instance has done so yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region
#Region "Props"
    ''' <summary>
    ''' Id is read as a plain Integer, not Integer?, since ID is the one column declared not
    ''' nullable. Update sets it to choose which row is written; Insert leaves it unset for the
    ''' database to fill.
    ''' </summary>
    <XmlAttribute("Id")> _
    Public Property Id() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Id, value)
        End Set
    End Property
    ''' <summary>
    ''' Nullable Int32 shown as a plain Integer. An empty column reads as 0, so this property alone
    ''' cannot tell NULL from a stored 0; IDVencimentoHasValue makes that distinction. Setting any
    ''' Integer, including 0, makes the column non-null.
    ''' </summary>
    <XmlAttribute("IDVencimento")> _
    Public Property IDVencimento() As Integer
        Get
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.IDVencimento)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.IDVencimento, value)
        End Set
    End Property
    ''' <summary>
    ''' Companion flag for IDVencimento, excluded from XML. Setting False writes Nothing into the
    ''' column. Setting True only fills an empty column with 0 and leaves an existing value alone,
    ''' so True on a column holding 42 keeps 42.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IDVencimentoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.IDVencimento).HasValue
        End Get
        Set(value As Boolean)
            ' The current value is read before deciding, so that setting True does not overwrite a
            ' value already present.
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.IDVencimento)
            If Not value Then
                SetColumnValue(Columns.IDVencimento, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.IDVencimento, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same NULL-to-0 reading as IDVencimento, for the column at schema position 2. A row loaded
    ''' with IDFuncionario NULL reads 0 here, while IDFuncionarioHasValue returns False.
    ''' </summary>
    <XmlAttribute("IDFuncionario")> _
    Public Property IDFuncionario() As Integer
        Get
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.IDFuncionario)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.IDFuncionario, value)
        End Set
    End Property
    ''' <summary>
    ''' Pairs with IDFuncionario: False stores NULL, and True stores 0 only when the column was
    ''' empty. Reading it is the only way to see whether a 0 from IDFuncionario is real.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IDFuncionarioHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.IDFuncionario).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.IDFuncionario)
            If Not value Then
                SetColumnValue(Columns.IDFuncionario, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.IDFuncionario, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Returns 0 when the column is NULL. Code that treats the value as a year should check
    ''' AnoCivilHasValue first, because an empty column and a stored 0 both read as 0 here.
    ''' </summary>
    <XmlAttribute("AnoCivil")> _
    Public Property AnoCivil() As Integer
        Get
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.AnoCivil)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.AnoCivil, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on an empty AnoCivil stores 0, so the year then reads 0 and AnoCivilHasValue
    ''' reports True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoCivilHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.AnoCivil).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.AnoCivil)
            If Not value Then
                SetColumnValue(Columns.AnoCivil, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.AnoCivil, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Month column with the same null handling. The setter enforces no range, so Mes = 13 is
    ''' accepted and saved as given.
    ''' </summary>
    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
    ''' <summary>
    ''' False clears Mes to NULL. True turns an empty Mes into 0, which is still outside any 1 to 12
    ''' range a caller might expect.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MesHasValue() As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.Mes).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
            If Not value Then
                SetColumnValue(Columns.Mes, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Mes, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Double columns are read as Double? and collapsed to 0 when empty. The setter stores the
    ''' given Double unchanged, and any value assigned here makes the column non-null.
    ''' </summary>
    <XmlAttribute("Coef1D")> _
    Public Property Coef1D() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Coef1D)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Coef1D, value)
        End Set
    End Property
    ''' <summary>
    ''' With Coef1D empty, setting True stores 0 and Coef1D still reads 0; only this flag changes,
    ''' from False to True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Coef1DHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Coef1D).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Coef1D)
            If Not value Then
                SetColumnValue(Columns.Coef1D, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Coef1D, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Position 6 in the schema, next to Coef1D and Valor1D. A NULL column reads as 0 like the rest
    ''' of the Double block.
    ''' </summary>
    <XmlAttribute("Horas1D")> _
    Public Property Horas1D() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Horas1D)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Horas1D, value)
        End Set
    End Property
    ''' <summary>
    ''' Tells a NULL Horas1D from a stored 0. False also discards any value already there: Horas1D =
    ''' 7.5 followed by setting False leaves the column NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Horas1DHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Horas1D).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Horas1D)
            If Not value Then
                SetColumnValue(Columns.Horas1D, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Horas1D, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Reads Valor1D at position 7. Nothing in this class derives it from Coef1D or Horas1D; it
    ''' holds whatever was last assigned or loaded.
    ''' </summary>
    <XmlAttribute("Valor1D")> _
    Public Property Valor1D() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Valor1D)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Valor1D, value)
        End Set
    End Property
    ''' <summary>
    ''' The guard in this setter reads the column first, so True keeps an existing Valor1D such as
    ''' 120.0 and only replaces NULL with 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Valor1DHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Valor1D).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Valor1D)
            If Not value Then
                SetColumnValue(Columns.Valor1D, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Valor1D, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' First member of the 2D triple at position 8. Empty reads as 0.
    ''' </summary>
    <XmlAttribute("Coef2D")> _
    Public Property Coef2D() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Coef2D)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Coef2D, value)
        End Set
    End Property
    ''' <summary>
    ''' Flag for Coef2D: excluded from XML, so serialization carries only the 0-or-value reading of
    ''' Coef2D.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Coef2DHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Coef2D).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Coef2D)
            If Not value Then
                SetColumnValue(Columns.Coef2D, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Coef2D, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Horas2D at position 9. Assigning 0 stores a real 0, so Horas2DHasValue reads True
    ''' afterwards.
    ''' </summary>
    <XmlAttribute("Horas2D")> _
    Public Property Horas2D() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Horas2D)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Horas2D, value)
        End Set
    End Property
    ''' <summary>
    ''' False writes Nothing for Horas2D; True writes 0 only if Horas2D was NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Horas2DHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Horas2D).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Horas2D)
            If Not value Then
                SetColumnValue(Columns.Horas2D, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Horas2D, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Valor2D at position 10, the last of the 2D triple. NULL reads as 0.
    ''' </summary>
    <XmlAttribute("Valor2D")> _
    Public Property Valor2D() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Valor2D)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Valor2D, value)
        End Set
    End Property
    ''' <summary>
    ''' Reading this flag does not change the column. Only the setter writes, and only when it
    ''' clears the column or fills an empty one.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Valor2DHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Valor2D).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Valor2D)
            If Not value Then
                SetColumnValue(Columns.Valor2D, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Valor2D, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Coef1N at position 11, first of the 1N triple. NULL reads as 0.
    ''' </summary>
    <XmlAttribute("Coef1N")> _
    Public Property Coef1N() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Coef1N)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Coef1N, value)
        End Set
    End Property
    ''' <summary>
    ''' Coef1NHasValue = True on a row where Coef1N is 1.25 leaves 1.25 in place; on a NULL Coef1N
    ''' it stores 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Coef1NHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Coef1N).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Coef1N)
            If Not value Then
                SetColumnValue(Columns.Coef1N, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Coef1N, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Horas1N at position 12. This getter does no rounding; the stored Double is returned as it
    ''' is.
    ''' </summary>
    <XmlAttribute("Horas1N")> _
    Public Property Horas1N() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Horas1N)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Horas1N, value)
        End Set
    End Property
    ''' <summary>
    ''' Flag for Horas1N, not serialized. Use it before treating a 0 reading as a stored value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Horas1NHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Horas1N).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Horas1N)
            If Not value Then
                SetColumnValue(Columns.Horas1N, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Horas1N, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Valor1N at position 13, the last of the 1N triple.
    ''' </summary>
    <XmlAttribute("Valor1N")> _
    Public Property Valor1N() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Valor1N)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Valor1N, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False here is the only way this class writes NULL into Valor1N. The Valor1N setter
    ''' and the Insert and Update helpers take a non-nullable Double.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Valor1NHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Valor1N).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Valor1N)
            If Not value Then
                SetColumnValue(Columns.Valor1N, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Valor1N, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Coef2N at position 14, opening the last triple without R.
    ''' </summary>
    <XmlAttribute("Coef2N")> _
    Public Property Coef2N() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Coef2N)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Coef2N, value)
        End Set
    End Property
    ''' <summary>
    ''' Same clear-or-fill rule as the other flags, applied to Coef2N.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Coef2NHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Coef2N).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Coef2N)
            If Not value Then
                SetColumnValue(Columns.Coef2N, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Coef2N, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Horas2N at position 15. NULL reads as 0.
    ''' </summary>
    <XmlAttribute("Horas2N")> _
    Public Property Horas2N() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Horas2N)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Horas2N, value)
        End Set
    End Property
    ''' <summary>
    ''' Tells an empty Horas2N from 0. Setting True twice in a row stores 0 once; the second call
    ''' sees a value and does nothing.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Horas2NHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Horas2N).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Horas2N)
            If Not value Then
                SetColumnValue(Columns.Horas2N, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Horas2N, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Valor2N at position 16, the last column before the R triples.
    ''' </summary>
    <XmlAttribute("Valor2N")> _
    Public Property Valor2N() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Valor2N)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Valor2N, value)
        End Set
    End Property
    ''' <summary>
    ''' Flag for Valor2N: False stores Nothing; True fills only an empty column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Valor2NHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Valor2N).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Valor2N)
            If Not value Then
                SetColumnValue(Columns.Valor2N, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Valor2N, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Coef1DR at position 17, first of the R triples. It is read and written independently of
    ''' Coef1D; nothing here links the two.
    ''' </summary>
    <XmlAttribute("Coef1DR")> _
    Public Property Coef1DR() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Coef1DR)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Coef1DR, value)
        End Set
    End Property
    ''' <summary>
    ''' Clearing Coef1DR to NULL leaves Coef1D and the other columns untouched; each flag acts on
    ''' its own column only.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Coef1DRHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Coef1DR).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Coef1DR)
            If Not value Then
                SetColumnValue(Columns.Coef1DR, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Coef1DR, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Horas1DR at position 18. NULL reads as 0.
    ''' </summary>
    <XmlAttribute("Horas1DR")> _
    Public Property Horas1DR() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Horas1DR)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Horas1DR, value)
        End Set
    End Property
    ''' <summary>
    ''' Flag for Horas1DR, ignored by XML serialization like every HasValue property in this class.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Horas1DRHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Horas1DR).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Horas1DR)
            If Not value Then
                SetColumnValue(Columns.Horas1DR, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Horas1DR, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Valor1DR at position 19. The stored Double is returned as is, or 0 when empty.
    ''' </summary>
    <XmlAttribute("Valor1DR")> _
    Public Property Valor1DR() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Valor1DR)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Valor1DR, value)
        End Set
    End Property
    ''' <summary>
    ''' True on an empty Valor1DR stores 0; True on a value such as 88.0 keeps 88.0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Valor1DRHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Valor1DR).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Valor1DR)
            If Not value Then
                SetColumnValue(Columns.Valor1DR, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Valor1DR, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Coef2DR at position 20.
    ''' </summary>
    <XmlAttribute("Coef2DR")> _
    Public Property Coef2DR() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Coef2DR)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Coef2DR, value)
        End Set
    End Property
    ''' <summary>
    ''' Flag for Coef2DR: read it to see whether a 0 from Coef2DR came from the database or from an
    ''' empty column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Coef2DRHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Coef2DR).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Coef2DR)
            If Not value Then
                SetColumnValue(Columns.Coef2DR, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Coef2DR, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Horas2DR at position 21. NULL reads as 0.
    ''' </summary>
    <XmlAttribute("Horas2DR")> _
    Public Property Horas2DR() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Horas2DR)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Horas2DR, value)
        End Set
    End Property
    ''' <summary>
    ''' False clears Horas2DR whatever it held; True leaves any present value and fills NULL with 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Horas2DRHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Horas2DR).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Horas2DR)
            If Not value Then
                SetColumnValue(Columns.Horas2DR, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Horas2DR, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Valor2DR at position 22, closing the 2DR triple.
    ''' </summary>
    <XmlAttribute("Valor2DR")> _
    Public Property Valor2DR() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Valor2DR)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Valor2DR, value)
        End Set
    End Property
    ''' <summary>
    ''' Flag for Valor2DR, with the same read-first guard as the others.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Valor2DRHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Valor2DR).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Valor2DR)
            If Not value Then
                SetColumnValue(Columns.Valor2DR, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Valor2DR, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Coef1NR at position 23, first of the 1NR triple.
    ''' </summary>
    <XmlAttribute("Coef1NR")> _
    Public Property Coef1NR() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Coef1NR)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Coef1NR, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on an empty Coef1NR stores 0; setting False stores NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Coef1NRHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Coef1NR).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Coef1NR)
            If Not value Then
                SetColumnValue(Columns.Coef1NR, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Coef1NR, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Horas1NR at position 24. NULL reads as 0.
    ''' </summary>
    <XmlAttribute("Horas1NR")> _
    Public Property Horas1NR() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Horas1NR)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Horas1NR, value)
        End Set
    End Property
    ''' <summary>
    ''' Flag for Horas1NR. Because XML carries only Horas1NR, a NULL here is written out as 0 and
    ''' comes back as a stored 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Horas1NRHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Horas1NR).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Horas1NR)
            If Not value Then
                SetColumnValue(Columns.Horas1NR, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Horas1NR, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Valor1NR at position 25.
    ''' </summary>
    <XmlAttribute("Valor1NR")> _
    Public Property Valor1NR() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Valor1NR)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Valor1NR, value)
        End Set
    End Property
    ''' <summary>
    ''' Clear-or-fill flag for Valor1NR.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Valor1NRHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Valor1NR).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Valor1NR)
            If Not value Then
                SetColumnValue(Columns.Valor1NR, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Valor1NR, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Coef2NR at position 26, first of the final triple.
    ''' </summary>
    <XmlAttribute("Coef2NR")> _
    Public Property Coef2NR() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Coef2NR)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Coef2NR, value)
        End Set
    End Property
    ''' <summary>
    ''' Flag for Coef2NR; the setter reads the column before deciding whether to write 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Coef2NRHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Coef2NR).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Coef2NR)
            If Not value Then
                SetColumnValue(Columns.Coef2NR, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Coef2NR, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Horas2NR at position 27. NULL reads as 0.
    ''' </summary>
    <XmlAttribute("Horas2NR")> _
    Public Property Horas2NR() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Horas2NR)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Horas2NR, value)
        End Set
    End Property
    ''' <summary>
    ''' False stores Nothing in Horas2NR; True stores 0 only where there was none.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Horas2NRHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Horas2NR).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Horas2NR)
            If Not value Then
                SetColumnValue(Columns.Horas2NR, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Horas2NR, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Valor2NR at position 28, the last column of the 24-column block.
    ''' </summary>
    <XmlAttribute("Valor2NR")> _
    Public Property Valor2NR() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Valor2NR)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Valor2NR, value)
        End Set
    End Property
    ''' <summary>
    ''' Flag for Valor2NR, with the same rule as the preceding triples.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Valor2NRHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Valor2NR).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.Valor2NR)
            If Not value Then
                SetColumnValue(Columns.Valor2NR, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.Valor2NR, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' ValorFixo at position 29, outside the triples. NULL reads as 0, like the rest of the Double
    ''' columns.
    ''' </summary>
    <XmlAttribute("ValorFixo")> _
    Public Property ValorFixo() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.ValorFixo, value)
        End Set
    End Property
    ''' <summary>
    ''' Tells a NULL ValorFixo from a stored 0. False clears the column; True fills it with 0 only
    ''' when it is empty.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorFixoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.ValorFixo).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
            If Not value Then
                SetColumnValue(Columns.ValorFixo, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.ValorFixo, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' ValorFixoR at position 30. It is stored and read separately from ValorFixo.
    ''' </summary>
    <XmlAttribute("ValorFixoR")> _
    Public Property ValorFixoR() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixoR)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.ValorFixoR, value)
        End Set
    End Property
    ''' <summary>
    ''' Flag for ValorFixoR: True on a value of 15.0 keeps 15.0; True on NULL stores 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorFixoRHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.ValorFixoR).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixoR)
            If Not value Then
                SetColumnValue(Columns.ValorFixoR, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.ValorFixoR, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' VHora1D at position 31, first of the eight single VHora columns. Nothing in this class
    ''' computes it from the 1D triple.
    ''' </summary>
    <XmlAttribute("VHora1D")> _
    Public Property VHora1D() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.VHora1D)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.VHora1D, value)
        End Set
    End Property
    ''' <summary>
    ''' Flag for VHora1D; same clear-or-fill behavior.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VHora1DHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.VHora1D).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.VHora1D)
            If Not value Then
                SetColumnValue(Columns.VHora1D, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.VHora1D, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' VHora2D at position 32. NULL reads as 0.
    ''' </summary>
    <XmlAttribute("VHora2D")> _
    Public Property VHora2D() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.VHora2D)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.VHora2D, value)
        End Set
    End Property
    ''' <summary>
    ''' False stores NULL in VHora2D; True fills an empty VHora2D with 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VHora2DHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.VHora2D).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.VHora2D)
            If Not value Then
                SetColumnValue(Columns.VHora2D, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.VHora2D, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' VHora1N at position 33.
    ''' </summary>
    <XmlAttribute("VHora1N")> _
    Public Property VHora1N() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.VHora1N)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.VHora1N, value)
        End Set
    End Property
    ''' <summary>
    ''' Flag for VHora1N, not part of the XML form.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VHora1NHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.VHora1N).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.VHora1N)
            If Not value Then
                SetColumnValue(Columns.VHora1N, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.VHora1N, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' VHora2N at position 34, the last VHora column without R.
    ''' </summary>
    <XmlAttribute("VHora2N")> _
    Public Property VHora2N() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.VHora2N)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.VHora2N, value)
        End Set
    End Property
    ''' <summary>
    ''' Clear-or-fill flag for VHora2N.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VHora2NHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.VHora2N).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.VHora2N)
            If Not value Then
                SetColumnValue(Columns.VHora2N, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.VHora2N, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' VHora1DR at position 35, first of the four R VHora columns.
    ''' </summary>
    <XmlAttribute("VHora1DR")> _
    Public Property VHora1DR() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.VHora1DR)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.VHora1DR, value)
        End Set
    End Property
    ''' <summary>
    ''' Flag for VHora1DR; reading it does not modify the column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VHora1DRHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.VHora1DR).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.VHora1DR)
            If Not value Then
                SetColumnValue(Columns.VHora1DR, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.VHora1DR, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' VHora2DR at position 36.
    ''' </summary>
    <XmlAttribute("VHora2DR")> _
    Public Property VHora2DR() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.VHora2DR)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.VHora2DR, value)
        End Set
    End Property
    ''' <summary>
    ''' True on an empty VHora2DR stores 0; an existing value is kept.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VHora2DRHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.VHora2DR).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.VHora2DR)
            If Not value Then
                SetColumnValue(Columns.VHora2DR, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.VHora2DR, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' VHora1NR at position 37.
    ''' </summary>
    <XmlAttribute("VHora1NR")> _
    Public Property VHora1NR() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.VHora1NR)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.VHora1NR, value)
        End Set
    End Property
    ''' <summary>
    ''' Flag for VHora1NR with the same guard on the current value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VHora1NRHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.VHora1NR).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.VHora1NR)
            If Not value Then
                SetColumnValue(Columns.VHora1NR, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.VHora1NR, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' VHora2NR at position 38, the last Double column before the audit block.
    ''' </summary>
    <XmlAttribute("VHora2NR")> _
    Public Property VHora2NR() As Double
        Get
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.VHora2NR)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.VHora2NR, value)
        End Set
    End Property
    ''' <summary>
    ''' Flag for VHora2NR. False here writes NULL, which the Insert and Update helpers cannot do.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VHora2NRHasValue() As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.VHora2NR).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.VHora2NR)
            If Not value Then
                SetColumnValue(Columns.VHora2NR, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.VHora2NR, 0)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Empty DateTime columns read as 1 January 1900 rather than DateTime.MinValue. A stored
    ''' 1900-01-01 reads the same, so CreatedOnHasValue is the reliable test for NULL.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not currentValue.HasValue Then
                ' The fallback date used for NULL, and also the date the HasValue setter writes.
                Return New Date(1900, 1, 1)
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on an empty CreatedOn stores 1900-01-01, the same date the getter already
    ''' reported for NULL. The reading stays the same while the column stops being NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property
    ''' <summary>
    ''' String columns pass straight through with no default substitution and no HasValue companion;
    ''' Nothing is returned as Nothing.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
    ''' <summary>
    ''' Same 1900-01-01 fallback as CreatedOn, for the column at position 41.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not currentValue.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Flag for ModifiedOn: False stores NULL; True fills an empty ModifiedOn with 1900-01-01 and
    ''' leaves any other date alone.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property
    ''' <summary>
    ''' Position 42. The value is returned unchanged, including Nothing.
    ''' </summary>
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
    ''' <summary>
    ''' DeletedOn at position 43 reads 1900-01-01 when empty. This class only stores the date; no
    ''' query here filters rows by it.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not currentValue.HasValue Then
                Return New Date(1900, 1, 1)
            Else
                Return currentValue.Value
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Use this flag rather than comparing DeletedOn with 1900-01-01 to learn whether the column is
    ''' NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue
        End Get
        Set(value As Boolean)
            Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not currentValue.HasValue Then
                SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property
    ''' <summary>
    ''' DeletedBy, the last column at position 44, passed through like the other strings.
    ''' </summary>
    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property
#End Region
#Region "ForeignKey Properties"
#End Region
#Region "Methods"
#End Region
#Region "Helpers"
    ''' <summary>
    ''' Creates and saves one new row from a full set of column values. Every parameter is a
    ''' non-nullable Integer, Double or DateTime, so each nullable column gets a value: passing 0
    ''' stores 0 and Date(1900, 1, 1) stores that date, never NULL. ID is not a parameter because
    ''' the database generates it.
    ''' </summary>
    Public Shared Sub Insert(varIDVencimento As Integer, varIDFuncionario As Integer, varAnoCivil As Integer, varMes As Integer, varCoef1D As Double, varHoras1D As Double, varValor1D As Double, varCoef2D As Double, varHoras2D As Double, varValor2D As Double, varCoef1N As Double, varHoras1N As Double, varValor1N As Double, varCoef2N As Double, varHoras2N As Double, varValor2N As Double, varCoef1DR As Double, varHoras1DR As Double, varValor1DR As Double, varCoef2DR As Double, varHoras2DR As Double, varValor2DR As Double, varCoef1NR As Double, varHoras1NR As Double, varValor1NR As Double, varCoef2NR As Double, varHoras2NR As Double, varValor2NR As Double, varValorFixo As Double, varValorFixoR As Double, varVHora1D As Double, varVHora2D As Double, varVHora1N As Double, varVHora2N As Double, varVHora1DR As Double, varVHora2DR As Double, varVHora1NR As Double, varVHora2NR As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
        ' The parameterless constructor marks the item new, which is what makes Save perform an
        ' insert.
        Dim item As New VencHora()

        ' Each assignment goes through the typed setter, so it becomes a SetColumnValue on the
        ' matching Columns name.
        item.IDVencimento = varIDVencimento

        item.IDFuncionario = varIDFuncionario

        item.AnoCivil = varAnoCivil

        item.Mes = varMes

        item.Coef1D = varCoef1D

        item.Horas1D = varHoras1D

        item.Valor1D = varValor1D

        item.Coef2D = varCoef2D

        item.Horas2D = varHoras2D

        item.Valor2D = varValor2D

        item.Coef1N = varCoef1N

        item.Horas1N = varHoras1N

        item.Valor1N = varValor1N

        item.Coef2N = varCoef2N

        item.Horas2N = varHoras2N

        item.Valor2N = varValor2N

        item.Coef1DR = varCoef1DR

        item.Horas1DR = varHoras1DR

        item.Valor1DR = varValor1DR

        item.Coef2DR = varCoef2DR

        item.Horas2DR = varHoras2DR

        item.Valor2DR = varValor2DR

        item.Coef1NR = varCoef1NR

        item.Horas1NR = varHoras1NR

        item.Valor1NR = varValor1NR

        item.Coef2NR = varCoef2NR

        item.Horas2NR = varHoras2NR

        item.Valor2NR = varValor2NR

        item.ValorFixo = varValorFixo

        item.ValorFixoR = varValorFixoR

        item.VHora1D = varVHora1D

        item.VHora2D = varVHora2D

        item.VHora1N = varVHora1N

        item.VHora2N = varVHora2N

        item.VHora1DR = varVHora1DR

        item.VHora2DR = varVHora2DR

        item.VHora1NR = varVHora1NR

        item.VHora2NR = varVHora2NR

        ' The audit dates and names come from the caller and are assigned like any other column.
        ' Save is also given a user name below.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy


        ' Outside a web request HttpContext.Current is Nothing, so the thread principal's identity
        ' name is used instead. Inside a request, the request user's name is passed to Save.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the row whose ID is varId with the values given, without reading the row first.
    ''' Every column, the audit columns included, receives the passed value, so a caller must supply
    ''' the current value of any column it means to keep. Like Insert, it cannot set a nullable
    ''' column to NULL.
    ''' </summary>
    Public Shared Sub Update(varId As Integer, varIDVencimento As Integer, varIDFuncionario As Integer, varAnoCivil As Integer, varMes As Integer, varCoef1D As Double, varHoras1D As Double, varValor1D As Double, varCoef2D As Double, varHoras2D As Double, varValor2D As Double, varCoef1N As Double, varHoras1N As Double, varValor1N As Double, varCoef2N As Double, varHoras2N As Double, varValor2N As Double, varCoef1DR As Double, varHoras1DR As Double, varValor1DR As Double, varCoef2DR As Double, varHoras2DR As Double, varValor2DR As Double, varCoef1NR As Double, varHoras1NR As Double, varValor1NR As Double, varCoef2NR As Double, varHoras2NR As Double, varValor2NR As Double, varValorFixo As Double, varValorFixoR As Double, varVHora1D As Double, varVHora2D As Double, varVHora1N As Double, varVHora2N As Double, varVHora1DR As Double, varVHora2DR As Double, varVHora1NR As Double, varVHora2NR As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
        ' A fresh object is built rather than loaded from the database; the IsNew flag below turns
        ' it into an update.
        Dim item As New VencHora()

        ' The update is keyed on ID, so this value decides which row is overwritten. A varId that
        ' matches no row gives the update nothing to change.
        item.Id = varId

        item.IDVencimento = varIDVencimento

        item.IDFuncionario = varIDFuncionario

        item.AnoCivil = varAnoCivil

        item.Mes = varMes

        item.Coef1D = varCoef1D

        item.Horas1D = varHoras1D

        item.Valor1D = varValor1D

        item.Coef2D = varCoef2D

        item.Horas2D = varHoras2D

        item.Valor2D = varValor2D

        item.Coef1N = varCoef1N

        item.Horas1N = varHoras1N

        item.Valor1N = varValor1N

        item.Coef2N = varCoef2N

        item.Horas2N = varHoras2N

        item.Valor2N = varValor2N

        item.Coef1DR = varCoef1DR

        item.Horas1DR = varHoras1DR

        item.Valor1DR = varValor1DR

        item.Coef2DR = varCoef2DR

        item.Horas2DR = varHoras2DR

        item.Valor2DR = varValor2DR

        item.Coef1NR = varCoef1NR

        item.Horas1NR = varHoras1NR

        item.Valor1NR = varValor1NR

        item.Coef2NR = varCoef2NR

        item.Horas2NR = varHoras2NR

        item.Valor2NR = varValor2NR

        item.ValorFixo = varValorFixo

        item.ValorFixoR = varValorFixoR

        item.VHora1D = varVHora1D

        item.VHora2D = varVHora2D

        item.VHora1N = varVHora1N

        item.VHora2N = varVHora2N

        item.VHora1DR = varVHora1DR

        item.VHora2DR = varVHora2DR

        item.VHora1NR = varVHora1NR

        item.VHora2NR = varVHora2NR

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Clearing IsNew makes Save update the row with this Id. Left as True, the same call would
        ' insert a new row instead.
        item.IsNew = False




        ' Same user-name choice as in Insert: the request user in a web context, otherwise the
        ' thread principal.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Returns the first column added in GetTableSchema. These accessors index Schema.Columns by
    ''' position, so each number must follow the Add order there; ID is position 0.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Position 1 matches IDVencimento, the second Add in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    ''' <summary>
    ''' Positions 3 and 4 are AnoCivil and Mes, the last columns before the Double block.
    ''' </summary>
    Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    ''' <summary>
    ''' Coef1D is the sixth column added, hence index 5.
    ''' </summary>
    Public Shared ReadOnly Property Coef1DColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Horas1DColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property Valor1DColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property Coef2DColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property Horas2DColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property Valor2DColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    ''' <summary>
    ''' Index 11 = 5 + 2 × 3: two whole triples come before the 1N triple.
    ''' </summary>
    Public Shared ReadOnly Property Coef1NColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property Horas1NColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property Valor1NColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property Coef2NColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property Horas2NColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property Valor2NColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    ''' <summary>
    ''' Index 17 is the first R column, directly after Valor2N at 16.
    ''' </summary>
    Public Shared ReadOnly Property Coef1DRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property Horas1DRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property Valor1DRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property Coef2DRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property Horas2DRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property Valor2DRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property Coef1NRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property Horas1NRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property Valor1NRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property Coef2NRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property

    Public Shared ReadOnly Property Horas2NRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property

    Public Shared ReadOnly Property Valor2NRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property

    ''' <summary>
    ''' ValorFixo at 29 follows the last triple member, Valor2NR at 28.
    ''' </summary>
    Public Shared ReadOnly Property ValorFixoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property

    Public Shared ReadOnly Property ValorFixoRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property

    ''' <summary>
    ''' VHora1D at 31 starts the eight VHora columns, which run to index 38.
    ''' </summary>
    Public Shared ReadOnly Property VHora1DColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property

    Public Shared ReadOnly Property VHora2DColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property

    Public Shared ReadOnly Property VHora1NColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property

    Public Shared ReadOnly Property VHora2NColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property

    Public Shared ReadOnly Property VHora1DRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(35)
        End Get
    End Property

    Public Shared ReadOnly Property VHora2DRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(36)
        End Get
    End Property

    Public Shared ReadOnly Property VHora1NRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(37)
        End Get
    End Property

    Public Shared ReadOnly Property VHora2NRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(38)
        End Get
    End Property

    ''' <summary>
    ''' Index 39 opens the six audit columns.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(39)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(40)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(41)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(42)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(43)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' DeletedBy at index 44 is the last of the 45 columns, so 44 is the highest valid
            ' index here.
            Return Schema.Columns(44)
        End Get
    End Property

#End Region
#Region "Columns Struct"
    ''' <summary>
    ''' Holds the exact database column names that every property getter and setter uses as keys.
    ''' Each string must equal the ColumnName given in GetTableSchema, or the property reads and
    ''' writes a column the schema does not define.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' Visual Basic requires a Structure to declare at least one instance member. This field
        ''' meets that rule and is not read anywhere in this class.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' Id maps to the upper-case database name ID. The fields are plain Shared variables, so
        ''' assigning one changes the column name used by every instance.
        ''' </summary>
        Public Shared Id As String = "ID"

        Public Shared IDVencimento As String = "IDVencimento"

        Public Shared IDFuncionario As String = "IDFuncionario"

        Public Shared AnoCivil As String = "AnoCivil"

        Public Shared Mes As String = "Mes"

        ''' <summary>
        ''' The triple names, from Coef1D down to Valor2NR, follow the same order as the schema
        ''' positions 5 to 28.
        ''' </summary>
        Public Shared Coef1D As String = "Coef1D"

        Public Shared Horas1D As String = "Horas1D"

        Public Shared Valor1D As String = "Valor1D"

        Public Shared Coef2D As String = "Coef2D"

        Public Shared Horas2D As String = "Horas2D"

        Public Shared Valor2D As String = "Valor2D"

        Public Shared Coef1N As String = "Coef1N"

        Public Shared Horas1N As String = "Horas1N"

        Public Shared Valor1N As String = "Valor1N"

        Public Shared Coef2N As String = "Coef2N"

        Public Shared Horas2N As String = "Horas2N"

        Public Shared Valor2N As String = "Valor2N"

        Public Shared Coef1DR As String = "Coef1DR"

        Public Shared Horas1DR As String = "Horas1DR"

        Public Shared Valor1DR As String = "Valor1DR"

        Public Shared Coef2DR As String = "Coef2DR"

        Public Shared Horas2DR As String = "Horas2DR"

        Public Shared Valor2DR As String = "Valor2DR"

        Public Shared Coef1NR As String = "Coef1NR"

        Public Shared Horas1NR As String = "Horas1NR"

        Public Shared Valor1NR As String = "Valor1NR"

        Public Shared Coef2NR As String = "Coef2NR"

        Public Shared Horas2NR As String = "Horas2NR"

        Public Shared Valor2NR As String = "Valor2NR"

        ''' <summary>
        ''' ValorFixo and ValorFixoR match schema positions 29 and 30.
        ''' </summary>
        Public Shared ValorFixo As String = "ValorFixo"

        Public Shared ValorFixoR As String = "ValorFixoR"

        ''' <summary>
        ''' The VHora names follow the suffix order used by the triples.
        ''' </summary>
        Public Shared VHora1D As String = "VHora1D"

        Public Shared VHora2D As String = "VHora2D"

        Public Shared VHora1N As String = "VHora1N"

        Public Shared VHora2N As String = "VHora2N"

        Public Shared VHora1DR As String = "VHora1DR"

        Public Shared VHora2DR As String = "VHora2DR"

        Public Shared VHora1NR As String = "VHora1NR"

        Public Shared VHora2NR As String = "VHora2NR"

        ''' <summary>
        ''' The audit names are the same strings set as ColumnName for positions 39 to 44.
        ''' </summary>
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
