' Maps the dbo FolhasVencimentos table, with ten columns, to an ActiveRecord entity and an
' ActiveList collection of such entities. The table schema is built once, lazily, the first time a
' constructor or the Schema property runs. It is then registered with the
' SubSonicProviderInovarPessoal provider, so queries from CreateQuery and the typed column
' accessors can resolve it. Properties read and write column values through the base record, using
' the names in the Columns structure, and turn database nulls into 0, False or 1 January 1900; a
' paired HasValue property shows or sets the null. The shared Insert and Update methods fill a
' fresh entity from arguments and save it under the current web or thread user's name, and the
' collection's Filter removes loaded items in memory.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization



Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Strongly-typed collection for the FolhasVencimento class.
    ''' </summary>
    <Serializable()> _
    Public Class FolhasVencimentoCollection
        Inherits ActiveList(Of FolhasVencimento, FolhasVencimentoCollection)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>FolhasVencimentoCollection</returns>
        Public Function Filter() As FolhasVencimentoCollection
            ' Walks from the last index down to 0, so removing the current item only shifts items
            ' already visited. With three items, removing index 2 leaves indices 0 and 1 in place
            ' for the next passes. An empty collection skips the loop and is returned as is.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As FolhasVencimento = Me(i)
                ' Every condition must hold for an item to stay. The first failing condition
                ' removes it, and Exit For stops checking the rest, so the conditions combine as
                ' AND.
                For Each w As Where In wheres
                    ' The flag is reset for each condition, so a condition that is not Equals, or
                    ' whose property can't be read, never removes the item by itself.
                    Dim remove As Boolean = False
                    ' ColumnName is matched against public property names, ignoring case, so it
                    ' must be the property's name apart from case. "Pk_FolhasVencimentos" matches,
                    ' and so does the database column name "PK_FolhasVencimentos".
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        ' The value comes through the typed property, not the raw column, so a
                        ' null Ano reads as 0 and a null CreatedOn reads as 1 January 1900. A
                        ' condition Ano = 0 therefore keeps both the rows holding 0 and the rows
                        ' holding null.
                        Dim val As Object = pi.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares the boxed values by type as well as
                                ' value. A Long parameter of 5 does not equal an Integer property
                                ' holding 5, so that item is removed; the parameter must have the
                                ' property's own type.
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        ' Removes by item, which is the element just read at index i. The
                        ' collection itself is changed, not a copy.
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returns the same instance, so further calls can be chained after filtering.
            Return Me
        End Function


    End Class

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the FolhasVencimentos table.
    ''' </summary>
    <Serializable()> _
    Partial Public Class FolhasVencimento
        Inherits ActiveRecord(Of FolhasVencimento)

#Region ".ctors and Default Settings"
        ''' <summary>
        ''' A record built this way starts with its defaults set and is marked new, so a later Save
        ''' inserts it.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is True, the base-class ForceDefaults supplies the defaults.
        ''' When it is False, no defaults step runs at all, unlike the parameterless constructor,
        ''' which calls SetDefaults.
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
        ''' Loads the row whose PK_FolhasVencimentos equals keyID; defaults are applied before the
        ''' load.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName is a database column name, such as one of the Columns constants, and the row
        ''' is looked up where that column equals columnValue.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub


        ''' <summary>
        ''' Every constructor calls this first, so the schema exists before any column value is read
        ''' or set.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Builds the schema on first access when no constructor has run yet. This lets
                ' static callers such as CreateQuery and the typed column properties work without
                ' an instance.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()
            ' The guard makes the build run once; later calls reuse BaseSchema and the schema
            ' already added to the provider.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("FolhasVencimentos", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns
                Dim colvarPkFolhasVencimentos As New TableSchema.TableColumn(schemaTable)
                colvarPkFolhasVencimentos.ColumnName = "PK_FolhasVencimentos"
                colvarPkFolhasVencimentos.DataType = DbType.Int32
                colvarPkFolhasVencimentos.MaxLength = 0
                ' With AutoIncrement set, the database assigns the key. It is the only
                ' non-nullable column; every other column allows null.
                colvarPkFolhasVencimentos.AutoIncrement = True
                colvarPkFolhasVencimentos.IsNullable = False
                colvarPkFolhasVencimentos.IsPrimaryKey = True
                colvarPkFolhasVencimentos.IsForeignKey = False
                colvarPkFolhasVencimentos.IsReadOnly = False
                schemaTable.Columns.Add(colvarPkFolhasVencimentos)

                Dim colvarFkEscola As New TableSchema.TableColumn(schemaTable)
                colvarFkEscola.ColumnName = "FK_Escola"
                colvarFkEscola.DataType = DbType.Int32
                colvarFkEscola.MaxLength = 0
                colvarFkEscola.AutoIncrement = False
                colvarFkEscola.IsNullable = True
                colvarFkEscola.IsPrimaryKey = False
                colvarFkEscola.IsForeignKey = False
                colvarFkEscola.IsReadOnly = False
                schemaTable.Columns.Add(colvarFkEscola)

                Dim colvarAno As New TableSchema.TableColumn(schemaTable)
                colvarAno.ColumnName = "Ano"
                colvarAno.DataType = DbType.Int32
                colvarAno.MaxLength = 0
                colvarAno.AutoIncrement = False
                colvarAno.IsNullable = True
                colvarAno.IsPrimaryKey = False
                colvarAno.IsForeignKey = False
                colvarAno.IsReadOnly = False
                schemaTable.Columns.Add(colvarAno)

                Dim colvarMes As New TableSchema.TableColumn(schemaTable)
                colvarMes.ColumnName = "Mes"
                colvarMes.DataType = DbType.Int32
                colvarMes.MaxLength = 0
                colvarMes.AutoIncrement = False
                colvarMes.IsNullable = True
                colvarMes.IsPrimaryKey = False
                colvarMes.IsForeignKey = False
                colvarMes.IsReadOnly = False
                schemaTable.Columns.Add(colvarMes)

                Dim colvarFonteFinanciamento As New TableSchema.TableColumn(schemaTable)
                colvarFonteFinanciamento.ColumnName = "FonteFinanciamento"
                colvarFonteFinanciamento.DataType = DbType.Int32
                colvarFonteFinanciamento.MaxLength = 0
                colvarFonteFinanciamento.AutoIncrement = False
                colvarFonteFinanciamento.IsNullable = True
                colvarFonteFinanciamento.IsPrimaryKey = False
                colvarFonteFinanciamento.IsForeignKey = False
                colvarFonteFinanciamento.IsReadOnly = False
                schemaTable.Columns.Add(colvarFonteFinanciamento)

                Dim colvarFolhaVencimentosUnica As New TableSchema.TableColumn(schemaTable)
                colvarFolhaVencimentosUnica.ColumnName = "FolhaVencimentosUnica"
                colvarFolhaVencimentosUnica.DataType = DbType.Boolean
                colvarFolhaVencimentosUnica.MaxLength = 0
                colvarFolhaVencimentosUnica.AutoIncrement = False
                colvarFolhaVencimentosUnica.IsNullable = True
                colvarFolhaVencimentosUnica.IsPrimaryKey = False
                colvarFolhaVencimentosUnica.IsForeignKey = False
                colvarFolhaVencimentosUnica.IsReadOnly = False
                schemaTable.Columns.Add(colvarFolhaVencimentosUnica)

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
                ' AnsiString with MaxLength 255 describes a non-Unicode column of up to 255
                ' characters. CreatedBy and ModifiedBy are the only string columns.
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 255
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
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedBy)


                ' BaseSchema is set before the schema is registered, so the Schema property sees a
                ' non-null value from here on.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("FolhasVencimentos", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Returns a query over this table, built from the lazily loaded schema.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"
        ''' <summary>
        ''' The XML attribute names match the property names, and the HasValue companions carry
        ''' XmlIgnore. Serialization therefore writes the defaults that stand for null rather than
        ''' the null itself.
        ''' </summary>
        <XmlAttribute("Pk_FolhasVencimentos")> _
        Public Property Pk_FolhasVencimentos() As Integer
            Get
                ' The key is read as a plain Integer with no null check, since the column is
                ' declared non-nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_FolhasVencimentos)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_FolhasVencimentos, value)
            End Set
        End Property


        <XmlAttribute("Fk_Escola")> _
        Public Property Fk_Escola() As Integer
            Get
                ' Null is reported as 0, so callers that must tell a stored 0 from a null check
                ' Fk_EscolaHasValue instead.
                Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
                If Not currentValue.HasValue Then
                    Return 0
                Else
                    Return currentValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Setting any Integer, including 0, stores a non-null value; only
                ' Fk_EscolaHasValue = False stores null.
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Worked cases: False always stores null. True on a null column stores 0. True on
                ' a column already holding, say, 7 leaves 7 in place.
                Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
                If Not value Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End Set
        End Property


        <XmlAttribute("Ano")> _
        Public Property Ano() As Integer
            Get
                ' Same null-to-0 rule as Fk_Escola; AnoHasValue tells a real 0 from a null.
                Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
                If Not currentValue.HasValue Then
                    Return 0
                Else
                    Return currentValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Ano, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AnoHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Ano) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
                If Not value Then
                    SetColumnValue(Columns.Ano, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    SetColumnValue(Columns.Ano, 0)
                End If
            End Set
        End Property


        <XmlAttribute("Mes")> _
        Public Property Mes() As Integer
            Get
                ' Same null-to-0 rule; MesHasValue tells a real 0 from a null.
                Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
                If Not currentValue.HasValue Then
                    Return 0
                Else
                    Return currentValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Mes, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property MesHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Mes) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
                If Not value Then
                    SetColumnValue(Columns.Mes, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    SetColumnValue(Columns.Mes, 0)
                End If
            End Set
        End Property


        <XmlAttribute("FonteFinanciamento")> _
        Public Property FonteFinanciamento() As Integer
            Get
                Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.FonteFinanciamento)
                If Not currentValue.HasValue Then
                    Return 0
                Else
                    Return currentValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.FonteFinanciamento, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property FonteFinanciamentoHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.FonteFinanciamento) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.FonteFinanciamento)
                If Not value Then
                    SetColumnValue(Columns.FonteFinanciamento, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    SetColumnValue(Columns.FonteFinanciamento, 0)
                End If
            End Set
        End Property


        <XmlAttribute("FolhaVencimentosUnica")> _
        Public Property FolhaVencimentosUnica() As Boolean
            Get
                ' Null reads as False, so a null and a stored False look alike here;
                ' FolhaVencimentosUnicaHasValue separates them.
                Dim currentValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FolhaVencimentosUnica)
                If Not currentValue.HasValue Then
                    Return False
                Else
                    Return currentValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.FolhaVencimentosUnica, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property FolhaVencimentosUnicaHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Boolean))(Columns.FolhaVencimentosUnica) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim currentValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FolhaVencimentosUnica)
                If Not value Then
                    SetColumnValue(Columns.FolhaVencimentosUnica, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    ' Turning HasValue on over a null stores False, which matches what the getter
                    ' already reported for null.
                    SetColumnValue(Columns.FolhaVencimentosUnica, False)
                End If
            End Set
        End Property


        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As DateTime
                Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not currentValue.HasValue Then
                    ' 1 January 1900 stands for a null CreatedOn. A row really dated that day can
                    ' only be told apart through CreatedOnHasValue.
                    result = New DateTime(1900, 1, 1)
                Else
                    result = currentValue.Value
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
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    ' Turning HasValue on over a null stores the same 1900 date the getter returns
                    ' for null. The value read doesn't change, but the column becomes non-null.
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
                Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not currentValue.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = currentValue.Value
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
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not currentValue.HasValue Then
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


#Region "De Nada?"
        ''' <summary>
        ''' Every column but the key is set from an argument, and all of them except the two strings
        ''' are value types. The inserted row therefore holds no null in the Integer, Boolean or
        ''' DateTime columns, and a 0 or a 1900 date passed in is stored as that value.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varFonteFinanciamento As Integer, ByVal varFolhaVencimentosUnica As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' The parameterless constructor marks the item new, so Save below inserts it and the
            ' database supplies the key.
            Dim item As New FolhasVencimento()

            item.Fk_Escola = varFk_Escola
            item.Ano = varAno
            item.Mes = varMes
            item.FonteFinanciamento = varFonteFinanciamento
            item.FolhaVencimentosUnica = varFolhaVencimentosUnica
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' The user name passed to Save comes from the web request when one is running, and
            ' otherwise from the thread's principal, so the same call works in web and non-web
            ' hosts.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        Public Shared Sub Update(ByVal varPk_FolhasVencimentos As Integer, ByVal varFk_Escola As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varFonteFinanciamento As Integer, ByVal varFolhaVencimentosUnica As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' The item is not loaded from the database. Every column, including the key, is taken
            ' from the arguments, so all of them must be supplied even when unchanged.
            Dim item As New FolhasVencimento()

            item.Pk_FolhasVencimentos = varPk_FolhasVencimentos
            item.Fk_Escola = varFk_Escola
            item.Ano = varAno
            item.Mes = varMes
            item.FonteFinanciamento = varFonteFinanciamento
            item.FolhaVencimentosUnica = varFolhaVencimentosUnica
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' Clearing IsNew, which the constructor set, makes Save run as an update of the row
            ' keyed by varPk_FolhasVencimentos instead of an insert.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Typed Columns"

        Public Shared ReadOnly Property Pk_FolhasVencimentosColumn() As TableSchema.TableColumn
            Get
                ' Index 0 matches the first Add in GetTableSchema; each of these accessors depends
                ' on that order.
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

        Public Shared ReadOnly Property FolhaVencimentosUnicaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 9 is the last column added, ModifiedBy.
                Return Schema.Columns(9)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names as shared strings. The property getters and setters pass
        ''' these to the base record, so each name here must match the ColumnName given in
        ''' GetTableSchema.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, and x is that
            ''' member; the shared names hold no per-instance data.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' The field names use property casing while the values keep the database casing, such
            ''' as PK_ and FK_. Code that passes Columns.Pk_FolhasVencimentos gets the column's own
            ''' name.
            ''' </summary>
            Public Shared Pk_FolhasVencimentos As String = "PK_FolhasVencimentos"
            Public Shared Fk_Escola As String = "FK_Escola"
            Public Shared Ano As String = "Ano"
            Public Shared Mes As String = "Mes"
            Public Shared FonteFinanciamento As String = "FonteFinanciamento"
            Public Shared FolhaVencimentosUnica As String = "FolhaVencimentosUnica"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region

    End Class
End Namespace
