' Maps one table of the "SubSonicProviderEnsinoBasico" provider to an ActiveRecord class. A shared
' schema describing twelve columns is built once, typed properties read and write those columns by
' name, and two shared helpers, Insert and Update, fill a fresh instance and save it. The schema
' is created on the first constructor call or the first Schema access, then registered with the
' provider so queries from CreateQuery can resolve it. Each nullable integer or date column has
' two properties: one returns 0 or 1 January 1900 in place of a database null, and a HasValue flag
' reads or sets that nullness. The typed column accessors rely on the order in which
' GetTableSchema adds the columns.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities
Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Table: V_ContagemFaltaModuloVocacional
    ''' Primary Key: PK_ContagemFaltaModuloVocacional
    ''' </summary>
    <Serializable()> Public Class ContagemFaltaModuloVocacional
        Inherits ActiveRecord(Of ContagemFaltaModuloVocacional)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Parameterless constructor for a new record. The schema is prepared first so SetDefaults
        ''' has columns to work on, then defaults are applied, and MarkNew flags the instance so a
        ''' later Save inserts rather than updates.
        ''' </summary>
        Sub New()
            SetSQLProps()
            InitSetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this never calls SetDefaults. With
        ''' useDatabaseDefaults False no defaults run at all. With True only ForceDefaults runs.
        ''' Either way the instance is marked new.
        ''' </summary>
        Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                Me.ForceDefaults()
            End If
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Single entry point for default values, shared by the parameterless constructor and the
        ''' two loading constructors.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID. Defaults are applied before the load, and
        ''' MarkNew is not called, so the instance is not flagged as new here the way the first two
        ''' constructors flag it.
        ''' </summary>
        Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by any single column. columnName must be a database column name, such as
        ''' Columns.Fk_TipoFalta, which holds "FK_TipoFalta", and not the property name.
        ''' </summary>
        Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor calls this, but GetTableSchema checks IsSchemaInitialized, so only the
        ''' first call per type builds anything.
        ''' </summary>
        Protected Overloads Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Shared entry to the schema. Static callers such as CreateQuery and the typed column
        ''' accessors can use it before any instance exists, because a missing BaseSchema triggers
        ''' the build.
        ''' </summary>
        Public Overloads Shared ReadOnly Property Schema() As SubSonic.TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Overloads Shared Sub GetTableSchema()

            ' Guard that keeps the schema from being built and registered with the provider more
            ' than once.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("V_ContagemFaltaModuloVocacional", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                ' Starts an empty column collection. The Add calls below fill it in a fixed order
                ' that the typed column accessors read by index.
                schema.Columns = New TableSchema.TableColumnCollection()
                ' Qualifies the table with the dbo schema for statements generated against it.
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkContagemFaltaModuloVocacional As New TableSchema.TableColumn(schema)
                ' Primary key: a non-null, auto-incrementing Int32. Insert never assigns it, so
                ' its value comes from the database, while Update must supply it to pick the row.
                colvarPkContagemFaltaModuloVocacional.ColumnName = "PK_ContagemFaltaModuloVocacional"
                colvarPkContagemFaltaModuloVocacional.DataType = DbType.Int32
                colvarPkContagemFaltaModuloVocacional.MaxLength = 0
                colvarPkContagemFaltaModuloVocacional.AutoIncrement = True
                colvarPkContagemFaltaModuloVocacional.IsNullable = False
                colvarPkContagemFaltaModuloVocacional.IsPrimaryKey = True
                colvarPkContagemFaltaModuloVocacional.IsForeignKey = False
                colvarPkContagemFaltaModuloVocacional.IsReadOnly = False

                schema.Columns.Add(colvarPkContagemFaltaModuloVocacional)

                ' Declared as a nullable Int32 and not flagged as a foreign key in this schema,
                ' despite the FK_ prefix on its name.
                Dim colvarFkLinhaMatriculaModulo As New TableSchema.TableColumn(schema)
                colvarFkLinhaMatriculaModulo.ColumnName = "FK_LinhaMatriculaModulo"
                colvarFkLinhaMatriculaModulo.DataType = DbType.Int32
                colvarFkLinhaMatriculaModulo.MaxLength = 0
                colvarFkLinhaMatriculaModulo.AutoIncrement = False
                colvarFkLinhaMatriculaModulo.IsNullable = True
                colvarFkLinhaMatriculaModulo.IsPrimaryKey = False
                colvarFkLinhaMatriculaModulo.IsForeignKey = False
                colvarFkLinhaMatriculaModulo.IsReadOnly = False

                schema.Columns.Add(colvarFkLinhaMatriculaModulo)

                ' Also a nullable Int32 without the foreign-key flag. A null here surfaces through
                ' Fk_TipoFalta as 0.
                Dim colvarFkTipoFalta As New TableSchema.TableColumn(schema)
                colvarFkTipoFalta.ColumnName = "FK_TipoFalta"
                colvarFkTipoFalta.DataType = DbType.Int32
                colvarFkTipoFalta.MaxLength = 0
                colvarFkTipoFalta.AutoIncrement = False
                colvarFkTipoFalta.IsNullable = True
                colvarFkTipoFalta.IsPrimaryKey = False
                colvarFkTipoFalta.IsForeignKey = False
                colvarFkTipoFalta.IsReadOnly = False

                schema.Columns.Add(colvarFkTipoFalta)

                ' Total1P, Total2P and Total3P are all nullable Int32 columns, and each gets its
                ' own HasValue property below.
                Dim colvarTotal1P As New TableSchema.TableColumn(schema)
                colvarTotal1P.ColumnName = "Total1P"
                colvarTotal1P.DataType = DbType.Int32
                colvarTotal1P.MaxLength = 0
                colvarTotal1P.AutoIncrement = False
                colvarTotal1P.IsNullable = True
                colvarTotal1P.IsPrimaryKey = False
                colvarTotal1P.IsForeignKey = False
                colvarTotal1P.IsReadOnly = False

                schema.Columns.Add(colvarTotal1P)

                Dim colvarTotal2P As New TableSchema.TableColumn(schema)
                colvarTotal2P.ColumnName = "Total2P"
                colvarTotal2P.DataType = DbType.Int32
                colvarTotal2P.MaxLength = 0
                colvarTotal2P.AutoIncrement = False
                colvarTotal2P.IsNullable = True
                colvarTotal2P.IsPrimaryKey = False
                colvarTotal2P.IsForeignKey = False
                colvarTotal2P.IsReadOnly = False

                schema.Columns.Add(colvarTotal2P)

                Dim colvarTotal3P As New TableSchema.TableColumn(schema)
                colvarTotal3P.ColumnName = "Total3P"
                colvarTotal3P.DataType = DbType.Int32
                colvarTotal3P.MaxLength = 0
                colvarTotal3P.AutoIncrement = False
                colvarTotal3P.IsNullable = True
                colvarTotal3P.IsPrimaryKey = False
                colvarTotal3P.IsForeignKey = False
                colvarTotal3P.IsReadOnly = False

                schema.Columns.Add(colvarTotal3P)

                ' The three audit dates (CreatedOn, ModifiedOn, DeletedOn) are nullable DateTime
                ' columns. Their properties return 1 January 1900 when the database holds null.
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

                ' The three audit names are nullable non-Unicode strings limited to 255
                ' characters. Their properties pass nulls through unchanged.
                Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 255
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
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False

                schema.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False

                schema.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 255
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False

                schema.Columns.Add(colvarDeletedBy)

                ' Publishing the finished schema through BaseSchema lets the Schema property stop
                ' rebuilding it and gives the index-based accessors their columns.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("V_ContagemFaltaModuloVocacional", schema)

            End If
        End Sub

        ''' <summary>
        ''' Builds a query over this table. Going through Schema guarantees the schema exists even
        ''' when no instance has been created.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"


        <XmlAttribute("Pk_ContagemFaltaModuloVocacional")> _
        Public Property Pk_ContagemFaltaModuloVocacional() As Integer
            Get
                ' Read as a plain Integer, without the null substitution used by the other numeric
                ' properties, because the column is declared non-nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_ContagemFaltaModuloVocacional)
            End Get
            Set(ByVal Value As Integer)
                SetColumnValue(Columns.Pk_ContagemFaltaModuloVocacional, Value)
            End Set
        End Property

        ''' <summary>
        ''' The XML attribute name uses the property's Fk_ spelling, while the column it reads is
        ''' "FK_LinhaMatriculaModulo".
        ''' </summary>
        <XmlAttribute("Fk_LinhaMatriculaModulo")> _
        Public Property Fk_LinhaMatriculaModulo() As Integer
            Get
                ' Read as Nullable(Of Integer) so a database null can be detected. The next line
                ' turns null into 0, so a returned 0 may mean either a stored zero or no value.
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_LinhaMatriculaModulo)
                Return If(result IsNot Nothing, result, 0)
            End Get
            Set(ByVal Value As Integer)
                SetColumnValue(Columns.Fk_LinhaMatriculaModulo, Value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML because it only reports or changes whether Fk_LinhaMatriculaModulo is
        ''' null and holds no data of its own.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_LinhaMatriculaModuloHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_LinhaMatriculaModulo) IsNot Nothing, True, False)
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read first so that setting True replaces only a null. For
                ' example, a stored 42 stays 42 while a null becomes 0.
                Dim mycolumn As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_LinhaMatriculaModulo)
                If Not value Then
                    ' Setting False clears the column to null whatever it held before.
                    SetColumnValue(Columns.Fk_LinhaMatriculaModulo, Nothing)
                ElseIf value And mycolumn Is Nothing Then
                    SetColumnValue(Columns.Fk_LinhaMatriculaModulo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_TipoFalta")> _
        Public Property Fk_TipoFalta() As Integer
            Get
                ' A null FK_TipoFalta is returned as 0. Check Fk_TipoFaltaHasValue to tell a null
                ' apart from a stored zero.
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TipoFalta)
                Return If(result IsNot Nothing, result, 0)
            End Get
            Set(ByVal Value As Integer)
                SetColumnValue(Columns.Fk_TipoFalta, Value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_TipoFaltaHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TipoFalta) IsNot Nothing, True, False)
            End Get
            Set(ByVal value As Boolean)
                ' Same pattern as the other HasValue setters: False stores null, and True stores 0
                ' only when the column is currently null.
                Dim mycolumn As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TipoFalta)
                If Not value Then
                    SetColumnValue(Columns.Fk_TipoFalta, Nothing)
                ElseIf value And mycolumn Is Nothing Then
                    SetColumnValue(Columns.Fk_TipoFalta, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Total1P")> _
        Public Property Total1P() As Integer
            Get
                ' A null total is returned as 0. If Total1P is null, Total1P returns 0 and
                ' Total1PHasValue returns False.
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Total1P)
                Return If(result IsNot Nothing, result, 0)
            End Get
            Set(ByVal Value As Integer)
                SetColumnValue(Columns.Total1P, Value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Total1PHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Total1P) IsNot Nothing, True, False)
            End Get
            Set(ByVal value As Boolean)
                ' Setting Total1PHasValue True on a null column stores 0, after which Total1P
                ' reads 0 and Total1PHasValue reads True. On a column holding 5, the value stays
                ' 5.
                Dim mycolumn As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Total1P)
                If Not value Then
                    SetColumnValue(Columns.Total1P, Nothing)
                ElseIf value And mycolumn Is Nothing Then
                    SetColumnValue(Columns.Total1P, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Total2P")> _
        Public Property Total2P() As Integer
            Get
                ' Same null-to-0 substitution as Total1P.
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Total2P)
                Return If(result IsNot Nothing, result, 0)
            End Get
            Set(ByVal Value As Integer)
                SetColumnValue(Columns.Total2P, Value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Total2PHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Total2P) IsNot Nothing, True, False)
            End Get
            Set(ByVal value As Boolean)
                ' False nulls Total2P. True fills in 0 only if it was null.
                Dim mycolumn As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Total2P)
                If Not value Then
                    SetColumnValue(Columns.Total2P, Nothing)
                ElseIf value And mycolumn Is Nothing Then
                    SetColumnValue(Columns.Total2P, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Total3P")> _
        Public Property Total3P() As Integer
            Get
                ' Same null-to-0 substitution as the other totals.
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Total3P)
                Return If(result IsNot Nothing, result, 0)
            End Get
            Set(ByVal Value As Integer)
                SetColumnValue(Columns.Total3P, Value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Total3PHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Total3P) IsNot Nothing, True, False)
            End Get
            Set(ByVal value As Boolean)
                ' False nulls Total3P. True fills in 0 only if it was null.
                Dim mycolumn As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Total3P)
                If Not value Then
                    SetColumnValue(Columns.Total3P, Nothing)
                ElseIf value And mycolumn Is Nothing Then
                    SetColumnValue(Columns.Total3P, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                ' A null date is returned as 1 January 1900, so callers cannot tell a stored
                ' 1900-01-01 from a null without CreatedOnHasValue.
                Return If(result IsNot Nothing, result, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal Value As DateTime)
                SetColumnValue(Columns.CreatedOn, Value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing, True, False)
            End Get
            Set(ByVal value As Boolean)
                ' Setting True on a null CreatedOn stores 1 January 1900. Setting it on an
                ' existing date leaves that date as it is.
                Dim mycolumn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And mycolumn Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' No substitution for strings: a database null comes back as Nothing.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.CreatedBy, Value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' A null ModifiedOn is returned as 1 January 1900.
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                Return If(result IsNot Nothing, result, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal Value As DateTime)
                SetColumnValue(Columns.ModifiedOn, Value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing, True, False)
            End Get
            Set(ByVal value As Boolean)
                ' False nulls ModifiedOn. True stores 1 January 1900 only when it was null.
                Dim mycolumn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And mycolumn Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.ModifiedBy, Value)
            End Set
        End Property

        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                ' A null DeletedOn is returned as 1 January 1900. Use DeletedOnHasValue to know
                ' whether a deletion date was actually recorded.
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                Return If(result IsNot Nothing, result, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal Value As DateTime)
                SetColumnValue(Columns.DeletedOn, Value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn) IsNot Nothing, True, False)
            End Get
            Set(ByVal value As Boolean)
                ' False nulls DeletedOn. True stores 1 January 1900 only when it was null.
                Dim mycolumn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And mycolumn Is Nothing Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy() As String
            Get
                ' Returns Nothing when the column is null.
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.DeletedBy, Value)
            End Set
        End Property

#End Region


#Region "Inserts and Updates"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_LinhaMatriculaModulo As Integer, ByVal varFk_TipoFalta As Integer, ByVal varTotal1P As Integer, ByVal varTotal2P As Integer, ByVal varTotal3P As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            ' The parameterless constructor applies defaults and marks the instance new, so the
            ' Save below inserts. The primary key is left unset for the database to assign.
            Dim item As New ContagemFaltaModuloVocacional()

            ' Every nullable column receives a value here because the parameters are non-nullable
            ' types. A row inserted through this helper therefore cannot carry a null in the
            ' integer or date columns. For example, a DeletedOn of 1900-01-01 is stored as that
            ' date, not as null.
            item.Fk_LinhaMatriculaModulo = varFk_LinhaMatriculaModulo

            item.Fk_TipoFalta = varFk_TipoFalta

            item.Total1P = varTotal1P

            item.Total2P = varTotal2P

            item.Total3P = varTotal3P

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' Chooses the name passed to Save: the web request's user when an HTTP context exists,
            ' otherwise the current thread's principal, such as in a service or a test.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_ContagemFaltaModuloVocacional As Integer, ByVal varFk_LinhaMatriculaModulo As Integer, ByVal varFk_TipoFalta As Integer, ByVal varTotal1P As Integer, ByVal varTotal2P As Integer, ByVal varTotal3P As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            ' Builds the row from the parameters alone, without loading it first, so every column
            ' of the target row is overwritten with the values passed in, audit columns included.
            Dim item As New ContagemFaltaModuloVocacional()

            ' The primary key decides which existing row the save affects.
            item.Pk_ContagemFaltaModuloVocacional = varPk_ContagemFaltaModuloVocacional

            item.Fk_LinhaMatriculaModulo = varFk_LinhaMatriculaModulo

            item.Fk_TipoFalta = varFk_TipoFalta

            item.Total1P = varTotal1P

            item.Total2P = varTotal2P

            item.Total3P = varTotal3P

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' Clears the new flag set by the parameterless constructor. Without this, Save would
            ' insert a fresh row instead of updating the one identified by the key.
            item.IsNew = False

            ' Same identity choice as Insert: the HTTP user if present, otherwise the thread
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
        ''' Index 0 is valid only because the primary key is the first column added in
        ''' GetTableSchema. Reordering those Add calls would make these accessors return the wrong
        ''' columns.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ContagemFaltaModuloVocacionalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        ''' <summary>
        ''' Index 1 matches the second Add call, FK_LinhaMatriculaModulo.
        ''' </summary>
        Public Shared ReadOnly Property Fk_LinhaMatriculaModuloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TipoFaltaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        ''' <summary>
        ''' Indexes 3 to 5 match the Add order of Total1P, Total2P and Total3P.
        ''' </summary>
        Public Shared ReadOnly Property Total1PColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Total2PColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property Total3PColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        ''' <summary>
        ''' Indexes 6 to 11 follow the audit columns in Add order: CreatedOn, CreatedBy, ModifiedOn,
        ''' ModifiedBy, DeletedOn, DeletedBy.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names used by every GetColumnValue and SetColumnValue call
        ''' above. Each string must match a ColumnName added in GetTableSchema, or the property will
        ''' not find its column.
        ''' </summary>
        Public Structure Columns

            Dim x As Integer
            ''' <summary>
            ''' The field name uses the Pk_ spelling while its value is the database's uppercase
            ''' "PK_ContagemFaltaModuloVocacional". The FK fields below follow the same pattern.
            ''' </summary>
            Public Shared Pk_ContagemFaltaModuloVocacional As String = "PK_ContagemFaltaModuloVocacional"
            Public Shared Fk_LinhaMatriculaModulo As String = "FK_LinhaMatriculaModulo"
            Public Shared Fk_TipoFalta As String = "FK_TipoFalta"
            Public Shared Total1P As String = "Total1P"
            Public Shared Total2P As String = "Total2P"
            Public Shared Total3P As String = "Total3P"
            ''' <summary>
            ''' The audit field names and their column names are identical.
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
