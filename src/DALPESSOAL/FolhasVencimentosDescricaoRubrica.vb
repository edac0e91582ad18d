' Maps one database table to an ActiveRecord entity. A shared schema of sixteen columns is built
' once, stored and registered with a data provider, and every instance reads, sets and saves
' column values against it. Each constructor first makes sure that schema exists. It then either
' applies defaults and marks the record new, or loads an existing row by key or by column. Numeric
' and date properties wrap nullable columns so reads return a plain value, with companion HasValue
' flags to see and set null. The shared Insert and Update helpers fill a fresh instance from
' arguments and save it under the current user's name.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL

    ''' <summary>
    ''' Each instance holds one row's column values through the ActiveRecord base. Serializable lets
    ''' instances be serialized, and the XmlAttribute and XmlIgnore marks on the properties below
    ''' decide which of them XML serialization writes as attributes.
    ''' </summary>
    <Serializable()> _
    Public Class FolhasVencimentosDescricaoRubrica
        Inherits ActiveRecord(Of FolhasVencimentosDescricaoRubrica)
        #Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates a blank record in a fixed order: schema first, then column defaults, then
        ''' MarkNew, so a later Save inserts a row instead of updating one.
        ''' </summary>
        Public Sub New()
            ' This is the first step in every constructor, so the shared schema that defaults and
            ' loading work from is in place before either runs.
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Creates a blank record that takes base defaults only on request. With
        ''' useDatabaseDefaults False, no default step runs here at all, not even the
        ''' InitSetDefaults call the parameterless constructor makes.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ' This is reached only on the True branch. It replaces InitSetDefaults rather than
                ' adding to it.
                ForceDefaults()
            End If
            ' The record is marked new on both branches, so Save inserts either way.
            MarkNew()
        End Sub

        ''' <summary>
        ''' This is the single place the other constructors go through to apply the base defaults.
        ''' The useDatabaseDefaults constructor bypasses it.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value. Unlike the blank constructors, it does
        ''' not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            ' Defaults are set before the load, not after, so they cannot overwrite values the
            ' load brings in.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by matching one column against a value. Pass the column name as spelled in the
        ''' Columns structure, for example Columns.Fk_Rubrica. The order of steps is the same as in
        ''' the key constructor: schema, then defaults, then load.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            ' Loading comes last for the same reason as in the key constructor: nothing after it
            ' resets the values it fills.
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Overloads a shared member of the base with the same name. Its only work is to make sure
        ''' the table schema is built.
        ''' </summary>
        Protected Overloads Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        #End Region

        #Region "Schema and Query Accessor"

        ''' <summary>
        ''' Lazy accessor. The first read builds the schema if no constructor has done so yet, so
        ''' CreateQuery and the typed column properties work before any instance exists.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema stays Nothing until GetTableSchema assigns it at the very end of its
                ' build.
                If (BaseSchema Is Nothing) Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the column list only while IsSchemaInitialized is False. It then stores the list
        ''' in BaseSchema and registers it with the named provider under the table name, so that
        ''' provider can find it.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            ' Skipping an initialized schema stops a repeated call from rebuilding the columns and
            ' registering the table a second time.
            If Not IsSchemaInitialized Then

                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("FolhasVencimentosDescricaoRubricas", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                ' Columns are added below in a fixed order. The Typed Columns properties read them
                ' back by position, so this order is part of the contract.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                ' Primary key: a non-null integer generated by the database (AutoIncrement). For
                ' that reason Insert leaves it unset, while Update assigns it to pick the row.
                Dim colPk_FolhasVencimentosDescricaoRubricas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colPk_FolhasVencimentosDescricaoRubricas.ColumnName = "PK_FolhasVencimentosDescricaoRubricas"
                colPk_FolhasVencimentosDescricaoRubricas.DataType = DbType.Int32
                colPk_FolhasVencimentosDescricaoRubricas.MaxLength = 0
                colPk_FolhasVencimentosDescricaoRubricas.AutoIncrement = True
                colPk_FolhasVencimentosDescricaoRubricas.IsNullable = False
                colPk_FolhasVencimentosDescricaoRubricas.IsPrimaryKey = True
                colPk_FolhasVencimentosDescricaoRubricas.IsForeignKey = False
                colPk_FolhasVencimentosDescricaoRubricas.IsReadOnly = False

                ' Added first, so it is position 0, which
                ' Pk_FolhasVencimentosDescricaoRubricasColumn reads.
                schema.Columns.Add(colPk_FolhasVencimentosDescricaoRubricas)

                ' Nullable integer with IsPrimaryKey and IsForeignKey both False, so the schema
                ' records no relation for this column.
                Dim colFk_FolhaVencimentosDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colFk_FolhaVencimentosDescricao.ColumnName = "FK_FolhaVencimentosDescricao"
                colFk_FolhaVencimentosDescricao.DataType = DbType.Int32
                colFk_FolhaVencimentosDescricao.MaxLength = 0
                colFk_FolhaVencimentosDescricao.AutoIncrement = False
                colFk_FolhaVencimentosDescricao.IsNullable = True
                colFk_FolhaVencimentosDescricao.IsPrimaryKey = False
                colFk_FolhaVencimentosDescricao.IsForeignKey = False
                colFk_FolhaVencimentosDescricao.IsReadOnly = False

                schema.Columns.Add(colFk_FolhaVencimentosDescricao)

                ' Same shape as the column before it: nullable integer, no key flags, position 2.
                Dim colFk_Rubrica As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colFk_Rubrica.ColumnName = "FK_Rubrica"
                colFk_Rubrica.DataType = DbType.Int32
                colFk_Rubrica.MaxLength = 0
                colFk_Rubrica.AutoIncrement = False
                colFk_Rubrica.IsNullable = True
                colFk_Rubrica.IsPrimaryKey = False
                colFk_Rubrica.IsForeignKey = False
                colFk_Rubrica.IsReadOnly = False

                schema.Columns.Add(colFk_Rubrica)

                ' AnsiString with MaxLength 255, so the schema describes single-byte text of at
                ' most 255 characters. The Descricao setter itself does no length check.
                Dim colDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colDescricao.ColumnName = "Descricao"
                colDescricao.DataType = DbType.AnsiString
                colDescricao.MaxLength = 255
                colDescricao.AutoIncrement = False
                colDescricao.IsNullable = True
                colDescricao.IsPrimaryKey = False
                colDescricao.IsForeignKey = False
                colDescricao.IsReadOnly = False

                schema.Columns.Add(colDescricao)

                ' First of eight nullable Double columns. Six of them run from position 4 to 9,
                ' and the other two come after the audit columns.
                Dim colActiv190Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colActiv190Valor.ColumnName = "Activ190Valor"
                colActiv190Valor.DataType = DbType.Double
                colActiv190Valor.MaxLength = 0
                colActiv190Valor.AutoIncrement = False
                colActiv190Valor.IsNullable = True
                colActiv190Valor.IsPrimaryKey = False
                colActiv190Valor.IsForeignKey = False
                colActiv190Valor.IsReadOnly = False

                schema.Columns.Add(colActiv190Valor)

                ' Position 5, and like every Double here, nullable with no key flags.
                Dim colActiv191Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colActiv191Valor.ColumnName = "Activ191Valor"
                colActiv191Valor.DataType = DbType.Double
                colActiv191Valor.MaxLength = 0
                colActiv191Valor.AutoIncrement = False
                colActiv191Valor.IsNullable = True
                colActiv191Valor.IsPrimaryKey = False
                colActiv191Valor.IsForeignKey = False
                colActiv191Valor.IsReadOnly = False

                schema.Columns.Add(colActiv191Valor)

                ' Position 6 in the column list.
                Dim colActiv192Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colActiv192Valor.ColumnName = "Activ192Valor"
                colActiv192Valor.DataType = DbType.Double
                colActiv192Valor.MaxLength = 0
                colActiv192Valor.AutoIncrement = False
                colActiv192Valor.IsNullable = True
                colActiv192Valor.IsPrimaryKey = False
                colActiv192Valor.IsForeignKey = False
                colActiv192Valor.IsReadOnly = False

                schema.Columns.Add(colActiv192Valor)

                ' Position 7. The numbers in these column names are not consecutive, so positions
                ' have to be counted from the Add order, not from the names.
                Dim colActiv197Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colActiv197Valor.ColumnName = "Activ197Valor"
                colActiv197Valor.DataType = DbType.Double
                colActiv197Valor.MaxLength = 0
                colActiv197Valor.AutoIncrement = False
                colActiv197Valor.IsNullable = True
                colActiv197Valor.IsPrimaryKey = False
                colActiv197Valor.IsForeignKey = False
                colActiv197Valor.IsReadOnly = False

                schema.Columns.Add(colActiv197Valor)

                ' Position 8 in the column list.
                Dim colActiv198Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colActiv198Valor.ColumnName = "Activ198Valor"
                colActiv198Valor.DataType = DbType.Double
                colActiv198Valor.MaxLength = 0
                colActiv198Valor.AutoIncrement = False
                colActiv198Valor.IsNullable = True
                colActiv198Valor.IsPrimaryKey = False
                colActiv198Valor.IsForeignKey = False
                colActiv198Valor.IsReadOnly = False

                schema.Columns.Add(colActiv198Valor)

                ' Position 9 is the last Double of this run. The four audit columns follow it.
                Dim colActiv199Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colActiv199Valor.ColumnName = "Activ199Valor"
                colActiv199Valor.DataType = DbType.Double
                colActiv199Valor.MaxLength = 0
                colActiv199Valor.AutoIncrement = False
                colActiv199Valor.IsNullable = True
                colActiv199Valor.IsPrimaryKey = False
                colActiv199Valor.IsForeignKey = False
                colActiv199Valor.IsReadOnly = False

                schema.Columns.Add(colActiv199Valor)

                ' Audit columns follow at positions 10 to 13: two DateTime and two 255-length
                ' AnsiString, all nullable. Their date properties read a null value as 1900-01-01.
                Dim colCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colCreatedOn.ColumnName = "CreatedOn"
                colCreatedOn.DataType = DbType.DateTime
                colCreatedOn.MaxLength = 0
                colCreatedOn.AutoIncrement = False
                colCreatedOn.IsNullable = True
                colCreatedOn.IsPrimaryKey = False
                colCreatedOn.IsForeignKey = False
                colCreatedOn.IsReadOnly = False

                schema.Columns.Add(colCreatedOn)

                ' Position 11, with the same 255 limit and AnsiString type as Descricao.
                Dim colCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colCreatedBy.ColumnName = "CreatedBy"
                colCreatedBy.DataType = DbType.AnsiString
                colCreatedBy.MaxLength = 255
                colCreatedBy.AutoIncrement = False
                colCreatedBy.IsNullable = True
                colCreatedBy.IsPrimaryKey = False
                colCreatedBy.IsForeignKey = False
                colCreatedBy.IsReadOnly = False

                schema.Columns.Add(colCreatedBy)

                ' Position 12, a nullable DateTime like CreatedOn.
                Dim colModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colModifiedOn.ColumnName = "ModifiedOn"
                colModifiedOn.DataType = DbType.DateTime
                colModifiedOn.MaxLength = 0
                colModifiedOn.AutoIncrement = False
                colModifiedOn.IsNullable = True
                colModifiedOn.IsPrimaryKey = False
                colModifiedOn.IsForeignKey = False
                colModifiedOn.IsReadOnly = False

                schema.Columns.Add(colModifiedOn)

                ' Position 13, the last audit column.
                Dim colModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colModifiedBy.ColumnName = "ModifiedBy"
                colModifiedBy.DataType = DbType.AnsiString
                colModifiedBy.MaxLength = 255
                colModifiedBy.AutoIncrement = False
                colModifiedBy.IsNullable = True
                colModifiedBy.IsPrimaryKey = False
                colModifiedBy.IsForeignKey = False
                colModifiedBy.IsReadOnly = False

                schema.Columns.Add(colModifiedBy)

                ' Added after the audit columns, so this column sits at position 14 rather than
                ' next to the other Doubles. Activ957ValorColumn depends on that.
                Dim colActiv957Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colActiv957Valor.ColumnName = "Activ957Valor"
                colActiv957Valor.DataType = DbType.Double
                colActiv957Valor.MaxLength = 0
                colActiv957Valor.AutoIncrement = False
                colActiv957Valor.IsNullable = True
                colActiv957Valor.IsPrimaryKey = False
                colActiv957Valor.IsForeignKey = False
                colActiv957Valor.IsReadOnly = False

                schema.Columns.Add(colActiv957Valor)

                ' Final column, position 15, read by Activ519ValorColumn. A new column added after
                ' this one keeps every existing index valid.
                Dim colActiv519Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colActiv519Valor.ColumnName = "Activ519Valor"
                colActiv519Valor.DataType = DbType.Double
                colActiv519Valor.MaxLength = 0
                colActiv519Valor.AutoIncrement = False
                colActiv519Valor.IsNullable = True
                colActiv519Valor.IsPrimaryKey = False
                colActiv519Valor.IsForeignKey = False
                colActiv519Valor.IsReadOnly = False

                schema.Columns.Add(colActiv519Valor)

                ' Assigned only after all sixteen columns are added, so BaseSchema goes from
                ' Nothing straight to the complete table.
                BaseSchema = schema
                'Add this TableSchema to the Providers List.
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("FolhasVencimentosDescricaoRubricas", schema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a query bound to this table. Reading Schema builds it first if needed, so no
        ''' instance is required.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

        #End Region

        #Region "Props"

        ''' <summary>
        ''' The primary key is read directly as Integer with no null check, since the schema
        ''' declares this column non-nullable.
        ''' </summary>
        <XmlAttribute("Pk_FolhasVencimentosDescricaoRubricas")> _
        Public Property Pk_FolhasVencimentosDescricaoRubricas() As Integer
            Get
                ' The key of a record that has not been saved is whatever the base holds for an
                ' unset column. Insert never reads it back.
                Return GetColumnValue(Of Integer)(Columns.Pk_FolhasVencimentosDescricaoRubricas)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_FolhasVencimentosDescricaoRubricas, value)
            End Set
        End Property

        ''' <summary>
        ''' Integer wrapper over a nullable column. A null reads as 0, so a 0 from this getter can
        ''' mean either a stored 0 or no value; Fk_FolhaVencimentosDescricaoHasValue tells the two
        ''' apart.
        ''' </summary>
        <XmlAttribute("Fk_FolhaVencimentosDescricao")> _
        Public Property Fk_FolhaVencimentosDescricao() As Integer
            Get
                ' The value is read as Nullable(Of Integer) so a database null arrives without an
                ' exception and can be turned into 0.
                Dim v As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaVencimentosDescricao)
                If Not v.HasValue Then
                    Return 0
                Else
                    Return v.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Any Integer written here, 0 included, is stored as a value. This setter cannot
                ' store null.
                SetColumnValue(Columns.Fk_FolhaVencimentosDescricao, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of XML output. It exists only to see and change the null
        ''' state of the column above.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_FolhaVencimentosDescricaoHasValue() As Boolean
            Get
                ' True means a value is present, even a stored 0.
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaVencimentosDescricao) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read before branching so the True case can tell whether a
                ' value is already there.
                Dim v As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FolhaVencimentosDescricao)

                ' False always clears the column to null, whatever it held.
                If (Not value) Then
                    '           if they are setting this to false, then perform a set with nothing.
                    '           this will mark the column as null so it can be saved that way
                    SetColumnValue(Columns.Fk_FolhaVencimentosDescricao, Nothing)
                ElseIf value And Not v.HasValue Then
                    ' True on a null column stores 0. True on a column that already has a value
                    ' changes nothing. For example, null then True gives 0, while 7 then True
                    ' stays 7.
                    SetColumnValue(Columns.Fk_FolhaVencimentosDescricao, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same null-to-0 reading as Fk_FolhaVencimentosDescricao. Pair it with Fk_RubricaHasValue
        ''' when 0 could be a real value.
        ''' </summary>
        <XmlAttribute("Fk_Rubrica")> _
        Public Property Fk_Rubrica() As Integer
            Get
                Dim v As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Rubrica)
                If Not v.HasValue Then
                    Return 0
                Else
                    Return v.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' A 0 written here is stored as 0, which is not the same as null in the database
                ' even though both read back as 0.
                SetColumnValue(Columns.Fk_Rubrica, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_RubricaHasValue() As Boolean
            Get
                ' This getter is the only way through this class to tell whether this column is
                ' null.
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Rubrica) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim v As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Rubrica)

                If (Not value) Then
                    '           if they are setting this to false, then perform a set with nothing.
                    '           this will mark the column as null so it can be saved that way
                    SetColumnValue(Columns.Fk_Rubrica, Nothing)
                ElseIf value And Not v.HasValue Then
                    ' Turning the flag on for a null column writes 0, so the getter's answer stays
                    ' 0 while the database value moves from null to 0.
                    SetColumnValue(Columns.Fk_Rubrica, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Strings are returned as stored, so a null column gives Nothing. No HasValue flag is
        ''' needed, since Nothing already marks the null case.
        ''' </summary>
        <XmlAttribute("Descricao")> _
        Public Property Descricao() As String
            Get
                Return GetColumnValue(Of String)(Columns.Descricao)
            End Get
            Set(ByVal value As String)
                ' Nothing passed here sets the column to null. An empty string is stored as a
                ' value.
                SetColumnValue(Columns.Descricao, value)
            End Set
        End Property

        ''' <summary>
        ''' Double wrapper: a null reads as 0.0, and the setter always stores a number. The same
        ''' pattern repeats for each Double property below.
        ''' </summary>
        <XmlAttribute("Activ190Valor")> _
        Public Property Activ190Valor() As Double
            Get
                ' A Nullable(Of Double) is read so a null does not throw and can be mapped to 0.
                Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ190Valor)
                If Not v.HasValue Then
                    Return 0
                Else
                    Return v.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Activ190Valor, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting this flag to False is the only way through these properties to put the column
        ''' back to null before a save.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Activ190ValorHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Activ190Valor) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ190Valor)

                If (Not value) Then
                    '           if they are setting this to false, then perform a set with nothing.
                    '           this will mark the column as null so it can be saved that way
                    SetColumnValue(Columns.Activ190Valor, Nothing)
                ElseIf value And Not v.HasValue Then
                    ' A null column switched to True becomes 0, the same value the getter already
                    ' reported. Reads therefore do not change, but the column now holds a real
                    ' value that Save will write.
                    SetColumnValue(Columns.Activ190Valor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Position 5 in the schema. A null reads as 0.
        ''' </summary>
        <XmlAttribute("Activ191Valor")> _
        Public Property Activ191Valor() As Double
            Get
                Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ191Valor)
                If Not v.HasValue Then
                    Return 0
                Else
                    Return v.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Activ191Valor, value)
            End Set
        End Property

        ''' <summary>
        ''' The flag pair for Activ191Valor, with the same three cases: False clears the column,
        ''' True fills a null with 0, and True keeps an existing value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Activ191ValorHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Activ191Valor) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ191Valor)

                If (Not value) Then
                    '           if they are setting this to false, then perform a set with nothing.
                    '           this will mark the column as null so it can be saved that way
                    SetColumnValue(Columns.Activ191Valor, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.Activ191Valor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Position 6 in the schema. A null reads as 0.
        ''' </summary>
        <XmlAttribute("Activ192Valor")> _
        Public Property Activ192Valor() As Double
            Get
                Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ192Valor)
                If Not v.HasValue Then
                    Return 0
                Else
                    Return v.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Activ192Valor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Activ192ValorHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Activ192Valor) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' The read is needed only for the True branch. The False branch clears the column
                ' regardless.
                Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ192Valor)

                If (Not value) Then
                    '           if they are setting this to false, then perform a set with nothing.
                    '           this will mark the column as null so it can be saved that way
                    SetColumnValue(Columns.Activ192Valor, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.Activ192Valor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Position 7 in the schema. A null reads as 0.
        ''' </summary>
        <XmlAttribute("Activ197Valor")> _
        Public Property Activ197Valor() As Double
            Get
                Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ197Valor)
                If Not v.HasValue Then
                    Return 0
                Else
                    Return v.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Activ197Valor, value)
            End Set
        End Property

        ''' <summary>
        ''' After the flag is set to False, Activ197Valor reads 0 until a number is assigned again.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Activ197ValorHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Activ197Valor) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ197Valor)

                If (Not value) Then
                    '           if they are setting this to false, then perform a set with nothing.
                    '           this will mark the column as null so it can be saved that way
                    SetColumnValue(Columns.Activ197Valor, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.Activ197Valor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Position 8 in the schema. A null reads as 0.
        ''' </summary>
        <XmlAttribute("Activ198Valor")> _
        Public Property Activ198Valor() As Double
            Get
                Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ198Valor)
                If Not v.HasValue Then
                    Return 0
                Else
                    Return v.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Activ198Valor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Activ198ValorHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Activ198Valor) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ198Valor)

                If (Not value) Then
                    '           if they are setting this to false, then perform a set with nothing.
                    '           this will mark the column as null so it can be saved that way
                    SetColumnValue(Columns.Activ198Valor, Nothing)
                ElseIf value And Not v.HasValue Then
                    ' A stored 2.5 is left alone when the flag is set to True. Only a null is
                    ' replaced, and it is replaced with 0.
                    SetColumnValue(Columns.Activ198Valor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Position 9, the last of the first run of Doubles. A null reads as 0.
        ''' </summary>
        <XmlAttribute("Activ199Valor")> _
        Public Property Activ199Valor() As Double
            Get
                Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ199Valor)
                If Not v.HasValue Then
                    Return 0
                Else
                    Return v.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Activ199Valor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Activ199ValorHasValue() As Boolean
            Get
                ' This flag stays True after any assignment through Activ199Valor, including 0.
                Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Activ199Valor) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ199Valor)

                If (Not value) Then
                    '           if they are setting this to false, then perform a set with nothing.
                    '           this will mark the column as null so it can be saved that way
                    SetColumnValue(Columns.Activ199Valor, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.Activ199Valor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Date wrapper: a null column reads as 1 January 1900 rather than DateTime.MinValue. A
        ''' caller that sees that date is looking at either a stored 1900-01-01 or no value.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim v As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not v.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return v.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' The DateTime is stored as passed, with no check against the 1900 placeholder.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Use this flag to tell a real 1900-01-01 from a null, since the getter returns the same
        ''' date for both.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim v As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)

                If (Not value) Then
                    '           if they are setting this to false, then perform a set with nothing.
                    '           this will mark the column as null so it can be saved that way
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not v.HasValue Then
                    ' Turning the flag on for a null date stores 1900-01-01, which matches what
                    ' the getter returned while the column was null.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain string wrapper. Nothing reads as Nothing, and nothing here trims a value to the
        ''' schema's 255 limit.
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
        ''' Same null-to-1900-01-01 rule as CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim v As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not v.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return v.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' The same read-then-branch order as CreatedOnHasValue, so only a null date gets
                ' the placeholder.
                Dim v As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)

                If (Not value) Then
                    '           if they are setting this to false, then perform a set with nothing.
                    '           this will mark the column as null so it can be saved that way
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not v.HasValue Then
                    ' This writes the same placeholder date that the ModifiedOn getter reports for
                    ' null.
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain string wrapper with the same 255 schema limit as CreatedBy. Nothing clears the
        ''' column.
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
        ''' Double wrapper for the column at schema position 14. A null reads as 0.
        ''' </summary>
        <XmlAttribute("Activ957Valor")> _
        Public Property Activ957Valor() As Double
            Get
                Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ957Valor)
                If Not v.HasValue Then
                    Return 0
                Else
                    Return v.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Activ957Valor, value)
            End Set
        End Property

        ''' <summary>
        ''' Flag pair for Activ957Valor: False clears the column, True fills a null with 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Activ957ValorHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Activ957Valor) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ957Valor)

                If (Not value) Then
                    '           if they are setting this to false, then perform a set with nothing.
                    '           this will mark the column as null so it can be saved that way
                    SetColumnValue(Columns.Activ957Valor, Nothing)
                ElseIf value And Not v.HasValue Then
                    SetColumnValue(Columns.Activ957Valor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double wrapper for the final column, position 15. A null reads as 0.
        ''' </summary>
        <XmlAttribute("Activ519Valor")> _
        Public Property Activ519Valor() As Double
            Get
                Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ519Valor)
                If Not v.HasValue Then
                    Return 0
                Else
                    Return v.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Activ519Valor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Activ519ValorHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Double))(Columns.Activ519Valor) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Activ519Valor)

                If (Not value) Then
                    '           if they are setting this to false, then perform a set with nothing.
                    '           this will mark the column as null so it can be saved that way
                    SetColumnValue(Columns.Activ519Valor, Nothing)
                ElseIf value And Not v.HasValue Then
                    ' As with the other Double flags, only a null becomes 0, and an existing value
                    ' survives.
                    SetColumnValue(Columns.Activ519Valor, 0)
                End If
            End Set
        End Property

        #End Region

        #Region "Columns Struct"
        ''' <summary>
        ''' Column names as shared strings. Every property passes one of these to GetColumnValue or
        ''' SetColumnValue, so each must match a ColumnName set in GetTableSchema exactly.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance member. This field is
            ''' there only to satisfy that rule and is never read.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' The value is spelled with a capital PK, as in the schema, while the field name uses
            ''' Pk. The string, not the field name, is what reaches the database.
            ''' </summary>
            Public Shared Pk_FolhasVencimentosDescricaoRubricas As String = "PK_FolhasVencimentosDescricaoRubricas"
            Public Shared Fk_FolhaVencimentosDescricao As String = "FK_FolhaVencimentosDescricao"
            Public Shared Fk_Rubrica As String = "FK_Rubrica"
            Public Shared Descricao As String = "Descricao"
            Public Shared Activ190Valor As String = "Activ190Valor"
            Public Shared Activ191Valor As String = "Activ191Valor"
            Public Shared Activ192Valor As String = "Activ192Valor"
            Public Shared Activ197Valor As String = "Activ197Valor"
            Public Shared Activ198Valor As String = "Activ198Valor"
            Public Shared Activ199Valor As String = "Activ199Valor"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared Activ957Valor As String = "Activ957Valor"
            Public Shared Activ519Valor As String = "Activ519Valor"
        End Structure
        #End Region

        #Region "Shared Insert Method "
        ''' <summary>
        ''' Builds a fresh instance, copies every argument into it and saves it. The parameterless
        ''' constructor marked the instance new, so Save inserts. The key is not among the arguments
        ''' because the database generates it.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_FolhaVencimentosDescricao As Integer, ByVal varFk_Rubrica As Integer, ByVal varDescricao As String, ByVal varActiv190Valor As Double, ByVal varActiv191Valor As Double, ByVal varActiv192Valor As Double, ByVal varActiv197Valor As Double, ByVal varActiv198Valor As Double, ByVal varActiv199Valor As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varActiv957Valor As Double, ByVal varActiv519Valor As Double)
            ' The parameterless constructor applies defaults and MarkNew, which is what makes the
            ' Save below an insert.
            Dim item As New FolhasVencimentosDescricaoRubrica()

            ' Integer and Double arguments always store a value, so Insert cannot write null into
            ' the nullable columns. A caller that needs null must build an instance and clear its
            ' HasValue flag.
            item.Fk_FolhaVencimentosDescricao = varFk_FolhaVencimentosDescricao

            item.Fk_Rubrica = varFk_Rubrica

            item.Descricao = varDescricao

            item.Activ190Valor = varActiv190Valor

            item.Activ191Valor = varActiv191Valor

            item.Activ192Valor = varActiv192Valor

            item.Activ197Valor = varActiv197Valor

            item.Activ198Valor = varActiv198Valor

            item.Activ199Valor = varActiv199Valor

            ' Dates are stored as passed. Passing 1900-01-01 stores that date, not null.
            item.CreatedOn = varCreatedOn

            ' The audit fields are plain arguments here and are written exactly as the caller
            ' gives them.
            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.Activ957Valor = varActiv957Valor

            item.Activ519Valor = varActiv519Valor

            ' The name passed to Save comes from the running web request when there is one, and
            ' otherwise from the thread's principal, so the same call serves web and non-web
            ' callers.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Outside a web request, the identity is whatever principal the current thread
                ' carries.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        #End Region

        #Region "Shared Update Method "
        ''' <summary>
        ''' Writes a whole row in one call. The key picks the row and every other column is assigned
        ''' from the arguments, so callers must pass current values for any column they do not mean
        ''' to change.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_FolhasVencimentosDescricaoRubricas As Integer, ByVal varFk_FolhaVencimentosDescricao As Integer, ByVal varFk_Rubrica As Integer, ByVal varDescricao As String, ByVal varActiv190Valor As Double, ByVal varActiv191Valor As Double, ByVal varActiv192Valor As Double, ByVal varActiv197Valor As Double, ByVal varActiv198Valor As Double, ByVal varActiv199Valor As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varActiv957Valor As Double, ByVal varActiv519Valor As Double)
            ' A blank instance is used and nothing is loaded from the database first. The
            ' arguments are the only source of the row's values.
            Dim item As New FolhasVencimentosDescricaoRubrica()

            ' Setting the key on the blank instance identifies which row the update targets.
            item.Pk_FolhasVencimentosDescricaoRubricas = varPk_FolhasVencimentosDescricaoRubricas

            ' As in Insert, these typed arguments cannot express null, so a nullable column that
            ' was null becomes 0 or 1900-01-01 after this update.
            item.Fk_FolhaVencimentosDescricao = varFk_FolhaVencimentosDescricao

            item.Fk_Rubrica = varFk_Rubrica

            item.Descricao = varDescricao

            item.Activ190Valor = varActiv190Valor

            item.Activ191Valor = varActiv191Valor

            item.Activ192Valor = varActiv192Valor

            item.Activ197Valor = varActiv197Valor

            item.Activ198Valor = varActiv198Valor

            item.Activ199Valor = varActiv199Valor

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.Activ957Valor = varActiv957Valor

            item.Activ519Valor = varActiv519Valor

            ' Set after the columns and before Save. This flips the record from new, as the
            ' constructor left it, to existing, so Save issues an update rather than an insert.
            item.IsNew = False
            ' The identity source matches Insert: the web request first, then the thread
            ' principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        #End Region

        #Region "Typed Columns"

        ''' <summary>
        ''' Positional accessor. Index 0 is valid only because the primary key is added first in
        ''' GetTableSchema, and every property in this region depends on that same ordering.
        ''' </summary>
        Public Shared ReadOnly Property Pk_FolhasVencimentosDescricaoRubricasColumn() As TableSchema.TableColumn
            Get
                ' Reading Schema builds the table first if needed, so this is valid before any
                ' instance exists.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_FolhaVencimentosDescricaoColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is the second column added.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_RubricaColumn() As TableSchema.TableColumn
            Get
                ' Index 2 is the third column added.
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                ' Index 3: Descricao follows the key and the two integer columns.
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Activ190ValorColumn() As TableSchema.TableColumn
            Get
                ' Index 4: the first Double column follows the key, the two integers and Descricao
                ' at 0 to 3.
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property Activ191ValorColumn() As TableSchema.TableColumn
            Get
                ' Index 5 is the second Double.
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property Activ192ValorColumn() As TableSchema.TableColumn
            Get
                ' Index 6 is the third Double.
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property Activ197ValorColumn() As TableSchema.TableColumn
            Get
                ' Index 7 is the fourth Double.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property Activ198ValorColumn() As TableSchema.TableColumn
            Get
                ' Index 8 is the fifth Double.
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property Activ199ValorColumn() As TableSchema.TableColumn
            Get
                ' Index 9 is the last Double before the audit columns.
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 10: the six Doubles at 4 to 9 come before the first audit column.
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                ' Index 11 is the second audit column.
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 12 is the third audit column.
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 13 is the last audit column.
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property Activ957ValorColumn() As TableSchema.TableColumn
            Get
                ' Index 14, even though this is a Double like those at 4 to 9, because it was
                ' added after the four audit columns at 10 to 13.
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property Activ519ValorColumn() As TableSchema.TableColumn
            Get
                ' Index 15 is the last column. A new column must be added after it, or every index
                ' here shifts.
                Return Schema.Columns(15)
            End Get
        End Property

        #End Region

    End Class

End Namespace
