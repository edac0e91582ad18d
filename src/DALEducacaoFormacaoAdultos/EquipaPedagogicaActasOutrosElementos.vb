' Maps one row of the M_EquipaPedagogicaActasOutrosElementos table as a SubSonic ActiveRecord: an
' autoincrement key, an optional integer link, two text fields and four audit fields. Every
' constructor first builds and registers the shared table schema, then either sets defaults or
' loads a row, so the schema exists before any column value is read or written. Typed properties
' read and write values by the names held in the Columns structure. The shared Insert and Update
' helpers fill a fresh instance and save it under the current user's name. The typed column
' accessors at the end pick columns by position, so they depend on the order in which columns are
' added.
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALEducacaoFormacaoAdultos
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the M_EquipaPedagogicaActasOutrosElementos table.
    ''' </summary>
    <Serializable()> _
    Public Class EquipaPedagogicaActasOutrosElementos
        Inherits ActiveRecord(Of EquipaPedagogicaActasOutrosElementos)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record: defaults come from SetDefaults, and MarkNew makes the next
        ''' Save an insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Skips SetDefaults; ForceDefaults supplies the initial values only when
        ''' useDatabaseDefaults is True, otherwise columns start without defaults. The record is
        ''' still marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub


        ''' <summary>
        ''' Wraps SetDefaults so the constructors that need defaults share one step.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Defaults are applied before LoadByKey, so values loaded for the row with key keyID
        ''' replace them.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row where columnName equals columnValue; columnName is a database column name,
        ''' such as the strings in Columns.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Called first in every constructor so the schema exists before defaults are set or a row
        ''' is loaded.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema Accessor"

        ''' <summary>
        ''' Builds the schema lazily on first access, so shared members such as CreateQuery and the
        ''' typed column accessors work before any instance exists.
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
        ''' The body runs only while IsSchemaInitialized is False. It declares each column with its
        ''' type, size and key flags, stores the table in BaseSchema and registers it with the
        ''' SubSonicProviderEFA provider under the table name so queries can resolve it.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("M_EquipaPedagogicaActasOutrosElementos", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkEquipaPedagogicaActas As New TableSchema.TableColumn(schema)
                ' The only key column; it is autoincrement, so the database assigns its value on
                ' insert and the Insert helper never sets it.
                colvarPkEquipaPedagogicaActas.ColumnName = "PK_EquipaPedagogicaActasOutrosElementos"
                colvarPkEquipaPedagogicaActas.DataType = DbType.Int32
                colvarPkEquipaPedagogicaActas.MaxLength = 0
                colvarPkEquipaPedagogicaActas.AutoIncrement = True
                colvarPkEquipaPedagogicaActas.IsNullable = False
                colvarPkEquipaPedagogicaActas.IsPrimaryKey = True
                colvarPkEquipaPedagogicaActas.IsForeignKey = False
                colvarPkEquipaPedagogicaActas.IsReadOnly = False

                schema.Columns.Add(colvarPkEquipaPedagogicaActas)

                Dim colvarFkEquipaPedagogicaActas As New TableSchema.TableColumn(schema)
                colvarFkEquipaPedagogicaActas.ColumnName = "FK_EquipaPedagogicaActas"
                colvarFkEquipaPedagogicaActas.DataType = DbType.Int32
                colvarFkEquipaPedagogicaActas.MaxLength = 0
                colvarFkEquipaPedagogicaActas.AutoIncrement = False
                ' Nullable integer column; despite its name, it is not flagged as a foreign key,
                ' so the schema records no relation for it.
                colvarFkEquipaPedagogicaActas.IsNullable = True
                colvarFkEquipaPedagogicaActas.IsPrimaryKey = False
                colvarFkEquipaPedagogicaActas.IsForeignKey = False
                colvarFkEquipaPedagogicaActas.IsReadOnly = False

                schema.Columns.Add(colvarFkEquipaPedagogicaActas)

                Dim colvarDisciplina As New TableSchema.TableColumn(schema)
                colvarDisciplina.ColumnName = "Disciplina"
                colvarDisciplina.DataType = DbType.AnsiString
                ' AnsiString maps to non-Unicode text. Disciplina and Professor allow up to 255
                ' characters, and CreatedBy and ModifiedBy allow up to 50.
                colvarDisciplina.MaxLength = 255
                colvarDisciplina.AutoIncrement = False
                colvarDisciplina.IsNullable = True
                colvarDisciplina.IsPrimaryKey = False
                colvarDisciplina.IsForeignKey = False
                colvarDisciplina.IsReadOnly = False

                schema.Columns.Add(colvarDisciplina)

                Dim colvarProfessor As New TableSchema.TableColumn(schema)
                colvarProfessor.ColumnName = "Professor"
                colvarProfessor.DataType = DbType.AnsiString
                colvarProfessor.MaxLength = 255
                colvarProfessor.AutoIncrement = False
                colvarProfessor.IsNullable = True
                colvarProfessor.IsPrimaryKey = False
                colvarProfessor.IsForeignKey = False
                colvarProfessor.IsReadOnly = False

                schema.Columns.Add(colvarProfessor)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                ' All four audit columns are nullable; the date properties below read a null date
                ' as 1 January 1900.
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

                ' Assigned before registration so the Schema property returns this table from now
                ' on.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEFA").AddSchema("M_EquipaPedagogicaActasOutrosElementos", schema)
            End If
        End Sub

#End Region

#Region "Query Accessor"

        ''' <summary>
        ''' Returns a SubSonic Query bound to this table, building the schema first if needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("Pk_EquipaPedagogicaActasOutrosElementos")> _
        Public Property Pk_EquipaPedagogicaActasOutrosElementos() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_EquipaPedagogicaActasOutrosElementos)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_EquipaPedagogicaActasOutrosElementos, value)
            End Set
        End Property


        ''' <summary>
        ''' The column may be null, but this getter returns 0 for null, so 0 can mean either no
        ''' value or a stored zero; Fk_EquipaPedagogicaActasHasValue tells them apart.
        ''' </summary>
        <XmlAttribute("Fk_EquipaPedagogicaActas")> _
        Public Property Fk_EquipaPedagogicaActas() As Integer
            Get
                Dim resultDateTime As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EquipaPedagogicaActas)
                Return If(resultDateTime.HasValue, resultDateTime.Value, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_EquipaPedagogicaActas, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False stores null. Setting True stores 0 only when the column is null and leaves
        ''' an existing value alone; for example, a null column becomes 0, while a stored 12 stays
        ''' 12. The property is kept out of XML serialization.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_EquipaPedagogicaActasHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EquipaPedagogicaActas).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim dateValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EquipaPedagogicaActas)

                If Not value Then
                    SetColumnValue(Columns.Fk_EquipaPedagogicaActas, Nothing)
                ElseIf value And Not dateValue.HasValue Then
                    SetColumnValue(Columns.Fk_EquipaPedagogicaActas, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Disciplina")> _
        Public Property Disciplina() As String
            Get
                Return GetColumnValue(Of String)(Columns.Disciplina)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Disciplina, value)
            End Set
        End Property

        <XmlAttribute("Professor")> _
        Public Property Professor() As String
            Get
                Return GetColumnValue(Of String)(Columns.Professor)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Professor, value)
            End Set
        End Property

        ''' <summary>
        ''' A null date reads as 1 January 1900, so a caller cannot tell a missing date from that
        ''' exact date without CreatedOnHasValue.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim resultDateTime As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                Return If(resultDateTime.HasValue, resultDateTime.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Follows the same rules as Fk_EquipaPedagogicaActasHasValue. Setting True on a null date
        ''' stores 1 January 1900, and setting False stores null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim dateValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)

                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not dateValue.HasValue Then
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

        ''' <summary>
        ''' Uses the same null-to-1900 mapping as CreatedOn; ModifiedOnHasValue distinguishes the
        ''' two cases.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim resultDateTime As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                Return If(resultDateTime.HasValue, resultDateTime.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim dateValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)

                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not dateValue.HasValue Then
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

#Region "PrimaryKey Methods"


#End Region

#Region "Foreign Keys"


#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Holds the database column names used as keys by GetColumnValue and SetColumnValue. Each
        ''' string must match the ColumnName given in GetTableSchema, including the upper-case PK
        ''' and FK prefixes, even where the property name uses different case.
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            Public Shared Pk_EquipaPedagogicaActasOutrosElementos As String = "PK_EquipaPedagogicaActasOutrosElementos"
            Public Shared Fk_EquipaPedagogicaActas As String = "FK_EquipaPedagogicaActas"
            Public Shared Disciplina As String = "Disciplina"
            Public Shared Professor As String = "Professor"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region

#Region "Shared Insert Helper"

        ''' <summary>
        ''' Inserts a new row from the arguments. Every value goes through the typed setters, so the
        ''' link column and both dates are always written and never left null; leaving them null
        ''' requires an instance and the HasValue properties.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_EquipaPedagogicaActas As Integer, ByVal varDisciplina As String, ByVal varProfessor As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim newRecord As New EquipaPedagogicaActasOutrosElementos()

            newRecord.Fk_EquipaPedagogicaActas = varFk_EquipaPedagogicaActas
            newRecord.Disciplina = varDisciplina
            newRecord.Professor = varProfessor
            newRecord.CreatedOn = varCreatedOn
            newRecord.CreatedBy = varCreatedBy
            newRecord.ModifiedOn = varModifiedOn
            newRecord.ModifiedBy = varModifiedBy

            ' Passes the web request's user name to Save under ASP.NET; outside a request, it
            ' passes the name of the current thread principal.
            If HttpContext.Current IsNot Nothing Then
                newRecord.Save(HttpContext.Current.User.Identity.Name)
            Else
                newRecord.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Shared Update Helper"

        ''' <summary>
        ''' Overwrites every non-key column of the row with the given key. A column that should not
        ''' change must still be passed its current value.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_EquipaPedagogicaActasOutrosElementos As Integer, ByVal varFk_EquipaPedagogicaActas As Integer, ByVal varDisciplina As String, ByVal varProfessor As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim newRecord As New EquipaPedagogicaActasOutrosElementos()

            newRecord.Pk_EquipaPedagogicaActasOutrosElementos = varPk_EquipaPedagogicaActasOutrosElementos
            newRecord.Fk_EquipaPedagogicaActas = varFk_EquipaPedagogicaActas
            newRecord.Disciplina = varDisciplina
            newRecord.Professor = varProfessor
            newRecord.CreatedOn = varCreatedOn
            newRecord.CreatedBy = varCreatedBy
            newRecord.ModifiedOn = varModifiedOn
            newRecord.ModifiedBy = varModifiedBy

            ' A fresh instance starts marked new. Clearing IsNew makes Save update the existing
            ' row with this key rather than insert a new one.
            newRecord.IsNew = False

            If HttpContext.Current IsNot Nothing Then
                newRecord.Save(HttpContext.Current.User.Identity.Name)
            Else
                newRecord.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Each typed accessor picks a column by its position in Schema.Columns, which follows the
        ''' Add order in GetTableSchema: key 0, link 1, Disciplina 2, Professor 3, and then
        ''' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy as 4 to 7. Reordering those Add calls
        ''' would make these accessors return the wrong column.
        ''' </summary>
        Public Shared ReadOnly Property Pk_EquipaPedagogicaActasOutrosElementosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EquipaPedagogicaActasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property DisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property ProfessorColumn() As TableSchema.TableColumn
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
                ' Index 7 is the eighth and final column added in GetTableSchema.
                Return Schema.Columns(7)
            End Get
        End Property

#End Region
    End Class
End Namespace
