' Maps one row of the "PessoalDescontos" table (schema dbo) to an object through SubSonic's
' ActiveRecord base class, with one typed property per column. The table definition is built once
' in shared state, registered with the named data provider, and reached lazily through Schema.
' Every constructor therefore builds the schema before it applies defaults or loads a row.
' Properties read and write column values by the name strings in the Columns structure. Nullable
' value columns return a fixed fallback when null and have a companion HasValue property that
' exposes or changes the null state. The shared Insert and Update methods fill a fresh instance
' and save it under the current user's name.
Imports System
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Marked Serializable, and each column property carries an XmlAttribute, so a row serializes as
''' attributes of one XML element. The HasValue companions are XmlIgnore'd, so a null column comes
''' out as its fallback value (0, False or the fallback date), not as a missing attribute.
''' </summary>
<Serializable()> _
Public Class PessoalDesconto
    Inherits ActiveRecord(Of PessoalDesconto)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds the schema before SetDefaults runs, so the table definition exists when defaults are
    ''' applied. MarkNew then flags the object so that a later Save inserts a row instead of
    ''' updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults. With True it uses
    ''' ForceDefaults instead. With False no defaults are applied at all, and every column starts
    ''' unset before MarkNew.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Shared by the parameterless, key and column/value constructors, so all three apply the same
    ''' defaults before marking the object new or loading a row.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Applies defaults first and then loads the row whose primary key equals keyID. It does not
    ''' call MarkNew, so whether the object counts as new afterwards is left to LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column. columnName should be one of the Columns structure strings so
    ''' it matches a column registered in GetTableSchema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called by every constructor and by Schema. It only delegates to GetTableSchema, whose
    ''' IsSchemaInitialized guard makes repeated calls do no work after the first build.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Lazy accessor. When BaseSchema is still Nothing, it builds the schema on first use, so
    ''' CreateQuery and the *Column properties work even before any instance has been constructed.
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
    ''' Builds the 16-column table definition only when IsSchemaInitialized is false. The order of
    ''' the Add calls fixes each column's index (0 to 15), which the *Column accessors below rely
    ''' on.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As TableSchema.Table = New TableSchema.Table("PessoalDescontos", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' A fresh collection is required before any Add; the columns are appended in the order
            ' that defines their indexes.
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns
            Dim column As TableSchema.TableColumn

            ' The primary key is the only column declared non-nullable, and it is auto-increment,
            ' so the database supplies its value on insert. That is why its property reads a plain
            ' Integer with no null handling, and why Insert never sets it.
            column = New TableSchema.TableColumn(tblSchema)
            column.ColumnName = "PK_PessoalDescontos"
            column.DataType = DbType.Int32
            ' Non-string columns use MaxLength 0; only AnsiString columns carry a real length
            ' limit.
            column.MaxLength = 0
            column.AutoIncrement = True
            column.IsNullable = False
            column.IsPrimaryKey = True
            column.IsForeignKey = False
            column.IsReadOnly = False
            tblSchema.Columns.Add(column)

            ' Nullable Int32. This matches the Fk_Pessoal getter, which reads a Nullable(Of
            ' Integer) and maps null to 0.
            column = New TableSchema.TableColumn(tblSchema)
            column.ColumnName = "FK_Pessoal"
            column.DataType = DbType.Int32
            column.MaxLength = 0
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            tblSchema.Columns.Add(column)

            column = New TableSchema.TableColumn(tblSchema)
            column.ColumnName = "FK_Desconto"
            column.DataType = DbType.Int32
            column.MaxLength = 0
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            tblSchema.Columns.Add(column)

            ' AnsiString with a 50-character limit. The NumBeneficiario property itself does no
            ' length check, so longer text is only stopped, if at all, further down the save path.
            column = New TableSchema.TableColumn(tblSchema)
            column.ColumnName = "NumBeneficiario"
            column.DataType = DbType.AnsiString
            column.MaxLength = 50
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            tblSchema.Columns.Add(column)

            column = New TableSchema.TableColumn(tblSchema)
            column.ColumnName = "FK_TaxaSS"
            column.DataType = DbType.Int32
            column.MaxLength = 0
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            tblSchema.Columns.Add(column)

            ' Nullable Boolean: the column can be true, false or null, and the property folds null
            ' into False.
            column = New TableSchema.TableColumn(tblSchema)
            column.ColumnName = "ADSEObrigatoria"
            column.DataType = DbType.Boolean
            column.MaxLength = 0
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            tblSchema.Columns.Add(column)

            column = New TableSchema.TableColumn(tblSchema)
            ' The four audit columns (CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) are ordinary
            ' nullable columns here, at indexes 6 to 9.
            column.ColumnName = "CreatedOn"
            column.DataType = DbType.DateTime
            column.MaxLength = 0
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            tblSchema.Columns.Add(column)

            column = New TableSchema.TableColumn(tblSchema)
            column.ColumnName = "CreatedBy"
            column.DataType = DbType.AnsiString
            column.MaxLength = 50
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            tblSchema.Columns.Add(column)

            column = New TableSchema.TableColumn(tblSchema)
            column.ColumnName = "ModifiedOn"
            column.DataType = DbType.DateTime
            column.MaxLength = 0
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            tblSchema.Columns.Add(column)

            column = New TableSchema.TableColumn(tblSchema)
            column.ColumnName = "ModifiedBy"
            column.DataType = DbType.AnsiString
            column.MaxLength = 50
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            tblSchema.Columns.Add(column)

            column = New TableSchema.TableColumn(tblSchema)
            ' Stored as Double. The ValorPercentagem getter returns 0.0 for null, so a null value
            ' and a real zero look the same unless ValorPercentagemHasValue is checked.
            column.ColumnName = "ValorPercentagem"
            column.DataType = DbType.Double
            column.MaxLength = 0
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            tblSchema.Columns.Add(column)

            column = New TableSchema.TableColumn(tblSchema)
            column.ColumnName = "DataLimite"
            column.DataType = DbType.DateTime
            column.MaxLength = 0
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            tblSchema.Columns.Add(column)

            column = New TableSchema.TableColumn(tblSchema)
            column.ColumnName = "TipoValorPercent"
            column.DataType = DbType.AnsiString
            column.MaxLength = 50
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            tblSchema.Columns.Add(column)

            column = New TableSchema.TableColumn(tblSchema)
            column.ColumnName = "Recebe_MultiMoeda"
            column.DataType = DbType.Boolean
            column.MaxLength = 0
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            tblSchema.Columns.Add(column)

            column = New TableSchema.TableColumn(tblSchema)
            column.ColumnName = "ValorDesconto_MultiMoeda"
            column.DataType = DbType.Double
            column.MaxLength = 0
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            tblSchema.Columns.Add(column)

            ' ObsDesconto is the only column with a 100-character limit; the other AnsiString
            ' columns allow 50.
            column = New TableSchema.TableColumn(tblSchema)
            column.ColumnName = "ObsDesconto"
            column.DataType = DbType.AnsiString
            column.MaxLength = 100
            column.AutoIncrement = False
            column.IsNullable = True
            column.IsPrimaryKey = False
            column.IsForeignKey = False
            column.IsReadOnly = False
            tblSchema.Columns.Add(column)

            ' BaseSchema is assigned only after all 16 columns are added, so Schema never hands
            ' out a partial table. The schema is then registered with the provider under the table
            ' name, so later queries by that name resolve to this definition.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("PessoalDescontos", tblSchema)
        End If
    End Sub

    ''' <summary>
    ''' Goes through Schema rather than BaseSchema, so a query can be created before any instance
    ''' exists and the table is built on demand.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' The key column is non-nullable, so the value is read directly as Integer. Update sets this
    ''' on an unloaded object to pick the row that Save will change.
    ''' </summary>
    <XmlAttribute("Pk_PessoalDescontos")> _
    Public Property Pk_PessoalDescontos() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_PessoalDescontos)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Pk_PessoalDescontos, Value)
        End Set
    End Property

    ''' <summary>
    ''' The nullable FK_Pessoal column reads through Nullable(Of Integer), and null comes back as 0.
    ''' For example, a NULL column gives Fk_Pessoal = 0 and Fk_PessoalHasValue = False, while a
    ''' stored 0 gives 0 and True.
    ''' </summary>
    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal() As Integer
        Get
            Dim iFk_Pessoal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
            If iFk_Pessoal.HasValue Then
                Return iFk_Pessoal.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal Value As Integer)
            ' Always stores a non-null value, so assigning 0 writes 0, not NULL. Clearing the
            ' column has to go through Fk_PessoalHasValue = False.
            SetColumnValue(Columns.Fk_Pessoal, Value)
        End Set
    End Property
    ''' <summary>
    ''' Reading reports whether the column is non-null. Setting False writes Nothing, making the
    ''' column NULL. Setting True writes 0 only when the column is currently null. Inside the
    ''' ElseIf, Value is already True, so the test reduces to "currently null". For example, with a
    ''' stored 7, setting True leaves 7; with NULL, setting True stores 0.
    ''' </summary>
    <XmlIgnore> _
    Public Property Fk_PessoalHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal).HasValue)
        End Get
        Set(ByVal Value As Boolean)
            Dim iFk_Pessoal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
            If Not Value Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            ElseIf Value And Not iFk_Pessoal.HasValue Then
                SetColumnValue(Columns.Fk_Pessoal, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-0 mapping as Fk_Pessoal, applied to the nullable FK_Desconto column.
    ''' </summary>
    <XmlAttribute("Fk_Desconto")> _
    Public Property Fk_Desconto() As Integer
        Get
            Dim iFk_Desconto As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Desconto)
            If iFk_Desconto.HasValue Then
                Return iFk_Desconto.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Fk_Desconto, Value)
        End Set
    End Property
    ''' <summary>
    ''' Same rules as Fk_PessoalHasValue: False clears the column to NULL, and True fills a null
    ''' column with 0 but keeps an existing value.
    ''' </summary>
    <XmlIgnore> _
    Public Property Fk_DescontoHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Desconto).HasValue)
        End Get
        Set(ByVal Value As Boolean)
            Dim iFk_Desconto As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Desconto)
            If Not Value Then
                SetColumnValue(Columns.Fk_Desconto, Nothing)
            ElseIf Value And Not iFk_Desconto.HasValue Then
                SetColumnValue(Columns.Fk_Desconto, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns need no fallback. A NULL column is returned as Nothing, and assigning Nothing
    ''' stores NULL, so these properties have no HasValue companion.
    ''' </summary>
    <XmlAttribute("NumBeneficiario")> _
    Public Property NumBeneficiario() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumBeneficiario)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.NumBeneficiario, Value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable FK_TaxaSS read through Nullable(Of Integer), with null returned as 0.
    ''' </summary>
    <XmlAttribute("Fk_TaxaSS")> _
    Public Property Fk_TaxaSS() As Integer
        Get
            Dim iFk_TaxaSS As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TaxaSS)
            If iFk_TaxaSS.HasValue Then
                Return iFk_TaxaSS.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Fk_TaxaSS, Value)
        End Set
    End Property
    ''' <summary>
    ''' False clears FK_TaxaSS to NULL; True fills a null column with 0 and keeps any existing
    ''' value.
    ''' </summary>
    <XmlIgnore> _
    Public Property Fk_TaxaSSHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TaxaSS).HasValue)
        End Get
        Set(ByVal Value As Boolean)
            Dim iFk_TaxaSS As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TaxaSS)
            If Not Value Then
                SetColumnValue(Columns.Fk_TaxaSS, Nothing)
            ElseIf Value And Not iFk_TaxaSS.HasValue Then
                SetColumnValue(Columns.Fk_TaxaSS, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Tri-state column folded into two states: NULL and false both read as False, so
    ''' ADSEObrigatoriaHasValue is the only way to tell them apart.
    ''' </summary>
    <XmlAttribute("ADSEObrigatoria")> _
    Public Property ADSEObrigatoria() As Boolean
        Get
            Dim iADSEObrigatoria As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ADSEObrigatoria)
            If iADSEObrigatoria.HasValue Then
                Return iADSEObrigatoria.Value
            Else
                Return False
            End If
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.ADSEObrigatoria, Value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on a NULL column stores False, not True. It only makes the column non-null and
    ''' does not change its meaning as read through ADSEObrigatoria.
    ''' </summary>
    <XmlIgnore> _
    Public Property ADSEObrigatoriaHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Nullable(Of Boolean))(Columns.ADSEObrigatoria).HasValue)
        End Get
        Set(ByVal Value As Boolean)
            Dim iADSEObrigatoria As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ADSEObrigatoria)
            If Not Value Then
                SetColumnValue(Columns.ADSEObrigatoria, Nothing)
            ElseIf Value And Not iADSEObrigatoria.HasValue Then
                SetColumnValue(Columns.ADSEObrigatoria, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL CreatedOn returns a fixed fallback DateTime built here, not DateTime.MinValue.
    ''' Assigning that same fallback stores it as a real value, so only CreatedOnHasValue tells a
    ''' true null from a stored fallback.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim iCreatedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If iCreatedOn.HasValue Then
                Return iCreatedOn.Value
            Else
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(ByVal Value As DateTime)
            SetColumnValue(Columns.CreatedOn, Value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on a NULL CreatedOn stores the same fallback date the getter returns, so the
    ''' value read afterwards does not change, but the column is no longer null.
    ''' </summary>
    <XmlIgnore> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue)
        End Get
        Set(ByVal Value As Boolean)
            Dim iCreatedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not Value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf Value And Not iCreatedOn.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain string pass-through, like NumBeneficiario, with NULL surfacing as Nothing.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.CreatedBy, Value)
        End Set
    End Property

    ''' <summary>
    ''' Same fallback-date rule as CreatedOn: a NULL ModifiedOn reads as the fixed year-1900
    ''' DateTime.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim iModifiedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If iModifiedOn.HasValue Then
                Return iModifiedOn.Value
            Else
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(ByVal Value As DateTime)
            SetColumnValue(Columns.ModifiedOn, Value)
        End Set
    End Property
    ''' <summary>
    ''' False clears ModifiedOn to NULL; True fills a null column with the fallback date and keeps
    ''' any existing date.
    ''' </summary>
    <XmlIgnore> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue)
        End Get
        Set(ByVal Value As Boolean)
            Dim iModifiedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not Value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf Value And Not iModifiedOn.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' String pass-through, with NULL surfacing as Nothing.
    ''' </summary>
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.ModifiedBy, Value)
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double with 0.0 as the fallback, so a missing value and an explicit zero give the
    ''' same result from this getter.
    ''' </summary>
    <XmlAttribute("ValorPercentagem")> _
    Public Property ValorPercentagem() As Double
        Get
            Dim iValorPercentagem As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorPercentagem)
            If iValorPercentagem.HasValue Then
                Return iValorPercentagem.Value
            Else
                Return 0.0
            End If
        End Get
        Set(ByVal Value As Double)
            SetColumnValue(Columns.ValorPercentagem, Value)
        End Set
    End Property
    ''' <summary>
    ''' False clears ValorPercentagem to NULL; True on a null column stores zero and leaves any
    ''' existing value alone.
    ''' </summary>
    <XmlIgnore> _
    Public Property ValorPercentagemHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Nullable(Of Double))(Columns.ValorPercentagem).HasValue)
        End Get
        Set(ByVal Value As Boolean)
            Dim iValorPercentagem As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorPercentagem)
            If Not Value Then
                SetColumnValue(Columns.ValorPercentagem, Nothing)
            ElseIf Value And Not iValorPercentagem.HasValue Then
                SetColumnValue(Columns.ValorPercentagem, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable DateTime: a NULL DataLimite returns the same fixed fallback date used by CreatedOn
    ''' and ModifiedOn.
    ''' </summary>
    <XmlAttribute("DataLimite")> _
    Public Property DataLimite() As DateTime
        Get
            Dim iDataLimite As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataLimite)
            If iDataLimite.HasValue Then
                Return iDataLimite.Value
            Else
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(ByVal Value As DateTime)
            SetColumnValue(Columns.DataLimite, Value)
        End Set
    End Property
    ''' <summary>
    ''' False clears DataLimite to NULL; True stores the fallback date only when the column is null.
    ''' </summary>
    <XmlIgnore> _
    Public Property DataLimiteHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Nullable(Of DateTime))(Columns.DataLimite).HasValue)
        End Get
        Set(ByVal Value As Boolean)
            Dim iDataLimite As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataLimite)
            If Not Value Then
                SetColumnValue(Columns.DataLimite, Nothing)
            ElseIf Value And Not iDataLimite.HasValue Then
                SetColumnValue(Columns.DataLimite, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Free-text column returned as stored, up to the 50-character limit declared in the schema,
    ''' with NULL surfacing as Nothing.
    ''' </summary>
    <XmlAttribute("TipoValorPercent")> _
    Public Property TipoValorPercent() As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoValorPercent)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.TipoValorPercent, Value)
        End Set
    End Property

    ''' <summary>
    ''' NULL and false both read as False, as with ADSEObrigatoria.
    ''' </summary>
    <XmlAttribute("Recebe_MultiMoeda")> _
    Public Property Recebe_MultiMoeda() As Boolean
        Get
            Dim iRecebe_MultiMoeda As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Recebe_MultiMoeda)
            If iRecebe_MultiMoeda.HasValue Then
                Return iRecebe_MultiMoeda.Value
            Else
                Return False
            End If
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.Recebe_MultiMoeda, Value)
        End Set
    End Property
    ''' <summary>
    ''' True on a NULL column stores False, marking it non-null without changing the value read
    ''' through Recebe_MultiMoeda.
    ''' </summary>
    <XmlIgnore> _
    Public Property Recebe_MultiMoedaHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Nullable(Of Boolean))(Columns.Recebe_MultiMoeda).HasValue)
        End Get
        Set(ByVal Value As Boolean)
            Dim iRecebe_MultiMoeda As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Recebe_MultiMoeda)
            If Not Value Then
                SetColumnValue(Columns.Recebe_MultiMoeda, Nothing)
            ElseIf Value And Not iRecebe_MultiMoeda.HasValue Then
                SetColumnValue(Columns.Recebe_MultiMoeda, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable Double with a 0.0 fallback.
    ''' </summary>
    <XmlAttribute("ValorDesconto_MultiMoeda")> _
    Public Property ValorDesconto_MultiMoeda() As Double
        Get
            Dim iValorDesconto_MultiMoeda As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDesconto_MultiMoeda)
            If iValorDesconto_MultiMoeda.HasValue Then
                Return iValorDesconto_MultiMoeda.Value
            Else
                Return 0.0
            End If
        End Get
        Set(ByVal Value As Double)
            SetColumnValue(Columns.ValorDesconto_MultiMoeda, Value)
        End Set
    End Property
    ''' <summary>
    ''' False clears ValorDesconto_MultiMoeda to NULL; True on a null column stores zero and keeps
    ''' any existing amount.
    ''' </summary>
    <XmlIgnore> _
    Public Property ValorDesconto_MultiMoedaHasValue() As Boolean
        Get
            Return (GetColumnValue(Of Nullable(Of Double))(Columns.ValorDesconto_MultiMoeda).HasValue)
        End Get
        Set(ByVal Value As Boolean)
            Dim iValorDesconto_MultiMoeda As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDesconto_MultiMoeda)
            If Not Value Then
                SetColumnValue(Columns.ValorDesconto_MultiMoeda, Nothing)
            ElseIf Value And Not iValorDesconto_MultiMoeda.HasValue Then
                SetColumnValue(Columns.ValorDesconto_MultiMoeda, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The last column, index 15, holding up to 100 characters; NULL surfaces as Nothing.
    ''' </summary>
    <XmlAttribute("ObsDesconto")> _
    Public Property ObsDesconto() As String
        Get
            Return GetColumnValue(Of String)(Columns.ObsDesconto)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.ObsDesconto, Value)
        End Set
    End Property

#End Region

#Region "ObjectDataSource support"

    ''' <summary>
    ''' Creates a new object, which is defaulted and marked new, copies every argument into it, and
    ''' saves it, so Save inserts a row. The key is never set because the database generates it.
    ''' Every value-typed argument is non-nullable, so each nullable numeric, boolean and date
    ''' column gets a concrete value; only the string columns can be left NULL, by passing Nothing.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Pessoal As Integer, ByVal varFk_Desconto As Integer, ByVal varNumBeneficiario As String, ByVal varFk_TaxaSS As Integer, ByVal varADSEObrigatoria As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varValorPercentagem As Double, ByVal varDataLimite As DateTime, ByVal varTipoValorPercent As String, ByVal varRecebe_MultiMoeda As Boolean, ByVal varValorDesconto_MultiMoeda As Double, ByVal varObsDesconto As String)
        Dim item As New PessoalDesconto()

        item.Fk_Pessoal = varFk_Pessoal

        item.Fk_Desconto = varFk_Desconto

        item.NumBeneficiario = varNumBeneficiario

        item.Fk_TaxaSS = varFk_TaxaSS

        item.ADSEObrigatoria = varADSEObrigatoria

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.ValorPercentagem = varValorPercentagem

        item.DataLimite = varDataLimite

        item.TipoValorPercent = varTipoValorPercent

        item.Recebe_MultiMoeda = varRecebe_MultiMoeda

        item.ValorDesconto_MultiMoeda = varValorDesconto_MultiMoeda

        item.ObsDesconto = varObsDesconto

        ' Inside a web request the saving user name comes from the request's user. Otherwise, for
        ' example in a service or test run, it comes from the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Works without loading the row first: it builds a fresh object, sets the key and all 15 other
    ''' columns, then saves. Every column is overwritten with the arguments, including CreatedOn and
    ''' CreatedBy, so a caller must pass the existing values for any column it wants to keep.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_PessoalDescontos As Integer, ByVal varFk_Pessoal As Integer, ByVal varFk_Desconto As Integer, ByVal varNumBeneficiario As String, ByVal varFk_TaxaSS As Integer, ByVal varADSEObrigatoria As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varValorPercentagem As Double, ByVal varDataLimite As DateTime, ByVal varTipoValorPercent As String, ByVal varRecebe_MultiMoeda As Boolean, ByVal varValorDesconto_MultiMoeda As Double, ByVal varObsDesconto As String)
        Dim item As New PessoalDesconto()

        item.Pk_PessoalDescontos = varPk_PessoalDescontos

        item.Fk_Pessoal = varFk_Pessoal

        item.Fk_Desconto = varFk_Desconto

        item.NumBeneficiario = varNumBeneficiario

        item.Fk_TaxaSS = varFk_TaxaSS

        item.ADSEObrigatoria = varADSEObrigatoria

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.ValorPercentagem = varValorPercentagem

        item.DataLimite = varDataLimite

        item.TipoValorPercent = varTipoValorPercent

        item.Recebe_MultiMoeda = varRecebe_MultiMoeda

        item.ValorDesconto_MultiMoeda = varValorDesconto_MultiMoeda

        item.ObsDesconto = varObsDesconto

        ' The constructor marked the object new. Clearing IsNew here makes Save update the row
        ' with key varPk_PessoalDescontos instead of inserting a new row.
        item.IsNew = False


        ' Same choice of user name as in Insert: the request's user when a web request is present,
        ' otherwise the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Each *Column accessor returns a column by position, so its index must match the order of Add
    ''' calls in GetTableSchema. For example, Columns(4) is FK_TaxaSS because it is the fifth column
    ''' added; reordering those Adds would silently shift every accessor after the change.
    ''' </summary>
    Public Shared ReadOnly Property Pk_PessoalDescontosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            ' Index 1 is FK_Pessoal, the second column added.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DescontoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NumBeneficiarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TaxaSSColumn() As TableSchema.TableColumn
        Get
            ' Index 4 is FK_TaxaSS. The earlier columns FK_Desconto and NumBeneficiario take
            ' indexes 2 and 3.
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property ADSEObrigatoriaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 6 begins the four audit columns, which run through ModifiedBy at index 9.
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ValorPercentagemColumn() As TableSchema.TableColumn
        Get
            ' Index 10 is ValorPercentagem, the first column added after the audit block.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property DataLimiteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property TipoValorPercentColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property Recebe_MultiMoedaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property ValorDesconto_MultiMoedaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property ObsDescontoColumn() As TableSchema.TableColumn
        Get
            ' Index 15 is the last valid position in the 16-column schema.
            Return Schema.Columns(15)
        End Get
    End Property

    ''' <summary>
    ''' Holds the column-name strings that every property passes to GetColumnValue and
    ''' SetColumnValue. Each value must match a ColumnName registered in GetTableSchema. The member
    ''' names use the property casing (Pk_, Fk_), but the string values keep the table's spelling
    ''' (PK_, FK_), and the strings are what reach the base class.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_PessoalDescontos As String = "PK_PessoalDescontos"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared Fk_Desconto As String = "FK_Desconto"
        Public Shared NumBeneficiario As String = "NumBeneficiario"
        Public Shared Fk_TaxaSS As String = "FK_TaxaSS"
        Public Shared ADSEObrigatoria As String = "ADSEObrigatoria"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared ValorPercentagem As String = "ValorPercentagem"
        Public Shared DataLimite As String = "DataLimite"
        Public Shared TipoValorPercent As String = "TipoValorPercent"
        Public Shared Recebe_MultiMoeda As String = "Recebe_MultiMoeda"
        Public Shared ValorDesconto_MultiMoeda As String = "ValorDesconto_MultiMoeda"
        Public Shared ObsDesconto As String = "ObsDesconto"
    End Structure

#End Region
End Class
End Namespace
