' Maps the D_RegistoDeEntradaConsulta table of the SubSonicProviderIdentificacao data service onto
' a SubSonic ActiveRecord, so that one instance holds one row. The table schema is built once, on
' first need, by GetTableSchema. Every constructor and the Schema property reach it through
' SetSQLProps, and the result is kept in BaseSchema and registered with the provider. Row values
' are read and written by column name through the Columns structure. Each nullable date column
' appears as a plain DateTime plus a matching HasValue flag. Shared Insert and Update helpers fill
' a fresh instance from their arguments and save it under the current user's name, while the typed
' column accessors return schema columns by position.
Option Strict Off

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Linq.Expressions
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.TORMERIO
    ''' <summary>
	''' Table: D_RegistoDeEntradaConsulta
	''' Primary Key: Pk_RegistoDeEntradaConsulta
	''' </summary>
    <Serializable()> _
    Public Class RegistoDeEntradaConsultum
        Inherits ActiveRecord(Of RegistoDeEntradaConsultum)

#Region " .ctors and Default Settings "

        ''' <summary>
        ''' Creates an unsaved row. The schema is ensured before any column value is touched, then
        ''' SetDefaults runs, and MarkNew flags the instance so that a later Save inserts it.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Alternative way to create a new row. With True, ForceDefaults is applied instead of
        ''' SetDefaults; with False, neither default routine runs, so the row starts without the
        ''' values the parameterless constructor would give it.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Single indirection used by the parameterless and loading constructors, so all of them
        ''' apply defaults the same way before any load.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key value. Defaults are set first and then replaced by
        ''' whatever the load returns, and MarkNew is not called on this path.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row whose column columnName equals columnValue. Pass a name from the Columns
        ''' structure, such as Columns.IdAluno, so that it matches a ColumnName in the schema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared entry point called by every constructor and by the Schema property. It only
        ''' delegates to GetTableSchema, whose initialization guard makes repeated calls do no work.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region

#Region " Schema and Query Accessor  "
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema is filled by GetTableSchema, so the first read of Schema from any
                ' shared member triggers the build, and later reads return the cached table.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the table description in one pass: twelve columns are added in a fixed order,
        ''' then the table is stored in BaseSchema and registered with the provider under its table
        ''' name.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' IsSchemaInitialized guards the whole block, so columns are not added twice and the
            ' provider is not handed a second schema for the same table.
            If Not IsSchemaInitialized Then 'Schema declaration
                ' This provider name must be the same as the one passed to AddSchema below, so
                ' that the table is registered with the same provider it is bound to here.
                Dim tableWithSchema As New TableSchema.Table("D_RegistoDeEntradaConsulta", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                tableWithSchema.Columns = New TableSchema.TableColumnCollection()
                ' Places the table in the dbo schema for the SQL the provider generates.
                tableWithSchema.SchemaName = "dbo" 'set schema name

                ' Column index 0. The order of the Add calls fixes the indexes used by the typed
                ' column properties, so inserting or reordering a block shifts every accessor
                ' after it.
                Dim colvarPk_RegistoDeEntradaConsulta As New TableSchema.TableColumn(tableWithSchema)
                colvarPk_RegistoDeEntradaConsulta.ColumnName = "PK_RegistoDeEntradaConsulta"
                colvarPk_RegistoDeEntradaConsulta.DataType = DbType.Int32
                colvarPk_RegistoDeEntradaConsulta.MaxLength = 0
                ' AutoIncrement on the key means the database assigns it, which is why Insert
                ' never sets Pk_RegistoDeEntradaConsulta.
                colvarPk_RegistoDeEntradaConsulta.AutoIncrement = True
                colvarPk_RegistoDeEntradaConsulta.IsNullable = False
                colvarPk_RegistoDeEntradaConsulta.IsPrimaryKey = True
                colvarPk_RegistoDeEntradaConsulta.IsForeignKey = False
                colvarPk_RegistoDeEntradaConsulta.IsReadOnly = False
                tableWithSchema.Columns.Add(colvarPk_RegistoDeEntradaConsulta)

                ' Index 1. Text columns are AnsiString with a MaxLength (500 here), while the key
                ' and the date columns use MaxLength 0 because a length does not apply to them.
                Dim colvarIdAluno As New TableSchema.TableColumn(tableWithSchema)
                colvarIdAluno.ColumnName = "IdAluno"
                colvarIdAluno.DataType = DbType.AnsiString
                colvarIdAluno.MaxLength = 500
                colvarIdAluno.AutoIncrement = False
                colvarIdAluno.IsNullable = True
                colvarIdAluno.IsPrimaryKey = False
                colvarIdAluno.IsForeignKey = False
                colvarIdAluno.IsReadOnly = False
                tableWithSchema.Columns.Add(colvarIdAluno)

                ' Index 2. The date columns take indexes 2, 3, 4, 6 and 8, and every one of them
                ' is nullable, which is what the HasValue properties expose.
                Dim colvarDataEntrada As New TableSchema.TableColumn(tableWithSchema)
                colvarDataEntrada.ColumnName = "DataEntrada"
                colvarDataEntrada.DataType = DbType.DateTime
                colvarDataEntrada.MaxLength = 0
                colvarDataEntrada.AutoIncrement = False
                colvarDataEntrada.IsNullable = True
                colvarDataEntrada.IsPrimaryKey = False
                colvarDataEntrada.IsForeignKey = False
                colvarDataEntrada.IsReadOnly = False
                tableWithSchema.Columns.Add(colvarDataEntrada)

                Dim colvarDataSaida As New TableSchema.TableColumn(tableWithSchema)
                colvarDataSaida.ColumnName = "DataSaida"
                colvarDataSaida.DataType = DbType.DateTime
                colvarDataSaida.MaxLength = 0
                colvarDataSaida.AutoIncrement = False
                colvarDataSaida.IsNullable = True
                colvarDataSaida.IsPrimaryKey = False
                colvarDataSaida.IsForeignKey = False
                colvarDataSaida.IsReadOnly = False
                tableWithSchema.Columns.Add(colvarDataSaida)

                Dim colvarCreatedOn As New TableSchema.TableColumn(tableWithSchema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                tableWithSchema.Columns.Add(colvarCreatedOn)

                ' Index 5. The CreatedBy, ModifiedBy and DeletedBy text columns are each limited
                ' to 250 characters.
                Dim colvarCreatedBy As New TableSchema.TableColumn(tableWithSchema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                tableWithSchema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(tableWithSchema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                tableWithSchema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(tableWithSchema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tableWithSchema.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As New TableSchema.TableColumn(tableWithSchema)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                tableWithSchema.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As New TableSchema.TableColumn(tableWithSchema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                tableWithSchema.Columns.Add(colvarDeletedBy)

                ' Index 10, with the same 500-character limit as IdAluno.
                Dim colvarIdUtilizador As New TableSchema.TableColumn(tableWithSchema)
                colvarIdUtilizador.ColumnName = "IdUtilizador"
                colvarIdUtilizador.DataType = DbType.AnsiString
                colvarIdUtilizador.MaxLength = 500
                colvarIdUtilizador.AutoIncrement = False
                colvarIdUtilizador.IsNullable = True
                colvarIdUtilizador.IsPrimaryKey = False
                colvarIdUtilizador.IsForeignKey = False
                colvarIdUtilizador.IsReadOnly = False
                tableWithSchema.Columns.Add(colvarIdUtilizador)

                ' Index 11, the last column. Its 255-character limit differs from that of every
                ' other text column.
                Dim colvarDescricaoUtilizador As New TableSchema.TableColumn(tableWithSchema)
                colvarDescricaoUtilizador.ColumnName = "DescricaoUtilizador"
                colvarDescricaoUtilizador.DataType = DbType.AnsiString
                colvarDescricaoUtilizador.MaxLength = 255
                colvarDescricaoUtilizador.AutoIncrement = False
                colvarDescricaoUtilizador.IsNullable = True
                colvarDescricaoUtilizador.IsPrimaryKey = False
                colvarDescricaoUtilizador.IsForeignKey = False
                colvarDescricaoUtilizador.IsReadOnly = False
                tableWithSchema.Columns.Add(colvarDescricaoUtilizador)

                ' From here on, the Schema property returns this table instead of rebuilding it.
                BaseSchema = tableWithSchema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_RegistoDeEntradaConsulta", tableWithSchema)
            End If
        End Sub
#End Region

#Region " Query Accessor "
        ''' <summary>
        ''' Returns a SubSonic Query bound to this table. Reading Schema here builds the schema even
        ''' if no instance has been created yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region " Props "
        ''' <summary>
        ''' The key is read and written through the record's column store by name. The XML attribute
        ''' keeps the property's Pk_ casing, while the column string in Columns is
        ''' PK_RegistoDeEntradaConsulta.
        ''' </summary>
        <XmlAttribute("Pk_RegistoDeEntradaConsulta")> _
        Public Property Pk_RegistoDeEntradaConsulta As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_RegistoDeEntradaConsulta)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_RegistoDeEntradaConsulta, value)
            End Set
        End Property

        ''' <summary>
        ''' Text properties make no substitution for null, unlike the date properties below.
        ''' </summary>
        <XmlAttribute("IdAluno")> _
        Public Property IdAluno As String
            Get
                Return GetColumnValue(Of String)(Columns.IdAluno)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.IdAluno, value)
            End Set
        End Property

        ''' <summary>
        ''' Date properties return 1 January 1900 when the column is null, so callers always get a
        ''' DateTime. A stored 1900-01-01 and a null therefore look the same here, and only
        ''' DataEntradaHasValue tells them apart.
        ''' </summary>
        <XmlAttribute("DataEntrada")> _
        Public Property DataEntrada As DateTime
            Get
                Dim DataEntradaValue As DateTime
                ' Reading the column as Nullable(Of DateTime) lets a database null be detected
                ' through HasValue.
                Dim tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEntrada)
                If Not tmpValue.HasValue Then
                    DataEntradaValue = New DateTime(1900, 1, 1)
                Else
                    DataEntradaValue = tmpValue.Value
                End If
                Return DataEntradaValue
            End Get
            Set(ByVal value As DateTime)
                ' The setter takes a plain DateTime, so it cannot clear the column; assign
                ' DataEntradaHasValue = False to store null.
                SetColumnValue(Columns.DataEntrada, value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML, so serialized output carries only the date attribute. The flag is
        ''' worked out from the column on each read rather than stored.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataEntradaHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEntrada).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read first so that setting True does not overwrite a real
                ' date.
                Dim tmpValue = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEntrada)
                If Not value Then
                    SetColumnValue(Columns.DataEntrada, Nothing)
                ElseIf value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.DataEntrada, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same null-to-1900-01-01 mapping as DataEntrada, for column index 3.
        ''' </summary>
        <XmlAttribute("DataSaida")> _
        Public Property DataSaida As DateTime
            Get
                Dim DataSaidaValue As DateTime
                Dim tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataSaida)
                If Not tmpValue.HasValue Then
                    DataSaidaValue = New DateTime(1900, 1, 1)
                Else
                    DataSaidaValue = tmpValue.Value
                End If
                Return DataSaidaValue
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataSaida, value)
            End Set
        End Property

        ''' <summary>
        ''' False stores null in DataSaida; True stores 1900-01-01, but only when the column is
        ''' null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataSaidaHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataSaida).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim tmpValue = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataSaida)
                If Not value Then
                    SetColumnValue(Columns.DataSaida, Nothing)
                ElseIf value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.DataSaida, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same mapping for CreatedOn, so check CreatedOnHasValue before trusting a 1900-01-01
        ''' result.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As DateTime
            Get
                Dim CreatedOnValue As DateTime
                Dim tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not tmpValue.HasValue Then
                    CreatedOnValue = New DateTime(1900, 1, 1)
                Else
                    CreatedOnValue = tmpValue.Value
                End If
                Return CreatedOnValue
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim tmpValue = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Stored exactly as assigned; nothing in this class fills it automatically.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Same null-to-1900-01-01 mapping, for column index 6.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As DateTime
            Get
                Dim ModifiedOnValue As DateTime
                Dim tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not tmpValue.HasValue Then
                    ModifiedOnValue = New DateTime(1900, 1, 1)
                Else
                    ModifiedOnValue = tmpValue.Value
                End If
                Return ModifiedOnValue
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim tmpValue = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' A null DeletedOn reads back as 1900-01-01, so code that compares this property with a
        ''' date must first check DeletedOnHasValue to know whether the column holds one.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn As DateTime
            Get
                Dim DeletedOnValue As DateTime
                Dim tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not tmpValue.HasValue Then
                    DeletedOnValue = New DateTime(1900, 1, 1)
                Else
                    DeletedOnValue = tmpValue.Value
                End If
                Return DeletedOnValue
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DeletedOnHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim tmpValue = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And Not tmpValue.HasValue Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Stored as given, with no link to whether DeletedOn is set.
        ''' </summary>
        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property

        <XmlAttribute("IdUtilizador")> _
        Public Property IdUtilizador As String
            Get
                Return GetColumnValue(Of String)(Columns.IdUtilizador)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.IdUtilizador, value)
            End Set
        End Property

        <XmlAttribute("DescricaoUtilizador")> _
        Public Property DescricaoUtilizador As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoUtilizador)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DescricaoUtilizador, value)
            End Set
        End Property

#End Region

#Region " ForeignKey Properties "
#End Region

#Region " Helpers "
        ''' <summary>
        ''' Creates and saves a new row in one call. Every date parameter is a non-nullable DateTime
        ''' and is assigned unconditionally, so the inserted row has no null date columns. To leave
        ''' one null, build an instance, set its HasValue flag to False and call Save.
        ''' </summary>
        Public Shared Sub Insert(ByVal varIdAluno As String, ByVal varDataEntrada As DateTime, ByVal varDataSaida As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varIdUtilizador As String, ByVal varDescricaoUtilizador As String)
            ' The parameterless constructor applies defaults and marks the item new, so Save
            ' inserts the row and the database supplies the key.
            Dim item As New RegistoDeEntradaConsultum()

            item.IdAluno = varIdAluno

            ' The value is stored as given. A caller passing Nothing for a DateTime stores 1
            ' January 0001, since that is the language default for the type.
            item.DataEntrada = varDataEntrada

            item.DataSaida = varDataSaida

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            item.IdUtilizador = varIdUtilizador

            item.DescricaoUtilizador = varDescricaoUtilizador

            ' Inside a web request, the name passed to Save comes from the request's user
            ' identity; outside one, it comes from the current thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Assigns every column of the row with key varPk_RegistoDeEntradaConsulta without loading
        ''' that row first, so each passed value, including empty or default ones, is what Save
        ''' sends. To change one field and keep the others, load the row with the keyID constructor,
        ''' edit it and save it instead.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_RegistoDeEntradaConsulta As Integer, ByVal varIdAluno As String, ByVal varDataEntrada As DateTime, ByVal varDataSaida As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varIdUtilizador As String, ByVal varDescricaoUtilizador As String)
            Dim item As New RegistoDeEntradaConsultum()

            ' The key picks which existing row Save updates.
            item.Pk_RegistoDeEntradaConsulta = varPk_RegistoDeEntradaConsulta

            item.IdAluno = varIdAluno

            item.DataEntrada = varDataEntrada

            item.DataSaida = varDataSaida

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            item.IdUtilizador = varIdUtilizador

            item.DescricaoUtilizador = varDescricaoUtilizador

            ' Set after the values and before Save. The constructor marked the item new, and
            ' clearing IsNew makes Save update the existing row instead of inserting another one.
            item.IsNew = False

            ' Same choice of user name as in Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region " Typed Columns "
        ''' <summary>
        ''' Typed accessors return schema columns by position, so each index must match the Add
        ''' order in GetTableSchema: 0 is the key, 2 is DataEntrada and 11 is DescricaoUtilizador.
        ''' </summary>
        Public Shared ReadOnly Property Pk_RegistoDeEntradaConsultaColumn() As TableSchema.TableColumn
            Get
                ' Reading Schema builds the schema on first use, so these accessors work before
                ' any instance exists.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property IdAlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property DataEntradaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DataSaidaColumn() As TableSchema.TableColumn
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

        Public Shared ReadOnly Property IdUtilizadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        ''' <summary>
        ''' Last positional accessor; index 11 is valid because exactly twelve columns are added.
        ''' </summary>
        Public Shared ReadOnly Property DescricaoUtilizadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
#End Region

#Region " Columns Struct "
        ''' <summary>
        ''' Column name strings used by every property getter and setter. Each one must equal a
        ''' ColumnName added in GetTableSchema, including the PK_ casing of the key.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, and x fills that
            ''' role, since every name below is Shared.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' Spelled PK_ to match the schema column, unlike the property and XML attribute name,
            ''' which use Pk_.
            ''' </summary>
            Public Shared Pk_RegistoDeEntradaConsulta As String = "PK_RegistoDeEntradaConsulta"
            Public Shared IdAluno As String = "IdAluno"
            Public Shared DataEntrada As String = "DataEntrada"
            Public Shared DataSaida As String = "DataSaida"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
            Public Shared IdUtilizador As String = "IdUtilizador"
            Public Shared DescricaoUtilizador As String = "DescricaoUtilizador"
        End Structure
#End Region

    End Class

End Namespace
