' Maps one row of the S_BonificacoesEscaloes table onto a SubSonic ActiveRecord. The shared table
' definition is built once, registered with the SubSonicProviderGallerex provider, and reached by
' every constructor, query and column accessor through Schema. Typed properties read and write
' column values through GetColumnValue and SetColumnValue, using the name strings in the Columns
' structure. They turn database nulls into 0 or a fixed placeholder date, and paired HasValue
' properties expose and control the null state. Shared Insert and Update build an object from
' parameters and save it under the name of the current web or thread user.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALSASE
#Region "BonificacoesEscalo Table Struct"
''' <summary>
''' Serializable. The XmlAttribute and XmlIgnore markings decide the XML shape: column values become
''' attributes, while the HasValue flags are left out.
''' </summary>
<Serializable()>
Public Class BonificacoesEscalo
    Inherits ActiveRecord(Of BonificacoesEscalo)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a new, unsaved record in a fixed order. The schema comes first so column access has a
    ''' table definition, then class defaults from SetDefaults, then MarkNew so a later Save
    ''' inserts.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one skips SetDefaults. ForceDefaults runs only
    ''' when useDatabaseDefaults is True, and MarkNew still flags the record for insert either way.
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
    ''' Loads an existing row by its key. MarkNew is not called, so the state left by LoadByKey
    ''' decides how a later Save behaves, and defaults set first are replaced by what the load
    ''' reads.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching a single column. columnName should be one of the Columns strings, since
    ''' those are the names registered in the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, so the shared schema exists before any column value is
    ''' read or written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Lazy accessor: the first caller triggers the build, and later callers get the cached
    ''' BaseSchema.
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
    ''' The body runs only while IsSchemaInitialized is False, so the definition is built and
    ''' registered once per type, not once per instance.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("S_BonificacoesEscaloes", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            ' Columns are appended in a fixed order. Pk_BonificacaoEscalaoColumn through
            ' ModifiedByColumn read this collection by position 0 to 8, so adding or reordering
            ' columns here changes what those accessors return.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkBonificacaoEscalao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkBonificacaoEscalao.ColumnName = "PK_BonificacaoEscalao"
            colvarPkBonificacaoEscalao.DataType = DbType.Int32
            colvarPkBonificacaoEscalao.MaxLength = 0
            ' The database supplies this key on insert. That is why Insert never sets
            ' Pk_BonificacaoEscalao while Update must.
            colvarPkBonificacaoEscalao.AutoIncrement = True
            colvarPkBonificacaoEscalao.IsNullable = False
            colvarPkBonificacaoEscalao.IsPrimaryKey = True
            colvarPkBonificacaoEscalao.IsForeignKey = False
            colvarPkBonificacaoEscalao.IsReadOnly = False
            schema.Columns.Add(colvarPkBonificacaoEscalao)

            Dim colvarFkEscalao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkEscalao.ColumnName = "FK_Escalao"
            colvarFkEscalao.DataType = DbType.Int32
            colvarFkEscalao.MaxLength = 0
            colvarFkEscalao.AutoIncrement = False
            colvarFkEscalao.IsNullable = True
            colvarFkEscalao.IsPrimaryKey = False
            ' The three FK_ columns are declared with IsForeignKey False, so this schema carries
            ' no relation metadata for them; they are plain nullable integers.
            colvarFkEscalao.IsForeignKey = False
            colvarFkEscalao.IsReadOnly = False
            schema.Columns.Add(colvarFkEscalao)

            Dim colvarFkAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkAno.ColumnName = "FK_Ano"
            colvarFkAno.DataType = DbType.Int32
            colvarFkAno.MaxLength = 0
            colvarFkAno.AutoIncrement = False
            colvarFkAno.IsNullable = True
            colvarFkAno.IsPrimaryKey = False
            colvarFkAno.IsForeignKey = False
            colvarFkAno.IsReadOnly = False
            schema.Columns.Add(colvarFkAno)

            Dim colvarFkBonificacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkBonificacao.ColumnName = "FK_Bonificacao"
            colvarFkBonificacao.DataType = DbType.Int32
            colvarFkBonificacao.MaxLength = 0
            colvarFkBonificacao.AutoIncrement = False
            colvarFkBonificacao.IsNullable = True
            colvarFkBonificacao.IsPrimaryKey = False
            colvarFkBonificacao.IsForeignKey = False
            colvarFkBonificacao.IsReadOnly = False
            schema.Columns.Add(colvarFkBonificacao)

            Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValor.ColumnName = "Valor"
            ' Valor is a nullable Double column; the Valor property maps a null to 0.
            colvarValor.DataType = DbType.Double
            colvarValor.MaxLength = 0
            colvarValor.AutoIncrement = False
            colvarValor.IsNullable = True
            colvarValor.IsPrimaryKey = False
            colvarValor.IsForeignKey = False
            colvarValor.IsReadOnly = False
            schema.Columns.Add(colvarValor)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            ' CreatedBy and ModifiedBy are ANSI strings capped at 50 characters in the schema.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            ' BaseSchema is assigned before registration, and Schema returns this same object from
            ' then on.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("S_BonificacoesEscaloes", schema)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Going through Schema guarantees the table definition is built before the Query uses it.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    <XmlAttribute("Pk_BonificacaoEscalao")>
    Public Property Pk_BonificacaoEscalao As Integer
        Get
            ' Read directly as Integer with no null handling, since the column is declared
            ' non-nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_BonificacaoEscalao)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_BonificacaoEscalao, value)
        End Set
    End Property

    <XmlAttribute("Fk_Escalao")>
    Public Property Fk_Escalao As Integer
        Get
            ' A database null reads as 0, so 0 is ambiguous. Check Fk_EscalaoHasValue to tell a
            ' stored 0 from a null.
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escalao)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(value As Integer)
            ' Any Integer written here, including 0, stores a non-null value and makes
            ' Fk_EscalaoHasValue True. To store null, set Fk_EscalaoHasValue to False instead.
            SetColumnValue(Columns.Fk_Escalao, value)
        End Set
    End Property

    ''' <summary>
    ''' Left out of XML. It exposes and controls the null state that Fk_Escalao hides behind 0.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_EscalaoHasValue As Boolean
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escalao)
            If columnValue.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim hasValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escalao)
            ' False clears the column to null. True writes 0 only when the column is currently
            ' null, so an existing value such as 7 is kept rather than reset.
            If Not value Then
                SetColumnValue(Columns.Fk_Escalao, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Fk_Escalao, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Ano")>
    Public Property Fk_Ano As Integer
        Get
            ' Same null-to-0 mapping as Fk_Escalao; Fk_AnoHasValue tells the two cases apart.
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Ano)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_Ano, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property Fk_AnoHasValue As Boolean
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Ano)
            If columnValue.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim hasValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Ano)
            If Not value Then
                ' Writing Nothing is the only way through these properties to return FK_Ano to
                ' null.
                SetColumnValue(Columns.Fk_Ano, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Fk_Ano, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Bonificacao")>
    Public Property Fk_Bonificacao As Integer
        Get
            ' Null reads as 0 here too; Fk_BonificacaoHasValue is the reliable null test.
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Bonificacao)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_Bonificacao, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property Fk_BonificacaoHasValue As Boolean
        Get
            Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Bonificacao)
            If columnValue.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim hasValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Bonificacao)
            If Not value Then
                SetColumnValue(Columns.Fk_Bonificacao, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.Fk_Bonificacao, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Valor")>
    Public Property Valor As Double
        Get
            ' A null Valor reads as 0.0, and ValorHasValue tells it apart from a stored zero.
            Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.Valor)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Valor, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property ValorHasValue As Boolean
        Get
            Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.Valor)
            If columnValue.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim hasValue As Double? = GetColumnValue(Of Double?)(Columns.Valor)
            If Not value Then
                SetColumnValue(Columns.Valor, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                ' Only reached when the column is null, so switching the flag on stores 0.0 and
                ' leaves any existing amount untouched.
                SetColumnValue(Columns.Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn As DateTime
        Get
            ' A null CreatedOn reads as the fixed placeholder DateTime built below, not
            ' DateTime.MinValue. Test CreatedOnHasValue rather than comparing against that
            ' placeholder.
            Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not columnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return columnValue.Value
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property CreatedOnHasValue As Boolean
        Get
            Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If columnValue.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim hasValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                ' Turning the flag on for a null column stores the same placeholder the getter
                ' returns. Reading back looks unchanged, but CreatedOnHasValue is now True and the
                ' value is persisted on Save.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy As String
        Get
            ' Strings get no null mapping: a null column comes back as Nothing.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn As DateTime
        Get
            ' Same placeholder mapping as CreatedOn; use ModifiedOnHasValue to detect a real null.
            Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not columnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return columnValue.Value
            End If
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property ModifiedOnHasValue As Boolean
        Get
            Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If columnValue.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            Dim hasValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not hasValue.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy As String
        Get
            ' Returns Nothing for a null column, as CreatedBy does.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

#End Region

#Region "ObjectDataSource support"
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Escalao As Integer, varFk_Ano As Integer, varFk_Bonificacao As Integer, varValor As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
        ' The parameterless constructor marks the item new, so Save issues an insert, and the key
        ' is left for the database to generate.
        Dim item As BonificacoesEscalo = New BonificacoesEscalo()

        ' The parameters are non-nullable, so every nullable column is written with a value. A
        ' caller passing 0 stores 0, not null.
        item.Fk_Escalao = varFk_Escalao

        item.Fk_Ano = varFk_Ano

        item.Fk_Bonificacao = varFk_Bonificacao

        item.Valor = varValor

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' The user name passed to Save comes from the web request's user when an HttpContext
        ' exists, otherwise from the thread's current principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_BonificacaoEscalao As Integer, varFk_Escalao As Integer, varFk_Ano As Integer, varFk_Bonificacao As Integer, varValor As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
        ' A fresh object is built rather than loading the row, so every column is overwritten from
        ' the parameters; no stored value is merged in.
        Dim item As BonificacoesEscalo = New BonificacoesEscalo()

        ' This key identifies which row the save targets.
        item.Pk_BonificacaoEscalao = varPk_BonificacaoEscalao

        item.Fk_Escalao = varFk_Escalao

        item.Fk_Ano = varFk_Ano

        item.Fk_Bonificacao = varFk_Bonificacao

        item.Valor = varValor

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Clearing IsNew after the constructor's MarkNew makes Save treat the object as existing
        ' and update it by key instead of inserting a new row.
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Columns Struct"
    Public Shared ReadOnly Property Pk_BonificacaoEscalaoColumn() As TableSchema.TableColumn
        Get
            ' Positional lookup tied to the order in which GetTableSchema adds columns.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscalaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_BonificacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column name strings the property accessors use. Each must equal a ColumnName set
    ''' in GetTableSchema, since values are looked up by name.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' Visual Basic requires a structure to declare at least one instance member, which this
        ''' field satisfies; nothing here reads it.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_BonificacaoEscalao As String = "PK_BonificacaoEscalao"
        Public Shared Fk_Escalao As String = "FK_Escalao"
        Public Shared Fk_Ano As String = "FK_Ano"
        Public Shared Fk_Bonificacao As String = "FK_Bonificacao"
        Public Shared Valor As String = "Valor"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure

#End Region
End Class
#End Region
End Namespace
