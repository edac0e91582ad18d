' Maps the table D_TipoFiltroValores to a SubSonic ActiveRecord class, and adds a SubSonic
' ActiveList collection that filters its items in memory. Each constructor calls SetSQLProps
' first, and the Schema property calls it when BaseSchema is still empty; either way the table
' schema is built once, stored in the shared BaseSchema and registered with the named provider.
' Properties read and write row values through GetColumnValue and SetColumnValue, keyed by the
' database names in the Columns structure. The shared Insert and Update methods fill a fresh
' instance from their arguments and save it under the current web or thread user name. The typed
' column accessors fetch schema columns by position, so they depend on the order in which
' GetTableSchema adds them.
#Region "Imports"

Imports LorroTix
Imports SubSonic
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Collections.ObjectModel

#End Region

Namespace LorroTix.TORMERIO
#Region "Tabela"
    ''' <summary>
    ''' Table: D_TipoFiltroValores
    ''' Primary Key: Pk_TipoFiltroValor
    ''' </summary>
    <Serializable()> _
    Public Class TipoFiltroValore
        Inherits ActiveRecord(Of TipoFiltroValore)

#Region " Inicializacao Construtores e outros "

        ''' <summary>
        ''' Builds the schema before anything else, because the defaults step and every column
        ''' setter work against it. It then applies the schema defaults and marks the record new, so
        ''' a later Save inserts a row rather than updating one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub


        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults. Defaults come
        ''' only from ForceDefaults, and only when useDatabaseDefaults is True; with False no
        ''' defaults are applied here. The record is marked new in both cases.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub


        ''' <summary>
        ''' Three of the four constructors call this, always after SetSQLProps, so the schema that
        ''' supplies the defaults already exists.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub


        ''' <summary>
        ''' Loads the row whose PK_TipoFiltroValor equals keyID. The defaults step runs first, and
        ''' the load runs against the schema that SetSQLProps has just ensured.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row where the named column equals columnValue. columnName is a database column
        ''' name such as the values in Columns, for example Columns.ColunaPos, not necessarily the
        ''' property name.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared entry point used by every constructor and by Schema. GetTableSchema does real
        ''' work only on the first call, so calling this repeatedly costs little.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema Accessor"

        ''' <summary>
        ''' Builds the schema lazily the first time it is read. Shared members such as CreateQuery
        ''' and the typed column accessors therefore work before any instance has been constructed.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If

                Return BaseSchema
            End Get
        End Property


        Private Shared Sub GetTableSchema()

            ' The guard means the schema is built and registered with the provider only once per
            ' type; later calls leave BaseSchema as it is.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("D_TipoFiltroValores", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                ' The column collection starts empty and receives the columns in a fixed order
                ' below; dbo is the owning schema name used to qualify the table.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_TipoFiltroValor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' The primary key is the only column declared not nullable; every other column
                ' below allows null.
                colvarPk_TipoFiltroValor.ColumnName = "PK_TipoFiltroValor"
                colvarPk_TipoFiltroValor.DataType = DbType.Int32
                colvarPk_TipoFiltroValor.MaxLength = 0
                ' AutoIncrement marks the value as assigned by the database, which matches Insert
                ' never setting Pk_TipoFiltroValor.
                colvarPk_TipoFiltroValor.AutoIncrement = True
                colvarPk_TipoFiltroValor.IsNullable = False
                colvarPk_TipoFiltroValor.IsPrimaryKey = True
                colvarPk_TipoFiltroValor.IsForeignKey = False
                colvarPk_TipoFiltroValor.IsReadOnly = False

                ' The order of these Add calls fixes each column's index in schema.Columns. The
                ' typed accessors read columns by that number: PK_TipoFiltroValor is 0,
                ' FK_TipoFiltro is 1, and so on up to DeletedBy at 13. Reordering or inserting an
                ' Add shifts every accessor after it.
                schema.Columns.Add(colvarPk_TipoFiltroValor)

                Dim colvarFk_TipoFiltro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' IsForeignKey is False, so the schema records no relation for this Int32 column,
                ' and SubSonic treats it as a plain nullable column.
                colvarFk_TipoFiltro.ColumnName = "FK_TipoFiltro"
                colvarFk_TipoFiltro.DataType = DbType.Int32
                colvarFk_TipoFiltro.MaxLength = 0
                colvarFk_TipoFiltro.AutoIncrement = False
                colvarFk_TipoFiltro.IsNullable = True
                colvarFk_TipoFiltro.IsPrimaryKey = False
                colvarFk_TipoFiltro.IsForeignKey = False
                colvarFk_TipoFiltro.IsReadOnly = False

                schema.Columns.Add(colvarFk_TipoFiltro)

                Dim colvarColunaVis As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarColunaVis.ColumnName = "ColunaVis"
                colvarColunaVis.DataType = DbType.Boolean
                colvarColunaVis.MaxLength = 0
                colvarColunaVis.AutoIncrement = False
                colvarColunaVis.IsNullable = True
                colvarColunaVis.IsPrimaryKey = False
                colvarColunaVis.IsForeignKey = False
                colvarColunaVis.IsReadOnly = False

                schema.Columns.Add(colvarColunaVis)

                Dim colvarColunaPos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarColunaPos.ColumnName = "ColunaPos"
                colvarColunaPos.DataType = DbType.Int32
                colvarColunaPos.MaxLength = 0
                colvarColunaPos.AutoIncrement = False
                colvarColunaPos.IsNullable = True
                colvarColunaPos.IsPrimaryKey = False
                colvarColunaPos.IsForeignKey = False
                colvarColunaPos.IsReadOnly = False

                schema.Columns.Add(colvarColunaPos)

                Dim colvarColunaCol As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarColunaCol.ColumnName = "ColunaCol"
                colvarColunaCol.DataType = DbType.AnsiString
                ' The column is an ANSI string limited to 100 characters; ColunaVal below allows
                ' 200 and the three user-name audit columns allow 250.
                colvarColunaCol.MaxLength = 100
                colvarColunaCol.AutoIncrement = False
                colvarColunaCol.IsNullable = True
                colvarColunaCol.IsPrimaryKey = False
                colvarColunaCol.IsForeignKey = False
                colvarColunaCol.IsReadOnly = False

                schema.Columns.Add(colvarColunaCol)

                Dim colvarColunaVal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarColunaVal.ColumnName = "ColunaVal"
                colvarColunaVal.DataType = DbType.AnsiString
                colvarColunaVal.MaxLength = 200
                colvarColunaVal.AutoIncrement = False
                colvarColunaVal.IsNullable = True
                colvarColunaVal.IsPrimaryKey = False
                colvarColunaVal.IsForeignKey = False
                colvarColunaVal.IsReadOnly = False

                schema.Columns.Add(colvarColunaVal)

                Dim colvarColunaOp As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarColunaOp.ColumnName = "ColunaOp"
                colvarColunaOp.DataType = DbType.Int32
                colvarColunaOp.MaxLength = 0
                colvarColunaOp.AutoIncrement = False
                colvarColunaOp.IsNullable = True
                colvarColunaOp.IsPrimaryKey = False
                colvarColunaOp.IsForeignKey = False
                colvarColunaOp.IsReadOnly = False

                schema.Columns.Add(colvarColunaOp)

                Dim colvarColunaOrd As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarColunaOrd.ColumnName = "ColunaOrd"
                colvarColunaOrd.DataType = DbType.Int32
                colvarColunaOrd.MaxLength = 0
                colvarColunaOrd.AutoIncrement = False
                colvarColunaOrd.IsNullable = True
                colvarColunaOrd.IsPrimaryKey = False
                colvarColunaOrd.IsForeignKey = False
                colvarColunaOrd.IsReadOnly = False

                schema.Columns.Add(colvarColunaOrd)

                ' The remaining six columns are audit data: three nullable DateTime columns, each
                ' paired with a nullable user-name string.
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
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False

                schema.Columns.Add(colvarCreatedBy)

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

                ' Stores the finished schema in the shared field that Schema returns. Registering
                ' it under the table name with the same provider that created it lets
                ' provider-level queries resolve D_TipoFiltroValores to this column list.
                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_TipoFiltroValores", schema)
            End If
        End Sub

#End Region

#Region "Query Accessor"

        ''' <summary>
        ''' Going through Schema rather than BaseSchema guarantees the schema exists before the
        ''' Query is built on it.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' Non-nullable key column, so it is read directly as Integer with no null mapping. Update
        ''' sets it to choose which row gets written.
        ''' </summary>
        <XmlAttribute("Pk_TipoFiltroValor")> _
        Public Property Pk_TipoFiltroValor() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_TipoFiltroValor)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_TipoFiltroValor, value)
            End Set
        End Property


        ''' <summary>
        ''' A null column reads as 0, so through this property a stored 0 and a missing value look
        ''' the same; Fk_TipoFiltroHasValue tells them apart. The setter always stores a value and
        ''' cannot write null.
        ''' </summary>
        <XmlAttribute("Fk_TipoFiltro")> _
        Public Property Fk_TipoFiltro() As Integer
            Get
                Dim rntVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoFiltro)
                If Not rntVal.HasValue Then
                    Return 0
                Else
                    Return rntVal.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_TipoFiltro, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports whether FK_TipoFiltro holds a value, and lets a caller clear it. Setting False
        ''' stores null; setting True stores 0 only when the column is null and otherwise keeps the
        ''' current value. Example: with 7 stored, True leaves 7, False makes it null, and True
        ''' again gives 0. XmlIgnore keeps this flag out of XML output.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_TipoFiltroHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_TipoFiltro) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoFiltro)
                If Not value Then
                    SetColumnValue(Columns.Fk_TipoFiltro, Nothing)
                ElseIf value And test Is Nothing Then
                    SetColumnValue(Columns.Fk_TipoFiltro, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads as False, so an explicit False and a missing value look alike here;
        ''' ColunaVisHasValue distinguishes them.
        ''' </summary>
        <XmlAttribute("ColunaVis")> _
        Public Property ColunaVis() As Boolean
            Get
                Dim rntVal As Boolean? = GetColumnValue(Of Boolean?)(Columns.ColunaVis)
                If Not rntVal.HasValue Then
                    Return False
                Else
                    Return rntVal.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.ColunaVis, value)
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as Fk_TipoFiltroHasValue, except that switching on a null column writes
        ''' False.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ColunaVisHasValue() As Boolean
            Get
                If GetColumnValue(Of Boolean?)(Columns.ColunaVis) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim test As Boolean? = GetColumnValue(Of Boolean?)(Columns.ColunaVis)
                If Not value Then
                    SetColumnValue(Columns.ColunaVis, Nothing)
                ElseIf value And test Is Nothing Then
                    SetColumnValue(Columns.ColunaVis, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads as 0, as with the other nullable Integer properties ColunaOp and ColunaOrd.
        ''' </summary>
        <XmlAttribute("ColunaPos")> _
        Public Property ColunaPos() As Integer
            Get
                Dim rntVal As Integer? = GetColumnValue(Of Integer?)(Columns.ColunaPos)
                If Not rntVal.HasValue Then
                    Return 0
                Else
                    Return rntVal.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.ColunaPos, value)
            End Set
        End Property

        ''' <summary>
        ''' False clears ColunaPos to null; True writes 0 only if it is currently null, leaving an
        ''' existing position untouched.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ColunaPosHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.ColunaPos) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.ColunaPos)
                If Not value Then
                    SetColumnValue(Columns.ColunaPos, Nothing)
                ElseIf value And test Is Nothing Then
                    SetColumnValue(Columns.ColunaPos, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Strings pass straight through, so a null column reads as Nothing rather than an empty
        ''' string; the schema limits this column to 100 characters.
        ''' </summary>
        <XmlAttribute("ColunaCol")> _
        Public Property ColunaCol() As String
            Get
                Return GetColumnValue(Of String)(Columns.ColunaCol)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ColunaCol, value)
            End Set
        End Property

        ''' <summary>
        ''' Same pass-through as ColunaCol, with a schema limit of 200 characters.
        ''' </summary>
        <XmlAttribute("ColunaVal")> _
        Public Property ColunaVal() As String
            Get
                Return GetColumnValue(Of String)(Columns.ColunaVal)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ColunaVal, value)
            End Set
        End Property

        ''' <summary>
        ''' Null reads as 0, so a stored 0 and a missing value are indistinguishable through this
        ''' property alone.
        ''' </summary>
        <XmlAttribute("ColunaOp")> _
        Public Property ColunaOp() As Integer
            Get
                Dim rntVal As Integer? = GetColumnValue(Of Integer?)(Columns.ColunaOp)
                If Not rntVal.HasValue Then
                    Return 0
                Else
                    Return rntVal.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.ColunaOp, value)
            End Set
        End Property

        ''' <summary>
        ''' False stores null; True writes 0 only when ColunaOp is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ColunaOpHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.ColunaOp) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.ColunaOp)
                If Not value Then
                    SetColumnValue(Columns.ColunaOp, Nothing)
                ElseIf value And test Is Nothing Then
                    SetColumnValue(Columns.ColunaOp, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads as 0, the same mapping as ColunaPos and ColunaOp.
        ''' </summary>
        <XmlAttribute("ColunaOrd")> _
        Public Property ColunaOrd() As Integer
            Get
                Dim rntVal As Integer? = GetColumnValue(Of Integer?)(Columns.ColunaOrd)
                If Not rntVal.HasValue Then
                    Return 0
                Else
                    Return rntVal.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.ColunaOrd, value)
            End Set
        End Property

        ''' <summary>
        ''' False stores null; True writes 0 only when ColunaOrd is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ColunaOrdHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.ColunaOrd) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim test As Integer? = GetColumnValue(Of Integer?)(Columns.ColunaOrd)
                If Not value Then
                    SetColumnValue(Columns.ColunaOrd, Nothing)
                ElseIf value And test Is Nothing Then
                    SetColumnValue(Columns.ColunaOrd, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null date reads as the fixed date built in the getter, not as Date.MinValue. Comparing
        ''' the result with Nothing, which for Date means MinValue, therefore never detects null;
        ''' check CreatedOnHasValue instead.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As Date
            Get
                Dim rntVal As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
                Return If(rntVal Is Nothing, New Date(1900, 1, 1), rntVal.Value)
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Switching on a null CreatedOn writes the same fixed date the getter returns for null.
        ''' After setting True, CreatedOn reads the same as before, but this flag now reports True
        ''' and the column is no longer null in the database.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Date?)(Columns.CreatedOn) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim test As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And test Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain string pass-through; Insert and Update assign it directly from their arguments, as
        ''' with the other user-name columns.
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
        ''' Null maps to the same fixed date used by CreatedOn, so ModifiedOnHasValue is the way to
        ''' tell whether a modification time exists.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As Date
            Get
                Dim rntVal As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                Return If(rntVal Is Nothing, New Date(1900, 1, 1), rntVal.Value)
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' False clears ModifiedOn; True writes the fixed date only when the column is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Date?)(Columns.ModifiedOn) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim test As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And test Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain string pass-through with a schema limit of 250 characters.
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
        ''' Null maps to the same fixed date, so code treating any non-null DeletedOn as deleted
        ''' must use DeletedOnHasValue, not this getter.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As Date
            Get
                Dim rntVal As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
                Return If(rntVal Is Nothing, New Date(1900, 1, 1), rntVal.Value)
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' False stores null in DeletedOn; True writes the fixed date only when it is null, leaving
        ''' an existing timestamp in place.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Date?)(Columns.DeletedOn) IsNot Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim test As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And test Is Nothing Then
                    SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain string pass-through with a schema limit of 250 characters.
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


#Region "Inserir - actualizar"

        ''' <summary>
        ''' Insert an instance of the TipoFiltroValore class into the database.
        ''' </summary>

        Public Shared Sub Insert(ByVal varFk_TipoFiltro As Integer, _
                                    ByVal varColunaVis As Boolean, _
                                    ByVal varColunaPos As Integer, _
                                    ByVal varColunaCol As String, _
                                    ByVal varColunaVal As String, _
                                    ByVal varColunaOp As Integer, _
                                    ByVal varColunaOrd As Integer, _
                                    ByVal varCreatedOn As Date, _
                                    ByVal varCreatedBy As String, _
                                    ByVal varModifiedOn As Date, _
                                    ByVal varModifiedBy As String, _
                                    ByVal varDeletedOn As Date, _
                                    ByVal varDeletedBy As String)

            ' Every non-string argument is a value type, so each of those nullable columns is
            ' written with a value and none can be stored as null through this method; string
            ' arguments may be Nothing. The key is left for the database's auto-increment.
            Dim item As New TipoFiltroValore()

            item.Fk_TipoFiltro = varFk_TipoFiltro
            item.ColunaVis = varColunaVis
            item.ColunaPos = varColunaPos
            item.ColunaCol = varColunaCol
            item.ColunaVal = varColunaVal
            item.ColunaOp = varColunaOp
            item.ColunaOrd = varColunaOrd
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy

            ' Inside a web request the signed-in user's name is passed to Save; outside one, the
            ' current thread principal's name is used instead.
            If (Not System.Web.HttpContext.Current Is Nothing) Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub

        ''' <summary>
        ''' Update an instance of the TipoFiltroValore class in the database.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_TipoFiltroValor As Integer, _
                                     ByVal varFk_TipoFiltro As Integer, _
                                    ByVal varColunaVis As Boolean, _
                                    ByVal varColunaPos As Integer, _
                                    ByVal varColunaCol As String, _
                                    ByVal varColunaVal As String, _
                                    ByVal varColunaOp As Integer, _
                                    ByVal varColunaOrd As Integer, _
                                    ByVal varCreatedOn As Date, _
                                    ByVal varCreatedBy As String, _
                                    ByVal varModifiedOn As Date, _
                                    ByVal varModifiedBy As String, _
                                    ByVal varDeletedOn As Date, _
                                    ByVal varDeletedBy As String)
            ' A detached instance is built rather than the row being loaded, so every column,
            ' including the created and deleted audit columns, is assigned from the arguments. A
            ' caller that wants to keep a stored CreatedOn must pass it back in.
            Dim item As New TipoFiltroValore()

            item.Pk_TipoFiltroValor = varPk_TipoFiltroValor
            item.Fk_TipoFiltro = varFk_TipoFiltro
            item.ColunaVis = varColunaVis
            item.ColunaPos = varColunaPos
            item.ColunaCol = varColunaCol
            item.ColunaVal = varColunaVal
            item.ColunaOp = varColunaOp
            item.ColunaOrd = varColunaOrd
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy

            ' The constructor marked the record new. Clearing IsNew makes Save update the row
            ' whose key was assigned above instead of inserting a new one.
            item.IsNew = False

            ' Same user-name choice as in Insert: the web user when a request context exists,
            ' otherwise the thread principal.
            If (Not System.Web.HttpContext.Current Is Nothing) Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub

#End Region

#Region "Colunas Typed"
        ''' <summary>
        ''' Index 0 relies on the primary key being the first column added in GetTableSchema; each
        ''' accessor below depends on that same ordering.
        ''' </summary>
        Public Shared ReadOnly Property Pk_TipoFiltroValorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TipoFiltroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property ColunaVisColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property ColunaPosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property ColunaColColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property ColunaValColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property


        Public Shared ReadOnly Property ColunaOpColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ColunaOrdColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        ''' <summary>
        ''' Indices 8 to 13 follow the audit columns in the order they were added: CreatedOn,
        ''' CreatedBy, ModifiedOn, ModifiedBy, DeletedOn, DeletedBy.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property


#End Region

#Region "Colunas String"


        ''' <summary>
        ''' Database column names used as keys for GetColumnValue and SetColumnValue. They must
        ''' match the ColumnName values set in GetTableSchema, including the upper-case PK_ and FK_
        ''' prefixes, which differ from the property names.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance field, and this one
            ''' fills that role; every other member is shared.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' These fields are Shared and writable, so assigning one changes the column name every
            ''' property of the class reads and writes.
            ''' </summary>
            Public Shared Pk_TipoFiltroValor As String = "PK_TipoFiltroValor"
            Public Shared Fk_TipoFiltro As String = "FK_TipoFiltro"
            Public Shared ColunaVis As String = "ColunaVis"
            Public Shared ColunaPos As String = "ColunaPos"
            Public Shared ColunaCol As String = "ColunaCol"
            Public Shared ColunaVal As String = "ColunaVal"
            Public Shared ColunaOp As String = "ColunaOp"
            Public Shared ColunaOrd As String = "ColunaOrd"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
        End Structure

#End Region

    End Class
#End Region
End Namespace

#Region "Collection"
Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' Collection of TipoRegisto records built on SubSonic's ActiveList; Filter re-applies its
    ''' stored where list in memory.
    ''' </summary>
    <Serializable()> _
    Public Class TipoRegistoCollection
        Inherits ActiveList(Of TipoRegisto, TipoRegistoCollection)

        ''' <summary>
        ''' Removes, in place, every item that fails an Equals condition in the where list, and
        ''' returns this same collection, not a copy. Conditions with any other comparison never
        ''' remove anything. Example: three items whose matched property holds 5, 7 and 5, filtered
        ''' by Equals 5, keep the first and third.
        ''' </summary>
        Public Function Filter() As TipoRegistoCollection

            ' Walks from the last index down, so removing an item does not shift the positions of
            ' items not yet visited.
            For index As Integer = Me.Count - 1 To 0 Step -1

                Dim item As TipoRegisto = Me(index)

                ' One failing condition is enough to drop an item; the where loop stops at the
                ' first such condition.
                For Each whereItem As SubSonic.Where In Me.wheres

                    Dim remove As Boolean = False

                    ' The where's column name is looked up as a public property name of the item.
                    ' GetProperty is called with IgnoreCase, so the name must match the
                    ' property's spelling apart from case.
                    Dim pi As Reflection.PropertyInfo = (item.GetType()).GetProperty(whereItem.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)

                    ' Properties without a getter are skipped, so a condition naming one never
                    ' removes the item.
                    If pi.CanRead Then

                        Dim value As Object = pi.GetValue(item, Nothing)

                        Select Case whereItem.Comparison

                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares the boxed values, so type and value must
                                ' both match: a boxed Integer 5 does not equal a boxed Long 5, and
                                ' Nothing equals only Nothing.
                                If Not Object.Equals(value, whereItem.ParameterValue) Then

                                    remove = True

                                End If

                        End Select
                    End If

                    If remove Then
                        ' The item is removed by reference, and Exit For leaves the where loop so
                        ' a removed item is not tested again.
                        Me.Remove(item)

                        Exit For
                    End If

                Next

            Next

            ' Returning Me allows chaining; the contents have already changed by this point.
            Return Me

        End Function


    End Class

End Namespace
#End Region
