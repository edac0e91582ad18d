' Maps rows of the dbo.TabFeriados table, reached through the SubSonicProviderVencimentosP
' provider, to a SubSonic active record holding a date, a description, flag columns, a year, an
' auto-increment Id and audit columns. Every constructor first runs SetSQLProps, which builds and
' registers the shared schema once, and only then applies defaults, forces database defaults or
' loads a row. Nullable columns appear as non-nullable properties that return a fixed fallback for
' null. Each of these is paired with a HasValue property that reads or sets the null state. The
' shared Insert and Update fill a fresh record from parameters and save it under the current user
' name.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALVENC

	''' <summary>
	''' Serializable covers runtime serialization, while the XmlAttribute and XmlIgnore marks on the
	''' properties control how XmlSerializer writes the record: each column becomes an attribute and
	''' the HasValue helpers are left out.
	''' </summary>
	<Serializable()> _
	Public Class TabFeriado
		Inherits ActiveRecord(Of TabFeriado)
    #Region ".ctors and Default Settings"
    ''' <summary>
    ''' The constructor for a new row builds the schema first, so the base class has the column
    ''' definitions before defaults are applied. MarkNew then flags the record so that a later Save
    ''' inserts it.
    ''' </summary>
    Public Sub New()
      SetSQLProps()
      InitSetDefaults()
      MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is False, neither SetDefaults nor ForceDefaults runs. The record
    ''' therefore starts without the defaults the parameterless constructor applies, but it is still
    ''' marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
      SetSQLProps()
      If useDatabaseDefaults Then
        ForceDefaults()
      End If
      MarkNew()
    End Sub

    ''' <summary>
    ''' Wraps SetDefaults so the parameterless, key and column-value constructors share one
    ''' defaulting step.
    ''' </summary>
    Private Sub InitSetDefaults()
      SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key, Id, equals keyID. Unlike the two constructors above, this
    ''' one never calls MarkNew; whether the record counts as new is left to LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
      SetSQLProps()
      InitSetDefaults()
      LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row matched by any single column. columnName should be one of the Columns strings,
    ''' for example New TabFeriado(Columns.Descricao, someText), so that it matches a ColumnName in
    ''' the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
      SetSQLProps()
      InitSetDefaults()
      LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Gives the constructors and the Schema property a single path into schema construction.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
      GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
  ''' <summary>
  ''' Lets shared members such as CreateQuery and the typed column accessors work before any
  ''' instance exists, by building the schema on first access.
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
    ''' Builds the fifteen column definitions and publishes them. Once IsSchemaInitialized reports
    ''' true, later calls from constructors or from Schema return at once and reuse the first
    ''' result.
    ''' </summary>
    Private Shared Sub GetTableSchema()
      If Not IsSchemaInitialized Then
        'Schema declaration
        Dim schema As TableSchema.Table = New TableSchema.Table("TabFeriados", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        'columns

        Dim colvarDataFeriado As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarDataFeriado.ColumnName = "DataFeriado"
        colvarDataFeriado.DataType = DbType.DateTime
        colvarDataFeriado.MaxLength = 0
        colvarDataFeriado.AutoIncrement = False
        colvarDataFeriado.IsNullable = True
        colvarDataFeriado.IsPrimaryKey = False
        colvarDataFeriado.IsForeignKey = False
        colvarDataFeriado.IsReadOnly = False

        ' The order of the Add calls fixes each column's index in Schema.Columns: DataFeriado is
        ' 0, Descricao 1, and so on through Id at 8 and DeletedBy at 14. The typed column
        ' accessors rely on these positions, so inserting or reordering a column shifts every
        ' accessor after it.
        schema.Columns.Add(colvarDataFeriado)

        Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarDescricao.ColumnName = "Descricao"
        ' DbType.String is the Unicode text type, whereas the CreatedBy, ModifiedBy and DeletedBy
        ' columns use DbType.AnsiString.
        colvarDescricao.DataType = DbType.String
        colvarDescricao.MaxLength = 50
        colvarDescricao.AutoIncrement = False
        colvarDescricao.IsNullable = True
        colvarDescricao.IsPrimaryKey = False
        colvarDescricao.IsForeignKey = False
        colvarDescricao.IsReadOnly = False

        schema.Columns.Add(colvarDescricao)

        Dim colvarAnulaSab As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarAnulaSab.ColumnName = "AnulaSab"
        colvarAnulaSab.DataType = DbType.Boolean
        colvarAnulaSab.MaxLength = 0
        colvarAnulaSab.AutoIncrement = False
        colvarAnulaSab.IsNullable = True
        colvarAnulaSab.IsPrimaryKey = False
        colvarAnulaSab.IsForeignKey = False
        colvarAnulaSab.IsReadOnly = False

        schema.Columns.Add(colvarAnulaSab)

        Dim colvarAnulaDom As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarAnulaDom.ColumnName = "AnulaDom"
        colvarAnulaDom.DataType = DbType.Boolean
        colvarAnulaDom.MaxLength = 0
        colvarAnulaDom.AutoIncrement = False
        colvarAnulaDom.IsNullable = True
        colvarAnulaDom.IsPrimaryKey = False
        colvarAnulaDom.IsForeignKey = False
        colvarAnulaDom.IsReadOnly = False

        schema.Columns.Add(colvarAnulaDom)

        Dim colvarAnoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarAnoCivil.ColumnName = "AnoCivil"
        ' Int16 matches the Short used by the AnoCivil property, so the column cannot hold a value
        ' outside -32768 to 32767.
        colvarAnoCivil.DataType = DbType.Int16
        colvarAnoCivil.MaxLength = 0
        colvarAnoCivil.AutoIncrement = False
        colvarAnoCivil.IsNullable = True
        colvarAnoCivil.IsPrimaryKey = False
        colvarAnoCivil.IsForeignKey = False
        colvarAnoCivil.IsReadOnly = False

        schema.Columns.Add(colvarAnoCivil)

        Dim colvarFeriadoNacional As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFeriadoNacional.ColumnName = "FeriadoNacional"
        colvarFeriadoNacional.DataType = DbType.Boolean
        colvarFeriadoNacional.MaxLength = 0
        colvarFeriadoNacional.AutoIncrement = False
        colvarFeriadoNacional.IsNullable = True
        colvarFeriadoNacional.IsPrimaryKey = False
        colvarFeriadoNacional.IsForeignKey = False
        colvarFeriadoNacional.IsReadOnly = False

        schema.Columns.Add(colvarFeriadoNacional)

        Dim colvarFeriadoMunicipal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFeriadoMunicipal.ColumnName = "FeriadoMunicipal"
        colvarFeriadoMunicipal.DataType = DbType.Boolean
        colvarFeriadoMunicipal.MaxLength = 0
        colvarFeriadoMunicipal.AutoIncrement = False
        colvarFeriadoMunicipal.IsNullable = True
        colvarFeriadoMunicipal.IsPrimaryKey = False
        colvarFeriadoMunicipal.IsForeignKey = False
        colvarFeriadoMunicipal.IsReadOnly = False

        schema.Columns.Add(colvarFeriadoMunicipal)

        Dim colvarFeriadoFixo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarFeriadoFixo.ColumnName = "FeriadoFixo"
        colvarFeriadoFixo.DataType = DbType.Boolean
        colvarFeriadoFixo.MaxLength = 0
        colvarFeriadoFixo.AutoIncrement = False
        colvarFeriadoFixo.IsNullable = True
        colvarFeriadoFixo.IsPrimaryKey = False
        colvarFeriadoFixo.IsForeignKey = False
        colvarFeriadoFixo.IsReadOnly = False

        schema.Columns.Add(colvarFeriadoFixo)

        ' Id is the only primary key and the only column that is auto-increment and non-nullable.
        ' It sits in the middle of the list at index 8 rather than first.
        Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarId.ColumnName = "Id"
        colvarId.DataType = DbType.Int32
        colvarId.MaxLength = 0
        colvarId.AutoIncrement = True
        colvarId.IsNullable = False
        colvarId.IsPrimaryKey = True
        colvarId.IsForeignKey = False
        colvarId.IsReadOnly = False

        schema.Columns.Add(colvarId)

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
        colvarCreatedBy.MaxLength = 100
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
        colvarModifiedBy.MaxLength = 100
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
        colvarDeletedBy.MaxLength = 100
        colvarDeletedBy.AutoIncrement = False
        colvarDeletedBy.IsNullable = True
        colvarDeletedBy.IsPrimaryKey = False
        colvarDeletedBy.IsForeignKey = False
        colvarDeletedBy.IsReadOnly = False

        schema.Columns.Add(colvarDeletedBy)

        ' Publishes the finished schema through the shared field that the Schema property returns.
        BaseSchema = schema
        'add this schema to the provider
        'so we can query it later
        DataService.Providers("SubSonicProviderVencimentosP").AddSchema("TabFeriados", schema)
      End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a query builder bound to this table. Going through Schema rather than BaseSchema
    ''' guarantees the schema exists even if no instance was ever constructed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
      Return New Query(Schema)
    End Function
#End Region

#Region "Properties"

    ''' <summary>
    ''' The getter turns a database null into 1900-01-01 instead of failing, so a null date and a
    ''' stored 1900-01-01 read alike; DataFeriadoHasValue tells them apart. The setter always stores
    ''' a concrete date, so this property alone cannot write NULL.
    ''' </summary>
    <XmlAttribute("DataFeriado")> _
  Public Property DataFeriado() As DateTime
      Get
        Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFeriado)
        If Not columnValue.HasValue Then
          Return New DateTime(1900, 1, 1)
        Else
          Return columnValue.Value
        End If
      End Get
      Set(ByVal value As DateTime)
        SetColumnValue(Columns.DataFeriado, value)
      End Set
    End Property

    ''' <summary>
    ''' Reading reports whether the column is non-null. Writing False stores Nothing, a database
    ''' null. Writing True only fills a null column with the 1900-01-01 fallback and leaves an
    ''' existing date alone. Example: with date D stored, True keeps D, while False followed by True
    ''' leaves 1900-01-01.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataFeriadoHasValue() As Boolean
      Get
        Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFeriado).HasValue
      End Get
      Set(ByVal value As Boolean)
        Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFeriado)
        If value = False Then
          SetColumnValue(Columns.DataFeriado, Nothing)
        Else
          If value And Not currentValue.HasValue Then
            SetColumnValue(Columns.DataFeriado, New DateTime(1900, 1, 1))
          End If
        End If
      End Set
    End Property
    ''' <summary>
    ''' Text columns have no fallback and no HasValue pair, so a null Descricao reads as Nothing.
    ''' </summary>
    <XmlAttribute("Descricao")> _
  Public Property Descricao() As String
      Get
        Return GetColumnValue(Of String)(Columns.Descricao)
      End Get
      Set(ByVal value As String)
        SetColumnValue(Columns.Descricao, value)
      End Set
    End Property

    ''' <summary>
    ''' A null column reads as False, so only AnulaSabHasValue can tell a missing flag from an
    ''' explicit False.
    ''' </summary>
    <XmlAttribute("AnulaSab")> _
  Public Property AnulaSab() As Boolean
      Get
        Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AnulaSab)
        If Not columnValue.HasValue Then
          Return False
        Else
          Return columnValue.Value
        End If
      End Get
      Set(ByVal value As Boolean)
        SetColumnValue(Columns.AnulaSab, value)
      End Set
    End Property

    ''' <summary>
    ''' Follows the DataFeriadoHasValue rules, except that setting True on a null column stores
    ''' False.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnulaSabHasValue() As Boolean
      Get
        Return GetColumnValue(Of Nullable(Of Boolean))(Columns.AnulaSab).HasValue
      End Get
      Set(ByVal value As Boolean)
        Dim currentValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AnulaSab)
        If value = False Then
          SetColumnValue(Columns.AnulaSab, Nothing)
        Else
          If value And Not currentValue.HasValue Then
            SetColumnValue(Columns.AnulaSab, False)
          End If
        End If
      End Set
    End Property
    ''' <summary>
    ''' Reads null as False, in the same way as AnulaSab.
    ''' </summary>
    <XmlAttribute("AnulaDom")> _
  Public Property AnulaDom() As Boolean
      Get
        Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AnulaDom)
        If Not columnValue.HasValue Then
          Return False
        Else
          Return columnValue.Value
        End If
      End Get
      Set(ByVal value As Boolean)
        SetColumnValue(Columns.AnulaDom, value)
      End Set
    End Property

    ''' <summary>
    ''' Same null handling as AnulaSabHasValue: False clears the column, and True fills a null
    ''' column with False.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnulaDomHasValue() As Boolean
      Get
        Return GetColumnValue(Of Nullable(Of Boolean))(Columns.AnulaDom).HasValue
      End Get
      Set(ByVal value As Boolean)
        Dim currentValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.AnulaDom)
        If value = False Then
          SetColumnValue(Columns.AnulaDom, Nothing)
        Else
          If value And Not currentValue.HasValue Then
            SetColumnValue(Columns.AnulaDom, False)
          End If
        End If
      End Set
    End Property
    ''' <summary>
    ''' A null column reads as 0, so a missing year and a stored 0 look the same without
    ''' AnoCivilHasValue.
    ''' </summary>
    <XmlAttribute("AnoCivil")> _
  Public Property AnoCivil() As Short
      Get
        Dim columnValue As Nullable(Of Short) = GetColumnValue(Of Nullable(Of Short))(Columns.AnoCivil)
        If Not columnValue.HasValue Then
          Return 0
        Else
          Return columnValue.Value
        End If
      End Get
      Set(ByVal value As Short)
        SetColumnValue(Columns.AnoCivil, value)
      End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoCivilHasValue() As Boolean
      Get
        Return GetColumnValue(Of Nullable(Of Short))(Columns.AnoCivil).HasValue
      End Get
      Set(ByVal value As Boolean)
        Dim currentValue As Nullable(Of Short) = GetColumnValue(Of Nullable(Of Short))(Columns.AnoCivil)
        If value = False Then
          SetColumnValue(Columns.AnoCivil, Nothing)
        Else
          If value And Not currentValue.HasValue Then
            ' Setting HasValue to True on a null year stores 0, the same value the getter reports
            ' for null.
            SetColumnValue(Columns.AnoCivil, 0)
          End If
        End If
      End Set
    End Property
    ''' <summary>
    ''' Like the other flag columns, a null column reads as False; FeriadoNacionalHasValue reveals
    ''' whether it is really null.
    ''' </summary>
    <XmlAttribute("FeriadoNacional")> _
  Public Property FeriadoNacional() As Boolean
      Get
        Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FeriadoNacional)
        If Not columnValue.HasValue Then
          Return False
        Else
          Return columnValue.Value
        End If
      End Get
      Set(ByVal value As Boolean)
        SetColumnValue(Columns.FeriadoNacional, value)
      End Set
    End Property

    <XmlIgnore()> _
    Public Property FeriadoNacionalHasValue() As Boolean
      Get
        Return GetColumnValue(Of Nullable(Of Boolean))(Columns.FeriadoNacional).HasValue
      End Get
      Set(ByVal value As Boolean)
        Dim currentValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FeriadoNacional)
        If value = False Then
          SetColumnValue(Columns.FeriadoNacional, Nothing)
        Else
          If value And Not currentValue.HasValue Then
            SetColumnValue(Columns.FeriadoNacional, False)
          End If
        End If
      End Set
    End Property
    ''' <summary>
    ''' Same null-to-False reading as the other flag columns; FeriadoMunicipalHasValue reveals
    ''' whether it is really null.
    ''' </summary>
    <XmlAttribute("FeriadoMunicipal")> _
  Public Property FeriadoMunicipal() As Boolean
      Get
        Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FeriadoMunicipal)
        If Not columnValue.HasValue Then
          Return False
        Else
          Return columnValue.Value
        End If
      End Get
      Set(ByVal value As Boolean)
        SetColumnValue(Columns.FeriadoMunicipal, value)
      End Set
    End Property

    <XmlIgnore()> _
    Public Property FeriadoMunicipalHasValue() As Boolean
      Get
        Return GetColumnValue(Of Nullable(Of Boolean))(Columns.FeriadoMunicipal).HasValue
      End Get
      Set(ByVal value As Boolean)
        Dim currentValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FeriadoMunicipal)
        If value = False Then
          SetColumnValue(Columns.FeriadoMunicipal, Nothing)
        Else
          If value And Not currentValue.HasValue Then
            SetColumnValue(Columns.FeriadoMunicipal, False)
          End If
        End If
      End Set
    End Property
    ''' <summary>
    ''' Same null-to-False reading as the other flag columns; FeriadoFixoHasValue reveals whether it
    ''' is really null.
    ''' </summary>
    <XmlAttribute("FeriadoFixo")> _
  Public Property FeriadoFixo() As Boolean
      Get
        Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FeriadoFixo)
        If Not columnValue.HasValue Then
          Return False
        Else
          Return columnValue.Value
        End If
      End Get
      Set(ByVal value As Boolean)
        SetColumnValue(Columns.FeriadoFixo, value)
      End Set
    End Property

    <XmlIgnore()> _
    Public Property FeriadoFixoHasValue() As Boolean
      Get
        Return GetColumnValue(Of Nullable(Of Boolean))(Columns.FeriadoFixo).HasValue
      End Get
      Set(ByVal value As Boolean)
        Dim currentValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FeriadoFixo)
        If value = False Then
          SetColumnValue(Columns.FeriadoFixo, Nothing)
        Else
          If value And Not currentValue.HasValue Then
            SetColumnValue(Columns.FeriadoFixo, False)
          End If
        End If
      End Set
    End Property
    ''' <summary>
    ''' Id is read as a plain Integer with no HasValue pair, matching its non-nullable schema entry.
    ''' Update assigns it to target an existing row; Insert never does and leaves the value to the
    ''' auto-increment column.
    ''' </summary>
    <XmlAttribute("Id")> _
  Public Property Id() As Integer
      Get
        Return GetColumnValue(Of Integer)(Columns.Id)
      End Get
      Set(ByVal value As Integer)
        SetColumnValue(Columns.Id, value)
      End Set
    End Property

    ''' <summary>
    ''' CreatedOn, ModifiedOn and DeletedOn follow the DataFeriado pattern: null reads as
    ''' 1900-01-01, and the matching HasValue property exposes or sets the null state.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
  Public Property CreatedOn() As DateTime
      Get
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
        Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
      End Get
      Set(ByVal value As Boolean)
        Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
        If value = False Then
          SetColumnValue(Columns.CreatedOn, Nothing)
        Else
          If value And Not currentValue.HasValue Then
            SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
          End If
        End If
      End Set
    End Property
    ''' <summary>
    ''' CreatedBy, ModifiedBy and DeletedBy are plain strings that the schema limits to 100 ANSI
    ''' characters; null reads as Nothing.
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

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
      Get
        Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
      End Get
      Set(ByVal value As Boolean)
        Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
        If value = False Then
          SetColumnValue(Columns.ModifiedOn, Nothing)
        Else
          If value And Not currentValue.HasValue Then
            SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
          End If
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

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
      Get
        Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue
      End Get
      Set(ByVal value As Boolean)
        Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
        If value = False Then
          SetColumnValue(Columns.DeletedOn, Nothing)
        Else
          If value And Not currentValue.HasValue Then
            SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
          End If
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

    'no foreign key tables defined (0)


    'no ManyToMany tables defined (0)

#Region "ObjectDataSource support"

    '''<summary>
    ''' Inserts a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Insert(ByVal varDataFeriado As DateTime, ByVal varDescricao As String, ByVal varAnulaSab As Boolean, ByVal varAnulaDom As Boolean, ByVal varAnoCivil As Short, ByVal varFeriadoNacional As Boolean, ByVal varFeriadoMunicipal As Boolean, ByVal varFeriadoFixo As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
      ' New TabFeriado() runs SetDefaults and MarkNew, so the Save below performs an insert. Id is
      ' never assigned here.
      Dim item As TabFeriado = New TabFeriado()

      ' Every DateTime, Boolean and Short parameter goes through a value setter, so each nullable
      ' non-text column receives a concrete value. A row that needs NULL in those columns has to
      ' be built with the HasValue properties instead.
      item.DataFeriado = varDataFeriado

      item.Descricao = varDescricao

      item.AnulaSab = varAnulaSab

      item.AnulaDom = varAnulaDom

      item.AnoCivil = varAnoCivil

      item.FeriadoNacional = varFeriadoNacional

      item.FeriadoMunicipal = varFeriadoMunicipal

      item.FeriadoFixo = varFeriadoFixo

      item.CreatedOn = varCreatedOn

      item.CreatedBy = varCreatedBy

      item.ModifiedOn = varModifiedOn

      item.ModifiedBy = varModifiedBy

      item.DeletedOn = varDeletedOn

      item.DeletedBy = varDeletedBy

      ' Inside an ASP.NET request, the name passed to Save comes from the request's user identity.
      ' Outside a request, such as in a service or a test, it comes from the current thread's
      ' principal.
      If System.Web.HttpContext.Current IsNot Nothing Then
        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
      Else

        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
      End If
    End Sub

    '''<summary>
    ''' Updates a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Update(ByVal varDataFeriado As DateTime, ByVal varDescricao As String, ByVal varAnulaSab As Boolean, ByVal varAnulaDom As Boolean, ByVal varAnoCivil As Short, ByVal varFeriadoNacional As Boolean, ByVal varFeriadoMunicipal As Boolean, ByVal varFeriadoFixo As Boolean, ByVal varId As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
      ' Uses the same field-by-field fill as Insert on a freshly built record rather than a loaded
      ' one. Every column, including the audit columns, is overwritten with the passed values, and
      ' nothing from the stored row is kept.
      Dim item As TabFeriado = New TabFeriado()

      item.DataFeriado = varDataFeriado

      item.Descricao = varDescricao

      item.AnulaSab = varAnulaSab

      item.AnulaDom = varAnulaDom

      item.AnoCivil = varAnoCivil

      item.FeriadoNacional = varFeriadoNacional

      item.FeriadoMunicipal = varFeriadoMunicipal

      item.FeriadoFixo = varFeriadoFixo

      ' varId selects the row to update, so it must equal the Id of an existing row.
      item.Id = varId

      item.CreatedOn = varCreatedOn

      item.CreatedBy = varCreatedBy

      item.ModifiedOn = varModifiedOn

      item.ModifiedBy = varModifiedBy

      item.DeletedOn = varDeletedOn

      item.DeletedBy = varDeletedBy

      ' The record was marked new by its constructor. Clearing IsNew makes Save treat it as an
      ' existing row keyed by Id and issue an update; without this line, Update would insert a new
      ' row.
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
    ''' Returns the column at position 0, which is DataFeriado. Each typed accessor uses the fixed
    ''' position set by the Add order in GetTableSchema, not a lookup by name.
    ''' </summary>
    Public Shared ReadOnly Property DataFeriadoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(0)
      End Get
    End Property

    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(1)
      End Get
    End Property

    Public Shared ReadOnly Property AnulaSabColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(2)
      End Get
    End Property

    Public Shared ReadOnly Property AnulaDomColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(3)
      End Get
    End Property

    Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(4)
      End Get
    End Property

    Public Shared ReadOnly Property FeriadoNacionalColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(5)
      End Get
    End Property

    Public Shared ReadOnly Property FeriadoMunicipalColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(6)
      End Get
    End Property

    Public Shared ReadOnly Property FeriadoFixoColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(7)
      End Get
    End Property

    ''' <summary>
    ''' Position 8 is Id, which comes after the eight data columns rather than first.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(8)
      End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
      Get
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

    ''' <summary>
    ''' Position 14 is the last of the fifteen columns added in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
      Get
        Return Schema.Columns(14)
      End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names as shared strings, which the properties pass to GetColumnValue and
    ''' SetColumnValue to find columns. Each value must equal the ColumnName set for that column in
    ''' GetTableSchema.
    ''' </summary>
    Public Structure Columns
      ''' <summary>
      ''' A Visual Basic Structure must declare at least one instance field, and shared fields do
      ''' not count, so this otherwise unused field lets the Structure compile.
      ''' </summary>
      Dim x As Integer
      ''' <summary>
      ''' These are Shared fields rather than Const, so they hold their values from type
      ''' initialization onward; every property accessor and the LoadByParam constructor depend on
      ''' them.
      ''' </summary>
      Public Shared DataFeriado As String = "DataFeriado"

      Public Shared Descricao As String = "Descricao"

      Public Shared AnulaSab As String = "AnulaSab"

      Public Shared AnulaDom As String = "AnulaDom"

      Public Shared AnoCivil As String = "AnoCivil"

      Public Shared FeriadoNacional As String = "FeriadoNacional"

      Public Shared FeriadoMunicipal As String = "FeriadoMunicipal"

      Public Shared FeriadoFixo As String = "FeriadoFixo"

      Public Shared Id As String = "Id"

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
