' Maps one row of the M_EncargoProduto table onto an object through the SubSonic ActiveRecord base
' class, reading and writing each column by name through GetColumnValue and SetColumnValue. The
' table schema is built once by GetTableSchema, stored in BaseSchema and registered with the
' "SubSonicProviderGallerex" provider, and every constructor triggers that build before doing
' anything else. Each nullable column gets a typed property that turns NULL into a fallback value,
' plus a HasValue companion that reads or sets the NULL state. The shared Insert and Update
' helpers fill a fresh instance from plain arguments and save it under the current user's name.
' The index-based column accessors depend on the order in which the schema adds its columns.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Web
Imports System.Xml.Serialization
Namespace LorroTix.DALSASE
''' <summary>
''' ActiveRecord class that wraps the M_EncargoProduto table.
''' </summary>
<Serializable()> _
Public Class EncargoProduto
    Inherits ActiveRecord(Of EncargoProduto)

#Region " .ctors and Default Settings "

    ''' <summary>
    ''' Builds a blank record for insertion: the schema must exist before SetDefaults touches
    ''' columns, and MarkNew flags the instance so a later Save inserts rather than updates.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Passing True applies ForceDefaults instead of SetDefaults; passing False applies no defaults
    ''' at all, so the record starts with no default values before MarkNew flags it as new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Thin wrapper so each constructor applies defaults the same way; it only forwards to the base
    ''' class SetDefaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key; unlike the parameterless constructors this one never
    ''' calls MarkNew, so whether the result counts as new is left to LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column match through LoadByParam; the Columns structure holds the
    ''' column name strings that are valid here.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ' incluir schema "dbo" na criação de tabelas
    Protected Shared Sub SetSQLProps()
        ' Does all of its work through GetTableSchema, which returns at once after the schema has
        ' been built, so calling this from every constructor is cheap.
        GetTableSchema()
    End Sub

#End Region

#Region " Schema and Query Accessor  "

    ''' <summary>
    ''' Lazily exposes the shared table definition, building it on first access so static callers
    ''' such as CreateQuery and the column accessors work even before any instance exists.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema is only Nothing before the first build; after that the cached table is
            ' returned unchanged.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ' incluir schema "dbo" na criação de tabelas
    Private Shared Sub GetTableSchema()
        ' Guards the build so the column collection is created and registered with the provider
        ' only once; later calls skip the whole block.
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As New TableSchema.Table("M_EncargoProduto", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            schema.Columns = New TableSchema.TableColumnCollection
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPk_EncargoProduto As New TableSchema.TableColumn(schema)
            colvarPk_EncargoProduto.ColumnName = "PK_EncargoProduto"
            colvarPk_EncargoProduto.DataType = DbType.Int32
            colvarPk_EncargoProduto.MaxLength = 0
            colvarPk_EncargoProduto.AutoIncrement = True
            colvarPk_EncargoProduto.IsNullable = False
            colvarPk_EncargoProduto.IsPrimaryKey = True
            colvarPk_EncargoProduto.IsForeignKey = False
            colvarPk_EncargoProduto.IsReadOnly = False

            ' Columns are added in a fixed order; Pk_EncargoProdutoColumn through
            ' Fk_IvaInicialColumn read them back by position 0 to 14, so inserting or reordering
            ' an Add here shifts every later accessor.
            schema.Columns.Add(colvarPk_EncargoProduto)

            ' Although the name starts with FK_, IsForeignKey is False for this and every other
            ' FK_ column, so the schema records no relation; the value is a plain nullable Int32.
            Dim colvarFk_Encargo As New TableSchema.TableColumn(schema)
            colvarFk_Encargo.ColumnName = "FK_Encargo"
            colvarFk_Encargo.DataType = DbType.Int32
            colvarFk_Encargo.MaxLength = 0
            colvarFk_Encargo.AutoIncrement = False
            colvarFk_Encargo.IsNullable = True
            colvarFk_Encargo.IsPrimaryKey = False
            colvarFk_Encargo.IsForeignKey = False
            colvarFk_Encargo.IsReadOnly = False

            schema.Columns.Add(colvarFk_Encargo)

            Dim colvarFk_Produto As New TableSchema.TableColumn(schema)
            colvarFk_Produto.ColumnName = "FK_Produto"
            colvarFk_Produto.DataType = DbType.Int32
            colvarFk_Produto.MaxLength = 0
            colvarFk_Produto.AutoIncrement = False
            colvarFk_Produto.IsNullable = True
            colvarFk_Produto.IsPrimaryKey = False
            colvarFk_Produto.IsForeignKey = False
            colvarFk_Produto.IsReadOnly = False

            schema.Columns.Add(colvarFk_Produto)

            Dim colvarFk_RelacaoNecessidadesProduto As New TableSchema.TableColumn(schema)
            colvarFk_RelacaoNecessidadesProduto.ColumnName = "FK_RelacaoNecessidadesProduto"
            colvarFk_RelacaoNecessidadesProduto.DataType = DbType.Int32
            colvarFk_RelacaoNecessidadesProduto.MaxLength = 0
            colvarFk_RelacaoNecessidadesProduto.AutoIncrement = False
            colvarFk_RelacaoNecessidadesProduto.IsNullable = True
            colvarFk_RelacaoNecessidadesProduto.IsPrimaryKey = False
            colvarFk_RelacaoNecessidadesProduto.IsForeignKey = False
            colvarFk_RelacaoNecessidadesProduto.IsReadOnly = False

            schema.Columns.Add(colvarFk_RelacaoNecessidadesProduto)

            ' Quantities and prices are stored as Double, so the matching properties return 0.0
            ' when the column is NULL.
            Dim colvarQuantidadeRequisitada As New TableSchema.TableColumn(schema)
            colvarQuantidadeRequisitada.ColumnName = "QuantidadeRequisitada"
            colvarQuantidadeRequisitada.DataType = DbType.Double
            colvarQuantidadeRequisitada.MaxLength = 0
            colvarQuantidadeRequisitada.AutoIncrement = False
            colvarQuantidadeRequisitada.IsNullable = True
            colvarQuantidadeRequisitada.IsPrimaryKey = False
            colvarQuantidadeRequisitada.IsForeignKey = False
            colvarQuantidadeRequisitada.IsReadOnly = False

            schema.Columns.Add(colvarQuantidadeRequisitada)

            Dim colvarPrecoSemIva As New TableSchema.TableColumn(schema)
            colvarPrecoSemIva.ColumnName = "PrecoSemIva"
            colvarPrecoSemIva.DataType = DbType.Double
            colvarPrecoSemIva.MaxLength = 0
            colvarPrecoSemIva.AutoIncrement = False
            colvarPrecoSemIva.IsNullable = True
            colvarPrecoSemIva.IsPrimaryKey = False
            colvarPrecoSemIva.IsForeignKey = False
            colvarPrecoSemIva.IsReadOnly = False

            schema.Columns.Add(colvarPrecoSemIva)

            Dim colvarFk_Iva As New TableSchema.TableColumn(schema)
            colvarFk_Iva.ColumnName = "FK_Iva"
            colvarFk_Iva.DataType = DbType.Int32
            colvarFk_Iva.MaxLength = 0
            colvarFk_Iva.AutoIncrement = False
            colvarFk_Iva.IsNullable = True
            colvarFk_Iva.IsPrimaryKey = False
            colvarFk_Iva.IsForeignKey = False
            colvarFk_Iva.IsReadOnly = False

            schema.Columns.Add(colvarFk_Iva)

            ' Nullable Boolean column; its property returns False for NULL, so HasValue is the
            ' only way to tell NULL from an explicit False.
            Dim colvarNotaCredito As New TableSchema.TableColumn(schema)
            colvarNotaCredito.ColumnName = "NotaCredito"
            colvarNotaCredito.DataType = DbType.Boolean
            colvarNotaCredito.MaxLength = 0
            colvarNotaCredito.AutoIncrement = False
            colvarNotaCredito.IsNullable = True
            colvarNotaCredito.IsPrimaryKey = False
            colvarNotaCredito.IsForeignKey = False
            colvarNotaCredito.IsReadOnly = False

            schema.Columns.Add(colvarNotaCredito)

            ' Nullable DateTime audit column; the property substitutes 1 January 1900 when it is
            ' NULL.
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
            ' The two *By columns are non-Unicode strings limited to 50 characters, so longer user
            ' names will not fit the declared width.
            colvarCreatedBy.DataType = DbType.AnsiString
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

            ' The three Inicial columns are the last ones added, at positions 12, 13 and 14,
            ' mirroring QuantidadeRequisitada, PrecoSemIva and FK_Iva.
            Dim colvarQuantidadeRequisitadaInicial As New TableSchema.TableColumn(schema)
            colvarQuantidadeRequisitadaInicial.ColumnName = "QuantidadeRequisitadaInicial"
            colvarQuantidadeRequisitadaInicial.DataType = DbType.Double
            colvarQuantidadeRequisitadaInicial.MaxLength = 0
            colvarQuantidadeRequisitadaInicial.AutoIncrement = False
            colvarQuantidadeRequisitadaInicial.IsNullable = True
            colvarQuantidadeRequisitadaInicial.IsPrimaryKey = False
            colvarQuantidadeRequisitadaInicial.IsForeignKey = False
            colvarQuantidadeRequisitadaInicial.IsReadOnly = False

            schema.Columns.Add(colvarQuantidadeRequisitadaInicial)

            Dim colvarPrecoSemIvaInicial As New TableSchema.TableColumn(schema)
            colvarPrecoSemIvaInicial.ColumnName = "PrecoSemIvaInicial"
            colvarPrecoSemIvaInicial.DataType = DbType.Double
            colvarPrecoSemIvaInicial.MaxLength = 0
            colvarPrecoSemIvaInicial.AutoIncrement = False
            colvarPrecoSemIvaInicial.IsNullable = True
            colvarPrecoSemIvaInicial.IsPrimaryKey = False
            colvarPrecoSemIvaInicial.IsForeignKey = False
            colvarPrecoSemIvaInicial.IsReadOnly = False

            schema.Columns.Add(colvarPrecoSemIvaInicial)

            Dim colvarFk_IvaInicial As New TableSchema.TableColumn(schema)
            colvarFk_IvaInicial.ColumnName = "FK_IvaInicial"
            colvarFk_IvaInicial.DataType = DbType.Int32
            colvarFk_IvaInicial.MaxLength = 0
            colvarFk_IvaInicial.AutoIncrement = False
            colvarFk_IvaInicial.IsNullable = True
            colvarFk_IvaInicial.IsPrimaryKey = False
            colvarFk_IvaInicial.IsForeignKey = False
            colvarFk_IvaInicial.IsReadOnly = False

            schema.Columns.Add(colvarFk_IvaInicial)

            ' The table is cached on the class before being registered, so Schema returns it from
            ' here on.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("M_EncargoProduto", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    Public Shared Function CreateQuery() As Query
        ' Returns a query bound to this table's schema; using Schema rather than BaseSchema makes
        ' sure the definition is built first.
        Return New Query(Schema)
    End Function
#End Region

#Region " Props "
    ''' <summary>
    ''' The primary key is read as a plain Integer with no Nullable wrapper and no HasValue
    ''' companion, because the column is declared non-nullable.
    ''' </summary>
    <XmlAttribute("Pk_EncargoProduto")> _
    Public Property Pk_EncargoProduto() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_EncargoProduto)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_EncargoProduto, value)
        End Set
    End Property

    <XmlAttribute("Fk_Encargo")> _
    Public Property Fk_Encargo() As Integer
        Get
            ' Reads the column as Nullable so a database NULL does not fail the conversion; for
            ' example a NULL FK_Encargo comes back as Nothing here and the next line returns 0.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Encargo)
            ' CType(Nothing, Integer) is 0, so a NULL reference and a stored 0 look the same
            ' through this property; Fk_EncargoHasValue tells them apart.
            Return If(tempValue.HasValue, tempValue.Value, CType(Nothing, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Encargo, value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML so serialization only carries Fk_Encargo, which means a NULL column
    ''' serializes as 0 and comes back as 0, not NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EncargoHasValue() As Boolean
        Get
            ' True when the column holds any value, including 0; False only for NULL.
            Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Encargo).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read before branching but only the True branch uses it.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Encargo)
            ' Setting False writes Nothing, which clears the column to NULL whatever it held
            ' before.
            If Not value Then
                SetColumnValue(Columns.Fk_Encargo, Nothing)
            Else
                ' Setting True only writes 0 when the column is NULL; an existing value such as 42
                ' is kept, so setting True twice never resets data.
                If value And (Not tempValue.HasValue) Then
                    SetColumnValue(Columns.Fk_Encargo, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Produto")> _
    Public Property Fk_Produto() As Integer
        Get
            ' Same NULL-to-0 rule as Fk_Encargo: a NULL FK_Produto reads as 0 and
            ' Fk_ProdutoHasValue is the way to detect it.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Produto)
            Return If(tempValue.HasValue, tempValue.Value, CType(Nothing, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Produto, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_ProdutoHasValue() As Boolean
        Get
            ' True for any stored value including 0, False only for NULL.
            Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Produto).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Produto)
            ' False clears FK_Produto to NULL; True fills in 0 only when it was NULL and otherwise
            ' leaves the value alone.
            If Not value Then
                SetColumnValue(Columns.Fk_Produto, Nothing)
            Else
                If value And (Not tempValue.HasValue) Then
                    SetColumnValue(Columns.Fk_Produto, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Fk_RelacaoNecessidadesProduto")> _
    Public Property Fk_RelacaoNecessidadesProduto() As Integer
        Get
            ' A NULL FK_RelacaoNecessidadesProduto reads as 0 through this property.
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_RelacaoNecessidadesProduto)
            Return If(tempValue.HasValue, tempValue.Value, CType(Nothing, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_RelacaoNecessidadesProduto, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_RelacaoNecessidadesProdutoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_RelacaoNecessidadesProduto).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_RelacaoNecessidadesProduto)
            ' False clears to NULL; True writes 0 only when the column is currently NULL.
            If Not value Then
                SetColumnValue(Columns.Fk_RelacaoNecessidadesProduto, Nothing)
            Else
                If value And (Not tempValue.HasValue) Then
                    SetColumnValue(Columns.Fk_RelacaoNecessidadesProduto, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("QuantidadeRequisitada")> _
    Public Property QuantidadeRequisitada() As Double
        Get
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.QuantidadeRequisitada)
            ' CType(Nothing, Double) is 0.0, so a NULL quantity and a requested quantity of zero
            ' read the same; check QuantidadeRequisitadaHasValue to separate them.
            Return If(tempValue.HasValue, tempValue.Value, CType(Nothing, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.QuantidadeRequisitada, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property QuantidadeRequisitadaHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.QuantidadeRequisitada).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.QuantidadeRequisitada)
            ' Clearing to NULL and filling NULL with 0 follow the same rule as the integer
            ' columns; an existing quantity such as 2.5 stays as it is when set to True.
            If Not value Then
                SetColumnValue(Columns.QuantidadeRequisitada, Nothing)
            Else
                If value And (Not tempValue.HasValue) Then
                    SetColumnValue(Columns.QuantidadeRequisitada, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("PrecoSemIva")> _
    Public Property PrecoSemIva() As Double
        Get
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.PrecoSemIva)
            ' A NULL price reads as 0.0, so code that totals prices from this property treats
            ' missing prices as free unless it checks PrecoSemIvaHasValue.
            Return If(tempValue.HasValue, tempValue.Value, CType(Nothing, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.PrecoSemIva, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property PrecoSemIvaHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.PrecoSemIva).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.PrecoSemIva)
            ' False writes NULL; True writes 0 only over a NULL and keeps any price already
            ' present.
            If Not value Then
                SetColumnValue(Columns.PrecoSemIva, Nothing)
            Else
                If value And (Not tempValue.HasValue) Then
                    SetColumnValue(Columns.PrecoSemIva, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Iva")> _
    Public Property Fk_Iva() As Integer
        Get
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Iva)
            ' A NULL FK_Iva reads as 0; use Fk_IvaHasValue to tell it from a stored 0.
            Return If(tempValue.HasValue, tempValue.Value, CType(Nothing, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Iva, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_IvaHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Iva).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Iva)
            ' False clears FK_Iva; True fills 0 only when it is NULL.
            If Not value Then
                SetColumnValue(Columns.Fk_Iva, Nothing)
            Else
                If value And (Not tempValue.HasValue) Then
                    SetColumnValue(Columns.Fk_Iva, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("NotaCredito")> _
    Public Property NotaCredito() As Boolean
        Get
            Dim tempValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.NotaCredito)
            ' CType(Nothing, Boolean) is False, so a NULL NotaCredito reads as False.
            Return If(tempValue.HasValue, tempValue.Value, CType(Nothing, Boolean))
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.NotaCredito, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NotaCreditoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Boolean))(Columns.NotaCredito).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.NotaCredito)
            ' False clears the column to NULL, which is not the same as storing False; True stores
            ' False only when the column was NULL.
            If Not value Then
                SetColumnValue(Columns.NotaCredito, Nothing)
            Else
                If value And (Not tempValue.HasValue) Then
                    SetColumnValue(Columns.NotaCredito, False)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            ' NULL dates read as 1 January 1900 rather than DateTime.MinValue, so that date works
            ' as an "unset" marker for callers.
            Return If(tempValue.HasValue, tempValue.Value, #1/1/1900#)
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            ' False clears CreatedOn to NULL.
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value And (Not tempValue.HasValue) Then
                    ' True on a NULL column writes the 1 January 1900 marker, the same value the
                    ' getter reports for NULL, so the read value does not change but HasValue
                    ' becomes True.
                    SetColumnValue(Columns.CreatedOn, #1/1/1900#)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' Strings need no Nullable wrapper or HasValue companion; the getter hands back
            ' whatever the column holds, including Nothing for NULL.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            ' Same 1 January 1900 fallback as CreatedOn when ModifiedOn is NULL.
            Return If(tempValue.HasValue, tempValue.Value, #1/1/1900#)
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            ' False clears ModifiedOn to NULL; True writes the 1 January 1900 marker only if it
            ' was NULL.
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value And (Not tempValue.HasValue) Then
                    SetColumnValue(Columns.ModifiedOn, #1/1/1900#)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            ' No HasValue companion; a NULL ModifiedBy comes back as whatever GetColumnValue
            ' yields for a missing string.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("QuantidadeRequisitadaInicial")> _
    Public Property QuantidadeRequisitadaInicial() As Double
        Get
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.QuantidadeRequisitadaInicial)
            ' A NULL initial quantity reads as 0.0, like QuantidadeRequisitada.
            Return If(tempValue.HasValue, tempValue.Value, CType(Nothing, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.QuantidadeRequisitadaInicial, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property QuantidadeRequisitadaInicialHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.QuantidadeRequisitadaInicial).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.QuantidadeRequisitadaInicial)
            ' False clears to NULL; True fills 0 only over a NULL.
            If Not value Then
                SetColumnValue(Columns.QuantidadeRequisitadaInicial, Nothing)
            Else
                If value And (Not tempValue.HasValue) Then
                    SetColumnValue(Columns.QuantidadeRequisitadaInicial, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("PrecoSemIvaInicial")> _
    Public Property PrecoSemIvaInicial() As Double
        Get
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.PrecoSemIvaInicial)
            ' A NULL initial price reads as 0.0, like PrecoSemIva.
            Return If(tempValue.HasValue, tempValue.Value, CType(Nothing, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.PrecoSemIvaInicial, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property PrecoSemIvaInicialHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.PrecoSemIvaInicial).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.PrecoSemIvaInicial)
            ' False clears to NULL; True fills 0 only over a NULL.
            If Not value Then
                SetColumnValue(Columns.PrecoSemIvaInicial, Nothing)
            Else
                If value And (Not tempValue.HasValue) Then
                    SetColumnValue(Columns.PrecoSemIvaInicial, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Fk_IvaInicial")> _
    Public Property Fk_IvaInicial() As Integer
        Get
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_IvaInicial)
            ' A NULL FK_IvaInicial reads as 0, like FK_Iva.
            Return If(tempValue.HasValue, tempValue.Value, CType(Nothing, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_IvaInicial, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_IvaInicialHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_IvaInicial).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_IvaInicial)
            ' False clears to NULL; True fills 0 only over a NULL.
            If Not value Then
                SetColumnValue(Columns.Fk_IvaInicial, Nothing)
            Else
                If value And (Not tempValue.HasValue) Then
                    SetColumnValue(Columns.Fk_IvaInicial, 0)
                End If
            End If
        End Set
    End Property

#End Region

#Region " Active Record "
    ''' <summary>
    ''' Inserts a new row in one call. Every argument is a non-nullable type, so this helper can
    ''' never write NULL; for example passing 0 for varFk_Encargo stores 0, not NULL. Use an
    ''' instance and the HasValue properties when a NULL is needed.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Encargo As Integer, _
                             ByVal varFk_Produto As Integer, _
                             ByVal varFk_RelacaoNecessidadesProduto As Integer, _
                             ByVal varQuantidadeRequisitada As Double, _
                             ByVal varPrecoSemIva As Double, _
                             ByVal varFk_Iva As Integer, _
                             ByVal varNotaCredito As Boolean, _
                             ByVal varCreatedOn As Date, _
                             ByVal varCreatedBy As String, _
                             ByVal varModifiedOn As Date, _
                             ByVal varModifiedBy As String, _
                             ByVal varQuantidadeRequisitadaInicial As Double, _
                             ByVal varPrecoSemIvaInicial As Double, _
                             ByVal varFk_IvaInicial As Integer)

        ' The parameterless constructor applies defaults and marks the item new, so Save below
        ' performs an insert and the database assigns PK_EncargoProduto.
        Dim item As New EncargoProduto()

        item.Fk_Encargo = varFk_Encargo

        item.Fk_Produto = varFk_Produto

        item.Fk_RelacaoNecessidadesProduto = varFk_RelacaoNecessidadesProduto

        item.QuantidadeRequisitada = varQuantidadeRequisitada

        item.PrecoSemIva = varPrecoSemIva

        item.Fk_Iva = varFk_Iva

        item.NotaCredito = varNotaCredito

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.QuantidadeRequisitadaInicial = varQuantidadeRequisitadaInicial

        item.PrecoSemIvaInicial = varPrecoSemIvaInicial

        item.Fk_IvaInicial = varFk_IvaInicial

        ' HttpContext.Current is Nothing outside an ASP.NET request, such as in a batch job, so
        ' the user name then comes from the thread's principal instead of the web user.
        If (HttpContext.Current Is Nothing) Then
            ' The user name is passed to Save as its argument; with no signed-in identity it is
            ' usually an empty string.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(HttpContext.Current.User.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates the row with the given primary key without loading it first: every column, including
    ''' CreatedOn and CreatedBy, is overwritten with the arguments, so callers must pass the
    ''' existing values for fields they do not mean to change.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_EncargoProduto As Integer, _
                             ByVal varFk_Encargo As Integer, _
                             ByVal varFk_Produto As Integer, _
                             ByVal varFk_RelacaoNecessidadesProduto As Integer, _
                             ByVal varQuantidadeRequisitada As Double, _
                             ByVal varPrecoSemIva As Double, _
                             ByVal varFk_Iva As Integer, _
                             ByVal varNotaCredito As Boolean, _
                             ByVal varCreatedOn As Date, _
                             ByVal varCreatedBy As String, _
                             ByVal varModifiedOn As Date, _
                             ByVal varModifiedBy As String, _
                             ByVal varQuantidadeRequisitadaInicial As Double, _
                             ByVal varPrecoSemIvaInicial As Double, _
                             ByVal varFk_IvaInicial As Integer)

        ' A fresh item starts marked new with defaults applied; the key and all columns are
        ' assigned over those defaults before saving.
        Dim item As New EncargoProduto()

        ' Setting the key is what ties the save to an existing row; the update targets whichever
        ' row has this PK_EncargoProduto.
        item.Pk_EncargoProduto = varPk_EncargoProduto

        item.Fk_Encargo = varFk_Encargo

        item.Fk_Produto = varFk_Produto

        item.Fk_RelacaoNecessidadesProduto = varFk_RelacaoNecessidadesProduto

        item.QuantidadeRequisitada = varQuantidadeRequisitada

        item.PrecoSemIva = varPrecoSemIva

        item.Fk_Iva = varFk_Iva

        item.NotaCredito = varNotaCredito

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.QuantidadeRequisitadaInicial = varQuantidadeRequisitadaInicial

        item.PrecoSemIvaInicial = varPrecoSemIvaInicial

        item.Fk_IvaInicial = varFk_IvaInicial

        ' Clearing IsNew after the values are set makes Save run an update keyed on
        ' Pk_EncargoProduto instead of an insert; without it a duplicate row would be attempted.
        item.IsNew = False
        ' Same choice as in Insert: the web user when there is an HTTP request, otherwise the
        ' thread principal.
        If (HttpContext.Current Is Nothing) Then
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(HttpContext.Current.User.Identity.Name)
        End If
    End Sub
#End Region

#Region " Columns Struct "
    ''' <summary>
    ''' Returns the column by position, relying on the Add order in GetTableSchema; position 0 is
    ''' PK_EncargoProduto. Reading Schema builds the table first if needed.
    ''' </summary>
    Public Shared ReadOnly Property Pk_EncargoProdutoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EncargoColumn() As TableSchema.TableColumn
        Get
            ' Position 1 is FK_Encargo because it was the second column added.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProdutoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_RelacaoNecessidadesProdutoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property QuantidadeRequisitadaColumn() As TableSchema.TableColumn
        Get
            ' Position 4 is QuantidadeRequisitada; the accessors follow the Add order one for one,
            ' so the column and property sequences must stay aligned.
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property PrecoSemIvaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_IvaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property NotaCreditoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Position 8 is CreatedOn, the first of the four audit columns added between
            ' NotaCredito and the Inicial columns.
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

    Public Shared ReadOnly Property QuantidadeRequisitadaInicialColumn() As TableSchema.TableColumn
        Get
            ' Positions 12 to 14 are the Inicial columns added last; appending a new column after
            ' them keeps these indexes valid.
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property PrecoSemIvaInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_IvaInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names as shared strings, used as keys for GetColumnValue,
    ''' SetColumnValue and LoadByParam so property code never spells names inline.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' Visual Basic requires a Structure to declare at least one instance member, so this field
        ''' exists only to make the shared-only structure compile.
        ''' </summary>
        Dim x As Integer

        ''' <summary>
        ''' Property names use Pk and Fk casing while the database columns use PK and FK; these
        ''' strings supply the exact column names, which must match the ColumnName values set in
        ''' GetTableSchema.
        ''' </summary>
        Public Shared Pk_EncargoProduto As String = "PK_EncargoProduto"
        Public Shared Fk_Encargo As String = "FK_Encargo"
        Public Shared Fk_Produto As String = "FK_Produto"
        Public Shared Fk_RelacaoNecessidadesProduto As String = "FK_RelacaoNecessidadesProduto"
        Public Shared QuantidadeRequisitada As String = "QuantidadeRequisitada"
        Public Shared PrecoSemIva As String = "PrecoSemIva"
        ''' <summary>
        ''' The value must equal the schema's ColumnName for the same column; a mismatch would make
        ''' the Fk_Iva property read and write a column the schema does not define.
        ''' </summary>
        Public Shared Fk_Iva As String = "FK_Iva"
        Public Shared NotaCredito As String = "NotaCredito"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared QuantidadeRequisitadaInicial As String = "QuantidadeRequisitadaInicial"
        Public Shared PrecoSemIvaInicial As String = "PrecoSemIvaInicial"
        Public Shared Fk_IvaInicial As String = "FK_IvaInicial"

    End Structure

#End Region


End Class
End Namespace
