Option Strict On
Option Explicit On

Imports System
Imports SubSonic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
'''<summary>
''' Record class for the PlanoAplicacaoVerbasLOG table.
'''</summary>
<Serializable()> _
Public Class PlanoAplicacaoVerbasLOG
    Inherits ActiveRecord(Of PlanoAplicacaoVerbasLOG)
#Region "Default Settings"
    ''' <summary>
    ''' The schema must exist before any column value is read or defaulted, so every constructor
    ''' calls this first.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' Delegates to GetTableSchema. After the first build its guard skips the whole body, so
        ' each later call from a constructor or from Schema only re-tests the initialization flag.
        GetTableSchema()
    End Sub
#End Region
#Region ".ctors and Default Settings"
    ''' <summary>
    ''' A new blank record: defaults are applied from the schema, and MarkNew makes the first Save
    ''' an insert.
    ''' </summary>
    Public Sub New()
        ' SetSQLProps must run before InitSetDefaults, because the defaults step needs the column
        ' definitions that GetTableSchema registers.
        SetSQLProps()
        ' Defaults are applied before MarkNew, so whatever SetDefaults puts into the columns is
        ' part of the record that the first Save inserts.
        InitSetDefaults()
        ' MarkNew runs last, after every column has been given its starting value, so the object
        ' leaves the constructor flagged as a new row.
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, column defaults come from ForceDefaults instead of
    ''' SetDefaults. When it is False, no defaults are applied at all. The item is still marked new
    ''' either way.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' This overload calls SetSQLProps directly and does not go through InitSetDefaults, so
        ' SetDefaults never runs on this path.
        SetSQLProps()
        ' The flag only picks which defaults step runs. It has no effect on the schema setup above
        ' or on the MarkNew call below.
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' This is a private wrapper around SetDefaults, shared by three of the four constructors. It
    ''' adds no logic of its own.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key equals keyID. Unlike the constructors above, this one does
    ''' not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        ' Even when loading an existing row, the schema is built first so that LoadByKey can find
        ' the key column and the column list.
        SetSQLProps()
        ' Defaults are applied before the load, so a column that LoadByKey fills ends up holding
        ' the loaded value, not the default.
        InitSetDefaults()
        ' keyID is compared with the PK_PlanoAplicacaoVerbasLOG column, the only column this
        ' schema marks as primary key.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column. Pass the database column name, for example Columns.Fk_Escola,
    ''' not a property name.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        ' This follows the same order as the key constructor: schema first, then defaults, then
        ' the load. Only the lookup column differs.
        SetSQLProps()
        InitSetDefaults()
        ' columnValue is typed Object, so the compiler cannot check it. The caller must pass a
        ' value that fits the column, for example an Integer for Columns.Ano or a String for
        ' Columns.TipoLog.
        LoadByParam(columnName, columnValue)
    End Sub
#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' The property is Shared, so a single table definition serves every instance and every static
    ''' helper, such as CreateQuery and the typed column properties.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Built lazily so that Schema, CreateQuery and the typed column properties work before
            ' any instance has been constructed.
            If BaseSchema Is Nothing Then
                ' Only the first access reaches this call. After GetTableSchema assigns
                ' BaseSchema, the Nothing test fails and the cached table is returned.
                SetSQLProps()
            End If
            ' The same TableSchema.Table object is returned every time, so anything that changes
            ' its columns changes them for every caller.
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Defines 20 columns in a fixed order. Each is created, configured and appended in turn, and
    ''' the typed column properties depend on that order.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' The guard builds and registers the schema only once, however many instances or static
        ' calls reach this point.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("PlanoAplicacaoVerbasLOG", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' The Columns collection must exist before any Add call below. Each Add appends at the
            ' next index, starting from 0.
            schema.Columns = New TableSchema.TableColumnCollection()
            ' Puts the table under dbo, the SQL Server default schema, on the provider named in
            ' the constructor call above.
            schema.SchemaName = "dbo"
        
            ' Each column is built with a reference to its owning table, then filled in field by
            ' field before it is added.
            Dim colvarPkPlanoAplicacaoVerbasLog As New TableSchema.TableColumn(schema)
            colvarPkPlanoAplicacaoVerbasLog.ColumnName = "PK_PlanoAplicacaoVerbasLOG"
            colvarPkPlanoAplicacaoVerbasLog.DataType = DbType.Int32
            ' MaxLength is 0 for every Int32, Double and DateTime column here. Only the AnsiString
            ' columns carry a length, 255.
            colvarPkPlanoAplicacaoVerbasLog.MaxLength = 0
            ' The database generates this key, so a new record leaves it unset until it has been
            ' saved.
            colvarPkPlanoAplicacaoVerbasLog.AutoIncrement = True
            ' This is the only column with IsNullable False, so it is the only Integer property
            ' below without a HasValue partner.
            colvarPkPlanoAplicacaoVerbasLog.IsNullable = False
            ' This is the single primary key. LoadByKey in the keyID constructor matches on it,
            ' and Update uses it to pick the row it overwrites.
            colvarPkPlanoAplicacaoVerbasLog.IsPrimaryKey = True
            ' IsForeignKey is False on every column, including FK_Escola, FK_PlanoAplicacaoVerbas
            ' and FK_Rubrica, and the ForeignKey Properties region is empty.
            colvarPkPlanoAplicacaoVerbasLog.IsForeignKey = False
            ' The key is not read-only even though it auto-increments, so Update can assign
            ' Pk_PlanoAplicacaoVerbasLOG to choose its target row.
            colvarPkPlanoAplicacaoVerbasLog.IsReadOnly = False
        
            ' As the first column added, it sits at index 0, which
            ' Pk_PlanoAplicacaoVerbasLOGColumn returns.
            schema.Columns.Add(colvarPkPlanoAplicacaoVerbasLog)
        
            Dim colvarTipoLog As New TableSchema.TableColumn(schema)
            colvarTipoLog.ColumnName = "TipoLog"
            ' AnsiString maps to a non-Unicode column of at most 255 characters. TipoLog,
            ' DescricaoRubrica, Utilizador, CreatedBy and ModifiedBy share this limit.
            colvarTipoLog.DataType = DbType.AnsiString
            colvarTipoLog.MaxLength = 255
            colvarTipoLog.AutoIncrement = False
            ' Every column after the key is nullable. That is why each Integer, Double and
            ' DateTime property below comes with a HasValue property that can tell null from a
            ' stored value.
            colvarTipoLog.IsNullable = True
            colvarTipoLog.IsPrimaryKey = False
            colvarTipoLog.IsForeignKey = False
            colvarTipoLog.IsReadOnly = False
        
            schema.Columns.Add(colvarTipoLog)
        
            Dim colvarFkEscola As New TableSchema.TableColumn(schema)
            colvarFkEscola.ColumnName = "FK_Escola"
            ' Int32 matches the Integer type of the Fk_Escola property, which reads the column as
            ' Nullable(Of Integer) so that null can be detected.
            colvarFkEscola.DataType = DbType.Int32
            colvarFkEscola.MaxLength = 0
            colvarFkEscola.AutoIncrement = False
            colvarFkEscola.IsNullable = True
            colvarFkEscola.IsPrimaryKey = False
            colvarFkEscola.IsForeignKey = False
            colvarFkEscola.IsReadOnly = False
        
            schema.Columns.Add(colvarFkEscola)
        
            Dim colvarAno As New TableSchema.TableColumn(schema)
            colvarAno.ColumnName = "Ano"
            ' No range is declared for Ano. Any Int32 can be stored, and 0 is also what a null Ano
            ' reads as through the Ano property.
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
        
            schema.Columns.Add(colvarAno)
        
            Dim colvarMes As New TableSchema.TableColumn(schema)
            colvarMes.ColumnName = "Mes"
            ' Mes is an unconstrained Int32, so values such as 0 or 13 are accepted. A null Mes
            ' also reads as 0.
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False
        
            schema.Columns.Add(colvarMes)
        
            Dim colvarFonteFinanc As New TableSchema.TableColumn(schema)
            colvarFonteFinanc.ColumnName = "FonteFinanc"
            ' FonteFinanc is a plain Int32 with no lookup declared in this schema. Any integer
            ' code is stored as given.
            colvarFonteFinanc.DataType = DbType.Int32
            colvarFonteFinanc.MaxLength = 0
            colvarFonteFinanc.AutoIncrement = False
            colvarFonteFinanc.IsNullable = True
            colvarFonteFinanc.IsPrimaryKey = False
            colvarFonteFinanc.IsForeignKey = False
            colvarFonteFinanc.IsReadOnly = False
        
            schema.Columns.Add(colvarFonteFinanc)
        
            Dim colvarFkPlanoAplicacaoVerbas As New TableSchema.TableColumn(schema)
            colvarFkPlanoAplicacaoVerbas.ColumnName = "FK_PlanoAplicacaoVerbas"
            ' Although the name starts with FK_, this column is declared like the other integer
            ' columns, with no relation attached.
            colvarFkPlanoAplicacaoVerbas.DataType = DbType.Int32
            colvarFkPlanoAplicacaoVerbas.MaxLength = 0
            colvarFkPlanoAplicacaoVerbas.AutoIncrement = False
            colvarFkPlanoAplicacaoVerbas.IsNullable = True
            colvarFkPlanoAplicacaoVerbas.IsPrimaryKey = False
            colvarFkPlanoAplicacaoVerbas.IsForeignKey = False
            colvarFkPlanoAplicacaoVerbas.IsReadOnly = False
        
            schema.Columns.Add(colvarFkPlanoAplicacaoVerbas)
        
            Dim colvarFkRubrica As New TableSchema.TableColumn(schema)
            colvarFkRubrica.ColumnName = "FK_Rubrica"
            colvarFkRubrica.DataType = DbType.Int32
            colvarFkRubrica.MaxLength = 0
            colvarFkRubrica.AutoIncrement = False
            colvarFkRubrica.IsNullable = True
            colvarFkRubrica.IsPrimaryKey = False
            colvarFkRubrica.IsForeignKey = False
            colvarFkRubrica.IsReadOnly = False
        
            schema.Columns.Add(colvarFkRubrica)
        
            Dim colvarDescricaoRubrica As New TableSchema.TableColumn(schema)
            colvarDescricaoRubrica.ColumnName = "DescricaoRubrica"
            ' DescricaoRubrica is kept as separate text beside FK_Rubrica. Nothing in this class
            ' fills it from, or checks it against, the rubric key.
            colvarDescricaoRubrica.DataType = DbType.AnsiString
            colvarDescricaoRubrica.MaxLength = 255
            colvarDescricaoRubrica.AutoIncrement = False
            colvarDescricaoRubrica.IsNullable = True
            colvarDescricaoRubrica.IsPrimaryKey = False
            colvarDescricaoRubrica.IsForeignKey = False
            colvarDescricaoRubrica.IsReadOnly = False
        
            schema.Columns.Add(colvarDescricaoRubrica)
        
            Dim colvarRequisitadoAcumuladoInicial As New TableSchema.TableColumn(schema)
            colvarRequisitadoAcumuladoInicial.ColumnName = "RequisitadoAcumuladoInicial"
            ' Double is binary floating point, so an amount such as 0.1 is held only
            ' approximately, and the sum of many amounts can differ from the exact decimal total
            ' in the last digits.
            colvarRequisitadoAcumuladoInicial.DataType = DbType.Double
            colvarRequisitadoAcumuladoInicial.MaxLength = 0
            colvarRequisitadoAcumuladoInicial.AutoIncrement = False
            colvarRequisitadoAcumuladoInicial.IsNullable = True
            colvarRequisitadoAcumuladoInicial.IsPrimaryKey = False
            colvarRequisitadoAcumuladoInicial.IsForeignKey = False
            colvarRequisitadoAcumuladoInicial.IsReadOnly = False
        
            schema.Columns.Add(colvarRequisitadoAcumuladoInicial)
        
            Dim colvarDispendidoAcumuladoInicial As New TableSchema.TableColumn(schema)
            colvarDispendidoAcumuladoInicial.ColumnName = "DispendidoAcumuladoInicial"
            ' This column has the same Double type, nullability and zero MaxLength as the other
            ' five amount columns at indexes 9 to 14.
            colvarDispendidoAcumuladoInicial.DataType = DbType.Double
            colvarDispendidoAcumuladoInicial.MaxLength = 0
            colvarDispendidoAcumuladoInicial.AutoIncrement = False
            colvarDispendidoAcumuladoInicial.IsNullable = True
            colvarDispendidoAcumuladoInicial.IsPrimaryKey = False
            colvarDispendidoAcumuladoInicial.IsForeignKey = False
            colvarDispendidoAcumuladoInicial.IsReadOnly = False
        
            schema.Columns.Add(colvarDispendidoAcumuladoInicial)
        
            Dim colvarEncargosMesInicial As New TableSchema.TableColumn(schema)
            colvarEncargosMesInicial.ColumnName = "EncargosMesInicial"
            colvarEncargosMesInicial.DataType = DbType.Double
            colvarEncargosMesInicial.MaxLength = 0
            colvarEncargosMesInicial.AutoIncrement = False
            colvarEncargosMesInicial.IsNullable = True
            colvarEncargosMesInicial.IsPrimaryKey = False
            colvarEncargosMesInicial.IsForeignKey = False
            colvarEncargosMesInicial.IsReadOnly = False
        
            schema.Columns.Add(colvarEncargosMesInicial)
        
            Dim colvarRequisitadoAcumulado As New TableSchema.TableColumn(schema)
            colvarRequisitadoAcumulado.ColumnName = "RequisitadoAcumulado"
            ' The Inicial columns and these three are separate columns. No code in this class
            ' links or computes one from another.
            colvarRequisitadoAcumulado.DataType = DbType.Double
            colvarRequisitadoAcumulado.MaxLength = 0
            colvarRequisitadoAcumulado.AutoIncrement = False
            colvarRequisitadoAcumulado.IsNullable = True
            colvarRequisitadoAcumulado.IsPrimaryKey = False
            colvarRequisitadoAcumulado.IsForeignKey = False
            colvarRequisitadoAcumulado.IsReadOnly = False
        
            schema.Columns.Add(colvarRequisitadoAcumulado)
        
            Dim colvarDispendidoAcumulado As New TableSchema.TableColumn(schema)
            colvarDispendidoAcumulado.ColumnName = "DispendidoAcumulado"
            colvarDispendidoAcumulado.DataType = DbType.Double
            colvarDispendidoAcumulado.MaxLength = 0
            colvarDispendidoAcumulado.AutoIncrement = False
            colvarDispendidoAcumulado.IsNullable = True
            colvarDispendidoAcumulado.IsPrimaryKey = False
            colvarDispendidoAcumulado.IsForeignKey = False
            colvarDispendidoAcumulado.IsReadOnly = False
        
            schema.Columns.Add(colvarDispendidoAcumulado)
        
            Dim colvarEncargosMes As New TableSchema.TableColumn(schema)
            colvarEncargosMes.ColumnName = "EncargosMes"
            colvarEncargosMes.DataType = DbType.Double
            colvarEncargosMes.MaxLength = 0
            colvarEncargosMes.AutoIncrement = False
            colvarEncargosMes.IsNullable = True
            colvarEncargosMes.IsPrimaryKey = False
            colvarEncargosMes.IsForeignKey = False
            colvarEncargosMes.IsReadOnly = False
        
            schema.Columns.Add(colvarEncargosMes)
        
            Dim colvarUtilizador As New TableSchema.TableColumn(schema)
            colvarUtilizador.ColumnName = "Utilizador"
            ' Utilizador is an ordinary text column. Insert and Update fill it only from their
            ' varUtilizador parameter, not from the identity name they pass to Save.
            colvarUtilizador.DataType = DbType.AnsiString
            colvarUtilizador.MaxLength = 255
            colvarUtilizador.AutoIncrement = False
            colvarUtilizador.IsNullable = True
            colvarUtilizador.IsPrimaryKey = False
            colvarUtilizador.IsForeignKey = False
            colvarUtilizador.IsReadOnly = False
        
            schema.Columns.Add(colvarUtilizador)
        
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
            ' CreatedBy is set only from the varCreatedBy parameter in Insert and Update. Nothing
            ' in this class fills it on its own.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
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
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
        
            schema.Columns.Add(colvarModifiedBy)
        
            ' BaseSchema is assigned before the provider registration, so Schema returns this
            ' table from here on.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("PlanoAplicacaoVerbasLOG", schema)
        End If
    End Sub
    
    ''' <summary>
    ''' Goes through Schema rather than BaseSchema so the table is initialized before the query is
    ''' built.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Each call builds a new Query, so conditions added to one query never carry over to
        ' another.
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
  
    ''' <summary>
    ''' The XML attribute takes the property spelling, Pk_, not the database column spelling, PK_.
    ''' Both names must be kept in step by hand if either changes.
    ''' </summary>
    <XmlAttribute("Pk_PlanoAplicacaoVerbasLOG")> _
    Public Property Pk_PlanoAplicacaoVerbasLOG() As Integer
        Get
            ' The key is not nullable, so it is read straight as Integer, without the Nullable
            ' check the other Integer columns use.
            Return GetColumnValue(Of Integer)(Columns.Pk_PlanoAplicacaoVerbasLOG)
        End Get
        Set(ByVal value As Integer)
            ' Update assigns this setter to name the row to overwrite. Insert leaves it untouched.
            SetColumnValue(Columns.Pk_PlanoAplicacaoVerbasLOG, value)
        End Set
    End Property
    
    ''' <summary>
    ''' String properties have no HasValue partner. The getter hands back what GetColumnValue
    ''' returns and swaps in no value for null.
    ''' </summary>
    <XmlAttribute("TipoLog")> _
    Public Property TipoLog() As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoLog)
        End Get
        Set(ByVal value As String)
            ' No length check happens here. Whether a string longer than the declared 255
            ' characters is accepted is left to Save and the database.
            SetColumnValue(Columns.TipoLog, value)
        End Set
    End Property
    
    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            ' A null FK_Escola reads as 0, because Return Nothing in a function typed Integer
            ' yields 0. Only Fk_EscolaHasValue can tell a null column from a stored 0. Ano, Mes,
            ' FonteFinanc, Fk_PlanoAplicacaoVerbas and Fk_Rubrica behave the same way.
            Dim result = (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola))
            ' HasValue is tested first because reading .Value on an empty Nullable throws
            ' InvalidOperationException.
            If Not result.HasValue Then
                Return Nothing
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' The setter takes a plain Integer, so it can never store null. Assigning 0 stores a
            ' real 0, and only Fk_EscolaHasValue = False clears the column.
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag out of XML, so a null column is serialized through the value
    ''' property as 0. Some other channel is needed to round-trip null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            ' The column is read again on every call, with no cached flag, so the result reflects
            ' the latest change made through either Fk_Escola or this property.
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes null. Setting True fills 0 only when the column is null and
            ' keeps any existing value. For example, 7 set True stays 7; set False it becomes
            ' null; set True again it becomes 0, not 7.
            Dim result = (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola))

            If Not value Then
                SetColumnValue(Columns.Fk_Escola, Nothing)
            ElseIf value And Not result.HasValue Then
                ' CInt(0) makes the filler an Integer, the same type that the Fk_Escola setter
                ' stores.
                SetColumnValue(Columns.Fk_Escola, CInt(0))
            End If
        End Set
    End Property

    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            ' This uses the same pattern as Fk_Escola: a null year and a stored 0 both read as 0
            ' here, and only AnoHasValue tells them apart.
            Dim result = (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano))
            If Not result.HasValue Then
                Return Nothing
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Any assignment leaves AnoHasValue True afterwards, even Ano = 0.
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result = (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano))

            If Not value Then
                SetColumnValue(Columns.Ano, Nothing)
            ElseIf value And Not result.HasValue Then
                ' This line is reached only when value is True and the column is null. The first
                ' operand of the ElseIf test is always True here, so the outcome depends on
                ' HasValue alone.
                SetColumnValue(Columns.Ano, CInt(0))
            End If
        End Set
    End Property

    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            Dim result = (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes))
            If Not result.HasValue Then
                Return Nothing
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' No check limits Mes to 1 through 12. For example, Mes = 13 is stored as 13.
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property MesHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result = (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Mes))

            If Not value Then
                SetColumnValue(Columns.Mes, Nothing)
            ElseIf value And Not result.HasValue Then
                ' After this fill, Mes still reads 0, just as it did while null. Only MesHasValue
                ' changes, from False to True.
                SetColumnValue(Columns.Mes, CInt(0))
            End If
        End Set
    End Property

    <XmlAttribute("FonteFinanc")> _
    Public Property FonteFinanc() As Integer
        Get
            Dim result = (GetColumnValue(Of System.Nullable(Of Integer))(Columns.FonteFinanc))
            If Not result.HasValue Then
                Return Nothing
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' FonteFinanc is stored exactly as given, and afterwards FonteFinancHasValue reads
            ' True.
            SetColumnValue(Columns.FonteFinanc, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FonteFinancHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.FonteFinanc).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result = (GetColumnValue(Of System.Nullable(Of Integer))(Columns.FonteFinanc))

            If Not value Then
                SetColumnValue(Columns.FonteFinanc, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.FonteFinanc, CInt(0))
            End If
        End Set
    End Property

    <XmlAttribute("Fk_PlanoAplicacaoVerbas")> _
    Public Property Fk_PlanoAplicacaoVerbas() As Integer
        Get
            Dim result = (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PlanoAplicacaoVerbas))
            If Not result.HasValue Then
                Return Nothing
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' No existence check is made here on the number. For example, Fk_PlanoAplicacaoVerbas
            ' = 99 is stored even if no such plan exists, unless the database itself refuses it on
            ' Save.
            SetColumnValue(Columns.Fk_PlanoAplicacaoVerbas, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_PlanoAplicacaoVerbasHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PlanoAplicacaoVerbas).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result = (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PlanoAplicacaoVerbas))

            If Not value Then
                ' Through this class, setting this flag to False is the only way to make the plan
                ' reference null, because the value setter cannot pass null.
                SetColumnValue(Columns.Fk_PlanoAplicacaoVerbas, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Fk_PlanoAplicacaoVerbas, CInt(0))
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Rubrica")> _
    Public Property Fk_Rubrica() As Integer
        Get
            Dim result = (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Rubrica))
            If Not result.HasValue Then
                Return Nothing
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Fk_Rubrica and DescricaoRubrica are set independently. Changing one leaves the other
            ' as it was.
            SetColumnValue(Columns.Fk_Rubrica, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_RubricaHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Rubrica).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result = (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Rubrica))

            If Not value Then
                SetColumnValue(Columns.Fk_Rubrica, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.Fk_Rubrica, CInt(0))
            End If
        End Set
    End Property

    <XmlAttribute("DescricaoRubrica")> _
    Public Property DescricaoRubrica() As String
        Get
            Return GetColumnValue(Of String)(Columns.DescricaoRubrica)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DescricaoRubrica, value)
        End Set
    End Property
    
    ''' <summary>
    ''' XmlSerializer writes Double attributes in a culture-independent format, so a value such as
    ''' 1234.5 uses a dot as the decimal separator whatever the server culture.
    ''' </summary>
    <XmlAttribute("RequisitadoAcumuladoInicial")> _
    Public Property RequisitadoAcumuladoInicial() As Double
        Get
            ' A null column reads as 0.0, the Double default. Only
            ' RequisitadoAcumuladoInicialHasValue separates null from a real zero amount, and the
            ' other Double columns work alike.
            Dim result = (GetColumnValue(Of System.Nullable(Of Double))(Columns.RequisitadoAcumuladoInicial))
            If Not result.HasValue Then
                Return Nothing
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' The setter passes any Double through unchanged, including negative amounts, NaN and
            ' infinity. No range is checked in this class.
            SetColumnValue(Columns.RequisitadoAcumuladoInicial, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RequisitadoAcumuladoInicialHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.RequisitadoAcumuladoInicial).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a null amount writes zero, and an amount already present is left
            ' untouched. Setting False clears it to null.
            Dim result = (GetColumnValue(Of System.Nullable(Of Double))(Columns.RequisitadoAcumuladoInicial))

            If Not value Then
                SetColumnValue(Columns.RequisitadoAcumuladoInicial, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.RequisitadoAcumuladoInicial, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DispendidoAcumuladoInicial")> _
    Public Property DispendidoAcumuladoInicial() As Double
        Get
            ' This uses the same null-to-zero reading as RequisitadoAcumuladoInicial. A null
            ' amount and a stored 0.0 both return 0.
            Dim result = (GetColumnValue(Of System.Nullable(Of Double))(Columns.DispendidoAcumuladoInicial))
            If Not result.HasValue Then
                Return Nothing
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' After this assignment, DispendidoAcumuladoInicialHasValue reads True, even if the
            ' value assigned was 0.
            SetColumnValue(Columns.DispendidoAcumuladoInicial, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DispendidoAcumuladoInicialHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.DispendidoAcumuladoInicial).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result = (GetColumnValue(Of System.Nullable(Of Double))(Columns.DispendidoAcumuladoInicial))

            If Not value Then
                SetColumnValue(Columns.DispendidoAcumuladoInicial, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.DispendidoAcumuladoInicial, 0)
            End If
        End Set
    End Property

    <XmlAttribute("EncargosMesInicial")> _
    Public Property EncargosMesInicial() As Double
        Get
            Dim result = (GetColumnValue(Of System.Nullable(Of Double))(Columns.EncargosMesInicial))
            If Not result.HasValue Then
                Return Nothing
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' EncargosMesInicial is stored as given. This class does not derive it from, or
            ' compare it with, EncargosMes.
            SetColumnValue(Columns.EncargosMesInicial, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property EncargosMesInicialHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.EncargosMesInicial).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result = (GetColumnValue(Of System.Nullable(Of Double))(Columns.EncargosMesInicial))

            If Not value Then
                SetColumnValue(Columns.EncargosMesInicial, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.EncargosMesInicial, 0)
            End If
        End Set
    End Property

    <XmlAttribute("RequisitadoAcumulado")> _
    Public Property RequisitadoAcumulado() As Double
        Get
            ' For example, a null RequisitadoAcumulado returns 0, and a stored 150.25 returns
            ' 150.25.
            Dim result = (GetColumnValue(Of System.Nullable(Of Double))(Columns.RequisitadoAcumulado))
            If Not result.HasValue Then
                Return Nothing
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.RequisitadoAcumulado, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RequisitadoAcumuladoHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.RequisitadoAcumulado).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result = (GetColumnValue(Of System.Nullable(Of Double))(Columns.RequisitadoAcumulado))

            If Not value Then
                SetColumnValue(Columns.RequisitadoAcumulado, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.RequisitadoAcumulado, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DispendidoAcumulado")> _
    Public Property DispendidoAcumulado() As Double
        Get
            Dim result = (GetColumnValue(Of System.Nullable(Of Double))(Columns.DispendidoAcumulado))
            If Not result.HasValue Then
                Return Nothing
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' Assigning a value here does not affect DispendidoAcumuladoInicial, even though the
            ' two names differ only by the suffix.
            SetColumnValue(Columns.DispendidoAcumulado, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DispendidoAcumuladoHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.DispendidoAcumulado).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result = (GetColumnValue(Of System.Nullable(Of Double))(Columns.DispendidoAcumulado))

            If Not value Then
                SetColumnValue(Columns.DispendidoAcumulado, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.DispendidoAcumulado, 0)
            End If
        End Set
    End Property

    <XmlAttribute("EncargosMes")> _
    Public Property EncargosMes() As Double
        Get
            Dim result = (GetColumnValue(Of System.Nullable(Of Double))(Columns.EncargosMes))
            If Not result.HasValue Then
                Return Nothing
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Double)
            ' EncargosMes is the last of the six amount columns, at index 14 in the typed column
            ' list.
            SetColumnValue(Columns.EncargosMes, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property EncargosMesHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.EncargosMes).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result = (GetColumnValue(Of System.Nullable(Of Double))(Columns.EncargosMes))

            If Not value Then
                SetColumnValue(Columns.EncargosMes, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.EncargosMes, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Utilizador")> _
    Public Property Utilizador() As String
        Get
            Return GetColumnValue(Of String)(Columns.Utilizador)
        End Get
        Set(ByVal value As String)
            ' Utilizador is stored as given, and Nothing is passed straight to SetColumnValue.
            SetColumnValue(Columns.Utilizador, value)
        End Set
    End Property
    
    ''' <summary>
    ''' XML serialization goes through this getter, and CreatedOnHasValue is excluded, so a null
    ''' CreatedOn is written to XML as the 1900 date instead of being left out.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null CreatedOn reads as 1 January 1900, not DateTime.MinValue. Code that tests for
            ' "no date" must use CreatedOnHasValue or compare against that exact date.
            Dim result = (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn))
            If Not result.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            ' The setter cannot clear the column. Assigning New DateTime(1900, 1, 1) stores that
            ' date as a real value, and CreatedOnHasValue then reads True.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result = (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn))

            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not result.HasValue Then
                ' The filler date is the same one the getter returns for null, so a filled date
                ' and a null date read alike through CreatedOn.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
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
    
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim result = (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn))
            If Not result.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            ' ModifiedOn is assigned only when a caller sets it, directly or through Insert or
            ' Update. No code in this class touches it on Save.
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim result = (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn))

            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not result.HasValue Then
                ' This mirrors the CreatedOn fill. The 1900 date written here matches what the
                ' ModifiedOn getter returns for null.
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
            ' ModifiedBy is stored as given, like CreatedBy. Nothing in this class ties it to the
            ' identity name passed to Save.
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

#End Region
#Region "ForeignKey Properties"
    
#End Region
#Region "Many To Many Helpers"
    
#End Region
#Region "ObjectDataSource support"
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varTipoLog As String,varFk_Escola As Integer,varAno As Integer,varMes As Integer,varFonteFinanc As Integer,varFk_PlanoAplicacaoVerbas As Integer,varFk_Rubrica As Integer,varDescricaoRubrica As String,varRequisitadoAcumuladoInicial As Double,varDispendidoAcumuladoInicial As Double,varEncargosMesInicial As Double,varRequisitadoAcumulado As Double,varDispendidoAcumulado As Double,varEncargosMes As Double,varUtilizador As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
        ' The parameterless constructor marks the item new, so Save inserts it and the database
        ' assigns the auto-increment key.
        Dim item As New PlanoAplicacaoVerbasLOG()
        
        ' The Integer, Double and DateTime parameters cannot carry null, so a row written here
        ' always has 0 or the passed date in those columns, never null.
        item.TipoLog = varTipoLog
        
        ' Every Integer property is assigned, so afterwards each HasValue property reads True. For
        ' example, Fk_EscolaHasValue is True even when varFk_Escola is 0.
        item.Fk_Escola = varFk_Escola
        
        item.Ano = varAno
        
        item.Mes = varMes
        
        item.FonteFinanc = varFonteFinanc
        
        item.Fk_PlanoAplicacaoVerbas = varFk_PlanoAplicacaoVerbas
        
        item.Fk_Rubrica = varFk_Rubrica
        
        ' String parameters may be Nothing and are handed to the setters unchanged.
        item.DescricaoRubrica = varDescricaoRubrica
        
        item.RequisitadoAcumuladoInicial = varRequisitadoAcumuladoInicial
        
        item.DispendidoAcumuladoInicial = varDispendidoAcumuladoInicial
        
        item.EncargosMesInicial = varEncargosMesInicial
        
        item.RequisitadoAcumulado = varRequisitadoAcumulado
        
        item.DispendidoAcumulado = varDispendidoAcumulado
        
        item.EncargosMes = varEncargosMes
        
        item.Utilizador = varUtilizador
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        ' The user name given to Save comes from the web request identity when one exists. Outside
        ' a request it falls back to the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            ' Save receives only the identity name string. The two branches differ only in where
            ' that name is read.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_PlanoAplicacaoVerbasLOG As Integer,varTipoLog As String,varFk_Escola As Integer,varAno As Integer,varMes As Integer,varFonteFinanc As Integer,varFk_PlanoAplicacaoVerbas As Integer,varFk_Rubrica As Integer,varDescricaoRubrica As String,varRequisitadoAcumuladoInicial As Double,varDispendidoAcumuladoInicial As Double,varEncargosMesInicial As Double,varRequisitadoAcumulado As Double,varDispendidoAcumulado As Double,varEncargosMes As Double,varUtilizador As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
        ' Update builds its item with the parameterless constructor, so defaults are applied and
        ' the item counts as new until IsNew is cleared below.
        Dim item As New PlanoAplicacaoVerbasLOG()
        
        ' The key must name an existing row; the database generates it and Insert never sets it.
        item.Pk_PlanoAplicacaoVerbasLOG = varPk_PlanoAplicacaoVerbasLOG
        
        ' Update assigns the same properties in the same order as Insert, with the key added
        ' first.
        item.TipoLog = varTipoLog
        
        item.Fk_Escola = varFk_Escola
        
        item.Ano = varAno
        
        item.Mes = varMes
        
        item.FonteFinanc = varFonteFinanc
        
        item.Fk_PlanoAplicacaoVerbas = varFk_PlanoAplicacaoVerbas
        
        item.Fk_Rubrica = varFk_Rubrica
        
        item.DescricaoRubrica = varDescricaoRubrica
        
        item.RequisitadoAcumuladoInicial = varRequisitadoAcumuladoInicial
        
        item.DispendidoAcumuladoInicial = varDispendidoAcumuladoInicial
        
        item.EncargosMesInicial = varEncargosMesInicial
        
        item.RequisitadoAcumulado = varRequisitadoAcumulado
        
        item.DispendidoAcumulado = varDispendidoAcumulado
        
        item.EncargosMes = varEncargosMes
        
        item.Utilizador = varUtilizador
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        ' The row is never read from the database. Marking the item not new makes Save update the
        ' row chosen by the key set above instead of inserting. Every property was assigned above,
        ' so each column takes the value passed, including CreatedOn and CreatedBy. Callers must
        ' pass current values for anything they do not mean to change.
        item.IsNew = false
        ' The identity name is chosen the same way as in Insert: the web request user if a request
        ' exists, otherwise the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region
#Region "Typed Columns"
    
    ''' <summary>
    ''' Each typed column property returns an object from the shared schema, so changing a returned
    ''' TableColumn changes that column for every user of Schema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_PlanoAplicacaoVerbasLOGColumn() As TableSchema.TableColumn
        Get
            ' These indexes follow the order of schema.Columns.Add in GetTableSchema. Adding,
            ' removing or reordering a column there shifts every index below.
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property TipoLogColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            ' Index 2 is FK_Escola, the third column added.
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property FonteFinancColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_PlanoAplicacaoVerbasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_RubricaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property DescricaoRubricaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    Public Shared ReadOnly Property RequisitadoAcumuladoInicialColumn() As TableSchema.TableColumn
        Get
            ' Index 9 is the first Double column. Indexes 9 through 14 hold the six amount columns
            ' in the order they were added.
            Return Schema.Columns(9)
        End Get
    End Property
    
    Public Shared ReadOnly Property DispendidoAcumuladoInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    
    Public Shared ReadOnly Property EncargosMesInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
    Public Shared ReadOnly Property RequisitadoAcumuladoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    
    Public Shared ReadOnly Property DispendidoAcumuladoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    
    Public Shared ReadOnly Property EncargosMesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property
    
    Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
        Get
            ' Index 15 is Utilizador. Indexes 16 through 19 hold CreatedOn, CreatedBy, ModifiedOn
            ' and ModifiedBy.
            Return Schema.Columns(15)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 19 is the last, since the schema holds 20 columns, indexes 0 through 19.
            Return Schema.Columns(19)
        End Get
    End Property
    
#End Region
#Region "Columns Struct"
    ''' <summary>
    ''' This structure only groups the column-name strings. The constructors, every property
    ''' accessor and callers of the two-argument constructor all use these names.
    ''' </summary>
    Public Structure Columns
        
        ''' <summary>
        ''' Each string must match the ColumnName set in GetTableSchema exactly, such as "FK_Escola"
        ''' and "PK_PlanoAplicacaoVerbasLOG", even though the property names are spelled Fk_ and
        ''' Pk_.
        ''' </summary>
        Public Shared Pk_PlanoAplicacaoVerbasLOG As String = "PK_PlanoAplicacaoVerbasLOG"
        Public Shared TipoLog As String = "TipoLog"
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared Ano As String = "Ano"
        Public Shared Mes As String = "Mes"
        Public Shared FonteFinanc As String = "FonteFinanc"
        ''' <summary>
        ''' The value uses the FK_ spelling, matching the schema column, even though the field is
        ''' named Fk_PlanoAplicacaoVerbas.
        ''' </summary>
        Public Shared Fk_PlanoAplicacaoVerbas As String = "FK_PlanoAplicacaoVerbas"
        Public Shared Fk_Rubrica As String = "FK_Rubrica"
        Public Shared DescricaoRubrica As String = "DescricaoRubrica"
        Public Shared RequisitadoAcumuladoInicial As String = "RequisitadoAcumuladoInicial"
        Public Shared DispendidoAcumuladoInicial As String = "DispendidoAcumuladoInicial"
        Public Shared EncargosMesInicial As String = "EncargosMesInicial"
        Public Shared RequisitadoAcumulado As String = "RequisitadoAcumulado"
        Public Shared DispendidoAcumulado As String = "DispendidoAcumulado"
        Public Shared EncargosMes As String = "EncargosMes"
        ''' <summary>
        ''' The names are Shared fields, not constants, and every accessor reads them at the moment
        ''' it runs.
        ''' </summary>
        Public Shared Utilizador As String = "Utilizador"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        ''' <summary>
        ''' ModifiedBy is the last name, matching the last column added in GetTableSchema.
        ''' </summary>
        Public Shared ModifiedBy As String = "ModifiedBy"
        
        ''' <summary>
        ''' A Visual Basic structure needs at least one instance member, and Shared fields do not
        ''' count. Removing this field stops the structure from compiling.
        ''' </summary>
        Dim x As Integer
    End Structure
#End Region
    
End Class
End Namespace
