' Maps one row of the VencRemunVariavelPROF table (in the dbo schema, reached through the
' SubSonicProviderVencimentosP provider) onto a SubSonic ActiveRecord object. The column layout is
' built once into a shared TableSchema and registered with the provider. Every constructor, the
' Schema accessor and CreateQuery depend on that schema, so it must exist before any column is
' read or written. Typed properties read and write through the base class's
' GetColumnValue/SetColumnValue using the names held in the Columns structure. The shared Insert
' and Update helpers fill a fresh instance from their parameters and save it under the current
' user's name.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
#Region "VencRemunVariavelPROF"
    ''' <summary>
    ''' Serializable so instances can be serialized with the base ActiveRecord state; the Xml
    ''' attributes on the properties below control only XmlSerializer output.
    ''' </summary>
    <System.Serializable()> _
    Public Class VencRemunVariavelPROF
        Inherits ActiveRecord(Of VencRemunVariavelPROF)


#Region " Constructors "
        ''' <summary>
        ''' Default path for a brand-new row: the schema is ensured first because SetDefaults and
        ''' MarkNew work against it; MarkNew flags the object so a later Save inserts instead of
        ''' updating.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' With useDatabaseDefaults False, neither SetDefaults nor ForceDefaults runs, so every
        ''' column starts with whatever the base class holds before defaults are applied; with True,
        ''' ForceDefaults replaces the SetDefaults step used by the parameterless constructor.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            ' Only the True branch applies defaults; the object is marked new in both cases.
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub


        ''' <summary>
        ''' Kept as a separate step so each constructor that wants the standard defaults calls it
        ''' right after SetSQLProps and before any load or MarkNew.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing record by primary key (the ID column); defaults are set first, and the
        ''' loaded values then replace them.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub
        ''' <summary>
        ''' Loads by an arbitrary column; columnName should be one of the names in the Columns
        ''' structure so it matches a column in the schema, for example Columns.IDFuncionario with
        ''' an Integer value.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region


        ''' <summary>
        ''' Shared, so the schema is built once per process rather than once per instance; every
        ''' constructor and the Schema property go through here.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#Region " Schema and Query Accessor  "

        ''' <summary>
        ''' Lazy accessor: the first call from anywhere, including the static column properties and
        ''' CreateQuery, triggers the schema build, so callers never see a Nothing schema.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema stays Nothing until GetTableSchema assigns it at the end of the
                ' build.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the column list in a fixed order; the positional accessors in the Columns Struct
        ''' region rely on that order (ID is index 0, DeletedBy is index 16), so inserting or
        ''' reordering an Add call shifts every later index.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' IsSchemaInitialized keeps a second call from rebuilding the table and registering it
            ' with the provider a second time.
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("VencRemunVariavelPROF", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                ' A fresh collection is needed before any Add; the columns are appended in
                ' declaration order.
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns
                Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                ' Because of AutoIncrement, a value set on Id for a new record is not what the
                ' database stores; Update uses Id only to find the row to change.
                colvarId.AutoIncrement = True
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False
                schemaTable.Columns.Add(colvarId)

                ' IDVencimento and IDFuncionario are plain nullable Int32 columns; MaxLength 0
                ' means no length limit applies to non-string types.
                Dim colvarIDVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarIDVencimento.ColumnName = "IDVencimento"
                colvarIDVencimento.DataType = DbType.Int32
                colvarIDVencimento.MaxLength = 0
                colvarIDVencimento.AutoIncrement = False
                colvarIDVencimento.IsNullable = True
                colvarIDVencimento.IsPrimaryKey = False
                ' No column in this schema is marked as a foreign key, so the schema itself
                ' describes no relation to other tables.
                colvarIDVencimento.IsForeignKey = False
                colvarIDVencimento.IsReadOnly = False
                schemaTable.Columns.Add(colvarIDVencimento)

                Dim colvarIDFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarIDFuncionario.ColumnName = "IDFuncionario"
                colvarIDFuncionario.DataType = DbType.Int32
                colvarIDFuncionario.MaxLength = 0
                colvarIDFuncionario.AutoIncrement = False
                colvarIDFuncionario.IsNullable = True
                colvarIDFuncionario.IsPrimaryKey = False
                colvarIDFuncionario.IsForeignKey = False
                colvarIDFuncionario.IsReadOnly = False
                schemaTable.Columns.Add(colvarIDFuncionario)

                ' AnoCivil and Mes are nullable Int32 columns with no range declared here; any
                ' Integer, including 0 or 13, passes through unchanged.
                Dim colvarAnoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarAnoCivil.ColumnName = "AnoCivil"
                colvarAnoCivil.DataType = DbType.Int32
                colvarAnoCivil.MaxLength = 0
                colvarAnoCivil.AutoIncrement = False
                colvarAnoCivil.IsNullable = True
                colvarAnoCivil.IsPrimaryKey = False
                colvarAnoCivil.IsForeignKey = False
                colvarAnoCivil.IsReadOnly = False
                schemaTable.Columns.Add(colvarAnoCivil)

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

                ' The six hour and value columns (NumHoras through TotalR) are nullable Double
                ' columns; nothing in this class computes Total or TotalR from the other fields,
                ' so callers must supply them consistently.
                Dim colvarNumHoras As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNumHoras.ColumnName = "NumHoras"
                colvarNumHoras.DataType = DbType.Double
                colvarNumHoras.MaxLength = 0
                colvarNumHoras.AutoIncrement = False
                colvarNumHoras.IsNullable = True
                colvarNumHoras.IsPrimaryKey = False
                colvarNumHoras.IsForeignKey = False
                colvarNumHoras.IsReadOnly = False
                schemaTable.Columns.Add(colvarNumHoras)

                Dim colvarValorHora As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarValorHora.ColumnName = "ValorHora"
                colvarValorHora.DataType = DbType.Double
                colvarValorHora.MaxLength = 0
                colvarValorHora.AutoIncrement = False
                colvarValorHora.IsNullable = True
                colvarValorHora.IsPrimaryKey = False
                colvarValorHora.IsForeignKey = False
                colvarValorHora.IsReadOnly = False
                schemaTable.Columns.Add(colvarValorHora)

                Dim colvarTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTotal.ColumnName = "Total"
                colvarTotal.DataType = DbType.Double
                colvarTotal.MaxLength = 0
                colvarTotal.AutoIncrement = False
                colvarTotal.IsNullable = True
                colvarTotal.IsPrimaryKey = False
                colvarTotal.IsForeignKey = False
                colvarTotal.IsReadOnly = False
                schemaTable.Columns.Add(colvarTotal)

                Dim colvarNumHorasR As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNumHorasR.ColumnName = "NumHorasR"
                colvarNumHorasR.DataType = DbType.Double
                colvarNumHorasR.MaxLength = 0
                colvarNumHorasR.AutoIncrement = False
                colvarNumHorasR.IsNullable = True
                colvarNumHorasR.IsPrimaryKey = False
                colvarNumHorasR.IsForeignKey = False
                colvarNumHorasR.IsReadOnly = False
                schemaTable.Columns.Add(colvarNumHorasR)

                Dim colvarValorHoraR As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarValorHoraR.ColumnName = "ValorHoraR"
                colvarValorHoraR.DataType = DbType.Double
                colvarValorHoraR.MaxLength = 0
                colvarValorHoraR.AutoIncrement = False
                colvarValorHoraR.IsNullable = True
                colvarValorHoraR.IsPrimaryKey = False
                colvarValorHoraR.IsForeignKey = False
                colvarValorHoraR.IsReadOnly = False
                schemaTable.Columns.Add(colvarValorHoraR)

                Dim colvarTotalR As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTotalR.ColumnName = "TotalR"
                colvarTotalR.DataType = DbType.Double
                colvarTotalR.MaxLength = 0
                colvarTotalR.AutoIncrement = False
                colvarTotalR.IsNullable = True
                colvarTotalR.IsPrimaryKey = False
                colvarTotalR.IsForeignKey = False
                colvarTotalR.IsReadOnly = False
                schemaTable.Columns.Add(colvarTotalR)

                ' The audit columns come in DateTime/AnsiString pairs for created, modified and
                ' deleted; all are nullable.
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

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                ' AnsiString maps to a non-Unicode character type, so the three *By columns hold
                ' no Unicode text, with a declared limit of 100 characters.
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 100
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedBy)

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

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 100
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedBy)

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

                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 100
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarDeletedBy)

                ' BaseSchema is assigned before the schema is registered, so a Schema call made
                ' after this point finds it without rebuilding; AddSchema then lets the provider
                ' resolve the table by name for later queries.
                BaseSchema = schemaTable
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencRemunVariavelPROF", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Touching Schema here runs the lazy build, so a query can be created before any instance
        ''' exists.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region " Properties "


        ''' <summary>
        ''' Id is read without a Nullable wrapper because the ID column is not nullable.
        ''' </summary>
        <XmlAttribute("Id")> _
        Public Property Id() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Id, value)
            End Set
        End Property

        ''' <summary>
        ''' The Integer properties hide NULL: a NULL column reads as 0, so pair each one with its
        ''' HasValue property to tell a stored 0 from a missing value.
        ''' </summary>
        <XmlAttribute("IDVencimento")> _
        Public Property IDVencimento() As Integer
            Get
                ' GetColumnValue is called twice, once for the null test and once for the value;
                ' for example, a stored NULL returns 0 and a stored 7 returns 7.
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDVencimento) Is Nothing, 0, GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDVencimento).Value)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.IDVencimento, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the HasValue flags out of XML, so XmlSerializer writes a NULL column as
        ''' 0 and reads it back as 0, and the null-versus-zero distinction is lost on that round
        ''' trip.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IDVencimentoHasValue() As Boolean
            Get
                ' True whenever the column holds any value, including 0.
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDVencimento) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                ' Current value is read first so that setting True does not overwrite an existing
                ' number.
                Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDVencimento)
                ' Setting False clears the column to NULL; setting True on a NULL column stores 0;
                ' setting True when a value is present leaves it unchanged, so a stored 12 stays
                ' 12.
                If (Not value) Then
                    SetColumnValue(Columns.IDVencimento, Nothing)
                ElseIf ((value = True) And (val Is Nothing)) Then
                    SetColumnValue(Columns.IDVencimento, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same null-to-0 read and HasValue pairing as IDVencimento.
        ''' </summary>
        <XmlAttribute("IDFuncionario")> _
        Public Property IDFuncionario() As Integer
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDFuncionario) Is Nothing, 0, GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDFuncionario).Value)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.IDFuncionario, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property IDFuncionarioHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDFuncionario) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDFuncionario)
                If (Not value) Then
                    SetColumnValue(Columns.IDFuncionario, Nothing)
                ElseIf ((value = True) And (val Is Nothing)) Then
                    SetColumnValue(Columns.IDFuncionario, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same null-to-0 read and HasValue pairing; no check limits the year or the month to a
        ''' calendar range.
        ''' </summary>
        <XmlAttribute("AnoCivil")> _
        Public Property AnoCivil() As Integer
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoCivil) Is Nothing, 0, GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoCivil).Value)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoCivil, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AnoCivilHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoCivil) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoCivil)
                If (Not value) Then
                    SetColumnValue(Columns.AnoCivil, Nothing)
                ElseIf ((value = True) And (val Is Nothing)) Then
                    SetColumnValue(Columns.AnoCivil, 0)
                End If
            End Set
        End Property
        <XmlAttribute("Mes")> _
        Public Property Mes() As Integer
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes) Is Nothing, 0, GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes).Value)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Mes, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property MesHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes)
                If (Not value) Then
                    SetColumnValue(Columns.Mes, Nothing)
                ElseIf ((value = True) And (val Is Nothing)) Then
                    SetColumnValue(Columns.Mes, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' The Double properties follow the Integer pattern: NULL reads as 0.0, and HasValue
        ''' separates that case from a stored 0.0.
        ''' </summary>
        <XmlAttribute("NumHoras")> _
        Public Property NumHoras() As Double
            Get
                ' For example, a NULL NumHoras reads as 0.0 with NumHorasHasValue False, while a
                ' stored 0.0 reads as 0.0 with NumHorasHasValue True.
                Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHoras) Is Nothing, 0, GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHoras).Value)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.NumHoras, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NumHorasHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHoras) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHoras)
                If (Not value) Then
                    SetColumnValue(Columns.NumHoras, Nothing)
                ElseIf ((value = True) And (val Is Nothing)) Then
                    SetColumnValue(Columns.NumHoras, 0)
                End If
            End Set
        End Property
        <XmlAttribute("ValorHora")> _
        Public Property ValorHora() As Double
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorHora) Is Nothing, 0, GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorHora).Value)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorHora, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorHoraHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorHora) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorHora)
                If (Not value) Then
                    SetColumnValue(Columns.ValorHora, Nothing)
                ElseIf ((value = True) And (val Is Nothing)) Then
                    SetColumnValue(Columns.ValorHora, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Total is stored as given; it is not derived from NumHoras and ValorHora inside this
        ''' class.
        ''' </summary>
        <XmlAttribute("Total")> _
        Public Property Total() As Double
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Total) Is Nothing, 0, GetColumnValue(Of System.Nullable(Of Double))(Columns.Total).Value)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Total, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TotalHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.Total) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Total)
                If (Not value) Then
                    SetColumnValue(Columns.Total, Nothing)
                ElseIf ((value = True) And (val Is Nothing)) Then
                    SetColumnValue(Columns.Total, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' The R-suffixed trio mirrors NumHoras, ValorHora and Total with the same null handling.
        ''' </summary>
        <XmlAttribute("NumHorasR")> _
        Public Property NumHorasR() As Double
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHorasR) Is Nothing, 0, GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHorasR).Value)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.NumHorasR, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NumHorasRHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHorasR) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumHorasR)
                If (Not value) Then
                    SetColumnValue(Columns.NumHorasR, Nothing)
                ElseIf ((value = True) And (val Is Nothing)) Then
                    SetColumnValue(Columns.NumHorasR, 0)
                End If
            End Set
        End Property
        <XmlAttribute("ValorHoraR")> _
        Public Property ValorHoraR() As Double
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorHoraR) Is Nothing, 0, GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorHoraR).Value)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorHoraR, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorHoraRHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorHoraR) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorHoraR)
                If (Not value) Then
                    SetColumnValue(Columns.ValorHoraR, Nothing)
                ElseIf ((value = True) And (val Is Nothing)) Then
                    SetColumnValue(Columns.ValorHoraR, 0)
                End If
            End Set
        End Property
        <XmlAttribute("TotalR")> _
        Public Property TotalR() As Double
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalR) Is Nothing, 0, GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalR).Value)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TotalR, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TotalRHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalR) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim val As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TotalR)
                If (Not value) Then
                    SetColumnValue(Columns.TotalR, Nothing)
                ElseIf ((value = True) And (val Is Nothing)) Then
                    SetColumnValue(Columns.TotalR, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' The DateTime properties use 1900-01-01 rather than 0 to stand for NULL, so a real
        ''' 1900-01-01 value cannot be told apart from NULL through this getter alone.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' Same double lookup as the numeric getters; a NULL column yields New
                ' DateTime(1900, 1, 1).
                Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).Value)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim val As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If (Not value) Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf ((value = True) And (val Is Nothing)) Then
                    ' Setting CreatedOnHasValue to True on a NULL column stores 1900-01-01, the
                    ' same value the getter returns for NULL.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        ''' <summary>
        ''' The string properties have no HasValue companion: a NULL column comes back as Nothing
        ''' from GetColumnValue(Of String), so callers must check for Nothing themselves.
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

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).Value)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim val As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If (Not value) Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf ((value = True) And (val Is Nothing)) Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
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
        ''' DeletedOn and DeletedBy are plain columns here; this class does not filter by them or
        ''' mark rows as deleted.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing, New DateTime(1900, 1, 1), GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn).Value)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim val As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                If (Not value) Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf ((value = True) And (val Is Nothing)) Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same Nothing-for-NULL behavior as CreatedBy.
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

#Region " Create and Update "
        ''' <summary>
        ''' Creates and saves one new row from the given values; Id is not a parameter because the
        ''' database assigns it.
        ''' </summary>
        Public Shared Sub Insert(ByVal varIDVencimento As Integer, ByVal varIDFuncionario As Integer, ByVal varAnoCivil As Integer, ByVal varMes As Integer, ByVal varNumHoras As Double, ByVal varValorHora As Double, ByVal varTotal As Double, ByVal varNumHorasR As Double, ByVal varValorHoraR As Double, ByVal varTotalR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            ' The parameterless constructor applies the defaults and marks the item new, so Save
            ' performs an insert.
            Dim item As New VencRemunVariavelPROF()

            ' Every non-key column is assigned; since the numeric and date parameters are value
            ' types, none of them can be left NULL through this method, and callers wanting an
            ' empty date must pass a value such as 1900-01-01.
            item.IDVencimento = varIDVencimento

            item.IDFuncionario = varIDFuncionario

            item.AnoCivil = varAnoCivil

            item.Mes = varMes

            item.NumHoras = varNumHoras

            item.ValorHora = varValorHora

            item.Total = varTotal

            item.NumHorasR = varNumHorasR

            item.ValorHoraR = varValorHoraR

            item.TotalR = varTotalR

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' In a web request the name comes from the request's user; outside one, for example in
            ' a service or test, the thread's principal is used instead, so Save always receives
            ' some identity name.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites the row whose ID equals varId with exactly the given values; nothing is
        ''' loaded first, so to change one field the caller must pass the current values of all the
        ''' others.
        ''' </summary>
        Public Shared Sub Update(ByVal varId As Integer, ByVal varIDVencimento As Integer, ByVal varIDFuncionario As Integer, ByVal varAnoCivil As Integer, ByVal varMes As Integer, ByVal varNumHoras As Double, ByVal varValorHora As Double, ByVal varTotal As Double, ByVal varNumHorasR As Double, ByVal varValorHoraR As Double, ByVal varTotalR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            ' Built with the parameterless constructor, so it starts marked new and must be
            ' switched below.
            Dim item As New VencRemunVariavelPROF()

            ' Id is the only thing that ties this object to an existing row.
            item.Id = varId

            item.IDVencimento = varIDVencimento

            item.IDFuncionario = varIDFuncionario

            item.AnoCivil = varAnoCivil

            item.Mes = varMes

            item.NumHoras = varNumHoras

            item.ValorHora = varValorHora

            item.Total = varTotal

            item.NumHorasR = varNumHorasR

            item.ValorHoraR = varValorHoraR

            item.TotalR = varTotalR

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' Clearing IsNew makes Save issue an update keyed on Id instead of an insert; without
            ' it a duplicate row would be inserted and the ID value given here would not be used.
            item.IsNew = False
            ' Same identity choice as Insert: the request user when HttpContext is available,
            ' otherwise the thread principal.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region " Columns Struct "
        ''' <summary>
        ''' Positional accessors into Schema.Columns; each index must match the order of the Add
        ''' calls in GetTableSchema, and Schema builds the table on first use.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                ' Index 0 is ID, the first column added.
                Return Schema.Columns(0)
            End Get
        End Property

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

        Public Shared ReadOnly Property NumHorasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ValorHoraColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property NumHorasRColumn() As TableSchema.TableColumn
            Get
                ' Index 8 is NumHorasR, the ninth column added after ID, IDVencimento,
                ' IDFuncionario, AnoCivil, Mes, NumHoras, ValorHora and Total.
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ValorHoraRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property TotalRColumn() As TableSchema.TableColumn
            Get
                ' Index 10 is TotalR; CreatedOn starts the audit columns at 11.
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                ' Index 16 is DeletedBy, the last of the 17 columns added, so Schema.Columns has
                ' no higher index.
                Return Schema.Columns(16)
            End Get
        End Property

        ''' <summary>
        ''' Holds the column-name strings that the properties pass to GetColumnValue and
        ''' SetColumnValue; each must equal the ColumnName set in GetTableSchema, so renaming a
        ''' column means changing both places.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' An instance member that none of this code reads; the names below are all Shared and
            ''' are used without creating the structure.
            ''' </summary>
            Dim x As Integer

            ''' <summary>
            ''' The key's name is "ID" in upper case, while the property is Id, so lookups must go
            ''' through this field rather than the property name.
            ''' </summary>
            Public Shared Id As String = "ID"
            Public Shared IDVencimento As String = "IDVencimento"
            Public Shared IDFuncionario As String = "IDFuncionario"
            Public Shared AnoCivil As String = "AnoCivil"
            Public Shared Mes As String = "Mes"
            Public Shared NumHoras As String = "NumHoras"
            Public Shared ValorHora As String = "ValorHora"
            Public Shared Total As String = "Total"
            Public Shared NumHorasR As String = "NumHorasR"
            Public Shared ValorHoraR As String = "ValorHoraR"
            Public Shared TotalR As String = "TotalR"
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
