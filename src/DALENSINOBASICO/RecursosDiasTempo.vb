' Maps rows of the dbo.CA_RecursosDiasTempos table, reached through the
' SubSonicProviderEnsinoBasico provider, to RecursosDiasTempo records, and supplies a list type
' that can filter them in memory. The table schema is built once, when first needed, stored as the
' shared base schema and registered with the provider. Every constructor and the Schema property
' go through SetSQLProps, so the schema exists before any column is read or written. Typed
' properties reach columns by the names held in the Columns structure, while the typed column
' accessors index the schema by position, so both depend on how GetTableSchema adds columns.
' Insert and Update build a record from plain values and save it under the current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
'''<summary>
''' Strongly-typed collection for the RecursosDiasTempo class.
''' </summary>
<Serializable()> _
Public Class RecursosDiasTempoCollection
    Inherits ActiveList(Of RecursosDiasTempo, RecursosDiasTempoCollection)

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Removes from this list, in place, every item that fails an Equals condition among the
    ''' collection's wheres, then returns the same list. Each condition's ColumnName is resolved to
    ''' a public property by exact-case name, and conditions with any other comparison never remove
    ''' an item. Example: with one condition Fk_Recurso = 3, an item whose Fk_Recurso is 4 is
    ''' dropped and an item with 3 stays.
    ''' </summary>
    Public Function Filter() As RecursosDiasTempoCollection
        ' Walks from the last index down, so removing the current item does not shift items that
        ' have not been visited yet.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As RecursosDiasTempo = Me(i)
            For Each w As SubSonic.Where In wheres
                Dim remove As Boolean = False
                Dim p As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName)
                If p.CanRead Then
                    Dim itemValue As Object = p.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares boxed values by type as well as value, so the
                            ' condition's value must have the property's type: an Integer 3
                            ' matches, but a Long 3 does not.
                            If Not Object.Equals(itemValue, w.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Once an item is removed, its remaining conditions are skipped.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function


End Class

<Serializable()> _
Public Class RecursosDiasTempo
    Inherits ActiveRecord(Of RecursosDiasTempo)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a new, unsaved record with the defaults from SetDefaults; MarkNew makes a later Save
    ''' insert rather than update.
    ''' </summary>
    Public Sub New()

        SetSQLProps()
        InitSetDefaults()
        MarkNew()

    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one skips SetDefaults and applies database
    ''' defaults through ForceDefaults only when asked, so with False neither default step runs.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)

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
    ''' Defaults are applied before the row is loaded by its primary key value, so the loaded values
    ''' are written last.
    ''' </summary>
    Public Sub New(keyID As Object)

        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)

    End Sub

    ''' <summary>
    ''' Loads the record whose column named columnName, spelled as in the Columns structure, equals
    ''' columnValue.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)

        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)

    End Sub

    ''' <summary>
    ''' Shared entry point used by every constructor and by Schema to make sure the table schema has
    ''' been built.
    ''' </summary>
    Protected Shared Sub SetSQLProps()

        GetTableSchema()

    End Sub


    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema on first read, even when no instance has been created yet.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()

        ' Builds the schema only once; later calls find it initialized and do nothing.
        If (Not IsSchemaInitialized) Then
            Dim schema As New TableSchema.Table("CA_RecursosDiasTempos", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))

            schema.Columns = New TableSchema.TableColumnCollection()

            schema.SchemaName = "dbo"

            Dim colvarPkRecursosDiasTempos As New TableSchema.TableColumn(schema)
            colvarPkRecursosDiasTempos.ColumnName = "Pk_RecursosDiasTempos"
            colvarPkRecursosDiasTempos.DataType = DbType.Int32
            colvarPkRecursosDiasTempos.MaxLength = 0
            ' The key is generated by the database, so Insert never sets it and Update must supply
            ' it.
            colvarPkRecursosDiasTempos.AutoIncrement = True
            colvarPkRecursosDiasTempos.IsNullable = False
            colvarPkRecursosDiasTempos.IsPrimaryKey = True
            colvarPkRecursosDiasTempos.IsForeignKey = False
            colvarPkRecursosDiasTempos.IsReadOnly = False

            ' Columns are added in table order, and the typed column accessors rely on these
            ' positions; this one is index 0.
            schema.Columns.Add(colvarPkRecursosDiasTempos)

            Dim colvarFkDiasTemposLectivos As New TableSchema.TableColumn(schema)
            colvarFkDiasTemposLectivos.ColumnName = "Fk_DiasTemposLectivos"
            colvarFkDiasTemposLectivos.DataType = DbType.Int32
            colvarFkDiasTemposLectivos.MaxLength = 0
            colvarFkDiasTemposLectivos.AutoIncrement = False
            colvarFkDiasTemposLectivos.IsNullable = False
            colvarFkDiasTemposLectivos.IsPrimaryKey = False
            colvarFkDiasTemposLectivos.IsForeignKey = False
            colvarFkDiasTemposLectivos.IsReadOnly = False

            schema.Columns.Add(colvarFkDiasTemposLectivos)

            Dim colvarFkRecurso As New TableSchema.TableColumn(schema)
            colvarFkRecurso.ColumnName = "Fk_Recurso"
            colvarFkRecurso.DataType = DbType.Int32
            colvarFkRecurso.MaxLength = 0
            colvarFkRecurso.AutoIncrement = False
            colvarFkRecurso.IsNullable = False
            colvarFkRecurso.IsPrimaryKey = False
            colvarFkRecurso.IsForeignKey = False
            colvarFkRecurso.IsReadOnly = False

            schema.Columns.Add(colvarFkRecurso)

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
            ' AnsiString with MaxLength 50 describes a non-Unicode text column of at most 50
            ' characters.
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

            ' Schema returns this stored table, and the provider registration that follows lets
            ' queries look the table up by name.
            BaseSchema = schema
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_RecursosDiasTempos", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a query over this table, built on the lazily initialized schema.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Properties"

    ''' <summary>
    ''' Serialized as an XML attribute of this name; both the getter and the setter go through the
    ''' record's column values, keyed by the name in the Columns structure.
    ''' </summary>
    <XmlAttribute("Pk_RecursosDiasTempos")> _
    Public Property Pk_RecursosDiasTempos() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_RecursosDiasTempos)
        End Get
        Set
            SetColumnValue(Columns.Pk_RecursosDiasTempos, value)
        End Set
    End Property


    <XmlAttribute("Fk_DiasTemposLectivos")> _
    Public Property Fk_DiasTemposLectivos() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_DiasTemposLectivos)
        End Get
        Set
            SetColumnValue(Columns.Fk_DiasTemposLectivos, value)
        End Set
    End Property


    <XmlAttribute("Fk_Recurso")> _
    Public Property Fk_Recurso() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_Recurso)
        End Get
        Set
            SetColumnValue(Columns.Fk_Recurso, value)
        End Set
    End Property


    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null column comes back as 1 January 1900 rather than Nothing, so callers that must
            ' tell null apart use CreatedOnHasValue.
            Dim returnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            Return If(returnValue Is Nothing, New DateTime(1900, 1, 1), returnValue.Value)
        End Get
        Set
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Kept out of XML, so only CreatedOn itself is serialized.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
        End Get
        Set
            Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            ' False clears the column to null; True fills a null column with 1 January 1900 and
            ' leaves an existing date as it is.
            If Not Value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf Value And Not currentValue.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As [String]
        Get
            Return GetColumnValue(Of [String])(Columns.CreatedBy)
        End Get
        Set
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property


    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' Like CreatedOn, a null column reads as 1 January 1900.
            Dim returnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            Return If(returnValue Is Nothing, New DateTime(1900, 1, 1), returnValue.Value)
        End Get
        Set
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
        End Get
        Set
            Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            ' Same rules as CreatedOnHasValue: False clears the date, and True sets 1 January 1900
            ' only when the column is null.
            If Not Value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf Value And Not currentValue.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As [String]
        Get
            Return GetColumnValue(Of [String])(Columns.ModifiedBy)
        End Get
        Set
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

#End Region

#Region "ObjectDataSource support"

    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(varFk_DiasTemposLectivos As Integer, varFk_Recurso As Integer, varCreatedOn As DateTime, varCreatedBy As [String], varModifiedOn As DateTime, varModifiedBy As [String])
        ' The key is left unset because the database generates it, and the new record is saved as
        ' an insert.
        Dim item As New RecursosDiasTempo()

        item.Fk_DiasTemposLectivos = varFk_DiasTemposLectivos

        item.Fk_Recurso = varFk_Recurso

        ' CreatedOn and ModifiedOn parameters are non-nullable DateTime values, so Insert and
        ' Update cannot store a null date.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Saves under the web request's user name when running inside a web request, and otherwise
        ' under the current thread principal's name.
        If Not System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(varPk_RecursosDiasTempos As Integer, varFk_DiasTemposLectivos As Integer, varFk_Recurso As Integer, varCreatedOn As DateTime, varCreatedBy As [String], varModifiedOn As DateTime, varModifiedBy As [String])
        ' The record is built from the parameters alone, without loading the row, so every column
        ' is overwritten with the values passed.
        Dim item As New RecursosDiasTempo()

        item.Pk_RecursosDiasTempos = varPk_RecursosDiasTempos

        item.Fk_DiasTemposLectivos = varFk_DiasTemposLectivos

        item.Fk_Recurso = varFk_Recurso

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Marking the record as not new makes Save update the row with this primary key instead of
        ' inserting a new one.
        item.IsNew = False

        If Not System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_RecursosDiasTemposColumn() As TableSchema.TableColumn
        Get
            ' Position 0 matches the order in which GetTableSchema adds columns; reordering there
            ' changes what each of these accessors returns.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DiasTemposLectivosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_RecursoColumn() As TableSchema.TableColumn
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
    ''' Holds the column names used by the properties and by callers of the name-based constructor;
    ''' each must match a ColumnName set in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure needs at least one instance member, and this field provides it.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_RecursosDiasTempos As String = "Pk_RecursosDiasTempos"
        Public Shared Fk_DiasTemposLectivos As String = "Fk_DiasTemposLectivos"
        Public Shared Fk_Recurso As String = "Fk_Recurso"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region
End Class
End Namespace
