' Maps rows of the dbo.B_RestricoesTurmaBloco table through the SubSonicProviderEnsinoBasico
' provider as SubSonic ActiveRecord objects. Every constructor and the shared Schema property
' first call SetSQLProps, which builds the column schema once, stores it in BaseSchema and
' registers it with the provider. Instance properties read and write column values through
' GetColumnValue and SetColumnValue, keyed by the name strings in the Columns structure. Nullable
' Integer and DateTime columns come out as plain values with fallbacks, and each has a companion
' HasValue property to tell a real value from a database null. The shared Insert and Update
' methods fill a fresh instance and save it under the current user's name.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO


    ''' <summary>
    ''' This is an ActiveRecord class which wraps the B_RestricoesTurmaBloco table.
    ''' </summary>
    <Serializable()> _
    Public Class RestricoesTurmaBloco
        Inherits ActiveRecord(Of RestricoesTurmaBloco)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds the schema, applies SetDefaults and marks the record new, so a later Save is an
        ''' insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub


        ''' <summary>
        ''' With True, ForceDefaults is used instead of SetDefaults; with False no defaults are
        ''' applied at all. Either way the record is marked new.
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
        ''' Defaults are applied first and the load by primary key runs after, so any values read
        ''' from the row replace them.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Same as the key constructor, but the row is found by an arbitrary column name and value.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region "Schema and Query Accessor  "

        ''' <summary>
        ''' Called ahead of any column access by every constructor and by the Schema getter, so the
        ''' shared schema exists before an instance or query uses it.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub


        ''' <summary>
        ''' Builds the schema on first access, so shared helpers such as CreateQuery and the typed
        ''' column properties work before any instance has been constructed.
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
        ''' The IsSchemaInitialized check keeps repeated construction from rebuilding the schema or
        ''' registering it again. The order in which columns are added fixes their indexes 0 to 6,
        ''' which the typed column properties rely on.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("B_RestricoesTurmaBloco", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns
                Dim colvarPkRestricoesTurmaBloco As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' The only primary key, the only auto-increment column and the only non-nullable
                ' column in the table.
                colvarPkRestricoesTurmaBloco.ColumnName = "PK_RestricoesTurmaBloco"
                colvarPkRestricoesTurmaBloco.DataType = DbType.Int32
                colvarPkRestricoesTurmaBloco.MaxLength = 0
                colvarPkRestricoesTurmaBloco.AutoIncrement = True
                colvarPkRestricoesTurmaBloco.IsNullable = False
                colvarPkRestricoesTurmaBloco.IsPrimaryKey = True
                colvarPkRestricoesTurmaBloco.IsForeignKey = False
                colvarPkRestricoesTurmaBloco.IsReadOnly = False
                schema.Columns.Add(colvarPkRestricoesTurmaBloco)

                ' FK_Turma and FK_Bloco are nullable integers with IsForeignKey False, so the
                ' schema records no relation to another table.
                Dim colvarFkTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkTurma.ColumnName = "FK_Turma"
                colvarFkTurma.DataType = DbType.Int32
                colvarFkTurma.MaxLength = 0
                colvarFkTurma.AutoIncrement = False
                colvarFkTurma.IsNullable = True
                colvarFkTurma.IsPrimaryKey = False
                colvarFkTurma.IsForeignKey = False
                colvarFkTurma.IsReadOnly = False
                schema.Columns.Add(colvarFkTurma)

                Dim colvarFkBloco As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkBloco.ColumnName = "FK_Bloco"
                colvarFkBloco.DataType = DbType.Int32
                colvarFkBloco.MaxLength = 0
                colvarFkBloco.AutoIncrement = False
                colvarFkBloco.IsNullable = True
                colvarFkBloco.IsPrimaryKey = False
                colvarFkBloco.IsForeignKey = False
                colvarFkBloco.IsReadOnly = False
                schema.Columns.Add(colvarFkBloco)

                ' All four audit columns are nullable. The two name columns are AnsiString limited
                ' to 50 characters.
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
                colvarCreatedBy.MaxLength = 50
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
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                ' BaseSchema is set before registration, so the Schema getter returns this object
                ' from here on.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("B_RestricoesTurmaBloco", schema)
            End If
        End Sub

#End Region

#Region "Query Accessor"

        ''' <summary>
        ''' Going through Schema builds the schema first if it does not exist yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("Pk_RestricoesTurmaBloco")>
        Public Property Pk_RestricoesTurmaBloco() As Integer
            Get
                ' The key column is non-nullable, so it is read straight as Integer with no
                ' fallback.
                Return GetColumnValue(Of Integer)(Columns.Pk_RestricoesTurmaBloco)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_RestricoesTurmaBloco, value)
            End Set
        End Property

        <XmlAttribute("Fk_Turma")>
        Public Property Fk_Turma() As Integer
            Get
                ' A database null reads as 0, which cannot be told apart from a stored 0. Example:
                ' with FK_Turma null, Fk_Turma returns 0 and Fk_TurmaHasValue returns False.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Turma)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(value As Integer)
                ' The setter always stores a number and never null. To store null, set
                ' Fk_TurmaHasValue to False.
                SetColumnValue(Columns.Fk_Turma, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property Fk_TurmaHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_Turma).HasValue
            End Get
            Set(value As Boolean)
                ' False writes null. True writes 0 only when the column is currently null and
                ' leaves an existing value alone. Example: null becomes 0, while 7 stays 7.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Turma)
                If Not value Then
                    SetColumnValue(Columns.Fk_Turma, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.Fk_Turma, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Bloco")>
        Public Property Fk_Bloco() As Integer
            Get
                ' Same null-to-0 rule as Fk_Turma. Use Fk_BlocoHasValue to detect null.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Bloco)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Bloco, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property Fk_BlocoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_Bloco).HasValue
            End Get
            Set(value As Boolean)
                ' Same rule as Fk_TurmaHasValue: False clears to null, and True fills a null with
                ' 0 without touching an existing value.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Bloco)
                If Not value Then
                    SetColumnValue(Columns.Fk_Bloco, Nothing)
                ElseIf value And Not result.HasValue Then
                    SetColumnValue(Columns.Fk_Bloco, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")>
        Public Property CreatedOn() As DateTime
            Get
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                ' A database null reads as 1 January 1900 rather than raising an error. Use
                ' CreatedOnHasValue to tell that fallback from a stored date.
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
            End Get
            Set(value As Boolean)
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not result.HasValue Then
                    ' Filling a null with 1 January 1900 matches the getter's fallback, so
                    ' CreatedOn reads the same before and after while CreatedOnHasValue turns
                    ' True.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")>
        Public Property CreatedBy() As String
            Get
                ' String can hold Nothing, so there is no HasValue companion. The getter returns
                ' whatever GetColumnValue yields.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")>
        Public Property ModifiedOn() As DateTime
            Get
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                ' Same 1900-01-01 fallback as CreatedOn. Use ModifiedOnHasValue to tell it from a
                ' stored date.
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
            End Get
            Set(value As Boolean)
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not result.HasValue Then
                    ' Same behaviour as CreatedOnHasValue, applied to ModifiedOn.
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")>
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region

#Region "ActiveRecord Methods"

        ''' <summary>
        ''' The default constructor marks the item new, so Save inserts and the key is left to the
        ''' database. The Integer and DateTime setters always store a value, so this path never
        ''' writes those columns as null.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Turma As Integer, ByVal varFk_Bloco As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New RestricoesTurmaBloco()

            item.Fk_Turma = varFk_Turma
            item.Fk_Bloco = varFk_Bloco
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' Inside a web request the name comes from the HTTP context user, otherwise from the
            ' thread principal. It is passed to Save as the acting user.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Every column is overwritten from the arguments, CreatedOn and CreatedBy included, so
        ''' callers must pass the existing values to keep them.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_RestricoesTurmaBloco As Integer, ByVal varFk_Turma As Integer, ByVal varFk_Bloco As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New RestricoesTurmaBloco()

            item.Pk_RestricoesTurmaBloco = varPk_RestricoesTurmaBloco
            item.Fk_Turma = varFk_Turma
            item.Fk_Bloco = varFk_Bloco
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' Without this, the constructor's MarkNew would make Save insert a new row instead of
            ' updating the row with the given key.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Columns(0) to Columns(6) follow the order of Columns.Add in GetTableSchema. For example,
        ''' index 1 is FK_Turma because it is added second, so reordering those calls changes what
        ''' each property returns.
        ''' </summary>
        Public Shared ReadOnly Property Pk_RestricoesTurmaBlocoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_BlocoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Holds the database column names used as keys by GetColumnValue and SetColumnValue. The
        ''' values keep the schema's PK_ and FK_ spelling, while the member names use Pk_ and Fk_.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic Structure needs at least one instance member, and this field is the
            ''' only one.
            ''' </summary>
            Dim x As Integer

            Public Shared Pk_RestricoesTurmaBloco As String = "PK_RestricoesTurmaBloco"
            Public Shared Fk_Turma As String = "FK_Turma"
            Public Shared Fk_Bloco As String = "FK_Bloco"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region

    End Class

End Namespace
