' Maps one row of the PermissoesExtraUtilizador table onto a SubSonic ActiveRecord, so callers can
' load, edit, insert and update it through typed properties. GetTableSchema builds a shared schema
' of twenty columns, stores it in BaseSchema and registers it with the named data provider. Every
' constructor, the Schema property and CreateQuery reach that schema through SetSQLProps before
' any column is touched. Typed properties read and write values using the column-name strings held
' in the Columns structure. When a nullable column is null they return 0, False or a fixed
' DateTime instead, and a paired HasValue property exposes the null. The shared Insert and Update
' methods fill a fresh instance from their arguments and save it under the current user name.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Namespace LorroTix.DALPESSOAL

    ''' <summary>
    ''' A serializable ActiveRecord whose column values live in the base class's storage, keyed by
    ''' the column names in Columns. This class adds only schema setup and typed wrappers around
    ''' GetColumnValue and SetColumnValue.
    ''' </summary>
    <Serializable()> _
    Public Class PermissoesExtraUtilizador
        Inherits ActiveRecord(Of PermissoesExtraUtilizador)
#Region "Constructors"
        ''' <summary>
        ''' Constructor for a new, unsaved row. SetSQLProps runs before InitSetDefaults so the
        ''' schema is in place when the base class applies defaults. MarkNew comes last so that a
        ''' later Save is treated as an insert.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Constructor for a new row that never calls SetDefaults. The base class's ForceDefaults
        ''' runs only when useDatabaseDefaults is True, so passing False leaves the columns without
        ''' the defaults the parameterless constructor would apply. MarkNew still runs in both
        ''' cases.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' A private wrapper that gives the constructors one shared call into the base class's
        ''' SetDefaults, so outside code can reach defaults only by constructing an instance.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value after schema setup and defaults. Unlike
        ''' the constructors for new rows, it does not call MarkNew, so the record's new or loaded
        ''' state is left to LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)

        End Sub

        ''' <summary>
        ''' Loads by any column instead of the key. columnName is passed through unchanged, so the
        ''' strings in the Columns structure are the natural source for it, since they match the
        ''' schema's column names.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region "Schema and Query Accessor  "
        ''' <summary>
        ''' Protected shared entry point used by every constructor and by Schema. It delegates to
        ''' GetTableSchema, whose IsSchemaInitialized check skips the build on later calls.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema lazily on first access, so shared helpers such as CreateQuery and the
        ''' typed column properties work even before any instance has been constructed.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema stays Nothing until GetTableSchema assigns it at the end of the
                ' build, so this check triggers construction only while no schema has been
                ' published.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the table description only while IsSchemaInitialized is false; otherwise the
        ''' whole body is skipped. The order of the Columns.Add calls below fixes the positional
        ''' indexes that the typed column properties use further down. Inserting or reordering a
        ''' column here therefore shifts every index after it.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tblSchema As TableSchema.Table = New TableSchema.Table("PermissoesExtraUtilizador", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                ' The table is created against the same named provider it is registered with at
                ' the end of this method. The empty column collection must exist before any column
                ' is added, and SchemaName places the table under dbo.
                tblSchema.Columns = New TableSchema.TableColumnCollection
                tblSchema.SchemaName = "dbo"
                ' The primary key is the one column declared not nullable. AutoIncrement marks it
                ' as database-assigned on insert, and Insert leaves it unset accordingly.
                Dim colvarPk_PermissoesExtraUtilizador As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarPk_PermissoesExtraUtilizador.ColumnName = "PK_PermissoesExtraUtilizador"
                colvarPk_PermissoesExtraUtilizador.DataType = DbType.Int32
                ' MaxLength 0 is used for every integer, boolean and date column in this schema;
                ' only the three AnsiString By columns declare a length.
                colvarPk_PermissoesExtraUtilizador.MaxLength = 0
                colvarPk_PermissoesExtraUtilizador.AutoIncrement = True
                colvarPk_PermissoesExtraUtilizador.IsNullable = False
                colvarPk_PermissoesExtraUtilizador.IsPrimaryKey = True
                colvarPk_PermissoesExtraUtilizador.IsForeignKey = False
                colvarPk_PermissoesExtraUtilizador.IsReadOnly = False

                tblSchema.Columns.Add(colvarPk_PermissoesExtraUtilizador)

                ' Fk_Pessoal is nullable, and IsForeignKey is False here, so the schema itself
                ' records no relationship for it.
                Dim colvarFk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarFk_Pessoal.ColumnName = "Fk_Pessoal"
                colvarFk_Pessoal.DataType = DbType.Int32
                colvarFk_Pessoal.MaxLength = 0
                colvarFk_Pessoal.AutoIncrement = False
                colvarFk_Pessoal.IsNullable = True
                colvarFk_Pessoal.IsPrimaryKey = False
                colvarFk_Pessoal.IsForeignKey = False
                colvarFk_Pessoal.IsReadOnly = False

                tblSchema.Columns.Add(colvarFk_Pessoal)

                Dim colvarFk_Utilizador As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' The stored name uses an upper-case FK prefix while the neighbouring column uses
                ' Fk. The Columns structure repeats this exact spelling, and the property
                ' accessors look the value up through that string.
                colvarFk_Utilizador.ColumnName = "FK_Utilizador"
                colvarFk_Utilizador.DataType = DbType.Int32
                colvarFk_Utilizador.MaxLength = 0
                colvarFk_Utilizador.AutoIncrement = False
                colvarFk_Utilizador.IsNullable = True
                colvarFk_Utilizador.IsPrimaryKey = False
                colvarFk_Utilizador.IsForeignKey = False
                colvarFk_Utilizador.IsReadOnly = False

                tblSchema.Columns.Add(colvarFk_Utilizador)

                ' First of the nullable Boolean flag columns, at index 3. Every later flag column
                ' follows the same shape, and its getter maps a stored null to False.
                Dim colvarPodeApagarFaltaComVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarPodeApagarFaltaComVencimento.ColumnName = "PodeApagarFaltaComVencimento"
                colvarPodeApagarFaltaComVencimento.DataType = DbType.Boolean
                colvarPodeApagarFaltaComVencimento.MaxLength = 0
                colvarPodeApagarFaltaComVencimento.AutoIncrement = False
                colvarPodeApagarFaltaComVencimento.IsNullable = True
                colvarPodeApagarFaltaComVencimento.IsPrimaryKey = False
                colvarPodeApagarFaltaComVencimento.IsForeignKey = False
                colvarPodeApagarFaltaComVencimento.IsReadOnly = False

                tblSchema.Columns.Add(colvarPodeApagarFaltaComVencimento)

                ' Start of the audit block. CreatedOn, ModifiedOn and DeletedOn are nullable
                ' DateTime columns, and each is followed by a By column of type AnsiString, at
                ' indexes 4 to 9.
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False

                tblSchema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                ' DbType.AnsiString describes non-Unicode text, so CreatedBy and the other By
                ' columns are declared as single-byte strings with a size of 250.
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False

                tblSchema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False

                tblSchema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False

                tblSchema.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False

                tblSchema.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False

                tblSchema.Columns.Add(colvarDeletedBy)

                ' The flag columns from PodeValidarPedidoFaltas through
                ' PodeVerFaltasProgramaExterno come after the audit block. Their positional
                ' indexes therefore run from 10 to 19 instead of following on from the first flag
                ' at index 3.
                Dim colvarPodeValidarPedidoFaltas As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarPodeValidarPedidoFaltas.ColumnName = "PodeValidarPedidoFaltas"
                colvarPodeValidarPedidoFaltas.DataType = DbType.Boolean
                colvarPodeValidarPedidoFaltas.MaxLength = 0
                colvarPodeValidarPedidoFaltas.AutoIncrement = False
                colvarPodeValidarPedidoFaltas.IsNullable = True
                colvarPodeValidarPedidoFaltas.IsPrimaryKey = False
                colvarPodeValidarPedidoFaltas.IsForeignKey = False
                colvarPodeValidarPedidoFaltas.IsReadOnly = False

                tblSchema.Columns.Add(colvarPodeValidarPedidoFaltas)

                Dim colvarPodeValidarPedidoFerias As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarPodeValidarPedidoFerias.ColumnName = "PodeValidarPedidoFerias"
                colvarPodeValidarPedidoFerias.DataType = DbType.Boolean
                colvarPodeValidarPedidoFerias.MaxLength = 0
                colvarPodeValidarPedidoFerias.AutoIncrement = False
                colvarPodeValidarPedidoFerias.IsNullable = True
                colvarPodeValidarPedidoFerias.IsPrimaryKey = False
                colvarPodeValidarPedidoFerias.IsForeignKey = False
                colvarPodeValidarPedidoFerias.IsReadOnly = False

                tblSchema.Columns.Add(colvarPodeValidarPedidoFerias)

                Dim colvarPodeValidarJustifFaltas As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarPodeValidarJustifFaltas.ColumnName = "PodeValidarJustifFaltas"
                colvarPodeValidarJustifFaltas.DataType = DbType.Boolean
                colvarPodeValidarJustifFaltas.MaxLength = 0
                colvarPodeValidarJustifFaltas.AutoIncrement = False
                colvarPodeValidarJustifFaltas.IsNullable = True
                colvarPodeValidarJustifFaltas.IsPrimaryKey = False
                colvarPodeValidarJustifFaltas.IsForeignKey = False
                colvarPodeValidarJustifFaltas.IsReadOnly = False

                tblSchema.Columns.Add(colvarPodeValidarJustifFaltas)

                Dim colvarPodeValidarPedidoAtualizDados As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarPodeValidarPedidoAtualizDados.ColumnName = "PodeValidarPedidoAtualizDados"
                colvarPodeValidarPedidoAtualizDados.DataType = DbType.Boolean
                colvarPodeValidarPedidoAtualizDados.MaxLength = 0
                colvarPodeValidarPedidoAtualizDados.AutoIncrement = False
                colvarPodeValidarPedidoAtualizDados.IsNullable = True
                colvarPodeValidarPedidoAtualizDados.IsPrimaryKey = False
                colvarPodeValidarPedidoAtualizDados.IsForeignKey = False
                colvarPodeValidarPedidoAtualizDados.IsReadOnly = False

                tblSchema.Columns.Add(colvarPodeValidarPedidoAtualizDados)

                Dim colvarPodeValidarPedidoTransfProc As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarPodeValidarPedidoTransfProc.ColumnName = "PodeValidarPedidoTransfProc"
                colvarPodeValidarPedidoTransfProc.DataType = DbType.Boolean
                colvarPodeValidarPedidoTransfProc.MaxLength = 0
                colvarPodeValidarPedidoTransfProc.AutoIncrement = False
                colvarPodeValidarPedidoTransfProc.IsNullable = True
                colvarPodeValidarPedidoTransfProc.IsPrimaryKey = False
                colvarPodeValidarPedidoTransfProc.IsForeignKey = False
                colvarPodeValidarPedidoTransfProc.IsReadOnly = False

                tblSchema.Columns.Add(colvarPodeValidarPedidoTransfProc)

                ' PodeAutorizarFaltas is added fifteenth, giving index 15, and
                ' PodeAutorizarFaltasColumn reads it at that position.
                Dim colvarPodeAutorizarFaltas As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarPodeAutorizarFaltas.ColumnName = "PodeAutorizarFaltas"
                colvarPodeAutorizarFaltas.DataType = DbType.Boolean
                colvarPodeAutorizarFaltas.MaxLength = 0
                colvarPodeAutorizarFaltas.AutoIncrement = False
                colvarPodeAutorizarFaltas.IsNullable = True
                colvarPodeAutorizarFaltas.IsPrimaryKey = False
                colvarPodeAutorizarFaltas.IsForeignKey = False
                colvarPodeAutorizarFaltas.IsReadOnly = False

                tblSchema.Columns.Add(colvarPodeAutorizarFaltas)

                Dim colvarPodeDespacharFaltas As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarPodeDespacharFaltas.ColumnName = "PodeDespacharFaltas"
                colvarPodeDespacharFaltas.DataType = DbType.Boolean
                colvarPodeDespacharFaltas.MaxLength = 0
                colvarPodeDespacharFaltas.AutoIncrement = False
                colvarPodeDespacharFaltas.IsNullable = True
                colvarPodeDespacharFaltas.IsPrimaryKey = False
                colvarPodeDespacharFaltas.IsForeignKey = False
                colvarPodeDespacharFaltas.IsReadOnly = False

                tblSchema.Columns.Add(colvarPodeDespacharFaltas)

                Dim colvarVeListaCompletaFuncionarios As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarVeListaCompletaFuncionarios.ColumnName = "VeListaCompletaFuncionarios"
                colvarVeListaCompletaFuncionarios.DataType = DbType.Boolean
                colvarVeListaCompletaFuncionarios.MaxLength = 0
                colvarVeListaCompletaFuncionarios.AutoIncrement = False
                colvarVeListaCompletaFuncionarios.IsNullable = True
                colvarVeListaCompletaFuncionarios.IsPrimaryKey = False
                colvarVeListaCompletaFuncionarios.IsForeignKey = False
                colvarVeListaCompletaFuncionarios.IsReadOnly = False

                tblSchema.Columns.Add(colvarVeListaCompletaFuncionarios)

                Dim colvarPodeVerAvaliacaoDesempenho As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarPodeVerAvaliacaoDesempenho.ColumnName = "PodeVerAvaliacaoDesempenho"
                colvarPodeVerAvaliacaoDesempenho.DataType = DbType.Boolean
                colvarPodeVerAvaliacaoDesempenho.MaxLength = 0
                colvarPodeVerAvaliacaoDesempenho.AutoIncrement = False
                colvarPodeVerAvaliacaoDesempenho.IsNullable = True
                colvarPodeVerAvaliacaoDesempenho.IsPrimaryKey = False
                colvarPodeVerAvaliacaoDesempenho.IsForeignKey = False
                colvarPodeVerAvaliacaoDesempenho.IsReadOnly = False

                tblSchema.Columns.Add(colvarPodeVerAvaliacaoDesempenho)

                Dim colvarPodeVerFaltasProgramaExterno As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarPodeVerFaltasProgramaExterno.ColumnName = "PodeVerFaltasProgramaExterno"
                colvarPodeVerFaltasProgramaExterno.DataType = DbType.Boolean
                colvarPodeVerFaltasProgramaExterno.MaxLength = 0
                colvarPodeVerFaltasProgramaExterno.AutoIncrement = False
                colvarPodeVerFaltasProgramaExterno.IsNullable = True
                colvarPodeVerFaltasProgramaExterno.IsPrimaryKey = False
                colvarPodeVerFaltasProgramaExterno.IsForeignKey = False
                colvarPodeVerFaltasProgramaExterno.IsReadOnly = False

                ' The last column added, at index 19. A new column appended after it would take
                ' index 20 and would need a matching typed column property and Columns entry.
                tblSchema.Columns.Add(colvarPodeVerFaltasProgramaExterno)

                ' Assigning BaseSchema is what makes the Schema property stop calling SetSQLProps.
                ' Registering the schema under the table name lets provider-level queries resolve
                ' this table by name. Both steps come after all twenty columns are added, so
                ' neither one sees a partial column list.
                BaseSchema = tblSchema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("PermissoesExtraUtilizador", tblSchema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a new Query bound to this table. Reading Schema here builds the schema if no
        ''' instance has been created yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"
        ''' <summary>
        ''' XmlAttribute serializes each value property as an attribute named after its column,
        ''' while the HasValue companions are marked XmlIgnore. An XML copy of a record therefore
        ''' carries the substituted 0, False or fixed date for null columns and loses the difference
        ''' from a real value.
        ''' </summary>
        <XmlAttribute("Pk_PermissoesExtraUtilizador")> _
        Public Property Pk_PermissoesExtraUtilizador() As Integer
            Get
                ' Read as a plain Integer with no null handling, because the key is the one column
                ' declared not nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_PermissoesExtraUtilizador)
            End Get
            Set(ByVal value As Integer)
                ' Writing the key is how Update targets an existing row; Insert never calls this
                ' setter.
                SetColumnValue(Columns.Pk_PermissoesExtraUtilizador, value)
            End Set
        End Property

        <XmlAttribute("Fk_Pessoal")> _
        Public Property Fk_Pessoal() As Integer
            Get
                ' A null is read as Nullable(Of Integer) and collapsed to 0, so a stored 0 and a
                ' missing value look the same here. For example, a row with NULL in Fk_Pessoal
                ' gives Fk_Pessoal = 0 and Fk_PessoalHasValue = False.
                Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
                If Not columnValue.HasValue Then
                    Return 0
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' The setter takes a non-nullable Integer, so it cannot write NULL. Clearing the
                ' column has to go through Fk_PessoalHasValue = False.
                SetColumnValue(Columns.Fk_Pessoal, value)
            End Set
        End Property
        ''' <summary>
        ''' Companion flag excluded from XML. Reading it tells whether the column currently holds
        ''' NULL. Writing it switches the column between NULL and non-NULL without disturbing an
        ''' existing value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_PessoalHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                ' The setter's cases: False writes Nothing whatever the current value. True on a
                ' null column writes 0. True on a column that already holds, say, 42 leaves 42 in
                ' place, because neither branch matches.
                Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
                If Not value Then
                    SetColumnValue(Columns.Fk_Pessoal, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.Fk_Pessoal, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Uses the same null-to-0 mapping as Fk_Pessoal, read through the FK_Utilizador column
        ''' name.
        ''' </summary>
        <XmlAttribute("Fk_Utilizador")> _
        Public Property Fk_Utilizador() As Integer
            Get
                Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Utilizador)
                If Not columnValue.HasValue Then
                    Return 0
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Utilizador, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_UtilizadorHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Utilizador) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Setting HasValue to True on a null FK_Utilizador stores 0. The getter reports
                ' that 0 exactly as it reported the NULL, so the change shows only in
                ' Fk_UtilizadorHasValue, which now returns True.
                Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Utilizador)
                If Not value Then
                    SetColumnValue(Columns.Fk_Utilizador, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.Fk_Utilizador, 0)
                End If
            End Set
        End Property

        <XmlAttribute("PodeApagarFaltaComVencimento")> _
        Public Property PodeApagarFaltaComVencimento() As Boolean
            Get
                ' A null flag reads as False, so any caller testing this property treats an unset
                ' flag the same as an explicit False.
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeApagarFaltaComVencimento)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.PodeApagarFaltaComVencimento, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting True on a null flag stores False. The getter's answer stays the same, but the
        ''' column becomes non-null for the next Save.
        ''' </summary>
        <XmlIgnore()> _
        Public Property PodeApagarFaltaComVencimentoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeApagarFaltaComVencimento) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeApagarFaltaComVencimento)
                If Not value Then
                    SetColumnValue(Columns.PodeApagarFaltaComVencimento, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.PodeApagarFaltaComVencimento, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null CreatedOn is reported as a fixed DateTime built in the getter, not
        ''' DateTime.MinValue, so a comparison against MinValue will not detect a missing value. Use
        ''' CreatedOnHasValue to check instead.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' resultValue is assigned on both branches below, so the getter never returns the
                ' uninitialised default of DateTime.
                Dim resultValue As DateTime
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If columnValue Is Nothing Then
                    resultValue = New DateTime(1900, 1, 1)
                Else
                    resultValue = columnValue.Value
                End If
                Return resultValue
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    ' Setting HasValue to True on a null CreatedOn stores the same fixed DateTime
                    ' the getter substitutes. The getter's result is unchanged, but the row will
                    ' now hold a real date.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns get no substitution and no HasValue companion. A NULL CreatedBy comes
        ''' back as whatever GetColumnValue(Of String) yields.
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

        ''' <summary>
        ''' ModifiedOn follows the CreatedOn pattern exactly, using the same fixed DateTime for null
        ''' reads and for HasValue = True on a null column.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim resultValue As DateTime
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If columnValue Is Nothing Then
                    resultValue = New DateTime(1900, 1, 1)
                Else
                    resultValue = columnValue.Value
                End If
                Return resultValue
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And columnValue Is Nothing Then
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

        ''' <summary>
        ''' A row whose DeletedOn is NULL reports the fixed DateTime here. Code that treats any
        ''' DeletedOn value as meaningful should test DeletedOnHasValue first.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim resultValue As DateTime
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If columnValue Is Nothing Then
                    resultValue = New DateTime(1900, 1, 1)
                Else
                    resultValue = columnValue.Value
                End If
                Return resultValue
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' The 250-character limit on DeletedBy is declared in the schema; this setter does not
        ''' check the length.
        ''' </summary>
        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' From here to the end of the region, each flag repeats the Boolean pattern. Null reads as
        ''' False, the setter writes a non-null Boolean, and the HasValue companion is the only way
        ''' to store NULL.
        ''' </summary>
        <XmlAttribute("PodeValidarPedidoFaltas")> _
        Public Property PodeValidarPedidoFaltas() As Boolean
            Get
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeValidarPedidoFaltas)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.PodeValidarPedidoFaltas, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property PodeValidarPedidoFaltasHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeValidarPedidoFaltas) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                ' For this flag, a NULL column with HasValue set to True becomes False. The same
                ' call on a column holding True keeps True.
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeValidarPedidoFaltas)
                If Not value Then
                    SetColumnValue(Columns.PodeValidarPedidoFaltas, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.PodeValidarPedidoFaltas, False)
                End If
            End Set
        End Property

        <XmlAttribute("PodeValidarPedidoFerias")> _
        Public Property PodeValidarPedidoFerias() As Boolean
            Get
                ' PodeValidarPedidoFerias sits at schema index 11. PodeValidarPedidoFeriasColumn
                ' reaches the column by that position, while this getter reaches it by name
                ' through Columns.
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeValidarPedidoFerias)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.PodeValidarPedidoFerias, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property PodeValidarPedidoFeriasHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeValidarPedidoFerias) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeValidarPedidoFerias)
                If Not value Then
                    SetColumnValue(Columns.PodeValidarPedidoFerias, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.PodeValidarPedidoFerias, False)
                End If
            End Set
        End Property

        <XmlAttribute("PodeValidarJustifFaltas")> _
        Public Property PodeValidarJustifFaltas() As Boolean
            Get
                ' Reads the value through the name in Columns, so the schema column added twelfth
                ' (index 12) must carry the same name for this lookup to find it.
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeValidarJustifFaltas)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.PodeValidarJustifFaltas, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property PodeValidarJustifFaltasHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeValidarJustifFaltas) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeValidarJustifFaltas)
                If Not value Then
                    SetColumnValue(Columns.PodeValidarJustifFaltas, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.PodeValidarJustifFaltas, False)
                End If
            End Set
        End Property

        <XmlAttribute("PodeValidarPedidoAtualizDados")> _
        Public Property PodeValidarPedidoAtualizDados() As Boolean
            Get
                ' Index 13 in the schema; a stored NULL and a stored False both read as False
                ' here.
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeValidarPedidoAtualizDados)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.PodeValidarPedidoAtualizDados, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property PodeValidarPedidoAtualizDadosHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeValidarPedidoAtualizDados) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeValidarPedidoAtualizDados)
                If Not value Then
                    SetColumnValue(Columns.PodeValidarPedidoAtualizDados, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.PodeValidarPedidoAtualizDados, False)
                End If
            End Set
        End Property

        <XmlAttribute("PodeValidarPedidoTransfProc")> _
        Public Property PodeValidarPedidoTransfProc() As Boolean
            Get
                ' Reads PodeValidarPedidoTransfProc by name. The typed column property for index
                ' 14 refers to the same column by position, so the two stay aligned only while the
                ' Add order in GetTableSchema is unchanged.
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeValidarPedidoTransfProc)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.PodeValidarPedidoTransfProc, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property PodeValidarPedidoTransfProcHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeValidarPedidoTransfProc) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeValidarPedidoTransfProc)
                If Not value Then
                    SetColumnValue(Columns.PodeValidarPedidoTransfProc, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.PodeValidarPedidoTransfProc, False)
                End If
            End Set
        End Property

        <XmlAttribute("PodeAutorizarFaltas")> _
        Public Property PodeAutorizarFaltas() As Boolean
            Get
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeAutorizarFaltas)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.PodeAutorizarFaltas, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property PodeAutorizarFaltasHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeAutorizarFaltas) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Setting PodeAutorizarFaltasHasValue to False and then saving sends NULL for this
                ' column. Setting PodeAutorizarFaltas itself to False sends False instead.
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeAutorizarFaltas)
                If Not value Then
                    SetColumnValue(Columns.PodeAutorizarFaltas, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.PodeAutorizarFaltas, False)
                End If
            End Set
        End Property

        <XmlAttribute("PodeDespacharFaltas")> _
        Public Property PodeDespacharFaltas() As Boolean
            Get
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeDespacharFaltas)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.PodeDespacharFaltas, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property PodeDespacharFaltasHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeDespacharFaltas) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeDespacharFaltas)
                If Not value Then
                    SetColumnValue(Columns.PodeDespacharFaltas, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.PodeDespacharFaltas, False)
                End If
            End Set
        End Property

        <XmlAttribute("VeListaCompletaFuncionarios")> _
        Public Property VeListaCompletaFuncionarios() As Boolean
            Get
                ' VeListaCompletaFuncionarios uses the same null-as-False mapping as the Pode
                ' flags, even though its name does not share their prefix.
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.VeListaCompletaFuncionarios)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.VeListaCompletaFuncionarios, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property VeListaCompletaFuncionariosHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.VeListaCompletaFuncionarios) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.VeListaCompletaFuncionarios)
                If Not value Then
                    SetColumnValue(Columns.VeListaCompletaFuncionarios, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.VeListaCompletaFuncionarios, False)
                End If
            End Set
        End Property

        <XmlAttribute("PodeVerAvaliacaoDesempenho")> _
        Public Property PodeVerAvaliacaoDesempenho() As Boolean
            Get
                ' Index 18 in the schema. Insert and Update both pass this flag as a non-nullable
                ' Boolean, so a row they write never stores NULL here.
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeVerAvaliacaoDesempenho)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.PodeVerAvaliacaoDesempenho, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property PodeVerAvaliacaoDesempenhoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeVerAvaliacaoDesempenho) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeVerAvaliacaoDesempenho)
                If Not value Then
                    SetColumnValue(Columns.PodeVerAvaliacaoDesempenho, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.PodeVerAvaliacaoDesempenho, False)
                End If
            End Set
        End Property

        <XmlAttribute("PodeVerFaltasProgramaExterno")> _
        Public Property PodeVerFaltasProgramaExterno() As Boolean
            Get
                ' The last flag property. Adding another flag column means adding, together, the
                ' schema column, its Columns entry, its typed column property and a property pair
                ' like this one.
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeVerFaltasProgramaExterno)
                If Not columnValue.HasValue Then
                    Return False
                Else
                    Return columnValue.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.PodeVerFaltasProgramaExterno, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property PodeVerFaltasProgramaExternoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeVerFaltasProgramaExterno) IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeVerFaltasProgramaExterno)
                If Not value Then
                    SetColumnValue(Columns.PodeVerFaltasProgramaExterno, Nothing)
                ElseIf value And columnValue Is Nothing Then
                    SetColumnValue(Columns.PodeVerFaltasProgramaExterno, False)
                End If
            End Set
        End Property
#End Region

#Region "Inserts"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Query Builder
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Pessoal As Integer, varFk_Utilizador As Integer, varPodeApagarFaltaComVencimento As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String, varPodeValidarPedidoFaltas As Boolean, varPodeValidarPedidoFerias As Boolean, varPodeValidarJustifFaltas As Boolean, varPodeValidarPedidoAtualizDados As Boolean, varPodeValidarPedidoTransfProc As Boolean, varPodeAutorizarFaltas As Boolean, varPodeDespacharFaltas As Boolean, varVeListaCompletaFuncionarios As Boolean, varPodeVerAvaliacaoDesempenho As Boolean, varPodeVerFaltasProgramaExterno As Boolean)
            ' Built through the parameterless constructor, so the item already has its schema,
            ' defaults and new-row state before the arguments are copied in. The key is never
            ' assigned and is left to auto-increment.
            Dim item As New PermissoesExtraUtilizador()

            ' Integer and Boolean arguments are non-nullable, so each foreign key and flag column
            ' receives a concrete value. Passing 0 stores 0, not NULL.
            item.Fk_Pessoal = varFk_Pessoal

            item.Fk_Utilizador = varFk_Utilizador

            item.PodeApagarFaltaComVencimento = varPodeApagarFaltaComVencimento

            ' Every date argument is written as given. Because the parameters are non-nullable
            ' DateTime, Insert cannot leave CreatedOn, ModifiedOn or DeletedOn NULL, so a caller
            ' must pass some DateTime even for DeletedOn.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            item.PodeValidarPedidoFaltas = varPodeValidarPedidoFaltas

            item.PodeValidarPedidoFerias = varPodeValidarPedidoFerias

            item.PodeValidarJustifFaltas = varPodeValidarJustifFaltas

            item.PodeValidarPedidoAtualizDados = varPodeValidarPedidoAtualizDados

            item.PodeValidarPedidoTransfProc = varPodeValidarPedidoTransfProc

            item.PodeAutorizarFaltas = varPodeAutorizarFaltas

            item.PodeDespacharFaltas = varPodeDespacharFaltas

            item.VeListaCompletaFuncionarios = varVeListaCompletaFuncionarios

            item.PodeVerAvaliacaoDesempenho = varPodeVerAvaliacaoDesempenho

            item.PodeVerFaltasProgramaExterno = varPodeVerFaltasProgramaExterno

            ' Save receives the web request's user name when a request context exists and the
            ' current thread principal's name otherwise, so the same method serves both web and
            ' non-web callers.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)

            End If
        End Sub

#End Region

#Region "Updates"
        ''' <summary>
        ''' Updates a record, can be used with the Object Query Builder
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_PermissoesExtraUtilizador As Integer, varFk_Pessoal As Integer, varFk_Utilizador As Integer, varPodeApagarFaltaComVencimento As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String, varPodeValidarPedidoFaltas As Boolean, varPodeValidarPedidoFerias As Boolean, varPodeValidarJustifFaltas As Boolean, varPodeValidarPedidoAtualizDados As Boolean, varPodeValidarPedidoTransfProc As Boolean, varPodeAutorizarFaltas As Boolean, varPodeDespacharFaltas As Boolean, varVeListaCompletaFuncionarios As Boolean, varPodeVerAvaliacaoDesempenho As Boolean, varPodeVerFaltasProgramaExterno As Boolean)
            ' Update writes a whole row without loading it first. A new instance receives the key
            ' and every column value from the arguments, so every column, including CreatedOn and
            ' CreatedBy, is overwritten with the passed value instead of keeping its stored one.
            Dim item As New PermissoesExtraUtilizador()

            ' The key is the only argument that selects the row; every other argument becomes a
            ' new column value.
            item.Pk_PermissoesExtraUtilizador = varPk_PermissoesExtraUtilizador

            item.Fk_Pessoal = varFk_Pessoal

            item.Fk_Utilizador = varFk_Utilizador

            item.PodeApagarFaltaComVencimento = varPodeApagarFaltaComVencimento

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            item.PodeValidarPedidoFaltas = varPodeValidarPedidoFaltas

            item.PodeValidarPedidoFerias = varPodeValidarPedidoFerias

            item.PodeValidarJustifFaltas = varPodeValidarJustifFaltas

            item.PodeValidarPedidoAtualizDados = varPodeValidarPedidoAtualizDados

            item.PodeValidarPedidoTransfProc = varPodeValidarPedidoTransfProc

            item.PodeAutorizarFaltas = varPodeAutorizarFaltas

            item.PodeDespacharFaltas = varPodeDespacharFaltas

            item.VeListaCompletaFuncionarios = varVeListaCompletaFuncionarios

            item.PodeVerAvaliacaoDesempenho = varPodeVerAvaliacaoDesempenho

            item.PodeVerFaltasProgramaExterno = varPodeVerFaltasProgramaExterno

            ' The constructor called MarkNew, so IsNew has to be cleared here. Without this line,
            ' Save would treat the item as new and attempt an insert instead of updating the row
            ' with this key.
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
        ''' Typed column accessors return schema columns by position, not by name, so each index
        ''' must match the order of the Columns.Add calls in GetTableSchema. For example, index 0 is
        ''' the primary key because it is added first.
        ''' </summary>
        Public Shared ReadOnly Property Pk_PermissoesExtraUtilizadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_UtilizadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property PodeApagarFaltaComVencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        ''' <summary>
        ''' Index 4 is CreatedOn because the audit columns are added straight after
        ''' PodeApagarFaltaComVencimento, which sits at index 3.
        ''' </summary>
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

        ''' <summary>
        ''' Index 10 resumes the flag columns after DeletedBy at index 9.
        ''' </summary>
        Public Shared ReadOnly Property PodeValidarPedidoFaltasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property PodeValidarPedidoFeriasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property PodeValidarJustifFaltasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property PodeValidarPedidoAtualizDadosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property PodeValidarPedidoTransfProcColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        ''' <summary>
        ''' Index 15 matches PodeAutorizarFaltas, the sixteenth column added, with the three-column
        ''' offset caused by the audit block still in effect.
        ''' </summary>
        Public Shared ReadOnly Property PodeAutorizarFaltasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property PodeDespacharFaltasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property VeListaCompletaFuncionariosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property PodeVerAvaliacaoDesempenhoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property PodeVerFaltasProgramaExternoColumn() As TableSchema.TableColumn
            Get
                ' Index 19 is the twentieth and last column added, so Schema.Columns has no entry
                ' beyond this one.
                Return Schema.Columns(19)
            End Get
        End Property
#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Column-name strings used by every typed property, which callers can also pass to
        ''' LoadByParam and queries. Each string must match the ColumnName given in GetTableSchema,
        ''' including casing such as PK_ and FK_.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' Visual Basic requires a Structure to declare at least one instance member, and x is
            ''' that member; every other member is shared.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' The field is named Pk_ while the stored name is PK_. The string, not the member
            ''' name, is what reaches GetColumnValue and SetColumnValue.
            ''' </summary>
            Public Shared Pk_PermissoesExtraUtilizador As String = "PK_PermissoesExtraUtilizador"
            Public Shared Fk_Pessoal As String = "Fk_Pessoal"
            ''' <summary>
            ''' Same rule as the key: the member is spelled Fk_Utilizador, but the value passed on
            ''' is FK_Utilizador, matching the schema.
            ''' </summary>
            Public Shared Fk_Utilizador As String = "FK_Utilizador"
            Public Shared PodeApagarFaltaComVencimento As String = "PodeApagarFaltaComVencimento"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
            Public Shared PodeValidarPedidoFaltas As String = "PodeValidarPedidoFaltas"
            Public Shared PodeValidarPedidoFerias As String = "PodeValidarPedidoFerias"
            Public Shared PodeValidarJustifFaltas As String = "PodeValidarJustifFaltas"
            Public Shared PodeValidarPedidoAtualizDados As String = "PodeValidarPedidoAtualizDados"
            Public Shared PodeValidarPedidoTransfProc As String = "PodeValidarPedidoTransfProc"
            Public Shared PodeAutorizarFaltas As String = "PodeAutorizarFaltas"
            Public Shared PodeDespacharFaltas As String = "PodeDespacharFaltas"
            Public Shared VeListaCompletaFuncionarios As String = "VeListaCompletaFuncionarios"
            Public Shared PodeVerAvaliacaoDesempenho As String = "PodeVerAvaliacaoDesempenho"
            Public Shared PodeVerFaltasProgramaExterno As String = "PodeVerFaltasProgramaExterno"
        End Structure

#End Region

    End Class
End Namespace
