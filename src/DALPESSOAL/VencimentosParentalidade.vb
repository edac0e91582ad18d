Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities


Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' This is an ActiveRecord class which wraps the VencimentosParentalidade table.
	''' </summary>
    <Serializable()> _
    Public Class VencimentosParentalidade
        Inherits ActiveRecord(Of VencimentosParentalidade)
		
		
        ''' <summary>
        ''' Marks the record new so Save inserts it. SetDefaults fills values from the schema, which
        ''' SetSQLProps must have built first.
        ''' </summary>
        Public Sub New()
            ' On the first construction of any instance this builds and registers the table
            ' schema; each later instance reuses the same shared BaseSchema that GetTableSchema
            ' assigned.
            SetSQLProps()
            Me.InitSetDefaults()
            ' Insert depends on this marking. Update also uses this constructor, so it has to
            ' clear the marking again by setting IsNew to False.
            MarkNew()
        End Sub
        ''' <summary>
        ''' Unlike the parameterless constructor, this skips SetDefaults. With False, every column
        ''' stays unset until assigned; with True, ForceDefaults applies the database defaults
        ''' instead.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            ' The schema is needed here even though SetDefaults is skipped, because ForceDefaults
            ' and every later property assignment look columns up by name in it.
            SetSQLProps()
            If useDatabaseDefaults Then
                ' Within this class, Insert and Update do not use this constructor. Both go
                ' through the parameterless one, so neither of them applies database defaults this
                ' way.
                ForceDefaults()
            End If
            ' MarkNew is called whichever way the flag is set, so Save on an object built here
            ' inserts a new row.
            MarkNew()
        End Sub
		
#Region "Initialization Methodes"
		

        ''' <summary>
        ''' Only the parameterless, key and column constructors call this, and the Boolean
        ''' constructor does not. A change to default setup made here therefore reaches those three
        ''' paths and no others.
        ''' </summary>
        Private Sub InitSetDefaults()
            ' SetDefaults is an ActiveRecord member. It reads column information, so it can run
            ' only after SetSQLProps has built the schema.
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID. Because MarkNew is not called, a later
        ''' Save updates that row rather than inserting one.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            ' The schema must exist before LoadByKey, which matches keyID against the column
            ' flagged as primary key in GetTableSchema, PK_VencimentoParentalidade.
            SetSQLProps()
            ' Defaults are applied before loading, so values read from the matching row take their
            ' place.
            Me.InitSetDefaults()
            ' For example, New(42) loads the row whose PK_VencimentoParentalidade is 42.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by an arbitrary column. Pass a database column name, such as one from the Columns
        ''' structure, not a property name.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            ' As with the key constructor, the schema must exist before any column name can be
            ' resolved.
            SetSQLProps()
            Me.InitSetDefaults()
            ' For example, passing Columns.MesInicio and 3 loads a row whose MesInicio column
            ' holds 3.
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor and the Schema property call this first, so the table schema exists
        ''' before any column value is read or written.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            ' GetTableSchema does the work. This wrapper is Protected Shared, so it can be called
            ' from the shared Schema property as well as from the instance constructors.
            GetTableSchema()
        End Sub
		
#End Region
		
#Region "Schema and Query Accessor"
		
        ''' <summary>
        ''' Builds the schema lazily, so shared members such as the typed column accessors work
        ''' before any instance has been created.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' GetTableSchema is where BaseSchema is assigned, so calling SetSQLProps here
                ' fills it even when no constructor has run yet.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                ' Every typed column accessor and CreateQuery read the schema through this
                ' property rather than through BaseSchema directly.
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Runs only once per type because of the IsSchemaInitialized guard. Adding, removing or
        ''' reordering columns here changes the indexes used by the typed column accessors.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' All column building and the provider registration sit inside this guard, so a second
            ' pass through this method does not rebuild the columns.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosParentalidade", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                ' The order of the Add calls below sets each column's index. The key is 0 and
                ' ModifiedBy is 12, thirteen columns in all.
                schema.Columns = New TableSchema.TableColumnCollection()
                ' The table belongs to the dbo owner schema of the database reached through the
                ' named provider.
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_VencimentoParentalidade As New TableSchema.TableColumn(schema)
                ' The database name starts with "PK_" in upper case, while the property is
                ' Pk_VencimentoParentalidade. Queries need the database name, which is the value
                ' in Columns.
                colvarPk_VencimentoParentalidade.ColumnName = "PK_VencimentoParentalidade"
                ' Int32 here matches the Integer type of the Pk_VencimentoParentalidade property
                ' and the Integer parameter Update takes for it.
                colvarPk_VencimentoParentalidade.DataType = DbType.Int32
                ' MaxLength stays 0 for every numeric and date column. Only the two AnsiString
                ' columns set a length.
                colvarPk_VencimentoParentalidade.MaxLength = 0
                ' The database assigns this value on insert, which is why Insert never sets it.
                ' Update, by contrast, must be given an existing key.
                colvarPk_VencimentoParentalidade.AutoIncrement = True
                ' This is the only column declared non-nullable. Every other column allows NULL,
                ' which is why each numeric and date property below has a HasValue companion.
                colvarPk_VencimentoParentalidade.IsNullable = False
                ' LoadByKey and the update path of Save locate the row through the column flagged
                ' here, and it is the only column flagged as a key.
                colvarPk_VencimentoParentalidade.IsPrimaryKey = True
                ' No column in this schema is flagged as a foreign key, FK_Vencimento included.
                colvarPk_VencimentoParentalidade.IsForeignKey = False
                ' IsReadOnly is False for all thirteen columns, including this auto-incremented
                ' key.
                colvarPk_VencimentoParentalidade.IsReadOnly = False
                ' This is the first Add, so the column sits at index 0, the index
                ' Pk_VencimentoParentalidadeColumn returns.
                schema.Columns.Add(colvarPk_VencimentoParentalidade)

                Dim colvarFk_Vencimento As New TableSchema.TableColumn(schema)
                ' The database name has an upper-case FK_ prefix. It matches
                ' Columns.Fk_Vencimento, not the spelling of the property.
                colvarFk_Vencimento.ColumnName = "FK_Vencimento"
                colvarFk_Vencimento.DataType = DbType.Int32
                colvarFk_Vencimento.MaxLength = 0
                colvarFk_Vencimento.AutoIncrement = False
                ' Nullable, so a row may hold no value here. The Fk_Vencimento getter shows that
                ' case as 0.
                colvarFk_Vencimento.IsNullable = True
                colvarFk_Vencimento.IsPrimaryKey = False
                colvarFk_Vencimento.IsForeignKey = False
                colvarFk_Vencimento.IsReadOnly = False
                ' Second Add, index 1, returned by Fk_VencimentoColumn.
                schema.Columns.Add(colvarFk_Vencimento)

                ' Index 2, a nullable Int32 read through MesInicio.
                Dim colvarMesInicio As New TableSchema.TableColumn(schema)
                colvarMesInicio.ColumnName = "MesInicio"
                colvarMesInicio.DataType = DbType.Int32
                colvarMesInicio.MaxLength = 0
                colvarMesInicio.AutoIncrement = False
                colvarMesInicio.IsNullable = True
                colvarMesInicio.IsPrimaryKey = False
                colvarMesInicio.IsForeignKey = False
                colvarMesInicio.IsReadOnly = False
                schema.Columns.Add(colvarMesInicio)

                Dim colvarValorTotalMeses As New TableSchema.TableColumn(schema)
                colvarValorTotalMeses.ColumnName = "ValorTotalMeses"
                ' Index 3 and the first of the five Double columns. The others are at indexes 4,
                ' 6, 7 and 8.
                colvarValorTotalMeses.DataType = DbType.Double
                colvarValorTotalMeses.MaxLength = 0
                colvarValorTotalMeses.AutoIncrement = False
                colvarValorTotalMeses.IsNullable = True
                colvarValorTotalMeses.IsPrimaryKey = False
                colvarValorTotalMeses.IsForeignKey = False
                colvarValorTotalMeses.IsReadOnly = False
                schema.Columns.Add(colvarValorTotalMeses)

                Dim colvarValorSubsidio As New TableSchema.TableColumn(schema)
                colvarValorSubsidio.ColumnName = "ValorSubsidio"
                colvarValorSubsidio.DataType = DbType.Double
                colvarValorSubsidio.MaxLength = 0
                colvarValorSubsidio.AutoIncrement = False
                colvarValorSubsidio.IsNullable = True
                colvarValorSubsidio.IsPrimaryKey = False
                colvarValorSubsidio.IsForeignKey = False
                colvarValorSubsidio.IsReadOnly = False
                schema.Columns.Add(colvarValorSubsidio)

                ' Index 5. Together with FK_Vencimento and MesInicio, it is one of three nullable
                ' Int32 columns.
                Dim colvarTotalDias As New TableSchema.TableColumn(schema)
                colvarTotalDias.ColumnName = "TotalDias"
                colvarTotalDias.DataType = DbType.Int32
                colvarTotalDias.MaxLength = 0
                colvarTotalDias.AutoIncrement = False
                colvarTotalDias.IsNullable = True
                colvarTotalDias.IsPrimaryKey = False
                colvarTotalDias.IsForeignKey = False
                colvarTotalDias.IsReadOnly = False
                schema.Columns.Add(colvarTotalDias)

                Dim colvarTotalValorIliquido As New TableSchema.TableColumn(schema)
                colvarTotalValorIliquido.ColumnName = "TotalValorIliquido"
                colvarTotalValorIliquido.DataType = DbType.Double
                colvarTotalValorIliquido.MaxLength = 0
                colvarTotalValorIliquido.AutoIncrement = False
                colvarTotalValorIliquido.IsNullable = True
                colvarTotalValorIliquido.IsPrimaryKey = False
                colvarTotalValorIliquido.IsForeignKey = False
                colvarTotalValorIliquido.IsReadOnly = False
                schema.Columns.Add(colvarTotalValorIliquido)

                Dim colvarRetroactivoAno As New TableSchema.TableColumn(schema)
                colvarRetroactivoAno.ColumnName = "RetroactivoAno"
                colvarRetroactivoAno.DataType = DbType.Double
                colvarRetroactivoAno.MaxLength = 0
                colvarRetroactivoAno.AutoIncrement = False
                colvarRetroactivoAno.IsNullable = True
                colvarRetroactivoAno.IsPrimaryKey = False
                colvarRetroactivoAno.IsForeignKey = False
                colvarRetroactivoAno.IsReadOnly = False
                schema.Columns.Add(colvarRetroactivoAno)

                Dim colvarRetroactivoAnosAnteriores As New TableSchema.TableColumn(schema)
                colvarRetroactivoAnosAnteriores.ColumnName = "RetroactivoAnosAnteriores"
                colvarRetroactivoAnosAnteriores.DataType = DbType.Double
                colvarRetroactivoAnosAnteriores.MaxLength = 0
                colvarRetroactivoAnosAnteriores.AutoIncrement = False
                colvarRetroactivoAnosAnteriores.IsNullable = True
                colvarRetroactivoAnosAnteriores.IsPrimaryKey = False
                colvarRetroactivoAnosAnteriores.IsForeignKey = False
                colvarRetroactivoAnosAnteriores.IsReadOnly = False
                schema.Columns.Add(colvarRetroactivoAnosAnteriores)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' Index 9. Both DateTime columns map to DateTime properties whose getters
                ' substitute a fixed sentinel date for NULL.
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
                ' AnsiString maps to a non-Unicode string of at most 255 characters. The same rule
                ' applies to ModifiedBy.
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 255
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                ' Index 10, returned by CreatedByColumn.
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
                ' Index 11, returned by ModifiedOnColumn.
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
                ' Index 12 and the last Add. ModifiedByColumn depends on this being the final
                ' column in the collection.
                schema.Columns.Add(colvarModifiedBy)

                ' BaseSchema is assigned before the schema is registered with the provider.
                ' Registration lets queries that name only the table, and not this class, find
                ' these columns.
                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosParentalidade", schema)
            End If
        End Sub
		
#End Region

#Region "Props"
		
        ''' <summary>
        ''' The XML attribute names are the property names, so serialized data stays the same if
        ''' database column names change.
        ''' </summary>
        <XmlAttribute("Pk_VencimentoParentalidade")> _
        Public Property Pk_VencimentoParentalidade() As Integer
            Get
                ' The value is read as a plain Integer, without the Nullable fallback the other
                ' numeric columns use, because the key column is declared non-nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoParentalidade)
            End Get
            Set(ByVal value As Integer)
                ' Update assigns the key through this setter. Insert leaves it alone so that the
                ' database can generate it.
                SetColumnValue(Columns.Pk_VencimentoParentalidade, value)
            End Set
        End Property

        ''' <summary>
        ''' The setter always stores a concrete Integer, so assigning through this property never
        ''' produces NULL. Only Fk_VencimentoHasValue = False does that.
        ''' </summary>
        <XmlAttribute("Fk_Vencimento")> _
        Public Property Fk_Vencimento() As Integer
            Get
                ' A NULL column reads as 0, so 0 cannot be told apart from NULL here. Use
                ' Fk_VencimentoHasValue to tell them apart. Every nullable numeric property
                ' follows this pattern.
                Dim colvarFk_Vencimento As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
                If Not colvarFk_Vencimento.HasValue Then
                    Return 0
                Else
                    Return colvarFk_Vencimento.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Assigning 0 stores 0. After that, Fk_VencimentoHasValue reads True even though
                ' Fk_Vencimento still returns 0, just as it would for NULL.
                SetColumnValue(Columns.Fk_Vencimento, value)
            End Set
        End Property

        ''' <summary>
        ''' Not serialized. Setting it False writes NULL. Setting it True writes 0 only when the
        ''' column is currently NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_VencimentoHasValue() As Boolean
            Get
                ' This reads the raw nullable value rather than the Fk_Vencimento property, which
                ' would hide NULL behind 0.
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento).HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read before branching, and only the True branch uses it.
                Dim colvarFk_Vencimento As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
                If Not value Then
                    ' Nothing is passed as the column value. Afterwards Fk_Vencimento returns 0
                    ' and this property returns False.
                    SetColumnValue(Columns.Fk_Vencimento, Nothing)
                Else
                    ' An existing value is kept, so setting True on a column holding 12 leaves 12
                    ' in place.
                    If value And Not colvarFk_Vencimento.HasValue Then
                        ' CType yields an Integer 0, which matches the Int32 type declared for
                        ' this column.
                        SetColumnValue(Columns.Fk_Vencimento, CType(0, Integer))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as Fk_Vencimento. For example, a row with MesInicio NULL gives MesInicio 0
        ''' and MesInicioHasValue False. After MesInicio = 3, they read 3 and True.
        ''' </summary>
        <XmlAttribute("MesInicio")> _
        Public Property MesInicio() As Integer
            Get
                Dim colvarMesInicio As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.MesInicio)
                If Not colvarMesInicio.HasValue Then
                    Return 0
                Else
                    Return colvarMesInicio.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Like every numeric setter here, this cannot write NULL. Use MesInicioHasValue =
                ' False for that.
                SetColumnValue(Columns.MesInicio, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property MesInicioHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.MesInicio).HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim colvarMesInicio As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.MesInicio)
                If Not value Then
                    ' After this, MesInicio reads 0 again but MesInicioHasValue reads False.
                    SetColumnValue(Columns.MesInicio, Nothing)
                Else
                    If value And Not colvarMesInicio.HasValue Then
                        SetColumnValue(Columns.MesInicio, CType(0, Integer))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Stored as a binary floating-point Double, so decimal amounts such as 0.1 are held
        ''' approximately. The other monetary columns use the same type.
        ''' </summary>
        <XmlAttribute("ValorTotalMeses")> _
        Public Property ValorTotalMeses() As Double
            Get
                ' NULL becomes 0.0, so a stored 0.0 and a missing amount look the same through
                ' this getter.
                Dim colvarValorTotalMeses As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalMeses)
                If Not colvarValorTotalMeses.HasValue Then
                    Return 0
                Else
                    Return colvarValorTotalMeses.Value
                End If
            End Get
            Set(ByVal value As Double)
                ' The Double is stored as given, and no rounding is applied in this class.
                SetColumnValue(Columns.ValorTotalMeses, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion for ValorTotalMeses, following the same True and False rules as
        ''' Fk_VencimentoHasValue.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorTotalMesesHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalMeses).HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim colvarValorTotalMeses As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalMeses)
                If Not value Then
                    SetColumnValue(Columns.ValorTotalMeses, Nothing)
                Else
                    If value And Not colvarValorTotalMeses.HasValue Then
                        SetColumnValue(Columns.ValorTotalMeses, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same NULL-to-0 mapping as ValorTotalMeses. Check ValorSubsidioHasValue to tell a missing
        ''' amount from a zero one.
        ''' </summary>
        <XmlAttribute("ValorSubsidio")> _
        Public Property ValorSubsidio() As Double
            Get
                Dim colvarValorSubsidio As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorSubsidio)
                If Not colvarValorSubsidio.HasValue Then
                    Return 0
                Else
                    Return colvarValorSubsidio.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorSubsidio, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorSubsidioHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.ValorSubsidio).HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim colvarValorSubsidio As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorSubsidio)
                If Not value Then
                    SetColumnValue(Columns.ValorSubsidio, Nothing)
                Else
                    If value And Not colvarValorSubsidio.HasValue Then
                        SetColumnValue(Columns.ValorSubsidio, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' An Integer column read with the same NULL-to-0 rule as MesInicio, and cleared only
        ''' through TotalDiasHasValue.
        ''' </summary>
        <XmlAttribute("TotalDias")> _
        Public Property TotalDias() As Integer
            Get
                Dim colvarTotalDias As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TotalDias)
                If Not colvarTotalDias.HasValue Then
                    Return 0
                Else
                    Return colvarTotalDias.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.TotalDias, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TotalDiasHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.TotalDias).HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim colvarTotalDias As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TotalDias)
                If Not value Then
                    SetColumnValue(Columns.TotalDias, Nothing)
                Else
                    If value And Not colvarTotalDias.HasValue Then
                        SetColumnValue(Columns.TotalDias, CType(0, Integer))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same Double pattern as ValorTotalMeses. NULL reads as 0, and TotalValorIliquidoHasValue
        ''' tells the cases apart.
        ''' </summary>
        <XmlAttribute("TotalValorIliquido")> _
        Public Property TotalValorIliquido() As Double
            Get
                Dim colvarTotalValorIliquido As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalValorIliquido)
                If Not colvarTotalValorIliquido.HasValue Then
                    Return 0
                Else
                    Return colvarTotalValorIliquido.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TotalValorIliquido, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TotalValorIliquidoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.TotalValorIliquido).HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim colvarTotalValorIliquido As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalValorIliquido)
                If Not value Then
                    SetColumnValue(Columns.TotalValorIliquido, Nothing)
                Else
                    If value And Not colvarTotalValorIliquido.HasValue Then
                        SetColumnValue(Columns.TotalValorIliquido, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same Double pattern. A NULL RetroactivoAno reads as 0.
        ''' </summary>
        <XmlAttribute("RetroactivoAno")> _
        Public Property RetroactivoAno() As Double
            Get
                Dim colvarRetroactivoAno As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RetroactivoAno)
                If Not colvarRetroactivoAno.HasValue Then
                    Return 0
                Else
                    Return colvarRetroactivoAno.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.RetroactivoAno, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property RetroactivoAnoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.RetroactivoAno).HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim colvarRetroactivoAno As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RetroactivoAno)
                If Not value Then
                    SetColumnValue(Columns.RetroactivoAno, Nothing)
                Else
                    If value And Not colvarRetroactivoAno.HasValue Then
                        SetColumnValue(Columns.RetroactivoAno, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same Double pattern as RetroactivoAno, with its own HasValue companion below.
        ''' </summary>
        <XmlAttribute("RetroactivoAnosAnteriores")> _
        Public Property RetroactivoAnosAnteriores() As Double
            Get
                Dim colvarRetroactivoAnosAnteriores As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RetroactivoAnosAnteriores)
                If Not colvarRetroactivoAnosAnteriores.HasValue Then
                    Return 0
                Else
                    Return colvarRetroactivoAnosAnteriores.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.RetroactivoAnosAnteriores, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property RetroactivoAnosAnterioresHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.RetroactivoAnosAnteriores).HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim colvarRetroactivoAnosAnteriores As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RetroactivoAnosAnteriores)
                If Not value Then
                    SetColumnValue(Columns.RetroactivoAnosAnteriores, Nothing)
                Else
                    If value And Not colvarRetroactivoAnosAnteriores.HasValue Then
                        SetColumnValue(Columns.RetroactivoAnosAnteriores, 0)
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' The setter writes whatever DateTime it is given, so no date becomes NULL through this
        ''' property. CreatedOnHasValue = False is the only way to clear it here.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim colvarCreatedOn As DateTime
                ' A NULL date reads as 1 January 1900 rather than DateTime.MinValue. Callers
                ' comparing against a sentinel must use this value or CreatedOnHasValue.
                Dim colvarCreatedOnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not colvarCreatedOnValue.HasValue Then
                    colvarCreatedOn = CType(New DateTime(1900, 1, 1), DateTime)
                Else
                    colvarCreatedOn = colvarCreatedOnValue.Value
                End If
                Return colvarCreatedOn
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' This tells a NULL column apart from a stored sentinel date, which the CreatedOn getter
        ''' alone cannot do.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim colvarCreatedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                Else
                    If value And Not colvarCreatedOn.HasValue Then
                        ' Setting True on a NULL date writes the same 1900-01-01 sentinel that the
                        ' getter returns.
                        SetColumnValue(Columns.CreatedOn, CType(New DateTime(1900, 1, 1), DateTime))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' There is no HasValue companion, since Nothing itself already shows a NULL column.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Unlike the numeric properties, this returns Nothing for a NULL column instead of
                ' a default value.
                Dim colvarCreatedBy As String = GetColumnValue(Of String)(Columns.CreatedBy)
                Return colvarCreatedBy
            End Get
            Set(ByVal value As String)
                ' Assigning Nothing passes Nothing to SetColumnValue, the same value the HasValue
                ' setters use to clear a column.
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Mirrors CreatedOn. NULL reads as the same sentinel date, and ModifiedOnHasValue tells
        ''' the two cases apart.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim colvarModifiedOn As DateTime
                Dim colvarModifiedOnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not colvarModifiedOnValue.HasValue Then
                    colvarModifiedOn = CType(New DateTime(1900, 1, 1), DateTime)
                Else
                    colvarModifiedOn = colvarModifiedOnValue.Value
                End If
                Return colvarModifiedOn
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim colvarModifiedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                ' Clearing writes Nothing. ModifiedOn then reads the sentinel date, and this
                ' property reads False.
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                Else
                    If value And Not colvarModifiedOn.HasValue Then
                        SetColumnValue(Columns.ModifiedOn, CType(New DateTime(1900, 1, 1), DateTime))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Like CreatedBy, a NULL column comes back as Nothing, and there is no HasValue companion.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Dim colvarModifiedBy As String = GetColumnValue(Of String)(Columns.ModifiedBy)
                Return colvarModifiedBy
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property
		
		
#End Region
		
#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names, which are used by queries, LoadByParam and
		''' GetColumnValue. Each string must match the column name in the schema above exactly.
		''' </summary>
		Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, so this field
            ''' exists only to satisfy that rule.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' The upper-case PK_ prefix differs from the property name. Apart from Fk_Vencimento,
            ''' every other entry matches its property name exactly.
            ''' </summary>
            Public Shared Pk_VencimentoParentalidade As String = "PK_VencimentoParentalidade"
            Public Shared Fk_Vencimento As String = "FK_Vencimento"
            Public Shared MesInicio As String = "MesInicio"
            Public Shared ValorTotalMeses As String = "ValorTotalMeses"
            Public Shared ValorSubsidio As String = "ValorSubsidio"
            Public Shared TotalDias As String = "TotalDias"
            Public Shared TotalValorIliquido As String = "TotalValorIliquido"
            Public Shared RetroactivoAno As String = "RetroactivoAno"
            Public Shared RetroactivoAnosAnteriores As String = "RetroactivoAnosAnteriores"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            ''' <summary>
            ''' Thirteen names in all, one for each column added in GetTableSchema, in the same
            ''' order.
            ''' </summary>
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure
		
#End Region

#Region "Shared Query Methods"

        ''' <summary>
        ''' Every nullable column is written with a value, so none of them can be stored as NULL
        ''' through this method. Passing 0 stores 0.
        ''' </summary>
        Public Shared Sub Insert( _
                        ByVal varFk_Vencimento As Integer, _
                        ByVal varMesInicio As Integer, _
                        ByVal varValorTotalMeses As Double, _
                        ByVal varValorSubsidio As Double, _
                        ByVal varTotalDias As Integer, _
                        ByVal varTotalValorIliquido As Double, _
                        ByVal varRetroactivoAno As Double, _
                        ByVal varRetroactivoAnosAnteriores As Double, _
                        ByVal varCreatedOn As DateTime, _
                        ByVal varCreatedBy As String, _
                        ByVal varModifiedOn As DateTime, _
                        ByVal varModifiedBy As String)
            ' The parameterless constructor marks the item new, so Save issues an insert and the
            ' database assigns the primary key.
            Dim item As New VencimentosParentalidade()

            ' Each assignment goes through the property setter, so every nullable column receives
            ' a concrete value rather than NULL.
            item.Fk_Vencimento = varFk_Vencimento
            item.MesInicio = varMesInicio
            item.ValorTotalMeses = varValorTotalMeses
            item.ValorSubsidio = varValorSubsidio
            item.TotalDias = varTotalDias
            item.TotalValorIliquido = varTotalValorIliquido
            item.RetroactivoAno = varRetroactivoAno
            item.RetroactivoAnosAnteriores = varRetroactivoAnosAnteriores
            ' CreatedOn and ModifiedOn are taken from the caller. This method does not compute
            ' either of them itself.
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' HttpContext.Current is Nothing outside a web request, for example in a batch run, so
            ' the thread principal supplies the user name instead. In a web request the request
            ' user is used.
            If System.Web.HttpContext.Current Is Nothing Then
                ' Outside a web request, the user name passed to Save comes from the identity of
                ' the current thread principal.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            Else
                ' Within a request, the name comes from the identity of the request user.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            End If
        End Sub
	
        ''' <summary>
        ''' Overwrites every column of the row identified by varPk_VencimentoParentalidade,
        ''' including CreatedOn and CreatedBy. Callers must pass the existing values for any column
        ''' they mean to keep.
        ''' </summary>
        Public Shared Sub Update( _
                        ByVal varPk_VencimentoParentalidade As Integer, _
                        ByVal varFk_Vencimento As Integer, _
                        ByVal varMesInicio As Integer, _
                        ByVal varValorTotalMeses As Double, _
                        ByVal varValorSubsidio As Double, _
                        ByVal varTotalDias As Integer, _
                        ByVal varTotalValorIliquido As Double, _
                        ByVal varRetroactivoAno As Double, _
                        ByVal varRetroactivoAnosAnteriores As Double, _
                        ByVal varCreatedOn As DateTime, _
                        ByVal varCreatedBy As String, _
                        ByVal varModifiedOn As DateTime, _
                        ByVal varModifiedBy As String)
            ' The row is not read first. The object is built only from the arguments, so no prior
            ' values survive.
            Dim item As New VencimentosParentalidade()
            ' The key value decides which row is updated. With IsNew set to False below, Save does
            ' not generate a new key.
            item.Pk_VencimentoParentalidade = varPk_VencimentoParentalidade
            item.Fk_Vencimento = varFk_Vencimento
            item.MesInicio = varMesInicio
            item.ValorTotalMeses = varValorTotalMeses
            item.ValorSubsidio = varValorSubsidio
            item.TotalDias = varTotalDias
            item.TotalValorIliquido = varTotalValorIliquido
            item.RetroactivoAno = varRetroactivoAno
            item.RetroactivoAnosAnteriores = varRetroactivoAnosAnteriores
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            ' Without this, the item would stay marked new and Save would try an insert instead of
            ' updating the existing row.
            item.IsNew = False

            ' The user name is chosen the same way as in Insert, from the request user when there
            ' is a request and from the thread principal otherwise.
            If System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            Else
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            End If
        End Sub
		
#End Region
	
#Region "Typed Columns"
		
        ''' <summary>
        ''' Each index must match the position at which GetTableSchema adds that column. For
        ''' example, index 0 is the first column added, which is the primary key.
        ''' </summary>
        Public Shared ReadOnly Property Pk_VencimentoParentalidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
            Get
                ' Index 1, the second Add in GetTableSchema.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property MesInicioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property ValorTotalMesesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property ValorSubsidioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property TotalDiasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property TotalValorIliquidoColumn() As TableSchema.TableColumn
            Get
                ' Index 6, the TotalValorIliquido column added seventh.
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property RetroactivoAnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property RetroactivoAnosAnterioresColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 12, the final column. Appending a column after ModifiedBy keeps every
                ' index here valid, but adding one earlier shifts them.
                Return Schema.Columns(12)
            End Get
        End Property

#End Region
		
#Region "Query"
		
        ''' <summary>
        ''' Returns a query bound to this table's schema. It builds the schema first if necessary.
        ''' </summary>
        Public Shared Function CreateQuery() As SubSonic.Query
            ' Because Schema is shared, the query is bound to the same table definition that every
            ' instance of this class uses.
            Return New Query(Schema)
        End Function

#End Region
		
	End Class
End Namespace
