' Maps one row of the O_LogOficios table to a SubSonic ActiveRecord object, with typed properties
' for reading and writing each column. GetTableSchema builds the 14-column schema once and
' registers it with the "SubSonicProviderIdentificacao" provider. Every constructor builds the
' schema before it sets defaults or loads data. Properties read and write values through the name
' strings in the Columns structure, and nullable date and Boolean columns also get a HasValue
' property. The shared Insert and Update methods fill a fresh object from their arguments and save
' it under the current web user's or thread principal's name.
Option Strict Off
Option Explicit On 

Imports System
Imports System.ComponentModel
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Web
Imports System.Threading
Imports System.Xml.Serialization


Namespace LorroTix.TORMERIO
''' <summary>
''' This is an ActiveRecord class which wraps the O_LogOficios table.
''' </summary>
<Serializable()>
Public Class O_LogOficio
    Inherits ActiveRecord(Of O_LogOficio)

#Region ". Ctors ."

    ''' <summary>
    ''' Builds a blank record: the schema comes first so SetDefaults has column metadata, and
    ''' MarkNew makes a later Save insert a row instead of updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults; with
    ''' useDatabaseDefaults False the columns are simply left unset before MarkNew.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Sets the in-code column defaults; the constructors below call it after SetSQLProps so the
    ''' schema already exists.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are applied first, then LoadByKey fills the object from the row whose primary key
    ''' equals keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName should be one of the Columns strings, e.g. Columns.NumeroOficio, so it matches a
    ''' schema column.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region ". Schema and Query Accessor  ."

    ''' <summary>
    ''' Despite its name, it only makes sure the table schema has been built and registered.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first access, so shared members such as CreateQuery and the column
    ''' accessors work before any instance exists.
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
    ''' Guarded by IsSchemaInitialized, so repeated calls from every constructor build and register
    ''' the schema only once.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As New TableSchema.Table("O_LogOficios", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_LogOficios As New TableSchema.TableColumn(schema)
            colvarPk_LogOficios.ColumnName = "PK_LogOficios"
            colvarPk_LogOficios.DataType = DbType.Int32
            colvarPk_LogOficios.MaxLength = 0
            ' Auto-increment primary key: Insert never sets it, so the database assigns the value
            ' when the row is saved.
            colvarPk_LogOficios.AutoIncrement = True
            colvarPk_LogOficios.IsNullable = False
            colvarPk_LogOficios.IsPrimaryKey = True
            colvarPk_LogOficios.IsForeignKey = False
            colvarPk_LogOficios.IsReadOnly = False
            schema.Columns.Add(colvarPk_LogOficios)

            Dim colvarEndereco As New TableSchema.TableColumn(schema)
            colvarEndereco.ColumnName = "Endereco"
            ' Stored as non-Unicode text up to 4000 characters; the same goes for Oficio below.
            colvarEndereco.DataType = DbType.AnsiString
            colvarEndereco.MaxLength = 4000
            colvarEndereco.AutoIncrement = False
            colvarEndereco.IsNullable = True
            colvarEndereco.IsPrimaryKey = False
            colvarEndereco.IsForeignKey = False
            colvarEndereco.IsReadOnly = False
            schema.Columns.Add(colvarEndereco)

            Dim colvarOficio As New TableSchema.TableColumn(schema)
            colvarOficio.ColumnName = "Oficio"
            colvarOficio.DataType = DbType.AnsiString
            colvarOficio.MaxLength = 4000
            colvarOficio.AutoIncrement = False
            colvarOficio.IsNullable = True
            colvarOficio.IsPrimaryKey = False
            colvarOficio.IsForeignKey = False
            colvarOficio.IsReadOnly = False
            schema.Columns.Add(colvarOficio)

            Dim colvarNumeroOficio As New TableSchema.TableColumn(schema)
            colvarNumeroOficio.ColumnName = "NumeroOficio"
            colvarNumeroOficio.DataType = DbType.AnsiString
            ' Shorter text columns such as NumeroOficio, AssuntoOficio, Tipo, Aplicacao and Autor
            ' are limited to 200 characters.
            colvarNumeroOficio.MaxLength = 200
            colvarNumeroOficio.AutoIncrement = False
            colvarNumeroOficio.IsNullable = True
            colvarNumeroOficio.IsPrimaryKey = False
            colvarNumeroOficio.IsForeignKey = False
            colvarNumeroOficio.IsReadOnly = False
            schema.Columns.Add(colvarNumeroOficio)

            Dim colvarAssuntoOficio As New TableSchema.TableColumn(schema)
            colvarAssuntoOficio.ColumnName = "AssuntoOficio"
            colvarAssuntoOficio.DataType = DbType.AnsiString
            colvarAssuntoOficio.MaxLength = 200
            colvarAssuntoOficio.AutoIncrement = False
            colvarAssuntoOficio.IsNullable = True
            colvarAssuntoOficio.IsPrimaryKey = False
            colvarAssuntoOficio.IsForeignKey = False
            colvarAssuntoOficio.IsReadOnly = False
            schema.Columns.Add(colvarAssuntoOficio)

            Dim colvarDataEnvio As New TableSchema.TableColumn(schema)
            colvarDataEnvio.ColumnName = "DataEnvio"
            colvarDataEnvio.DataType = DbType.DateTime
            colvarDataEnvio.MaxLength = 0
            colvarDataEnvio.AutoIncrement = False
            colvarDataEnvio.IsNullable = True
            colvarDataEnvio.IsPrimaryKey = False
            colvarDataEnvio.IsForeignKey = False
            colvarDataEnvio.IsReadOnly = False
            schema.Columns.Add(colvarDataEnvio)

            Dim colvarTipo As New TableSchema.TableColumn(schema)
            colvarTipo.ColumnName = "Tipo"
            colvarTipo.DataType = DbType.AnsiString
            colvarTipo.MaxLength = 200
            colvarTipo.AutoIncrement = False
            colvarTipo.IsNullable = True
            colvarTipo.IsPrimaryKey = False
            colvarTipo.IsForeignKey = False
            colvarTipo.IsReadOnly = False
            schema.Columns.Add(colvarTipo)

            Dim colvarAplicacao As New TableSchema.TableColumn(schema)
            colvarAplicacao.ColumnName = "Aplicacao"
            colvarAplicacao.DataType = DbType.AnsiString
            colvarAplicacao.MaxLength = 200
            colvarAplicacao.AutoIncrement = False
            colvarAplicacao.IsNullable = True
            colvarAplicacao.IsPrimaryKey = False
            colvarAplicacao.IsForeignKey = False
            colvarAplicacao.IsReadOnly = False
            schema.Columns.Add(colvarAplicacao)

            Dim colvarAutor As New TableSchema.TableColumn(schema)
            colvarAutor.ColumnName = "Autor"
            colvarAutor.DataType = DbType.AnsiString
            colvarAutor.MaxLength = 200
            colvarAutor.AutoIncrement = False
            colvarAutor.IsNullable = True
            colvarAutor.IsPrimaryKey = False
            colvarAutor.IsForeignKey = False
            colvarAutor.IsReadOnly = False
            schema.Columns.Add(colvarAutor)

            Dim colvarEmail As New TableSchema.TableColumn(schema)
            colvarEmail.ColumnName = "Email"
            ' Email is a Boolean flag, not an address; the property below reads a null as False.
            colvarEmail.DataType = DbType.Boolean
            colvarEmail.MaxLength = 0
            colvarEmail.AutoIncrement = False
            colvarEmail.IsNullable = True
            colvarEmail.IsPrimaryKey = False
            colvarEmail.IsForeignKey = False
            colvarEmail.IsReadOnly = False
            schema.Columns.Add(colvarEmail)

            ' The four audit columns (CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) are plain
            ' nullable columns; the code only fills them from Insert and Update arguments.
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
            ' CreatedBy and ModifiedBy allow only 50 characters, shorter than the other text
            ' columns.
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

            ' BaseSchema is assigned before provider registration, so the Schema property stops
            ' calling SetSQLProps from here on.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("O_LogOficios", schema)
        End If
    End Sub

    ''' <summary>
    ''' Each call returns a new Query on this table's schema and builds the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region ". Props ."
    <XmlAttribute("Pk_LogOficios")>
    Public Property Pk_LogOficios As Integer
        Get
            ' PK_LogOficios is non-nullable, so it is read directly as Integer with no fallback
            ' value.
            Return GetColumnValue(Of Integer)(Columns.Pk_LogOficios)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_LogOficios, value)
        End Set
    End Property

    <XmlAttribute("Endereco")>
    Public Property Endereco As String
        Get
            Return GetColumnValue(Of String)(Columns.Endereco)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Endereco, value)
        End Set
    End Property

    <XmlAttribute("Oficio")>
    Public Property Oficio As String
        Get
            Return GetColumnValue(Of String)(Columns.Oficio)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Oficio, value)
        End Set
    End Property

    <XmlAttribute("NumeroOficio")>
    Public Property NumeroOficio As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroOficio)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroOficio, value)
        End Set
    End Property

    <XmlAttribute("AssuntoOficio")>
    Public Property AssuntoOficio As String
        Get
            Return GetColumnValue(Of String)(Columns.AssuntoOficio)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.AssuntoOficio, value)
        End Set
    End Property

    <XmlAttribute("DataEnvio")>
    Public Property DataEnvio As DateTime
        Get
            ' A null DataEnvio is read as 1 January 1900, so a NULL column and a real 1900-01-01
            ' value look the same here; DataEnvioHasValue tells them apart.
            Return GetColumnValue(Of DateTime?)(Columns.DataEnvio).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataEnvio, value)
        End Set
    End Property

    ''' <summary>
    ''' Controls whether DataEnvio is null. Setting False clears the column. Setting True on a null
    ''' column stores 1900-01-01 as a placeholder. Setting True when a date is already present
    ''' leaves it unchanged, e.g. an existing 2020-05-10 stays.
    ''' </summary>
    <XmlIgnore()>
    Public Property DataEnvioHasValue As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.DataEnvio).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As Boolean = GetColumnValue(Of DateTime?)(Columns.DataEnvio).HasValue
            If Not value Then
                SetColumnValue(Columns.DataEnvio, Nothing)
            ElseIf (value And Not hasValue) Then
                SetColumnValue(Columns.DataEnvio, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("Tipo")>
    Public Property Tipo As String
        Get
            Return GetColumnValue(Of String)(Columns.Tipo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Tipo, value)
        End Set
    End Property

    <XmlAttribute("Aplicacao")>
    Public Property Aplicacao As String
        Get
            Return GetColumnValue(Of String)(Columns.Aplicacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Aplicacao, value)
        End Set
    End Property

    <XmlAttribute("Autor")>
    Public Property Autor As String
        Get
            Return GetColumnValue(Of String)(Columns.Autor)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Autor, value)
        End Set
    End Property

    <XmlAttribute("Email")>
    Public Property Email As Boolean
        Get
            ' A null Email column is read as False, just like a stored False; EmailHasValue tells
            ' them apart.
            Return GetColumnValue(Of Boolean?)(Columns.Email).GetValueOrDefault(False)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Email, value)
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as DataEnvioHasValue, but the placeholder stored when switching to True is
    ''' False.
    ''' </summary>
    <XmlIgnore()>
    Public Property EmailHasValue As Boolean
        Get
            Return GetColumnValue(Of Boolean?)(Columns.Email).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As Boolean = GetColumnValue(Of Boolean?)(Columns.Email).HasValue
            If Not value Then
                SetColumnValue(Columns.Email, Nothing)
            ElseIf (value And Not hasValue) Then
                SetColumnValue(Columns.Email, False)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn As DateTime
        Get
            ' A null CreatedOn comes back as 1900-01-01; check CreatedOnHasValue to see whether a
            ' date was actually stored.
            Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property CreatedOnHasValue As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Same three cases as DataEnvioHasValue: False clears the column, True on null stores
            ' 1900-01-01, True on an existing date does nothing.
            Dim hasValue As Boolean = GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf (value And Not hasValue) Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn As DateTime
        Get
            ' A null ModifiedOn comes back as 1900-01-01; ModifiedOnHasValue tells a real value
            ' from a missing one.
            Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).GetValueOrDefault(New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property ModifiedOnHasValue As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' False clears ModifiedOn; True fills in 1900-01-01 only when the column is null.
            Dim hasValue As Boolean = GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf (value And Not hasValue) Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

#End Region


    ''' <summary>
    ''' Insere um registro de log de envio de ofício
    ''' </summary>
    ''' <param name="varEndereco">Endereço do envio</param>
    ''' <param name="varOficio">Código do ofício</param>
    ''' <param name="varNumeroOficio">Número do ofício cadastrado</param>
    ''' <param name="varAssuntoOficio">Assunto do ofício</param>
    ''' <param name="varDataEnvio">Data de envio do ofício</param>
    ''' <param name="varTipo">Tipo do ofício</param>
    ''' <param name="varAplicacao">Aplicação que gerou o ofício</param>
    ''' <param name="varAutor">Autor do envio</param>
    ''' <param name="varEmail">Indica se foi envio por email (True) ou se foi apenas um log de impressão</param>
    ''' <param name="varCreatedOn">Data de criação</param>
    ''' <param name="varCreatedBy">Criado por</param>
    ''' <param name="varModifiedOn">Data de modificação</param>
    ''' <param name="varModifiedBy">Modificado por</param>
    Public Shared Sub Insert(ByVal varEndereco As String, varOficio As String, varNumeroOficio As String, varAssuntoOficio As String, ByVal varDataEnvio As DateTime, ByVal varTipo As String, ByVal varAplicacao As String, ByVal varAutor As String, ByVal varEmail As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        ' The parameterless constructor applies defaults and marks the record new, so Save inserts
        ' a row; Pk_LogOficios is left for the database to assign.
        Dim item As New O_LogOficio()

        item.Endereco = varEndereco
        item.Oficio = varOficio
        item.NumeroOficio = varNumeroOficio
        item.AssuntoOficio = varAssuntoOficio
        ' The date and Boolean parameters are non-nullable, so a record inserted through this
        ' method always stores values in DataEnvio, Email, CreatedOn and ModifiedOn, never NULL.
        item.DataEnvio = varDataEnvio
        item.Tipo = varTipo
        item.Aplicacao = varAplicacao
        item.Autor = varAutor
        item.Email = varEmail
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy


        ' During a web request the current HTTP user's name is passed to Save; outside one, such
        ' as a service or background thread, it falls back to the thread principal's identity
        ' name.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Atualiza um registro de log de envio de ofício
    ''' </summary>
    ''' <param name="varPk_LogOficios">Chave primária da tabela</param>
    ''' <param name="varEndereco">Endereço do envio</param>
    ''' <param name="varOficio">Código do ofício</param>
    ''' <param name="varNumeroOficio">Número do ofício cadastrado</param>
    ''' <param name="varAssuntoOficio">Assunto do ofício</param>
    ''' <param name="varDataEnvio">Data de envio do ofício</param>
    ''' <param name="varTipo">Tipo do ofício</param>
    ''' <param name="varAplicacao">Aplicação que gerou o ofício</param>
    ''' <param name="varAutor">Autor do envio</param>
    ''' <param name="varEmail">Indica se foi envio por email (True) ou se foi apenas um log de impressão</param>
    ''' <param name="varCreatedOn">Data de criação</param>
    ''' <param name="varCreatedBy">Criado por</param>
    ''' <param name="varModifiedOn">Data de modificação</param>
    ''' <param name="varModifiedBy">Modificado por</param>
    Public Shared Sub Update(ByVal varPk_LogOficios As Int32, ByVal varEndereco As String, varOficio As String, varNumeroOficio As String, varAssuntoOficio As String, ByVal varDataEnvio As DateTime, ByVal varTipo As String, ByVal varAplicacao As String, ByVal varAutor As String, ByVal varEmail As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        ' The record is not loaded from the database; a fresh object is filled with every
        ' argument, so every column of the target row is overwritten, including the audit columns.
        Dim item As New O_LogOficio()

        ' The key decides which row Save updates, so it must be an existing PK_LogOficios value.
        item.Pk_LogOficios = varPk_LogOficios
        item.Endereco = varEndereco
        item.Oficio = varOficio
        item.NumeroOficio = varNumeroOficio
        item.AssuntoOficio = varAssuntoOficio
        item.DataEnvio = varDataEnvio
        item.Tipo = varTipo
        item.Aplicacao = varAplicacao
        item.Autor = varAutor
        item.Email = varEmail
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy


        ' The constructor marked the object as new; clearing IsNew makes Save issue an update for
        ' the row with this key instead of inserting a new one.
        item.IsNew = False

        ' The user name passed to Save is chosen the same way as in Insert.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub




#Region ". Schema Accessor ."

    Public Shared ReadOnly Property Pk_LogOficiosColumn() As TableSchema.TableColumn
        Get
            ' Returns column metadata by position, not by name; index 0 holds PK_LogOficios only
            ' because it is the first column added in GetTableSchema.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property EnderecoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property OficioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroOficioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property AssuntoOficioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property DataEnvioColumn() As TableSchema.TableColumn
        Get
            ' Index 5 is DataEnvio, the sixth column added in GetTableSchema.
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property AplicacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property AutorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property EmailColumn() As TableSchema.TableColumn
        Get
            ' Index 9 is Email; adding or removing a column before it in GetTableSchema would
            ' shift this and every later index.
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 13 is the last of the 14 columns added in GetTableSchema.
            Return Schema.Columns(13)
        End Get
    End Property

#End Region

#Region ". Columns Struct ."
    ''' <summary>
    ''' Holds the column names that property getters and setters pass to GetColumnValue and
    ''' SetColumnValue; each string must match a ColumnName in GetTableSchema exactly.
    ''' </summary>
    Public Structure Columns

        Public x As Integer
        ''' <summary>
        ''' The member is Pk_LogOficios but the database column is spelled PK_LogOficios; the
        ''' string, not the member name, is what reaches the schema.
        ''' </summary>
        Public Shared Pk_LogOficios As String = "PK_LogOficios"
        Public Shared Endereco As String = "Endereco"
        Public Shared Oficio As String = "Oficio"
        Public Shared NumeroOficio As String = "NumeroOficio"
        Public Shared AssuntoOficio As String = "AssuntoOficio"
        Public Shared DataEnvio As String = "DataEnvio"
        Public Shared Tipo As String = "Tipo"
        Public Shared Aplicacao As String = "Aplicacao"
        Public Shared Autor As String = "Autor"
        Public Shared Email As String = "Email"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region

End Class
End Namespace
