' Maps one row of the C_DistribuicaoModular table in the dbo schema to an object through
' SubSonic's ActiveRecord base. Every constructor first builds the shared table schema. It is
' created once, kept in BaseSchema and registered with the SubSonicProviderEnsinoBasico provider
' so later queries can find it. The typed properties read and write column values through
' GetColumnValue and SetColumnValue, keyed by the names in the Columns structure. Each nullable
' column also has a HasValue companion that reads or forces its null state. The shared Insert and
' Update methods fill a fresh instance from their arguments and save it under the current identity
' name.
Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlGeneration.Schema
Imports System.Data
Imports System.Xml.Serialization
Imports LorroTix.DALENSINOBASICO

Namespace LorroTix.DALENSINOBASICO

''' <summary>
''' This is an ActiveRecord class which wraps the C_DistribuicaoModular table.
''' </summary>
<Serializable()> _
Public Class DistribuicaoModular
    Inherits ActiveRecord(Of DistribuicaoModular)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved record. The schema is set up first so the column collection exists before
    ''' SetDefaults fills it. MarkNew then flags the object so the next Save inserts a row instead
    ''' of updating one.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        InitSetDefaults()
        Me.MarkNew()
    End Sub


    ''' <summary>
    ''' Creates an unsaved record without calling SetDefaults. When useDatabaseDefaults is True, it
    ''' takes the column defaults through ForceDefaults instead. When it is False, neither kind of
    ''' default is applied before MarkNew.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults Then
            Me.ForceDefaults()
        End If
        Me.MarkNew()
    End Sub

    ''' <summary>
    ''' Kept as a separate step so the default, key and column-value constructors share one
    ''' defaulting path after SetSQLProps.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row whose primary key Pk_DistribuicaoModulos equals keyID. Defaults are
    ''' set first, so any column the load does not fill keeps its default.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        Me.LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row matching columnName = columnValue. The columnName should be one of the
    ''' database names held in the Columns structure, such as "FK_Escola", which differ in case from
    ''' some property names.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        Me.LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Only forwards to GetTableSchema. Because that method is guarded, calling this from every
    ''' constructor and from Schema costs one flag check after the first build.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema lazily when BaseSchema is still Nothing. This lets shared callers such as
    ''' CreateQuery and the column accessors work before any instance has been constructed.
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
    ''' Declares the eleven columns in a fixed order. The Schema Accessor properties read them back
    ''' by ordinal, so Columns(0) is the key and Columns(10) is ModifiedBy. Inserting, removing or
    ''' reordering a column here shifts every index there.
    ''' </summary>
    Private Shared Sub GetTableSchema()

        ' Skips the whole build once the schema is initialized, so the table is added to the
        ' provider only on the first call.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("C_DistribuicaoModular", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkDistribuicaoModulos As New TableSchema.TableColumn(schema)
            colvarPkDistribuicaoModulos.ColumnName = "Pk_DistribuicaoModulos"
            colvarPkDistribuicaoModulos.DataType = DbType.Int32
            colvarPkDistribuicaoModulos.MaxLength = 0
            ' The database generates this key on insert, so Insert never sets it. Update must
            ' supply it, because it identifies the row being overwritten.
            colvarPkDistribuicaoModulos.AutoIncrement = True
            colvarPkDistribuicaoModulos.IsNullable = False
            colvarPkDistribuicaoModulos.IsPrimaryKey = True
            colvarPkDistribuicaoModulos.IsForeignKey = False
            colvarPkDistribuicaoModulos.IsReadOnly = False
            schema.Columns.Add(colvarPkDistribuicaoModulos)

            Dim colvarFkMatrizModular As New TableSchema.TableColumn(schema)
            colvarFkMatrizModular.ColumnName = "FK_MatrizModular"
            colvarFkMatrizModular.DataType = DbType.Int32
            colvarFkMatrizModular.MaxLength = 0
            colvarFkMatrizModular.AutoIncrement = False
            ' Every column except the key allows NULL, which is why each of the following
            ' properties has a HasValue companion.
            colvarFkMatrizModular.IsNullable = True
            colvarFkMatrizModular.IsPrimaryKey = False
            colvarFkMatrizModular.IsForeignKey = False
            colvarFkMatrizModular.IsReadOnly = False
            schema.Columns.Add(colvarFkMatrizModular)

            Dim colvarFkEscola As New TableSchema.TableColumn(schema)
            colvarFkEscola.ColumnName = "FK_Escola"
            colvarFkEscola.DataType = DbType.Int32
            colvarFkEscola.MaxLength = 0
            colvarFkEscola.AutoIncrement = False
            colvarFkEscola.IsNullable = True
            colvarFkEscola.IsPrimaryKey = False
            colvarFkEscola.IsForeignKey = False
            colvarFkEscola.IsReadOnly = False
            schema.Columns.Add(colvarFkEscola)

            Dim colvarFkAno As New TableSchema.TableColumn(schema)
            colvarFkAno.ColumnName = "FK_Ano"
            colvarFkAno.DataType = DbType.Int32
            colvarFkAno.MaxLength = 0
            colvarFkAno.AutoIncrement = False
            colvarFkAno.IsNullable = True
            colvarFkAno.IsPrimaryKey = False
            colvarFkAno.IsForeignKey = False
            colvarFkAno.IsReadOnly = False
            schema.Columns.Add(colvarFkAno)

            Dim colvarOrdem As New TableSchema.TableColumn(schema)
            colvarOrdem.ColumnName = "Ordem"
            colvarOrdem.DataType = DbType.Int32
            colvarOrdem.MaxLength = 0
            colvarOrdem.AutoIncrement = False
            colvarOrdem.IsNullable = True
            colvarOrdem.IsPrimaryKey = False
            colvarOrdem.IsForeignKey = False
            colvarOrdem.IsReadOnly = False
            schema.Columns.Add(colvarOrdem)

            Dim colvarFkTipoAvaliacao As New TableSchema.TableColumn(schema)
            colvarFkTipoAvaliacao.ColumnName = "FK_TipoAvaliacao"
            colvarFkTipoAvaliacao.DataType = DbType.Int32
            colvarFkTipoAvaliacao.MaxLength = 0
            colvarFkTipoAvaliacao.AutoIncrement = False
            colvarFkTipoAvaliacao.IsNullable = True
            colvarFkTipoAvaliacao.IsPrimaryKey = False
            colvarFkTipoAvaliacao.IsForeignKey = False
            colvarFkTipoAvaliacao.IsReadOnly = False
            schema.Columns.Add(colvarFkTipoAvaliacao)

            Dim colvarCargaHoraria As New TableSchema.TableColumn(schema)
            colvarCargaHoraria.ColumnName = "CargaHoraria"
            colvarCargaHoraria.DataType = DbType.Int32
            colvarCargaHoraria.MaxLength = 0
            colvarCargaHoraria.AutoIncrement = False
            colvarCargaHoraria.IsNullable = True
            colvarCargaHoraria.IsPrimaryKey = False
            colvarCargaHoraria.IsForeignKey = False
            colvarCargaHoraria.IsReadOnly = False
            schema.Columns.Add(colvarCargaHoraria)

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
            ' CreatedBy and ModifiedBy are the only text columns, declared as non-Unicode with a
            ' maximum length of 50.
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


            ' BaseSchema is assigned before the provider registration. Once this assignment has
            ' run, the Schema property will not rebuild the schema.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_DistribuicaoModular", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a query bound to this table's schema. Going through Schema means the schema is built
    ''' on demand if no instance exists yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' The key is non-nullable, so it is read directly as Integer with no null check and has no
    ''' HasValue companion.
    ''' </summary>
    <XmlAttribute("Pk_DistribuicaoModulos")> _
    Public Property Pk_DistribuicaoModulos() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_DistribuicaoModulos)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_DistribuicaoModulos, value)
        End Set
    End Property

    ''' <summary>
    ''' Exposes a nullable column as a plain Integer. A NULL in the database therefore reads as 0,
    ''' and only Fk_MatrizModularHasValue can tell NULL apart from a stored 0.
    ''' </summary>
    <XmlAttribute("Fk_MatrizModular")> _
    Public Property Fk_MatrizModular() As Integer
        Get
            Dim _rtn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MatrizModular)
            If _rtn Is Nothing Then
                ' Nothing converted to Integer is 0, so this branch returns 0 rather than a null.
                Return Nothing
            Else
                Return _rtn
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_MatrizModular, value)
        End Set
    End Property

    ''' <summary>
    ''' True when the column holds a value and False when it is NULL. The setter can clear the
    ''' column or give it a placeholder.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_MatrizModularHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MatrizModular) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim PkColumnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MatrizModular)
            ' Setting False writes NULL. Setting True on a NULL column writes 0. Setting True on a
            ' column that already holds a value, say 12, leaves the 12 untouched.
            If Not value Then
                SetColumnValue(Columns.Fk_MatrizModular, Nothing)
            ElseIf value And Not PkColumnValue.HasValue Then
                SetColumnValue(Columns.Fk_MatrizModular, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable pattern as Fk_MatrizModular: a NULL FK_Escola reads as 0, and
    ''' Fk_EscolaHasValue reports the actual null state.
    ''' </summary>
    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            Dim _rtn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
            If _rtn Is Nothing Then
                Return Nothing
            Else
                Return _rtn
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim PkColumnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
            If Not value Then
                SetColumnValue(Columns.Fk_Escola, Nothing)
            ElseIf value And Not PkColumnValue.HasValue Then
                SetColumnValue(Columns.Fk_Escola, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL FK_Ano reads as 0. Callers that must distinguish "no year" from a stored 0 have to
    ''' check Fk_AnoHasValue.
    ''' </summary>
    <XmlAttribute("Fk_Ano")> _
    Public Property Fk_Ano() As Integer
        Get
            Dim _rtn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano)
            If _rtn Is Nothing Then
                Return Nothing
            Else
                Return _rtn
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Ano, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_AnoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim PkColumnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano)
            If Not value Then
                SetColumnValue(Columns.Fk_Ano, Nothing)
            ElseIf value And Not PkColumnValue.HasValue Then
                SetColumnValue(Columns.Fk_Ano, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Ordem follows the same rule. For example, a row with Ordem NULL and another with Ordem 0
    ''' both return 0 here.
    ''' </summary>
    <XmlAttribute("Ordem")> _
    Public Property Ordem() As Integer
        Get
            Dim _rtn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ordem)
            If _rtn Is Nothing Then
                Return Nothing
            Else
                Return _rtn
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Ordem, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property OrdemHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Ordem) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Example: with Ordem NULL, setting OrdemHasValue = True stores 0, so OrdemHasValue
            ' then reads True and Ordem reads 0.
            Dim PkColumnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ordem)
            If Not value Then
                SetColumnValue(Columns.Ordem, Nothing)
            ElseIf value And Not PkColumnValue.HasValue Then
                SetColumnValue(Columns.Ordem, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL FK_TipoAvaliacao reads as 0. The paired HasValue property is the only way to see the
    ''' NULL.
    ''' </summary>
    <XmlAttribute("Fk_TipoAvaliacao")> _
    Public Property Fk_TipoAvaliacao() As Integer
        Get
            Dim _rtn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoAvaliacao)
            If _rtn Is Nothing Then
                Return Nothing
            Else
                Return _rtn
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_TipoAvaliacao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_TipoAvaliacaoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoAvaliacao) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim PkColumnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoAvaliacao)
            If Not value Then
                SetColumnValue(Columns.Fk_TipoAvaliacao, Nothing)
            ElseIf value And Not PkColumnValue.HasValue Then
                SetColumnValue(Columns.Fk_TipoAvaliacao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL CargaHoraria reads as 0, the same as a stored 0, so sums over these values count NULL
    ''' rows as zero hours.
    ''' </summary>
    <XmlAttribute("CargaHoraria")> _
    Public Property CargaHoraria() As Integer
        Get
            Dim _rtn As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CargaHoraria)
            If _rtn Is Nothing Then
                Return Nothing
            Else
                Return _rtn
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.CargaHoraria, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CargaHorariaHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.CargaHoraria) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim PkColumnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CargaHoraria)
            If Not value Then
                SetColumnValue(Columns.CargaHoraria, Nothing)
            ElseIf value And Not PkColumnValue.HasValue Then
                SetColumnValue(Columns.CargaHoraria, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL CreatedOn is reported as 1900-01-01 instead of a null. The HasValue property
    ''' distinguishes it from a stored date.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim _rtn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If _rtn Is Nothing Then
                Return CType(New DateTime(1900, 1, 1), DateTime)
            Else
                Return _rtn
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim PkColumnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not PkColumnValue.HasValue Then
                ' Setting CreatedOnHasValue = True on a NULL column stores 1900-01-01, the same
                ' date the getter reports for NULL. Setting it True when a date exists changes
                ' nothing.
                SetColumnValue(Columns.CreatedOn, CType(New DateTime(1900, 1, 1), DateTime))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' Text columns have no HasValue companion. A NULL reaches the caller directly through
            ' the String return.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Same placeholder rule as CreatedOn: a NULL ModifiedOn reads as 1900-01-01.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim _rtn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If _rtn Is Nothing Then
                Return CType(New DateTime(1900, 1, 1), DateTime)
            Else
                Return _rtn
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim PkColumnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not PkColumnValue.HasValue Then
                ' Forcing ModifiedOnHasValue = True on a NULL column writes the same 1900-01-01
                ' placeholder the getter returns.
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


#End Region

#Region "Inserts and Updates"
    ''' <summary>
    ''' Builds a new record and saves it as an insert, since the parameterless constructor marks it
    ''' new. Every nullable column receives a concrete value, so this method cannot store NULL; a 0
    ''' or a date passed in is saved as given.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_MatrizModular As Integer, ByVal varFk_Escola As Integer, ByVal varFk_Ano As Integer, ByVal varOrdem As Integer, ByVal varFk_TipoAvaliacao As Integer, ByVal varCargaHoraria As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New DistribuicaoModular()

        item.Fk_MatrizModular = varFk_MatrizModular
        item.Fk_Escola = varFk_Escola
        item.Fk_Ano = varFk_Ano
        item.Ordem = varOrdem
        item.Fk_TipoAvaliacao = varFk_TipoAvaliacao
        item.CargaHoraria = varCargaHoraria
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' In a web request, the name comes from the request's user. Outside one, it comes from the
        ' thread's current principal, so callers running off a request depend on that principal
        ' being set.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

    ''' <summary>
    ''' Overwrites the row identified by varPk_DistribuicaoModulos with all the given values without
    ''' loading it first. Every column except the key is replaced, so callers must pass the values
    ''' they want to keep, as well as the changed ones.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_DistribuicaoModulos As Integer, ByVal varFk_MatrizModular As Integer, ByVal varFk_Escola As Integer, ByVal varFk_Ano As Integer, ByVal varOrdem As Integer, ByVal varFk_TipoAvaliacao As Integer, ByVal varCargaHoraria As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New DistribuicaoModular()

        item.Pk_DistribuicaoModulos = varPk_DistribuicaoModulos
        item.Fk_MatrizModular = varFk_MatrizModular
        item.Fk_Escola = varFk_Escola
        item.Fk_Ano = varFk_Ano
        item.Ordem = varOrdem
        item.Fk_TipoAvaliacao = varFk_TipoAvaliacao
        item.CargaHoraria = varCargaHoraria
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' Clearing IsNew after the parameterless constructor marked the record new makes Save
        ' issue an update of the row with this key rather than an insert.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Schema Accessor"

    ''' <summary>
    ''' Ordinal 0 matches the first column added in GetTableSchema. Each accessor below relies on
    ''' that declaration order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DistribuicaoModulosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_MatrizModularColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TipoAvaliacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CargaHorariaColumn() As TableSchema.TableColumn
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
            ' Index 10 is the last of the eleven columns, so the schema must keep exactly this
            ' order for the accessors to stay correct.
            Return Schema.Columns(10)
        End Get
    End Property


#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names used as keys by every property getter and setter. The
    ''' strings must match the ColumnName values in GetTableSchema exactly.
    ''' </summary>
    Public Structure Columns

        Public x As Integer
        Public Shared Pk_DistribuicaoModulos As String = "Pk_DistribuicaoModulos"
        ''' <summary>
        ''' The field name uses "Fk_" but the stored string uses the database spelling "FK_", which
        ''' is what the column lookups need.
        ''' </summary>
        Public Shared Fk_MatrizModular As String = "FK_MatrizModular"
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared Fk_Ano As String = "FK_Ano"
        Public Shared Ordem As String = "Ordem"
        Public Shared Fk_TipoAvaliacao As String = "FK_TipoAvaliacao"
        Public Shared CargaHoraria As String = "CargaHoraria"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure

#End Region

End Class
End Namespace
