' Maps one row of the dbo table Pessoal_DocHabilitacao, reached through the
' SubSonicProviderImagens data provider, onto a SubSonic ActiveRecord object. A shared schema
' describing the ten columns is built on first use and registered with the provider. Every
' constructor and the Schema property pass through that schema before any load or query. Instance
' properties read and write column values through the base class, using the names held in the
' Columns structure. Nullable columns pair a non-nullable getter with a HasValue flag, and shared
' Insert and Update helpers fill a fresh object from arguments and save it under the current
' identity name.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS
''' <summary>
''' Marked Serializable; the XmlAttribute and XmlIgnore markers on the properties decide which
''' members appear when the object is XML-serialized.
''' </summary>
<Serializable()> _
Public Class Pessoal_DocHabilitacao
        Inherits ActiveRecord(Of Pessoal_DocHabilitacao)
#Region "Default Settings"
    ''' <summary>
    ''' Builds a blank record for insertion. The schema is ensured first so the column list exists
    ''' before defaults are applied. MarkNew then flags the object so a later Save inserts rather
    ''' than updates.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    ''' <summary>
    ''' Alternative to the parameterless constructor. Defaults are applied only when
    ''' useDatabaseDefaults is True, and then through ForceDefaults instead of SetDefaults. With
    ''' False the record starts without any defaults step but is still marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Private wrapper so the parameterless constructor and both loading constructors share one
    ''' defaults step.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose PK_PessoalDocHabilitacao equals keyID, after the schema and defaults are
    ''' in place.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any column. For example, passing Columns.NomeFicheiro with a file name looks the
    ''' record up by that name. Use names from the Columns structure so they match the schema
    ''' spelling.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub


    ''' <summary>
    ''' Shared entry point used by every constructor and by Schema; it delegates to GetTableSchema,
    ''' which builds the table only once.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Starts a SubSonic Query bound to this table. Reading Schema here ensures the schema exists
    ''' even if no instance was ever created.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Lazy initialisation: the first shared access builds and registers the schema, and
            ' later calls return the cached BaseSchema.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property


    Private Shared Sub GetTableSchema()
        ' The guard keeps the schema from being built and registered again each time a constructor
        ' runs.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("Pessoal_DocHabilitacao", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
            ' The order of the Add calls below defines the indexes 0 to 9 used by the typed column
            ' properties. Inserting a column in the middle would shift every later index.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkPessoalDocHabilitacao As New TableSchema.TableColumn(schema)
            colvarPkPessoalDocHabilitacao.ColumnName = "PK_PessoalDocHabilitacao"
            colvarPkPessoalDocHabilitacao.DataType = DbType.Int32
            colvarPkPessoalDocHabilitacao.MaxLength = 0
            ' Identity key assigned by the database on insert, which is why Insert never sets
            ' Pk_PessoalDocHabilitacao.
            colvarPkPessoalDocHabilitacao.AutoIncrement = True
            colvarPkPessoalDocHabilitacao.IsNullable = False
            colvarPkPessoalDocHabilitacao.IsPrimaryKey = True
            colvarPkPessoalDocHabilitacao.IsForeignKey = False
            colvarPkPessoalDocHabilitacao.IsReadOnly = False
            schema.Columns.Add(colvarPkPessoalDocHabilitacao)

            Dim colvarFkPessoalHabilitacao As New TableSchema.TableColumn(schema)
            colvarFkPessoalHabilitacao.ColumnName = "FK_PessoalHabilitacao"
            colvarFkPessoalHabilitacao.DataType = DbType.Int32
            colvarFkPessoalHabilitacao.MaxLength = 0
            colvarFkPessoalHabilitacao.AutoIncrement = False
            ' Nullable link column, declared without the foreign-key flag; its null state is
            ' exposed through Fk_PessoalHabilitacaoHasValue.
            colvarFkPessoalHabilitacao.IsNullable = True
            colvarFkPessoalHabilitacao.IsPrimaryKey = False
            colvarFkPessoalHabilitacao.IsForeignKey = False
            colvarFkPessoalHabilitacao.IsReadOnly = False
            schema.Columns.Add(colvarFkPessoalHabilitacao)

            Dim colvarNomeFicheiro As New TableSchema.TableColumn(schema)
            colvarNomeFicheiro.ColumnName = "NomeFicheiro"
            ' Non-Unicode text; the schema allows at most 100 characters for the file name.
            colvarNomeFicheiro.DataType = DbType.AnsiString
            colvarNomeFicheiro.MaxLength = 100
            colvarNomeFicheiro.AutoIncrement = False
            colvarNomeFicheiro.IsNullable = True
            colvarNomeFicheiro.IsPrimaryKey = False
            colvarNomeFicheiro.IsForeignKey = False
            colvarNomeFicheiro.IsReadOnly = False
            schema.Columns.Add(colvarNomeFicheiro)

            Dim colvarFicheiro As New TableSchema.TableColumn(schema)
            colvarFicheiro.ColumnName = "Ficheiro"
            colvarFicheiro.DataType = DbType.Binary
            ' Integer.MaxValue declares the file content as an unbounded binary column, handled in
            ' memory as one byte array.
            colvarFicheiro.MaxLength = Integer.MaxValue
            colvarFicheiro.AutoIncrement = False
            colvarFicheiro.IsNullable = True
            colvarFicheiro.IsPrimaryKey = False
            colvarFicheiro.IsForeignKey = False
            colvarFicheiro.IsReadOnly = False
            schema.Columns.Add(colvarFicheiro)

            ' This and the next five columns form three audit pairs, each a nullable timestamp and
            ' a 250-character name, for creation, modification and deletion.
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
            colvarCreatedBy.MaxLength = 250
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
            colvarModifiedBy.MaxLength = 250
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
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schema.Columns.Add(colvarDeletedBy)

            ' BaseSchema is assigned before registration, so from here on the Schema property
            ' returns the finished table.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderImagens").AddSchema("Pessoal_DocHabilitacao", schema)
        End If
    End Sub
#End Region

#Region "Props"
    ''' <summary>
    ''' Primary key. Update sets it to choose the row to overwrite, while Insert leaves it to the
    ''' identity column.
    ''' </summary>
    <XmlAttribute("Pk_PessoalDocHabilitacao")> _
    Public Property Pk_PessoalDocHabilitacao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_PessoalDocHabilitacao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_PessoalDocHabilitacao, value)
        End Set
    End Property

    <XmlAttribute("Fk_PessoalHabilitacao")> _
    Public Property Fk_PessoalHabilitacao() As Integer
        Get
            ' A NULL column returns 0 here, so 0 can mean either no link or a real key of 0. Check
            ' Fk_PessoalHabilitacaoHasValue to tell them apart.
            Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_PessoalHabilitacao)
            If temp.HasValue = False Then
                Return CType(Nothing, Integer)
            Else
                Return temp.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_PessoalHabilitacao, value)
        End Set
    End Property

    ''' <summary>
    ''' Reports whether the link column is non-NULL, and lets callers clear or initialise it without
    ''' touching the getter.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_PessoalHabilitacaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_PessoalHabilitacao).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_PessoalHabilitacao)
            ' False writes NULL, and True on a NULL column writes 0. True on a column that already
            ' has a value leaves it untouched. Example: on a NULL column, setting True makes the
            ' getter return 0 and this property return True.
            If Not value Then
                SetColumnValue(Columns.Fk_PessoalHabilitacao, Nothing)
            ElseIf value And Not temp.HasValue Then
                SetColumnValue(Columns.Fk_PessoalHabilitacao, CType(Nothing, Integer))
            End If
        End Set
    End Property

    <XmlAttribute("NomeFicheiro")> _
    Public Property NomeFicheiro() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeFicheiro)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeFicheiro, value)
        End Set
    End Property

    ''' <summary>
    ''' Whole file content as a byte array, read and written in one piece.
    ''' </summary>
    <XmlAttribute("Ficheiro")> _
    Public Property Ficheiro() As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.Ficheiro)
        End Get
        Set(ByVal value As Byte())
            SetColumnValue(Columns.Ficheiro, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' NULL becomes 1900-01-01 instead of raising an error. A record with no creation time
            ' reports 1900-01-01 while CreatedOnHasValue is False.
            Dim temp As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If Not temp.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return temp.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim temp As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
            ' False stores NULL. True on a NULL column stores 1900-01-01, which matches what the
            ' getter already reports for NULL, so reads do not change.
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not temp.HasValue Then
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
            ' Same NULL-to-1900-01-01 rule as CreatedOn. Date comparisons should exclude that
            ' value or consult ModifiedOnHasValue.
            Dim temp As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If Not temp.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return temp.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim temp As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            ' Same three cases as CreatedOnHasValue: False clears, True fills only a NULL column,
            ' and a present value is kept.
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not temp.HasValue Then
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

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            ' A NULL here reads as 1900-01-01; DeletedOnHasValue is the test for whether a
            ' deletion time was recorded.
            Dim temp As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
            If Not temp.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return temp.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Date?)(Columns.DeletedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim temp As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
            ' False clears the deletion time, and True on a NULL column records 1900-01-01 so the
            ' column becomes non-NULL.
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not temp.HasValue Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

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


#Region "Methods"

    ''' <summary>
    ''' Every DateTime and link argument is non-nullable and each is assigned, so a row written here
    ''' never has NULL dates or a NULL link. Passing 1900-01-01 gives a date that reads back the
    ''' same as NULL would. The key is left to the identity column.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_PessoalHabilitacao As Integer, ByVal varNomeFicheiro As String, ByVal varFicheiro() As Byte, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As New Pessoal_DocHabilitacao()

        item.Fk_PessoalHabilitacao = varFk_PessoalHabilitacao
        item.NomeFicheiro = varNomeFicheiro
        item.Ficheiro = varFicheiro
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy


        ' Save receives the web user's name inside a request and the thread principal's name
        ' elsewhere, such as a background job, so the helper works in both hosts.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    ''' <summary>
    ''' Builds a detached object instead of loading the row, so every column, including the file
    ''' bytes, is overwritten with the arguments. Values a caller does not pass cannot be preserved.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_PessoalDocHabilitacao As Integer, ByVal varFk_PessoalHabilitacao As Integer, ByVal varNomeFicheiro As String, ByVal varFicheiro() As Byte, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As New Pessoal_DocHabilitacao()

        item.Pk_PessoalDocHabilitacao = varPk_PessoalDocHabilitacao
        item.Fk_PessoalHabilitacao = varFk_PessoalHabilitacao
        item.NomeFicheiro = varNomeFicheiro
        item.Ficheiro = varFicheiro
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' Clearing IsNew makes Save update the row keyed by varPk_PessoalDocHabilitacao. Without
        ' it, MarkNew from the constructor would make Save insert a second row.
        item.IsNew = False

        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region


#Region "Typed Columns"

    ''' <summary>
    ''' Index 0 relies on the Add order in GetTableSchema. Schema is read first, so these properties
    ''' work before any instance exists.
    ''' </summary>
    Public Shared ReadOnly Property Pk_PessoalDocHabilitacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PessoalHabilitacaoColumn() As TableSchema.TableColumn
        Get
            ' Index 1 is the nullable link column, the second one added to the schema.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property NomeFicheiroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property FicheiroColumn() As TableSchema.TableColumn
        Get
            ' Index 3, the binary file content column.
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Indexes 4 to 9 follow the audit columns in the order they were added.
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' Last of the ten columns, index 9.
            Return Schema.Columns(9)
        End Get
    End Property

#End Region


#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names as shared strings, so property code and callers use the
    ''' exact spelling the schema registered. For example, the key is PK_PessoalDocHabilitacao with
    ''' upper-case PK, unlike the property name.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A VB structure must declare at least one instance member; this field meets that rule and
        ''' is not read anywhere in this class.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' These are shared fields rather than constants and can be reassigned at run time; they
        ''' must stay equal to the ColumnName values set in GetTableSchema.
        ''' </summary>
        Public Shared Pk_PessoalDocHabilitacao As String = "PK_PessoalDocHabilitacao"
        Public Shared Fk_PessoalHabilitacao As String = "FK_PessoalHabilitacao"
        Public Shared NomeFicheiro As String = "NomeFicheiro"
        Public Shared Ficheiro As String = "Ficheiro"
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
