Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Active record class for the TempoServicoFaltaApagadaDC table.
''' </summary>
<Serializable()> _
Partial Public Class TempoServicoFaltaApagadaDC
    Inherits ActiveRecord(Of TempoServicoFaltaApagadaDC)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' New record with the class defaults applied through SetDefaults. MarkNew makes a later Save
    ''' insert a row.
    ''' </summary>
    Public Sub New()
        ' Every constructor calls SetSQLProps first, so the shared table definition is built and
        ' registered before SetDefaults, ForceDefaults or any load acts on this instance.
        SetSQLProps()
        ' Defaults are applied before MarkNew, so the record is flagged as new with its default
        ' values already in place.
        InitSetDefaults()
        ' MarkNew runs last, after the defaults. Insert relies on this flag to reach the insert
        ' path. Update builds its object through this same constructor and then clears the flag
        ' with IsNew = False to reach the update path.
        MarkNew()
    End Sub


    ''' <summary>
    ''' With True, ForceDefaults applies the column defaults. With False no defaults are set at all,
    ''' unlike the parameterless constructor, which always runs SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' The schema step comes first here as well, because ForceDefaults and MarkNew both work on
        ' a record whose table definition must already exist.
        SetSQLProps()
        ' Only this flag decides whether any defaults run. With False, neither ForceDefaults nor
        ' SetDefaults is called, so every column keeps whatever state the base record starts with
        ' until a property is assigned.
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        ' MarkNew is outside the If, so both True and False produce a record that a later Save
        ' will insert.
        MarkNew()
    End Sub

    ''' <summary>
    ''' InitSetDefaults only forwards to SetDefaults. The parameterless, key and column-value
    ''' constructors call it. The Boolean constructor does not.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose PK_TempoServicoFaltaApagadaDC equals keyID. Unlike the first two
    ''' constructors, this one does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        ' Order matters: defaults first, then the load. Columns filled from the loaded row replace
        ' the default values set just before.
        SetSQLProps()
        InitSetDefaults()
        ' keyID is matched against PK_TempoServicoFaltaApagadaDC, which the schema declares as an
        ' Int32 identity column, so an Int32 value is the matching type.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any single column. columnName should be one of the names in the Columns structure
    ''' so that it matches a column declared in the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        ' The schema has to exist before LoadByParam, because columnName is looked up among the
        ' columns that GetTableSchema declares.
        SetSQLProps()
        InitSetDefaults()
        ' The name passed here uses the database spelling. For example, Columns.Fk_Pessoal
        ' supplies "FK_Pessoal", not the property spelling "Fk_Pessoal".
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' SetSQLProps is the single entry used by every constructor and by Schema. It only forwards to
    ''' GetTableSchema, whose IsSchemaInitialized guard makes every call after the first return
    ''' without work.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' The call itself returns nothing. Its effect is the BaseSchema assignment and the
        ' provider registration made inside GetTableSchema.
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema lazily on first access. This is why shared members such as CreateQuery and
    ''' the column accessors work before any instance exists.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema stays Nothing until GetTableSchema reaches its final assignment. The
            ' first reader of Schema, whether CreateQuery, a column accessor or a constructor,
            ' therefore triggers the build.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            ' After the build, every caller receives the same table object. The column accessors
            ' and CreateQuery therefore all see one definition with one column order.
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the column list only while IsSchemaInitialized is False. Later calls return without
    ''' rebuilding or registering the schema again.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' The whole definition is assembled in the local schema variable and published to
        ' BaseSchema only at the end of this block. Until then, Schema still reads Nothing.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("TempoServicoFaltaApagadaDC", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            ' The collection starts empty, and each later Add appends. The order of the Add calls
            ' below therefore fixes each column's index, from 0 for the key to 24 for DeletedBy.
            schema.Columns = New TableSchema.TableColumnCollection()
            ' The table is placed in the dbo schema of the database reached through the
            ' SubSonicProviderInovarPessoal provider, the same provider named when the table
            ' object is created.
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_TempoServicoFaltaApagadaDC As New TableSchema.TableColumn(schema)
            ' This name must match both the database column and the string in
            ' Columns.Pk_TempoServicoFaltaApagadaDC, including the capital PK_ prefix, because
            ' values are read and written through that string.
            colvarPk_TempoServicoFaltaApagadaDC.ColumnName = "PK_TempoServicoFaltaApagadaDC"
            ' Int32 matches the Int32 type of the Pk_TempoServicoFaltaApagadaDC property.
            ' MaxLength 0 is used for every non-text column here, and only the AnsiString columns
            ' carry a length.
            colvarPk_TempoServicoFaltaApagadaDC.DataType = DbType.Int32
            colvarPk_TempoServicoFaltaApagadaDC.MaxLength = 0
            ' Identity key. Insert never sets it because the database assigns it, while Update
            ' relies on it to find the row.
            colvarPk_TempoServicoFaltaApagadaDC.AutoIncrement = True
            ' The key is the only column declared not nullable. Its property therefore reads a
            ' plain Int32 and has no HasValue companion.
            colvarPk_TempoServicoFaltaApagadaDC.IsNullable = False
            colvarPk_TempoServicoFaltaApagadaDC.IsPrimaryKey = True
            ' IsForeignKey is False for every column in this table, including the five whose names
            ' start with FK_. The schema records no relation to other tables.
            colvarPk_TempoServicoFaltaApagadaDC.IsForeignKey = False
            colvarPk_TempoServicoFaltaApagadaDC.IsReadOnly = False

            ' Added first, so the key sits at index 0, the position
            ' Pk_TempoServicoFaltaApagadaDCColumn reads.
            schema.Columns.Add(colvarPk_TempoServicoFaltaApagadaDC)

            Dim colvarFk_PessoalTempoServico As New TableSchema.TableColumn(schema)
            ' This column is added second, at index 1, which Fk_PessoalTempoServicoColumn reads.
            ' Its spelling must match Columns.Fk_PessoalTempoServico.
            colvarFk_PessoalTempoServico.ColumnName = "FK_PessoalTempoServico"
            colvarFk_PessoalTempoServico.DataType = DbType.Int32
            colvarFk_PessoalTempoServico.MaxLength = 0
            colvarFk_PessoalTempoServico.AutoIncrement = False
            ' Nullable, so its Int32 property turns null into 0, and
            ' Fk_PessoalTempoServicoHasValue reports whether a value is actually stored.
            colvarFk_PessoalTempoServico.IsNullable = True
            colvarFk_PessoalTempoServico.IsPrimaryKey = False
            colvarFk_PessoalTempoServico.IsForeignKey = False
            colvarFk_PessoalTempoServico.IsReadOnly = False

            schema.Columns.Add(colvarFk_PessoalTempoServico)

            Dim colvarFk_Pessoal As New TableSchema.TableColumn(schema)
            ' Index 2. FK_Pessoal follows the same nullable Int32 pattern as the column before it.
            colvarFk_Pessoal.ColumnName = "FK_Pessoal"
            colvarFk_Pessoal.DataType = DbType.Int32
            colvarFk_Pessoal.MaxLength = 0
            colvarFk_Pessoal.AutoIncrement = False
            colvarFk_Pessoal.IsNullable = True
            colvarFk_Pessoal.IsPrimaryKey = False
            colvarFk_Pessoal.IsForeignKey = False
            colvarFk_Pessoal.IsReadOnly = False

            schema.Columns.Add(colvarFk_Pessoal)

            Dim colvarProcesso As New TableSchema.TableColumn(schema)
            ' Index 3. Processo is a plain nullable Int32 with no FK_ prefix. It gets the same
            ' 0-for-null getter and HasValue flag.
            colvarProcesso.ColumnName = "Processo"
            colvarProcesso.DataType = DbType.Int32
            colvarProcesso.MaxLength = 0
            colvarProcesso.AutoIncrement = False
            colvarProcesso.IsNullable = True
            colvarProcesso.IsPrimaryKey = False
            colvarProcesso.IsForeignKey = False
            colvarProcesso.IsReadOnly = False

            schema.Columns.Add(colvarProcesso)

            Dim colvarNome As New TableSchema.TableColumn(schema)
            ' Index 4, the first text column. Text columns have no HasValue companion, because a
            ' String property can hold Nothing directly.
            colvarNome.ColumnName = "Nome"
            ' AnsiString maps to non-Unicode text. Nome and the description columns allow 255
            ' characters, AnoDescricao and TipoRegisto allow 50, and the audit user columns allow
            ' 250.
            colvarNome.DataType = DbType.AnsiString
            colvarNome.MaxLength = 255
            colvarNome.AutoIncrement = False
            colvarNome.IsNullable = True
            colvarNome.IsPrimaryKey = False
            colvarNome.IsForeignKey = False
            colvarNome.IsReadOnly = False

            schema.Columns.Add(colvarNome)

            Dim colvarAnoDescricao As New TableSchema.TableColumn(schema)
            ' Index 5, one of the two 50-character text columns, the other being TipoRegisto at
            ' index 6.
            colvarAnoDescricao.ColumnName = "AnoDescricao"
            colvarAnoDescricao.DataType = DbType.AnsiString
            colvarAnoDescricao.MaxLength = 50
            colvarAnoDescricao.AutoIncrement = False
            colvarAnoDescricao.IsNullable = True
            colvarAnoDescricao.IsPrimaryKey = False
            colvarAnoDescricao.IsForeignKey = False
            colvarAnoDescricao.IsReadOnly = False

            schema.Columns.Add(colvarAnoDescricao)

            Dim colvarTipoRegisto As New TableSchema.TableColumn(schema)
            ' Index 6.
            colvarTipoRegisto.ColumnName = "TipoRegisto"
            colvarTipoRegisto.DataType = DbType.AnsiString
            colvarTipoRegisto.MaxLength = 50
            colvarTipoRegisto.AutoIncrement = False
            colvarTipoRegisto.IsNullable = True
            colvarTipoRegisto.IsPrimaryKey = False
            colvarTipoRegisto.IsForeignKey = False
            colvarTipoRegisto.IsReadOnly = False

            schema.Columns.Add(colvarTipoRegisto)

            Dim colvarFk_FaltaInicial As New TableSchema.TableColumn(schema)
            ' Index 7. Indexes 7 to 11 hold the Inicial group: an Int32, a 255-character
            ' description and three Double amounts.
            colvarFk_FaltaInicial.ColumnName = "FK_FaltaInicial"
            colvarFk_FaltaInicial.DataType = DbType.Int32
            colvarFk_FaltaInicial.MaxLength = 0
            colvarFk_FaltaInicial.AutoIncrement = False
            colvarFk_FaltaInicial.IsNullable = True
            colvarFk_FaltaInicial.IsPrimaryKey = False
            colvarFk_FaltaInicial.IsForeignKey = False
            colvarFk_FaltaInicial.IsReadOnly = False

            schema.Columns.Add(colvarFk_FaltaInicial)

            Dim colvarDescricaoFaltaInicial As New TableSchema.TableColumn(schema)
            ' Index 8.
            colvarDescricaoFaltaInicial.ColumnName = "DescricaoFaltaInicial"
            colvarDescricaoFaltaInicial.DataType = DbType.AnsiString
            colvarDescricaoFaltaInicial.MaxLength = 255
            colvarDescricaoFaltaInicial.AutoIncrement = False
            colvarDescricaoFaltaInicial.IsNullable = True
            colvarDescricaoFaltaInicial.IsPrimaryKey = False
            colvarDescricaoFaltaInicial.IsForeignKey = False
            colvarDescricaoFaltaInicial.IsReadOnly = False

            schema.Columns.Add(colvarDescricaoFaltaInicial)

            Dim colvarDiasInicial As New TableSchema.TableColumn(schema)
            ' Index 9, the first Double column.
            colvarDiasInicial.ColumnName = "DiasInicial"
            ' Day, period and deduction amounts are stored as Double. Fractions such as 0.5 day
            ' fit, but sums can carry binary rounding: 0.1 + 0.2 is not exactly 0.3.
            colvarDiasInicial.DataType = DbType.Double
            colvarDiasInicial.MaxLength = 0
            colvarDiasInicial.AutoIncrement = False
            colvarDiasInicial.IsNullable = True
            colvarDiasInicial.IsPrimaryKey = False
            colvarDiasInicial.IsForeignKey = False
            colvarDiasInicial.IsReadOnly = False

            schema.Columns.Add(colvarDiasInicial)

            Dim colvarTemposInicial As New TableSchema.TableColumn(schema)
            ' Index 10.
            colvarTemposInicial.ColumnName = "TemposInicial"
            colvarTemposInicial.DataType = DbType.Double
            colvarTemposInicial.MaxLength = 0
            colvarTemposInicial.AutoIncrement = False
            colvarTemposInicial.IsNullable = True
            colvarTemposInicial.IsPrimaryKey = False
            colvarTemposInicial.IsForeignKey = False
            colvarTemposInicial.IsReadOnly = False

            schema.Columns.Add(colvarTemposInicial)

            Dim colvarDescontarInicial As New TableSchema.TableColumn(schema)
            ' Index 11, closing the Inicial group.
            colvarDescontarInicial.ColumnName = "DescontarInicial"
            colvarDescontarInicial.DataType = DbType.Double
            colvarDescontarInicial.MaxLength = 0
            colvarDescontarInicial.AutoIncrement = False
            colvarDescontarInicial.IsNullable = True
            colvarDescontarInicial.IsPrimaryKey = False
            colvarDescontarInicial.IsForeignKey = False
            colvarDescontarInicial.IsReadOnly = False

            schema.Columns.Add(colvarDescontarInicial)

            Dim colvarFk_Falta As New TableSchema.TableColumn(schema)
            ' Index 12. Indexes 12 to 16 repeat the types of the Inicial group at 7 to 11, one for
            ' one. FK_Falta pairs with FK_FaltaInicial, DescricaoFalta with DescricaoFaltaInicial,
            ' and Dias, Tempos and Descontar with their Inicial counterparts.
            colvarFk_Falta.ColumnName = "FK_Falta"
            colvarFk_Falta.DataType = DbType.Int32
            colvarFk_Falta.MaxLength = 0
            colvarFk_Falta.AutoIncrement = False
            colvarFk_Falta.IsNullable = True
            colvarFk_Falta.IsPrimaryKey = False
            colvarFk_Falta.IsForeignKey = False
            colvarFk_Falta.IsReadOnly = False

            schema.Columns.Add(colvarFk_Falta)

            Dim colvarDescricaoFalta As New TableSchema.TableColumn(schema)
            ' Index 13.
            colvarDescricaoFalta.ColumnName = "DescricaoFalta"
            colvarDescricaoFalta.DataType = DbType.AnsiString
            colvarDescricaoFalta.MaxLength = 255
            colvarDescricaoFalta.AutoIncrement = False
            colvarDescricaoFalta.IsNullable = True
            colvarDescricaoFalta.IsPrimaryKey = False
            colvarDescricaoFalta.IsForeignKey = False
            colvarDescricaoFalta.IsReadOnly = False

            schema.Columns.Add(colvarDescricaoFalta)

            Dim colvarDias As New TableSchema.TableColumn(schema)
            ' Index 14.
            colvarDias.ColumnName = "Dias"
            colvarDias.DataType = DbType.Double
            colvarDias.MaxLength = 0
            colvarDias.AutoIncrement = False
            colvarDias.IsNullable = True
            colvarDias.IsPrimaryKey = False
            colvarDias.IsForeignKey = False
            colvarDias.IsReadOnly = False

            schema.Columns.Add(colvarDias)

            Dim colvarTempos As New TableSchema.TableColumn(schema)
            ' Index 15.
            colvarTempos.ColumnName = "Tempos"
            colvarTempos.DataType = DbType.Double
            colvarTempos.MaxLength = 0
            colvarTempos.AutoIncrement = False
            colvarTempos.IsNullable = True
            colvarTempos.IsPrimaryKey = False
            colvarTempos.IsForeignKey = False
            colvarTempos.IsReadOnly = False

            schema.Columns.Add(colvarTempos)

            Dim colvarDescontar As New TableSchema.TableColumn(schema)
            ' Index 16, closing the second amount group.
            colvarDescontar.ColumnName = "Descontar"
            colvarDescontar.DataType = DbType.Double
            colvarDescontar.MaxLength = 0
            colvarDescontar.AutoIncrement = False
            colvarDescontar.IsNullable = True
            colvarDescontar.IsPrimaryKey = False
            colvarDescontar.IsForeignKey = False
            colvarDescontar.IsReadOnly = False

            schema.Columns.Add(colvarDescontar)

            Dim colvarFk_DiretorCiclo As New TableSchema.TableColumn(schema)
            ' Index 17. Another nullable Int32 declared with IsForeignKey False.
            colvarFk_DiretorCiclo.ColumnName = "FK_DiretorCiclo"
            colvarFk_DiretorCiclo.DataType = DbType.Int32
            colvarFk_DiretorCiclo.MaxLength = 0
            colvarFk_DiretorCiclo.AutoIncrement = False
            colvarFk_DiretorCiclo.IsNullable = True
            colvarFk_DiretorCiclo.IsPrimaryKey = False
            colvarFk_DiretorCiclo.IsForeignKey = False
            colvarFk_DiretorCiclo.IsReadOnly = False

            schema.Columns.Add(colvarFk_DiretorCiclo)

            Dim colvarNomeDiretorCiclo As New TableSchema.TableColumn(schema)
            ' Index 18, the last 255-character text column.
            colvarNomeDiretorCiclo.ColumnName = "NomeDiretorCiclo"
            colvarNomeDiretorCiclo.DataType = DbType.AnsiString
            colvarNomeDiretorCiclo.MaxLength = 255
            colvarNomeDiretorCiclo.AutoIncrement = False
            colvarNomeDiretorCiclo.IsNullable = True
            colvarNomeDiretorCiclo.IsPrimaryKey = False
            colvarNomeDiretorCiclo.IsForeignKey = False
            colvarNomeDiretorCiclo.IsReadOnly = False

            schema.Columns.Add(colvarNomeDiretorCiclo)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            ' Index 19. From here to index 24, three DateTime and AnsiString(250) pairs follow:
            ' Created, Modified and Deleted. Every one of them is nullable.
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
            ' Index 20.
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
            ' Index 21.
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
            ' Index 22.
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
            ' Index 23.
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False

            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
            ' Index 24, the last column added. DeletedByColumn reads this index, and the
            ' collection holds 25 columns in all.
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False

            schema.Columns.Add(colvarDeletedBy)


            ' BaseSchema is assigned here, so from this point the Schema property returns the
            ' stored table instead of calling SetSQLProps again.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("TempoServicoFaltaApagadaDC", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"

    ''' <summary>
    ''' Queries are built from Schema, so calling this alone is enough to build and register the
    ''' table definition.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Reading Schema here builds and registers the definition on first use. A query therefore
        ' works even if no instance of the class has been created yet.
        Return New Query(Schema)
    End Function

#End Region

#Region "Properties"


    ''' <summary>
    ''' The XML attribute name uses the property spelling Pk_, not the database spelling PK_.
    ''' Serialized output and database names differ in that prefix.
    ''' </summary>
    <XmlAttribute("Pk_TempoServicoFaltaApagadaDC")> _
    Public Property Pk_TempoServicoFaltaApagadaDC() As Int32
        Get
            ' This getter reads the value as a non-nullable Int32, consistent with the key being
            ' the only column declared with IsNullable False.
            Return GetColumnValue(Of Int32)(Columns.Pk_TempoServicoFaltaApagadaDC)
        End Get
        Set(ByVal value As Int32)
            ' Insert never assigns this property. Update assigns it before Save so that the row
            ' can be located by its key.
            SetColumnValue(Columns.Pk_TempoServicoFaltaApagadaDC, value)
        End Set
    End Property


    ''' <summary>
    ''' The XML attribute is written from the getter. A null column therefore serializes as 0, and
    ''' the null state is lost, because the HasValue flag is marked XmlIgnore.
    ''' </summary>
    <XmlAttribute("Fk_PessoalTempoServico")> _
    Public Property Fk_PessoalTempoServico() As Int32
        Get
            ' The column is nullable, but this getter turns null into 0. A row with no value and a
            ' row holding 0 therefore read the same. Check Fk_PessoalTempoServicoHasValue to tell
            ' them apart.
            Return GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_PessoalTempoServico).GetValueOrDefault
        End Get
        Set(ByVal value As Int32)
            ' The setter always stores a number. Assigning 0 records a real 0 and sets
            ' Fk_PessoalTempoServicoHasValue to True. Only Fk_PessoalTempoServicoHasValue = False
            ' stores null.
            SetColumnValue(Columns.Fk_PessoalTempoServico, value)
        End Set
    End Property

    ''' <summary>
    ''' Companion flag for the nullable column. Setting it to False stores null. Setting it to True
    ''' stores 0 only when the column is null and leaves an existing value alone. For example, null
    ''' then True gives 0, while 7 then True stays 7.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_PessoalTempoServicoHasValue() As Boolean
        Get
            ' This reads the same column as the main getter but keeps the Nullable wrapper, so a
            ' null column gives False instead of 0.
            Return GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_PessoalTempoServico).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read before either branch, so the True case can check whether
            ' the column is already filled and leave it unchanged.
            Dim tVal As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_PessoalTempoServico)
            If Not value Then
                SetColumnValue(Columns.Fk_PessoalTempoServico, Nothing)
            ElseIf value And Not tVal.HasValue Then
                SetColumnValue(Columns.Fk_PessoalTempoServico, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fk_Pessoal uses the same pair as Fk_PessoalTempoServico: a getter that turns null into 0 and
    ''' a HasValue flag that tells a stored 0 from null.
    ''' </summary>
    <XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal() As Int32
        Get
            ' A null column and a stored 0 both return 0 here. Only Fk_PessoalHasValue tells them
            ' apart.
            Return GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Pessoal).GetValueOrDefault
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_PessoalHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Pessoal).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Trace: with 12 stored, False stores null, after which Fk_Pessoal reads 0 and
            ' Fk_PessoalHasValue reads False. Setting True at that point stores 0, so the earlier
            ' 12 is not restored.
            Dim tVal As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Pessoal)
            If Not value Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            ElseIf value And Not tVal.HasValue Then
                SetColumnValue(Columns.Fk_Pessoal, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Processo")> _
    Public Property Processo() As Int32
        Get
            ' Like the other nullable Int32 columns, a null Processo reads as 0. ProcessoHasValue
            ' tells a missing value from a real 0.
            Return GetColumnValue(Of Nullable(Of Int32))(Columns.Processo).GetValueOrDefault
        End Get
        Set(ByVal value As Int32)
            ' Any Int32 is accepted as is, including negatives. No range is checked before the
            ' value reaches the column.
            SetColumnValue(Columns.Processo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ProcessoHasValue() As Boolean
        Get
            ' False here means Processo was never set or was cleared, even though the Processo
            ' property reads 0 in that case.
            Return GetColumnValue(Of Nullable(Of Int32))(Columns.Processo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tVal As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Processo)
            If Not value Then
                SetColumnValue(Columns.Processo, Nothing)
            ElseIf value And Not tVal.HasValue Then
                SetColumnValue(Columns.Processo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Nome")> _
    Public Property Nome() As String
        Get
            ' Text columns have no HasValue companion. The getter returns the stored String, and
            ' the 255-character limit from the schema is not checked in this property.
            Return GetColumnValue(Of String)(Columns.Nome)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nome, value)
        End Set
    End Property

    <XmlAttribute("AnoDescricao")> _
    Public Property AnoDescricao() As String
        Get
            Return GetColumnValue(Of String)(Columns.AnoDescricao)
        End Get
        Set(ByVal value As String)
            ' AnoDescricao is limited to 50 characters by the schema. The setter passes the value
            ' through without checking its length.
            SetColumnValue(Columns.AnoDescricao, value)
        End Set
    End Property

    <XmlAttribute("TipoRegisto")> _
    Public Property TipoRegisto() As String
        Get
            Return GetColumnValue(Of String)(Columns.TipoRegisto)
        End Get
        Set(ByVal value As String)
            ' TipoRegisto has the same 50-character schema limit, which this setter does not
            ' enforce.
            SetColumnValue(Columns.TipoRegisto, value)
        End Set
    End Property

    <XmlAttribute("Fk_FaltaInicial")> _
    Public Property Fk_FaltaInicial() As Int32
        Get
            ' Same null-to-0 reading as the other nullable Int32 columns. Check
            ' Fk_FaltaInicialHasValue before treating 0 as a real value.
            Return GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_FaltaInicial).GetValueOrDefault
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.Fk_FaltaInicial, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_FaltaInicialHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_FaltaInicial).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tVal As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_FaltaInicial)
            If Not value Then
                ' Storing Nothing is the only way through the properties to put null back into
                ' FK_FaltaInicial.
                SetColumnValue(Columns.Fk_FaltaInicial, Nothing)
            ElseIf value And Not tVal.HasValue Then
                SetColumnValue(Columns.Fk_FaltaInicial, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DescricaoFaltaInicial")> _
    Public Property DescricaoFaltaInicial() As String
        Get
            Return GetColumnValue(Of String)(Columns.DescricaoFaltaInicial)
        End Get
        Set(ByVal value As String)
            ' DescricaoFaltaInicial holds up to 255 characters in the schema, and nothing here
            ' trims or checks the value.
            SetColumnValue(Columns.DescricaoFaltaInicial, value)
        End Set
    End Property

    <XmlAttribute("DiasInicial")> _
    Public Property DiasInicial() As Double
        Get
            ' A null DiasInicial reads as 0.0, the same as a recorded zero, so only
            ' DiasInicialHasValue shows whether a value was stored.
            Return GetColumnValue(Of Nullable(Of Double))(Columns.DiasInicial).GetValueOrDefault
        End Get
        Set(ByVal value As Double)
            ' Any Double is stored as given. For example, 0.5 records half a day, and the column
            ' then reports DiasInicialHasValue as True.
            SetColumnValue(Columns.DiasInicial, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DiasInicialHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.DiasInicial).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DiasInicial)
            If Not value Then
                SetColumnValue(Columns.DiasInicial, Nothing)
            ElseIf value And Not tVal.HasValue Then
                ' True on a null column stores 0, so DiasInicial reads 0.0 afterwards, the same as
                ' before. The only visible change is DiasInicialHasValue becoming True.
                SetColumnValue(Columns.DiasInicial, 0)
            End If
        End Set
    End Property

    <XmlAttribute("TemposInicial")> _
    Public Property TemposInicial() As Double
        Get
            ' Like DiasInicial, a null TemposInicial reads as 0.0. TemposInicialHasValue separates
            ' a missing amount from a recorded zero.
            Return GetColumnValue(Of Nullable(Of Double))(Columns.TemposInicial).GetValueOrDefault
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TemposInicial, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TemposInicialHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.TemposInicial).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TemposInicial)
            If Not value Then
                SetColumnValue(Columns.TemposInicial, Nothing)
            ElseIf value And Not tVal.HasValue Then
                SetColumnValue(Columns.TemposInicial, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DescontarInicial")> _
    Public Property DescontarInicial() As Double
        Get
            ' A null DescontarInicial reads as 0.0. When the amounts are summed, a missing value
            ' therefore adds nothing rather than failing.
            Return GetColumnValue(Of Nullable(Of Double))(Columns.DescontarInicial).GetValueOrDefault
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.DescontarInicial, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DescontarInicialHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.DescontarInicial).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DescontarInicial)
            If Not value Then
                SetColumnValue(Columns.DescontarInicial, Nothing)
            ElseIf value And Not tVal.HasValue Then
                SetColumnValue(Columns.DescontarInicial, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Falta")> _
    Public Property Fk_Falta() As Int32
        Get
            ' FK_Falta pairs with FK_FaltaInicial and reads null as 0 in the same way.
            Return GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Falta).GetValueOrDefault
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.Fk_Falta, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_FaltaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Falta).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tVal As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Falta)
            If Not value Then
                SetColumnValue(Columns.Fk_Falta, Nothing)
            ElseIf value And Not tVal.HasValue Then
                SetColumnValue(Columns.Fk_Falta, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DescricaoFalta")> _
    Public Property DescricaoFalta() As String
        Get
            ' DescricaoFalta is the 255-character text paired with DescricaoFaltaInicial.
            Return GetColumnValue(Of String)(Columns.DescricaoFalta)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DescricaoFalta, value)
        End Set
    End Property

    <XmlAttribute("Dias")> _
    Public Property Dias() As Double
        Get
            ' Dias pairs with DiasInicial. Both read null as 0.0, so comparing them cannot show
            ' whether either one was ever set without the two HasValue flags.
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Dias).GetValueOrDefault
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Dias, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DiasHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Dias).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Dias)
            If Not value Then
                SetColumnValue(Columns.Dias, Nothing)
            ElseIf value And Not tVal.HasValue Then
                SetColumnValue(Columns.Dias, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Tempos")> _
    Public Property Tempos() As Double
        Get
            ' Tempos reads null as 0.0. TemposHasValue tells the two cases apart.
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Tempos).GetValueOrDefault
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Tempos, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TemposHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Tempos).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Tempos)
            If Not value Then
                SetColumnValue(Columns.Tempos, Nothing)
            ElseIf value And Not tVal.HasValue Then
                SetColumnValue(Columns.Tempos, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Descontar")> _
    Public Property Descontar() As Double
        Get
            ' Descontar reads null as 0.0, like DescontarInicial.
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Descontar).GetValueOrDefault
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Descontar, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DescontarHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Descontar).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Descontar)
            If Not value Then
                SetColumnValue(Columns.Descontar, Nothing)
            ElseIf value And Not tVal.HasValue Then
                SetColumnValue(Columns.Descontar, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_DiretorCiclo")> _
    Public Property Fk_DiretorCiclo() As Int32
        Get
            ' FK_DiretorCiclo reads null as 0, and Fk_DiretorCicloHasValue tells a missing value
            ' from a stored 0.
            Return GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_DiretorCiclo).GetValueOrDefault
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.Fk_DiretorCiclo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_DiretorCicloHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_DiretorCiclo).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tVal As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_DiretorCiclo)
            If Not value Then
                SetColumnValue(Columns.Fk_DiretorCiclo, Nothing)
            ElseIf value And Not tVal.HasValue Then
                SetColumnValue(Columns.Fk_DiretorCiclo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("NomeDiretorCiclo")> _
    Public Property NomeDiretorCiclo() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeDiretorCiclo)
        End Get
        Set(ByVal value As String)
            ' NomeDiretorCiclo holds up to 255 characters in the schema, and the setter passes it
            ' through unchecked.
            SetColumnValue(Columns.NomeDiretorCiclo, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            ' A null CreatedOn reads as 1 January 1900, so a missing date looks like that real
            ' date. Only CreatedOnHasValue tells them apart.
            Return GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).GetValueOrDefault(New Date(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            ' Any Date is stored, including 1 January 1900. Once stored, that date reads exactly
            ' like the null placeholder in the getter, but CreatedOnHasValue reports True.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting this to True on a null column stores 1 January 1900, the same placeholder the getter
    ''' returns. Setting it to False stores null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim tVal As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not tVal.HasValue Then
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            ' CreatedBy is limited to 250 characters by the schema. Insert and Update pass it
            ' through this setter unchanged.
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            ' ModifiedOn uses the same 1 January 1900 placeholder for null as CreatedOn and
            ' DeletedOn.
            Return GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).GetValueOrDefault(New Date(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Trace: on a null column, True stores 1 January 1900, and ModifiedOn then returns
            ' that date with ModifiedOnHasValue True. With a real date already stored, True leaves
            ' it untouched.
            Dim tVal As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not tVal.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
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

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As Date
        Get
            ' A null DeletedOn reads as 1 January 1900, not as Nothing. In Visual Basic, Date
            ' Nothing is 1 January 0001, so comparing DeletedOn with Nothing is never true for a
            ' null column. Use DeletedOnHasValue instead.
            Return GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn).GetValueOrDefault(New Date(1900, 1, 1))
        End Get
        Set(ByVal value As Date)
            ' Assigning any date here makes DeletedOnHasValue True. Only DeletedOnHasValue = False
            ' puts null back.
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' This works like the other date flags: False stores null, and True fills only an
            ' empty column, with 1 January 1900.
            Dim tVal As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not tVal.HasValue Then
                SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            ' DeletedBy has the same 250-character schema limit as the other audit user columns.
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

#Region "Object Persistence"

    ''' <summary>
    ''' Inserts a new row with every column supplied. The nullable columns take plain Int32, Double
    ''' and Date here, so this method never writes null: passing 0 stores 0, and a date passed as
    ''' Nothing stores 1 January 0001. To leave a column empty, set the instance properties and
    ''' clear the HasValue flag instead. The key is not passed because the database generates it.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_PessoalTempoServico As Int32, ByVal varFk_Pessoal As Int32, ByVal varProcesso As Int32, ByVal varNome As String, ByVal varAnoDescricao As String, ByVal varTipoRegisto As String, ByVal varFk_FaltaInicial As Int32, ByVal varDescricaoFaltaInicial As String, ByVal varDiasInicial As Double, ByVal varTemposInicial As Double, ByVal varDescontarInicial As Double, ByVal varFk_Falta As Int32, ByVal varDescricaoFalta As String, ByVal varDias As Double, ByVal varTempos As Double, ByVal varDescontar As Double, ByVal varFk_DiretorCiclo As Int32, ByVal varNomeDiretorCiclo As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
        ' The parameterless constructor applies the defaults and marks the record new, so the
        ' single Save at the end of Insert performs an insert.
        Dim item As New TempoServicoFaltaApagadaDC()

        ' Each value goes through the property setter. A nullable column therefore ends up holding
        ' the passed number, never null, even when that number is 0.
        item.Fk_PessoalTempoServico = varFk_PessoalTempoServico

        item.Fk_Pessoal = varFk_Pessoal

        item.Processo = varProcesso

        item.Nome = varNome

        item.AnoDescricao = varAnoDescricao

        item.TipoRegisto = varTipoRegisto

        item.Fk_FaltaInicial = varFk_FaltaInicial

        item.DescricaoFaltaInicial = varDescricaoFaltaInicial

        item.DiasInicial = varDiasInicial

        item.TemposInicial = varTemposInicial

        item.DescontarInicial = varDescontarInicial

        item.Fk_Falta = varFk_Falta

        item.DescricaoFalta = varDescricaoFalta

        item.Dias = varDias

        item.Tempos = varTempos

        item.Descontar = varDescontar

        item.Fk_DiretorCiclo = varFk_DiretorCiclo

        item.NomeDiretorCiclo = varNomeDiretorCiclo

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Outside a web request HttpContext.Current is Nothing, so the thread principal's name is
        ' passed to Save as the acting user.
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            ' Inside a web request the request's user name is used. Insert and Update share this
            ' same two-way choice.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row whose key is varPk_TempoServicoFaltaApagadaDC, without
    ''' loading the current row first. This includes CreatedOn, CreatedBy, DeletedOn and DeletedBy.
    ''' Callers must pass the values to keep, not only the ones that change. As with Insert, no
    ''' column can be set to null here.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_TempoServicoFaltaApagadaDC As Int32, ByVal varFk_PessoalTempoServico As Int32, ByVal varFk_Pessoal As Int32, ByVal varProcesso As Int32, ByVal varNome As String, ByVal varAnoDescricao As String, ByVal varTipoRegisto As String, ByVal varFk_FaltaInicial As Int32, ByVal varDescricaoFaltaInicial As String, ByVal varDiasInicial As Double, ByVal varTemposInicial As Double, ByVal varDescontarInicial As Double, ByVal varFk_Falta As Int32, ByVal varDescricaoFalta As String, ByVal varDias As Double, ByVal varTempos As Double, ByVal varDescontar As Double, ByVal varFk_DiretorCiclo As Int32, ByVal varNomeDiretorCiclo As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
        ' The parameterless constructor marks the object as new, and the IsNew assignment below
        ' must undo that before Save.
        Dim item As New TempoServicoFaltaApagadaDC()

        ' Update locates the row by this key, so it must hold the identity value of an existing
        ' row.
        item.Pk_TempoServicoFaltaApagadaDC = varPk_TempoServicoFaltaApagadaDC

        ' Every column after the key is assigned in the same order and through the same setters as
        ' in Insert. The written row is therefore exactly the set of arguments passed.
        item.Fk_PessoalTempoServico = varFk_PessoalTempoServico

        item.Fk_Pessoal = varFk_Pessoal

        item.Processo = varProcesso

        item.Nome = varNome

        item.AnoDescricao = varAnoDescricao

        item.TipoRegisto = varTipoRegisto

        item.Fk_FaltaInicial = varFk_FaltaInicial

        item.DescricaoFaltaInicial = varDescricaoFaltaInicial

        item.DiasInicial = varDiasInicial

        item.TemposInicial = varTemposInicial

        item.DescontarInicial = varDescontarInicial

        item.Fk_Falta = varFk_Falta

        item.DescricaoFalta = varDescricaoFalta

        item.Dias = varDias

        item.Tempos = varTempos

        item.Descontar = varDescontar

        item.Fk_DiretorCiclo = varFk_DiretorCiclo

        item.NomeDiretorCiclo = varNomeDiretorCiclo

        ' The creation audit values are overwritten like any other column. Passing Nothing here
        ' stores 1 January 0001, not null.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Without this, Save would treat the object as new and insert another row instead of
        ' updating the row with this key.
        item.IsNew = False
        ' The audit user is chosen as in Insert: the web request's user when there is one,
        ' otherwise the thread principal.
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region
    ''' <summary>
    ''' Typed column accessors for building queries. Reading any of them goes through Schema, so the
    ''' table definition is built and registered on first use.
    ''' </summary>
    Public Shared ReadOnly Property Pk_TempoServicoFaltaApagadaDCColumn() As TableSchema.TableColumn
        Get
            ' Each accessor picks its column by position, so these indexes hold only while
            ' GetTableSchema adds the columns in exactly this order: the key at 0,
            ' FK_PessoalTempoServico at 1, and so on up to DeletedBy at 24. Inserting or moving a
            ' column there shifts every later accessor onto the wrong column, and nothing raises
            ' an error.
            Return Schema.Columns(0)
        End Get
    End Property
    ''' <summary>
    ''' Index 1. The accessors read their columns through Schema, so each one can trigger the first
    ''' build of the definition.
    ''' </summary>
    Public Shared ReadOnly Property Fk_PessoalTempoServicoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    ''' <summary>
    ''' Index 2, FK_Pessoal.
    ''' </summary>
    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    ''' <summary>
    ''' Index 3, Processo.
    ''' </summary>
    Public Shared ReadOnly Property ProcessoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    ''' <summary>
    ''' Index 4, Nome.
    ''' </summary>
    Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    ''' <summary>
    ''' Index 5, AnoDescricao.
    ''' </summary>
    Public Shared ReadOnly Property AnoDescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    ''' <summary>
    ''' Index 6, TipoRegisto.
    ''' </summary>
    Public Shared ReadOnly Property TipoRegistoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    ''' <summary>
    ''' Index 7, the start of the Inicial group.
    ''' </summary>
    Public Shared ReadOnly Property Fk_FaltaInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    Public Shared ReadOnly Property DescricaoFaltaInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    ''' <summary>
    ''' Index 9, DiasInicial.
    ''' </summary>
    Public Shared ReadOnly Property DiasInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    Public Shared ReadOnly Property TemposInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    Public Shared ReadOnly Property DescontarInicialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    ''' <summary>
    ''' Index 12 is five positions after Fk_FaltaInicialColumn at 7. This matches the way the second
    ''' group mirrors the Inicial group in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Fk_FaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    Public Shared ReadOnly Property DescricaoFaltaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    ''' <summary>
    ''' Index 14, Dias, five positions after DiasInicialColumn at 9.
    ''' </summary>
    Public Shared ReadOnly Property DiasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property
    Public Shared ReadOnly Property TemposColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property
    Public Shared ReadOnly Property DescontarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property
    ''' <summary>
    ''' Index 17, FK_DiretorCiclo.
    ''' </summary>
    Public Shared ReadOnly Property Fk_DiretorCicloColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property
    Public Shared ReadOnly Property NomeDiretorCicloColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property
    ''' <summary>
    ''' Index 19 opens the audit block, which runs to index 24.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property
    ''' <summary>
    ''' Index 21, ModifiedOn.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property
    ''' <summary>
    ''' Index 23, DeletedOn.
    ''' </summary>
    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property
    ''' <summary>
    ''' Index 24 is the last valid position. The collection holds 25 columns, so there is no column
    ''' at 25.
    ''' </summary>
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property
    ''' <summary>
    ''' The Shared fields are read without an instance, for example Columns.Nome, both inside the
    ''' properties and by callers passing a name to the column-value constructor.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance field, and this member only
        ''' fills that need. The column names below are all Shared.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' These strings are the keys passed to GetColumnValue and SetColumnValue, and they must
        ''' name the same columns declared in GetTableSchema. The property names write the prefixes
        ''' as Pk_ and Fk_, but these strings keep the database spelling PK_ and FK_.
        ''' </summary>
        Public Shared Pk_TempoServicoFaltaApagadaDC As String = "PK_TempoServicoFaltaApagadaDC"
        ''' <summary>
        ''' The value keeps the capital FK_ prefix of the database column, while the field name uses
        ''' Fk_.
        ''' </summary>
        Public Shared Fk_PessoalTempoServico As String = "FK_PessoalTempoServico"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared Processo As String = "Processo"
        Public Shared Nome As String = "Nome"
        Public Shared AnoDescricao As String = "AnoDescricao"
        Public Shared TipoRegisto As String = "TipoRegisto"
        ''' <summary>
        ''' The database spelling is FK_FaltaInicial. A lookup made with the property spelling
        ''' Fk_FaltaInicial would not use this exact string.
        ''' </summary>
        Public Shared Fk_FaltaInicial As String = "FK_FaltaInicial"
        Public Shared DescricaoFaltaInicial As String = "DescricaoFaltaInicial"
        Public Shared DiasInicial As String = "DiasInicial"
        Public Shared TemposInicial As String = "TemposInicial"
        Public Shared DescontarInicial As String = "DescontarInicial"
        ''' <summary>
        ''' FK_Falta, again in database spelling.
        ''' </summary>
        Public Shared Fk_Falta As String = "FK_Falta"
        Public Shared DescricaoFalta As String = "DescricaoFalta"
        Public Shared Dias As String = "Dias"
        Public Shared Tempos As String = "Tempos"
        Public Shared Descontar As String = "Descontar"
        ''' <summary>
        ''' FK_DiretorCiclo, again in database spelling.
        ''' </summary>
        Public Shared Fk_DiretorCiclo As String = "FK_DiretorCiclo"
        Public Shared NomeDiretorCiclo As String = "NomeDiretorCiclo"
        ''' <summary>
        ''' The audit names from here on are spelled the same in the fields, the properties and the
        ''' database columns.
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
    End Structure

End Class
End Namespace
