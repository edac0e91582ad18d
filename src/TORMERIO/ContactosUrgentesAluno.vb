' Maps the dbo.I_ContactosUrgentesAluno table to a SubSonic active record and a filterable
' collection of those records. The table schema is built once, on first use, and registered with
' the SubSonicProviderIdentificacao provider. Every constructor, the Schema property and the
' index-based column accessors go through that schema, and the accessors depend on the order in
' which columns are added. Typed properties read and write column values, turning nulls into 0 or
' 1 January 1900, with HasValue companions that show whether the column is really null. Static
' Insert and Update fill a record from arguments and save it under the current web or thread user
' name, while the collection's Filter prunes loaded items in memory against its Equals conditions.
Imports SubSonic
Imports System.Collections.Generic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

''' <summary>
''' The collection gets its loading and its list of conditions from ActiveList; Filter applies those
''' conditions again to items already held in memory.
''' </summary>
<Serializable()> Public Class ContactosUrgentesAlunoCollection
    Inherits ActiveList(Of ContactosUrgentesAluno, ContactosUrgentesAlunoCollection)

    ''' <summary>
    ''' Keeps an item only if it matches every Equals condition, and returns this same instance, so
    ''' the list is changed in place rather than copied. With conditions Fk_Aluno = 7 and Contacto =
    ''' "x", an item with Fk_Aluno 7 and Contacto "y" passes the first test, fails the second and is
    ''' removed.
    ''' </summary>
    Public Function Filter() As ContactosUrgentesAlunoCollection
        ' Walks from the last index down, so removing the current item shifts only items already
        ' checked; a forward loop would skip the item after each removal.
        For i As Integer = Count - 1 To 0 Step -1
            Dim item As ContactosUrgentesAluno = Me(i)
            For Each test As Where In Me.wheres

                Dim removeItem As Boolean = False
                ' The property is looked up by the condition's ColumnName, ignoring case.
                ' The name has to be spelt as the record property apart from case, e.g. Fk_Aluno,
                ' so the database column FK_Aluno also matches.
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(test.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

                ' A property without a getter leaves removeItem False, so that condition keeps the
                ' item.
                If pi.CanRead Then

                    Dim val As Object = pi.GetValue(item, Nothing)

                    ' Only Equals is tested; any other comparison leaves removeItem False and
                    ' never removes an item.
                    Select Case test.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares boxed values by type as well as value:
                            ' Fk_Aluno boxes an Integer, so a condition value of 7 held as a Long
                            ' does not equal 7 and the item is removed. A null FK_Aluno reads as 0
                            ' through its property, so a condition value of 0 keeps rows whose
                            ' FK_Aluno is null.
                            If Not Object.Equals(val, test.ParameterValue) Then
                                removeItem = True
                            End If
                    End Select

                End If

                If removeItem Then
                    Me.Remove(item)
                    ' Stops checking further conditions once the item is gone, so it is removed
                    ' only once.
                    Exit For
                End If
            Next
        Next

        Return Me
    End Function

End Class

<Serializable()> Partial Public Class ContactosUrgentesAluno
    Inherits ActiveRecord(Of ContactosUrgentesAluno)
    ''' <summary>
    ''' Builds a blank record for insertion: schema first, then SetDefaults, then MarkNew, so that a
    ''' later Save inserts a row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Works like the parameterless constructor but applies ForceDefaults only when asked; with
    ''' False, no defaults are set before MarkNew.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then ForceDefaults()
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key equals keyID, after the schema and defaults are set; this
    ''' constructor does not call MarkNew.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by matching the given column name to the given value, after the same schema and
    ''' default setup.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, so the table schema exists before defaults are set or a
    ''' row is loaded.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#Region "Schema"
    ''' <summary>
    ''' Builds the schema on first access, so static callers such as CreateQuery and the column
    ''' accessors can use it before any record is created.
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
        ' Runs the construction only while IsSchemaInitialized is false, so repeated calls leave
        ' the first schema in place.
        If Not IsSchemaInitialized Then
            ' The table is bound to the provider named SubSonicProviderIdentificacao, and the
            ' registration below uses the same name; both must agree.
            Dim tblSchema As TableSchema.Table = New TableSchema.Table("I_ContactosUrgentesAluno", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            ' columns
            Dim colvarPKContactosUrgentesAluno As New TableSchema.TableColumn(tblSchema)
            colvarPKContactosUrgentesAluno.ColumnName = "PK_ContactosUrgentesAluno"
            colvarPKContactosUrgentesAluno.DataType = DbType.Int32
            colvarPKContactosUrgentesAluno.MaxLength = 0
            ' The database generates the key, so Insert never sets it and Update must supply it.
            colvarPKContactosUrgentesAluno.AutoIncrement = True
            colvarPKContactosUrgentesAluno.IsNullable = False
            colvarPKContactosUrgentesAluno.IsPrimaryKey = True
            colvarPKContactosUrgentesAluno.IsForeignKey = False
            colvarPKContactosUrgentesAluno.IsReadOnly = False

            tblSchema.Columns.Add(colvarPKContactosUrgentesAluno)

            Dim colvarFKAluno As New TableSchema.TableColumn(tblSchema)
            colvarFKAluno.ColumnName = "FK_Aluno"
            colvarFKAluno.DataType = DbType.Int32
            colvarFKAluno.MaxLength = 0
            colvarFKAluno.AutoIncrement = False
            ' Every column after the key is nullable; the typed properties map these nulls to 0 or
            ' to 1 January 1900.
            colvarFKAluno.IsNullable = True
            colvarFKAluno.IsPrimaryKey = False
            colvarFKAluno.IsForeignKey = False
            colvarFKAluno.IsReadOnly = False

            tblSchema.Columns.Add(colvarFKAluno)

            Dim colvarFKParentesco As New TableSchema.TableColumn(tblSchema)
            colvarFKParentesco.ColumnName = "FK_Parentesco"
            colvarFKParentesco.DataType = DbType.Int32
            colvarFKParentesco.MaxLength = 0
            colvarFKParentesco.AutoIncrement = False
            colvarFKParentesco.IsNullable = True
            colvarFKParentesco.IsPrimaryKey = False
            colvarFKParentesco.IsForeignKey = False
            colvarFKParentesco.IsReadOnly = False

            tblSchema.Columns.Add(colvarFKParentesco)

            Dim colvarNomeContacto As New TableSchema.TableColumn(tblSchema)
            colvarNomeContacto.ColumnName = "NomeContacto"
            colvarNomeContacto.DataType = DbType.AnsiString
            ' MaxLength is set only for the string columns (255 here, 50 for Contacto, 250 for the
            ' user name columns); the integer and date columns use 0.
            colvarNomeContacto.MaxLength = 255
            colvarNomeContacto.AutoIncrement = False
            colvarNomeContacto.IsNullable = True
            colvarNomeContacto.IsPrimaryKey = False
            colvarNomeContacto.IsForeignKey = False
            colvarNomeContacto.IsReadOnly = False

            tblSchema.Columns.Add(colvarNomeContacto)

            Dim colvarContacto As New TableSchema.TableColumn(tblSchema)
            colvarContacto.ColumnName = "Contacto"
            colvarContacto.DataType = DbType.AnsiString
            colvarContacto.MaxLength = 50
            colvarContacto.AutoIncrement = False
            colvarContacto.IsNullable = True
            colvarContacto.IsPrimaryKey = False
            colvarContacto.IsForeignKey = False
            colvarContacto.IsReadOnly = False

            tblSchema.Columns.Add(colvarContacto)

            Dim colvarCreatedOn As New TableSchema.TableColumn(tblSchema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False

            tblSchema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            tblSchema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(tblSchema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False

            tblSchema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            tblSchema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As New TableSchema.TableColumn(tblSchema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False

            tblSchema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As New TableSchema.TableColumn(tblSchema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False

            tblSchema.Columns.Add(colvarDeletedBy)

            ' BaseSchema is set here, and it is what Schema returns and what the Columns(n)
            ' accessors index into.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("I_ContactosUrgentesAluno", tblSchema)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Returns a new Query over this table; Schema builds the table schema first if no record has
    ''' been created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#Region "Props"
    <XmlAttribute("Pk_ContactosUrgentesAluno")>
    Public Property Pk_ContactosUrgentesAluno As Integer
        Get
            ' Reads the key as a plain Integer, since the column is not nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_ContactosUrgentesAluno)
        End Get
        Set
            SetColumnValue(Columns.Pk_ContactosUrgentesAluno, Value)
        End Set
    End Property

    <XmlAttribute("Fk_Aluno")>
    Public Property Fk_Aluno As Integer
        Get
            ' A null FK_Aluno is returned as 0, so 0 and null look the same here; use
            ' Fk_AlunoHasValue to tell them apart.
            Dim tempResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Aluno)
            Return If(tempResult Is Nothing, CType(Nothing, Integer), tempResult)
        End Get
        Set
            ' Assigning any Integer, including 0, makes the column non-null; only Fk_AlunoHasValue
            ' = False stores null.
            SetColumnValue(Columns.Fk_Aluno, Value)
        End Set
    End Property

    ''' <summary>
    ''' This flag is kept out of XML, so a null key that is written out as 0 comes back as a real,
    ''' non-null 0 after deserialisation.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_AlunoHasValue As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Aluno) Is Nothing, False, True)
        End Get
        Set
            Dim tempNullable As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Aluno)
            ' False clears the column to null. True stores 0 only when the column is null and
            ' keeps any existing value, so 12 stays 12.
            If Not value Then
                SetColumnValue(Columns.Fk_Aluno, Nothing)
            Else
                If Value And tempNullable Is Nothing Then
                    SetColumnValue(Columns.Fk_Aluno, CType(0, Integer))
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Parentesco")>
    Public Property Fk_Parentesco As Integer
        Get
            ' Uses the same mapping as Fk_Aluno: a null column reads as 0.
            Dim tempResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Parentesco)
            Return If(tempResult Is Nothing, CType(Nothing, Integer), tempResult)
        End Get
        Set
            SetColumnValue(Columns.Fk_Parentesco, Value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property Fk_ParentescoHasValue As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Parentesco) Is Nothing, False, True)
        End Get
        Set
            ' Follows the same rules as Fk_AlunoHasValue: False stores null, and True fills a null
            ' with 0 but leaves an existing value alone.
            Dim tempNullable As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Parentesco)
            If Not value Then
                SetColumnValue(Columns.Fk_Parentesco, Nothing)
            Else
                If Value And tempNullable Is Nothing Then
                    SetColumnValue(Columns.Fk_Parentesco, CType(0, Integer))
                End If
            End If
        End Set
    End Property

    <XmlAttribute("NomeContacto")>
    Public Property NomeContacto As String
        Get
            ' String columns get no null mapping and no HasValue companion.
            Return GetColumnValue(Of String)(Columns.NomeContacto)
        End Get
        Set
            SetColumnValue(Columns.NomeContacto, Value)
        End Set
    End Property

    <XmlAttribute("Contacto")>
    Public Property Contacto As String
        Get
            Return GetColumnValue(Of String)(Columns.Contacto)
        End Get
        Set
            SetColumnValue(Columns.Contacto, Value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn As Date
        Get
            ' A null CreatedOn is returned as 1 January 1900; CreatedOnHasValue is the only way to
            ' tell it from a stored date of that day.
            Dim tempResult As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            Return If(tempResult Is Nothing, CType(New Date(1900, 1, 1), Date), tempResult)
        End Get
        Set
            SetColumnValue(Columns.CreatedOn, Value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property CreatedOnHasValue As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn) Is Nothing, False, True)
        End Get
        Set
            Dim tempNullable As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                ' True on a null column stores 1 January 1900, so the stored value matches what
                ' the getter showed; an existing date is kept.
                If value And tempNullable Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, CType(New Date(1900, 1, 1), Date))
                End If
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set
            SetColumnValue(Columns.CreatedBy, Value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn As Date
        Get
            ' Uses the same 1 January 1900 mapping as CreatedOn; ModifiedOnHasValue tells whether
            ' a date is stored.
            Dim tempResult As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            Return If(tempResult Is Nothing, CType(New Date(1900, 1, 1), Date), tempResult)
        End Get
        Set
            SetColumnValue(Columns.ModifiedOn, Value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property ModifiedOnHasValue As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn) Is Nothing, False, True)
        End Get
        Set
            Dim tempNullable As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value And tempNullable Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, CType(New Date(1900, 1, 1), Date))
                End If
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set
            SetColumnValue(Columns.ModifiedBy, Value)
        End Set
    End Property

    <XmlAttribute("DeletedOn")>
    Public Property DeletedOn As Date
        Get
            ' Uses the same 1 January 1900 mapping; DeletedOnHasValue tells whether a date is
            ' stored.
            Dim tempResult As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.DeletedOn)
            Return If(tempResult Is Nothing, CType(New Date(1900, 1, 1), Date), tempResult)
        End Get
        Set
            SetColumnValue(Columns.DeletedOn, Value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property DeletedOnHasValue As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Date))(Columns.DeletedOn) Is Nothing, False, True)
        End Get
        Set
            Dim tempNullable As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            Else
                If value And tempNullable Is Nothing Then
                    SetColumnValue(Columns.DeletedOn, CType(New Date(1900, 1, 1), Date))
                End If
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")>
    Public Property DeletedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set
            SetColumnValue(Columns.DeletedBy, Value)
        End Set
    End Property

#End Region


#Region "Inserts and Updates"

    ''' <summary>
    ''' Creates a new row from the arguments and saves it at once, leaving the key to the database.
    ''' Because the integer and date parameters are not nullable, every column is written as
    ''' non-null: passing 0 for varFk_Aluno stores 0, not null.
    ''' </summary>
    Public Shared Sub Insert(varFk_Aluno As Integer, varFk_Parentesco As Integer, varNomeContacto As String, varContacto As String, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varDeletedOn As Date, varDeletedBy As String)
        Dim item As New ContactosUrgentesAluno()
        item.Fk_Aluno = varFk_Aluno
        item.Fk_Parentesco = varFk_Parentesco
        item.NomeContacto = varNomeContacto
        item.Contacto = varContacto
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' The save is attributed to the web request's user when running inside a request, and
        ' otherwise to the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then

            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row keyed by varPk_ContactosUrgentesAluno, including
    ''' CreatedOn and CreatedBy, so callers must pass the existing values of any fields they mean to
    ''' keep.
    ''' </summary>
    Public Shared Sub Update(varPk_ContactosUrgentesAluno As Integer, varFk_Aluno As Integer, varFk_Parentesco As Integer, varNomeContacto As String, varContacto As String, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varDeletedOn As Date, varDeletedBy As String)
        Dim item As New ContactosUrgentesAluno()
        item.Pk_ContactosUrgentesAluno = varPk_ContactosUrgentesAluno
        item.Fk_Aluno = varFk_Aluno
        item.Fk_Parentesco = varFk_Parentesco
        item.NomeContacto = varNomeContacto
        item.Contacto = varContacto
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' The constructor marked the record as new; clearing IsNew makes Save update the existing
        ' row instead of inserting one.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then

            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Returns the schema column at index 0; each accessor below uses the index at which its column
    ''' was added in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ContactosUrgentesAlunoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ParentescoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NomeContactoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property ContactoColumn() As TableSchema.TableColumn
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

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    ''' <summary>
    ''' Holds the database column names, spelt as in the schema (for example FK_Aluno), which serve
    ''' as keys for GetColumnValue and SetColumnValue; they differ in case from the property names
    ''' such as Fk_Aluno.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        Public Shared Pk_ContactosUrgentesAluno As String = "PK_ContactosUrgentesAluno"
        Public Shared Fk_Aluno As String = "FK_Aluno"
        Public Shared Fk_Parentesco As String = "FK_Parentesco"
        Public Shared NomeContacto As String = "NomeContacto"
        Public Shared Contacto As String = "Contacto"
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
