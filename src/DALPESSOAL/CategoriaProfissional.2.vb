' Maps rows of the dbo CategoriaProfissional table to objects on top of SubSonic's ActiveRecord
' base. Every constructor and the Schema property begin by calling SetSQLProps. That call builds
' the five-column table description once and registers it with the provider, so reads, writes,
' queries and saves all depend on that shared static schema. Typed properties get and set values
' by the names in the Columns structure. Nullable columns are exposed as a plain value plus a
' HasValue flag. Insert and Update are static helpers that fill a fresh instance and save it under
' the current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL

    ''' <summary>
    ''' An ActiveRecord class which can be used as a base class for persistent objects. The ActiveRecord
    ''' uses Reflection to query the database for information that is defined at design-time.
    ''' </summary>
    <Serializable> _
    Public Class CategoriaProfissional
        Inherits ActiveRecord(Of CategoriaProfissional)

        ''' <summary>
        ''' Creates an unsaved record. The schema must exist before SetDefaults runs, and MarkNew
        ''' makes a later Save insert a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Skips SetDefaults. When useDatabaseDefaults is True, ForceDefaults fills the columns
        ''' instead; otherwise they start unset. Either way the record is marked new.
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
        ''' Loads the existing row whose primary key equals keyID. Defaults are set first and then
        ''' overwritten by the loaded values.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row matching a single column value, for example columnName "SIGLA". The name
        ''' should be one of the Columns constants.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared so that the Schema property can call it without an instance; the actual work
        ''' happens in GetTableSchema.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema on first access, so static callers such as CreateQuery and the column
        ''' properties work before any instance exists.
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


            ' This guard keeps the schema from being built and registered more than once. Later
            ' constructions reuse the stored BaseSchema.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("CategoriaProfissional", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                ' The add sequence below fixes the column indexes 0 to 4 that the column
                ' properties at the end of the class rely on.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                Dim colvarPkCategoriaProfissional As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkCategoriaProfissional.ColumnName = "PK_CategoriaProfissional"
                colvarPkCategoriaProfissional.DataType = DbType.Int32
                colvarPkCategoriaProfissional.MaxLength = 0
                ' The database generates the key, which is why Insert never assigns
                ' Pk_CategoriaProfissional.
                colvarPkCategoriaProfissional.AutoIncrement = True
                colvarPkCategoriaProfissional.IsNullable = False
                colvarPkCategoriaProfissional.IsPrimaryKey = True
                colvarPkCategoriaProfissional.IsForeignKey = False
                colvarPkCategoriaProfissional.IsReadOnly = False
                schema.Columns.Add(colvarPkCategoriaProfissional)

                Dim colvarSigla As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarSigla.ColumnName = "SIGLA"
                colvarSigla.DataType = DbType.String
                ' SIGLA is a Unicode string of at most 5 characters, while CATEGORIA below is a
                ' non-Unicode string of up to 255.
                colvarSigla.MaxLength = 5
                colvarSigla.AutoIncrement = False
                colvarSigla.IsNullable = True
                colvarSigla.IsPrimaryKey = False
                colvarSigla.IsForeignKey = False
                colvarSigla.IsReadOnly = False
                schema.Columns.Add(colvarSigla)

                Dim colvarCategoria As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCategoria.ColumnName = "CATEGORIA"
                colvarCategoria.DataType = DbType.AnsiString
                colvarCategoria.MaxLength = 255
                colvarCategoria.AutoIncrement = False
                colvarCategoria.IsNullable = True
                colvarCategoria.IsPrimaryKey = False
                colvarCategoria.IsForeignKey = False
                colvarCategoria.IsReadOnly = False
                schema.Columns.Add(colvarCategoria)

                Dim colvarDocente As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDocente.ColumnName = "Docente"
                colvarDocente.DataType = DbType.Boolean
                colvarDocente.MaxLength = 0
                colvarDocente.AutoIncrement = False
                colvarDocente.IsNullable = True
                colvarDocente.IsPrimaryKey = False
                colvarDocente.IsForeignKey = False
                colvarDocente.IsReadOnly = False
                schema.Columns.Add(colvarDocente)

                Dim colvarCodME As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCodME.ColumnName = "CodME"
                colvarCodME.DataType = DbType.Int32
                colvarCodME.MaxLength = 0
                colvarCodME.AutoIncrement = False
                colvarCodME.IsNullable = True
                colvarCodME.IsPrimaryKey = False
                colvarCodME.IsForeignKey = False
                colvarCodME.IsReadOnly = False
                schema.Columns.Add(colvarCodME)


                ' BaseSchema is assigned before registration so that the Schema property finds it
                ' from then on. AddSchema makes the table known to the provider under the same
                ' name given above.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("CategoriaProfissional", schema)
            End If
        End Sub

        ''' <summary>
        ''' Starts a query against this table. Going through Schema ensures the schema is built
        ''' first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function


        ''' <summary>
        ''' The non-nullable key is read as a plain Integer, unlike the nullable columns below.
        ''' </summary>
        <XmlAttribute("Pk_CategoriaProfissional")> _
        Public Property Pk_CategoriaProfissional() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_CategoriaProfissional)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_CategoriaProfissional, value)
            End Set
        End Property

        <XmlAttribute("Sigla")> _
        Public Property Sigla() As String
            Get
                Return GetColumnValue(Of String)(Columns.Sigla)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Sigla, value)
            End Set
        End Property

        <XmlAttribute("Categoria")> _
        Public Property Categoria() As String
            Get
                Return GetColumnValue(Of String)(Columns.Categoria)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Categoria, value)
            End Set
        End Property

        <XmlAttribute("Docente")> _
        Public Property Docente() As Boolean
            Get
                ' A NULL Docente column reads as False, so this getter cannot tell NULL from
                ' False; DocenteHasValue tells them apart.
                Return GetColumnValue(Of Boolean?)(Columns.Docente).GetValueOrDefault(False)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Docente, value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML, so serialization carries only the value itself. Setting False clears
        ''' the column to NULL. Setting True on a NULL column stores False and leaves a present
        ''' value untouched.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DocenteHasValue() As Boolean
            Get
                Return GetColumnValue(Of Boolean?)(Columns.Docente).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim tempObj As Boolean? = GetColumnValue(Of Boolean?)(Columns.Docente)

                If value = False Then
                    ' We're trying to set this object into the Un-Initialized State
                    SetColumnValue(Columns.Docente, Nothing)
                Else
                    ' We're trying to initialize this property if it is not already initialized
                    If (value = True) And Not tempObj.HasValue Then
                        ' Example: Docente is NULL and DocenteHasValue is set True. Docente
                        ' becomes False and HasValue now reads True. If Docente already held True,
                        ' it stays True.
                        SetColumnValue(Columns.Docente, False)
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("CodME")> _
        Public Property CodME() As Integer
            Get
                ' NULL reads as 0, so a stored 0 and a missing value look alike; CodMEHasValue
                ' distinguishes them.
                Return GetColumnValue(Of Integer?)(Columns.CodME).GetValueOrDefault(0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.CodME, value)
            End Set
        End Property

        ''' <summary>
        ''' Follows the same pattern as DocenteHasValue. False writes NULL, True on a NULL column
        ''' writes 0, and True on a set column changes nothing.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CodMEHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.CodME).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim tempObj As Integer? = GetColumnValue(Of Integer?)(Columns.CodME)

                If value = False Then
                    ' We're trying to set this object into the Un-Initialized State
                    SetColumnValue(Columns.CodME, Nothing)
                Else
                    ' We're trying to initialize this property if it is not already initialized
                    If (value = True) And Not tempObj.HasValue Then
                        SetColumnValue(Columns.CodME, 0)
                    End If
                End If
            End Set
        End Property


        ''' <summary>
        ''' Builds a new record from the arguments and saves it as an insert, leaving the key to the
        ''' database. Docente and CodME always receive a value here, so this path never stores NULL
        ''' in them.
        ''' </summary>
        Public Shared Sub Insert(ByVal varSigla As String, ByVal varCategoria As String, ByVal varDocente As Boolean, ByVal varCodME As Integer)
            Dim item As New CategoriaProfissional()

            item.Sigla = varSigla

            item.Categoria = varCategoria

            item.Docente = varDocente

            item.CodME = varCodME

            ' Outside a web request there is no HttpContext, so the thread's principal supplies
            ' the user name handed to Save.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Writes the row with the given key using values taken only from the arguments, without
        ''' reading the row first. Docente and CodME receive False or 0 rather than NULL.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_CategoriaProfissional As Integer, ByVal varSigla As String, ByVal varCategoria As String, ByVal varDocente As Boolean, ByVal varCodME As Integer)
            Dim item As New CategoriaProfissional()

            item.Pk_CategoriaProfissional = varPk_CategoriaProfissional

            item.Sigla = varSigla

            item.Categoria = varCategoria

            item.Docente = varDocente

            item.CodME = varCodME

            ' Clearing IsNew makes Save issue an update against Pk_CategoriaProfissional rather
            ' than an insert.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


#Region " Columns Struct "
        ''' <summary>
        ''' These properties return columns by position, so they depend on the add order in
        ''' GetTableSchema: 0 is the key, 1 SIGLA, 2 CATEGORIA, 3 Docente and 4 CodME.
        ''' </summary>
        Public Shared ReadOnly Property Pk_CategoriaProfissionalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property SiglaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property CategoriaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DocenteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CodMEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        ''' <summary>
        ''' Holds the database column names used by every property accessor. Each name must match a
        ''' ColumnName set in GetTableSchema.
        ''' </summary>
        Public Structure Columns
            Public Shared Pk_CategoriaProfissional As String = "PK_CategoriaProfissional"
            Public Shared Sigla As String = "SIGLA"
            Public Shared Categoria As String = "CATEGORIA"
            Public Shared Docente As String = "Docente"
            Public Shared CodME As String = "CodME"
            ''' <summary>
            ''' A VB structure must declare at least one instance member, and this field provides
            ''' it; the names above are Shared.
            ''' </summary>
            Dim x As Integer
        End Structure
#End Region

    End Class

End Namespace
