' Maps rows of the dbo.PlanoAplicacaoVerbas table onto an ActiveRecord object with nine columns:
' an auto-increment integer key, four nullable integers, two nullable timestamps and two nullable
' strings of up to 255 characters. Every constructor first builds the shared table schema, which
' happens once and registers it with the SubSonicProviderInovarPessoal provider, and then either
' prepares a new record or loads an existing one. The typed properties read and write values by
' the column names kept in the nested Columns structure. For nullable integers and dates they turn
' a database null into 0 or 1 January 1900, and companion HasValue properties report and set the
' null state. The shared Insert and Update helpers build an instance from plain arguments and save
' it under the current web or thread user's name, while the shared column accessors index the
' schema by the order in which columns were added.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports System.Data.SqlClient

Namespace LorroTix.DALPESSOAL

    ''' <summary>
    ''' Table: PlanoAplicacaoVerbas
    ''' Primary Key: PK_PlanoAplicacaoVerbas
    ''' </summary>

    <Serializable> _
    Public Class PlanoAplicacaoVerba
        Inherits ActiveRecord(Of PlanoAplicacaoVerba)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds the schema before anything else so the column definitions exist when defaults are
        ''' applied, then flags the instance as new with MarkNew.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is False no defaults are applied at all, because this path
        ''' skips InitSetDefaults. When it is True, ForceDefaults runs instead. Either way the
        ''' instance ends up marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' The common path the other constructors use to apply SetDefaults; the Boolean constructor
        ''' is the only one that bypasses it.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key value after defaults are set; unlike the first two
        ''' constructors it does not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by matching one column against a value. The name is expected to be a database
        ''' column name such as one of the strings in Columns, e.g. Columns.Ano.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared so that the Schema property can build the table definition without an instance.
        ''' Repeated calls from every constructor cost little because GetTableSchema checks
        ''' IsSchemaInitialized first.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Shadows the base schema accessor, so reading Schema on this type builds the table
        ''' definition lazily even if no constructor has run yet. CreateQuery and the column
        ''' accessors both read it this way.
        ''' </summary>
        Public Shared Shadows ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()

            ' Skips the whole build once the schema is initialized, so later calls leave
            ' BaseSchema and the provider registration as they are.
            If (Not IsSchemaInitialized) Then

                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("PlanoAplicacaoVerbas", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                ' Columns are added in a fixed order, and that position is the index the shared
                ' column accessors use: key 0, FK_Escola 1, Ano 2, Mes 3, FonteFinanciamento 4,
                ' CreatedOn 5, CreatedBy 6, ModifiedOn 7, ModifiedBy 8. Inserting or reordering an
                ' Add shifts every later index.
                Dim colvarPk_PlanoAplicacaoVerbas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_PlanoAplicacaoVerbas.ColumnName = "PK_PlanoAplicacaoVerbas"
                colvarPk_PlanoAplicacaoVerbas.DataType = DbType.Int32
                colvarPk_PlanoAplicacaoVerbas.MaxLength = 0
                ' The key is the only non-nullable column and is generated by the database, which
                ' is why Insert never assigns it.
                colvarPk_PlanoAplicacaoVerbas.AutoIncrement = True
                colvarPk_PlanoAplicacaoVerbas.IsNullable = False
                colvarPk_PlanoAplicacaoVerbas.IsPrimaryKey = True
                colvarPk_PlanoAplicacaoVerbas.IsForeignKey = False
                colvarPk_PlanoAplicacaoVerbas.IsReadOnly = False

                schema.Columns.Add(colvarPk_PlanoAplicacaoVerbas)

                Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Escola.ColumnName = "FK_Escola"
                colvarFk_Escola.DataType = DbType.Int32
                colvarFk_Escola.MaxLength = 0
                colvarFk_Escola.AutoIncrement = False
                colvarFk_Escola.IsNullable = True
                colvarFk_Escola.IsPrimaryKey = False
                ' Despite its name, FK_Escola is declared as neither a primary nor a foreign key
                ' in this schema, matching the empty foreign key regions below.
                colvarFk_Escola.IsForeignKey = False
                colvarFk_Escola.IsReadOnly = False

                schema.Columns.Add(colvarFk_Escola)

                Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAno.ColumnName = "Ano"
                colvarAno.DataType = DbType.Int32
                colvarAno.MaxLength = 0
                colvarAno.AutoIncrement = False
                colvarAno.IsNullable = True
                colvarAno.IsPrimaryKey = False
                colvarAno.IsForeignKey = False
                colvarAno.IsReadOnly = False

                schema.Columns.Add(colvarAno)

                Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarMes.ColumnName = "Mes"
                colvarMes.DataType = DbType.Int32
                colvarMes.MaxLength = 0
                colvarMes.AutoIncrement = False
                colvarMes.IsNullable = True
                colvarMes.IsPrimaryKey = False
                colvarMes.IsForeignKey = False
                colvarMes.IsReadOnly = False

                schema.Columns.Add(colvarMes)

                Dim colvarFonteFinanciamento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFonteFinanciamento.ColumnName = "FonteFinanciamento"
                colvarFonteFinanciamento.DataType = DbType.Int32
                colvarFonteFinanciamento.MaxLength = 0
                colvarFonteFinanciamento.AutoIncrement = False
                colvarFonteFinanciamento.IsNullable = True
                colvarFonteFinanciamento.IsPrimaryKey = False
                colvarFonteFinanciamento.IsForeignKey = False
                colvarFonteFinanciamento.IsReadOnly = False

                schema.Columns.Add(colvarFonteFinanciamento)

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
                ' The two string columns are AnsiString with a 255-character limit; they are the
                ' only columns with a nonzero MaxLength.
                colvarCreatedBy.MaxLength = 255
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
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False

                schema.Columns.Add(colvarModifiedBy)

                ' Storing the finished schema in BaseSchema is what lets the Schema property stop
                ' calling SetSQLProps on later reads.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("PlanoAplicacaoVerbas", schema)
            End If
        End Sub

        ''' <summary>
        ''' Starts a query over this table from the shared schema, so no instance has to be created
        ''' first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("Pk_PlanoAplicacaoVerbas")> _
        Public Shadows Property Pk_PlanoAplicacaoVerbas() As Integer
            Get
                ' Read as a plain Integer with no null handling, because the schema declares the
                ' key non-nullable, unlike the other integer columns.
                Return GetColumnValue(Of Integer)(Columns.Pk_PlanoAplicacaoVerbas)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_PlanoAplicacaoVerbas, value)
            End Set
        End Property

        <XmlAttribute("Fk_Escola")> _
        Public Shadows Property Fk_Escola() As Integer
            Get
                ' A null column reads as 0, so a stored 0 and a missing school look identical
                ' here; use Fk_EscolaHasValue to tell them apart.
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Setting always stores a number, so this property alone can never write a null;
                ' set Fk_EscolaHasValue to False to clear the column.
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Shadows Property Fk_EscolaHasValue() As Boolean
            Get
                ' True exactly when the column currently holds a non-null value.
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False clears the column to null. True only fills a null column with 0 and leaves
                ' an existing value alone, so a school id of 7 stays 7.
                If Not value Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf value And GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing Then
                    SetColumnValue(Columns.Fk_Escola, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("Ano")> _
        Public Shadows Property Ano() As Integer
            Get
                ' Uses the same null-to-0 rule as Fk_Escola, so an unset year reads as 0 and only
                ' AnoHasValue distinguishes it.
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Ano, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Shadows Property AnoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Ano) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False nulls the year. True writes 0 only when the year is null, so a year that
                ' is already set is kept.
                If Not value Then
                    SetColumnValue(Columns.Ano, Nothing)
                ElseIf value And GetColumnValue(Of Nullable(Of Integer))(Columns.Ano) Is Nothing Then
                    SetColumnValue(Columns.Ano, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("Mes")> _
        Public Shadows Property Mes() As Integer
            Get
                ' An unset month reads as 0; check MesHasValue before treating 0 as a stored
                ' value.
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Mes, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Shadows Property MesHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Mes) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Same three cases as the other HasValue setters: False nulls, True on null stores
                ' 0, and True on a value changes nothing.
                If Not value Then
                    SetColumnValue(Columns.Mes, Nothing)
                ElseIf value And GetColumnValue(Of Nullable(Of Integer))(Columns.Mes) Is Nothing Then
                    SetColumnValue(Columns.Mes, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("FonteFinanciamento")> _
        Public Shadows Property FonteFinanciamento() As Integer
            Get
                ' A null funding source reads as 0, indistinguishable from a stored 0 without
                ' FonteFinanciamentoHasValue.
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.FonteFinanciamento)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.FonteFinanciamento, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Shadows Property FonteFinanciamentoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.FonteFinanciamento) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' True on a null column stores 0; False always clears the column to null.
                If Not value Then
                    SetColumnValue(Columns.FonteFinanciamento, Nothing)
                ElseIf value And GetColumnValue(Of Nullable(Of Integer))(Columns.FonteFinanciamento) Is Nothing Then
                    SetColumnValue(Columns.FonteFinanciamento, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Shadows Property CreatedOn() As DateTime
            Get
                Dim result As DateTime
                ' A null date reads as 1 January 1900 rather than DateTime.MinValue, so callers
                ' must compare with that date or use CreatedOnHasValue.
                Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not stored.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = stored.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Shadows Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                    ' Setting True on a null date stores the same 1 January 1900 the getter
                    ' already reports. CreatedOn therefore reads the same before and after, but
                    ' the column is no longer null.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Shadows Property CreatedBy() As String
            Get
                ' Unlike the nullable integer and date columns, the string columns get no HasValue
                ' companion, and no substitute value is applied here.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Shadows Property ModifiedOn() As DateTime
            Get
                Dim result As DateTime
                ' A null modification date reads as 1 January 1900, matching CreatedOn's rule.
                Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not stored.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = stored.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Shadows Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Mirrors CreatedOnHasValue: False nulls the column, and True on null writes 1
                ' January 1900.
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Shadows Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region

#Region "Foreign Keys"


#End Region

#Region "ForeignKey Properties"


#End Region

#Region "Views "

#End Region

#Region "ActiveRecord Support - Saving, Deleting"

#End Region

#Region "Custom Inserts and Updates"

        ''' <summary>
        ''' Creates and saves a new row from plain values. Because every argument is assigned, no
        ''' nullable column stays null through this helper; passing 0 for an unknown Ano stores 0,
        ''' not null.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varFonteFinanciamento As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New PlanoAplicacaoVerba()

            item.Fk_Escola = varFk_Escola

            item.Ano = varAno

            item.Mes = varMes

            item.FonteFinanciamento = varFonteFinanciamento

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The name handed to Save comes from the web request's user when an HttpContext
            ' exists, and otherwise from the thread principal, as in a service or test run.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Rewrites an existing row from plain values without loading it first. Every column is
        ''' overwritten with the arguments, including CreatedOn and CreatedBy, so callers must pass
        ''' the old creation values to keep them.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_PlanoAplicacaoVerbas As Integer, ByVal varFk_Escola As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varFonteFinanciamento As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New PlanoAplicacaoVerba()

            item.Pk_PlanoAplicacaoVerbas = varPk_PlanoAplicacaoVerbas

            item.Fk_Escola = varFk_Escola

            item.Ano = varAno

            item.Mes = varMes

            item.FonteFinanciamento = varFonteFinanciamento

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The default constructor marked this fresh instance as new. Switching IsNew off makes
            ' Save treat it as the existing row identified by varPk_PlanoAplicacaoVerbas rather
            ' than as a new record.
            item.IsNew = False

            ' The user-name choice is the same as in Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Each accessor returns a column by its position, which triggers the lazy schema build, so
        ''' these indexes must stay in step with the Add order in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_PlanoAplicacaoVerbasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property FonteFinanciamentoColumn() As TableSchema.TableColumn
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

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the column names used as keys for GetColumnValue and SetColumnValue. The member
        ''' names use Pk_ and Fk_, while the string values keep the table's PK_ and FK_ casing.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure needs at least one instance member variable; this is the
            ''' only one here, and nothing in this file reads it.
            ''' </summary>
            Dim x As Integer

            ''' <summary>
            ''' These are Shared fields rather than constants, so reassigning one at run time would
            ''' change the column every matching property reads and writes.
            ''' </summary>
            Public Shared Pk_PlanoAplicacaoVerbas As String = "PK_PlanoAplicacaoVerbas"
            Public Shared Fk_Escola As String = "FK_Escola"
            Public Shared Ano As String = "Ano"
            Public Shared Mes As String = "Mes"
            Public Shared FonteFinanciamento As String = "FonteFinanciamento"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region
    End Class

End Namespace
