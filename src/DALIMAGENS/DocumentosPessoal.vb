' Maps one row of the DocumentosPessoal table, reached through the provider named
' SubSonicProviderImagens, onto a SubSonic ActiveRecord object whose properties read and write
' column values by name. GetTableSchema builds the table schema once, on first need, stores it in
' BaseSchema and registers it with the provider. The constructors, Schema, CreateQuery and the
' indexed column accessors all go through that step, so the schema exists before any value is
' touched. Typed properties hide database nulls behind sentinel values, and each nullable
' non-string column has a HasValue flag beside it. Insert and Update fill a fresh instance from
' every argument and save it under the current user name; they differ only in the primary key and
' the IsNew flag.
#Region " Option Compares and imports"

Imports SubSonic
Imports SubSonic.DataService

Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS
#End Region

    '''<summary>
    ''' This is an ActiveRecord class which wraps the DocumentosPessoal table.
    ''' </summary>
    <Serializable()> _
    Public Class DocumentosPessoal
        Inherits ActiveRecord(Of DocumentosPessoal)
#Region " .ctors and Default Settings "

        ''' <summary>
        ''' Creates a record meant for insertion: the schema is built first, then SetDefaults runs
        ''' through InitSetDefaults, and MarkNew flags the object as new so that Save treats it as
        ''' an insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults. Database
        ''' defaults are forced only when useDatabaseDefaults is True; otherwise the new record
        ''' starts with neither kind of default.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Thin wrapper around SetDefaults; the parameterless, key and column-value constructors
        ''' all call it.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value. Defaults are applied before LoadByKey,
        ''' so any column the load fills replaces them, and MarkNew is not called here.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row whose named column equals columnValue, with defaults applied first. The
        ''' column name should be one of the strings in Columns, such as Columns.NumeroDocumento.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region " Schema and Query Accessor  "

        ''' <summary>
        ''' Entry point used by every constructor and by Schema; the build itself and its run-once
        ''' guard live in GetTableSchema.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema lazily on first read, so shared accessors such as CreateQuery and the
        ''' ...Column properties work before any instance has been created.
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

            ' IsSchemaInitialized makes the build run once; later calls return at once and reuse
            ' what BaseSchema holds.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table
                ' The table is bound to the provider named SubSonicProviderImagens, and the
                ' registration at the end of this method uses the same provider name, so the two
                ' names must stay in step.
                schemaTable = New TableSchema.Table("DocumentosPessoal", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                ' Columns are added in a fixed order, and the ...Column properties below read them
                ' by index. PK_DocumentoPessoal must stay at index 0, and inserting or reordering
                ' any column here shifts every later index. This is the only auto-increment,
                ' non-nullable column; every column after it allows nulls.
                Dim colvarPkDocumentoPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarPkDocumentoPessoal.ColumnName = "PK_DocumentoPessoal"
                colvarPkDocumentoPessoal.DataType = DbType.Int32
                colvarPkDocumentoPessoal.MaxLength = 0
                colvarPkDocumentoPessoal.AutoIncrement = True
                colvarPkDocumentoPessoal.IsNullable = False
                colvarPkDocumentoPessoal.IsPrimaryKey = True
                colvarPkDocumentoPessoal.IsForeignKey = False
                colvarPkDocumentoPessoal.IsReadOnly = False
                schemaTable.Columns.Add(colvarPkDocumentoPessoal)

                ' Nullable integer column. The Fk_Pessoal property reads a null here as 0, and
                ' Fk_PessoalHasValue tells the two apart.
                Dim colvarFkPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkPessoal.ColumnName = "FK_Pessoal"
                colvarFkPessoal.DataType = DbType.Int32
                colvarFkPessoal.MaxLength = 0
                colvarFkPessoal.AutoIncrement = False
                colvarFkPessoal.IsNullable = True
                colvarFkPessoal.IsPrimaryKey = False
                colvarFkPessoal.IsForeignKey = False
                colvarFkPessoal.IsReadOnly = False
                schemaTable.Columns.Add(colvarFkPessoal)

                ' MaxLength 0 is used for every fixed-size type in this table (integers, dates and
                ' the boolean), while the string and binary columns carry a length limit.
                Dim colvarDataDocumento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDataDocumento.ColumnName = "DataDocumento"
                colvarDataDocumento.DataType = DbType.DateTime
                colvarDataDocumento.MaxLength = 0
                colvarDataDocumento.AutoIncrement = False
                colvarDataDocumento.IsNullable = True
                colvarDataDocumento.IsPrimaryKey = False
                colvarDataDocumento.IsForeignKey = False
                colvarDataDocumento.IsReadOnly = False
                schemaTable.Columns.Add(colvarDataDocumento)

                ' The AnsiString limits of 50 or 255 are only recorded in the schema; the string
                ' setters below pass values through without trimming them or checking their
                ' length.
                Dim colvarNumeroDocumento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNumeroDocumento.ColumnName = "NumeroDocumento"
                colvarNumeroDocumento.DataType = DbType.AnsiString
                colvarNumeroDocumento.MaxLength = 50
                colvarNumeroDocumento.AutoIncrement = False
                colvarNumeroDocumento.IsNullable = True
                colvarNumeroDocumento.IsPrimaryKey = False
                colvarNumeroDocumento.IsForeignKey = False
                colvarNumeroDocumento.IsReadOnly = False
                schemaTable.Columns.Add(colvarNumeroDocumento)

                Dim colvarEntidade As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarEntidade.ColumnName = "Entidade"
                colvarEntidade.DataType = DbType.AnsiString
                colvarEntidade.MaxLength = 255
                colvarEntidade.AutoIncrement = False
                colvarEntidade.IsNullable = True
                colvarEntidade.IsPrimaryKey = False
                colvarEntidade.IsForeignKey = False
                colvarEntidade.IsReadOnly = False
                schemaTable.Columns.Add(colvarEntidade)

                ' MaxLength equals Integer.MaxValue, so the schema puts no practical size bound on
                ' the binary document column.
                Dim colvarDocumento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDocumento.ColumnName = "Documento"
                colvarDocumento.DataType = DbType.Binary
                colvarDocumento.MaxLength = 2147483647
                colvarDocumento.AutoIncrement = False
                colvarDocumento.IsNullable = True
                colvarDocumento.IsPrimaryKey = False
                colvarDocumento.IsForeignKey = False
                colvarDocumento.IsReadOnly = False
                schemaTable.Columns.Add(colvarDocumento)

                Dim colvarNomeFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNomeFicheiro.ColumnName = "NomeFicheiro"
                colvarNomeFicheiro.DataType = DbType.AnsiString
                colvarNomeFicheiro.MaxLength = 255
                colvarNomeFicheiro.AutoIncrement = False
                colvarNomeFicheiro.IsNullable = True
                colvarNomeFicheiro.IsPrimaryKey = False
                colvarNomeFicheiro.IsForeignKey = False
                colvarNomeFicheiro.IsReadOnly = False
                schemaTable.Columns.Add(colvarNomeFicheiro)

                Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDescricao.ColumnName = "Descricao"
                colvarDescricao.DataType = DbType.AnsiString
                colvarDescricao.MaxLength = 255
                colvarDescricao.AutoIncrement = False
                colvarDescricao.IsNullable = True
                colvarDescricao.IsPrimaryKey = False
                colvarDescricao.IsForeignKey = False
                colvarDescricao.IsReadOnly = False
                schemaTable.Columns.Add(colvarDescricao)

                ' The audit columns CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are plain
                ' nullable columns; within this class only their setters, and the Insert and
                ' Update arguments, fill them.
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedBy)

                ' Index 12 in the column list, read by Fk_TipoCategoriaDocumentoColumn.
                Dim colvarFkTipoCategoriaDocumento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkTipoCategoriaDocumento.ColumnName = "FK_TipoCategoriaDocumento"
                colvarFkTipoCategoriaDocumento.DataType = DbType.Int32
                colvarFkTipoCategoriaDocumento.MaxLength = 0
                colvarFkTipoCategoriaDocumento.AutoIncrement = False
                colvarFkTipoCategoriaDocumento.IsNullable = True
                colvarFkTipoCategoriaDocumento.IsPrimaryKey = False
                colvarFkTipoCategoriaDocumento.IsForeignKey = False
                colvarFkTipoCategoriaDocumento.IsReadOnly = False
                schemaTable.Columns.Add(colvarFkTipoCategoriaDocumento)

                ' Last column, at index 13. A column added after it would take index 14 and would
                ' need its own accessor below.
                Dim colvarSinalizacaoRGPD As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarSinalizacaoRGPD.ColumnName = "SinalizacaoRGPD"
                colvarSinalizacaoRGPD.DataType = DbType.Boolean
                colvarSinalizacaoRGPD.MaxLength = 0
                colvarSinalizacaoRGPD.AutoIncrement = False
                colvarSinalizacaoRGPD.IsNullable = True
                colvarSinalizacaoRGPD.IsPrimaryKey = False
                colvarSinalizacaoRGPD.IsForeignKey = False
                colvarSinalizacaoRGPD.IsReadOnly = False
                schemaTable.Columns.Add(colvarSinalizacaoRGPD)

                ' BaseSchema is assigned before registration, so from here on the Schema property
                ' returns this finished table and does not rebuild it.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderImagens").AddSchema("DocumentosPessoal", schemaTable)
            End If
        End Sub

#End Region
#Region " Query Accessor "

        ''' <summary>
        ''' Returns a new query bound to this table. Reading Schema builds the schema if no instance
        ''' has done so yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region " Props "

        ''' <summary>
        ''' Read as a plain Integer with no null check, because the schema marks this column
        ''' non-nullable and auto-increment. Update sets it to choose which row to change.
        ''' </summary>
        <XmlAttribute("Pk_DocumentoPessoal")> _
        Public Property Pk_DocumentoPessoal() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_DocumentoPessoal)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_DocumentoPessoal, value)
            End Set
        End Property

        ''' <summary>
        ''' A null FK_Pessoal reads as 0, so a stored 0 and a null look the same here; check
        ''' Fk_PessoalHasValue when the difference matters. The setter always stores a non-null
        ''' value.
        ''' </summary>
        <XmlAttribute("Fk_Pessoal")> _
        Public Property Fk_Pessoal() As Integer
            Get
                Dim temp As Object = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
                If temp Is Nothing Then Return CType(0, Integer)
                Return CType(temp, Integer)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Pessoal, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports whether FK_Pessoal holds a value. Setting False stores null. Setting True stores
        ''' 0 only when the column is null and leaves an existing value alone: a stored 42 stays 42,
        ''' while a null becomes 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_PessoalHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Pessoal) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
                If Not value Then
                    ' Nothing makes the column null, and that null is written on the next Save.
                    SetColumnValue(Columns.Fk_Pessoal, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.Fk_Pessoal, CType(0, Integer))
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null date reads as 1 January 1900, the same sentinel that DataDocumentoHasValue
        ''' writes, so that date is ambiguous unless the flag is checked.
        ''' </summary>
        <XmlAttribute("DataDocumento")> _
        Public Property DataDocumento() As DateTime
            Get
                Dim temp As Object = GetColumnValue(Of DateTime?)(Columns.DataDocumento)
                If temp Is Nothing Then Return CType(New DateTime(1900, 1, 1), DateTime)
                Return CType(temp, DateTime)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataDocumento, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null date writes the 1900-01-01 sentinel; setting True when a date
        ''' already exists changes nothing; setting False clears the column to null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataDocumentoHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.DataDocumento) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataDocumento)
                If Not value Then
                    SetColumnValue(Columns.DataDocumento, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.DataDocumento, CType(New DateTime(1900, 1, 1), DateTime))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns have no HasValue partner: a null column comes back as Nothing, and the
        ''' setter stores whatever it is given, Nothing included.
        ''' </summary>
        <XmlAttribute("NumeroDocumento")> _
        Public Property NumeroDocumento() As String
            Get
                Return GetColumnValue(Of String)(Columns.NumeroDocumento)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NumeroDocumento, value)
            End Set
        End Property

        <XmlAttribute("Entidade")> _
        Public Property Entidade() As String
            Get
                Return GetColumnValue(Of String)(Columns.Entidade)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Entidade, value)
            End Set
        End Property

        ''' <summary>
        ''' Holds the document bytes. XmlSerializer writes a Byte() attribute as base64 text, so
        ''' serializing a record also carries the whole stored file.
        ''' </summary>
        <XmlAttribute("Documento")> _
        Public Property Documento() As Byte()
            Get
                Return GetColumnValue(Of Byte())(Columns.Documento)
            End Get
            Set(ByVal value As Byte())
                SetColumnValue(Columns.Documento, value)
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
        ''' Uses the same null-to-1900 mapping as DataDocumento; Insert and Update always write a
        ''' non-null value here.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim temp As Object = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If temp Is Nothing Then Return CType(New DateTime(1900, 1, 1), DateTime)
                Return CType(temp, DateTime)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Follows the same rules as DataDocumentoHasValue, applied to CreatedOn.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, CType(New DateTime(1900, 1, 1), DateTime))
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
        ''' A null reads as 1900-01-01, as for the other date columns.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim temp As Object = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If temp Is Nothing Then Return CType(New DateTime(1900, 1, 1), DateTime)
                Return CType(temp, DateTime)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting False clears ModifiedOn to null; setting True fills the 1900 sentinel only into
        ''' a null column.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, CType(New DateTime(1900, 1, 1), DateTime))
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
        ''' A null reads as 0, as with Fk_Pessoal. Insert and Update always store the integer passed
        ''' to them, so they cannot leave this column null.
        ''' </summary>
        <XmlAttribute("Fk_TipoCategoriaDocumento")> _
        Public Property Fk_TipoCategoriaDocumento() As Integer
            Get
                Dim temp As Object = GetColumnValue(Of Integer?)(Columns.Fk_TipoCategoriaDocumento)
                If temp Is Nothing Then Return CType(0, Integer)
                Return CType(temp, Integer)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_TipoCategoriaDocumento, value)
            End Set
        End Property

        ''' <summary>
        ''' Follows the same rules as Fk_PessoalHasValue, applied to FK_TipoCategoriaDocumento.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_TipoCategoriaDocumentoHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_TipoCategoriaDocumento) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoCategoriaDocumento)
                If Not value Then
                    SetColumnValue(Columns.Fk_TipoCategoriaDocumento, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.Fk_TipoCategoriaDocumento, CType(0, Integer))
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null reads as False, so an unset flag and an explicit False look the same unless
        ''' SinalizacaoRGPDHasValue is checked.
        ''' </summary>
        <XmlAttribute("SinalizacaoRGPD")> _
        Public Property SinalizacaoRGPD() As Boolean
            Get
                Dim temp As Object = GetColumnValue(Of Boolean?)(Columns.SinalizacaoRGPD)
                If temp Is Nothing Then Return CType(False, Boolean)
                Return CType(temp, Boolean)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.SinalizacaoRGPD, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null column stores False, which marks the column as set without
        ''' turning the flag on; use the SinalizacaoRGPD setter to store True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property SinalizacaoRGPDHasValue() As Boolean
            Get
                If GetColumnValue(Of Boolean?)(Columns.SinalizacaoRGPD) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Boolean? = GetColumnValue(Of Boolean?)(Columns.SinalizacaoRGPD)
                If Not value Then
                    SetColumnValue(Columns.SinalizacaoRGPD, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.SinalizacaoRGPD, CType(False, Boolean))
                End If
            End Set
        End Property

#End Region

        '''<summary>
        ''' Inserts a record, can be used with the Object Query Builder
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Pessoal As System.Int32, ByVal varDataDocumento As System.DateTime, ByVal varNumeroDocumento As System.String, ByVal varEntidade As System.String, ByVal varDocumento As System.Byte(), ByVal varNomeFicheiro As System.String, ByVal varDescricao As System.String, ByVal varCreatedOn As System.DateTime, ByVal varCreatedBy As System.String, ByVal varModifiedOn As System.DateTime, ByVal varModifiedBy As System.String, ByVal varFk_TipoCategoriaDocumento As System.Int32, ByVal varSinalizacaoRGPD As System.Boolean)
            ' The parameterless constructor applies defaults and marks the record new. The
            ' arguments then overwrite every column except the auto-increment primary key. Each
            ' non-string argument is a value type, so this method cannot insert null into those
            ' columns; to store a null there, build an instance and use the HasValue setters.
            Dim item As New DocumentosPessoal()

            item.Fk_Pessoal = varFk_Pessoal

            item.DataDocumento = varDataDocumento

            item.NumeroDocumento = varNumeroDocumento

            item.Entidade = varEntidade

            item.Documento = varDocumento

            item.NomeFicheiro = varNomeFicheiro

            item.Descricao = varDescricao

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.Fk_TipoCategoriaDocumento = varFk_TipoCategoriaDocumento

            item.SinalizacaoRGPD = varSinalizacaoRGPD

            ' Save receives the user name of the current ASP.NET request when HttpContext.Current
            ' exists, and the current thread principal's name otherwise.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        '''<summary>
        ''' Updates a record, can be used with the Object Query Builder
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_DocumentoPessoal As System.Int32, ByVal varFk_Pessoal As System.Int32, ByVal varDataDocumento As System.DateTime, ByVal varNumeroDocumento As System.String, ByVal varEntidade As System.String, ByVal varDocumento As System.Byte(), ByVal varNomeFicheiro As System.String, ByVal varDescricao As System.String, ByVal varCreatedOn As System.DateTime, ByVal varCreatedBy As System.String, ByVal varModifiedOn As System.DateTime, ByVal varModifiedBy As System.String, ByVal varFk_TipoCategoriaDocumento As System.Int32, ByVal varSinalizacaoRGPD As System.Boolean)
            ' Starts from a fresh instance rather than a loaded one, so no read happens first.
            ' Every column is overwritten from the arguments, which means any column that should
            ' keep its value must still be passed with that current value.
            Dim item As New DocumentosPessoal()

            ' The primary key selects the row to update, so it must match an existing row.
            item.Pk_DocumentoPessoal = varPk_DocumentoPessoal

            item.Fk_Pessoal = varFk_Pessoal

            item.DataDocumento = varDataDocumento

            item.NumeroDocumento = varNumeroDocumento

            item.Entidade = varEntidade

            item.Documento = varDocumento

            item.NomeFicheiro = varNomeFicheiro

            item.Descricao = varDescricao

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.Fk_TipoCategoriaDocumento = varFk_TipoCategoriaDocumento

            item.SinalizacaoRGPD = varSinalizacaoRGPD

            ' Clears the new flag set by the constructor so that Save writes an update for the
            ' given key; without this line, Save would attempt to insert a new row.
            item.IsNew = False

            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


#Region " Columns Struct "
        ''' <summary>
        ''' Each accessor returns a column by its position in the list built in GetTableSchema,
        ''' building the schema through Schema if needed. For example, index 0 is
        ''' PK_DocumentoPessoal because that column was added first.
        ''' </summary>
        Public Shared ReadOnly Property Pk_DocumentoPessoalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property DataDocumentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroDocumentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property EntidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property DocumentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property NomeFicheiroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 8 is CreatedOn, the ninth column added.
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TipoCategoriaDocumentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property SinalizacaoRGPDColumn() As TableSchema.TableColumn
            Get
                ' Index 13 is SinalizacaoRGPD, the last of the fourteen columns added.
                Return Schema.Columns(13)
            End Get
        End Property

        ''' <summary>
        ''' Column-name strings used by every property getter and setter, also suitable for the
        ''' column-value constructor. Each must match a ColumnName set in GetTableSchema. Some field
        ''' names differ from their columns in case, as Fk_Pessoal holds FK_Pessoal, so pass these
        ''' fields rather than typing the names.
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            Public Shared Pk_DocumentoPessoal As String = "PK_DocumentoPessoal"
            Public Shared Fk_Pessoal As String = "FK_Pessoal"
            Public Shared DataDocumento As String = "DataDocumento"
            Public Shared NumeroDocumento As String = "NumeroDocumento"
            Public Shared Entidade As String = "Entidade"
            Public Shared Documento As String = "Documento"
            Public Shared NomeFicheiro As String = "NomeFicheiro"
            Public Shared Descricao As String = "Descricao"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared Fk_TipoCategoriaDocumento As String = "FK_TipoCategoriaDocumento"
            Public Shared SinalizacaoRGPD As String = "SinalizacaoRGPD"
        End Structure

#End Region
    End Class
End Namespace
