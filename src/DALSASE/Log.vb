' Maps the D_Log table onto a SubSonic active record. A shared, lazily built schema describes
' thirteen columns, and typed properties read and write those columns by name. Shared Insert and
' Update helpers build an instance from their arguments and save it under the current user's name.
' Every constructor calls SetSQLProps first, so the schema exists before defaults are applied or a
' row is loaded. Column names are kept in three places that must agree: the ColumnName strings in
' GetTableSchema, the Columns structure, and the positional indexes used by the typed column
' properties.
#Region "Imports"

Imports System
Imports System.Data
Imports System.Data.OleDb
Imports i9.Services
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization

#End Region

Namespace LorroTix.DALSASE
#Region "Log Class"
    ''' <summary>
    ''' Active record over the dbo.D_Log table on the SubSonicProviderGallerex provider. Each instance
    ''' is one row, and every property reads or writes its column by name through GetColumnValue and
    ''' SetColumnValue.
    ''' </summary>
    <Serializable()>
    Public Class Log
        Inherits ActiveRecord(Of Log)

#Region ".ctors"
        ''' <summary>
        ''' Creates an unsaved row: the schema is ensured, column defaults from SetDefaults are
        ''' applied, and MarkNew flags the record so a later Save inserts it.
        ''' </summary>
        Public Sub New()
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one never runs SetDefaults. With True the
        ''' record takes database defaults through ForceDefaults; with False neither defaults step
        ''' runs. Either way the record is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            Me.SetSQLProps()
            If useDatabaseDefaults Then Me.ForceDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Wraps SetDefaults so the parameterless constructor and both loading constructors share
        ''' the same defaults step, always run before any load.
        ''' </summary>
        Private Sub InitSetDefaults()
            Me.SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose PK_Log equals keyID; defaults are applied before the load, which
        ''' then fills the columns from the matching row.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by an arbitrary column: columnName should be one of the Columns structure strings,
        ''' for example Columns.AnoLetivo, and columnValue is the value to match.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            Me.LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Shared entry point that every constructor and the Schema property use to make sure the
        ''' table schema is built and registered with the provider.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema on first access, so shared members such as CreateQuery and the typed
        ''' column properties work even before any instance has been created.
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
        ''' Does work only while IsSchemaInitialized is false; later calls return at once. The order
        ''' in which columns are added fixes their indexes, which the typed column properties read
        ''' back by position.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("D_Log", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkLog As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 0 is an auto-increment primary key generated by the database, so Insert
                ' leaves it unset and Update supplies it to pick the row.
                colvarPkLog.ColumnName = "PK_Log"
                colvarPkLog.DataType = DbType.Int32
                colvarPkLog.MaxLength = 0
                colvarPkLog.AutoIncrement = True
                colvarPkLog.IsNullable = False
                colvarPkLog.IsPrimaryKey = True
                colvarPkLog.IsForeignKey = False
                colvarPkLog.IsReadOnly = False
                schema.Columns.Add(colvarPkLog)

                Dim colvarDescricaoLog As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDescricaoLog.ColumnName = "DescricaoLog"
                ' AnsiString maps to a non-Unicode text column; 500 is the maximum length recorded
                ' for this column.
                colvarDescricaoLog.DataType = DbType.AnsiString
                colvarDescricaoLog.MaxLength = 500
                colvarDescricaoLog.AutoIncrement = False
                colvarDescricaoLog.IsNullable = True
                colvarDescricaoLog.IsPrimaryKey = False
                colvarDescricaoLog.IsForeignKey = False
                colvarDescricaoLog.IsReadOnly = False
                schema.Columns.Add(colvarDescricaoLog)

                ' Index 2 is a nullable integer, declared without a foreign key flag; the
                ' Fk_TabelaRegisto property returns 0 when it is null.
                Dim colvarFkTabelaRegisto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkTabelaRegisto.ColumnName = "FK_TabelaRegisto"
                colvarFkTabelaRegisto.DataType = DbType.Int32
                colvarFkTabelaRegisto.MaxLength = 0
                colvarFkTabelaRegisto.AutoIncrement = False
                colvarFkTabelaRegisto.IsNullable = True
                colvarFkTabelaRegisto.IsPrimaryKey = False
                colvarFkTabelaRegisto.IsForeignKey = False
                colvarFkTabelaRegisto.IsReadOnly = False
                schema.Columns.Add(colvarFkTabelaRegisto)

                Dim colvarValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorInicial.ColumnName = "ValorInicial"
                colvarValorInicial.DataType = DbType.AnsiString
                ' Integer.MaxValue records no fixed length; ValorInicial, Alteracoes and the
                ' binary Ficheiro column are declared this way.
                colvarValorInicial.MaxLength = Integer.MaxValue
                colvarValorInicial.AutoIncrement = False
                colvarValorInicial.IsNullable = True
                colvarValorInicial.IsPrimaryKey = False
                colvarValorInicial.IsForeignKey = False
                colvarValorInicial.IsReadOnly = False
                schema.Columns.Add(colvarValorInicial)

                Dim colvarAlteracoes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAlteracoes.ColumnName = "Alteracoes"
                colvarAlteracoes.DataType = DbType.AnsiString
                colvarAlteracoes.MaxLength = Integer.MaxValue
                colvarAlteracoes.AutoIncrement = False
                colvarAlteracoes.IsNullable = True
                colvarAlteracoes.IsPrimaryKey = False
                colvarAlteracoes.IsForeignKey = False
                colvarAlteracoes.IsReadOnly = False
                schema.Columns.Add(colvarAlteracoes)

                Dim colvarAnoEconomcio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 5 is a nullable Int32; the column name is spelled AnoEconomcio and must be
                ' used exactly as written when querying by name.
                colvarAnoEconomcio.ColumnName = "AnoEconomcio"
                colvarAnoEconomcio.DataType = DbType.Int32
                colvarAnoEconomcio.MaxLength = 0
                colvarAnoEconomcio.AutoIncrement = False
                colvarAnoEconomcio.IsNullable = True
                colvarAnoEconomcio.IsPrimaryKey = False
                colvarAnoEconomcio.IsForeignKey = False
                colvarAnoEconomcio.IsReadOnly = False
                schema.Columns.Add(colvarAnoEconomcio)

                Dim colvarAnoLetivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoLetivo.ColumnName = "AnoLetivo"
                colvarAnoLetivo.DataType = DbType.AnsiString
                ' Index 6 is text limited to 50 characters, unlike AnoEconomcio, which is stored
                ' as an integer.
                colvarAnoLetivo.MaxLength = 50
                colvarAnoLetivo.AutoIncrement = False
                colvarAnoLetivo.IsNullable = True
                colvarAnoLetivo.IsPrimaryKey = False
                colvarAnoLetivo.IsForeignKey = False
                colvarAnoLetivo.IsReadOnly = False
                schema.Columns.Add(colvarAnoLetivo)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' Index 7 is a nullable DateTime; its property substitutes a year-1900 sentinel
                ' for null, and ModifiedOn at index 9 follows the same rule.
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
                colvarCreatedBy.DataType = DbType.AnsiString
                ' CreatedBy and ModifiedBy are both text columns of up to 255 characters.
                colvarCreatedBy.MaxLength = 255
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
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                Dim colvarNomeFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNomeFicheiro.ColumnName = "NomeFicheiro"
                colvarNomeFicheiro.DataType = DbType.AnsiString
                colvarNomeFicheiro.MaxLength = 255
                colvarNomeFicheiro.AutoIncrement = False
                colvarNomeFicheiro.IsNullable = True
                colvarNomeFicheiro.IsPrimaryKey = False
                colvarNomeFicheiro.IsForeignKey = False
                colvarNomeFicheiro.IsReadOnly = False
                schema.Columns.Add(colvarNomeFicheiro)

                Dim colvarFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFicheiro.ColumnName = "Ficheiro"
                ' Index 12 holds raw bytes, exposed as a Byte array through the Ficheiro property,
                ' with NomeFicheiro at index 11 declared as text next to it.
                colvarFicheiro.DataType = DbType.Binary
                colvarFicheiro.MaxLength = Integer.MaxValue
                colvarFicheiro.AutoIncrement = False
                colvarFicheiro.IsNullable = True
                colvarFicheiro.IsPrimaryKey = False
                colvarFicheiro.IsForeignKey = False
                colvarFicheiro.IsReadOnly = False
                schema.Columns.Add(colvarFicheiro)

                ' Publishing the finished schema through BaseSchema is what lets the Schema
                ' property skip rebuilding it on later calls.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("D_Log", schema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a query over D_Log bound to the shared schema, building the schema first if
        ''' needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"
        ''' <summary>
        ''' XML attribute names follow the property names, so serialized output uses Pk_Log rather
        ''' than the column name PK_Log.
        ''' </summary>
        <XmlAttribute("Pk_Log")>
        Public Property Pk_Log As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Log)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_Log, value)
            End Set
        End Property

        <XmlAttribute("DescricaoLog")>
        Public Property DescricaoLog As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoLog)
            End Get
            Set(value As String)
                SetColumnValue(Columns.DescricaoLog, value)
            End Set
        End Property

        ''' <summary>
        ''' A null column reads as 0, so a stored 0 and a null look the same here; use
        ''' Fk_TabelaRegistoHasValue to tell them apart.
        ''' </summary>
        <XmlAttribute("Fk_TabelaRegisto")>
        Public Property Fk_TabelaRegisto As Integer
            Get
                Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TabelaRegisto)
                If Not ret.HasValue Then
                    Return 0
                Else
                    Return ret.Value
                End If
            End Get
            Set(value As Integer)
                ' Always stores a concrete integer, so assigning through this property can never
                ' make the column null; setting Fk_TabelaRegistoHasValue to False does that.
                SetColumnValue(Columns.Fk_TabelaRegisto, value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML so serialization carries only the value itself; reading or setting it
        ''' checks or changes whether FK_TabelaRegisto is null.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_TabelaRegistoHasValue As Boolean
            Set(value As Boolean)
                Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TabelaRegisto)
                ' False writes Nothing to the column. True on a null column writes 0. True on a
                ' column that already holds, say, 7 leaves the 7 in place.
                If Not value Then
                    SetColumnValue(Columns.Fk_TabelaRegisto, Nothing)
                ElseIf value And Not ret.HasValue Then
                    SetColumnValue(Columns.Fk_TabelaRegisto, 0)
                End If
            End Set
            Get
                ' Reports nullness only: a stored 0 gives True, while a null gives False.
                Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TabelaRegisto)
                If Not ret.HasValue Then
                    Return False
                End If
                Return True
            End Get
        End Property
        <XmlAttribute("ValorInicial")>
        Public Property ValorInicial As String
            Get
                Return GetColumnValue(Of String)(Columns.ValorInicial)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ValorInicial, value)
            End Set
        End Property

        <XmlAttribute("Alteracoes")>
        Public Property Alteracoes As String
            Get
                Return GetColumnValue(Of String)(Columns.Alteracoes)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Alteracoes, value)
            End Set
        End Property

        ''' <summary>
        ''' Same null handling as Fk_TabelaRegisto: a null reads as 0, and AnoEconomcioHasValue
        ''' reports or changes nullness.
        ''' </summary>
        <XmlAttribute("AnoEconomcio")>
        Public Property AnoEconomcio As Integer
            Get
                Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEconomcio)
                If Not ret.HasValue Then
                    Return 0
                Else
                    Return ret.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.AnoEconomcio, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property AnoEconomcioHasValue As Boolean
            Set(value As Boolean)
                Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEconomcio)
                If Not value Then
                    SetColumnValue(Columns.AnoEconomcio, Nothing)
                ElseIf value And Not ret.HasValue Then
                    SetColumnValue(Columns.AnoEconomcio, 0)
                End If
            End Set
            Get
                Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoEconomcio)
                If Not ret.HasValue Then
                    Return False
                End If
                Return True
            End Get
        End Property
        <XmlAttribute("AnoLetivo")>
        Public Property AnoLetivo As String
            Get
                Return GetColumnValue(Of String)(Columns.AnoLetivo)
            End Get
            Set(value As String)
                SetColumnValue(Columns.AnoLetivo, value)
            End Set
        End Property

        ''' <summary>
        ''' A null CreatedOn reads as the year-1900 sentinel instead of failing, so callers
        ''' comparing dates should check CreatedOnHasValue first.
        ''' </summary>
        <XmlAttribute("CreatedOn")>
        Public Property CreatedOn As System.DateTime
            Get
                Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not ret.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return ret.Value
                End If
            End Get
            Set(value As System.DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property CreatedOnHasValue As Boolean
            Set(value As Boolean)
                Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not ret.HasValue Then
                    ' Turning HasValue on for a null column writes the same sentinel the getter
                    ' already returns, so the value read does not change; only its stored nullness
                    ' does.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
            Get
                Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not ret.HasValue Then
                    Return False
                End If
                Return True
            End Get
        End Property
        <XmlAttribute("CreatedBy")>
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Mirrors CreatedOn: a null reads as the year-1900 sentinel, and ModifiedOnHasValue
        ''' reports or changes nullness.
        ''' </summary>
        <XmlAttribute("ModifiedOn")>
        Public Property ModifiedOn As System.DateTime
            Get
                Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not ret.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return ret.Value
                End If
            End Get
            Set(value As System.DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property ModifiedOnHasValue As Boolean
            Set(value As Boolean)
                Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not ret.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
            Get
                Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not ret.HasValue Then
                    Return False
                End If
                Return True
            End Get
        End Property
        <XmlAttribute("ModifiedBy")>
        Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        <XmlAttribute("NomeFicheiro")>
        Public Property NomeFicheiro As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeFicheiro)
            End Get
            Set(value As String)
                SetColumnValue(Columns.NomeFicheiro, value)
            End Set
        End Property

        ''' <summary>
        ''' String and byte-array properties have no HasValue companion; they pass the column value
        ''' straight through with no substitution.
        ''' </summary>
        <XmlAttribute("Ficheiro")>
        Public Property Ficheiro As Byte()
            Get
                Return GetColumnValue(Of Byte())(Columns.Ficheiro)
            End Get
            Set(value As Byte())
                SetColumnValue(Columns.Ficheiro, value)
            End Set
        End Property

#End Region

#Region "Inserts And Updates"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varDescricaoLog As String, ByVal varFk_TabelaRegisto As Integer, ByVal varValorInicial As String, varAlteracoes As String, ByVal varAnoEconomcio As Integer, ByVal varAnoLetivo As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varNomeFicheiro As String, ByVal varFicheiro As Byte())
            ' A fresh record is marked new, so Save below issues an insert and PK_Log is left for
            ' the database to generate.
            Dim item As New Log()
            item.DescricaoLog = varDescricaoLog
            ' Each value goes through a typed setter taking a non-nullable type, so
            ' FK_TabelaRegisto, AnoEconomcio, CreatedOn and ModifiedOn are always stored with a
            ' value and are never null after Insert.
            item.Fk_TabelaRegisto = varFk_TabelaRegisto
            item.ValorInicial = varValorInicial
            item.Alteracoes = varAlteracoes
            item.AnoEconomcio = varAnoEconomcio
            item.AnoLetivo = varAnoLetivo
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.NomeFicheiro = varNomeFicheiro
            item.Ficheiro = varFicheiro

            ' Save is given the acting user's name: inside a web request it comes from the request
            ' user, otherwise from the current thread's principal.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_Log As Integer, ByVal varDescricaoLog As String, ByVal varFk_TabelaRegisto As Integer, ByVal varValorInicial As String, varAlteracoes As String, ByVal varAnoEconomcio As Integer, ByVal varAnoLetivo As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varNomeFicheiro As String, ByVal varFicheiro As Byte())
            ' Builds a detached record from the arguments instead of loading the row, so every
            ' column is overwritten with the given values, including ones the caller did not mean
            ' to change.
            Dim item As New Log()
            item.Pk_Log = varPk_Log
            item.DescricaoLog = varDescricaoLog
            item.Fk_TabelaRegisto = varFk_TabelaRegisto
            item.ValorInicial = varValorInicial
            item.Alteracoes = varAlteracoes
            item.AnoEconomcio = varAnoEconomcio
            item.AnoLetivo = varAnoLetivo
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.NomeFicheiro = varNomeFicheiro
            item.Ficheiro = varFicheiro
            ' The constructor marked the record new; clearing IsNew makes Save update the row
            ' whose PK_Log is varPk_Log instead of inserting a new one.
            item.IsNew = False

            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"
        ''' <summary>
        ''' Typed columns are looked up by position, so index 0 relies on PK_Log being added first
        ''' in GetTableSchema; reordering the Add calls would make these properties return the wrong
        ''' columns.
        ''' </summary>
        Public Shared ReadOnly Property Pk_LogColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoLogColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TabelaRegistoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property ValorInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property AlteracoesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property AnoEconomcioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLetivoColumn() As TableSchema.TableColumn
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
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property NomeFicheiroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property FicheiroColumn() As TableSchema.TableColumn
            Get
                ' Index 12 is the last column added, so a new column must be appended after
                ' Ficheiro in GetTableSchema to keep these indexes valid.
                Return Schema.Columns(12)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Column name strings used with GetColumnValue, SetColumnValue and LoadByParam; each is
        ''' spelled exactly as its ColumnName in GetTableSchema, for example PK_Log and
        ''' FK_TabelaRegisto.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' Visual Basic requires a Structure to declare at least one instance member, and this
            ''' field only meets that rule; the useful members are the shared strings.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_Log As String = "PK_Log"
            Public Shared DescricaoLog As String = "DescricaoLog"
            Public Shared Fk_TabelaRegisto As String = "FK_TabelaRegisto"
            Public Shared ValorInicial As String = "ValorInicial"
            Public Shared Alteracoes As String = "Alteracoes"
            Public Shared AnoEconomcio As String = "AnoEconomcio"
            Public Shared AnoLetivo As String = "AnoLetivo"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared NomeFicheiro As String = "NomeFicheiro"
            Public Shared Ficheiro As String = "Ficheiro"
        End Structure
#End Region

    End Class
#End Region
End Namespace
