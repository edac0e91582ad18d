' Maps rows of the Pessoal_AvaliacaoDesempAulasOBS table, reached through the
' "SubSonicProviderImagens" data provider, onto SubSonic ActiveRecord objects. A static table
' schema is built once and registered with that provider. After that, each instance reads and
' writes its columns through GetColumnValue and SetColumnValue, keyed by the names held in the
' nested Columns structure. Every constructor makes sure the schema exists first, then either
' marks the record as new or loads an existing row. Nullable integer and date columns are exposed
' as plain values with fallbacks (0 and 1900-01-01), and separate HasValue flags carry the real
' nulls. The shared Insert and Update methods build an instance from their arguments and save it
' under the current web or thread user name.
Option Strict On
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlGeneration.Schema
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the Pessoal_AvaliacaoDesempAulasOBS table.
    ''' </summary>
    <Serializable()> _
    Public Class Pessoal_AvaliacaoDesempAulasOB
        Inherits ActiveRecord(Of Pessoal_AvaliacaoDesempAulasOB)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record. The schema is set up before the defaults, so default values
        ''' can be applied against known columns. MarkNew then makes the next Save an insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this skips SetDefaults. Database defaults are
        ''' applied through ForceDefaults only when the flag is True; with False, the columns keep
        ''' no defaults at all.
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
        ''' Loads an existing row by primary key and does not call MarkNew. The defaults set just
        ''' before are only a starting point that the loaded values replace.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row whose named column equals the given value. The name should be one of the
        ''' strings in the Columns structure, so that it matches a schema column.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Called by every constructor and by the Schema property. The real work in GetTableSchema
        ''' is guarded, so repeated calls cost only a flag check.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Builds the schema lazily, so the shared column accessors and CreateQuery also work
        ''' before any instance has been constructed.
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
        ''' Describes all ten columns in a fixed order. The positional accessors such as
        ''' CreatedOnColumn read Schema.Columns(0) to (9), so adding, removing or reordering columns
        ''' here shifts what every one of those accessors returns.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            If Not IsSchemaInitialized Then
                ' The provider name here must match the one used in AddSchema below; otherwise
                ' queries would look for the schema in a different provider than the one the table
                ' was built for.
                Dim schema As New TableSchema.Table("Pessoal_AvaliacaoDesempAulasOBS", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_PessoalAvaliacaoDesempAulasOBS As New TableSchema.TableColumn(schema)
                ' The database column name uses an upper-case "PK_" while the property is spelled
                ' "Pk_". Column lookups use the strings in the Columns structure, which keep the
                ' upper-case form.
                colvarPk_PessoalAvaliacaoDesempAulasOBS.ColumnName = "PK_PessoalAvaliacaoDesempAulasOBS"
                colvarPk_PessoalAvaliacaoDesempAulasOBS.DataType = DbType.Int32
                colvarPk_PessoalAvaliacaoDesempAulasOBS.MaxLength = 0
                ' As an auto-increment key, this column is filled by the database on insert; the
                ' value assigned before an insert is not what identifies the new row.
                colvarPk_PessoalAvaliacaoDesempAulasOBS.AutoIncrement = True
                colvarPk_PessoalAvaliacaoDesempAulasOBS.IsNullable = False
                colvarPk_PessoalAvaliacaoDesempAulasOBS.IsPrimaryKey = True
                colvarPk_PessoalAvaliacaoDesempAulasOBS.IsForeignKey = False
                colvarPk_PessoalAvaliacaoDesempAulasOBS.IsReadOnly = False
                schema.Columns.Add(colvarPk_PessoalAvaliacaoDesempAulasOBS)

                Dim colvarFk_PessoalAulasObservadas As New TableSchema.TableColumn(schema)
                ' The schema does not mark this column as a foreign key (IsForeignKey is False),
                ' even though its name suggests one.
                colvarFk_PessoalAulasObservadas.ColumnName = "FK_PessoalAulasObservadas"
                colvarFk_PessoalAulasObservadas.DataType = DbType.Int32
                colvarFk_PessoalAulasObservadas.MaxLength = 0
                colvarFk_PessoalAulasObservadas.AutoIncrement = False
                colvarFk_PessoalAulasObservadas.IsNullable = True
                colvarFk_PessoalAulasObservadas.IsPrimaryKey = False
                colvarFk_PessoalAulasObservadas.IsForeignKey = False
                colvarFk_PessoalAulasObservadas.IsReadOnly = False
                schema.Columns.Add(colvarFk_PessoalAulasObservadas)

                Dim colvarNomeFicheiro As New TableSchema.TableColumn(schema)
                colvarNomeFicheiro.ColumnName = "NomeFicheiro"
                colvarNomeFicheiro.DataType = DbType.AnsiString
                ' MaxLength 100 on an AnsiString column bounds the file-name text stored per row.
                ' Longer names depend on the database to reject or truncate them.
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
                ' Integer.MaxValue marks the binary file content as unbounded in length rather
                ' than sized.
                colvarFicheiro.MaxLength = Integer.MaxValue
                colvarFicheiro.AutoIncrement = False
                colvarFicheiro.IsNullable = True
                colvarFicheiro.IsPrimaryKey = False
                colvarFicheiro.IsForeignKey = False
                colvarFicheiro.IsReadOnly = False
                schema.Columns.Add(colvarFicheiro)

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

                ' BaseSchema is assigned before the provider registration, so the Schema property
                ' can return it from then on.
                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderImagens").AddSchema("Pessoal_AvaliacaoDesempAulasOBS", schema)
            End If
        End Sub

#End Region

#Region "Query Accessors"

        ''' <summary>
        ''' Returns a query over this table. Through Schema, it triggers schema setup when none
        ''' exists yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("Pk_PessoalAvaliacaoDesempAulasOBS")> _
        Public Property Pk_PessoalAvaliacaoDesempAulasOBS() As Integer
            Get
                ' Read as a non-nullable Integer because the schema declares the key column as
                ' non-nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_PessoalAvaliacaoDesempAulasOBS)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_PessoalAvaliacaoDesempAulasOBS, value)
            End Set
        End Property

        ''' <summary>
        ''' The column is nullable, but this property is a plain Integer. A null reads back as 0, so
        ''' a stored 0 and a missing value look the same here; use Fk_PessoalAulasObservadasHasValue
        ''' to tell them apart.
        ''' </summary>
        <XmlAttribute("Fk_PessoalAulasObservadas")> _
        Public Property Fk_PessoalAulasObservadas() As Integer
            Get
                Dim varResult As Nullable(Of Integer)
                varResult = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalAulasObservadas)
                Return If(varResult Is Nothing, 0, _
                  varResult.Value)
            End Get
            Set(ByVal value As Integer)
                ' Always stores a concrete integer, so this setter can never write a null; only
                ' the HasValue setter can.
                SetColumnValue(Columns.Fk_PessoalAulasObservadas, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of serialization, so only the underlying value is written.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_PessoalAulasObservadasHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalAulasObservadas) Is Nothing, False, _
                  True)
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read first so that setting True on a column that already
                ' holds a value leaves it unchanged.
                Dim fk_PessoalAulasObservadas_val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalAulasObservadas)
                ' False clears the column to null. True on a null column stores 0, the same
                ' fallback the getter reports. For example, a null column set to True reads back
                ' as 0 and HasValue is True.
                If Not value Then
                    SetColumnValue(Columns.Fk_PessoalAulasObservadas, Nothing)
                ElseIf value And fk_PessoalAulasObservadas_val Is Nothing Then
                    SetColumnValue(Columns.Fk_PessoalAulasObservadas, 0)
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

        <XmlAttribute("Ficheiro")> _
        Public Property Ficheiro() As Byte()
            Get
                Return GetColumnValue(Of Byte())(Columns.Ficheiro)
            End Get
            Set(ByVal value As Byte())
                SetColumnValue(Columns.Ficheiro, value)
            End Set
        End Property

        ''' <summary>
        ''' A null CreatedOn reads back as 1900-01-01 instead of raising an error. Callers that need
        ''' to detect null should check CreatedOnHasValue rather than comparing dates.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim varResult As Nullable(Of DateTime)
                varResult = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                Return If(varResult Is Nothing, _
                  New DateTime(1900, 1, 1), _
                  varResult.Value)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing, False, _
                  True)
            End Get
            Set(ByVal value As Boolean)
                ' False stores null. True on a null column stores 1900-01-01, so the getter
                ' returns the same date before and after and only HasValue changes.
                Dim createdOn_val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And createdOn_val Is Nothing Then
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
        ''' Same null-to-1900-01-01 fallback as CreatedOn; ModifiedOnHasValue is the only way to see
        ''' a real null.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim varResult As Nullable(Of DateTime)
                varResult = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                Return If(varResult Is Nothing, _
                  New DateTime(1900, 1, 1), _
                  varResult.Value)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing, False, _
                  True)
            End Get
            Set(ByVal value As Boolean)
                Dim modifiedOn_val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And modifiedOn_val Is Nothing Then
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
        ''' Same null-to-1900-01-01 fallback as CreatedOn; a row with no DeletedOn still reports a
        ''' date here, so test DeletedOnHasValue instead.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim varResult As Nullable(Of DateTime)
                varResult = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                Return If(varResult Is Nothing, _
                  New DateTime(1900, 1, 1), _
                  varResult.Value)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing, False, _
                  True)
            End Get
            Set(ByVal value As Boolean)
                Dim deletedOn_val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And deletedOn_val Is Nothing Then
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

#Region "ActiveRecord Methods"

        ''' <summary>
        ''' Every argument goes through the non-nullable setters. The nullable integer and date
        ''' columns therefore always receive values, such as 0 or a DateTime, never null. The
        ''' primary key is not taken because the database generates it.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_PessoalAulasObservadas As Integer, ByVal varNomeFicheiro As String, ByVal varFicheiro As Byte(), ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As New Pessoal_AvaliacaoDesempAulasOB()

            item.Fk_PessoalAulasObservadas = varFk_PessoalAulasObservadas
            item.NomeFicheiro = varNomeFicheiro
            item.Ficheiro = varFicheiro
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy

            ' Inside a web request, the save is attributed to the request user's name; otherwise
            ' to the current thread principal's name. That name is passed to Save.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Builds a fresh object without reading the row first, then overwrites every column,
        ''' including CreatedOn and CreatedBy, with the arguments. Callers must pass the existing
        ''' values for any column they do not intend to change.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_PessoalAvaliacaoDesempAulasOBS As Integer, ByVal varFk_PessoalAulasObservadas As Integer, ByVal varNomeFicheiro As String, ByVal varFicheiro As Byte(), ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As New Pessoal_AvaliacaoDesempAulasOB()

            item.Pk_PessoalAvaliacaoDesempAulasOBS = varPk_PessoalAvaliacaoDesempAulasOBS
            item.Fk_PessoalAulasObservadas = varFk_PessoalAulasObservadas
            item.NomeFicheiro = varNomeFicheiro
            item.Ficheiro = varFicheiro
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy
            ' Clearing IsNew makes Save treat the object as an existing row identified by the key
            ' set above, rather than inserting a new one.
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
        ''' These accessors return columns by position in Schema.Columns, so each index must match
        ''' the order of the Add calls in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_PessoalAvaliacaoDesempAulasOBSColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        Public Shared ReadOnly Property Fk_PessoalAulasObservadasColumn() As TableSchema.TableColumn
            Get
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

        ''' <summary>
        ''' Holds the column names used as keys by every property getter and setter. Each string
        ''' must equal a ColumnName set in GetTableSchema.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, and this field
            ''' satisfies that rule; the structure is used only for its shared strings.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_PessoalAvaliacaoDesempAulasOBS As String = "PK_PessoalAvaliacaoDesempAulasOBS"
            Public Shared Fk_PessoalAulasObservadas As String = "FK_PessoalAulasObservadas"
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
