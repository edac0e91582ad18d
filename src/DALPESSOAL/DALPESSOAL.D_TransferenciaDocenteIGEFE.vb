' Maps one row of a transfer table to a SubSonic ActiveRecord object, with typed properties that
' read and write column values by name. A shared, lazily built schema lists the columns and their
' types, lengths, nullability and key flags, and registers them with a named data provider. Every
' constructor, the `Schema` property and `CreateQuery` ensure that schema exists before anything
' else runs. Value-type columns are stored as nullable, so each such property has a companion
' `HasValue` property that reports or sets the null state. The shared `Insert` and `Update`
' methods build a detached record from arguments and save it under the current user's identity
' name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL

'/ <summary>
'/ This is an ActiveRecord class which wraps the D_TransferenciaDocenteIGEFE table.
'/ </summary>
<Serializable()> _
Public Class D_TransferenciaDocenteIGEFE
    Inherits ActiveRecord(Of D_TransferenciaDocenteIGEFE)
    #Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a blank record ready to insert. The schema is built first, then the defaults are
    ''' applied and the record is marked new, so `Save` performs an INSERT.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Builds a blank record. Database defaults are applied only when the flag is set; unlike the
    ''' parameterless constructor, `SetDefaults` is never called here. The record is marked new
    ''' either way.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Wraps the base `SetDefaults` call so the constructors share one initialisation step after
    ''' the schema is ready.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row whose primary key equals `keyID`. The record is not marked new, so a
    ''' later save updates that row rather than inserting.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row matched by one column/value pair. `columnName` should be one of the names in
    ''' `Columns` so it matches a column registered in the schema.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first; loading or defaulting values needs the table schema to
    ''' exist.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region
#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Returns the shared schema and builds it on first access. `CreateQuery` and the column
    ''' accessors depend on this lazy build, so they work even before any instance has been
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
    ''' Builds the schema once per application, guarded by the base class's initialisation flag.
    ''' Columns are added in a fixed order, and the `...Column` accessors below index into that
    ''' order, so inserting or reordering a column here shifts every index after it.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As New TableSchema.Table("D_TransferenciaDocenteIGEFE", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' A fresh collection is needed before any column is added; the `Add` calls below
            ' append in sequence.
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns

            Dim colvarPk_TransferenciaDocenteIGEFE As New TableSchema.TableColumn(tblSchema)
            ' The column name string must match the constant in `Columns`. Property access looks
            ' columns up by that string.
            colvarPk_TransferenciaDocenteIGEFE.ColumnName = "PK_TransferenciaDocenteIGEFE"
            colvarPk_TransferenciaDocenteIGEFE.DataType = DbType.Int32
            colvarPk_TransferenciaDocenteIGEFE.MaxLength = 0
            ' Marked auto-increment, so the database assigns the key on insert. `Insert` never
            ' sets it; `Update` must supply it to identify the row.
            colvarPk_TransferenciaDocenteIGEFE.AutoIncrement = True
            colvarPk_TransferenciaDocenteIGEFE.IsNullable = False
            colvarPk_TransferenciaDocenteIGEFE.IsPrimaryKey = True
            colvarPk_TransferenciaDocenteIGEFE.IsForeignKey = False
            colvarPk_TransferenciaDocenteIGEFE.IsReadOnly = False
            tblSchema.Columns.Add(colvarPk_TransferenciaDocenteIGEFE)

            ' Nullable integer column. Its property maps NULL to 0, and
            ' `Fk_PessoalNovoRegistoHasValue` distinguishes a real 0 from NULL.
            Dim colvarFk_PessoalNovoRegisto As New TableSchema.TableColumn(tblSchema)
            colvarFk_PessoalNovoRegisto.ColumnName = "Fk_PessoalNovoRegisto"
            colvarFk_PessoalNovoRegisto.DataType = DbType.Int32
            colvarFk_PessoalNovoRegisto.MaxLength = 0
            colvarFk_PessoalNovoRegisto.AutoIncrement = False
            colvarFk_PessoalNovoRegisto.IsNullable = True
            colvarFk_PessoalNovoRegisto.IsPrimaryKey = False
            colvarFk_PessoalNovoRegisto.IsForeignKey = False
            colvarFk_PessoalNovoRegisto.IsReadOnly = False
            tblSchema.Columns.Add(colvarFk_PessoalNovoRegisto)

            Dim colvarFk_PessoalAtualizado As New TableSchema.TableColumn(tblSchema)
            colvarFk_PessoalAtualizado.ColumnName = "Fk_PessoalAtualizado"
            colvarFk_PessoalAtualizado.DataType = DbType.Int32
            colvarFk_PessoalAtualizado.MaxLength = 0
            colvarFk_PessoalAtualizado.AutoIncrement = False
            colvarFk_PessoalAtualizado.IsNullable = True
            colvarFk_PessoalAtualizado.IsPrimaryKey = False
            colvarFk_PessoalAtualizado.IsForeignKey = False
            colvarFk_PessoalAtualizado.IsReadOnly = False
            tblSchema.Columns.Add(colvarFk_PessoalAtualizado)

            Dim colvarNif_Igefe As New TableSchema.TableColumn(tblSchema)
            colvarNif_Igefe.ColumnName = "NIF_IGEFE"
            ' Non-Unicode string type with a 50-character limit. For numeric, boolean and date
            ' columns `MaxLength` stays 0 because length does not apply.
            colvarNif_Igefe.DataType = DbType.AnsiString
            colvarNif_Igefe.MaxLength = 50
            colvarNif_Igefe.AutoIncrement = False
            colvarNif_Igefe.IsNullable = True
            colvarNif_Igefe.IsPrimaryKey = False
            colvarNif_Igefe.IsForeignKey = False
            colvarNif_Igefe.IsReadOnly = False
            tblSchema.Columns.Add(colvarNif_Igefe)

            Dim colvarNome_Igefe As New TableSchema.TableColumn(tblSchema)
            colvarNome_Igefe.ColumnName = "Nome_IGEFE"
            colvarNome_Igefe.DataType = DbType.AnsiString
            colvarNome_Igefe.MaxLength = 250
            colvarNome_Igefe.AutoIncrement = False
            colvarNome_Igefe.IsNullable = True
            colvarNome_Igefe.IsPrimaryKey = False
            colvarNome_Igefe.IsForeignKey = False
            colvarNome_Igefe.IsReadOnly = False
            tblSchema.Columns.Add(colvarNome_Igefe)

            Dim colvarUserL As New TableSchema.TableColumn(tblSchema)
            colvarUserL.ColumnName = "UserL"
            colvarUserL.DataType = DbType.AnsiString
            colvarUserL.MaxLength = 250
            colvarUserL.AutoIncrement = False
            colvarUserL.IsNullable = True
            colvarUserL.IsPrimaryKey = False
            colvarUserL.IsForeignKey = False
            colvarUserL.IsReadOnly = False
            tblSchema.Columns.Add(colvarUserL)

            Dim colvarPedidoSucesso As New TableSchema.TableColumn(tblSchema)
            colvarPedidoSucesso.ColumnName = "PedidoSucesso"
            colvarPedidoSucesso.DataType = DbType.Boolean
            colvarPedidoSucesso.MaxLength = 0
            colvarPedidoSucesso.AutoIncrement = False
            colvarPedidoSucesso.IsNullable = True
            colvarPedidoSucesso.IsPrimaryKey = False
            colvarPedidoSucesso.IsForeignKey = False
            colvarPedidoSucesso.IsReadOnly = False
            tblSchema.Columns.Add(colvarPedidoSucesso)

            Dim colvarErroPedido As New TableSchema.TableColumn(tblSchema)
            colvarErroPedido.ColumnName = "ErroPedido"
            colvarErroPedido.DataType = DbType.AnsiString
            ' Holds up to 8000 characters.
            colvarErroPedido.MaxLength = 8000
            colvarErroPedido.AutoIncrement = False
            colvarErroPedido.IsNullable = True
            colvarErroPedido.IsPrimaryKey = False
            colvarErroPedido.IsForeignKey = False
            colvarErroPedido.IsReadOnly = False
            tblSchema.Columns.Add(colvarErroPedido)

            Dim colvarRegisto As New TableSchema.TableColumn(tblSchema)
            colvarRegisto.ColumnName = "Registo"
            colvarRegisto.DataType = DbType.AnsiString
            ' `Integer.MaxValue` marks this text column as having no practical length limit,
            ' unlike the 250-character fields around it.
            colvarRegisto.MaxLength = Integer.MaxValue
            colvarRegisto.AutoIncrement = False
            colvarRegisto.IsNullable = True
            colvarRegisto.IsPrimaryKey = False
            colvarRegisto.IsForeignKey = False
            colvarRegisto.IsReadOnly = False
            tblSchema.Columns.Add(colvarRegisto)

            Dim colvarOpcoesAtualizacao As New TableSchema.TableColumn(tblSchema)
            colvarOpcoesAtualizacao.ColumnName = "OpcoesAtualizacao"
            colvarOpcoesAtualizacao.DataType = DbType.AnsiString
            colvarOpcoesAtualizacao.MaxLength = 250
            colvarOpcoesAtualizacao.AutoIncrement = False
            colvarOpcoesAtualizacao.IsNullable = True
            colvarOpcoesAtualizacao.IsPrimaryKey = False
            colvarOpcoesAtualizacao.IsForeignKey = False
            colvarOpcoesAtualizacao.IsReadOnly = False
            tblSchema.Columns.Add(colvarOpcoesAtualizacao)

            Dim colvarCreatedOn As New TableSchema.TableColumn(tblSchema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(tblSchema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As New TableSchema.TableColumn(tblSchema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As New TableSchema.TableColumn(tblSchema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarDeletedBy)

            Dim colvarFk_PessoalNovoExtra As New TableSchema.TableColumn(tblSchema)
            ' The stored column name begins with upper-case "FK", unlike the other
            ' foreign-key-style columns. The matching constant in `Columns` uses the same
            ' spelling, and the two must stay identical.
            colvarFk_PessoalNovoExtra.ColumnName = "FK_PessoalNovoExtra"
            colvarFk_PessoalNovoExtra.DataType = DbType.Int32
            colvarFk_PessoalNovoExtra.MaxLength = 0
            colvarFk_PessoalNovoExtra.AutoIncrement = False
            colvarFk_PessoalNovoExtra.IsNullable = True
            colvarFk_PessoalNovoExtra.IsPrimaryKey = False
            colvarFk_PessoalNovoExtra.IsForeignKey = False
            colvarFk_PessoalNovoExtra.IsReadOnly = False
            tblSchema.Columns.Add(colvarFk_PessoalNovoExtra)


            ' `BaseSchema` is assigned before the provider registration, so `Schema` returns the
            ' finished table as soon as this runs. Registering the schema with the provider lets
            ' provider-level queries resolve this table by name.
            BaseSchema = tblSchema
            ' Add this schema to the provider.
            ' So we can query it later.
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("D_TransferenciaDocenteIGEFE", tblSchema)
        End If
    End Sub
#End Region
#Region "Query Accessor"
    ''' <summary>
    ''' Returns a SubSonic `Query` bound to this table. Reading `Schema` here forces the schema
    ''' build if no instance has been created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region
#Region "Properties"

    ''' <summary>
    ''' Primary-key property. It reads directly as `Integer`, because the column is non-nullable.
    ''' </summary>
    <XmlAttribute("Pk_TransferenciaDocenteIGEFE")> _
    Public Property Pk_TransferenciaDocenteIGEFE As Integer
        Get
            Return MyBase.GetColumnValue(Of Integer)(Columns.Pk_TransferenciaDocenteIGEFE)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_TransferenciaDocenteIGEFE, value)
        End Set
    End Property

    <XmlAttribute("Fk_PessoalNovoRegisto")> _
    Public Property Fk_PessoalNovoRegisto() As Integer
        Get
            ' Reads the column as `Nullable(Of Integer)` and returns 0 when it is NULL. A stored 0
            ' and a NULL therefore read the same; check the `HasValue` property to tell them
            ' apart.
            Return If(MyBase.GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PessoalNovoRegisto) Is Nothing, 0, MyBase.GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PessoalNovoRegisto).Value)

        End Get
        Set(value As Integer)
            ' Setting any integer, 0 included, makes the column non-NULL. Clearing it back to NULL
            ' requires setting `Fk_PessoalNovoRegistoHasValue` to False.
            SetColumnValue(Columns.Fk_PessoalNovoRegisto, value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML serialization, so a serialized record carries only the getter's defaulted
    ''' value, and NULL versus 0 is lost.
    ''' </summary>
    <XmlIgnore()> _
    Public Property [Fk_PessoalNovoRegistoHasValue]() As Boolean
        Get
            Return Not MyBase.GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PessoalNovoRegisto) Is Nothing
        End Get
        Set(value As Boolean)
            ' The current value is read first so that setting True can leave an existing value
            ' untouched.
            Dim current As System.Nullable(Of Integer) = MyBase.GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PessoalNovoRegisto)
            ' Setting False stores NULL in the column.
            If Not value Then
                SetColumnValue(Columns.Fk_PessoalNovoRegisto, Nothing)
            Else
                ' Setting True on a NULL column stores 0. On a column that already holds a value,
                ' nothing changes: a stored 7 stays 7.
                If value And Not current.HasValue Then
                    'Provide some default by type
                    SetColumnValue(Columns.Fk_PessoalNovoRegisto, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Fk_PessoalAtualizado")> _
    Public Property Fk_PessoalAtualizado() As Integer
        Get
            Return If(MyBase.GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PessoalAtualizado) Is Nothing, 0, MyBase.GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PessoalAtualizado).Value)

        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_PessoalAtualizado, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [Fk_PessoalAtualizadoHasValue]() As Boolean
        Get
            Return Not MyBase.GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PessoalAtualizado) Is Nothing
        End Get
        Set(value As Boolean)
            Dim current As System.Nullable(Of Integer) = MyBase.GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PessoalAtualizado)
            If Not value Then
                SetColumnValue(Columns.Fk_PessoalAtualizado, Nothing)
            Else
                If value And Not current.HasValue Then
                    'Provide some default by type
                    SetColumnValue(Columns.Fk_PessoalAtualizado, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns map NULL straight to `Nothing`, so unlike the value-type columns they need no
    ''' `HasValue` companion.
    ''' </summary>
    <XmlAttribute("Nif_Igefe")> _
    Public Property Nif_Igefe As String
        Get
            Return MyBase.GetColumnValue(Of String)(Columns.Nif_Igefe)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Nif_Igefe, value)
        End Set
    End Property

    <XmlAttribute("Nome_Igefe")> _
    Public Property Nome_Igefe As String
        Get
            Return MyBase.GetColumnValue(Of String)(Columns.Nome_Igefe)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Nome_Igefe, value)
        End Set
    End Property

    <XmlAttribute("UserL")> _
    Public Property UserL As String
        Get
            Return MyBase.GetColumnValue(Of String)(Columns.UserL)
        End Get
        Set(value As String)
            SetColumnValue(Columns.UserL, value)
        End Set
    End Property

    <XmlAttribute("PedidoSucesso")> _
    Public Property PedidoSucesso() As Boolean
        Get
            ' A NULL flag reads as False, the same as a stored False; `PedidoSucessoHasValue`
            ' reports whether the database actually holds a value.
            Return If(MyBase.GetColumnValue(Of System.Nullable(Of Boolean))(Columns.PedidoSucesso) Is Nothing, False, MyBase.GetColumnValue(Of System.Nullable(Of Boolean))(Columns.PedidoSucesso).Value)

        End Get
        Set(value As Boolean)
            SetColumnValue(Columns.PedidoSucesso, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [PedidoSucessoHasValue]() As Boolean
        Get
            Return Not MyBase.GetColumnValue(Of System.Nullable(Of Boolean))(Columns.PedidoSucesso) Is Nothing
        End Get
        Set(value As Boolean)
            Dim current As System.Nullable(Of Boolean) = MyBase.GetColumnValue(Of System.Nullable(Of Boolean))(Columns.PedidoSucesso)
            If Not value Then
                SetColumnValue(Columns.PedidoSucesso, Nothing)
            Else
                ' When the flag is NULL, setting `HasValue` to True stores False rather than True.
                If value And Not current.HasValue Then
                    'Provide some default by type
                    SetColumnValue(Columns.PedidoSucesso, False)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("ErroPedido")> _
    Public Property ErroPedido As String
        Get
            Return MyBase.GetColumnValue(Of String)(Columns.ErroPedido)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ErroPedido, value)
        End Set
    End Property

    ''' <summary>
    ''' Maps the unbounded text column declared in the schema.
    ''' </summary>
    <XmlAttribute("Registo")> _
    Public Property Registo As String
        Get
            Return MyBase.GetColumnValue(Of String)(Columns.Registo)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Registo, value)
        End Set
    End Property

    <XmlAttribute("OpcoesAtualizacao")> _
    Public Property OpcoesAtualizacao As String
        Get
            Return MyBase.GetColumnValue(Of String)(Columns.OpcoesAtualizacao)
        End Get
        Set(value As String)
            SetColumnValue(Columns.OpcoesAtualizacao, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            ' A NULL date reads as 1 January 1900. Callers comparing dates should test
            ' `CreatedOnHasValue` first, because a real stored 1900-01-01 reads identically.
            Return If(MyBase.GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn) Is Nothing, New Date(1900, 1, 1), MyBase.GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn).Value)

        End Get
        Set(value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [CreatedOnHasValue]() As Boolean
        Get
            Return Not MyBase.GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn) Is Nothing
        End Get
        Set(value As Boolean)
            Dim current As System.Nullable(Of Date) = MyBase.GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                ' Setting True on a NULL date stores 1900-01-01, the same value the getter reports
                ' for NULL.
                If value And Not current.HasValue Then
                    'Provide some default by type
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property [CreatedBy] As String
        Get
            Return MyBase.GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property [ModifiedOn]() As Date
        Get
            ' Same NULL-to-1900-01-01 mapping as `CreatedOn`; `ModifiedOnHasValue` tells the two
            ' cases apart.
            Return If(MyBase.GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn) Is Nothing, New Date(1900, 1, 1), MyBase.GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn).Value)

        End Get
        Set(value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [ModifiedOnHasValue]() As Boolean
        Get
            Return Not MyBase.GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn) Is Nothing
        End Get
        Set(value As Boolean)
            Dim current As System.Nullable(Of Date) = MyBase.GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value And Not current.HasValue Then
                    'Provide some default by type
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property [ModifiedBy] As String
        Get
            Return MyBase.GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("DeletedOn")> _
    Public Property [DeletedOn]() As Date
        Get
            ' Same NULL-to-1900-01-01 mapping; `DeletedOnHasValue` shows whether a deletion date
            ' is really stored.
            Return If(MyBase.GetColumnValue(Of System.Nullable(Of Date))(Columns.DeletedOn) Is Nothing, New Date(1900, 1, 1), MyBase.GetColumnValue(Of System.Nullable(Of Date))(Columns.DeletedOn).Value)

        End Get
        Set(value As Date)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [DeletedOnHasValue]() As Boolean
        Get
            Return Not MyBase.GetColumnValue(Of System.Nullable(Of Date))(Columns.DeletedOn) Is Nothing
        End Get
        Set(value As Boolean)
            Dim current As System.Nullable(Of Date) = MyBase.GetColumnValue(Of System.Nullable(Of Date))(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            Else
                If value And Not current.HasValue Then
                    'Provide some default by type
                    SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property [DeletedBy] As String
        Get
            Return MyBase.GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

    <XmlAttribute("Fk_PessoalNovoExtra")> _
    Public Property Fk_PessoalNovoExtra() As Integer
        Get
            ' Reads NULL as 0, like the other integer foreign-key-style properties.
            Return If(MyBase.GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PessoalNovoExtra) Is Nothing, 0, MyBase.GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PessoalNovoExtra).Value)

        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_PessoalNovoExtra, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property [Fk_PessoalNovoExtraHasValue]() As Boolean
        Get
            Return Not MyBase.GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PessoalNovoExtra) Is Nothing
        End Get
        Set(value As Boolean)
            Dim current As System.Nullable(Of Integer) = MyBase.GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PessoalNovoExtra)
            If Not value Then
                SetColumnValue(Columns.Fk_PessoalNovoExtra, Nothing)
            Else
                If value And Not current.HasValue Then
                    'Provide some default by type
                    SetColumnValue(Columns.Fk_PessoalNovoExtra, 0)
                End If
            End If
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Creates and saves a new row from the arguments. Because the integer, boolean and date
    ''' parameters cannot be `Nothing`, those columns are always written as non-NULL values; a date
    ''' passed as 1900-01-01 is stored as that date, not as NULL. String arguments may be `Nothing`.
    ''' </summary>
    Public Shared Sub Insert(varFk_PessoalNovoRegisto As Integer, varFk_PessoalAtualizado As Integer, varNif_Igefe As String, varNome_Igefe As String, varUserL As String, varPedidoSucesso As Boolean, varErroPedido As String, varRegisto As String, varOpcoesAtualizacao As String, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varDeletedOn As Date, varDeletedBy As String, varFk_PessoalNovoExtra As Integer)
        ' The parameterless constructor marks the record new and applies defaults, so `Save`
        ' issues an INSERT and the database assigns the primary key.
        Dim item As New D_TransferenciaDocenteIGEFE()

        item.Fk_PessoalNovoRegisto = varFk_PessoalNovoRegisto
        item.Fk_PessoalAtualizado = varFk_PessoalAtualizado
        item.Nif_Igefe = varNif_Igefe
        item.Nome_Igefe = varNome_Igefe
        item.UserL = varUserL
        item.PedidoSucesso = varPedidoSucesso
        item.ErroPedido = varErroPedido
        item.Registo = varRegisto
        item.OpcoesAtualizacao = varOpcoesAtualizacao
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.Fk_PessoalNovoExtra = varFk_PessoalNovoExtra

        ' Inside a web request, the request user's name is passed to `Save`; otherwise the current
        ' thread principal's name is used. Either way, `Save` receives the caller's identity name
        ' as the acting user.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the row identified by `varPk_TransferenciaDocenteIGEFE` without loading it first.
    ''' Every column is written from the arguments, so callers must pass the existing values for
    ''' fields they do not mean to change, including the created and deleted fields.
    ''' </summary>
    Public Shared Sub Update(varPk_TransferenciaDocenteIGEFE As Integer, varFk_PessoalNovoRegisto As Integer, varFk_PessoalAtualizado As Integer, varNif_Igefe As String, varNome_Igefe As String, varUserL As String, varPedidoSucesso As Boolean, varErroPedido As String, varRegisto As String, varOpcoesAtualizacao As String, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varDeletedOn As Date, varDeletedBy As String, varFk_PessoalNovoExtra As Integer)
        ' Starts from a blank, defaulted record rather than one read from the database; the
        ' arguments then replace each value.
        Dim item As New D_TransferenciaDocenteIGEFE()

        ' The key chooses which row the update targets. A key that matches no row gives an UPDATE
        ' that changes nothing.
        item.Pk_TransferenciaDocenteIGEFE = varPk_TransferenciaDocenteIGEFE
        item.Fk_PessoalNovoRegisto = varFk_PessoalNovoRegisto
        item.Fk_PessoalAtualizado = varFk_PessoalAtualizado
        item.Nif_Igefe = varNif_Igefe
        item.Nome_Igefe = varNome_Igefe
        item.UserL = varUserL
        item.PedidoSucesso = varPedidoSucesso
        item.ErroPedido = varErroPedido
        item.Registo = varRegisto
        item.OpcoesAtualizacao = varOpcoesAtualizacao
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.Fk_PessoalNovoExtra = varFk_PessoalNovoExtra
        ' Clearing `IsNew` after the values are set makes `Save` issue an UPDATE keyed on the
        ' primary key instead of an INSERT.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Each accessor returns a schema column by position. Index 0 here is the first column added in
    ''' `GetTableSchema`, and index 16 is the last, so these indexes must follow the `Add` order
    ''' exactly.
    ''' </summary>
    Public Shared ReadOnly Property Pk_TransferenciaDocenteIGEFEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PessoalNovoRegistoColumn() As TableSchema.TableColumn
        Get
            ' Index 1 matches the second column added, the nullable integer registered right after
            ' the key.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PessoalAtualizadoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Nif_IgefeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Nome_IgefeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property UserLColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property PedidoSucessoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ErroPedidoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property RegistoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property OpcoesAtualizacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 10 matches the eleventh `Add` call, `CreatedOn`; the audit columns continue in
            ' the same order through index 15.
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
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PessoalNovoExtraColumn() As TableSchema.TableColumn
        Get
            ' Index 16 is the seventeenth and last column added; adding a column after it would
            ' need index 17.
            Return Schema.Columns(16)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names used by every property getter and setter. Each string must
    ''' equal the `ColumnName` set in `GetTableSchema`, letter case included, such as "PK_..." and
    ''' "NIF_IGEFE".
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, and all the name
        ''' fields below are `Shared`.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' Upper-case "PK" here matches the schema's column name even though the property is
        ''' spelled `Pk_...`.
        ''' </summary>
        Public Shared Pk_TransferenciaDocenteIGEFE As String = "PK_TransferenciaDocenteIGEFE"
        Public Shared Fk_PessoalNovoRegisto As String = "Fk_PessoalNovoRegisto"
        Public Shared Fk_PessoalAtualizado As String = "Fk_PessoalAtualizado"
        ''' <summary>
        ''' The property is `Nif_Igefe`, but the stored column name is upper case, as in the schema.
        ''' </summary>
        Public Shared Nif_Igefe As String = "NIF_IGEFE"
        Public Shared Nome_Igefe As String = "Nome_IGEFE"
        Public Shared UserL As String = "UserL"
        Public Shared PedidoSucesso As String = "PedidoSucesso"
        Public Shared ErroPedido As String = "ErroPedido"
        Public Shared Registo As String = "Registo"
        Public Shared OpcoesAtualizacao As String = "OpcoesAtualizacao"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        ''' <summary>
        ''' The stored name uses "FK"; the property `Fk_PessoalNovoExtra` reaches it only through
        ''' this string.
        ''' </summary>
        Public Shared Fk_PessoalNovoExtra As String = "FK_PessoalNovoExtra"

    End Structure

#End Region

End Class
End Namespace
