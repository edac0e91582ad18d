' Maps one row of the ArmazenamentoDadosAnalogoDisciplina table, in the dbo schema of the
' SubSonicProviderImagens provider, onto a SubSonic ActiveRecord object. The row has an
' auto-increment integer key, six nullable integer columns and four nullable audit columns. A
' shared table schema is built on the first construction or the first read of Schema, then
' registered with the provider. The typed properties, the typed column accessors and CreateQuery
' all read that shared schema. Records are created new or loaded by key or by a column value,
' changed through properties that read and write values by the names in the Columns structure, and
' saved by the shared Insert and Update helpers under the current user's name.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALIMAGENS
''' <summary>
''' This is an ActiveRecord class which wraps the ArmazenamentoDadosAnalogoDisciplina table.
''' </summary>
<Serializable()> _
Public Class ArmazenamentoDadosAnalogoDisciplina
    Inherits ActiveRecord(Of ArmazenamentoDadosAnalogoDisciplina)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds the shared schema first, because the default-setting and value access that follow
    ''' depend on it. MarkNew makes a later Save insert a row rather than update one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub


    ''' <summary>
    ''' Unlike the parameterless constructor, this skips InitSetDefaults. It applies the base
    ''' class's database defaults only when useDatabaseDefaults is True, and marks the record new in
    ''' either case.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Wraps the base class's SetDefaults so each constructor that wants defaults calls it the same
    ''' way, after SetSQLProps.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key equals keyID. The record is not marked new here, so it is
    ''' expected to come back as an existing row.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads through the base class's LoadByParam, matching columnName against columnValue.
    ''' columnName should be one of the names in the Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor and the Schema getter funnel through here, and GetTableSchema builds the
    ''' schema at most once.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Lazily builds the schema if no instance has been constructed yet. Shared callers such as
    ''' CreateQuery and the typed column properties can therefore use it without creating a record.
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
    ''' Builds the column definitions in a fixed order, and that order is relied on elsewhere. The
    ''' typed column properties fetch columns by index 0 to 10, so inserting, removing or reordering
    ''' a column here shifts every one of those indexes.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' The IsSchemaInitialized guard keeps repeated constructions from rebuilding the schema
        ' and registering it with the provider a second time.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("ArmazenamentoDadosAnalogoDisciplina", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkArmazenamentoDadosAnalogoDisciplina As New TableSchema.TableColumn(schema)
            colvarPkArmazenamentoDadosAnalogoDisciplina.ColumnName = "PK_ArmazenamentoDadosAnalogoDisciplina"
            colvarPkArmazenamentoDadosAnalogoDisciplina.DataType = DbType.Int32
            colvarPkArmazenamentoDadosAnalogoDisciplina.MaxLength = 0
            ' AutoIncrement marks the key as generated by the database, so inserts leave it out
            ' and the key is only meaningful after a save or load.
            colvarPkArmazenamentoDadosAnalogoDisciplina.AutoIncrement = True
            colvarPkArmazenamentoDadosAnalogoDisciplina.IsNullable = False
            colvarPkArmazenamentoDadosAnalogoDisciplina.IsPrimaryKey = True
            colvarPkArmazenamentoDadosAnalogoDisciplina.IsForeignKey = False
            colvarPkArmazenamentoDadosAnalogoDisciplina.IsReadOnly = False
            
            schema.Columns.Add(colvarPkArmazenamentoDadosAnalogoDisciplina)
            
            Dim colvarFkDisciplina As New TableSchema.TableColumn(schema)
            colvarFkDisciplina.ColumnName = "FK_Disciplina"
            colvarFkDisciplina.DataType = DbType.Int32
            colvarFkDisciplina.MaxLength = 0
            colvarFkDisciplina.AutoIncrement = False
            ' Every column except the key is declared nullable. The matching typed properties
            ' therefore read NULL and pair each value with a HasValue property.
            colvarFkDisciplina.IsNullable = True
            colvarFkDisciplina.IsPrimaryKey = False
            ' No column is flagged as a foreign key in this schema, whatever the FK_ prefix of the
            ' column name suggests.
            colvarFkDisciplina.IsForeignKey = False
            colvarFkDisciplina.IsReadOnly = False
            
            schema.Columns.Add(colvarFkDisciplina)
            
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
            
            Dim colvarValor1P As New TableSchema.TableColumn(schema)
            colvarValor1P.ColumnName = "Valor1P"
            colvarValor1P.DataType = DbType.Int32
            colvarValor1P.MaxLength = 0
            colvarValor1P.AutoIncrement = False
            colvarValor1P.IsNullable = True
            colvarValor1P.IsPrimaryKey = False
            colvarValor1P.IsForeignKey = False
            colvarValor1P.IsReadOnly = False
            
            schema.Columns.Add(colvarValor1P)
            
            Dim colvarValor2P As New TableSchema.TableColumn(schema)
            colvarValor2P.ColumnName = "Valor2P"
            colvarValor2P.DataType = DbType.Int32
            colvarValor2P.MaxLength = 0
            colvarValor2P.AutoIncrement = False
            colvarValor2P.IsNullable = True
            colvarValor2P.IsPrimaryKey = False
            colvarValor2P.IsForeignKey = False
            colvarValor2P.IsReadOnly = False
            
            schema.Columns.Add(colvarValor2P)
            
            Dim colvarValor3P As New TableSchema.TableColumn(schema)
            colvarValor3P.ColumnName = "Valor3P"
            colvarValor3P.DataType = DbType.Int32
            colvarValor3P.MaxLength = 0
            colvarValor3P.AutoIncrement = False
            colvarValor3P.IsNullable = True
            colvarValor3P.IsPrimaryKey = False
            colvarValor3P.IsForeignKey = False
            colvarValor3P.IsReadOnly = False
            
            schema.Columns.Add(colvarValor3P)
            
            Dim colvarAnoLectivo As New TableSchema.TableColumn(schema)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int32
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = True
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False
            
            schema.Columns.Add(colvarAnoLectivo)
            
            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' Both DateTime columns are nullable. Their properties substitute a fixed DateTime for
            ' NULL rather than returning Nothing.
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
            ' The two audit name columns are AnsiString with a limit of 50 characters, which
            ' bounds the user names stored in them.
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
            
            ' BaseSchema is assigned before the schema is registered with the provider, so the
            ' Schema getter sees it from this point on.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderImagens").AddSchema("ArmazenamentoDadosAnalogoDisciplina",schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a SubSonic Query against this table. Reading Schema here builds it if it does not
    ''' exist yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' The key getter reads a plain Integer with no null handling, because the column is declared
    ''' non-nullable.
    ''' </summary>
    <XmlAttribute("Pk_ArmazenamentoDadosAnalogoDisciplina")> _
    Public Property Pk_ArmazenamentoDadosAnalogoDisciplina() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ArmazenamentoDadosAnalogoDisciplina)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ArmazenamentoDadosAnalogoDisciplina, value)
        End Set
    End Property
    <XmlAttribute("Fk_Disciplina")> _
    Public Property Fk_Disciplina() As Integer
        Get
            ' A NULL column comes back as 0, so 0 cannot be told apart from NULL here.
            ' Fk_DisciplinaHasValue tells them apart.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Setting any Integer, including 0, stores a real value, so Fk_DisciplinaHasValue
            ' becomes True afterwards.
            SetColumnValue(Columns.Fk_Disciplina, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Excluded from XML serialization; it reports and controls whether FK_Disciplina holds NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_DisciplinaHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' The earlier state decides the True case. Setting True on a NULL column stores 0,
            ' while setting True on a column that already holds 7 keeps 7.
            Dim hasValueBefore As Boolean = Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina) Is Nothing

            ' Setting False always writes NULL and discards the current number.
            If Not value Then
                SetColumnValue(Columns.Fk_Disciplina, Nothing)
            ElseIf value And Not hasValueBefore Then
                SetColumnValue(Columns.Fk_Disciplina, 0)
            End If

        End Set
    End Property
    <XmlAttribute("Fk_Ano")> _
    Public Property Fk_Ano() As Integer
        Get
            ' Same null handling as Fk_Disciplina: a NULL FK_Ano reads as 0.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Ano, value)
        End Set
    End Property
      
    <XmlIgnore()> _
    Public Property Fk_AnoHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Setting True stores 0 only if FK_Ano was NULL, and setting False writes NULL.
            Dim hasValueBefore As Boolean = Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano) Is Nothing

            If Not value Then
                SetColumnValue(Columns.Fk_Ano, Nothing)
            ElseIf value And Not hasValueBefore Then
                SetColumnValue(Columns.Fk_Ano, 0)
            End If

        End Set
    End Property
    <XmlAttribute("Valor1P")> _
    Public Property Valor1P() As Integer
        Get
            ' Valor1P, Valor2P and Valor3P follow the same rule: NULL reads as 0, and the HasValue
            ' property is the only way to detect it.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Valor1P)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Valor1P, value)
        End Set
    End Property
       
    <XmlIgnore()> _
    Public Property Valor1PHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Valor1P) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Setting True leaves an existing Valor1P untouched and fills a NULL one with 0.
            Dim hasValueBefore As Boolean = Not GetColumnValue(Of Nullable(Of Integer))(Columns.Valor1P) Is Nothing

            If Not value Then
                SetColumnValue(Columns.Valor1P, Nothing)
            ElseIf value And Not hasValueBefore Then
                SetColumnValue(Columns.Valor1P, 0)
            End If

        End Set
    End Property
    <XmlAttribute("Valor2P")> _
    Public Property Valor2P() As Integer
        Get
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Valor2P)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Valor2P, value)
        End Set
    End Property
       
    <XmlIgnore()> _
    Public Property Valor2PHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Valor2P) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Setting False clears Valor2P to NULL; setting True only fills it with 0 when it was
            ' NULL.
            Dim hasValueBefore As Boolean = Not GetColumnValue(Of Nullable(Of Integer))(Columns.Valor2P) Is Nothing

            If Not value Then
                SetColumnValue(Columns.Valor2P, Nothing)
            ElseIf value And Not hasValueBefore Then
                SetColumnValue(Columns.Valor2P, 0)
            End If

        End Set
    End Property
    <XmlAttribute("Valor3P")> _
    Public Property Valor3P() As Integer
        Get
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Valor3P)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Valor3P, value)
        End Set
    End Property
       
    <XmlIgnore()> _
    Public Property Valor3PHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Valor3P) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a NULL Valor3P stores 0, while setting True on an existing value
            ' leaves it as it is.
            Dim hasValueBefore As Boolean = Not GetColumnValue(Of Nullable(Of Integer))(Columns.Valor3P) Is Nothing

            If Not value Then
                SetColumnValue(Columns.Valor3P, Nothing)
            ElseIf value And Not hasValueBefore Then
                SetColumnValue(Columns.Valor3P, 0)
            End If

        End Set
    End Property
    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo() As Integer
        Get
            ' A NULL AnoLectivo reads as 0, which is indistinguishable from a stored 0 without
            ' AnoLectivoHasValue.
            Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
            If Not result.HasValue Then
                Return 0
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property
       
    <XmlIgnore()> _
    Public Property AnoLectivoHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Setting True fills a NULL AnoLectivo with 0 and keeps any existing value.
            Dim hasValueBefore As Boolean = Not GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo) Is Nothing

            If Not value Then
                SetColumnValue(Columns.AnoLectivo, Nothing)
            ElseIf value And Not hasValueBefore Then
                SetColumnValue(Columns.AnoLectivo, 0)
            End If

        End Set
    End Property
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A NULL CreatedOn does not come back as Nothing. It reads as the DateTime constructed
            ' on the next line, the same value the HasValue setter writes.
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not result.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
       
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Setting True on a NULL CreatedOn stores the same fixed DateTime that the getter
            ' returns for NULL, so reading it afterwards gives the same result either way.
            Dim hasValueBefore As Boolean = Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing

            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not hasValueBefore Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If

        End Set
    End Property
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' Unlike the numeric and date properties, the string audit columns have no substitute
            ' value or HasValue pair, and NULL passes through as Nothing.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
       
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' A NULL ModifiedOn reads as the fixed DateTime constructed here, matching what
            ' ModifiedOnHasValue writes when set to True.
            Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not result.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return result.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
       
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Setting True stores the fixed DateTime only if ModifiedOn was NULL, and setting
            ' False writes NULL.
            Dim hasValueBefore As Boolean = Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing

            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not hasValueBefore Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If

        End Set
    End Property
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            ' Returns Nothing for a NULL ModifiedBy, as CreatedBy does.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
       
#End Region




#Region "Methods"

    ''' <summary>
    ''' Creates a new record from the arguments and saves it at once. Each numeric and date argument
    ''' is stored as a real value, so passing 0 stores 0 rather than NULL, and no argument can leave
    ''' one of those columns NULL.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Disciplina As Integer, ByVal varFk_Ano As Integer, ByVal varValor1P As Integer, ByVal varValor2P As Integer, ByVal varValor3P As Integer, ByVal varAnoLectivo As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New ArmazenamentoDadosAnalogoDisciplina()
        item.Fk_Disciplina = varFk_Disciplina
        item.Fk_Ano = varFk_Ano
        item.Valor1P = varValor1P
        item.Valor2P = varValor2P
        item.Valor3P = varValor3P
        item.AnoLectivo = varAnoLectivo
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' Saves under the web request's user name when running inside an ASP.NET request,
        ' otherwise under the current thread principal's name.
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the row with the given key without loading it first. Every column, including
    ''' CreatedOn and CreatedBy, takes the argument value, so callers must pass the values they want
    ''' to keep.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ArmazenamentoDadosAnalogoDisciplina As Integer, ByVal varFk_Disciplina As Integer, ByVal varFk_Ano As Integer, ByVal varValor1P As Integer, ByVal varValor2P As Integer, ByVal varValor3P As Integer, ByVal varAnoLectivo As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New ArmazenamentoDadosAnalogoDisciplina()
        item.Pk_ArmazenamentoDadosAnalogoDisciplina = varPk_ArmazenamentoDadosAnalogoDisciplina
        item.Fk_Disciplina = varFk_Disciplina
        item.Fk_Ano = varFk_Ano
        item.Valor1P = varValor1P
        item.Valor2P = varValor2P
        item.Valor3P = varValor3P
        item.AnoLectivo = varAnoLectivo
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' Clearing IsNew after the setters makes Save treat the record as an existing row to
        ' update rather than a new one to insert.
        item.IsNew = False

        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_ArmazenamentoDadosAnalogoDisciplinaColumn() As TableSchema.TableColumn
        Get
            ' The index refers to the order of columns added in GetTableSchema, where the key is
            ' added first.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
        Get
            ' Index 1 is FK_Disciplina because it is the second column added in GetTableSchema.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Valor1PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Valor2PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property Valor3PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            ' Index 6 is AnoLectivo, the seventh column added in GetTableSchema.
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
            ' Index 10 is ModifiedBy, the last of the eleven columns added in GetTableSchema.
            Return Schema.Columns(10)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names that the properties pass to GetColumnValue and
    ''' SetColumnValue. Each string must equal a ColumnName set in GetTableSchema.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A VB Structure must declare at least one instance field or event, and every other member
        ''' here is Shared.
        ''' </summary>
        Dim x As Int32
        ''' <summary>
        ''' The database name starts with uppercase PK_ even though the field name uses Pk_, and it
        ''' is this string that reaches the data layer.
        ''' </summary>
        Public Shared Pk_ArmazenamentoDadosAnalogoDisciplina As String = "PK_ArmazenamentoDadosAnalogoDisciplina"
        Public Shared Fk_Disciplina As String = "FK_Disciplina"
        Public Shared Fk_Ano As String = "FK_Ano"
        Public Shared Valor1P As String = "Valor1P"
        Public Shared Valor2P As String = "Valor2P"
        Public Shared Valor3P As String = "Valor3P"
        Public Shared AnoLectivo As String = "AnoLectivo"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region
End Class
End Namespace
