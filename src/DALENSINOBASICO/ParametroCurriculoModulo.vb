' Maps the C_ParametroCurriculoModulo table through SubSonic's ActiveRecord. The table schema is
' built once, on first use, and registered with the SubSonicProviderEnsinoBasico provider. Every
' typed property reads and writes row values by the column names held in the Columns structure.
' Constructors build the schema first, then either apply defaults for a new row or load an
' existing one by key or by a column value. The shared Insert and Update helpers fill a fresh
' instance and save it under the current web or thread user name, while
' ParametroSecundarioCollection trims its already loaded items in memory against its stored
' conditions.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Strongly-typed collection for the ParametroSecundario class.
    ''' </summary>
    <Serializable()> _
    Public Class ParametroSecundarioCollection
        Inherits ActiveList(Of ParametroSecundario, ParametroSecundarioCollection)
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Applies the collection's stored where conditions to the items already in the list and
        ''' removes, in place, any item that fails one. It returns this same instance rather than a
        ''' copy. Only Equals comparisons can cause a removal; a condition with any other comparison
        ''' keeps the item.
        ''' </summary>
        Public Function Filter() As ParametroSecundarioCollection
            ' Walks from the last index down, so removing an item only shifts positions that have
            ' already been visited. With an empty list the loop body never runs.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ParametroSecundario = Me(i)
                For Each Where As Where In Me.wheres

                    ' Reset for each condition; a single failing condition is enough to drop the
                    ' item.
                    Dim remove As Boolean = False
                    ' The condition's ColumnName is used as a property name on the item's runtime
                    ' type, so it must match a public property name, ignoring case.
                    Dim ex As System.Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If ex.CanRead Then
                        ' The value is read through reflection from the item's current in-memory
                        ' state, not from the database.
                        Dim value As Object = ex.GetValue(item, Nothing)
                        Select Case Where.Comparison

                            Case Comparison.Equals
                                ' Object.Equals needs both the value and its runtime type to
                                ' match. An Integer property holding 5 is kept against a parameter
                                ' of 5 but removed against a Long 5L, and Nothing equals only
                                ' Nothing.
                                If Not Object.Equals(value, Where.ParameterValue) Then
                                    remove = True
                                End If

                        End Select
                    End If
                    If remove Then
                        ' Exit For leaves only the conditions loop, so no further conditions are
                        ' tested on a removed item; the outer loop goes on with the next lower
                        ' index.
                        Me.Remove(item)
                        Exit For
                    End If

                Next
            Next
            Return Me
        End Function

    End Class
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the C_ParametroCurriculoModulo table.
    ''' </summary>
    <Serializable()> _
    Public Class ParametroCurriculoModulo
        Inherits ActiveRecord(Of ParametroCurriculoModulo)

#Region " Default Settings "

        ''' <summary>
        ''' Constructor for a brand-new row: schema first, then the values from SetDefaults, then
        ''' marked new so that a later Save inserts.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is True, ForceDefaults takes the place of SetDefaults. When it
        ''' is False, no defaults are applied at all, unlike the parameterless constructor.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value; defaults are applied first and the load
        ''' then fills the columns.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row whose named column equals columnValue; the Columns structure holds the
        ''' column names this table uses.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor calls this first, so the shared schema exists before any column is
        ''' accessed.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region

        <XmlAttribute("Pk_ParametroCurriculoModulo")> _
        Public Property Pk_ParametroCurriculoModulo() As Integer
            Get
                ' The key is read as a non-nullable Integer; the column is auto-increment, so
                ' Insert never sets it.
                Return GetColumnValue(Of Integer)(Columns.Pk_ParametroCurriculoModulo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_ParametroCurriculoModulo, value)
            End Set
        End Property

        <XmlAttribute("Fk_MatrizModular")> _
        Public Property Fk_MatrizModular() As Integer
            Get
                ' A database null is reported as 0, which cannot be told apart from a stored 0
                ' here; Fk_MatrizModularHasValue makes that distinction.
                Dim oldVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_MatrizModular)
                If Not oldVal.HasValue Then
                    Return 0
                Else
                    Return oldVal.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_MatrizModular, value)
            End Set
        End Property

        ''' <summary>
        ''' Left out of XML output, so a serialized row with a null column carries only the 0 from
        ''' Fk_MatrizModular.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_MatrizModularHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_MatrizModular).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal hasValue As Boolean)
                Dim oldVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_MatrizModular)
                ' False clears the column to null. True acts only when the column is currently
                ' null and writes 0; a column already holding, say, 7 keeps 7.
                If Not hasValue Then
                    SetColumnValue(Columns.Fk_MatrizModular, Nothing)
                ElseIf hasValue And Not oldVal.HasValue Then
                    SetColumnValue(Columns.Fk_MatrizModular, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Parametro")> _
        Public Property Parametro() As String
            Get
                Return GetColumnValue(Of String)(Columns.Parametro)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Parametro, value)
            End Set
        End Property

        <XmlAttribute("Fk_AreaParametroCurriculoModulo")> _
        Public Property Fk_AreaParametroCurriculoModulo() As Integer
            Get
                ' Same null handling as Fk_MatrizModular: a null column reads as 0.
                Dim oldVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AreaParametroCurriculoModulo)
                If Not oldVal.HasValue Then
                    Return 0
                Else
                    Return oldVal.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_AreaParametroCurriculoModulo, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_AreaParametroCurriculoModuloHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_AreaParametroCurriculoModulo).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal hasValue As Boolean)
                ' False clears the column to null; True fills a null with 0 and leaves an existing
                ' value alone.
                Dim oldVal As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AreaParametroCurriculoModulo)
                If Not hasValue Then
                    SetColumnValue(Columns.Fk_AreaParametroCurriculoModulo, Nothing)
                ElseIf hasValue And Not oldVal.HasValue Then
                    SetColumnValue(Columns.Fk_AreaParametroCurriculoModulo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("AnoLectivoParametro")> _
        Public Property AnoLectivoParametro() As Integer
            Get
                ' A null school-year value reads as 0, so callers that need to tell null apart use
                ' AnoLectivoParametroHasValue.
                Dim oldVal As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivoParametro)
                If Not oldVal.HasValue Then
                    Return 0
                Else
                    Return oldVal.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLectivoParametro, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AnoLectivoParametroHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.AnoLectivoParametro).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal hasValue As Boolean)
                ' Same rule as the other HasValue setters: False writes null, and True writes 0
                ' only when the column is null.
                Dim oldVal As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivoParametro)
                If Not hasValue Then
                    SetColumnValue(Columns.AnoLectivoParametro, Nothing)
                ElseIf hasValue And Not oldVal.HasValue Then
                    SetColumnValue(Columns.AnoLectivoParametro, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' A null date reads as the fixed DateTime built below rather than
                ' DateTime.MinValue, and CreatedOnHasValue writes that same date when filling a
                ' null.
                Dim oldVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not oldVal.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return oldVal.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal hasValue As Boolean)
                Dim oldVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                ' False writes null. True on a null column writes the same fixed date that the
                ' getter returns, so getter and setter agree.
                If Not hasValue Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf hasValue And Not oldVal.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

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
                ' Null handling matches CreatedOn: a null reads as the fixed date.
                Dim oldVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not oldVal.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return oldVal.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal hasValue As Boolean)
                Dim oldVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                ' False writes null; True fills a null with the getter's fixed date and leaves an
                ' existing date unchanged.
                If Not hasValue Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf hasValue And Not oldVal.HasValue Then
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
        ''' Creates and saves a new row from the given values and leaves the primary key to the
        ''' database's auto-increment. No HasValue setter is used, so each nullable column is
        ''' written with the value passed and never null; passing 0 stores 0.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_MatrizModular As Integer, ByVal varParametro As String, ByVal varFk_AreaParametroCurriculoModulo As Integer, ByVal varAnoLectivoParametro As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New ParametroCurriculoModulo()

            item.Fk_MatrizModular = varFk_MatrizModular

            item.Parametro = varParametro

            item.Fk_AreaParametroCurriculoModulo = varFk_AreaParametroCurriculoModulo

            item.AnoLectivoParametro = varAnoLectivoParametro

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The web request's user is used when a request is in progress; outside one, such as
            ' in a service or test, the thread's principal supplies the name.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Builds a detached instance with every column supplied, key included, instead of loading
        ''' the row first. All columns, CreatedOn and CreatedBy included, take the passed values.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_ParametroCurriculoModulo As Integer, ByVal varFk_MatrizModular As Integer, ByVal varParametro As String, ByVal varFk_AreaParametroCurriculoModulo As Integer, ByVal varAnoLectivoParametro As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New ParametroCurriculoModulo()

            item.Pk_ParametroCurriculoModulo = varPk_ParametroCurriculoModulo

            item.Fk_MatrizModular = varFk_MatrizModular

            item.Parametro = varParametro

            item.Fk_AreaParametroCurriculoModulo = varFk_AreaParametroCurriculoModulo

            item.AnoLectivoParametro = varAnoLectivoParametro

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Clearing the flag set by the constructor makes Save treat the instance as an
            ' existing row and update it by its key instead of inserting a new one.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#Region " Typed Columns "

        ''' <summary>
        ''' The typed accessors index Schema.Columns by position, so they depend on the order of the
        ''' Add calls in GetTableSchema: 0 is the key and 8 is ModifiedBy.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ParametroCurriculoModuloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_MatrizModularColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property ParametroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AreaParametroCurriculoModuloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoParametroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

#End Region

#Region " Schema Accessor "

        ''' <summary>
        ''' Builds the schema lazily if BaseSchema is still unset, so shared members such as
        ''' CreateQuery work without constructing an instance first.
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
            ' IsSchemaInitialized keeps the table from being built and registered more than once.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("C_ParametroCurriculoModulo", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_ParametroCurriculoModulo As New TableSchema.TableColumn(schema)
                ' These are the database names, and they must match the strings in the Columns
                ' structure, including the uppercase PK and FK prefixes.
                colvarPk_ParametroCurriculoModulo.ColumnName = "PK_ParametroCurriculoModulo"
                colvarPk_ParametroCurriculoModulo.DataType = DbType.Int32
                colvarPk_ParametroCurriculoModulo.MaxLength = 0
                ' Auto-increment key: the database assigns it on insert, which is why Insert never
                ' sets it.
                colvarPk_ParametroCurriculoModulo.AutoIncrement = True
                colvarPk_ParametroCurriculoModulo.IsNullable = False
                colvarPk_ParametroCurriculoModulo.IsPrimaryKey = True
                colvarPk_ParametroCurriculoModulo.IsForeignKey = False
                colvarPk_ParametroCurriculoModulo.IsReadOnly = False

                schema.Columns.Add(colvarPk_ParametroCurriculoModulo)

                Dim colvarFk_MatrizModular As New TableSchema.TableColumn(schema)
                colvarFk_MatrizModular.ColumnName = "FK_MatrizModular"
                colvarFk_MatrizModular.DataType = DbType.Int32
                colvarFk_MatrizModular.MaxLength = 0
                colvarFk_MatrizModular.AutoIncrement = False
                ' Nullable in the schema, which is why the matching property needs the HasValue
                ' companion to express null.
                colvarFk_MatrizModular.IsNullable = True
                colvarFk_MatrizModular.IsPrimaryKey = False
                ' Declared here as a plain nullable integer, not as a foreign key.
                colvarFk_MatrizModular.IsForeignKey = False
                colvarFk_MatrizModular.IsReadOnly = False

                schema.Columns.Add(colvarFk_MatrizModular)

                Dim colvarParametro As New TableSchema.TableColumn(schema)
                colvarParametro.ColumnName = "Parametro"
                ' AnsiString with a limit of 255 characters.
                colvarParametro.DataType = DbType.AnsiString
                colvarParametro.MaxLength = 255
                colvarParametro.AutoIncrement = False
                colvarParametro.IsNullable = True
                colvarParametro.IsPrimaryKey = False
                colvarParametro.IsForeignKey = False
                colvarParametro.IsReadOnly = False

                schema.Columns.Add(colvarParametro)

                Dim colvarFk_AreaParametroCurriculoModulo As New TableSchema.TableColumn(schema)
                colvarFk_AreaParametroCurriculoModulo.ColumnName = "FK_AreaParametroCurriculoModulo"
                colvarFk_AreaParametroCurriculoModulo.DataType = DbType.Int32
                colvarFk_AreaParametroCurriculoModulo.MaxLength = 0
                colvarFk_AreaParametroCurriculoModulo.AutoIncrement = False
                colvarFk_AreaParametroCurriculoModulo.IsNullable = True
                colvarFk_AreaParametroCurriculoModulo.IsPrimaryKey = False
                colvarFk_AreaParametroCurriculoModulo.IsForeignKey = False
                colvarFk_AreaParametroCurriculoModulo.IsReadOnly = False

                schema.Columns.Add(colvarFk_AreaParametroCurriculoModulo)

                Dim colvarAnoLectivoParametro As New TableSchema.TableColumn(schema)
                colvarAnoLectivoParametro.ColumnName = "AnoLectivoParametro"
                colvarAnoLectivoParametro.DataType = DbType.Int32
                colvarAnoLectivoParametro.MaxLength = 0
                colvarAnoLectivoParametro.AutoIncrement = False
                colvarAnoLectivoParametro.IsNullable = True
                colvarAnoLectivoParametro.IsPrimaryKey = False
                colvarAnoLectivoParametro.IsForeignKey = False
                colvarAnoLectivoParametro.IsReadOnly = False

                schema.Columns.Add(colvarAnoLectivoParametro)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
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
                ' The user name columns allow 50 characters.
                colvarCreatedBy.MaxLength = 50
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
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False

                schema.Columns.Add(colvarModifiedBy)

                ' BaseSchema is set before the provider registration, so from here on Schema
                ' returns this table without rebuilding it.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_ParametroCurriculoModulo", schema)
            End If
        End Sub

#End Region

#Region " Query Accessor"

        ''' <summary>
        ''' Starts a query against this table; reading Schema builds the table first if needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region " Columns Struct"
        ''' <summary>
        ''' Field names used by the property accessors and by callers of LoadByParam; each value is
        ''' the database column name.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure needs at least one instance member, and this field meets
            ''' that rule; the shared names carry the meaning.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_ParametroCurriculoModulo As String = "PK_ParametroCurriculoModulo"
            Public Shared Fk_MatrizModular As String = "FK_MatrizModular"
            Public Shared Parametro As String = "Parametro"
            Public Shared Fk_AreaParametroCurriculoModulo As String = "FK_AreaParametroCurriculoModulo"
            Public Shared AnoLectivoParametro As String = "AnoLectivoParametro"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region

    End Class

End Namespace
