' Maps the D_DRE table of the dbo schema to an active-record object and a typed list of such
' objects, on top of SubSonic. The table definition is built once in code, stored as the shared
' base schema and registered with the data provider. Every constructor, the Schema property,
' CreateQuery and the typed column accessors go through that build before touching data. Instance
' properties read and write column values by the names held in the Columns structure. The shared
' Insert and Update methods fill a fresh object from their arguments and save it under the current
' user's name, and the list class can trim itself in memory against its equality conditions.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Linq
Imports System.Linq.Expressions
Imports System.Collections.Generic
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic
Imports System.Web


Namespace LorroTix.DALSASE
    '''<Summary>
    '''Strongly-typed collection for the Dre class.
    '''</summary>
    <Serializable()> _
    Public Class DreCollection
        Inherits ActiveList(Of Dre, DreCollection)
        Public Sub New()
        End Sub


        ''' <summary>
        ''' Removes from this list, in place, every record that fails one of the where conditions
        ''' held by the base list, then returns the same list so calls can be chained. A record is
        ''' kept when it passes every Equals condition. Conditions of any other comparison never
        ''' remove anything. For example, with one where of Sigla equal to "A" and records whose
        ''' Sigla values are "A", "B" and "A", only the record with "B" is removed.
        ''' </summary>
        Public Function Filter() As DreCollection
            ' The loop walks from the last index down to zero so that removing the current record
            ' shifts only records already visited, and no unvisited record is skipped.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Dre = Me(i)
                ' The remove flag starts False for each condition, so one failed condition is
                ' enough to drop the record.
                For Each wh As Where In wheres
                    Dim remove As Boolean = False
                    ' The property is looked up by the where's ColumnName, ignoring case, so
                    ' this works only where a property has that name apart from case.
                    Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Only Comparison.Equals is handled here; any other comparison falls
                        ' through the Select and leaves the record in place.
                        Select Case wh.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares the boxed values by type as well as
                                ' value, so an Integer 5 against a Long 5 counts as different and
                                ' the record is removed. Two Nothing values count as equal.
                                If Not Object.Equals(val, wh.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' Once the record is removed, its remaining conditions need no testing, so
                        ' the inner loop ends and the outer loop moves to the next lower index.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the D_DRE table.
    ''' </summary>
    <Serializable()> _
    Public Class Dre
        Inherits ActiveRecord(Of Dre)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds a blank record. The schema is built first so that the defaults step and later
        ''' column access find the table definition in place. MarkNew flags the record so that a
        ''' later Save inserts a row instead of updating one.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()

        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one skips InitSetDefaults. When the flag is
        ''' True, the column defaults are forced in through ForceDefaults. When it is False, the
        ''' columns are left unset apart from marking the record new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            MyBase.New()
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
        ''' Fills the record from the row whose primary key equals keyID. Defaults are applied
        ''' first, so any column the load sets replaces its default.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            MyBase.New()
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Fills the record by matching the named column against the given value. Defaults are
        ''' applied before the load in the same order as the key constructor.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            MyBase.New()
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared, so it can run from constructors and from the static Schema property alike. The
        ''' build inside is guarded and happens only once.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"


        ''' <summary>
        ''' Builds the table definition lazily on first access, so static callers such as
        ''' CreateQuery and the typed column properties work before any instance exists.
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
        ''' Does nothing once the schema is initialized. Otherwise it declares the table, adds its
        ''' fifteen columns, stores the result as the base schema and registers it with the
        ''' provider.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("D_DRE", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkDre As New TableSchema.TableColumn(schema)
                ' Columns are added in a fixed order, and that order is the index used by the
                ' typed column properties further down. PK_DRE is 0, Sigla is 1, and so on up to
                ' ModifiedBy at 14, so inserting or moving a column here shifts every later index.
                colvarPkDre.ColumnName = "PK_DRE"
                colvarPkDre.DataType = DbType.Int32
                ' MaxLength is 0 for non-text types such as Int32 and DateTime, where a length
                ' does not apply.
                colvarPkDre.MaxLength = 0
                ' The key is an auto-increment primary key that cannot be null, which is why
                ' Insert never assigns Pk_Dre and lets the database supply it.
                colvarPkDre.AutoIncrement = True
                colvarPkDre.IsNullable = False
                colvarPkDre.IsPrimaryKey = True
                colvarPkDre.IsForeignKey = False
                colvarPkDre.IsReadOnly = False
                schema.Columns.Add(colvarPkDre)

                Dim colvarSigla As New TableSchema.TableColumn(schema)
                colvarSigla.ColumnName = "Sigla"
                ' AnsiString is a non-Unicode text type, and MaxLength is the limit in characters,
                ' here 20.
                colvarSigla.DataType = DbType.AnsiString
                colvarSigla.MaxLength = 20
                colvarSigla.AutoIncrement = False
                ' Every column after the key is nullable, so a row may hold Nothing in any of
                ' them.
                colvarSigla.IsNullable = True
                colvarSigla.IsPrimaryKey = False
                colvarSigla.IsForeignKey = False
                colvarSigla.IsReadOnly = False
                schema.Columns.Add(colvarSigla)

                Dim colvarNome As New TableSchema.TableColumn(schema)
                colvarNome.ColumnName = "Nome"
                colvarNome.DataType = DbType.AnsiString
                colvarNome.MaxLength = 500
                colvarNome.AutoIncrement = False
                colvarNome.IsNullable = True
                colvarNome.IsPrimaryKey = False
                colvarNome.IsForeignKey = False
                colvarNome.IsReadOnly = False
                schema.Columns.Add(colvarNome)

                Dim colvarMorada As New TableSchema.TableColumn(schema)
                colvarMorada.ColumnName = "Morada"
                colvarMorada.DataType = DbType.AnsiString
                colvarMorada.MaxLength = 500
                colvarMorada.AutoIncrement = False
                colvarMorada.IsNullable = True
                colvarMorada.IsPrimaryKey = False
                colvarMorada.IsForeignKey = False
                colvarMorada.IsReadOnly = False
                schema.Columns.Add(colvarMorada)

                Dim colvarCP1 As New TableSchema.TableColumn(schema)
                colvarCP1.ColumnName = "CP1"
                colvarCP1.DataType = DbType.AnsiString
                colvarCP1.MaxLength = 10
                colvarCP1.AutoIncrement = False
                colvarCP1.IsNullable = True
                colvarCP1.IsPrimaryKey = False
                colvarCP1.IsForeignKey = False
                colvarCP1.IsReadOnly = False
                schema.Columns.Add(colvarCP1)

                Dim colvarCP2 As New TableSchema.TableColumn(schema)
                colvarCP2.ColumnName = "CP2"
                colvarCP2.DataType = DbType.AnsiString
                colvarCP2.MaxLength = 10
                colvarCP2.AutoIncrement = False
                colvarCP2.IsNullable = True
                colvarCP2.IsPrimaryKey = False
                colvarCP2.IsForeignKey = False
                colvarCP2.IsReadOnly = False
                schema.Columns.Add(colvarCP2)

                Dim colvarLocalidade As New TableSchema.TableColumn(schema)
                colvarLocalidade.ColumnName = "Localidade"
                colvarLocalidade.DataType = DbType.AnsiString
                colvarLocalidade.MaxLength = 250
                colvarLocalidade.AutoIncrement = False
                colvarLocalidade.IsNullable = True
                colvarLocalidade.IsPrimaryKey = False
                colvarLocalidade.IsForeignKey = False
                colvarLocalidade.IsReadOnly = False
                schema.Columns.Add(colvarLocalidade)

                Dim colvarTelefone1 As New TableSchema.TableColumn(schema)
                colvarTelefone1.ColumnName = "Telefone1"
                colvarTelefone1.DataType = DbType.AnsiString
                colvarTelefone1.MaxLength = 10
                colvarTelefone1.AutoIncrement = False
                colvarTelefone1.IsNullable = True
                colvarTelefone1.IsPrimaryKey = False
                colvarTelefone1.IsForeignKey = False
                colvarTelefone1.IsReadOnly = False
                schema.Columns.Add(colvarTelefone1)

                Dim colvarTelefone2 As New TableSchema.TableColumn(schema)
                colvarTelefone2.ColumnName = "Telefone2"
                colvarTelefone2.DataType = DbType.AnsiString
                colvarTelefone2.MaxLength = 10
                colvarTelefone2.AutoIncrement = False
                colvarTelefone2.IsNullable = True
                colvarTelefone2.IsPrimaryKey = False
                colvarTelefone2.IsForeignKey = False
                colvarTelefone2.IsReadOnly = False
                schema.Columns.Add(colvarTelefone2)

                Dim colvarFax As New TableSchema.TableColumn(schema)
                colvarFax.ColumnName = "Fax"
                colvarFax.DataType = DbType.AnsiString
                colvarFax.MaxLength = 15
                colvarFax.AutoIncrement = False
                colvarFax.IsNullable = True
                colvarFax.IsPrimaryKey = False
                colvarFax.IsForeignKey = False
                colvarFax.IsReadOnly = False
                schema.Columns.Add(colvarFax)

                Dim colvarEmail As New TableSchema.TableColumn(schema)
                colvarEmail.ColumnName = "Email"
                colvarEmail.DataType = DbType.AnsiString
                colvarEmail.MaxLength = 100
                colvarEmail.AutoIncrement = False
                colvarEmail.IsNullable = True
                colvarEmail.IsPrimaryKey = False
                colvarEmail.IsForeignKey = False
                colvarEmail.IsReadOnly = False
                schema.Columns.Add(colvarEmail)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' The two DateTime columns are nullable. Their properties map a null to the date
                ' 1900-01-01 and expose the null state through a separate HasValue property.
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

                ' The base schema is assigned before registration, and the Schema property tests
                ' it for Nothing to decide whether a build is still needed.
                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("D_DRE", schema)
            End If
        End Sub

#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Goes through the Schema property rather than the base field, so the table definition is
        ''' built if this is the first use.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        ''' <summary>
        ''' Each column property carries an XmlAttribute, so XML serialization writes the value as
        ''' an attribute named after the column.
        ''' </summary>
        <XmlAttribute("Pk_Dre")> _
        Public Property Pk_Dre() As Integer
            Get
                ' Reads the value by the column name constant from the Columns structure,
                ' converted to the property's type.
                Return GetColumnValue(Of Integer)(Columns.Pk_Dre)
            End Get
            Set(ByVal value As Integer)
                ' Only the in-memory record changes. Nothing reaches the database until Save is
                ' called.
                SetColumnValue(Columns.Pk_Dre, value)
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

        <XmlAttribute("Nome")> _
        Public Property Nome() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nome)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nome, value)
            End Set
        End Property

        <XmlAttribute("Morada")> _
        Public Property Morada() As String
            Get
                Return GetColumnValue(Of String)(Columns.Morada)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Morada, value)
            End Set
        End Property

        <XmlAttribute("CP1")> _
        Public Property CP1() As String
            Get
                Return GetColumnValue(Of String)(Columns.CP1)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CP1, value)
            End Set
        End Property

        <XmlAttribute("CP2")> _
        Public Property CP2() As String
            Get
                Return GetColumnValue(Of String)(Columns.CP2)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CP2, value)
            End Set
        End Property

        <XmlAttribute("Localidade")> _
        Public Property Localidade() As String
            Get
                Return GetColumnValue(Of String)(Columns.Localidade)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Localidade, value)
            End Set
        End Property

        <XmlAttribute("Telefone1")> _
        Public Property Telefone1() As String
            Get
                Return GetColumnValue(Of String)(Columns.Telefone1)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Telefone1, value)
            End Set
        End Property

        <XmlAttribute("Telefone2")> _
        Public Property Telefone2() As String
            Get
                Return GetColumnValue(Of String)(Columns.Telefone2)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Telefone2, value)
            End Set
        End Property

        <XmlAttribute("Fax")> _
        Public Property Fax() As String
            Get
                Return GetColumnValue(Of String)(Columns.Fax)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Fax, value)
            End Set
        End Property

        <XmlAttribute("Email")> _
        Public Property Email() As String
            Get
                Return GetColumnValue(Of String)(Columns.Email)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Email, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' A null column reads back as 1900-01-01, so this getter cannot tell a stored
                ' 1900-01-01 from a null. CreatedOnHasValue is the way to distinguish them.
                Dim ret = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                Return If(ret.HasValue, ret.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Excluded from XML so that serialization carries only the date attribute itself.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim current = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                ' False clears the column to Nothing. True on a null column writes the 1900-01-01
                ' placeholder. True on a column that already holds a date leaves that date
                ' unchanged.
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not current.HasValue Then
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
                ' Same null-to-1900-01-01 mapping as CreatedOn. Check ModifiedOnHasValue to know
                ' whether a date is really stored.
                Dim ret = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                Return If(ret.HasValue, ret.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' Follows the same three cases as CreatedOnHasValue: False clears, True on a null
                ' writes 1900-01-01, and True on an existing date changes nothing.
                Dim current = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not current.HasValue Then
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

#End Region


#Region "Inovar Interface (Insert and Update Methods)"

        ''' <summary>
        ''' Creates and saves a new row from the arguments. The key is left for the database to
        ''' assign. The date parameters are non-nullable Date values, so this method always stores a
        ''' date in both date columns and cannot store a null there.
        ''' </summary>
        Public Shared Sub Insert( _
ByVal varSigla As String, _
ByVal varNome As String, _
ByVal varMorada As String, _
ByVal varCP1 As String, _
ByVal varCP2 As String, _
ByVal varLocalidade As String, _
ByVal varTelefone1 As String, _
ByVal varTelefone2 As String, _
ByVal varFax As String, _
ByVal varEmail As String, _
ByVal varCreatedOn As Date, _
ByVal varCreatedBy As String, _
ByVal varModifiedOn As Date, _
ByVal varModifiedBy As String)
            ' The parameterless constructor applies defaults and marks the record new, so Save
            ' performs an insert.
            Dim item As New Dre()

            item.Sigla = varSigla

            item.Nome = varNome

            item.Morada = varMorada

            item.CP1 = varCP1

            item.CP2 = varCP2

            item.Localidade = varLocalidade

            item.Telefone1 = varTelefone1

            item.Telefone2 = varTelefone2

            item.Fax = varFax

            item.Email = varEmail

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The name passed to Save is the web request's user when an HTTP context exists, such
            ' as inside a web request. Otherwise it is the name of the current thread's principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites an existing row identified by varPk_Dre. The record is not loaded first, so
        ''' every column is written from the arguments, and a value left out by the caller is not
        ''' preserved from the stored row.
        ''' </summary>
        Public Shared Sub Update( _
ByVal varPk_Dre As Integer, _
ByVal varSigla As String, _
ByVal varNome As String, _
ByVal varMorada As String, _
ByVal varCP1 As String, _
ByVal varCP2 As String, _
ByVal varLocalidade As String, _
ByVal varTelefone1 As String, _
ByVal varTelefone2 As String, _
ByVal varFax As String, _
ByVal varEmail As String, _
ByVal varCreatedOn As Date, _
ByVal varCreatedBy As String, _
ByVal varModifiedOn As Date, _
ByVal varModifiedBy As String)
            ' A fresh record is built instead of a loaded one, which is why the key must be
            ' assigned explicitly below.
            Dim item As New Dre()

            item.Pk_Dre = varPk_Dre

            item.Sigla = varSigla

            item.Nome = varNome

            item.Morada = varMorada

            item.CP1 = varCP1

            item.CP2 = varCP2

            item.Localidade = varLocalidade

            item.Telefone1 = varTelefone1

            item.Telefone2 = varTelefone2

            item.Fax = varFax

            item.Email = varEmail

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Clearing IsNew, which the constructor had set through MarkNew, makes Save treat the
            ' record as an update of the keyed row instead of an insert.
            item.IsNew = False

            ' The user name passed to Save is chosen the same way as in Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Each typed column property returns the column at the position where it was added in
        ''' GetTableSchema, starting with the key at index 0.
        ''' </summary>
        Public Shared ReadOnly Property Pk_DreColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property SiglaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property MoradaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CP1Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property CP2Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property LocalidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property Telefone1Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property Telefone2Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property FaxColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property EmailColumn() As TableSchema.TableColumn
            Get
                ' For example, Email was the eleventh column added, so it sits at index 10.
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
                ' ModifiedBy was added last, so index 14 is the highest valid position in the
                ' fifteen-column list.
                Return Schema.Columns(14)
            End Get
        End Property

#End Region

        ''' <summary>
        ''' Holds the column names used as keys by the property getters and setters. Each value must
        ''' match the ColumnName given in GetTableSchema.
        ''' </summary>
        Public Structure Columns

            Public x As Int32


            ''' <summary>
            ''' The name here is upper case while the property is Pk_Dre. Filter still finds the
            ''' property for a where on "PK_DRE" because its reflection lookup ignores case.
            ''' </summary>
            Public Shared Pk_Dre As String = "PK_DRE"

            Public Shared Sigla As String = "Sigla"

            Public Shared Nome As String = "Nome"

            Public Shared Morada As String = "Morada"

            Public Shared CP1 As String = "CP1"

            Public Shared CP2 As String = "CP2"

            Public Shared Localidade As String = "Localidade"

            Public Shared Telefone1 As String = "Telefone1"

            Public Shared Telefone2 As String = "Telefone2"

            Public Shared Fax As String = "Fax"

            Public Shared Email As String = "Email"

            Public Shared CreatedOn As String = "CreatedOn"

            Public Shared CreatedBy As String = "CreatedBy"

            Public Shared ModifiedOn As String = "ModifiedOn"

            Public Shared ModifiedBy As String = "ModifiedBy"

        End Structure

    End Class
End Namespace
