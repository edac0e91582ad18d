' Maps rows of the C_OpcaoDisciplinasPorCurso table in the "dbo" schema to objects through the
' SubSonic ActiveRecord base class: per course, an integer minimum and maximum for each of three
' year columns, plus audit columns. Every constructor and the Schema property first run
' GetTableSchema, which builds the shared column description once and registers it with the
' provider named "SubSonicProviderEnsinoBasico", so loads and queries can resolve the table.
' Instance properties read and write values through GetColumnValue and SetColumnValue, keyed by
' the names in the Columns structure. The typed column accessors index into that same shared
' schema by position. The shared Insert and Update methods fill a fresh instance from their
' arguments and save it under the current web or thread user name.
Imports System
Imports System.Data
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' This is an ActiveRecord class which wraps the C_OpcaoDisciplinasPorCurso table.
''' </summary>
<Serializable()> _
Public Class OpcaoDisciplinasPorCurso
    Inherits ActiveRecord(Of OpcaoDisciplinasPorCurso)

#Region " Constructors "

    ''' <summary>
    ''' Creates an unsaved row in a fixed order: schema first, so the base class works against a
    ''' described table, then the code-side defaults, then MarkNew so that a later Save inserts
    ''' instead of updating.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True the defaults come from ForceDefaults instead of
    ''' SetDefaults; when it is False no default step runs at all. Either way the record is marked
    ''' new.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Gives the constructors one shared call for the base class default setup.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key value (Pk_OpcaoDisciplinasPorCurso). The schema must be
    ''' registered before LoadByKey, since it is the schema that declares which column is the key.
    ''' Defaults are set first and then overwritten by whatever the load returns.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by one column name and value, for example Columns.Fk_Curso and 5; taking the name from
    ''' the Columns structure keeps it matching a column declared in GetTableSchema.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region " Schema and Query Accessor  "

    ''' <summary>
    ''' A separate shared entry point, so the constructors and the Schema property all trigger the
    ''' same one-time build.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema lazily on first access, so shared callers such as CreateQuery and the
    ''' typed column accessors work even before any instance has been constructed.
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
    ''' Builds the table description only while IsSchemaInitialized reports False, then stores it in
    ''' BaseSchema and registers it with the provider.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("C_OpcaoDisciplinasPorCurso", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            ' Columns are added in a fixed order. Positions 0 to 13 are what the typed column
            ' accessors below return, so inserting or reordering a column here shifts every one of
            ' them.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"

            ' The primary key is an identity column (AutoIncrement True) that is not nullable,
            ' which is why Insert never assigns it and leaves the value to the database.
            Dim colvarPk_OpcaoDisciplinasPorCurso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPk_OpcaoDisciplinasPorCurso.ColumnName = "Pk_OpcaoDisciplinasPorCurso"
            colvarPk_OpcaoDisciplinasPorCurso.DataType = DbType.Int32
            colvarPk_OpcaoDisciplinasPorCurso.MaxLength = 0
            colvarPk_OpcaoDisciplinasPorCurso.AutoIncrement = True
            colvarPk_OpcaoDisciplinasPorCurso.IsNullable = False
            colvarPk_OpcaoDisciplinasPorCurso.IsPrimaryKey = True
            colvarPk_OpcaoDisciplinasPorCurso.IsForeignKey = False
            colvarPk_OpcaoDisciplinasPorCurso.IsReadOnly = False
            schemaTable.Columns.Add(colvarPk_OpcaoDisciplinasPorCurso)

            ' Fk_Curso, Fk_TipoDisciplina and Fk_TipoDisciplinaConjunto are all declared with
            ' IsForeignKey False, so the schema itself records no link to any other table for
            ' them.
            Dim colvarFk_Curso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_Curso.ColumnName = "Fk_Curso"
            colvarFk_Curso.DataType = DbType.Int32
            colvarFk_Curso.MaxLength = 0
            colvarFk_Curso.AutoIncrement = False
            colvarFk_Curso.IsNullable = False
            colvarFk_Curso.IsPrimaryKey = False
            colvarFk_Curso.IsForeignKey = False
            colvarFk_Curso.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Curso)

            Dim colvarFk_TipoDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_TipoDisciplina.ColumnName = "Fk_TipoDisciplina"
            colvarFk_TipoDisciplina.DataType = DbType.Int32
            colvarFk_TipoDisciplina.MaxLength = 0
            colvarFk_TipoDisciplina.AutoIncrement = False
            colvarFk_TipoDisciplina.IsNullable = False
            colvarFk_TipoDisciplina.IsPrimaryKey = False
            colvarFk_TipoDisciplina.IsForeignKey = False
            colvarFk_TipoDisciplina.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_TipoDisciplina)

            Dim colvarFk_TipoDisciplinaConjunto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_TipoDisciplinaConjunto.ColumnName = "Fk_TipoDisciplinaConjunto"
            colvarFk_TipoDisciplinaConjunto.DataType = DbType.Int32
            colvarFk_TipoDisciplinaConjunto.MaxLength = 0
            colvarFk_TipoDisciplinaConjunto.AutoIncrement = False
            colvarFk_TipoDisciplinaConjunto.IsNullable = False
            colvarFk_TipoDisciplinaConjunto.IsPrimaryKey = False
            colvarFk_TipoDisciplinaConjunto.IsForeignKey = False
            colvarFk_TipoDisciplinaConjunto.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_TipoDisciplinaConjunto)

            ' The six year limits (Minimo and Maximo for 10, 11 and 12) are non-nullable Int32
            ' columns matching the Integer properties that read them. Nothing in the schema
            ' requires a minimum to be at or below its maximum.
            Dim colvarMinimo10Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarMinimo10Ano.ColumnName = "Minimo10Ano"
            colvarMinimo10Ano.DataType = DbType.Int32
            colvarMinimo10Ano.MaxLength = 0
            colvarMinimo10Ano.AutoIncrement = False
            colvarMinimo10Ano.IsNullable = False
            colvarMinimo10Ano.IsPrimaryKey = False
            colvarMinimo10Ano.IsForeignKey = False
            colvarMinimo10Ano.IsReadOnly = False
            schemaTable.Columns.Add(colvarMinimo10Ano)

            Dim colvarMaximo10Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarMaximo10Ano.ColumnName = "Maximo10Ano"
            colvarMaximo10Ano.DataType = DbType.Int32
            colvarMaximo10Ano.MaxLength = 0
            colvarMaximo10Ano.AutoIncrement = False
            colvarMaximo10Ano.IsNullable = False
            colvarMaximo10Ano.IsPrimaryKey = False
            colvarMaximo10Ano.IsForeignKey = False
            colvarMaximo10Ano.IsReadOnly = False
            schemaTable.Columns.Add(colvarMaximo10Ano)

            Dim colvarMinimo11Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarMinimo11Ano.ColumnName = "Minimo11Ano"
            colvarMinimo11Ano.DataType = DbType.Int32
            colvarMinimo11Ano.MaxLength = 0
            colvarMinimo11Ano.AutoIncrement = False
            colvarMinimo11Ano.IsNullable = False
            colvarMinimo11Ano.IsPrimaryKey = False
            colvarMinimo11Ano.IsForeignKey = False
            colvarMinimo11Ano.IsReadOnly = False
            schemaTable.Columns.Add(colvarMinimo11Ano)

            Dim colvarMaximo11Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarMaximo11Ano.ColumnName = "Maximo11Ano"
            colvarMaximo11Ano.DataType = DbType.Int32
            colvarMaximo11Ano.MaxLength = 0
            colvarMaximo11Ano.AutoIncrement = False
            colvarMaximo11Ano.IsNullable = False
            colvarMaximo11Ano.IsPrimaryKey = False
            colvarMaximo11Ano.IsForeignKey = False
            colvarMaximo11Ano.IsReadOnly = False
            schemaTable.Columns.Add(colvarMaximo11Ano)

            Dim colvarMinimo12Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarMinimo12Ano.ColumnName = "Minimo12Ano"
            colvarMinimo12Ano.DataType = DbType.Int32
            colvarMinimo12Ano.MaxLength = 0
            colvarMinimo12Ano.AutoIncrement = False
            colvarMinimo12Ano.IsNullable = False
            colvarMinimo12Ano.IsPrimaryKey = False
            colvarMinimo12Ano.IsForeignKey = False
            colvarMinimo12Ano.IsReadOnly = False
            schemaTable.Columns.Add(colvarMinimo12Ano)

            Dim colvarMaximo12Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarMaximo12Ano.ColumnName = "Maximo12Ano"
            colvarMaximo12Ano.DataType = DbType.Int32
            colvarMaximo12Ano.MaxLength = 0
            colvarMaximo12Ano.AutoIncrement = False
            colvarMaximo12Ano.IsNullable = False
            colvarMaximo12Ano.IsPrimaryKey = False
            colvarMaximo12Ano.IsForeignKey = False
            colvarMaximo12Ano.IsReadOnly = False
            schemaTable.Columns.Add(colvarMaximo12Ano)

            ' The four audit columns are the only nullable ones. CreatedOn and ModifiedOn are
            ' DateTime, and their getters below turn a null into a 1900-01-01 placeholder.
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
            ' CreatedBy and ModifiedBy are AnsiString with MaxLength 50, so a user name longer
            ' than 50 characters does not fit the declared column width.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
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
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            ' Stores the shared schema, then registers it under the table name with the same
            ' provider used to construct it, so queries built from this schema resolve through
            ' that provider.
            BaseSchema = schemaTable
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_OpcaoDisciplinasPorCurso", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Builds a SubSonic Query over this table; going through Schema guarantees the schema exists
    ''' first.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region " Props "

    ''' <summary>
    ''' Each mapped property carries an XmlAttribute with its column name, so XML serialization
    ''' writes each value as an attribute named after its column.
    ''' </summary>
    <XmlAttribute("Pk_OpcaoDisciplinasPorCurso")> _
    Public Property Pk_OpcaoDisciplinasPorCurso() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_OpcaoDisciplinasPorCurso)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_OpcaoDisciplinasPorCurso, value)
        End Set
    End Property

    <XmlAttribute("Fk_Curso")> _
    Public Property Fk_Curso() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Curso)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_Curso, value)
        End Set
    End Property

    <XmlAttribute("Fk_TipoDisciplina")> _
    Public Property Fk_TipoDisciplina() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_TipoDisciplina)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_TipoDisciplina, value)
        End Set
    End Property

    <XmlAttribute("Fk_TipoDisciplinaConjunto")> _
    Public Property Fk_TipoDisciplinaConjunto() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_TipoDisciplinaConjunto)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_TipoDisciplinaConjunto, value)
        End Set
    End Property

    <XmlAttribute("Minimo10Ano")> _
    Public Property Minimo10Ano() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Minimo10Ano)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Minimo10Ano, value)
        End Set
    End Property

    <XmlAttribute("Maximo10Ano")> _
    Public Property Maximo10Ano() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Maximo10Ano)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Maximo10Ano, value)
        End Set
    End Property

    <XmlAttribute("Minimo11Ano")> _
    Public Property Minimo11Ano() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Minimo11Ano)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Minimo11Ano, value)
        End Set
    End Property

    <XmlAttribute("Maximo11Ano")> _
    Public Property Maximo11Ano() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Maximo11Ano)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Maximo11Ano, value)
        End Set
    End Property

    <XmlAttribute("Minimo12Ano")> _
    Public Property Minimo12Ano() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Minimo12Ano)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Minimo12Ano, value)
        End Set
    End Property

    <XmlAttribute("Maximo12Ano")> _
    Public Property Maximo12Ano() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Maximo12Ano)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Maximo12Ano, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null CreatedOn is reported as 1 January 1900 instead of Nothing, because the
            ' property type is a plain DateTime. Callers that must tell a real date from this
            ' placeholder check CreatedOnHasValue.
            Dim columnValue As Nullable(Of System.DateTime) = Me.GetColumnValue(Of Nullable(Of System.DateTime))(Columns.CreatedOn)
            If Not columnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return columnValue.Value
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Left out of XML output; it only reports or changes whether the CreatedOn column holds a
    ''' value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return Me.GetColumnValue(Of Nullable(Of System.DateTime))(Columns.CreatedOn).HasValue
        End Get
        Set(value As Boolean)
            ' The current value is read before branching because the True branch needs to know
            ' whether a date is already present.
            Dim columnValue As Nullable(Of System.DateTime) = Me.GetColumnValue(Of Nullable(Of System.DateTime))(Columns.CreatedOn)
            ' Setting False clears the column to null. Setting True stores the 1900-01-01
            ' placeholder only if the column is currently empty, so an existing date stays as it
            ' is and a repeated True changes nothing.
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value = True And Not columnValue.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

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
    ''' Follows the same placeholder rule as CreatedOn: a null reads as 1900-01-01, and
    ''' ModifiedOnHasValue tells the two cases apart.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim columnValue As Nullable(Of System.DateTime) = Me.GetColumnValue(Of Nullable(Of System.DateTime))(Columns.ModifiedOn)
            If Not columnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return columnValue.Value
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Same behaviour as CreatedOnHasValue, applied to ModifiedOn: False nulls the column, and True
    ''' fills in the 1900-01-01 placeholder only when the column is empty.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return Me.GetColumnValue(Of Nullable(Of System.DateTime))(Columns.ModifiedOn).HasValue
        End Get
        Set(value As Boolean)
            Dim columnValue As Nullable(Of System.DateTime) = Me.GetColumnValue(Of Nullable(Of System.DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value = True And Not columnValue.HasValue Then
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
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

#End Region


#Region " Shared Methods "

    ''' <summary>
    ''' Inserts a new row from the given values without returning the created object or its
    ''' generated key; the primary key is left to the identity column. Because CreatedOn and
    ''' ModifiedOn are passed as non-nullable DateTime, a row inserted here always has both dates
    ''' set.
    ''' </summary>
    Public Shared Sub Insert(varFk_Curso As Integer, varFk_TipoDisciplina As Integer, varFk_TipoDisciplinaConjunto As Integer, varMinimo10Ano As Integer, varMaximo10Ano As Integer, varMinimo11Ano As Integer, varMaximo11Ano As Integer, varMinimo12Ano As Integer, varMaximo12Ano As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
        Dim item As New OpcaoDisciplinasPorCurso()
        item.Fk_Curso = varFk_Curso
        item.Fk_TipoDisciplina = varFk_TipoDisciplina
        item.Fk_TipoDisciplinaConjunto = varFk_TipoDisciplinaConjunto
        item.Minimo10Ano = varMinimo10Ano
        item.Maximo10Ano = varMaximo10Ano
        item.Minimo11Ano = varMinimo11Ano
        item.Maximo11Ano = varMaximo11Ano
        item.Minimo12Ano = varMinimo12Ano
        item.Maximo12Ano = varMaximo12Ano
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' The user name passed to Save comes from the web request's user while a request is in
        ' progress, otherwise from the thread's current principal. The same method therefore works
        ' both inside and outside a web request.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row identified by varPk_OpcaoDisciplinasPorCurso with the
    ''' arguments, without reading the row first. Callers must pass the current values of any column
    ''' they do not mean to change, including the audit columns.
    ''' </summary>
    Public Shared Sub Update(varPk_OpcaoDisciplinasPorCurso As Integer, varFk_Curso As Integer, varFk_TipoDisciplina As Integer, varFk_TipoDisciplinaConjunto As Integer, varMinimo10Ano As Integer, varMaximo10Ano As Integer, varMinimo11Ano As Integer, varMaximo11Ano As Integer, varMinimo12Ano As Integer, varMaximo12Ano As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
        Dim item As New OpcaoDisciplinasPorCurso()
        item.Pk_OpcaoDisciplinasPorCurso = varPk_OpcaoDisciplinasPorCurso
        item.Fk_Curso = varFk_Curso
        item.Fk_TipoDisciplina = varFk_TipoDisciplina
        item.Fk_TipoDisciplinaConjunto = varFk_TipoDisciplinaConjunto
        item.Minimo10Ano = varMinimo10Ano
        item.Maximo10Ano = varMaximo10Ano
        item.Minimo11Ano = varMinimo11Ano
        item.Maximo11Ano = varMaximo11Ano
        item.Minimo12Ano = varMinimo12Ano
        item.Maximo12Ano = varMaximo12Ano
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' The constructor marked this instance new. Clearing IsNew makes Save treat it as an
        ' existing row to update, rather than inserting a second row with a fresh key.
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region " Typed Columns "

    ''' <summary>
    ''' Returns the schema column at position 0. These indexes depend on the add order in
    ''' GetTableSchema, and going through Schema means the schema is built on first use.
    ''' </summary>
    Public Shared ReadOnly Property Pk_OpcaoDisciplinasPorCursoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_CursoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TipoDisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TipoDisciplinaConjuntoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Minimo10AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property Maximo10AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Minimo11AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property Maximo11AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property Minimo12AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property Maximo12AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    ''' <summary>
    ''' Positions 10 to 13 are the nullable audit columns, in the order CreatedOn, CreatedBy,
    ''' ModifiedOn, ModifiedBy.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

#End Region

#Region " Columns Struct "
    ''' <summary>
    ''' Holds the column names as shared strings, so the property accessors and LoadByParam callers
    ''' all use one spelling that matches GetTableSchema.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, and this field meets
        ''' that rule.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' These are shared fields rather than constants. Every accessor reads the current value,
        ''' so each must keep exactly the column name declared in GetTableSchema.
        ''' </summary>
        Public Shared Pk_OpcaoDisciplinasPorCurso As String = "Pk_OpcaoDisciplinasPorCurso"
        Public Shared Fk_Curso As String = "Fk_Curso"
        Public Shared Fk_TipoDisciplina As String = "Fk_TipoDisciplina"
        Public Shared Fk_TipoDisciplinaConjunto As String = "Fk_TipoDisciplinaConjunto"
        Public Shared Minimo10Ano As String = "Minimo10Ano"
        Public Shared Maximo10Ano As String = "Maximo10Ano"
        Public Shared Minimo11Ano As String = "Minimo11Ano"
        Public Shared Maximo11Ano As String = "Maximo11Ano"
        Public Shared Minimo12Ano As String = "Minimo12Ano"
        Public Shared Maximo12Ano As String = "Maximo12Ano"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region

End Class
End Namespace
