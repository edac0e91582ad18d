' Maps the dbo table D_Habilitacao1CicloSecundarioDisciplinas through SubSonic with two classes: a
' record class holding fifteen columns, and a list class that can filter loaded records in memory.
' The record class builds its table schema once, when it is first constructed or when Schema is
' first read. It then registers that schema with the SubSonicProviderIdentificacao provider so
' queries and loads can find it. Every typed property reads and writes its column through
' GetColumnValue and SetColumnValue, using the name strings in the nested Columns structure. The
' indexed column accessors depend on the order in which the schema adds its columns, and the
' shared Insert and Update methods fill a fresh record and save it under the current web or thread
' user name.
Option Infer On
Imports SubSonic
Imports SubSonic.DataService
Imports SubSonic.SqlQuery
Imports SubSonic.Utilities
Imports System.Xml.Serialization


Namespace LorroTix.TORMERIO
''' <summary>
''' Provides an interface for the D_Habilitacao1CicloSecundarioDisciplinas Table.
''' </summary>
<Serializable()> _
Public Class Habilitacao1CicloSecundarioDisciplinaCollection
    Inherits ActiveList(Of Habilitacao1CicloSecundarioDisciplina, Habilitacao1CicloSecundarioDisciplinaCollection)

    ''' <summary>
    ''' Defers entirely to ActiveList; Filter later works on whatever items and where clauses the
    ''' base list holds.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns></returns>
    Public Function Filter() As Habilitacao1CicloSecundarioDisciplinaCollection
        ' Walks from the last index down to zero, so removing the current item only shifts items
        ' that were already visited. A forward loop would skip the element that slides into the
        ' removed slot. An empty list runs no iterations and comes back unchanged.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Habilitacao1CicloSecundarioDisciplina = Me(i)
            ' Each item is tested against every stored where clause, and failing any one of them
            ' removes it, so the clauses act together as an AND.
            For Each where As Where In Me.wheres
                ' Reset for each clause, so only the clause being checked decides whether the item
                ' goes.
                Dim remove As Boolean = False
                ' The property is looked up by the where's ColumnName, so that name has to match a
                ' property name of this class, ignoring its capitalization.
                Dim pi As System.Reflection.PropertyInfo = item.GetType.GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                ' A property without a getter is never evaluated, so a clause naming a write-only
                ' property cannot remove anything.
                If pi.CanRead Then
                    Dim value As Object = pi.GetValue(item, Nothing)
                    ' Only the Equals comparison is acted on, and a clause with any other
                    ' comparison leaves the item in place. For example, a clause FK_Disciplina
                    ' Equals 3 keeps an item whose Fk_Disciplina reads 3 and removes one that
                    ' reads 0 or 5.
                    Select Case where.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares the boxed property value with the parameter
                            ' by type and value, so an Integer 3 does not match a Long 3 or the
                            ' string "3". Because the foreign-key getters turn a null column into
                            ' 0, a clause comparing one of them with 0 keeps items whose column is
                            ' actually null.
                            If Not Object.Equals(value, where.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    ' Once the item is removed, the remaining clauses are skipped because there is
                    ' nothing left to test.
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' Returns the same instance it altered rather than a copy, so anyone holding this
        ' collection sees the removals.
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the D_Habilitacao1CicloSecundarioDisciplinas table.
''' </summary>
<Serializable()> _
Public Class Habilitacao1CicloSecundarioDisciplina
    Inherits ActiveRecord(Of Habilitacao1CicloSecundarioDisciplina)

    ''' <summary>
    ''' Creates a brand-new row. It makes sure the schema exists before any column is touched,
    ''' applies SetDefaults, and then flags the record as new for a later Save.
    ''' </summary>
    Public Sub New()
        ' Must run first, because SetDefaults and every column accessor work from BaseSchema.
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Skips SetDefaults. With True it calls ForceDefaults instead; with False the record gets
    ''' neither set of defaults but is still marked new.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Used by the parameterless, key and column/value constructors; the useDatabaseDefaults
    ''' constructor bypasses it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key. Defaults are applied first and then overwritten by
    ''' whatever LoadByKey reads, and this constructor never calls MarkNew.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the record that matches one column value, for example columnName "FK_Disciplina" with
    ''' 3. The name should be one of the Columns strings so that it matches the schema.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called from every constructor and from Schema. It only delegates, and GetTableSchema decides
    ''' whether any work is needed.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema lazily, so shared members such as CreateQuery and the column
            ' accessors work even before any instance has been constructed.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property


    Private Shared Sub GetTableSchema()
        ' The build runs only once per type. Later calls find the schema initialized and return at
        ' once, so repeated constructions neither rebuild nor re-register it.
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As New TableSchema.Table("D_Habilitacao1CicloSecundarioDisciplinas", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvars_the_Pk_Habilitacao1CicloSecundarioDisciplinas As New TableSchema.TableColumn(schema)
            ' Column order matters: this column is index 0, and the accessors in the
            ' TableSchema.TableColumns region read Schema.Columns by position. Inserting or
            ' reordering a column here shifts every one of them.
            colvars_the_Pk_Habilitacao1CicloSecundarioDisciplinas.ColumnName = "PK_Habilitacao1CicloSecundarioDisciplinas"
            colvars_the_Pk_Habilitacao1CicloSecundarioDisciplinas.DataType = DbType.Int32
            colvars_the_Pk_Habilitacao1CicloSecundarioDisciplinas.MaxLength = 0
            ' Marked as generated by the database, so neither Insert nor a new record supplies
            ' this key.
            colvars_the_Pk_Habilitacao1CicloSecundarioDisciplinas.AutoIncrement = True
            colvars_the_Pk_Habilitacao1CicloSecundarioDisciplinas.IsNullable = False
            colvars_the_Pk_Habilitacao1CicloSecundarioDisciplinas.IsPrimaryKey = True
            colvars_the_Pk_Habilitacao1CicloSecundarioDisciplinas.IsForeignKey = False
            colvars_the_Pk_Habilitacao1CicloSecundarioDisciplinas.IsReadOnly = False
            schema.Columns.Add(colvars_the_Pk_Habilitacao1CicloSecundarioDisciplinas)

            Dim colvars_the_Fk_Habilitacao1CicloSecundario As New TableSchema.TableColumn(schema)
            ' Each ColumnName here has to equal the matching string in the Columns structure,
            ' because the property accessors look columns up by those strings.
            colvars_the_Fk_Habilitacao1CicloSecundario.ColumnName = "FK_Habilitacao1CicloSecundario"
            colvars_the_Fk_Habilitacao1CicloSecundario.DataType = DbType.Int32
            colvars_the_Fk_Habilitacao1CicloSecundario.MaxLength = 0
            colvars_the_Fk_Habilitacao1CicloSecundario.AutoIncrement = False
            ' All three FK columns are nullable. Their Integer properties read a null as 0, and
            ' the matching HasValue properties report the difference.
            colvars_the_Fk_Habilitacao1CicloSecundario.IsNullable = True
            colvars_the_Fk_Habilitacao1CicloSecundario.IsPrimaryKey = False
            ' IsForeignKey is False on all three FK columns, so this schema declares no relation
            ' to other tables.
            colvars_the_Fk_Habilitacao1CicloSecundario.IsForeignKey = False
            colvars_the_Fk_Habilitacao1CicloSecundario.IsReadOnly = False
            schema.Columns.Add(colvars_the_Fk_Habilitacao1CicloSecundario)

            Dim colvars_the_Fk_Disciplina As New TableSchema.TableColumn(schema)
            colvars_the_Fk_Disciplina.ColumnName = "FK_Disciplina"
            colvars_the_Fk_Disciplina.DataType = DbType.Int32
            colvars_the_Fk_Disciplina.MaxLength = 0
            colvars_the_Fk_Disciplina.AutoIncrement = False
            colvars_the_Fk_Disciplina.IsNullable = True
            colvars_the_Fk_Disciplina.IsPrimaryKey = False
            colvars_the_Fk_Disciplina.IsForeignKey = False
            colvars_the_Fk_Disciplina.IsReadOnly = False
            schema.Columns.Add(colvars_the_Fk_Disciplina)

            Dim colvars_the_Fk_Grupo As New TableSchema.TableColumn(schema)
            colvars_the_Fk_Grupo.ColumnName = "FK_Grupo"
            colvars_the_Fk_Grupo.DataType = DbType.Int32
            colvars_the_Fk_Grupo.MaxLength = 0
            colvars_the_Fk_Grupo.AutoIncrement = False
            colvars_the_Fk_Grupo.IsNullable = True
            colvars_the_Fk_Grupo.IsPrimaryKey = False
            colvars_the_Fk_Grupo.IsForeignKey = False
            colvars_the_Fk_Grupo.IsReadOnly = False
            schema.Columns.Add(colvars_the_Fk_Grupo)

            Dim colvars_the_Disciplina As New TableSchema.TableColumn(schema)
            colvars_the_Disciplina.ColumnName = "Disciplina"
            ' An AnsiString column with MaxLength 500, describing non-Unicode text of up to 500
            ' characters.
            colvars_the_Disciplina.DataType = DbType.AnsiString
            colvars_the_Disciplina.MaxLength = 500
            colvars_the_Disciplina.AutoIncrement = False
            colvars_the_Disciplina.IsNullable = True
            colvars_the_Disciplina.IsPrimaryKey = False
            colvars_the_Disciplina.IsForeignKey = False
            colvars_the_Disciplina.IsReadOnly = False
            schema.Columns.Add(colvars_the_Disciplina)

            Dim colvars_the_Nota7 As New TableSchema.TableColumn(schema)
            colvars_the_Nota7.ColumnName = "Nota7"
            ' Nota7, Nota8, NotaCE and Nota9 are all text columns of up to 50 characters, so their
            ' properties carry strings and apply no numeric conversion.
            colvars_the_Nota7.DataType = DbType.AnsiString
            colvars_the_Nota7.MaxLength = 50
            colvars_the_Nota7.AutoIncrement = False
            colvars_the_Nota7.IsNullable = True
            colvars_the_Nota7.IsPrimaryKey = False
            colvars_the_Nota7.IsForeignKey = False
            colvars_the_Nota7.IsReadOnly = False
            schema.Columns.Add(colvars_the_Nota7)

            Dim colvars_the_Nota8 As New TableSchema.TableColumn(schema)
            colvars_the_Nota8.ColumnName = "Nota8"
            colvars_the_Nota8.DataType = DbType.AnsiString
            colvars_the_Nota8.MaxLength = 50
            colvars_the_Nota8.AutoIncrement = False
            colvars_the_Nota8.IsNullable = True
            colvars_the_Nota8.IsPrimaryKey = False
            colvars_the_Nota8.IsForeignKey = False
            colvars_the_Nota8.IsReadOnly = False
            schema.Columns.Add(colvars_the_Nota8)

            Dim colvars_the_NotaCE As New TableSchema.TableColumn(schema)
            colvars_the_NotaCE.ColumnName = "NotaCE"
            colvars_the_NotaCE.DataType = DbType.AnsiString
            colvars_the_NotaCE.MaxLength = 50
            colvars_the_NotaCE.AutoIncrement = False
            colvars_the_NotaCE.IsNullable = True
            colvars_the_NotaCE.IsPrimaryKey = False
            colvars_the_NotaCE.IsForeignKey = False
            colvars_the_NotaCE.IsReadOnly = False
            schema.Columns.Add(colvars_the_NotaCE)

            Dim colvars_the_Nota9 As New TableSchema.TableColumn(schema)
            colvars_the_Nota9.ColumnName = "Nota9"
            colvars_the_Nota9.DataType = DbType.AnsiString
            colvars_the_Nota9.MaxLength = 50
            colvars_the_Nota9.AutoIncrement = False
            colvars_the_Nota9.IsNullable = True
            colvars_the_Nota9.IsPrimaryKey = False
            colvars_the_Nota9.IsForeignKey = False
            colvars_the_Nota9.IsReadOnly = False
            schema.Columns.Add(colvars_the_Nota9)

            Dim colvars_the_CreatedOn As New TableSchema.TableColumn(schema)
            colvars_the_CreatedOn.ColumnName = "CreatedOn"
            ' CreatedOn through DeletedBy are all nullable. The three DateTime columns get
            ' HasValue companions, and the three text columns allow up to 250 characters.
            colvars_the_CreatedOn.DataType = DbType.DateTime
            colvars_the_CreatedOn.MaxLength = 0
            colvars_the_CreatedOn.AutoIncrement = False
            colvars_the_CreatedOn.IsNullable = True
            colvars_the_CreatedOn.IsPrimaryKey = False
            colvars_the_CreatedOn.IsForeignKey = False
            colvars_the_CreatedOn.IsReadOnly = False
            schema.Columns.Add(colvars_the_CreatedOn)

            Dim colvars_the_CreatedBy As New TableSchema.TableColumn(schema)
            colvars_the_CreatedBy.ColumnName = "CreatedBy"
            colvars_the_CreatedBy.DataType = DbType.AnsiString
            colvars_the_CreatedBy.MaxLength = 250
            colvars_the_CreatedBy.AutoIncrement = False
            colvars_the_CreatedBy.IsNullable = True
            colvars_the_CreatedBy.IsPrimaryKey = False
            colvars_the_CreatedBy.IsForeignKey = False
            colvars_the_CreatedBy.IsReadOnly = False
            schema.Columns.Add(colvars_the_CreatedBy)

            Dim colvars_the_ModifiedOn As New TableSchema.TableColumn(schema)
            colvars_the_ModifiedOn.ColumnName = "ModifiedOn"
            colvars_the_ModifiedOn.DataType = DbType.DateTime
            colvars_the_ModifiedOn.MaxLength = 0
            colvars_the_ModifiedOn.AutoIncrement = False
            colvars_the_ModifiedOn.IsNullable = True
            colvars_the_ModifiedOn.IsPrimaryKey = False
            colvars_the_ModifiedOn.IsForeignKey = False
            colvars_the_ModifiedOn.IsReadOnly = False
            schema.Columns.Add(colvars_the_ModifiedOn)

            Dim colvars_the_ModifiedBy As New TableSchema.TableColumn(schema)
            colvars_the_ModifiedBy.ColumnName = "ModifiedBy"
            colvars_the_ModifiedBy.DataType = DbType.AnsiString
            colvars_the_ModifiedBy.MaxLength = 250
            colvars_the_ModifiedBy.AutoIncrement = False
            colvars_the_ModifiedBy.IsNullable = True
            colvars_the_ModifiedBy.IsPrimaryKey = False
            colvars_the_ModifiedBy.IsForeignKey = False
            colvars_the_ModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvars_the_ModifiedBy)

            Dim colvars_the_DeletedOn As New TableSchema.TableColumn(schema)
            colvars_the_DeletedOn.ColumnName = "DeletedOn"
            colvars_the_DeletedOn.DataType = DbType.DateTime
            colvars_the_DeletedOn.MaxLength = 0
            colvars_the_DeletedOn.AutoIncrement = False
            colvars_the_DeletedOn.IsNullable = True
            colvars_the_DeletedOn.IsPrimaryKey = False
            colvars_the_DeletedOn.IsForeignKey = False
            colvars_the_DeletedOn.IsReadOnly = False
            schema.Columns.Add(colvars_the_DeletedOn)

            Dim colvars_the_DeletedBy As New TableSchema.TableColumn(schema)
            colvars_the_DeletedBy.ColumnName = "DeletedBy"
            colvars_the_DeletedBy.DataType = DbType.AnsiString
            colvars_the_DeletedBy.MaxLength = 250
            colvars_the_DeletedBy.AutoIncrement = False
            colvars_the_DeletedBy.IsNullable = True
            colvars_the_DeletedBy.IsPrimaryKey = False
            colvars_the_DeletedBy.IsForeignKey = False
            colvars_the_DeletedBy.IsReadOnly = False
            schema.Columns.Add(colvars_the_DeletedBy)

            ' From here on, the Schema property returns this table instead of triggering a build.
            BaseSchema = schema
            ' add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_Habilitacao1CicloSecundarioDisciplinas", schema)
        End If
    End Sub

    Public Shared Function CreateQuery() As Query
        ' Going through Schema guarantees that the table is built and registered before the query
        ' is created, even if no record exists yet.
        Return New Query(Schema)
    End Function

#Region "Properties"

    <XmlAttribute("Pk_Habilitacao1CicloSecundarioDisciplinas")> _
    Public Property Pk_Habilitacao1CicloSecundarioDisciplinas As Integer
        Get
            ' The key column is not nullable, so it is read directly as Integer with no null
            ' handling.
            Return GetColumnValue(Of Integer)(Columns.Pk_Habilitacao1CicloSecundarioDisciplinas)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_Habilitacao1CicloSecundarioDisciplinas, value)
        End Set
    End Property

    <XmlAttribute("Fk_Habilitacao1CicloSecundario")> _
    Public Property Fk_Habilitacao1CicloSecundario As Integer
        Get
            ' A null column reads as 0, so this getter cannot tell a null foreign key from a
            ' stored 0; Fk_Habilitacao1CicloSecundarioHasValue makes that distinction.
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Habilitacao1CicloSecundario)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Integer)
            ' Always stores an Integer, so this setter cannot put the column back to null; setting
            ' the HasValue property to False does that.
            SetColumnValue(Columns.Fk_Habilitacao1CicloSecundario, value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML serialization, so only the Integer attribute is written, and a null column
    ''' appears there as 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_Habilitacao1CicloSecundarioHasValue() As Boolean
        Get
            ' just see if we can convert the nullable to an actual value
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Habilitacao1CicloSecundario).HasValue) Then
                Return True
            Else
                Return False
            End If
        End Get
        Set( _
            ByVal value As Boolean _
            )
            ' False clears the column to Nothing. True only fills a null column with 0 and leaves
            ' an existing value alone. For example, a column holding 7 stays 7 when set True, and
            ' ends at 0 after False then True.
            Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Habilitacao1CicloSecundario)
            If (Not value) Then
                SetColumnValue(Columns.Fk_Habilitacao1CicloSecundario, Nothing)
            Else
                ' value is already True in this branch, so only the HasValue test decides whether
                ' 0 is written.
                If (value And Not val.HasValue) Then
                    SetColumnValue(Columns.Fk_Habilitacao1CicloSecundario, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Disciplina")> _
    Public Property Fk_Disciplina As Integer
        Get
            ' Uses the same null-to-0 mapping as the other foreign keys; Fk_DisciplinaHasValue
            ' detects a real null.
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_Disciplina, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_DisciplinaHasValue() As Boolean
        Get
            ' just see if we can convert the nullable to an actual value
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina).HasValue) Then
                Return True
            Else
                Return False
            End If
        End Get
        Set( _
            ByVal value As Boolean _
            )
            ' Uses the same rules as Fk_Habilitacao1CicloSecundarioHasValue: False writes Nothing,
            ' and True writes 0 only into a null column.
            Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
            If (Not value) Then
                SetColumnValue(Columns.Fk_Disciplina, Nothing)
            Else
                If (value And Not val.HasValue) Then
                    SetColumnValue(Columns.Fk_Disciplina, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Grupo")> _
    Public Property Fk_Grupo As Integer
        Get
            ' A null FK_Grupo also reads as 0, which is indistinguishable from a stored 0 without
            ' Fk_GrupoHasValue.
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Grupo)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_Grupo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_GrupoHasValue() As Boolean
        Get
            ' just see if we can convert the nullable to an actual value
            If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Grupo).HasValue) Then
                Return True
            Else
                Return False
            End If
        End Get
        Set( _
            ByVal value As Boolean _
            )
            ' Setting True on a column that already has a value leaves that value untouched.
            Dim val = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Grupo)
            If (Not value) Then
                SetColumnValue(Columns.Fk_Grupo, Nothing)
            Else
                If (value And Not val.HasValue) Then
                    SetColumnValue(Columns.Fk_Grupo, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Disciplina")> _
    Public Property Disciplina As String
        Get
            ' No null mapping is applied to the string columns; whatever GetColumnValue returns is
            ' passed straight through.
            Return GetColumnValue(Of String)(Columns.Disciplina)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Disciplina, value)
        End Set
    End Property

    <XmlAttribute("Nota7")> _
    Public Property Nota7 As String
        Get
            Return GetColumnValue(Of String)(Columns.Nota7)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Nota7, value)
        End Set
    End Property

    <XmlAttribute("Nota8")> _
    Public Property Nota8 As String
        Get
            Return GetColumnValue(Of String)(Columns.Nota8)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Nota8, value)
        End Set
    End Property

    <XmlAttribute("NotaCE")> _
    Public Property NotaCE As String
        Get
            Return GetColumnValue(Of String)(Columns.NotaCE)
        End Get
        Set(value As String)
            SetColumnValue(Columns.NotaCE, value)
        End Set
    End Property

    <XmlAttribute("Nota9")> _
    Public Property Nota9 As String
        Get
            Return GetColumnValue(Of String)(Columns.Nota9)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Nota9, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As DateTime
        Get
            Dim result As DateTime
            ' A null CreatedOn reads as the fixed DateTime built below rather than as
            ' DateTime.MinValue. Callers must check CreatedOnHasValue to know whether a date was
            ' really stored.
            Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not prop.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = prop.Value
            End If
            Return result
        End Get
        Set(value As DateTime)
            ' Always stores a concrete DateTime, so passing the fixed value the getter uses for
            ' null writes that date rather than restoring null.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            ' just see if we can convert the nullable to an actual value
            If (GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue) Then
                Return True
            Else
                Return False
            End If
        End Get
        Set( _
            ByVal value As Boolean _
            )
            Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If (Not value) Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If (value And Not val.HasValue) Then
                    ' Writes the same fixed DateTime the getter reports for null. The visible
                    ' value stays the same, but the column now actually holds it and HasValue
                    ' becomes True.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As DateTime
        Get
            Dim result As DateTime
            ' Applies the same null mapping as CreatedOn, returning the fixed DateTime when
            ' ModifiedOn is null.
            Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not prop.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = prop.Value
            End If
            Return result
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            ' just see if we can convert the nullable to an actual value
            If (GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue) Then
                Return True
            Else
                Return False
            End If
        End Get
        Set( _
            ByVal value As Boolean _
            )
            Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If (Not value) Then
                ' False is the only way through these properties to make ModifiedOn null again.
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If (value And Not val.HasValue) Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn As DateTime
        Get
            Dim result As DateTime
            ' A null DeletedOn also reads as the fixed DateTime, so DeletedOnHasValue is the
            ' reliable test for whether a date was set.
            Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not prop.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = prop.Value
            End If
            Return result
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            ' just see if we can convert the nullable to an actual value
            If (GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue) Then
                Return True
            Else
                Return False
            End If
        End Get
        Set( _
            ByVal value As Boolean _
            )
            Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If (Not value) Then
                ' Stores Nothing, which returns DeletedOn to null through this property pair.
                SetColumnValue(Columns.DeletedOn, Nothing)
            Else
                If (value And Not val.HasValue) Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property


#End Region

#Region "Methods"

    '''<summary>
    ''' Inserts a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Insert(varFk_Habilitacao1CicloSecundario As Integer, varFk_Disciplina As Integer, varFk_Grupo As Integer, varDisciplina As String, varNota7 As String, varNota8 As String, varNotaCE As String, varNota9 As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
        ' Builds the record through the parameterless constructor, so SetDefaults runs first and
        ' every non-key column is then overwritten by the arguments. The foreign keys and dates
        ' arrive as non-nullable values, so none of them can be stored as null this way, and the
        ' key is left to the database.
        Dim item As New Habilitacao1CicloSecundarioDisciplina()

        item.Fk_Habilitacao1CicloSecundario = varFk_Habilitacao1CicloSecundario
        item.Fk_Disciplina = varFk_Disciplina
        item.Fk_Grupo = varFk_Grupo
        item.Disciplina = varDisciplina
        item.Nota7 = varNota7
        item.Nota8 = varNota8
        item.NotaCE = varNotaCE
        item.Nota9 = varNota9
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' HttpContext.Current is Nothing outside a web request, so the name passed to Save then
        ' comes from the thread's current principal.
        If Not System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    '''<summary>
    ''' Updates a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Update(varPk_Habilitacao1CicloSecundarioDisciplinas As Integer, varFk_Habilitacao1CicloSecundario As Integer, varFk_Disciplina As Integer, varFk_Grupo As Integer, varDisciplina As String, varNota7 As String, varNota8 As String, varNotaCE As String, varNota9 As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
        ' Starts from a new instance instead of loading the row, so every column, including the
        ' Created values, is replaced by the arguments.
        Dim item As New Habilitacao1CicloSecundarioDisciplina()

        item.Pk_Habilitacao1CicloSecundarioDisciplinas = varPk_Habilitacao1CicloSecundarioDisciplinas
        item.Fk_Habilitacao1CicloSecundario = varFk_Habilitacao1CicloSecundario
        item.Fk_Disciplina = varFk_Disciplina
        item.Fk_Grupo = varFk_Grupo
        item.Disciplina = varDisciplina
        item.Nota7 = varNota7
        item.Nota8 = varNota8
        item.NotaCE = varNotaCE
        item.Nota9 = varNota9
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        ' Runs after all values are assigned, so that Save handles the record as an existing row
        ' identified by the key set above instead of as a new one.
        item.IsNew = False

        ' Takes the user name from the web request when there is one, and otherwise from the
        ' thread principal, just as Insert does.
        If Not System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "TableSchema.TableColumns"
    
    Public Shared ReadOnly Property Pk_Habilitacao1CicloSecundarioDisciplinasColumn() As TableSchema.TableColumn
        Get
            ' Index 0 relies on GetTableSchema adding the key column first; each accessor below
            ' reads the next position in that add order.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_Habilitacao1CicloSecundarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_GrupoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property DisciplinaColumn() As TableSchema.TableColumn
        Get
            ' Position 4 is the Disciplina column because four Int32 columns are added ahead of
            ' it.
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property Nota7Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Nota8Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property NotaCEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property Nota9Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Position 9 follows the five text columns that start at index 4.
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' Index 14 is the last of the fifteen columns added, DeletedBy.
            Return Schema.Columns(14)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column name strings that the property accessors pass to GetColumnValue and
    ''' SetColumnValue; each must equal the ColumnName given in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        ''' <summary>
        ''' These fields are Shared but not ReadOnly, so assigning one at run time would change the
        ''' column that every accessor reads and writes.
        ''' </summary>
        Public Shared Pk_Habilitacao1CicloSecundarioDisciplinas As String = "PK_Habilitacao1CicloSecundarioDisciplinas"
        Public Shared Fk_Habilitacao1CicloSecundario As String = "FK_Habilitacao1CicloSecundario"
        Public Shared Fk_Disciplina As String = "FK_Disciplina"
        Public Shared Fk_Grupo As String = "FK_Grupo"
        Public Shared Disciplina As String = "Disciplina"
        Public Shared Nota7 As String = "Nota7"
        Public Shared Nota8 As String = "Nota8"
        Public Shared NotaCE As String = "NotaCE"
        Public Shared Nota9 As String = "Nota9"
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
