' Describes one table of the "SubSonicProviderEnsinoBasico" data provider as a SubSonic
' ActiveRecord, so each row can be read, edited and saved as an object. Every constructor calls
' SetSQLProps first, which builds the table schema on first use and stores it in BaseSchema. Only
' after that can defaults be applied or a row be loaded. Each property reads or writes a column by
' a name from the Columns structure. The typed column accessors look columns up by the position at
' which GetTableSchema added them. The shared Insert and Update helpers fill a fresh object from
' arguments and save it under the name of the current user.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALENSINOBASICO

    ''' <summary>
    ''' ActiveRecord class which wraps the CA_ResultadosEsperados table.
    ''' </summary>
    <Serializable()> _
    Public Class ResultadosEsperado
        Inherits ActiveRecord(Of ResultadosEsperado)

#Region "Constructors"

        ''' <summary>
        ''' Creates an unsaved record with the code-side defaults; MarkNew makes the next Save
        ''' insert a row rather than update one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Creates an unsaved record. Passing True applies the database defaults via ForceDefaults;
        ''' passing False leaves every column unset, because SetDefaults is not called on this path.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then ForceDefaults()
            MarkNew()
        End Sub

        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID. The object is not marked new here, so
        ''' saving it afterwards writes back to that row.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row by matching one column, named as in Columns, against a value. The defaults
        ''' set just before act as the starting values.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Every constructor calls this before touching column values, since the base class needs
        ''' the schema to know the column list.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema on first access, so shared callers such as CreateQuery and the typed
        ''' column accessors work even before any instance exists.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then SetSQLProps()
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()
            ' The IsSchemaInitialized guard keeps repeated constructor calls from rebuilding the
            ' column list or registering the table again.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table
                ' The provider name must match a configured SubSonic provider; the same name is
                ' used again below when the schema is registered.
                schemaTable = New TableSchema.Table("CA_ResultadosEsperados", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schemaTable.Columns = New TableSchema.TableColumnCollection
                schemaTable.SchemaName = "dbo"
                'columns

                Dim colvarPk_ResultadoEsperado As New TableSchema.TableColumn(schemaTable)
                colvarPk_ResultadoEsperado.ColumnName = "Pk_ResultadoEsperado"
                colvarPk_ResultadoEsperado.DataType = DbType.Int32
                colvarPk_ResultadoEsperado.MaxLength = 0
                ' As an identity column the key is produced by the database on insert, so Insert
                ' leaves it unset.
                colvarPk_ResultadoEsperado.AutoIncrement = True
                colvarPk_ResultadoEsperado.IsNullable = False
                colvarPk_ResultadoEsperado.IsPrimaryKey = True
                colvarPk_ResultadoEsperado.IsForeignKey = False
                colvarPk_ResultadoEsperado.IsReadOnly = False
                schemaTable.Columns.Add(colvarPk_ResultadoEsperado)

                ' Although the name suggests a foreign key, the column is flagged IsForeignKey
                ' False. That matches the empty foreign-key regions further down, so no
                ' related-object navigation is generated.
                Dim colvarFk_NivelEnsino As New TableSchema.TableColumn(schemaTable)
                colvarFk_NivelEnsino.ColumnName = "Fk_NivelEnsino"
                colvarFk_NivelEnsino.DataType = DbType.Int32
                colvarFk_NivelEnsino.MaxLength = 0
                colvarFk_NivelEnsino.AutoIncrement = False
                colvarFk_NivelEnsino.IsNullable = False
                colvarFk_NivelEnsino.IsPrimaryKey = False
                colvarFk_NivelEnsino.IsForeignKey = False
                colvarFk_NivelEnsino.IsReadOnly = False
                schemaTable.Columns.Add(colvarFk_NivelEnsino)

                Dim colvarFk_Disciplina As New TableSchema.TableColumn(schemaTable)
                colvarFk_Disciplina.ColumnName = "Fk_Disciplina"
                colvarFk_Disciplina.DataType = DbType.Int32
                colvarFk_Disciplina.MaxLength = 0
                colvarFk_Disciplina.AutoIncrement = False
                colvarFk_Disciplina.IsNullable = False
                colvarFk_Disciplina.IsPrimaryKey = False
                colvarFk_Disciplina.IsForeignKey = False
                colvarFk_Disciplina.IsReadOnly = False
                schemaTable.Columns.Add(colvarFk_Disciplina)

                Dim colvarDescricao As New TableSchema.TableColumn(schemaTable)
                colvarDescricao.ColumnName = "Descricao"
                ' AnsiString with a limit of 500 characters means a non-Unicode varchar column,
                ' and it must not be null.
                colvarDescricao.DataType = DbType.AnsiString
                colvarDescricao.MaxLength = 500
                colvarDescricao.AutoIncrement = False
                colvarDescricao.IsNullable = False
                colvarDescricao.IsPrimaryKey = False
                colvarDescricao.IsForeignKey = False
                colvarDescricao.IsReadOnly = False
                schemaTable.Columns.Add(colvarDescricao)

                Dim colvarAnoLectivo As New TableSchema.TableColumn(schemaTable)
                colvarAnoLectivo.ColumnName = "AnoLectivo"
                colvarAnoLectivo.DataType = DbType.Int32
                colvarAnoLectivo.MaxLength = 0
                colvarAnoLectivo.AutoIncrement = False
                colvarAnoLectivo.IsNullable = False
                colvarAnoLectivo.IsPrimaryKey = False
                colvarAnoLectivo.IsForeignKey = False
                colvarAnoLectivo.IsReadOnly = False
                schemaTable.Columns.Add(colvarAnoLectivo)

                ' The four audit columns below are the only nullable ones. That is why their date
                ' properties have HasValue companions.
                Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedBy)

                ' BaseSchema is assigned before the table is registered, so lookups made through
                ' the provider find the same schema object this class uses.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_ResultadosEsperados", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Returns a new SubSonic Query over this table each time. Calling Schema guarantees that
        ''' the schema is initialised first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("Pk_ResultadoEsperado")> _
        Public Property Pk_ResultadoEsperado() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_ResultadoEsperado)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_ResultadoEsperado, value)
            End Set
        End Property

        <XmlAttribute("Fk_NivelEnsino")> _
        Public Property Fk_NivelEnsino() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_NivelEnsino)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_NivelEnsino, value)
            End Set
        End Property

        <XmlAttribute("Fk_Disciplina")> _
        Public Property Fk_Disciplina() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Disciplina)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Disciplina, value)
            End Set
        End Property

        <XmlAttribute("Descricao")> _
        Public Property Descricao() As String
            Get
                Return GetColumnValue(Of String)(Columns.Descricao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Descricao, value)
            End Set
        End Property

        <XmlAttribute("AnoLectivo")> _
        Public Property AnoLectivo() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.AnoLectivo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLectivo, value)
            End Set
        End Property

        ''' <summary>
        ''' A database NULL is reported as 1900-01-01, so a null and a stored date of 1900-01-01
        ''' cannot be told apart here; use CreatedOnHasValue to distinguish them.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not current.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return current.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML serialisation because it only reflects whether CreatedOn is null and
        ''' is not a column of its own.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                ' Setting False clears the column to NULL. Setting True writes 1900-01-01 only
                ' when the column is currently null, so a real date already stored is kept.
                If value = False Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value = True And Not current.HasValue Then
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
        ''' Same null handling as CreatedOn: a NULL reads back as 1900-01-01.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not current.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return current.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                ' Same rules as CreatedOnHasValue: False clears the column, while True fills in
                ' 1900-01-01 only if it is empty.
                If value = False Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value = True And Not current.HasValue Then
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

#Region "ForeignKey Properties"


#End Region

#Region "Objects With Foreign Keys"


#End Region

#Region "ActiveRecord Support"

#Region "Create, Save, SaveAndReturn, Update, Destroy"

        ''' <summary>
        ''' Inserts one row without returning the object, so the generated key is not given back to
        ''' the caller. Because the date parameters are non-nullable DateTime values, CreatedOn and
        ''' ModifiedOn are always written and never left NULL by this path.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_NivelEnsino As Integer, ByVal varFk_Disciplina As Integer, ByVal varDescricao As String, ByVal varAnoLectivo As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New ResultadosEsperado()

            item.Fk_NivelEnsino = varFk_NivelEnsino

            item.Fk_Disciplina = varFk_Disciplina

            item.Descricao = varDescricao

            item.AnoLectivo = varAnoLectivo

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Inside a web request the audit user is the request's identity name; otherwise the
            ' thread's principal is used, as in services or tests.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites an existing row without loading it first. Every column is replaced by the
        ''' given arguments, so callers must pass the current values for the fields they do not mean
        ''' to change.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_ResultadoEsperado As Integer, ByVal varFk_NivelEnsino As Integer, ByVal varFk_Disciplina As Integer, ByVal varDescricao As String, ByVal varAnoLectivo As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New ResultadosEsperado()

            item.Pk_ResultadoEsperado = varPk_ResultadoEsperado

            item.Fk_NivelEnsino = varFk_NivelEnsino

            item.Fk_Disciplina = varFk_Disciplina

            item.Descricao = varDescricao

            item.AnoLectivo = varAnoLectivo

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The parameterless constructor marked the object as new. Clearing IsNew makes Save
            ' issue an update keyed on Pk_ResultadoEsperado instead of an insert.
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
        ''' Positions 0 to 8 follow the order in which GetTableSchema adds the columns; if that
        ''' order changes, these accessors must change too.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ResultadoEsperadoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_NivelEnsinoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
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

#End Region

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' The shared string fields give the column names used by every property getter and setter.
        ''' Each must equal the ColumnName set in GetTableSchema, or reads and writes will target a
        ''' column that does not exist.
        ''' </summary>
        Public Structure Columns

            Dim x As Integer

            Public Shared Pk_ResultadoEsperado As String = "Pk_ResultadoEsperado"

            Public Shared Fk_NivelEnsino As String = "Fk_NivelEnsino"

            Public Shared Fk_Disciplina As String = "Fk_Disciplina"

            Public Shared Descricao As String = "Descricao"

            Public Shared AnoLectivo As String = "AnoLectivo"

            Public Shared CreatedOn As String = "CreatedOn"

            Public Shared CreatedBy As String = "CreatedBy"

            Public Shared ModifiedOn As String = "ModifiedOn"

            Public Shared ModifiedBy As String = "ModifiedBy"

        End Structure

#End Region

    End Class

End Namespace
