' Maps the M_ReuniaoEncarregadoEducacaoOrdemTrabalho table to a SubSonic ActiveRecord with seven
' columns. The table schema is built once per type and registered with the
' "SubSonicProviderEnsinoBasico" provider. Every constructor calls SetSQLProps before it applies
' defaults or loads a row, so the schema is ready before any column value is touched. Typed
' properties read and write column values by the database names held in the Columns structure.
' Nullable columns surface as plain Integer or DateTime values, using 0 or 1 January 1900 in place
' of null, and HasValue companions expose or clear the null state. Shared Insert and Update
' helpers build an item, fill every column and save it under the current user name.
Option Strict Off
Option Explicit On
Option Infer Off

Imports SubSonic
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' ActiveRecord class which wraps the M_ReuniaoEncarregadoEducacaoOrdemTrabalho table.
    ''' </summary>
    <Serializable()> _
 Public Class ReuniaoEncarregadoEducacaoOrdemTrabalho
        Inherits ActiveRecord(Of ReuniaoEncarregadoEducacaoOrdemTrabalho)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds the schema, applies the code-side defaults and then marks the record new, so a
        ''' later Save issues an insert rather than an update.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' SetDefaults is skipped here. When useDatabaseDefaults is True, ForceDefaults runs
        ''' instead. When it is False, no defaults are applied at all and the record starts with
        ''' empty column values before MarkNew.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Extra layer over the base SetDefaults. The constructors that load a row call it first,
        ''' so columns the loaded row does not fill keep their defaults.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' MarkNew is not called here. Whether the record counts as new or existing is left to what
        ''' LoadByKey finds for keyID.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName is matched as a database column name, so pass one of the Columns strings such
        ''' as Columns.OrdemTrabalho rather than a property name.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared so that the Schema property and the instance constructors can both trigger schema
        ''' setup without an instance.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Lazy accessor for the table schema. The first read from any shared member, such as
        ''' CreateQuery or a typed column property, builds the schema if no constructor has run yet.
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
            ' The IsSchemaInitialized guard keeps the column list from being rebuilt or registered
            ' again on every construction.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("M_ReuniaoEncarregadoEducacaoOrdemTrabalho", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                ' The schema is tied to the "SubSonicProviderEnsinoBasico" data service, so
                ' queries built from it run against that provider's connection.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_ReuniaoEncarregadoEducacaoOrdemTrabalho As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' The primary key is an auto-increment Int32 that cannot be null. On insert the
                ' database supplies its value; Update instead sets it explicitly to pick the row
                ' to change.
                colvarPk_ReuniaoEncarregadoEducacaoOrdemTrabalho.ColumnName = ReuniaoEncarregadoEducacaoOrdemTrabalho.Columns.Pk_ReuniaoEncarregadoEducacaoOrdemTrabalho
                colvarPk_ReuniaoEncarregadoEducacaoOrdemTrabalho.DataType = DbType.Int32
                colvarPk_ReuniaoEncarregadoEducacaoOrdemTrabalho.MaxLength = 0
                colvarPk_ReuniaoEncarregadoEducacaoOrdemTrabalho.AutoIncrement = True
                colvarPk_ReuniaoEncarregadoEducacaoOrdemTrabalho.IsNullable = False
                colvarPk_ReuniaoEncarregadoEducacaoOrdemTrabalho.IsPrimaryKey = True
                colvarPk_ReuniaoEncarregadoEducacaoOrdemTrabalho.IsForeignKey = False
                colvarPk_ReuniaoEncarregadoEducacaoOrdemTrabalho.IsReadOnly = False
                ' Columns are added in a fixed order, key first, and the typed column properties
                ' read them back by position (0 to 6). Inserting or reordering a column here
                ' shifts every one of those indexes.
                schema.Columns.Add(colvarPk_ReuniaoEncarregadoEducacaoOrdemTrabalho)

                Dim colvarFk_ReuniaoEncarregadoEducacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_ReuniaoEncarregadoEducacao.ColumnName = ReuniaoEncarregadoEducacaoOrdemTrabalho.Columns.Fk_ReuniaoEncarregadoEducacao
                colvarFk_ReuniaoEncarregadoEducacao.DataType = DbType.Int32
                colvarFk_ReuniaoEncarregadoEducacao.MaxLength = 0
                colvarFk_ReuniaoEncarregadoEducacao.AutoIncrement = False
                ' Nullable in the schema even though the Fk_ReuniaoEncarregadoEducacao property
                ' exposes a plain Integer. The HasValue companion property is the only way to tell
                ' a stored null from a stored 0.
                colvarFk_ReuniaoEncarregadoEducacao.IsNullable = True
                colvarFk_ReuniaoEncarregadoEducacao.IsPrimaryKey = False
                colvarFk_ReuniaoEncarregadoEducacao.IsForeignKey = False
                colvarFk_ReuniaoEncarregadoEducacao.IsReadOnly = False
                schema.Columns.Add(colvarFk_ReuniaoEncarregadoEducacao)

                Dim colvarOrdemTrabalho As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarOrdemTrabalho.ColumnName = ReuniaoEncarregadoEducacaoOrdemTrabalho.Columns.OrdemTrabalho
                ' AnsiString with MaxLength 255 describes a non-Unicode text column of up to 255
                ' characters for OrdemTrabalho. The CreatedBy and ModifiedBy columns below use the
                ' same type with a limit of 50.
                colvarOrdemTrabalho.DataType = DbType.AnsiString
                colvarOrdemTrabalho.MaxLength = 255
                colvarOrdemTrabalho.AutoIncrement = False
                colvarOrdemTrabalho.IsNullable = True
                colvarOrdemTrabalho.IsPrimaryKey = False
                colvarOrdemTrabalho.IsForeignKey = False
                colvarOrdemTrabalho.IsReadOnly = False
                schema.Columns.Add(colvarOrdemTrabalho)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = ReuniaoEncarregadoEducacaoOrdemTrabalho.Columns.CreatedOn
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = ReuniaoEncarregadoEducacaoOrdemTrabalho.Columns.CreatedBy
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = ReuniaoEncarregadoEducacaoOrdemTrabalho.Columns.ModifiedOn
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = ReuniaoEncarregadoEducacaoOrdemTrabalho.Columns.ModifiedBy
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                ' BaseSchema is set before registering, so later Schema reads return this
                ' instance. AddSchema lets the provider resolve the table by name when queries are
                ' built later.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_ReuniaoEncarregadoEducacaoOrdemTrabalho", schema)
            End If
        End Sub

        ''' <summary>
        ''' Going through Schema rather than BaseSchema ensures the schema exists even when no
        ''' record has been constructed yet.
        ''' </summary>
        Public Shared Function CreateQuery() As SubSonic.Query
            Return New SubSonic.Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("Pk_ReuniaoEncarregadoEducacaoOrdemTrabalho")> _
        Public Property Pk_ReuniaoEncarregadoEducacaoOrdemTrabalho() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_ReuniaoEncarregadoEducacaoOrdemTrabalho)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_ReuniaoEncarregadoEducacaoOrdemTrabalho, value)
            End Set
        End Property

        <XmlAttribute("Fk_ReuniaoEncarregadoEducacao")> _
        Public Property Fk_ReuniaoEncarregadoEducacao() As Integer
            Get
                ' A null column reads as 0. For example, a row with FK_ReuniaoEncarregadoEducacao
                ' NULL and a row holding 0 both return 0 here; check
                ' Fk_ReuniaoEncarregadoEducacaoHasValue to tell them apart.
                Dim value As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ReuniaoEncarregadoEducacao)
                If Not value.HasValue Then
                    Return 0
                Else
                    Return value.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_ReuniaoEncarregadoEducacao, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_ReuniaoEncarregadoEducacaoHasValue() As Boolean
            Get
                ' True only when the underlying column value is not null. This does not depend on
                ' the value being non-zero.
                If (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ReuniaoEncarregadoEducacao).HasValue) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Setting False writes Nothing, which stores a null. Setting True stores 0 only
                ' when the column is currently null. For example, if the column already holds 7,
                ' setting True leaves 7 in place.
                Dim current As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ReuniaoEncarregadoEducacao)
                If Not value Then
                    SetColumnValue(Columns.Fk_ReuniaoEncarregadoEducacao, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.Fk_ReuniaoEncarregadoEducacao, 0)
                End If
            End Set
        End Property

        <XmlAttribute("OrdemTrabalho")> _
        Public Property OrdemTrabalho() As String
            Get
                Return GetColumnValue(Of String)(Columns.OrdemTrabalho)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.OrdemTrabalho, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As DateTime
                Dim value As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value.HasValue Then
                    ' A null CreatedOn is reported as 1 January 1900 rather than throwing. Code
                    ' that compares dates should check CreatedOnHasValue first.
                    result = New DateTime(1900, 1, 1)
                Else
                    result = value.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim current As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not current.HasValue Then
                    ' Marking the date as present when it is null fills it with the same 1 January
                    ' 1900 value the getter reports for null. The stored value and the value read
                    ' back therefore match.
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
                Dim result As DateTime
                Dim value As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value.HasValue Then
                    ' Same null handling as CreatedOn: a null ModifiedOn reads as 1 January 1900.
                    result = New DateTime(1900, 1, 1)
                Else
                    result = value.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim current As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not current.HasValue Then
                    ' As with CreatedOnHasValue, True fills a null ModifiedOn with 1 January 1900
                    ' and keeps any existing date.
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

#Region "Active Record Helpers"

        ''' <summary>
        ''' Creates and saves a new row in one call. Because the parameters are plain Integer and
        ''' DateTime, the foreign key and both dates are always written with a value, never null;
        ''' pass 0 or a date explicitly.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_ReuniaoEncarregadoEducacao As Integer, _
                                 ByVal varOrdemTrabalho As String, _
                                 ByVal varCreatedOn As DateTime, _
                                 ByVal varCreatedBy As String, _
                                 ByVal varModifiedOn As DateTime, _
                                 ByVal varModifiedBy As String)
            Dim item As ReuniaoEncarregadoEducacaoOrdemTrabalho = New ReuniaoEncarregadoEducacaoOrdemTrabalho()

            item.Fk_ReuniaoEncarregadoEducacao = varFk_ReuniaoEncarregadoEducacao

            item.OrdemTrabalho = varOrdemTrabalho

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The user name passed to Save comes from the web request's user when an HttpContext
            ' exists, and otherwise from the thread's current principal. The same helper therefore
            ' works both inside and outside a web request.
            If (System.Web.HttpContext.Current Is Nothing) Then
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            Else
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Does not load the existing row first. Every column, including the Created fields, is
        ''' overwritten with the arguments, so callers must pass the values they want kept.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_ReuniaoEncarregadoEducacaoOrdemTrabalho As Integer, _
                                 ByVal varFk_ReuniaoEncarregadoEducacao As Integer, _
                                 ByVal varOrdemTrabalho As String, _
                                 ByVal varCreatedOn As DateTime, _
                                 ByVal varCreatedBy As String, _
                                 ByVal varModifiedOn As DateTime, _
                                 ByVal varModifiedBy As String)
            Dim item As ReuniaoEncarregadoEducacaoOrdemTrabalho = New ReuniaoEncarregadoEducacaoOrdemTrabalho()

            item.Pk_ReuniaoEncarregadoEducacaoOrdemTrabalho = varPk_ReuniaoEncarregadoEducacaoOrdemTrabalho

            item.Fk_ReuniaoEncarregadoEducacao = varFk_ReuniaoEncarregadoEducacao

            item.OrdemTrabalho = varOrdemTrabalho

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The item was built through the default constructor, which marked it new. Clearing
            ' IsNew makes Save update the row whose key was set above instead of inserting a
            ' duplicate.
            item.IsNew = False

            If (System.Web.HttpContext.Current Is Nothing) Then
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            Else
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Index 0 matches the first column added in GetTableSchema; each typed column property
        ''' below uses the next position in that same order.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ReuniaoEncarregadoEducacaoOrdemTrabalhoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ReuniaoEncarregadoEducacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property OrdemTrabalhoColumn() As TableSchema.TableColumn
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
        ''' Holds the database column names used by the properties and by LoadByParam. The key names
        ''' are spelled "PK_" and "FK_", while the matching properties are named Pk_ and Fk_.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, which this field
            ''' provides; the names themselves are all Shared.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_ReuniaoEncarregadoEducacaoOrdemTrabalho As String = "PK_ReuniaoEncarregadoEducacaoOrdemTrabalho"
            Public Shared Fk_ReuniaoEncarregadoEducacao As String = "FK_ReuniaoEncarregadoEducacao"
            Public Shared OrdemTrabalho As String = "OrdemTrabalho"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region
    End Class
End Namespace
