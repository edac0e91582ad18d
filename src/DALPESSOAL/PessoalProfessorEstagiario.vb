' Maps one database table of ten columns to a SubSonic active record, plus a list type over those
' records. The table schema is built once on first use, kept in the shared BaseSchema and
' registered with the named provider. Constructors, CreateQuery and the column accessors all reach
' it through SetSQLProps or Schema. Typed properties read and write column values by the names in
' Columns, turning database nulls into 0 or 1900-01-01, with HasValue companions to detect or set
' null. Insert and Update build a record from arguments and save it under the current user's name,
' while the collection's Filter prunes loaded items in memory.
Option Strict Off
Option Explicit On 

Imports System
Imports System.Collections.Generic
Imports System.CodeDom.Compiler
Imports System.Reflection
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
#Region " PessoalProfessorEstagiarioCollection "
    ''' <summary>
    ''' List of PessoalProfessorEstagiario records with SubSonic's ActiveList behaviour, plus an
    ''' in-memory Filter.
    ''' </summary>
    <Serializable()> _
    Public Class PessoalProfessorEstagiarioCollection
        Inherits ActiveList(Of PessoalProfessorEstagiario, PessoalProfessorEstagiarioCollection)
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Removes, in place, every item that fails an Equals condition in the collection's where
        ''' list, and returns the same collection so calls can chain. Conditions with any other
        ''' Comparison are not checked, so they never remove an item, and an empty where list leaves
        ''' the collection unchanged.
        ''' </summary>
        Public Function Filter() As PessoalProfessorEstagiarioCollection
            ' Walks from the last index down, so removing the current item never shifts the
            ' indices still to be visited.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As PessoalProfessorEstagiario = Me(i)
                For Each [where] As SubSonic.Where In wheres
                    Dim remove As Boolean = False
                    ' GetProperty ignores case here, so each ColumnName must match a public
                    ' property name of the item apart from case.
                    Dim pi As PropertyInfo = item.GetType().GetProperty([where].ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        If [where].Comparison = SubSonic.Comparison.Equals Then
                            ' Object.Equals on boxed values also compares types: a where value of
                            ' Long 3 does not equal an Integer property holding 3, so that item is
                            ' removed.
                            If Not Object.Equals(val, [where].ParameterValue) Then
                                remove = True
                            End If
                        End If
                    End If

                    If remove Then
                        Me.Remove(item)
                        ' Once an item is removed, the remaining conditions are skipped, since
                        ' there is nothing left to test them against.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class
#End Region

#Region " PessoalProfessorEstagiario "
    ''' <summary>
    ''' The [PessoalProfessorEstagiario] object maps the PessoalProfessorEstagiario table
    ''' </summary>
    <Serializable()> _
    Public Class PessoalProfessorEstagiario
        Inherits ActiveRecord(Of PessoalProfessorEstagiario)
        ''' <summary>
        ''' Builds a blank record for inserting. The schema is set up before any column value is
        ''' touched, then column defaults are applied, then the record is marked new so that Save
        ''' inserts it.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Works like the parameterless constructor, except that defaults are applied only when
        ''' useDatabaseDefaults is True, and then through ForceDefaults. With False, no defaults are
        ''' set at all.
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
        ''' Loads the row whose primary key equals keyID. MarkNew is not called, because the record
        ''' stands for an existing row.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by a single column condition instead of the key, after the same schema and default
        ''' steps.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Ensures the shared table schema exists; every constructor calls it before touching
        ''' columns.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema lazily, so a shared member used before any instance exists still gets
        ''' the full schema.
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
        ''' Builds the schema only when IsSchemaInitialized is False. Columns are added in a fixed
        ''' order that the Column properties at the end of the class read by index, so inserting or
        ''' reordering a column here shifts every one of them.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("PessoalProfessorEstagiario", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                'table columns
                Dim colvarPk_PessoalProfessorEstagiario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_PessoalProfessorEstagiario.ColumnName = "PK_PessoalProfessorEstagiario"
                colvarPk_PessoalProfessorEstagiario.DataType = DbType.Int32
                colvarPk_PessoalProfessorEstagiario.MaxLength = 0
                ' The key is assigned by the database, which is why Insert takes no key argument.
                colvarPk_PessoalProfessorEstagiario.AutoIncrement = True
                colvarPk_PessoalProfessorEstagiario.IsNullable = False
                colvarPk_PessoalProfessorEstagiario.IsPrimaryKey = True
                colvarPk_PessoalProfessorEstagiario.IsForeignKey = False
                colvarPk_PessoalProfessorEstagiario.IsReadOnly = False
                schema.Columns.Add(colvarPk_PessoalProfessorEstagiario)

                ' This nullable Int32 column, like Semestre, gets a property that reports null as
                ' 0 and a HasValue companion.
                Dim colvarFk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Pessoal.ColumnName = "Fk_Pessoal"
                colvarFk_Pessoal.DataType = DbType.Int32
                colvarFk_Pessoal.MaxLength = 0
                colvarFk_Pessoal.AutoIncrement = False
                colvarFk_Pessoal.IsNullable = True
                colvarFk_Pessoal.IsPrimaryKey = False
                colvarFk_Pessoal.IsForeignKey = False
                colvarFk_Pessoal.IsReadOnly = False
                schema.Columns.Add(colvarFk_Pessoal)

                Dim colvarNifOrientador As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNifOrientador.ColumnName = "NifOrientador"
                colvarNifOrientador.DataType = DbType.AnsiString
                ' MaxLength carries the size of string columns (50 here, 250 for the By columns)
                ' and is 0 for the numeric and date columns.
                colvarNifOrientador.MaxLength = 50
                colvarNifOrientador.AutoIncrement = False
                colvarNifOrientador.IsNullable = True
                colvarNifOrientador.IsPrimaryKey = False
                colvarNifOrientador.IsForeignKey = False
                colvarNifOrientador.IsReadOnly = False
                schema.Columns.Add(colvarNifOrientador)

                Dim colvarSemestre As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarSemestre.ColumnName = "Semestre"
                colvarSemestre.DataType = DbType.Int32
                colvarSemestre.MaxLength = 0
                colvarSemestre.AutoIncrement = False
                colvarSemestre.IsNullable = True
                colvarSemestre.IsPrimaryKey = False
                colvarSemestre.IsForeignKey = False
                colvarSemestre.IsReadOnly = False
                schema.Columns.Add(colvarSemestre)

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
                colvarCreatedBy.MaxLength = 250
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
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                schema.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                schema.Columns.Add(colvarDeletedBy)

                ' BaseSchema is assigned before registration, so Schema returns this table from
                ' now on without rebuilding it.
                BaseSchema = schema
                'add this schema to the provider
                '(the provider allows us to get a schema w/o
                'hitting the database directly)
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("PessoalProfessorEstagiario", schema)
            End If
        End Sub

        ''' <summary>
        ''' Starts a query on this table; reading Schema builds the schema first if no instance has
        ''' done so yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#Region "Props"
        ''' <summary>
        ''' The key column is not nullable, so it is read straight through as an Integer.
        ''' </summary>
        <XmlAttribute("Pk_PessoalProfessorEstagiario")> _
        Public Property Pk_PessoalProfessorEstagiario() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_PessoalProfessorEstagiario)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_PessoalProfessorEstagiario, value)
            End Set
        End Property

        <XmlAttribute("Fk_Pessoal")> _
        Public Property Fk_Pessoal() As Integer
            Get
                ' A database null comes back as Nothing, which for an Integer return is 0. A null
                ' and a stored 0 therefore read the same; use Fk_PessoalHasValue to tell them
                ' apart.
                Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
                If Not columnValue.HasValue Then
                    Return Nothing
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Always writes a value, so this setter cannot make the column null.
                SetColumnValue(Columns.Fk_Pessoal, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports whether the column holds a value. Writing False stores null. Writing True stores
        ''' 0 only when the column is null and otherwise keeps the current value: for example, null
        ''' set True becomes 0, while 7 set True stays 7.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_PessoalHasValue() As Boolean
            Get
                Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
                If Not value Then
                    SetColumnValue(Columns.Fk_Pessoal, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.Fk_Pessoal, 0)
                End If
            End Set
        End Property

        <XmlAttribute("NifOrientador")> _
        Public Property NifOrientador() As String
            Get
                Return GetColumnValue(Of String)(Columns.NifOrientador)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NifOrientador, value)
            End Set
        End Property

        ''' <summary>
        ''' Same null handling as Fk_Pessoal: a null semester reads as 0.
        ''' </summary>
        <XmlAttribute("Semestre")> _
        Public Property Semestre() As Integer
            Get
                Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Semestre)
                If Not columnValue.HasValue Then
                    Return Nothing
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Semestre, value)
            End Set
        End Property

        ''' <summary>
        ''' Same rules as Fk_PessoalHasValue, applied to Semestre.
        ''' </summary>
        <XmlIgnore()> _
        Public Property SemestreHasValue() As Boolean
            Get
                Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Semestre)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Semestre)
                If Not value Then
                    SetColumnValue(Columns.Semestre, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.Semestre, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' A null date reads as 1 January 1900 rather than failing, so callers comparing
                ' dates see that placeholder; CreatedOnHasValue tells a stored date from null.
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not columnValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    ' Setting True on a null column stores the same 1900-01-01 the getter already
                    ' reports for null. The property reads identically before and after, but the
                    ' column is no longer null.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns have no HasValue companion; the value is passed through unchanged in both
        ''' directions.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Same null-to-1900-01-01 reading as CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not columnValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as CreatedOnHasValue, applied to ModifiedOn.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not columnValue.HasValue Then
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
        ''' Same null-to-1900-01-01 reading as CreatedOn.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not columnValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as CreatedOnHasValue, applied to DeletedOn.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And Not columnValue.HasValue Then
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

#Region "ForeignKey Properties"

#End Region

#Region "Many To Many Helpers"

#End Region

#Region "Fetch"

        ''' <summary>
        ''' Creates a new record from the arguments and saves it as an insert. Every argument is a
        ''' non-nullable type, so Fk_Pessoal, Semestre and the three dates are always written as
        ''' values. Passing 0 or 1900-01-01 stores those values, not null.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Pessoal As Integer, ByVal varNifOrientador As String, ByVal varSemestre As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As New PessoalProfessorEstagiario()
            item.Fk_Pessoal = varFk_Pessoal
            item.NifOrientador = varNifOrientador
            item.Semestre = varSemestre
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy

            ' Save receives the name of the current web request's user when running under ASP.NET,
            ' and otherwise that of the thread's principal.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


        ''' <summary>
        ''' Overwrites the row with the given key using all nine other arguments, without loading it
        ''' first. Any column the caller does not want changed must therefore be passed its current
        ''' value.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_PessoalProfessorEstagiario As Integer, ByVal varFk_Pessoal As Integer, ByVal varNifOrientador As String, ByVal varSemestre As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As New PessoalProfessorEstagiario()
            item.Pk_PessoalProfessorEstagiario = varPk_PessoalProfessorEstagiario
            item.Fk_Pessoal = varFk_Pessoal
            item.NifOrientador = varNifOrientador
            item.Semestre = varSemestre
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy

            ' Without this, the record built by New() would still be marked new, and Save would
            ' insert a fresh row instead of updating the keyed one.
            item.IsNew = False

            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region


        ''' <summary>
        ''' Column name strings used by every property accessor; the key's name uses capital PK,
        ''' matching the schema.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A structure needs at least one instance member to compile, which this field
            ''' supplies; only the shared names are used.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_PessoalProfessorEstagiario As String = "PK_PessoalProfessorEstagiario"
            Public Shared Fk_Pessoal As String = "Fk_Pessoal"
            Public Shared NifOrientador As String = "NifOrientador"
            Public Shared Semestre As String = "Semestre"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
        End Structure

        ''' <summary>
        ''' Indices 0 to 9 follow the order in which GetTableSchema adds the columns; reading Schema
        ''' builds the schema first if needed.
        ''' </summary>
        Public Shared ReadOnly Property Pk_PessoalProfessorEstagiarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property NifOrientadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property SemestreColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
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
                Return Schema.Columns(9)
            End Get
        End Property

    End Class
#End Region
End Namespace
