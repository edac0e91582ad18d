' Maps one row of the PessoalCentroCustos table in the SubSonicProviderVencimentosP data provider
' to a SubSonic ActiveRecord object. The table schema is built once, stored in BaseSchema and
' registered with the provider. After that, constructors, CreateQuery and the positional column
' accessors all read that shared schema. Each typed property reads and writes its column through
' GetColumnValue/SetColumnValue, keyed by the name strings in the Columns structure. Nullable
' columns read as a fixed default when null and have a HasValue companion that tells a real null
' from that default. The shared Insert and Update helpers copy every column into a fresh object
' and Save it under the current user's identity name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
    ''' <summary>
    ''' Serializable active-record entity for a cost-centre assignment row. The class itself holds
    ''' no fields; all column state lives in the ActiveRecord base and is reached by column name.
    ''' </summary>
    <Serializable()> _
    Public Class PessoalCentroCusto
        Inherits ActiveRecord(Of PessoalCentroCusto)
        
        ''' <summary>
        ''' Builds an unsaved record: the schema is ensured first because SetDefaults and MarkNew
        ''' work against it. MarkNew makes a later Save issue an insert rather than an update.
        ''' </summary>
        Public Sub New()            
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub
        
        ''' <summary>
        ''' With useDatabaseDefaults = False no defaults are applied at all, unlike the
        ''' parameterless constructor, which always calls SetDefaults. With True the column defaults
        ''' are forced from the schema instead.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ' ForceDefaults replaces the SetDefaults call used by the other constructors; only
                ' one of the two default paths runs per instance.
                Me.ForceDefaults()
            End If
            ' Marking new after the defaults are set keeps the record an insert candidate
            ' regardless of which default path ran.
            MarkNew()
        End Sub
        
        ''' <summary>
        ''' Thin wrapper so every loading constructor applies defaults the same way before its load
        ''' call overwrites the loaded columns.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub
        
        ''' <summary>
        ''' Loads an existing row by primary key value; defaults are applied first so columns the
        ''' load does not fill still hold defaults. MarkNew is not called here, so the loaded object
        ''' saves as an update.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub
        
        ''' <summary>
        ''' Loads the first row whose named column equals columnValue. Pass one of the Columns
        ''' structure strings so the name matches the schema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()            
            LoadByParam(columnName,columnValue)
        End Sub
        
        ''' <summary>
        ''' Every constructor calls this first; it only delegates to GetTableSchema, whose own guard
        ''' makes repeated calls cheap after the first.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
        
        ''' <summary>
        ''' Lazily built shared schema. The first read on an empty BaseSchema triggers the full
        ''' build, so static callers such as CreateQuery or the column accessors work even before
        ''' any instance exists.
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
        ''' Builds the column metadata once per process: the IsSchemaInitialized guard skips the
        ''' whole body after the first successful build. The order of the Columns.Add calls fixes
        ''' the indexes 0 to 15 used by the Schema Accessor properties, so inserting or reordering a
        ''' column here shifts every index below it.
        ''' </summary>
        Private Shared Sub GetTableSchema()           
            If Not IsSchemaInitialized Then            
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("PessoalCentroCustos", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                ' A fresh collection is assigned before any Add; the TableColumn constructors
                ' below receive the schema object, so columns are tied to this table.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                
                ' Index 0. Auto-increment, non-nullable primary key, so the database assigns the
                ' value on insert; the Insert helper never sets it, while Update must supply it to
                ' find the row.
                Dim colvarPkPessoalCentroCustos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkPessoalCentroCustos.ColumnName = "PK_PessoalCentroCustos"
                colvarPkPessoalCentroCustos.DataType = DbType.Int32
                colvarPkPessoalCentroCustos.MaxLength = 0
                colvarPkPessoalCentroCustos.AutoIncrement = True
                colvarPkPessoalCentroCustos.IsNullable = False
                colvarPkPessoalCentroCustos.IsPrimaryKey = True
                colvarPkPessoalCentroCustos.IsForeignKey = False
                colvarPkPessoalCentroCustos.IsReadOnly = False
                schema.Columns.Add(colvarPkPessoalCentroCustos)
                
                ' Index 1. Nullable Int32, which is why its property has a HasValue companion and
                ' reads 0 when the column is null.
                Dim colvarFkPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkPessoal.ColumnName = "FK_Pessoal"
                colvarFkPessoal.DataType = DbType.Int32
                colvarFkPessoal.MaxLength = 0
                colvarFkPessoal.AutoIncrement = False
                colvarFkPessoal.IsNullable = True
                colvarFkPessoal.IsPrimaryKey = False
                colvarFkPessoal.IsForeignKey = False
                colvarFkPessoal.IsReadOnly = False
                schema.Columns.Add(colvarFkPessoal)
                
                ' Index 2. Nullable Int32; same null-to-0 reading as the other integer columns.
                Dim colvarAnoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoCivil.ColumnName = "AnoCivil"
                colvarAnoCivil.DataType = DbType.Int32
                colvarAnoCivil.MaxLength = 0
                colvarAnoCivil.AutoIncrement = False
                colvarAnoCivil.IsNullable = True
                colvarAnoCivil.IsPrimaryKey = False
                colvarAnoCivil.IsForeignKey = False
                colvarAnoCivil.IsReadOnly = False
                schema.Columns.Add(colvarAnoCivil)
                
                ' Index 3. Nullable Int32.
                Dim colvarAnoLetivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoLetivo.ColumnName = "AnoLetivo"
                colvarAnoLetivo.DataType = DbType.Int32
                colvarAnoLetivo.MaxLength = 0
                colvarAnoLetivo.AutoIncrement = False
                colvarAnoLetivo.IsNullable = True
                colvarAnoLetivo.IsPrimaryKey = False
                colvarAnoLetivo.IsForeignKey = False
                colvarAnoLetivo.IsReadOnly = False
                schema.Columns.Add(colvarAnoLetivo)
                
                ' Index 4. Nullable Int32.
                Dim colvarFkTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkTurma.ColumnName = "FK_Turma"
                colvarFkTurma.DataType = DbType.Int32
                colvarFkTurma.MaxLength = 0
                colvarFkTurma.AutoIncrement = False
                colvarFkTurma.IsNullable = True
                colvarFkTurma.IsPrimaryKey = False
                colvarFkTurma.IsForeignKey = False
                colvarFkTurma.IsReadOnly = False
                schema.Columns.Add(colvarFkTurma)
                
                ' Index 5. Non-Unicode string limited to 100 characters; being a reference type,
                ' its property returns Nothing for null and has no HasValue companion.
                Dim colvarDescricaoTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDescricaoTurma.ColumnName = "DescricaoTurma"
                colvarDescricaoTurma.DataType = DbType.AnsiString
                colvarDescricaoTurma.MaxLength = 100
                colvarDescricaoTurma.AutoIncrement = False
                colvarDescricaoTurma.IsNullable = True
                colvarDescricaoTurma.IsPrimaryKey = False
                colvarDescricaoTurma.IsForeignKey = False
                colvarDescricaoTurma.IsReadOnly = False
                schema.Columns.Add(colvarDescricaoTurma)
                
                ' Indexes 6 to 8 are three nullable Boolean flags; null reads as False through
                ' their properties.
                Dim colvarTurmaRegular As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTurmaRegular.ColumnName = "TurmaRegular"
                colvarTurmaRegular.DataType = DbType.Boolean
                colvarTurmaRegular.MaxLength = 0
                colvarTurmaRegular.AutoIncrement = False
                colvarTurmaRegular.IsNullable = True
                colvarTurmaRegular.IsPrimaryKey = False
                colvarTurmaRegular.IsForeignKey = False
                colvarTurmaRegular.IsReadOnly = False
                schema.Columns.Add(colvarTurmaRegular)
                
                ' Index 7, nullable Boolean.
                Dim colvarTurmaProfissional As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTurmaProfissional.ColumnName = "TurmaProfissional"
                colvarTurmaProfissional.DataType = DbType.Boolean
                colvarTurmaProfissional.MaxLength = 0
                colvarTurmaProfissional.AutoIncrement = False
                colvarTurmaProfissional.IsNullable = True
                colvarTurmaProfissional.IsPrimaryKey = False
                colvarTurmaProfissional.IsForeignKey = False
                colvarTurmaProfissional.IsReadOnly = False
                schema.Columns.Add(colvarTurmaProfissional)
                
                ' Index 8, nullable Boolean.
                Dim colvarTurmaEFA As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTurmaEFA.ColumnName = "TurmaEFA"
                colvarTurmaEFA.DataType = DbType.Boolean
                colvarTurmaEFA.MaxLength = 0
                colvarTurmaEFA.AutoIncrement = False
                colvarTurmaEFA.IsNullable = True
                colvarTurmaEFA.IsPrimaryKey = False
                colvarTurmaEFA.IsForeignKey = False
                colvarTurmaEFA.IsReadOnly = False
                schema.Columns.Add(colvarTurmaEFA)
                
                ' Index 9. Nullable Double; null reads as 0.
                Dim colvarPercentagemAfetacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPercentagemAfetacao.ColumnName = "PercentagemAfetacao"
                colvarPercentagemAfetacao.DataType = DbType.Double
                colvarPercentagemAfetacao.MaxLength = 0
                colvarPercentagemAfetacao.AutoIncrement = False
                colvarPercentagemAfetacao.IsNullable = True
                colvarPercentagemAfetacao.IsPrimaryKey = False
                colvarPercentagemAfetacao.IsForeignKey = False
                colvarPercentagemAfetacao.IsReadOnly = False
                schema.Columns.Add(colvarPercentagemAfetacao)
                
                ' Indexes 10 to 15 are audit columns in on/by pairs: three nullable DateTime
                ' columns and three 250-character AnsiString columns, alternating date then name.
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
                
                ' Index 11. AnsiString of up to 250 characters, matching ModifiedBy and DeletedBy.
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schema.Columns.Add(colvarCreatedBy)
                
                ' Index 12, nullable DateTime.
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
                
                ' Index 13, AnsiString 250.
                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)
                
                ' Index 14, nullable DateTime.
                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                schema.Columns.Add(colvarDeletedOn)
                
                ' Index 15, AnsiString 250; the last column, so DeletedByColumn reads Columns(15).
                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                schema.Columns.Add(colvarDeletedBy)
                
                ' Storing BaseSchema before registering the schema means Schema stops rebuilding
                ' from this point. The provider registration under the same table name and
                ' provider name used at construction lets later queries through that provider
                ' resolve this table.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("PessoalCentroCustos",schema)
            End If
        End Sub
        
        #Region "Query Accessor"
        ''' <summary>
        ''' Starts a SubSonic query against this table. Reading Schema rather than BaseSchema
        ''' guarantees the schema is built even when no instance was ever created.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
        #End Region
        
        #Region "Props"
          
        ''' <summary>
        ''' Primary key property; the column is non-nullable, so the value is read straight as
        ''' Integer with no null substitution.
        ''' </summary>
        <XmlAttribute("Pk_PessoalCentroCustos")> _
        Public Property Pk_PessoalCentroCustos As Integer
            Get
                ' Columns.Pk_PessoalCentroCustos holds the same string as the schema ColumnName,
                ' which is what lets the base class find the value.
                Return GetColumnValue(Of Integer)(Columns.Pk_PessoalCentroCustos)
            End Get
            Set
                SetColumnValue(Columns.Pk_PessoalCentroCustos, value)
            End Set
        End Property
          
        ''' <summary>
        ''' Reads the column as Nullable(Of Integer) and substitutes 0 for null. A stored 0 and a
        ''' null both read as 0, so use Fk_PessoalHasValue to tell them apart.
        ''' </summary>
        <XmlAttribute("Fk_Pessoal")> _
        Public Property Fk_Pessoal As Integer
            Get
                ' The column is fetched twice: once for the null test and once for the value
                ' returned when it is not null.
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal) Is Nothing, CType(0, Integer), GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal))
            End Get
            Set
                ' Assigning through this setter always stores a number, never null; clearing the
                ' column goes through Fk_PessoalHasValue = False.
                SetColumnValue(Columns.Fk_Pessoal, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Excluded from XML so serialization carries only the value attribute. Getter: True
        ''' exactly when the column is not null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_PessoalHasValue As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal) Is Nothing, False, True)
            End Get
            Set
                ' Setting True never overwrites an existing value; it only turns a null into 0.
                ' Example: column null, set True, then Fk_Pessoal reads 0 and HasValue reads True;
                ' set False, and the column is null again while Fk_Pessoal still reads 0.
                If value Then
                    If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal) Is Nothing Then
                        SetColumnValue(Columns.Fk_Pessoal, CType(0, Integer))
                    End If
                Else
                    ' Setting False stores Nothing, which the base class keeps as a database null
                    ' for this nullable column.
                    SetColumnValue(Columns.Fk_Pessoal, Nothing)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' Null reads as 0; pair with AnoCivilHasValue to tell a stored 0 from no value.
        ''' </summary>
        <XmlAttribute("AnoCivil")> _
        Public Property AnoCivil As Integer
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoCivil) Is Nothing, CType(0, Integer), GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoCivil))
            End Get
            Set
                SetColumnValue(Columns.AnoCivil, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Same contract as Fk_PessoalHasValue: True means non-null; setting True fills a null with
        ''' 0, and setting False clears to null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AnoCivilHasValue As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoCivil) Is Nothing, False, True)
            End Get
            Set
                If value Then
                    If GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoCivil) Is Nothing Then
                        SetColumnValue(Columns.AnoCivil, CType(0, Integer))
                    End If
                Else
                    SetColumnValue(Columns.AnoCivil, Nothing)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' Null reads as 0, as with the other integer columns.
        ''' </summary>
        <XmlAttribute("AnoLetivo")> _
        Public Property AnoLetivo As Integer
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLetivo) Is Nothing, CType(0, Integer), GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLetivo))
            End Get
            Set
                SetColumnValue(Columns.AnoLetivo, value)
            End Set
        End Property
        
        ''' <summary>
        ''' True when AnoLetivo holds a value; setting True leaves an existing value untouched.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AnoLetivoHasValue As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLetivo) Is Nothing, False, True)
            End Get
            Set
                If value Then
                    If GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoLetivo) Is Nothing Then
                        SetColumnValue(Columns.AnoLetivo, CType(0, Integer))
                    End If
                Else
                    SetColumnValue(Columns.AnoLetivo, Nothing)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' Null reads as 0; a 0 here cannot be told from a missing turma without Fk_TurmaHasValue.
        ''' </summary>
        <XmlAttribute("Fk_Turma")> _
        Public Property Fk_Turma As Integer
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma) Is Nothing, CType(0, Integer), GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma))
            End Get
            Set
                SetColumnValue(Columns.Fk_Turma, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Setting False is the only property path that writes null into FK_Turma.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_TurmaHasValue As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma) Is Nothing, False, True)
            End Get
            Set
                If value Then
                    If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma) Is Nothing Then
                        SetColumnValue(Columns.Fk_Turma, CType(0, Integer))
                    End If
                Else
                    SetColumnValue(Columns.Fk_Turma, Nothing)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' String column: the value is returned as is, so a null column comes back as Nothing
        ''' rather than an empty string.
        ''' </summary>
        <XmlAttribute("DescricaoTurma")> _
        Public Property DescricaoTurma As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoTurma)
            End Get
            Set
                SetColumnValue(Columns.DescricaoTurma, value)
            End Set
        End Property
          
        ''' <summary>
        ''' Nullable flag read as Boolean: both null and a stored False give False.
        ''' </summary>
        <XmlAttribute("TurmaRegular")> _
        Public Property TurmaRegular As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TurmaRegular) Is Nothing, CType(False, Boolean), GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TurmaRegular))
            End Get
            Set
                SetColumnValue(Columns.TurmaRegular, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Setting True on a null column stores False, which changes HasValue without changing what
        ''' TurmaRegular reads.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TurmaRegularHasValue As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TurmaRegular) Is Nothing, False, True)
            End Get
            Set
                If value Then
                    If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TurmaRegular) Is Nothing Then
                        SetColumnValue(Columns.TurmaRegular, CType(False, Boolean))
                    End If
                Else
                    SetColumnValue(Columns.TurmaRegular, Nothing)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' Null and False both read as False; use TurmaProfissionalHasValue to tell them apart.
        ''' </summary>
        <XmlAttribute("TurmaProfissional")> _
        Public Property TurmaProfissional As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TurmaProfissional) Is Nothing, CType(False, Boolean), GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TurmaProfissional))
            End Get
            Set
                SetColumnValue(Columns.TurmaProfissional, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Same fill-or-clear contract as the other HasValue properties, with False as the fill
        ''' value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TurmaProfissionalHasValue As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TurmaProfissional) Is Nothing, False, True)
            End Get
            Set
                If value Then
                    If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TurmaProfissional) Is Nothing Then
                        SetColumnValue(Columns.TurmaProfissional, CType(False, Boolean))
                    End If
                Else
                    SetColumnValue(Columns.TurmaProfissional, Nothing)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' Null and False both read as False.
        ''' </summary>
        <XmlAttribute("TurmaEFA")> _
        Public Property TurmaEFA As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TurmaEFA) Is Nothing, CType(False, Boolean), GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TurmaEFA))
            End Get
            Set
                SetColumnValue(Columns.TurmaEFA, value)
            End Set
        End Property
        
        ''' <summary>
        ''' True when TurmaEFA is non-null; setting True fills a null with False.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TurmaEFAHasValue As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TurmaEFA) Is Nothing, False, True)
            End Get
            Set
                If value Then
                    If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.TurmaEFA) Is Nothing Then
                        SetColumnValue(Columns.TurmaEFA, CType(False, Boolean))
                    End If
                Else
                    SetColumnValue(Columns.TurmaEFA, Nothing)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' Null reads as 0.0, the same as a stored zero percentage.
        ''' </summary>
        <XmlAttribute("PercentagemAfetacao")> _
        Public Property PercentagemAfetacao As Double
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.PercentagemAfetacao) Is Nothing, CType(0, Double), GetColumnValue(Of System.Nullable(Of Double))(Columns.PercentagemAfetacao))
            End Get
            Set
                SetColumnValue(Columns.PercentagemAfetacao, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Setting True fills a null with 0; setting False clears the column to null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property PercentagemAfetacaoHasValue As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.PercentagemAfetacao) Is Nothing, False, True)
            End Get
            Set
                If value Then
                    If GetColumnValue(Of System.Nullable(Of Double))(Columns.PercentagemAfetacao) Is Nothing Then
                        SetColumnValue(Columns.PercentagemAfetacao, 0)
                    End If
                Else
                    SetColumnValue(Columns.PercentagemAfetacao, Nothing)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' A null date reads as 1 January 1900 rather than throwing. A row whose stored date is
        ''' exactly that day reads the same as a null one; CreatedOnHasValue separates the two.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As Date
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn) Is Nothing, CType(New Date(1900, 1, 1), Date), GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn))
            End Get
            Set
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Setting True on a null column stores 1 January 1900, the same value the getter
        ''' substitutes, so the read value does not change.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn) Is Nothing, False, True)
            End Get
            Set
                If value Then
                    If GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn) Is Nothing Then
                        SetColumnValue(Columns.CreatedOn, CType(New Date(1900, 1, 1), Date))
                    End If
                Else
                    SetColumnValue(Columns.CreatedOn, Nothing)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' Returned as stored; null comes back as Nothing.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property
          
        ''' <summary>
        ''' Null reads as 1 January 1900, as with CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As Date
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn) Is Nothing, CType(New Date(1900, 1, 1), Date), GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn))
            End Get
            Set
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Fill value is 1 January 1900; setting False clears the column to null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn) Is Nothing, False, True)
            End Get
            Set
                If value Then
                    If GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn) Is Nothing Then
                        SetColumnValue(Columns.ModifiedOn, CType(New Date(1900, 1, 1), Date))
                    End If
                Else
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' Returned as stored; null comes back as Nothing.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property
          
        ''' <summary>
        ''' Null reads as 1 January 1900.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn As Date
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Date))(Columns.DeletedOn) Is Nothing, CType(New Date(1900, 1, 1), Date), GetColumnValue(Of System.Nullable(Of Date))(Columns.DeletedOn))
            End Get
            Set
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Same 1900 fill rule as the other date HasValue properties.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeletedOnHasValue As Boolean
            Get
                Return If(GetColumnValue(Of System.Nullable(Of Date))(Columns.DeletedOn) Is Nothing, False, True)
            End Get
            Set
                If value Then
                    If GetColumnValue(Of System.Nullable(Of Date))(Columns.DeletedOn) Is Nothing Then
                        SetColumnValue(Columns.DeletedOn, CType(New Date(1900, 1, 1), Date))
                    End If
                Else
                    SetColumnValue(Columns.DeletedOn, Nothing)
                End If
            End Set
        End Property
          
        ''' <summary>
        ''' Returned as stored; null comes back as Nothing.
        ''' </summary>
        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property
        
        #End Region
        
        #Region "Inline Methods"
        
        ''' <summary>
        ''' Creates and saves a new row in one call. Every non-key column is assigned, so the
        ''' integer, Boolean, Double and date columns are always written with a value and never null
        ''' by this path; only the three string arguments can carry Nothing. The key is left to the
        ''' database's auto-increment.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Pessoal As Integer,ByVal varAnoCivil As Integer,ByVal varAnoLetivo As Integer,ByVal varFk_Turma As Integer,ByVal varDescricaoTurma As String,ByVal varTurmaRegular As Boolean,ByVal varTurmaProfissional As Boolean,ByVal varTurmaEFA As Boolean,ByVal varPercentagemAfetacao As Double,ByVal varCreatedOn As Date,ByVal varCreatedBy As String,ByVal varModifiedOn As Date,ByVal varModifiedBy As String,ByVal varDeletedOn As Date,ByVal varDeletedBy As String)
            ' The parameterless constructor marks the object new and applies defaults, so Save
            ' performs an insert; every default is then overwritten by the assignments below.
            Dim item as New PessoalCentroCusto()
            
	        item.Fk_Pessoal = varFk_Pessoal
	        item.AnoCivil = varAnoCivil
	        item.AnoLetivo = varAnoLetivo
	        item.Fk_Turma = varFk_Turma
	        item.DescricaoTurma = varDescricaoTurma
	        item.TurmaRegular = varTurmaRegular
	        item.TurmaProfissional = varTurmaProfissional
	        item.TurmaEFA = varTurmaEFA
	        item.PercentagemAfetacao = varPercentagemAfetacao
	        item.CreatedOn = varCreatedOn
	        item.CreatedBy = varCreatedBy
	        item.ModifiedOn = varModifiedOn
	        item.ModifiedBy = varModifiedBy
	        item.DeletedOn = varDeletedOn
	        item.DeletedBy = varDeletedBy
	    
	        ' Inside a web request, the request user's identity name is passed to Save. Outside
	        ' one, such as a service or console thread, the current thread principal's name is
	        ' used instead.
	        If System.Web.HttpContext.Current IsNot Nothing Then
			    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		    Else
			    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		    End If
        End Sub
        
        ''' <summary>
        ''' Overwrites every column of the row whose key is varPk_PessoalCentroCustos without
        ''' loading it first. Every column, including the Created and Deleted audit pairs, is
        ''' replaced by the arguments, so callers must pass the existing values for any column they
        ''' mean to keep. Non-string columns are written with a value, never null.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_PessoalCentroCustos As Integer,ByVal varFk_Pessoal As Integer,ByVal varAnoCivil As Integer,ByVal varAnoLetivo As Integer,ByVal varFk_Turma As Integer,ByVal varDescricaoTurma As String,ByVal varTurmaRegular As Boolean,ByVal varTurmaProfissional As Boolean,ByVal varTurmaEFA As Boolean,ByVal varPercentagemAfetacao As Double,ByVal varCreatedOn As Date,ByVal varCreatedBy As String,ByVal varModifiedOn As Date,ByVal varModifiedBy As String,ByVal varDeletedOn As Date,ByVal varDeletedBy As String)
            ' Built with the parameterless constructor, so the object starts marked new; the key
            ' is then set by hand rather than loaded.
            Dim item as New PessoalCentroCusto()
            
	        ' The key must be set, because it is what identifies the row to update once the object
	        ' is no longer treated as new.
	        item.Pk_PessoalCentroCustos = varPk_PessoalCentroCustos
	        item.Fk_Pessoal = varFk_Pessoal
	        item.AnoCivil = varAnoCivil
	        item.AnoLetivo = varAnoLetivo
	        item.Fk_Turma = varFk_Turma
	        item.DescricaoTurma = varDescricaoTurma
	        item.TurmaRegular = varTurmaRegular
	        item.TurmaProfissional = varTurmaProfissional
	        item.TurmaEFA = varTurmaEFA
	        item.PercentagemAfetacao = varPercentagemAfetacao
	        item.CreatedOn = varCreatedOn
	        item.CreatedBy = varCreatedBy
	        item.ModifiedOn = varModifiedOn
	        item.ModifiedBy = varModifiedBy
	        item.DeletedOn = varDeletedOn
	        item.DeletedBy = varDeletedBy
	        
	        ' Must come after construction because the constructor calls MarkNew. Without clearing
	        ' IsNew, Save would attempt an insert with an explicit value for the auto-increment
	        ' key instead of updating the existing row.
	        item.IsNew = False
	        ' Same identity choice as Insert: the web user name when an HTTP context exists,
	        ' otherwise the thread principal's name.
	        If System.Web.HttpContext.Current IsNot Nothing Then
			    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		    Else
			    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		    End If
        End Sub
        
        #End Region
        
        #Region "Schema Accessor"
              
        ''' <summary>
        ''' Schema Accessor properties return column metadata by position, not by name. Each index
        ''' must match the order of Columns.Add in GetTableSchema; here index 0 is
        ''' PK_PessoalCentroCustos.
        ''' </summary>
        Public Shared ReadOnly Property Pk_PessoalCentroCustosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
              
        ''' <summary>
        ''' Index 1, added second in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
              
        ''' <summary>
        ''' Index 2.
        ''' </summary>
        Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
              
        ''' <summary>
        ''' Index 3.
        ''' </summary>
        Public Shared ReadOnly Property AnoLetivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
              
        ''' <summary>
        ''' Index 4.
        ''' </summary>
        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
              
        ''' <summary>
        ''' Index 5.
        ''' </summary>
        Public Shared ReadOnly Property DescricaoTurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
              
        ''' <summary>
        ''' Index 6.
        ''' </summary>
        Public Shared ReadOnly Property TurmaRegularColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
              
        ''' <summary>
        ''' Index 7.
        ''' </summary>
        Public Shared ReadOnly Property TurmaProfissionalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
              
        ''' <summary>
        ''' Index 8.
        ''' </summary>
        Public Shared ReadOnly Property TurmaEFAColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
              
        ''' <summary>
        ''' Index 9.
        ''' </summary>
        Public Shared ReadOnly Property PercentagemAfetacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
              
        ''' <summary>
        ''' Index 10, the first of the audit columns.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
              
        ''' <summary>
        ''' Index 11.
        ''' </summary>
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
              
        ''' <summary>
        ''' Index 12.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
              
        ''' <summary>
        ''' Index 13.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
              
        ''' <summary>
        ''' Index 14.
        ''' </summary>
        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property
              
        ''' <summary>
        ''' Index 15, the last column added, so the schema holds 16 columns.
        ''' </summary>
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property
        
        #End Region
        
        #Region "Columns Struct"
        ''' <summary>
        ''' Database column names used as keys by every property getter and setter and suitable for
        ''' LoadByParam. Each string must equal the ColumnName set in GetTableSchema, or value
        ''' lookups would miss the column.
        ''' </summary>
        Public Structure Columns
		
            Dim x As Integer
		
            ''' <summary>
            ''' Property names use Pk_ and Fk_ while the database names keep PK_ and FK_. These
            ''' strings, not the property names, must match the schema.
            ''' </summary>
            Public Shared Pk_PessoalCentroCustos As String = "PK_PessoalCentroCustos"
            Public Shared Fk_Pessoal As String = "FK_Pessoal"
            Public Shared AnoCivil As String = "AnoCivil"
            Public Shared AnoLetivo As String = "AnoLetivo"
            Public Shared Fk_Turma As String = "FK_Turma"
            Public Shared DescricaoTurma As String = "DescricaoTurma"
            Public Shared TurmaRegular As String = "TurmaRegular"
            Public Shared TurmaProfissional As String = "TurmaProfissional"
            Public Shared TurmaEFA As String = "TurmaEFA"
            Public Shared PercentagemAfetacao As String = "PercentagemAfetacao"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
            
        End Structure        
        #End Region        

    End Class    
End Namespace
