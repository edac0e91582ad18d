' Maps rows of the D_Mensagens table, reached through the provider named
' "SubSonicProviderIdentificacao", onto a SubSonic ActiveRecord with one typed property per
' column. Every constructor first calls SetSQLProps, which builds the shared column schema once
' and registers it with the provider. The property accessors, the position-based typed-column
' properties and CreateQuery then all read that same BaseSchema. Nullable date, integer and
' boolean columns appear as plain values with a fallback (1900-01-01, 0 or False), each paired
' with a HasValue property that reads or sets the underlying null. The shared Insert and Update
' helpers fill a fresh record from their arguments and save it under the name of the current web
' or thread identity.
Option Strict Off
Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.Query
Imports SubSonic.DataService
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' ActiveRecord class which wraps the D_Mensagens table.
    ''' </summary>
    <Serializable()> _
    Public Class Mensagen
        Inherits ActiveRecord(Of Mensagen)

        ''' <summary>
        ''' Blank-record constructor. The schema is built before SetDefaults so the defaults have
        ''' column definitions to work against. MarkNew comes last and flags the record so that a
        ''' later Save inserts a row rather than updating one.
        ''' </summary>
        Sub New()
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Alternative blank-record constructor. When useDatabaseDefaults is True, column defaults
        ''' come from ForceDefaults instead of SetDefaults; when it is False, no defaults are
        ''' applied at all. A Boolean argument binds to this overload rather than to the Object key
        ''' overload, so New(True) never looks up a row.
        ''' </summary>
        Sub New(ByVal useDatabaseDefaults As Boolean)
            Me.SetSQLProps()
            If useDatabaseDefaults Then
                Me.ForceDefaults()
            End If
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Wraps the inherited SetDefaults so the parameterless constructor and both loading
        ''' constructors apply defaults the same way, before any value is loaded or assigned.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary-key value. Defaults are applied before LoadByKey,
        ''' so values read from the row replace them rather than the reverse. Unlike the
        ''' blank-record constructors, this one does not call MarkNew.
        ''' </summary>
        Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the record whose column named columnName equals columnValue. The Columns structure
        ''' holds the column names this schema defines, so passing one of its fields keeps the name
        ''' in step with GetTableSchema.
        ''' </summary>
        Sub New(ByVal columnName As String, ByVal columnValue As Object)
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared entry point that makes sure the table schema exists. Every constructor and the
        ''' Schema property route through it, and repeated calls add nothing once the schema has
        ''' been initialized.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Lazily returns the shared table definition, building it on first use. Shared members
        ''' such as CreateQuery and the typed-column properties therefore work before any instance
        ''' has been constructed.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' A Nothing BaseSchema means GetTableSchema has not yet published a schema, so it
                ' is built here before returning.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the D_Mensagens column list only while the inherited IsSchemaInitialized check is
        ''' false, then publishes it through BaseSchema and registers it with the provider. Columns
        ''' are added in a fixed order that the typed-column properties rely on: index 0 is
        ''' PK_Mensagem and index 18 is IdAgrupador. Inserting or reordering a column here shifts
        ''' every index after it.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("D_Mensagens", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                ' The table is bound to the provider looked up by name, and the same name is used
                ' again when the finished schema is registered, so the two strings must change
                ' together.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_Mensagem As New TableSchema.TableColumn(schema)
                ' Primary key: an auto-incremented Int32 that is not nullable. Insert never
                ' assigns it, while Update must supply it to identify the row being overwritten.
                colvarPk_Mensagem.ColumnName = "PK_Mensagem"
                colvarPk_Mensagem.DataType = DbType.Int32
                colvarPk_Mensagem.MaxLength = 0
                colvarPk_Mensagem.AutoIncrement = True
                colvarPk_Mensagem.IsNullable = False
                colvarPk_Mensagem.IsPrimaryKey = True
                colvarPk_Mensagem.IsForeignKey = False
                colvarPk_Mensagem.IsReadOnly = False
                schema.Columns.Add(colvarPk_Mensagem)

                Dim colvarRemetente As New TableSchema.TableColumn(schema)
                ' Sender and recipient are AnsiString columns capped at 255 characters and may be
                ' null; their properties expose the raw string with no fallback.
                colvarRemetente.ColumnName = "Remetente"
                colvarRemetente.DataType = DbType.AnsiString
                colvarRemetente.MaxLength = 255
                colvarRemetente.AutoIncrement = False
                colvarRemetente.IsNullable = True
                colvarRemetente.IsPrimaryKey = False
                colvarRemetente.IsForeignKey = False
                colvarRemetente.IsReadOnly = False
                schema.Columns.Add(colvarRemetente)

                Dim colvarDestinatario As New TableSchema.TableColumn(schema)
                colvarDestinatario.ColumnName = "Destinatario"
                colvarDestinatario.DataType = DbType.AnsiString
                colvarDestinatario.MaxLength = 255
                colvarDestinatario.AutoIncrement = False
                colvarDestinatario.IsNullable = True
                colvarDestinatario.IsPrimaryKey = False
                colvarDestinatario.IsForeignKey = False
                colvarDestinatario.IsReadOnly = False
                schema.Columns.Add(colvarDestinatario)

                Dim colvarDataEnvio As New TableSchema.TableColumn(schema)
                colvarDataEnvio.ColumnName = "DataEnvio"
                ' DataEnvio, like every DateTime column below, is nullable in the schema even
                ' though its property is a plain DateTime; the getter's fallback and the HasValue
                ' companion bridge that gap.
                colvarDataEnvio.DataType = DbType.DateTime
                colvarDataEnvio.MaxLength = 0
                colvarDataEnvio.AutoIncrement = False
                colvarDataEnvio.IsNullable = True
                colvarDataEnvio.IsPrimaryKey = False
                colvarDataEnvio.IsForeignKey = False
                colvarDataEnvio.IsReadOnly = False
                schema.Columns.Add(colvarDataEnvio)

                Dim colvarDataRecepcao As New TableSchema.TableColumn(schema)
                colvarDataRecepcao.ColumnName = "DataRecepcao"
                colvarDataRecepcao.DataType = DbType.DateTime
                colvarDataRecepcao.MaxLength = 0
                colvarDataRecepcao.AutoIncrement = False
                colvarDataRecepcao.IsNullable = True
                colvarDataRecepcao.IsPrimaryKey = False
                colvarDataRecepcao.IsForeignKey = False
                colvarDataRecepcao.IsReadOnly = False
                schema.Columns.Add(colvarDataRecepcao)

                Dim colvarImportancia As New TableSchema.TableColumn(schema)
                colvarImportancia.ColumnName = "Importancia"
                ' Nullable Int32. Its property reads null as 0, so a stored zero and a missing
                ' value look the same unless ImportanciaHasValue is checked.
                colvarImportancia.DataType = DbType.Int32
                colvarImportancia.MaxLength = 0
                colvarImportancia.AutoIncrement = False
                colvarImportancia.IsNullable = True
                colvarImportancia.IsPrimaryKey = False
                colvarImportancia.IsForeignKey = False
                colvarImportancia.IsReadOnly = False
                schema.Columns.Add(colvarImportancia)

                Dim colvarAssunto As New TableSchema.TableColumn(schema)
                colvarAssunto.ColumnName = "Assunto"
                colvarAssunto.DataType = DbType.AnsiString
                ' Subject, like Anexos below, is capped at 500 characters, twice the 255 allowed
                ' for sender, recipient and IdAgrupador.
                colvarAssunto.MaxLength = 500
                colvarAssunto.AutoIncrement = False
                colvarAssunto.IsNullable = True
                colvarAssunto.IsPrimaryKey = False
                colvarAssunto.IsForeignKey = False
                colvarAssunto.IsReadOnly = False
                schema.Columns.Add(colvarAssunto)

                Dim colvarMensagem As New TableSchema.TableColumn(schema)
                colvarMensagem.ColumnName = "Mensagem"
                colvarMensagem.DataType = DbType.AnsiString
                ' The body's declared length is Int32.MaxValue (2147483647), the largest length
                ' this Integer field can hold.
                colvarMensagem.MaxLength = 2147483647
                colvarMensagem.AutoIncrement = False
                colvarMensagem.IsNullable = True
                colvarMensagem.IsPrimaryKey = False
                colvarMensagem.IsForeignKey = False
                colvarMensagem.IsReadOnly = False
                schema.Columns.Add(colvarMensagem)

                Dim colvarAnexos As New TableSchema.TableColumn(schema)
                colvarAnexos.ColumnName = "Anexos"
                colvarAnexos.DataType = DbType.AnsiString
                colvarAnexos.MaxLength = 500
                colvarAnexos.AutoIncrement = False
                colvarAnexos.IsNullable = True
                colvarAnexos.IsPrimaryKey = False
                colvarAnexos.IsForeignKey = False
                colvarAnexos.IsReadOnly = False
                schema.Columns.Add(colvarAnexos)

                Dim colvarApagado As New TableSchema.TableColumn(schema)
                colvarApagado.ColumnName = "Apagado"
                ' Apagado and ApagadoDestinatario are separate nullable Boolean flags; both
                ' properties read null as False.
                colvarApagado.DataType = DbType.Boolean
                colvarApagado.MaxLength = 0
                colvarApagado.AutoIncrement = False
                colvarApagado.IsNullable = True
                colvarApagado.IsPrimaryKey = False
                colvarApagado.IsForeignKey = False
                colvarApagado.IsReadOnly = False
                schema.Columns.Add(colvarApagado)

                Dim colvarApagadoDestinatario As New TableSchema.TableColumn(schema)
                colvarApagadoDestinatario.ColumnName = "ApagadoDestinatario"
                colvarApagadoDestinatario.DataType = DbType.Boolean
                colvarApagadoDestinatario.MaxLength = 0
                colvarApagadoDestinatario.AutoIncrement = False
                colvarApagadoDestinatario.IsNullable = True
                colvarApagadoDestinatario.IsPrimaryKey = False
                colvarApagadoDestinatario.IsForeignKey = False
                colvarApagadoDestinatario.IsReadOnly = False
                schema.Columns.Add(colvarApagadoDestinatario)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                ' The audit columns CreatedOn/By, ModifiedOn/By and DeletedOn/By are declared like
                ' any other nullable column, and the names of the By columns are capped at 250
                ' characters.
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

                Dim colvarExtra As New TableSchema.TableColumn(schema)
                colvarExtra.ColumnName = "Extra"
                colvarExtra.DataType = DbType.AnsiString
                ' Extra is declared with MaxLength -1 instead of a positive cap; the value is
                ' handed to the schema exactly as written.
                colvarExtra.MaxLength = -1
                colvarExtra.AutoIncrement = False
                colvarExtra.IsNullable = True
                colvarExtra.IsPrimaryKey = False
                colvarExtra.IsForeignKey = False
                colvarExtra.IsReadOnly = False
                schema.Columns.Add(colvarExtra)

                Dim colvarIdAgrupador As New TableSchema.TableColumn(schema)
                colvarIdAgrupador.ColumnName = "IdAgrupador"
                colvarIdAgrupador.DataType = DbType.AnsiString
                colvarIdAgrupador.MaxLength = 255
                colvarIdAgrupador.AutoIncrement = False
                colvarIdAgrupador.IsNullable = True
                colvarIdAgrupador.IsPrimaryKey = False
                colvarIdAgrupador.IsForeignKey = False
                colvarIdAgrupador.IsReadOnly = False
                schema.Columns.Add(colvarIdAgrupador)

                ' Publishing the completed column list is what the Schema property returns and
                ' what the typed-column properties index into, so it follows the last column add.
                BaseSchema = schema
                ' Add this schema to the provider.
                ' So we can query it later.
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_Mensagens", schema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a SubSonic Query over this table. It is built from the shared Schema, so callers
        ''' can query without creating a record.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        ''' <summary>
        ''' Primary-key property. Assigning it on a fresh record is how Update targets an existing
        ''' row; the accessors pass the Columns.Pk_Mensagem string, "PK_Mensagem", not the property
        ''' name.
        ''' </summary>
        <XmlAttribute("Pk_Mensagem")> _
        Public Property Pk_Mensagem() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Mensagem)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Mensagem, value)
            End Set
        End Property

        ''' <summary>
        ''' String columns are exposed directly, with no fallback value and no HasValue companion,
        ''' unlike the date, integer and boolean columns.
        ''' </summary>
        <XmlAttribute("Remetente")> _
        Public Property Remetente() As String
            Get
                Return GetColumnValue(Of String)(Columns.Remetente)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Remetente, value)
            End Set
        End Property

        <XmlAttribute("Destinatario")> _
        Public Property Destinatario() As String
            Get
                Return GetColumnValue(Of String)(Columns.Destinatario)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Destinatario, value)
            End Set
        End Property

        <XmlAttribute("DataEnvio")> _
        Public Property DataEnvio() As DateTime
            Get
                ' A null DataEnvio reads as 1900-01-01, so through this getter alone a stored
                ' 1900-01-01 cannot be told apart from null; check DataEnvioHasValue instead.
                Dim x As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataEnvio)
                If Not x.HasValue Then
                    Return New Date(1900, 1, 1)
                Else
                    Return x.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                ' The setter always writes a concrete date. The column can be put back to null
                ' only through DataEnvioHasValue.
                SetColumnValue(Columns.DataEnvio, value)
            End Set
        End Property
        ''' <summary>
        ''' Reports whether DataEnvio holds a value. Setting it False writes Nothing to the column.
        ''' Setting it True fills a null column with 1900-01-01 and leaves an existing date
        ''' untouched. Example: start with a null column and set True; DataEnvio now reads
        ''' 1900-01-01 and HasValue reads True. Set False and the getter still returns 1900-01-01,
        ''' but HasValue reads False.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataEnvioHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataEnvio).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim x As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataEnvio)
                ' The current value is read first so that True on an already filled column changes
                ' nothing. The Else branch is reached only when value is True, so its own value
                ' test never alters the outcome.
                If Not value Then _
                    SetColumnValue(Columns.DataEnvio, Nothing) _
                Else If value And Not x.HasValue Then _
                    SetColumnValue(Columns.DataEnvio, New Date(1900, 1, 1))
            End Set
        End Property

        <XmlAttribute("DataRecepcao")> _
        Public Property DataRecepcao() As DateTime
            Get
                ' Same fallback as DataEnvio: a null DataRecepcao reads as 1900-01-01.
                Dim x As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataRecepcao)
                If Not x.HasValue Then
                    Return New Date(1900, 1, 1)
                Else
                    Return x.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DataRecepcao, value)
            End Set
        End Property
        ''' <summary>
        ''' Same null handling as DataEnvioHasValue: False stores null, and True fills only a null
        ''' column, with 1900-01-01.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataRecepcaoHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataRecepcao).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim x As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataRecepcao)
                If Not value Then _
                    SetColumnValue(Columns.DataRecepcao, Nothing) _
                Else If value And Not x.HasValue Then _
                    SetColumnValue(Columns.DataRecepcao, New Date(1900, 1, 1))
            End Set
        End Property

        <XmlAttribute("Importancia")> _
        Public Property Importancia() As Integer
            Get
                ' A null Importancia reads as 0, which is also the value ImportanciaHasValue
                ' writes when switched on.
                Dim x As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Importancia)
                If Not x.HasValue Then
                    Return 0
                Else
                    Return x.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Importancia, value)
            End Set
        End Property
        ''' <summary>
        ''' False stores null. True stores 0 only when the column is null, so a stored nonzero
        ''' importance survives setting it True again.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ImportanciaHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Importancia).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim x As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Importancia)
                If Not value Then _
                    SetColumnValue(Columns.Importancia, Nothing) _
                Else If value And Not x.HasValue Then _
                    SetColumnValue(Columns.Importancia, 0)
            End Set
        End Property

        <XmlAttribute("Assunto")> _
        Public Property Assunto() As String
            Get
                ' Subject text as stored, with no fallback; its column allows up to 500
                ' characters.
                Return GetColumnValue(Of String)(Columns.Assunto)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Assunto, value)
            End Set
        End Property

        <XmlAttribute("Mensagem")> _
        Public Property Mensagem() As String
            Get
                ' Body text of the message, read and written through the Columns.Mensagem name
                ' "Mensagem". That name differs from the class name Mensagen.
                Return GetColumnValue(Of String)(Columns.Mensagem)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Mensagem, value)
            End Set
        End Property

        <XmlAttribute("Anexos")> _
        Public Property Anexos() As String
            Get
                ' Returned exactly as stored; this class gives the value no structure beyond a
                ' 500-character string.
                Return GetColumnValue(Of String)(Columns.Anexos)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Anexos, value)
            End Set
        End Property

        <XmlAttribute("Apagado")> _
        Public Property Apagado() As Boolean
            Get
                ' A null Apagado reads as False, so False does not show whether the column was
                ' ever set; ApagadoHasValue makes that distinction.
                Dim x As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Apagado)
                If Not x.HasValue Then
                    Return False
                Else
                    Return x.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Apagado, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting True on a null column stores False. Apagado still reads False afterwards, but
        ''' ApagadoHasValue now reads True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ApagadoHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Apagado).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim x As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Apagado)
                If Not value Then _
                    SetColumnValue(Columns.Apagado, Nothing) _
                Else If value And Not x.HasValue Then _
                    SetColumnValue(Columns.Apagado, False)
            End Set
        End Property

        <XmlAttribute("ApagadoDestinatario")> _
        Public Property ApagadoDestinatario() As Boolean
            Get
                ' Same fallback as Apagado: null reads as False.
                Dim x As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.ApagadoDestinatario)
                If Not x.HasValue Then
                    Return False
                Else
                    Return x.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.ApagadoDestinatario, value)
            End Set
        End Property
        ''' <summary>
        ''' Mirrors ApagadoHasValue for the recipient flag: False stores null, and True on a null
        ''' column stores False.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ApagadoDestinatarioHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.ApagadoDestinatario).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim x As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.ApagadoDestinatario)
                If Not value Then _
                    SetColumnValue(Columns.ApagadoDestinatario, Nothing) _
                Else If value And Not x.HasValue Then _
                    SetColumnValue(Columns.ApagadoDestinatario, False)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' A null CreatedOn reads as 1900-01-01, matching the other date columns.
                Dim x As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not x.HasValue Then
                    Return New Date(1900, 1, 1)
                Else
                    Return x.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' False clears CreatedOn to null; True fills a null CreatedOn with 1900-01-01 and keeps
        ''' any existing date.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim x As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then _
                    SetColumnValue(Columns.CreatedOn, Nothing) _
                Else If value And Not x.HasValue Then _
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' This class never assigns CreatedBy itself; Insert and Update copy the caller's
                ' argument into it before saving.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' A null ModifiedOn reads as 1900-01-01.
                Dim x As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not x.HasValue Then
                    Return New Date(1900, 1, 1)
                Else
                    Return x.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' False clears ModifiedOn to null; True fills a null ModifiedOn with 1900-01-01.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim x As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then _
                    SetColumnValue(Columns.ModifiedOn, Nothing) _
                Else If value And Not x.HasValue Then _
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                ' Written by this class only from the varModifiedBy argument of Insert and Update.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                ' A null DeletedOn reads as 1900-01-01. Setting any date, including a past one,
                ' makes DeletedOnHasValue True.
                Dim x As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                If Not x.HasValue Then
                    Return New Date(1900, 1, 1)
                Else
                    Return x.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' False clears DeletedOn to null; True fills a null DeletedOn with 1900-01-01.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim x As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                If Not value Then _
                    SetColumnValue(Columns.DeletedOn, Nothing) _
                Else If value And Not x.HasValue Then _
                    SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
            End Set
        End Property

        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy() As String
            Get
                ' Like the other By columns, read and written as plain text with no fallback.
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property

        <XmlAttribute("Extra")> _
        Public Property Extra() As String
            Get
                ' Raw Extra text; its schema length is the -1 declared in GetTableSchema.
                Return GetColumnValue(Of String)(Columns.Extra)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Extra, value)
            End Set
        End Property

        <XmlAttribute("IdAgrupador")> _
        Public Property IdAgrupador() As String
            Get
                ' IdAgrupador is stored as text of up to 255 characters, not as a number, and is
                ' returned as stored.
                Return GetColumnValue(Of String)(Columns.IdAgrupador)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.IdAgrupador, value)
            End Set
        End Property

#End Region


#Region "Inserts"
        ''' <summary>
        ''' Builds a record through the parameterless constructor, so it is marked new, then copies
        ''' every argument onto it and saves it. The date, integer and boolean parameters are
        ''' non-nullable, so each of those columns is written with a value; none can be left null
        ''' through this method. The primary key is not a parameter, because the column
        ''' auto-increments.
        ''' </summary>
        Public Shared Sub Insert(ByVal varRemetente As String, ByVal varDestinatario As String, ByVal varDataEnvio As DateTime, ByVal varDataRecepcao As DateTime, ByVal varImportancia As Integer, ByVal varAssunto As String, ByVal varMensagem As String, ByVal varAnexos As String, ByVal varApagado As Boolean, ByVal varApagadoDestinatario As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varExtra As String, ByVal varIdAgrupador As String)
            Dim item As New Mensagen()
            item.Remetente = varRemetente

            item.Destinatario = varDestinatario

            ' Passing a default DateTime here stores that date rather than null; after the call
            ' DataEnvioHasValue reads True.
            item.DataEnvio = varDataEnvio

            item.DataRecepcao = varDataRecepcao

            item.Importancia = varImportancia

            item.Assunto = varAssunto

            item.Mensagem = varMensagem

            item.Anexos = varAnexos

            item.Apagado = varApagado

            item.ApagadoDestinatario = varApagadoDestinatario

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            item.Extra = varExtra

            item.IdAgrupador = varIdAgrupador

            ' The user name passed to Save comes from the current HTTP request's user when there
            ' is one; otherwise it comes from the thread's current principal.
            If (System.Web.HttpContext.Current IsNot Nothing) Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


#End Region

#Region "Updates"
        ''' <summary>
        ''' Overwrites every column of the row keyed by varPk_Mensagem. No current values are loaded
        ''' first, so each argument, the audit fields included, replaces what is stored. As in
        ''' Insert, no nullable column can be set to null through these parameters.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_Mensagem As Integer, ByVal varRemetente As String, ByVal varDestinatario As String, ByVal varDataEnvio As DateTime, ByVal varDataRecepcao As DateTime, ByVal varImportancia As Integer, ByVal varAssunto As String, ByVal varMensagem As String, ByVal varAnexos As String, ByVal varApagado As Boolean, ByVal varApagadoDestinatario As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varExtra As String, ByVal varIdAgrupador As String)
            Dim item As New Mensagen()
            ' The key is the only field that ties this fresh object to an existing row; a wrong
            ' key targets a different row.
            item.Pk_Mensagem = varPk_Mensagem

            item.Remetente = varRemetente

            item.Destinatario = varDestinatario

            item.DataEnvio = varDataEnvio

            item.DataRecepcao = varDataRecepcao

            item.Importancia = varImportancia

            item.Assunto = varAssunto

            item.Mensagem = varMensagem

            item.Anexos = varAnexos

            item.Apagado = varApagado

            item.ApagadoDestinatario = varApagadoDestinatario

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            item.Extra = varExtra

            item.IdAgrupador = varIdAgrupador

            ' The parameterless constructor marked the record new. Clearing IsNew after all fields
            ' are set makes Save treat it as an existing row identified by Pk_Mensagem instead of
            ' inserting a new one.
            item.IsNew = False
            ' Same identity choice as Insert: the web request's user first, otherwise the thread
            ' principal.
            If (System.Web.HttpContext.Current IsNot Nothing) Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Typed-column accessors fetch columns by position in the list GetTableSchema builds, here
        ''' index 0. Going through Schema builds that list on first access.
        ''' </summary>
        Public Shared ReadOnly Property Pk_MensagemColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property RemetenteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property DestinatarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DataEnvioColumn() As TableSchema.TableColumn
            Get
                ' Index 3 is DataEnvio because it was the fourth column added in GetTableSchema.
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property DataRecepcaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property ImportanciaColumn() As TableSchema.TableColumn
            Get
                ' Index 5 is Importancia.
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property AssuntoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property MensagemColumn() As TableSchema.TableColumn
            Get
                ' Index 7 is the message body column, Mensagem.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property AnexosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ApagadoColumn() As TableSchema.TableColumn
            Get
                ' Index 9 is Apagado; ApagadoDestinatario follows at 10.
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property ApagadoDestinatarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 11 starts the six audit columns, which run through index 16.
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property ExtraColumn() As TableSchema.TableColumn
            Get
                ' Index 17 is Extra.
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property IdAgrupadorColumn() As TableSchema.TableColumn
            Get
                ' Index 18 is the last column added, so any new column appended to the schema
                ' would take index 19.
                Return Schema.Columns(18)
            End Get
        End Property

#End Region
#Region "Columns Struct"
        ''' <summary>
        ''' Holds the column-name strings the property accessors pass to GetColumnValue and
        ''' SetColumnValue; each must match a ColumnName set in GetTableSchema. They are Shared
        ''' fields, not constants, so reassigning one at run time would redirect every accessor that
        ''' uses it.
        ''' </summary>
        Public Structure Columns
            Dim x As Int32
            ''' <summary>
            ''' The key's column name is "PK_Mensagem", differing in case from the property
            ''' Pk_Mensagem; the accessors pass this string, not the property name.
            ''' </summary>
            Public Shared Pk_Mensagem As String = "PK_Mensagem"
            Public Shared Remetente As String = "Remetente"
            Public Shared Destinatario As String = "Destinatario"
            Public Shared DataEnvio As String = "DataEnvio"
            Public Shared DataRecepcao As String = "DataRecepcao"
            Public Shared Importancia As String = "Importancia"
            Public Shared Assunto As String = "Assunto"
            Public Shared Mensagem As String = "Mensagem"
            Public Shared Anexos As String = "Anexos"
            Public Shared Apagado As String = "Apagado"
            Public Shared ApagadoDestinatario As String = "ApagadoDestinatario"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
            Public Shared Extra As String = "Extra"
            ''' <summary>
            ''' Last entry, matching the final column added to the schema at index 18.
            ''' </summary>
            Public Shared IdAgrupador As String = "IdAgrupador"

        End Structure

#End Region
    End Class

End Namespace
