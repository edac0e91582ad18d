' Maps one row of the D_MotivoCessacaoFuncao table in the "dbo" schema to a SubSonic ActiveRecord
' object with typed properties. Every constructor first runs SetSQLProps, which builds the column
' schema and registers it with the provider before any defaults are applied or any row is loaded.
' Properties read and write through GetColumnValue and SetColumnValue, keyed by the names in the
' Columns structure. The nullable integer and date columns also get companion HasValue flags. The
' shared Insert and Update methods fill a fresh instance and save it under the current web or
' thread user name, while the shared column accessors index into the schema by position.
Imports System
Imports System.Data
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports SubSonic
Imports System.Web

Namespace LorroTix.DALPESSOAL

''' <summary>
''' This is an ActiveRecord class which wraps the D_MotivoCessacaoFuncao table.
''' </summary>
<Serializable()> _
Public Class D_MotivoCessacaoFuncao
    Inherits ActiveRecord(Of D_MotivoCessacaoFuncao)

#Region " .ctors and Default Settings "

    ''' <summary>
    ''' Parameterless construction applies the class defaults through SetDefaults and then marks the
    ''' record new, so a later Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' SetDefaults is skipped here in either case. ForceDefaults runs only when useDatabaseDefaults
    ''' is True, so False leaves every column unset apart from marking the record new.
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
    ''' Defaults are set before LoadByKey runs. Unlike the parameterless constructor, the record is
    ''' not marked new here.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Follows the same sequence as the key constructor but loads through LoadByParam. The strings
    ''' in the Columns structure can be passed as columnName.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor and the Schema property call this first, so the table description exists
    ''' before any column value is touched.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region " Schema and Query Accessor  "

    ''' <summary>
    ''' Builds the schema on demand when BaseSchema is still Nothing. Because of this, shared
    ''' callers such as CreateQuery and the column accessors work even before any instance has been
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

    ''' <summary>
    ''' Builds the table description only when IsSchemaInitialized is false, assigns it to
    ''' BaseSchema and registers it with the provider under the table name. The order of the Add
    ''' calls fixes each column's index, and the positional accessors in the Parameters region rely
    ''' on that order.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("D_MotivoCessacaoFuncao", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkMotivoCessacaoFuncao As New TableSchema.TableColumn(schema)
            colvarPkMotivoCessacaoFuncao.ColumnName = "PK_MotivoCessacaoFuncao"
            colvarPkMotivoCessacaoFuncao.DataType = DbType.Int32
            colvarPkMotivoCessacaoFuncao.MaxLength = 0
            ' The database generates the key, so Insert never sets it.
            colvarPkMotivoCessacaoFuncao.AutoIncrement = True
            colvarPkMotivoCessacaoFuncao.IsNullable = False
            colvarPkMotivoCessacaoFuncao.IsPrimaryKey = True
            colvarPkMotivoCessacaoFuncao.IsForeignKey = False
            colvarPkMotivoCessacaoFuncao.IsReadOnly = False
            schema.Columns.Add(colvarPkMotivoCessacaoFuncao)

            Dim colvarTipoMotivo As New TableSchema.TableColumn(schema)
            colvarTipoMotivo.ColumnName = "TipoMotivo"
            colvarTipoMotivo.DataType = DbType.Int32
            colvarTipoMotivo.MaxLength = 0
            colvarTipoMotivo.AutoIncrement = False
            colvarTipoMotivo.IsNullable = True
            colvarTipoMotivo.IsPrimaryKey = False
            colvarTipoMotivo.IsForeignKey = False
            colvarTipoMotivo.IsReadOnly = False
            schema.Columns.Add(colvarTipoMotivo)

            Dim colvarDescricao As New TableSchema.TableColumn(schema)
            colvarDescricao.ColumnName = "Descricao"
            ' AnsiString with MaxLength 255 describes a non-Unicode text column of up to 255
            ' characters. CreatedBy and ModifiedBy use the same settings, and CodigoME is limited
            ' to 50.
            colvarDescricao.DataType = DbType.AnsiString
            colvarDescricao.MaxLength = 255
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False
            schema.Columns.Add(colvarDescricao)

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
            colvarCreatedBy.MaxLength = 255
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
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarCodigoME As New TableSchema.TableColumn(schema)
            colvarCodigoME.ColumnName = "CodigoME"
            colvarCodigoME.DataType = DbType.AnsiString
            colvarCodigoME.MaxLength = 50
            colvarCodigoME.AutoIncrement = False
            colvarCodigoME.IsNullable = True
            colvarCodigoME.IsPrimaryKey = False
            colvarCodigoME.IsForeignKey = False
            colvarCodigoME.IsReadOnly = False
            schema.Columns.Add(colvarCodigoME)

            ' BaseSchema is assigned before the provider registration, so from here on the Schema
            ' property no longer rebuilds anything.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("D_MotivoCessacaoFuncao", schema)
        End If
    End Sub

#End Region

#Region " Query Accessor "

    ''' <summary>
    ''' Returns a new SubSonic Query bound to this table. Going through Schema means the schema is
    ''' built on first use.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region " Properties "

    ''' <summary>
    ''' The XML attribute is named "Pk_MotivoCessacaoFuncao", while the database column name held in
    ''' Columns is "PK_MotivoCessacaoFuncao".
    ''' </summary>
    <XmlAttribute("Pk_MotivoCessacaoFuncao")> _
    Public Property Pk_MotivoCessacaoFuncao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_MotivoCessacaoFuncao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_MotivoCessacaoFuncao, value)
        End Set
    End Property

    <XmlAttribute("TipoMotivo")> _
    Public Property TipoMotivo() As Integer
        Get
            ' A database null reads as 0, so this getter cannot tell null apart from a stored 0.
            ' TipoMotivoHasValue makes that distinction.
            Dim c As Integer?
            c = GetColumnValue(Of Integer?)(Columns.TipoMotivo)
            If Not c.HasValue Then Return 0 Else Return c.Value
        End Get
        Set(ByVal value As Integer)
            ' The setter takes a non-nullable Integer and therefore always stores a value.
            ' Clearing the column to null goes through TipoMotivoHasValue = False.
            SetColumnValue(Columns.TipoMotivo, value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML serialization. Reading it reports whether the column holds a value.
    ''' Writing False stores Nothing, which is a database null. Writing True fills a null column
    ''' with 0 and leaves an existing value alone, so a stored 7 stays 7.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TipoMotivoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.TipoMotivo).HasValue Then
                Return True
            Else
                Return False
            End If

        End Get
        Set(ByVal value As Boolean)
            Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.TipoMotivo)
            If Not value Then
                SetColumnValue(Columns.TipoMotivo, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.TipoMotivo, 0)
            End If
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

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim c As DateTime?
            c = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            ' A null date reads as 1 January 1900 rather than DateTime.MinValue. CreatedOnHasValue
            ' tells a real date apart from this fallback.
            If Not c.HasValue Then Return New DateTime(1900, 1, 1) Else Return c.Value
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Writing True on a null CreatedOn stores 1 January 1900, the same date the getter returns for
    ''' null, so the visible value does not change. Writing False clears the column to null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If

        End Get
        Set(ByVal value As Boolean)
            Dim c As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not c.HasValue Then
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
            Dim c As DateTime?
            c = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            ' Uses the same null handling as CreatedOn: null reads as 1 January 1900.
            If Not c.HasValue Then Return New DateTime(1900, 1, 1) Else Return c.Value
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Mirrors CreatedOnHasValue: False clears ModifiedOn to null, and True fills only a null
    ''' column with 1 January 1900.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If

        End Get
        Set(ByVal value As Boolean)
            Dim c As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not c.HasValue Then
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

    <XmlAttribute("CodigoME")> _
    Public Property CodigoME() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodigoME)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoME, value)
        End Set
    End Property

#End Region

#Region " Inserts & Edits "

    ''' <summary>
    ''' Insère un nouvel enregistrement dans la base de données
    ''' </summary>
    Public Overloads Shared Sub Insert(ByVal varTipoMotivo As Integer, ByVal varDescricao As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varCodigoME As String)
        ' The parameters are non-nullable types, so TipoMotivo and both dates are always written
        ' as values and never as database null. The constructor has already marked the item new,
        ' so Save inserts it.
        Dim item As New D_MotivoCessacaoFuncao()

        item.TipoMotivo = varTipoMotivo

        item.Descricao = varDescricao

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.CodigoME = varCodigoME

        ' Inside an ASP.NET request the user name passed to Save comes from the request's user.
        ' Elsewhere it comes from the thread principal, so the method also works outside a web
        ' context.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Met à jour un enregistrement dans la base de données.
    ''' </summary>
    Public Overloads Shared Sub Update(ByVal varPk_MotivoCessacaoFuncao As Integer, ByVal varTipoMotivo As Integer, ByVal varDescricao As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varCodigoME As String)
        ' Builds a detached instance instead of loading the row. As a result, every column,
        ' including CreatedOn and CreatedBy, is overwritten with the arguments passed here.
        Dim item As New D_MotivoCessacaoFuncao()

        item.Pk_MotivoCessacaoFuncao = varPk_MotivoCessacaoFuncao

        item.TipoMotivo = varTipoMotivo

        item.Descricao = varDescricao

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.CodigoME = varCodigoME

        ' The constructor called MarkNew, so clearing IsNew makes Save treat the object as the
        ' existing row identified by Pk_MotivoCessacaoFuncao and issue an update instead of an
        ' insert.
        item.IsNew = False

        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region " Querys "

#Region " Parameters "

    ''' <summary>
    ''' Indexes 0 to 7 follow the order of the Add calls in GetTableSchema. Inserting or reordering
    ''' a column there shifts every accessor after it, so CodigoMEColumn would no longer return
    ''' index 7's intended column.
    ''' </summary>
    Public Shared ReadOnly Property Pk_MotivoCessacaoFuncaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property TipoMotivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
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

    Public Shared ReadOnly Property CodigoMEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

#End Region
#Region " Columns Struct "

    ''' <summary>
    ''' Holds the database column names used as keys by GetColumnValue and SetColumnValue. They must
    ''' match the ColumnName values set in GetTableSchema. The shared fields are writable, so
    ''' reassigning one redirects every property that uses it.
    ''' </summary>
    Public Structure Columns

        Public x As Integer
        Public Shared Pk_MotivoCessacaoFuncao As String = "PK_MotivoCessacaoFuncao"
        Public Shared TipoMotivo As String = "TipoMotivo"
        Public Shared Descricao As String = "Descricao"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared CodigoME As String = "CodigoME"

    End Structure

#End Region

#End Region

End Class
End Namespace
