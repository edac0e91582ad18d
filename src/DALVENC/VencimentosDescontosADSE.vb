' Maps one row of the dbo.VencimentosDescontosADSE table, reached through the
' SubSonicProviderVencimentosP provider, onto a SubSonic ActiveRecord object with typed
' properties. The column list is built once into a shared schema and registered with that
' provider. Every constructor, CreateQuery and the positional Column accessors at the end all
' reuse that schema. Instance properties read and write the base record's column store by column
' name, turning database nulls into 0, False or a fixed fallback DateTime on read. Paired HasValue
' properties detect or set those nulls. The shared Insert and Update helpers fill a fresh instance
' from arguments and save it under the current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
''' <summary>
''' This is an ActiveRecord class which wraps the VencimentosDescontosADSE table.
''' </summary>
<Serializable()> _
Public Class VencimentosDescontosADSE
    Inherits ActiveRecord(Of VencimentosDescontosADSE)

#Region ". Default Constructors "
    ''' <summary>
    ''' Creates an empty record ready for insertion. The steps run in order: shared schema first,
    ''' then the ordinary column defaults, then MarkNew, so that a later Save on this object inserts
    ''' a row rather than updating one.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' SetSQLProps has to run before InitSetDefaults, because defaults are applied per column
        ' and the column list only exists once the shared schema has been built.
        SetSQLProps()
        InitSetDefaults()
        ' Marking the record new after the defaults means Save will treat this object as a row
        ' still to be inserted.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Alternative empty-record constructor. When useDatabaseDefaults is True, defaults come from
    ''' ForceDefaults instead of SetDefaults. When it is False, neither defaults call runs, so no
    ''' column receives a default here before MarkNew.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        MyBase.New()
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Thin wrapper so that the three constructors wanting the ordinary defaults share one call
    ''' site; the useDatabaseDefaults constructor bypasses it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by key value. keyID is matched against PK_VencimentosDescontosADSE,
    ''' the only column flagged IsPrimaryKey in the schema. Defaults are set first and are then
    ''' replaced by whatever LoadByKey reads. No MarkNew call is made on this path.
    ''' </summary>
    Public Sub New(keyID As Object)
        MyBase.New()
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column and value, for example Columns.Fk_Vencimento with a vencimento
    ''' id. Passing a Columns member rather than a literal keeps the name spelled exactly as the
    ''' schema defines it.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        MyBase.New()
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region ". Schema and Query Accessor  "
    ''' <summary>
    ''' Entry point shared by every constructor and by the Schema property. It only delegates to
    ''' GetTableSchema, whose IsSchemaInitialized guard keeps repeated calls from rebuilding the
    ''' table definition.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Lazily builds the schema on first access, so shared callers such as CreateQuery and the
    ''' Column accessors work even before any instance has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' A Nothing BaseSchema means GetTableSchema has not yet completed for this type; once
            ' it has assigned the table, later reads return it directly.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the table definition once: sixteen columns added in a fixed order, then stored in
    ''' BaseSchema and registered with the provider. The Column accessors at the end of the class
    ''' index this collection by position. Adding a column anywhere but after DeletedBy would
    ''' therefore shift every later index and make those accessors return the wrong column.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            ' The table name and provider name here must match those used in the AddSchema call
            ' below, so that queries against "VencimentosDescontosADSE" on that provider find this
            ' definition.
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("VencimentosDescontosADSE", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"

            ' Identity primary key: AutoIncrement means the database supplies the value on insert.
            ' That is why Insert never assigns Pk_VencimentosDescontosADSE, while Update must.
            Dim colvarPkVencimentosDescontosADSE As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPkVencimentosDescontosADSE.ColumnName = "PK_VencimentosDescontosADSE"
            colvarPkVencimentosDescontosADSE.DataType = DbType.Int32
            ' MaxLength 0 is set on every non-string column; only the three AnsiString audit
            ' columns carry a length, 250.
            colvarPkVencimentosDescontosADSE.MaxLength = 0
            colvarPkVencimentosDescontosADSE.AutoIncrement = True
            colvarPkVencimentosDescontosADSE.IsNullable = False
            colvarPkVencimentosDescontosADSE.IsPrimaryKey = True
            colvarPkVencimentosDescontosADSE.IsForeignKey = False
            colvarPkVencimentosDescontosADSE.IsReadOnly = False
            schemaTable.Columns.Add(colvarPkVencimentosDescontosADSE)

            ' Although the name suggests a link, the column is declared with IsForeignKey False,
            ' so the schema records no relation for it; it is stored as a plain nullable integer.
            Dim colvarFkVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkVencimento.ColumnName = "FK_Vencimento"
            colvarFkVencimento.DataType = DbType.Int32
            colvarFkVencimento.MaxLength = 0
            colvarFkVencimento.AutoIncrement = False
            colvarFkVencimento.IsNullable = True
            colvarFkVencimento.IsPrimaryKey = False
            colvarFkVencimento.IsForeignKey = False
            colvarFkVencimento.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkVencimento)

            ' Nullable boolean column; the ADSEFacultativa getter turns a null into False.
            Dim colvarADSEFacultativa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarADSEFacultativa.ColumnName = "ADSEFacultativa"
            colvarADSEFacultativa.DataType = DbType.Boolean
            colvarADSEFacultativa.MaxLength = 0
            colvarADSEFacultativa.AutoIncrement = False
            colvarADSEFacultativa.IsNullable = True
            colvarADSEFacultativa.IsPrimaryKey = False
            colvarADSEFacultativa.IsForeignKey = False
            colvarADSEFacultativa.IsReadOnly = False
            schemaTable.Columns.Add(colvarADSEFacultativa)

            Dim colvarTipoMovimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTipoMovimento.ColumnName = "TipoMovimento"
            colvarTipoMovimento.DataType = DbType.Int32
            colvarTipoMovimento.MaxLength = 0
            colvarTipoMovimento.AutoIncrement = False
            colvarTipoMovimento.IsNullable = True
            colvarTipoMovimento.IsPrimaryKey = False
            colvarTipoMovimento.IsForeignKey = False
            colvarTipoMovimento.IsReadOnly = False
            schemaTable.Columns.Add(colvarTipoMovimento)

            ' Year and month of the discount are separate nullable integers. No range check is
            ' applied in this class, so whatever integer is assigned is stored as given.
            Dim colvarAnoDesconto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarAnoDesconto.ColumnName = "AnoDesconto"
            colvarAnoDesconto.DataType = DbType.Int32
            colvarAnoDesconto.MaxLength = 0
            colvarAnoDesconto.AutoIncrement = False
            colvarAnoDesconto.IsNullable = True
            colvarAnoDesconto.IsPrimaryKey = False
            colvarAnoDesconto.IsForeignKey = False
            colvarAnoDesconto.IsReadOnly = False
            schemaTable.Columns.Add(colvarAnoDesconto)

            Dim colvarMesDesconto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarMesDesconto.ColumnName = "MesDesconto"
            colvarMesDesconto.DataType = DbType.Int32
            colvarMesDesconto.MaxLength = 0
            colvarMesDesconto.AutoIncrement = False
            colvarMesDesconto.IsNullable = True
            colvarMesDesconto.IsPrimaryKey = False
            colvarMesDesconto.IsForeignKey = False
            colvarMesDesconto.IsReadOnly = False
            schemaTable.Columns.Add(colvarMesDesconto)

            ' The four amount columns are declared as DbType.Double. Sums and comparisons of them
            ' are subject to binary floating-point rounding, so compare them with a tolerance
            ' rather than by exact equality.
            Dim colvarRemuneracao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarRemuneracao.ColumnName = "Remuneracao"
            colvarRemuneracao.DataType = DbType.Double
            colvarRemuneracao.MaxLength = 0
            colvarRemuneracao.AutoIncrement = False
            colvarRemuneracao.IsNullable = True
            colvarRemuneracao.IsPrimaryKey = False
            colvarRemuneracao.IsForeignKey = False
            colvarRemuneracao.IsReadOnly = False
            schemaTable.Columns.Add(colvarRemuneracao)

            Dim colvarValorDesconto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValorDesconto.ColumnName = "ValorDesconto"
            colvarValorDesconto.DataType = DbType.Double
            colvarValorDesconto.MaxLength = 0
            colvarValorDesconto.AutoIncrement = False
            colvarValorDesconto.IsNullable = True
            colvarValorDesconto.IsPrimaryKey = False
            colvarValorDesconto.IsForeignKey = False
            colvarValorDesconto.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorDesconto)

            Dim colvarValorEntidade As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValorEntidade.ColumnName = "ValorEntidade"
            colvarValorEntidade.DataType = DbType.Double
            colvarValorEntidade.MaxLength = 0
            colvarValorEntidade.AutoIncrement = False
            colvarValorEntidade.IsNullable = True
            colvarValorEntidade.IsPrimaryKey = False
            colvarValorEntidade.IsForeignKey = False
            colvarValorEntidade.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorEntidade)

            Dim colvarRemuneracaoEntidade As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarRemuneracaoEntidade.ColumnName = "RemuneracaoEntidade"
            colvarRemuneracaoEntidade.DataType = DbType.Double
            colvarRemuneracaoEntidade.MaxLength = 0
            colvarRemuneracaoEntidade.AutoIncrement = False
            colvarRemuneracaoEntidade.IsNullable = True
            colvarRemuneracaoEntidade.IsPrimaryKey = False
            colvarRemuneracaoEntidade.IsForeignKey = False
            colvarRemuneracaoEntidade.IsReadOnly = False
            schemaTable.Columns.Add(colvarRemuneracaoEntidade)

            ' Six audit columns follow: a DateTime and an AnsiString of up to 250 characters each
            ' for creation, modification and deletion. All six are nullable.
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
            ' DbType.AnsiString describes non-Unicode text, so only characters representable in
            ' the database's code page are stored as written.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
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
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarDeletedBy)

            ' Storing the table in BaseSchema is what the Schema property tests for Nothing.
            BaseSchema = schemaTable
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencimentosDescontosADSE", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Starts a SubSonic Query over this table. Going through Schema ensures the column list is
    ''' built before the query needs it.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region ". Columns Struct "
    ''' <summary>
    ''' Holds the exact column-name strings, so callers and the property accessors share one
    ''' spelling. Each value must stay identical to the ColumnName set in GetTableSchema, because
    ''' GetColumnValue and SetColumnValue are handed these strings to find the column.
    ''' </summary>
    Public Structure Columns

        Dim x As Int32
        ''' <summary>
        ''' Member names differ in case from the database names (Pk_ versus PK_, Fk_ versus FK_); it
        ''' is the string value, not the member name, that is passed on.
        ''' </summary>
        Public Shared Pk_VencimentosDescontosADSE As String = "PK_VencimentosDescontosADSE"
        Public Shared Fk_Vencimento As String = "FK_Vencimento"
        Public Shared ADSEFacultativa As String = "ADSEFacultativa"
        Public Shared TipoMovimento As String = "TipoMovimento"
        Public Shared AnoDesconto As String = "AnoDesconto"
        Public Shared MesDesconto As String = "MesDesconto"
        Public Shared Remuneracao As String = "Remuneracao"
        Public Shared ValorDesconto As String = "ValorDesconto"
        Public Shared ValorEntidade As String = "ValorEntidade"
        Public Shared RemuneracaoEntidade As String = "RemuneracaoEntidade"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"

    End Structure

#End Region

#Region ". Update and Insert Overloads "
    ''' <summary>
    ''' Inserts a new row in one call. It builds a fresh record, which applies defaults and marks it
    ''' new, assigns every non-key column and saves. Each parameter is a non-nullable type, so every
    ''' column receives a concrete value and none can be left null through this helper. To leave one
    ''' null, construct an instance and set its HasValue property to False instead. The new key is
    ''' not returned to the caller.
    ''' </summary>
    Public Shared Sub Insert(varFk_Vencimento As Int32, varADSEFacultativa As Boolean, varTipoMovimento As Int32, varAnoDesconto As Int32, varMesDesconto As Int32, varRemuneracao As Double, varValorDesconto As Double, varValorEntidade As Double, varRemuneracaoEntidade As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
        ' The parameterless constructor calls MarkNew, which is what makes the Save below an
        ' insert.
        Dim item As New VencimentosDescontosADSE()

        item.Fk_Vencimento = varFk_Vencimento
        item.ADSEFacultativa = varADSEFacultativa
        item.TipoMovimento = varTipoMovimento
        item.AnoDesconto = varAnoDesconto
        item.MesDesconto = varMesDesconto
        item.Remuneracao = varRemuneracao
        item.ValorDesconto = varValorDesconto
        item.ValorEntidade = varValorEntidade
        item.RemuneracaoEntidade = varRemuneracaoEntidade
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' Inside a web request, the user name comes from the HTTP context's current user identity;
        ' outside one, it comes from the thread's current principal. Either name is passed to Save
        ' as the user name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the row identified by varPk_VencimentosDescontosADSE with all the given values,
    ''' without reading the row first. Every column is assigned, so a column that should keep its
    ''' value must still be passed with its current value. Nullable columns cannot be set to null
    ''' through this helper.
    ''' </summary>
    Public Shared Sub Update(varPk_VencimentosDescontosADSE As Int32, varFk_Vencimento As Int32, varADSEFacultativa As Boolean, varTipoMovimento As Int32, varAnoDesconto As Int32, varMesDesconto As Int32, varRemuneracao As Double, varValorDesconto As Double, varValorEntidade As Double, varRemuneracaoEntidade As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
        Dim item As New VencimentosDescontosADSE()

        ' Unlike Insert, the key is assigned here because the update has to locate the existing
        ' row by it.
        item.Pk_VencimentosDescontosADSE = varPk_VencimentosDescontosADSE
        item.Fk_Vencimento = varFk_Vencimento
        item.ADSEFacultativa = varADSEFacultativa
        item.TipoMovimento = varTipoMovimento
        item.AnoDesconto = varAnoDesconto
        item.MesDesconto = varMesDesconto
        item.Remuneracao = varRemuneracao
        item.ValorDesconto = varValorDesconto
        item.ValorEntidade = varValorEntidade
        item.RemuneracaoEntidade = varRemuneracaoEntidade
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        ' The constructor marked the object new. Clearing IsNew is what makes the Save below
        ' update the existing row instead of inserting another one.
        item.IsNew = False

        ' Same identity choice as in Insert: HTTP context user when a request is active, thread
        ' principal otherwise.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region ". Property Accessors  "
    ''' <summary>
    ''' The key is read as a plain Int32 with no null handling, matching its IsNullable False schema
    ''' entry. XmlAttribute makes XmlSerializer write it as an attribute named
    ''' Pk_VencimentosDescontosADSE rather than as a child element.
    ''' </summary>
    <XmlAttribute("Pk_VencimentosDescontosADSE")> _
    Public Property Pk_VencimentosDescontosADSE() As Int32
        Get
            Return GetColumnValue(Of Int32)(Columns.Pk_VencimentosDescontosADSE)
        End Get

        Set(value As Int32)
            SetColumnValue(Columns.Pk_VencimentosDescontosADSE, value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable column exposed as a plain Int32: a null reads back as 0, so the getter alone cannot
    ''' tell a missing value from a stored 0. Use Fk_VencimentoHasValue for that.
    ''' </summary>
    <XmlAttribute("Fk_Vencimento")> _
    Public Property Fk_Vencimento() As Int32
        Get
            Dim colValue As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Vencimento)
            If Not colValue.HasValue Then
                Return 0
            End If
            Return colValue.Value
        End Get

        Set(value As Int32)
            ' The setter always stores a concrete integer, so it cannot return the column to null;
            ' setting Fk_VencimentoHasValue to False does that.
            SetColumnValue(Columns.Fk_Vencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this flag out of serialized output. Reading it reports whether the column
    ''' currently holds a value. Setting True stores 0 only when the column is null and leaves an
    ''' existing value alone; setting False clears the column to Nothing. Example: with the column
    ''' null, setting True makes Fk_Vencimento read 0; with the column at 42, setting True keeps 42.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_VencimentoHasValue() As Boolean
        Get
            Return (Not (GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Vencimento) Is Nothing))
        End Get
        Set(value As Boolean)
            ' The current value is read first so that setting True can tell whether there is
            ' anything to preserve.
            Dim defstr As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Vencimento)
            If value Then
                If defstr Is Nothing Then
                    SetColumnValue(Columns.Fk_Vencimento, 0)
                End If
            Else
                SetColumnValue(Columns.Fk_Vencimento, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null handling as the integer columns, except a null reads as False rather than 0.
    ''' </summary>
    <XmlAttribute("ADSEFacultativa")> _
    Public Property ADSEFacultativa() As Boolean
        Get
            Dim colValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ADSEFacultativa)
            If Not colValue.HasValue Then
                Return False
            End If
            Return colValue.Value
        End Get

        Set(value As Boolean)
            SetColumnValue(Columns.ADSEFacultativa, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True fills in False only when the column is null; setting False clears it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ADSEFacultativaHasValue() As Boolean
        Get
            Return (Not (GetColumnValue(Of Nullable(Of Boolean))(Columns.ADSEFacultativa) Is Nothing))
        End Get
        Set(value As Boolean)
            Dim defstr As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ADSEFacultativa)
            If value Then
                If defstr Is Nothing Then
                    SetColumnValue(Columns.ADSEFacultativa, False)
                End If
            Else
                SetColumnValue(Columns.ADSEFacultativa, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' No set of allowed movement types is defined in this class; a null reads as 0, and any Int32
    ''' is accepted on write.
    ''' </summary>
    <XmlAttribute("TipoMovimento")> _
    Public Property TipoMovimento() As Int32
        Get
            Dim colValue As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.TipoMovimento)
            If Not colValue.HasValue Then
                Return 0
            End If
            Return colValue.Value
        End Get

        Set(value As Int32)
            SetColumnValue(Columns.TipoMovimento, value)
        End Set
    End Property

    ''' <summary>
    ''' Same HasValue pattern: True fills in 0 only when null, False clears the column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TipoMovimentoHasValue() As Boolean
        Get
            Return (Not (GetColumnValue(Of Nullable(Of Int32))(Columns.TipoMovimento) Is Nothing))
        End Get
        Set(value As Boolean)
            Dim defstr As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.TipoMovimento)
            If value Then
                If defstr Is Nothing Then
                    SetColumnValue(Columns.TipoMovimento, 0)
                End If
            Else
                SetColumnValue(Columns.TipoMovimento, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null year reads as 0, so a 0 here means unset unless AnoDescontoHasValue says a 0 was
    ''' actually stored.
    ''' </summary>
    <XmlAttribute("AnoDesconto")> _
    Public Property AnoDesconto() As Int32
        Get
            Dim colValue As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.AnoDesconto)
            If Not colValue.HasValue Then
                Return 0
            End If
            Return colValue.Value
        End Get

        Set(value As Int32)
            SetColumnValue(Columns.AnoDesconto, value)
        End Set
    End Property

    ''' <summary>
    ''' Same HasValue pattern as the other integer columns.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoDescontoHasValue() As Boolean
        Get
            Return (Not (GetColumnValue(Of Nullable(Of Int32))(Columns.AnoDesconto) Is Nothing))
        End Get
        Set(value As Boolean)
            Dim defstr As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.AnoDesconto)
            If value Then
                If defstr Is Nothing Then
                    SetColumnValue(Columns.AnoDesconto, 0)
                End If
            Else
                SetColumnValue(Columns.AnoDesconto, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null month reads as 0, which is distinguishable from a stored value only through
    ''' MesDescontoHasValue.
    ''' </summary>
    <XmlAttribute("MesDesconto")> _
    Public Property MesDesconto() As Int32
        Get
            Dim colValue As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.MesDesconto)
            If Not colValue.HasValue Then
                Return 0
            End If
            Return colValue.Value
        End Get

        Set(value As Int32)
            SetColumnValue(Columns.MesDesconto, value)
        End Set
    End Property

    ''' <summary>
    ''' Same HasValue pattern: True stores 0 only when null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MesDescontoHasValue() As Boolean
        Get
            Return (Not (GetColumnValue(Of Nullable(Of Int32))(Columns.MesDesconto) Is Nothing))
        End Get
        Set(value As Boolean)
            Dim defstr As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.MesDesconto)
            If value Then
                If defstr Is Nothing Then
                    SetColumnValue(Columns.MesDesconto, 0)
                End If
            Else
                SetColumnValue(Columns.MesDesconto, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null amount reads as 0, so totals that sum this property treat missing values as zero.
    ''' </summary>
    <XmlAttribute("Remuneracao")> _
    Public Property Remuneracao() As Double
        Get
            Dim colValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao)
            If Not colValue.HasValue Then
                Return 0
            End If
            Return colValue.Value
        End Get

        Set(value As Double)
            SetColumnValue(Columns.Remuneracao, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True stores 0 only when the column is null; an existing amount is kept.
    ''' </summary>
    <XmlIgnore()> _
    Public Property RemuneracaoHasValue() As Boolean
        Get
            Return (Not (GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao) Is Nothing))
        End Get
        Set(value As Boolean)
            Dim defstr As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao)
            If value Then
                If defstr Is Nothing Then
                    SetColumnValue(Columns.Remuneracao, 0)
                End If
            Else
                SetColumnValue(Columns.Remuneracao, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-zero handling as Remuneracao; use ValorDescontoHasValue to tell an absent
    ''' discount from a stored zero.
    ''' </summary>
    <XmlAttribute("ValorDesconto")> _
    Public Property ValorDesconto() As Double
        Get
            Dim colValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDesconto)
            If Not colValue.HasValue Then
                Return 0
            End If
            Return colValue.Value
        End Get

        Set(value As Double)
            SetColumnValue(Columns.ValorDesconto, value)
        End Set
    End Property

    ''' <summary>
    ''' Same HasValue pattern as the other amount columns.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorDescontoHasValue() As Boolean
        Get
            Return (Not (GetColumnValue(Of Nullable(Of Double))(Columns.ValorDesconto) Is Nothing))
        End Get
        Set(value As Boolean)
            Dim defstr As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDesconto)
            If value Then
                If defstr Is Nothing Then
                    SetColumnValue(Columns.ValorDesconto, 0)
                End If
            Else
                SetColumnValue(Columns.ValorDesconto, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0, like the other amounts.
    ''' </summary>
    <XmlAttribute("ValorEntidade")> _
    Public Property ValorEntidade() As Double
        Get
            Dim colValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorEntidade)
            If Not colValue.HasValue Then
                Return 0
            End If
            Return colValue.Value
        End Get

        Set(value As Double)
            SetColumnValue(Columns.ValorEntidade, value)
        End Set
    End Property

    ''' <summary>
    ''' Same HasValue pattern as the other amount columns.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorEntidadeHasValue() As Boolean
        Get
            Return (Not (GetColumnValue(Of Nullable(Of Double))(Columns.ValorEntidade) Is Nothing))
        End Get
        Set(value As Boolean)
            Dim defstr As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorEntidade)
            If value Then
                If defstr Is Nothing Then
                    SetColumnValue(Columns.ValorEntidade, 0)
                End If
            Else
                SetColumnValue(Columns.ValorEntidade, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0, like the other amounts.
    ''' </summary>
    <XmlAttribute("RemuneracaoEntidade")> _
    Public Property RemuneracaoEntidade() As Double
        Get
            Dim colValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RemuneracaoEntidade)
            If Not colValue.HasValue Then
                Return 0
            End If
            Return colValue.Value
        End Get

        Set(value As Double)
            SetColumnValue(Columns.RemuneracaoEntidade, value)
        End Set
    End Property

    ''' <summary>
    ''' Same HasValue pattern as the other amount columns.
    ''' </summary>
    <XmlIgnore()> _
    Public Property RemuneracaoEntidadeHasValue() As Boolean
        Get
            Return (Not (GetColumnValue(Of Nullable(Of Double))(Columns.RemuneracaoEntidade) Is Nothing))
        End Get
        Set(value As Boolean)
            Dim defstr As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RemuneracaoEntidade)
            If value Then
                If defstr Is Nothing Then
                    SetColumnValue(Columns.RemuneracaoEntidade, 0)
                End If
            Else
                SetColumnValue(Columns.RemuneracaoEntidade, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null date reads as the fixed fallback DateTime built in the getter, not as
    ''' DateTime.MinValue. Code that needs to know whether a date exists should use
    ''' CreatedOnHasValue rather than compare the returned value.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not colValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            End If
            Return colValue.Value
        End Get

        Set(value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True fills in the same fallback date only when the column is null; setting False
    ''' clears it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return (Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing))
        End Get
        Set(value As Boolean)
            Dim defstr As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If value Then
                If defstr Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            Else
                SetColumnValue(Columns.CreatedOn, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns are returned as stored, so a null reads as Nothing rather than an empty
    ''' string. There is no HasValue companion, since Nothing already marks the absence. The
    ''' 250-character limit is not checked here.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get

        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Same fallback-date behaviour as CreatedOn.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not colValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            End If
            Return colValue.Value
        End Get

        Set(value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Same HasValue pattern as CreatedOnHasValue.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return (Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing))
        End Get
        Set(value As Boolean)
            Dim defstr As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If value Then
                If defstr Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            Else
                SetColumnValue(Columns.ModifiedOn, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same as CreatedBy: null reads as Nothing, and length is not checked here.
    ''' </summary>
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get

        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' A null reads as the fallback date, so the getter always returns a DateTime. To find rows
    ''' where this column is empty, test DeletedOnHasValue rather than the returned date.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not colValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            End If
            Return colValue.Value
        End Get

        Set(value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True fills in the fallback date only when null; setting False clears the column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return (Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing))
        End Get
        Set(value As Boolean)
            Dim defstr As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If value Then
                If defstr Is Nothing Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            Else
                SetColumnValue(Columns.DeletedOn, Nothing)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same as CreatedBy: null reads as Nothing.
    ''' </summary>
    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get

        Set(value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

#Region ". Schema Identifier "
    ''' <summary>
    ''' Returns column definitions by position in the shared schema, which lets queries refer to
    ''' columns without string names. Index 0 is the primary key because it is the first column
    ''' added in GetTableSchema. Each accessor below relies on that same Add order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_VencimentosDescontosADSEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1 is FK_Vencimento, the second column added.
    ''' </summary>
    Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property ADSEFacultativaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property TipoMovimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property AnoDescontoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property MesDescontoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    ''' <summary>
    ''' Index 6 is Remuneracao, the first of the four Double amount columns, which occupy indexes 6
    ''' to 9.
    ''' </summary>
    Public Shared ReadOnly Property RemuneracaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ValorDescontoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ValorEntidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property RemuneracaoEntidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    ''' <summary>
    ''' Index 10 starts the six audit columns, which run through index 15 in the order On, By for
    ''' creation, modification and deletion.
    ''' </summary>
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
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    ''' <summary>
    ''' Index 15 is the last column added; any column appended to the schema after DeletedBy would
    ''' take index 16.
    ''' </summary>
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

#End Region

End Class
End Namespace
