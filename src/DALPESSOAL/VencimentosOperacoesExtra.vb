' Maps one row of dbo.VencimentosOperacoesExtra per instance through SubSonic's ActiveRecord. The
' table schema is built once by GetTableSchema and registered with the named provider, and every
' constructor calls SetSQLProps first so that schema exists before any value is set or loaded.
' Properties read and write values by the name strings in the Columns structure. Nullable integer
' and date columns appear as plain values with a 0 or year-1900 fallback, plus a companion
' HasValue property that can null or seed them. Shared Insert and Update build a fresh record from
' their arguments and save it under the current web or thread user name.
#Region "Imports"

Imports System.Data
Imports SubSonic
Imports SubSonic.utilities
Imports System.Data.SqlClient
Imports System.Web
Imports System.Xml.Serialization

#End Region

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Active record over table dbo.VencimentosOperacoesExtra, holding the extra salary operations per
''' staff member with audit fields. Its schema is registered with the SubSonicProviderGalmelioPessoal
''' provider.
''' </summary>
<Serializable()> _
Public Class VencimentosOperacoesExtra
    Inherits ActiveRecord(Of VencimentosOperacoesExtra)

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema before SetDefaults touches any column, then marks the record new so a
    ''' later Save inserts it rather than updating.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is False, no defaults are applied at all, because InitSetDefaults
    ''' is skipped. When it is True, ForceDefaults runs instead of SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Every constructor except the Boolean one applies defaults through this wrapper before it
    ''' marks or loads the record.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the stored row whose primary key equals keyID. MarkNew is not called here, so the
    ''' record is not flagged new the way the parameterless constructor flags it.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName should be one of the Columns strings, such as Columns.Ff ("FF"), so that it
    ''' matches the ColumnName registered in the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' This is the only path into GetTableSchema, so constructors and the lazy Schema getter all
    ''' share the same one-time build.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema Access"

    ''' <summary>
    ''' Shared members such as CreateQuery and the typed column properties go through this getter.
    ''' It builds the schema on first use, so they work even before any instance has been
    ''' constructed.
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
        ' The guard keeps the column list from being rebuilt and re-registered with the provider
        ' on every construction. Only the first call does the work.
        If Not IsSchemaInitialized Then
            Dim schema As TableSchema.Table
            ' The table name and provider name here must match the AddSchema call at the end of
            ' this method, or the provider would hold the schema under a different key.
            schema = New TableSchema.Table("VencimentosOperacoesExtra", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection
            schema.SchemaName = "dbo"
            '///////////////////////////////////////
            'COLUMNS
            '///////////////////////////////////////
            Dim colvarPk_VencimentosOperacoesExtra As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The primary key is auto-increment and non-nullable, so the database assigns its
            ' value when a row is inserted. It is the only non-nullable column in the schema.
            With colvarPk_VencimentosOperacoesExtra
                .ColumnName = "PK_VencimentosOperacoesExtra"
                .DataType = DbType.Int32
                .MaxLength = 0
                .AutoIncrement = True
                .IsNullable = False
                .IsPrimaryKey = True
                .IsForeignKey = False
                .IsReadOnly = False
            End With
            ' The order of Columns.Add calls fixes the indexes that the typed column properties
            ' use: PK 0, Fk_Pessoal 1, Fk_Vencimento 2, Ano 3, Mes 4, FF 5, Descricao 6, CreatedOn
            ' 7, CreatedBy 8, ModifiedOn 9, ModifiedBy 10, DeletedOn 11, DeletedBy 12. Inserting
            ' or reordering a column here shifts every Schema.Columns(n) lookup below.
            schema.Columns.Add(colvarPk_VencimentosOperacoesExtra)
            Dim colvarFk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Although the name begins with Fk_, the column is registered with IsForeignKey False,
            ' so the schema records no relation for it.
            With colvarFk_Pessoal
                .ColumnName = "Fk_Pessoal"
                .DataType = DbType.Int32
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With
            schema.Columns.Add(colvarFk_Pessoal)
            Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            With colvarFk_Vencimento
                .ColumnName = "Fk_Vencimento"
                .DataType = DbType.Int32
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With
            schema.Columns.Add(colvarFk_Vencimento)
            Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            With colvarAno
                .ColumnName = "Ano"
                .DataType = DbType.Int32
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With
            schema.Columns.Add(colvarAno)
            Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            With colvarMes
                .ColumnName = "Mes"
                .DataType = DbType.Int32
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With
            schema.Columns.Add(colvarMes)
            Dim colvarFf As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            With colvarFf
                ' The stored name is the upper-case "FF". The property is spelled Ff, but
                ' Columns.Ff holds "FF", so value lookups still match this registration.
                .ColumnName = "FF"
                .DataType = DbType.Int32
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With
            schema.Columns.Add(colvarFf)
            Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The 255-character limit is recorded only in the schema. The Descricao property
            ' setter passes any string through unchanged.
            With colvarDescricao
                .ColumnName = "Descricao"
                .DataType = DbType.AnsiString
                .MaxLength = 255
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With
            schema.Columns.Add(colvarDescricao)
            ' All six audit columns (CreatedOn/By, ModifiedOn/By, DeletedOn/By) are nullable.
            ' Their DateTime properties turn a stored null into the year-1900 fallback.
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            With colvarCreatedOn
                .ColumnName = "CreatedOn"
                .DataType = DbType.DateTime
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With
            schema.Columns.Add(colvarCreatedOn)
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            With colvarCreatedBy
                .ColumnName = "CreatedBy"
                .DataType = DbType.AnsiString
                .MaxLength = 250
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With
            schema.Columns.Add(colvarCreatedBy)
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            With colvarModifiedOn
                .ColumnName = "ModifiedOn"
                .DataType = DbType.DateTime
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With
            schema.Columns.Add(colvarModifiedOn)
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            With colvarModifiedBy
                .ColumnName = "ModifiedBy"
                .DataType = DbType.AnsiString
                .MaxLength = 250
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With
            schema.Columns.Add(colvarModifiedBy)
            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            With colvarDeletedOn
                .ColumnName = "DeletedOn"
                .DataType = DbType.DateTime
                .MaxLength = 0
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With
            schema.Columns.Add(colvarDeletedOn)
            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            With colvarDeletedBy
                .ColumnName = "DeletedBy"
                .DataType = DbType.AnsiString
                .MaxLength = 250
                .AutoIncrement = False
                .IsNullable = True
                .IsPrimaryKey = False
                .IsForeignKey = False
                .IsReadOnly = False
            End With
            schema.Columns.Add(colvarDeletedBy)
            '///////////////////////////////////////
            BaseSchema = schema
            ' Add this TableSchema to the Schemas collection in the DataService.
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosOperacoesExtra", schema)
        End If
    End Sub
#End Region

#Region "Querying"
    ''' <summary>
    ''' Returns a Query bound to the shared schema. Reading Schema builds it first if no instance
    ''' has been created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Properties"

    <XmlAttribute("Pk_VencimentosOperacoesExtra")> _
    Public Property Pk_VencimentosOperacoesExtra() As Integer
        Get
            ' The value is read as a plain Integer because the column is registered as
            ' non-nullable, unlike every other integer column here.
            Return GetColumnValue(Of Integer)(Columns.Pk_VencimentosOperacoesExtra)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_VencimentosOperacoesExtra, value)
        End Set
    End Property

    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal() As Integer
        Get
            ' A database null reads as 0, so an unset Fk_Pessoal and a stored 0 look the same. Use
            ' Fk_PessoalHasValue to tell them apart.
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            If (result Is Nothing) Then : Return 0 : Else : Return result.Value : End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property

    ''' <summary>
    ''' This property is excluded from XML, so only the Fk_Pessoal attribute itself is serialized.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_PessoalHasValue() As Boolean
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            Return result.HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
            ' Assigning False writes Nothing, which clears the column. Assigning True only seeds 0
            ' when the column is currently null, so an existing value is kept. For example, if
            ' Fk_Pessoal holds 7, setting True leaves it at 7, while setting False and then True
            ' yields 0.
            If (value = False) Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            ElseIf ((value = True) And (result Is Nothing)) Then
                SetColumnValue(Columns.Fk_Pessoal, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Vencimento")> _
    Public Property Fk_Vencimento() As Integer
        Get
            ' The same null-to-0 mapping applies here. Check Fk_VencimentoHasValue before treating
            ' 0 as a real key.
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
            If (result Is Nothing) Then : Return 0 : Else : Return result.Value : End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Vencimento, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_VencimentoHasValue() As Boolean
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
            Return result.HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
            If (value = False) Then
                SetColumnValue(Columns.Fk_Vencimento, Nothing)
            ElseIf ((value = True) And (result Is Nothing)) Then
                SetColumnValue(Columns.Fk_Vencimento, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            ' No range is checked, so any Integer is stored as the year. A null reads back as 0.
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
            If (result Is Nothing) Then : Return 0 : Else : Return result.Value : End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoHasValue() As Boolean
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
            Return result.HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
            If (value = False) Then
                SetColumnValue(Columns.Ano, Nothing)
            ElseIf ((value = True) And (result Is Nothing)) Then
                SetColumnValue(Columns.Ano, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            ' No range is checked here either. For example, Mes = 13 is accepted as-is and saved
            ' unchanged.
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
            If (result Is Nothing) Then : Return 0 : Else : Return result.Value : End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property MesHasValue() As Boolean
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
            Return result.HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
            If (value = False) Then
                SetColumnValue(Columns.Mes, Nothing)
            ElseIf ((value = True) And (result Is Nothing)) Then
                SetColumnValue(Columns.Mes, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The XML attribute is named "Ff", while the database column is "FF".
    ''' </summary>
    <XmlAttribute("Ff")> _
    Public Property Ff() As Integer
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Ff)
            If (result Is Nothing) Then : Return 0 : Else : Return result.Value : End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Ff, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FfHasValue() As Boolean
        Get
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Ff)
            Return result.HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Ff)
            If (value = False) Then
                SetColumnValue(Columns.Ff, Nothing)
            ElseIf ((value = True) And (result Is Nothing)) Then
                SetColumnValue(Columns.Ff, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Descricao")> _
    Public Property Descricao() As String
        Get
            ' String columns pass null through as Nothing with no fallback, unlike the integer and
            ' date properties.
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            ' A null CreatedOn reads as DateTime(1900, 1, 1), so that value cannot be
            ' distinguished from a real stored one without CreatedOnHasValue.
            If (result Is Nothing) Then : Return New DateTime(1900, 1, 1) : Else : Return result.Value : End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            Return result.HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If (value = False) Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf ((value = True) And (result Is Nothing)) Then
                ' Seeds the same year-1900 value that the getter uses as its fallback, so reading
                ' CreatedOn after setting True returns it.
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
            Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            ' Same fallback as CreatedOn. Check ModifiedOnHasValue to know whether the row was
            ' ever stamped.
            If (result Is Nothing) Then : Return New DateTime(1900, 1, 1) : Else : Return result.Value : End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            Return result.HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If (value = False) Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf ((value = True) And (result Is Nothing)) Then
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

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            ' A row with no DeletedOn reads as year 1900, not as an empty value. Test
            ' DeletedOnHasValue when deciding whether a row is marked deleted.
            If (result Is Nothing) Then : Return New DateTime(1900, 1, 1) : Else : Return result.Value : End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            Return result.HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If (value = False) Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf ((value = True) And (result Is Nothing)) Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            ' Read and written as a plain string with no length check against the 250-character
            ' schema limit.
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Every typed setter writes its argument, so Insert never leaves an integer or date column
    ''' null. Passing 0 stores 0, and passing the year-1900 date stores that date. The primary key
    ''' is not assigned here.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Pessoal As Integer, ByVal varFk_Vencimento As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varFf As Integer, ByVal varDescricao As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As New VencimentosOperacoesExtra()
        item.Fk_Pessoal = varFk_Pessoal
        item.Fk_Vencimento = varFk_Vencimento
        item.Ano = varAno
        item.Mes = varMes
        item.Ff = varFf
        item.Descricao = varDescricao
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        ' Inside a web request, the request user's name is passed to Save. Otherwise the current
        ' thread principal's name is used.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    Public Shared Sub Update(ByVal varPk_VencimentosOperacoesExtra As Integer, ByVal varFk_Pessoal As Integer, ByVal varFk_Vencimento As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varFf As Integer, ByVal varDescricao As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' Builds a new object instead of loading the row, so every column is overwritten with the
        ' arguments, including the Created fields. Callers must pass the current values of fields
        ' they do not intend to change.
        Dim item As New VencimentosOperacoesExtra()
        item.Pk_VencimentosOperacoesExtra = varPk_VencimentosOperacoesExtra
        item.Fk_Pessoal = varFk_Pessoal
        item.Fk_Vencimento = varFk_Vencimento
        item.Ano = varAno
        item.Mes = varMes
        item.Ff = varFf
        item.Descricao = varDescricao
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        ' The constructor called MarkNew, and clearing IsNew here makes Save treat the object as
        ' an existing row rather than inserting a new one.
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_VencimentosOperacoesExtraColumn() As TableSchema.TableColumn
        Get
            ' Index 0 depends on the Columns.Add order in GetTableSchema. Each typed column
            ' property below relies on that same order.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property FfColumn() As TableSchema.TableColumn
        Get
            ' Index 5 is the "FF" column. The lookup is by position, not by name.
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' Index 12 is the last column added, DeletedBy. Adding a column to the schema means
            ' appending it after this one to keep these indexes valid.
            Return Schema.Columns(12)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' These strings are the keys passed to GetColumnValue and SetColumnValue. Each must equal the
    ''' ColumnName registered in GetTableSchema, including case differences such as "PK_" and "FF".
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        ''' <summary>
        ''' The value uses upper-case "PK_" to match the schema, while the member name is Pk_.
        ''' </summary>
        Public Shared Pk_VencimentosOperacoesExtra As String = "PK_VencimentosOperacoesExtra"
        Public Shared Fk_Pessoal As String = "Fk_Pessoal"
        Public Shared Fk_Vencimento As String = "Fk_Vencimento"
        Public Shared Ano As String = "Ano"
        Public Shared Mes As String = "Mes"
        Public Shared Ff As String = "FF"
        Public Shared Descricao As String = "Descricao"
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
