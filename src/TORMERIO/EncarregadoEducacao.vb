Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization
Imports SubSonic
Namespace LorroTix.TORMERIO
    ''' <summary>
    ''' Active record for D_EncarregadoEducacao on the SubSonicProviderIdentificacao provider. The
    ''' schema is declared in code, and every property reads and writes its column by name through
    ''' the Columns structure.
    ''' </summary>
    <Serializable()> _
  Public Class EncarregadoEducacao
        Inherits ActiveRecord(Of EncarregadoEducacao)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' SetSQLProps runs first because SetDefaults and MarkNew work against the table schema,
        ''' and that schema must already exist.
        ''' </summary>
        Public Sub New()
            ' SetSQLProps is Shared, so this call only makes sure the class-wide table definition
            ' exists. After the first build, GetTableSchema finds the schema already initialised
            ' and returns without adding columns again.
            SetSQLProps()
            ' The defaults are applied after the schema exists and before MarkNew. A column that
            ' is never assigned afterwards therefore starts from whatever SetDefaults put there,
            ' not from an empty slot.
            InitSetDefaults()
            ' Marked as new, so Save on this object issues an insert.
            MarkNew()
        End Sub


        ''' <summary>
        ''' This overload never calls SetDefaults. With False, neither default routine runs and the
        ''' columns start unset.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            ' With True, ForceDefaults runs in place of InitSetDefaults. With False, nothing fills
            ' the columns, so each property reads its empty form: 0 for the Int32 columns, 1
            ' January 1900 for the dates, False for IgnoraSincronizacao.
            If useDatabaseDefaults Then
                ' ForceDefaults runs only when the caller asks for database defaults.
                ForceDefaults()
            End If

            ' MarkNew runs on both branches of the If. Whichever way useDatabaseDefaults is set, a
            ' later Save on this object takes the insert path and leaves PK_EncarregadoEducacao to
            ' the database.
            MarkNew()
        End Sub

        ''' <summary>
        ''' This wrapper only forwards to SetDefaults. The constructors that want defaults call it
        ''' after SetSQLProps.
        ''' </summary>
        Private Sub InitSetDefaults()
            ' Of the four constructors, three route through here: the parameterless one, the keyID
            ' one and the column/value one. The Boolean overload skips it, so changing SetDefaults
            ' behaviour affects every constructor except that one.
            SetDefaults()
        End Sub

        ''' <summary>
        ''' MarkNew is not called here. Whether the object counts as new is left to LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            ' The schema has to exist before LoadByKey. The key column that the load filters on is
            ' PK_EncarregadoEducacao, which GetTableSchema declares with IsPrimaryKey True.
            SetSQLProps()
            InitSetDefaults()
            ' The defaults are set first, so any column that the load does not fill keeps its
            ' default value.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName should be one of the Columns fields so that it matches the declared schema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            ' This follows the same order as the keyID constructor: schema, then defaults, then a
            ' load. The only difference is that the load filters on the named column and value
            ' instead of the primary key.
            SetSQLProps()
            InitSetDefaults()
            ' MarkNew is not called here either. The load call decides the object's state.
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' This is the same one-time guard as GetTableSchema. The constructors and the Schema
        ''' property all route through here.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            ' SetSQLProps needs no instance. It works only on class-level state: the shared
            ' BaseSchema and the registration with the SubSonicProviderIdentificacao provider.
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Reading this property builds the schema on first use. CreateQuery and the column
        ''' accessors therefore work even before any instance has been created.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema is the shared field that GetTableSchema assigns at the end of its
                ' build. Nothing here means the table definition has not been built yet, so this
                ' getter builds it before returning.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                ' Once SetSQLProps has run, this returns the table object that GetTableSchema
                ' assigned. CreateQuery and every column accessor below get their columns from it.
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' This runs at most once per schema initialisation because of the IsSchemaInitialized
        ''' guard. Later calls return without rebuilding or re-registering the table.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' IsSchemaInitialized is checked before any work. When it already reports True, the
            ' whole body is skipped, so neither the column list nor the provider registration is
            ' built a second time.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("D_EncarregadoEducacao", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                ' The collection starts empty here. The order of the Add calls that follow
                ' therefore fixes each column's position: the first Add becomes index 0, the
                ' second index 1, and so on up to 39.
                schema.Columns = New TableSchema.TableColumnCollection
                ' SchemaName dbo pairs with the table name D_EncarregadoEducacao to identify the
                ' table within the database behind this provider.
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkEncarregadoEducacao As New TableSchema.TableColumn(schema)
                ' This is the only primary key. It is auto-increment, so the database assigns it
                ' on insert and Insert never sets it.
                colvarPkEncarregadoEducacao.ColumnName = "PK_EncarregadoEducacao"
                ' Int32 matches the plain Integer that the Pk_EncarregadoEducacao property reads
                ' with GetColumnValue(Of Integer). Changing the column type would require changing
                ' that getter too.
                colvarPkEncarregadoEducacao.DataType = DbType.Int32
                colvarPkEncarregadoEducacao.MaxLength = 0
                colvarPkEncarregadoEducacao.AutoIncrement = True
                ' The key is the only column declared non-nullable. Every other column below sets
                ' IsNullable True, which is why their properties need HasValue companions or NULL
                ' substitutes.
                colvarPkEncarregadoEducacao.IsNullable = False
                ' This flag makes the column the table's key. It is the column the keyID
                ' constructor loads by, and the value Update sets so that Save addresses an
                ' existing row.
                colvarPkEncarregadoEducacao.IsPrimaryKey = True
                colvarPkEncarregadoEducacao.IsForeignKey = False
                ' IsReadOnly is False here as on every other column. Update writes the key through
                ' the Pk_EncarregadoEducacao setter to target a stored row.
                colvarPkEncarregadoEducacao.IsReadOnly = False
                schema.Columns.Add(colvarPkEncarregadoEducacao)

                Dim colvarTipo As New TableSchema.TableColumn(schema)
                ' Tipo is the second Add, so it sits at index 1, and TipoColumn reads
                ' Schema.Columns(1).
                colvarTipo.ColumnName = "Tipo"
                colvarTipo.DataType = DbType.Int32
                ' MaxLength 0 appears on every fixed-size column in this table: Int32, DateTime
                ' and Boolean. Only the AnsiString columns carry a real width.
                colvarTipo.MaxLength = 0
                colvarTipo.AutoIncrement = False
                colvarTipo.IsNullable = True
                colvarTipo.IsPrimaryKey = False
                colvarTipo.IsForeignKey = False
                colvarTipo.IsReadOnly = False
                schema.Columns.Add(colvarTipo)

                Dim colvarNome As New TableSchema.TableColumn(schema)
                colvarNome.ColumnName = "Nome"
                ' AnsiString is the System.Data DbType for variable-length non-Unicode text. Every
                ' text column in this table uses it.
                colvarNome.DataType = DbType.AnsiString
                ' 255 is the declared width. The Nome setter does no length check, so a longer
                ' string is handed to SetColumnValue unchanged.
                colvarNome.MaxLength = 255
                colvarNome.AutoIncrement = False
                colvarNome.IsNullable = True
                colvarNome.IsPrimaryKey = False
                colvarNome.IsForeignKey = False
                colvarNome.IsReadOnly = False
                schema.Columns.Add(colvarNome)

                Dim colvarResidencia As New TableSchema.TableColumn(schema)
                colvarResidencia.ColumnName = "Residencia"
                colvarResidencia.DataType = DbType.AnsiString
                ' The main address line has the same 255 width as Nome and EntidadeEmpregadora.
                colvarResidencia.MaxLength = 255
                colvarResidencia.AutoIncrement = False
                colvarResidencia.IsNullable = True
                colvarResidencia.IsPrimaryKey = False
                colvarResidencia.IsForeignKey = False
                colvarResidencia.IsReadOnly = False
                schema.Columns.Add(colvarResidencia)

                ' The FK_ columns here are plain nullable Int32 values with IsForeignKey False.
                ' Nothing in this class checks that a referenced row exists.
                Dim colvarFkCodigoPostal As New TableSchema.TableColumn(schema)
                colvarFkCodigoPostal.ColumnName = "FK_CodigoPostal"
                ' Int32 means this column holds a whole number. The Fk_CodigoPostal property reads
                ' NULL as 0, so the two are only told apart through Fk_CodigoPostalHasValue.
                colvarFkCodigoPostal.DataType = DbType.Int32
                colvarFkCodigoPostal.MaxLength = 0
                colvarFkCodigoPostal.AutoIncrement = False
                colvarFkCodigoPostal.IsNullable = True
                colvarFkCodigoPostal.IsPrimaryKey = False
                colvarFkCodigoPostal.IsForeignKey = False
                colvarFkCodigoPostal.IsReadOnly = False
                schema.Columns.Add(colvarFkCodigoPostal)

                Dim colvarTelefone As New TableSchema.TableColumn(schema)
                colvarTelefone.ColumnName = "Telefone"
                colvarTelefone.DataType = DbType.AnsiString
                ' Telefone, Telemovel and Fax each allow 50 characters. They are independent
                ' columns, and nothing in this class copies one into another.
                colvarTelefone.MaxLength = 50
                colvarTelefone.AutoIncrement = False
                colvarTelefone.IsNullable = True
                colvarTelefone.IsPrimaryKey = False
                colvarTelefone.IsForeignKey = False
                colvarTelefone.IsReadOnly = False
                schema.Columns.Add(colvarTelefone)

                Dim colvarTelemovel As New TableSchema.TableColumn(schema)
                colvarTelemovel.ColumnName = "Telemovel"
                colvarTelemovel.DataType = DbType.AnsiString
                colvarTelemovel.MaxLength = 50
                colvarTelemovel.AutoIncrement = False
                colvarTelemovel.IsNullable = True
                colvarTelemovel.IsPrimaryKey = False
                colvarTelemovel.IsForeignKey = False
                colvarTelemovel.IsReadOnly = False
                schema.Columns.Add(colvarTelemovel)

                Dim colvarFax As New TableSchema.TableColumn(schema)
                colvarFax.ColumnName = "Fax"
                colvarFax.DataType = DbType.AnsiString
                colvarFax.MaxLength = 50
                colvarFax.AutoIncrement = False
                colvarFax.IsNullable = True
                colvarFax.IsPrimaryKey = False
                colvarFax.IsForeignKey = False
                colvarFax.IsReadOnly = False
                schema.Columns.Add(colvarFax)

                Dim colvarEmail As New TableSchema.TableColumn(schema)
                colvarEmail.ColumnName = "Email"
                colvarEmail.DataType = DbType.AnsiString
                ' Email and EmailInstitucional both allow 500 characters. They are the widest text
                ' columns after PlataformaConsentimento at 2000.
                colvarEmail.MaxLength = 500
                colvarEmail.AutoIncrement = False
                colvarEmail.IsNullable = True
                colvarEmail.IsPrimaryKey = False
                colvarEmail.IsForeignKey = False
                colvarEmail.IsReadOnly = False
                schema.Columns.Add(colvarEmail)

                ' The column is declared as "NIF", and Columns.Nif must keep the same spelling.
                Dim colvarNif As New TableSchema.TableColumn(schema)
                colvarNif.ColumnName = "NIF"
                ' Int32 caps this column at 2,147,483,647. A nine-digit number such as 123456789
                ' fits, but a ten-digit number above that limit cannot be held.
                colvarNif.DataType = DbType.Int32
                colvarNif.MaxLength = 0
                colvarNif.AutoIncrement = False
                colvarNif.IsNullable = True
                colvarNif.IsPrimaryKey = False
                colvarNif.IsForeignKey = False
                colvarNif.IsReadOnly = False
                schema.Columns.Add(colvarNif)

                Dim colvarFkNacionalidade As New TableSchema.TableColumn(schema)
                ' FK_Nacionalidade through FK_SituacaoEmprego take indexes 10 to 17. All eight are
                ' nullable Int32 columns with identical settings, and each is exposed as an
                ' Integer property plus a HasValue companion.
                colvarFkNacionalidade.ColumnName = "FK_Nacionalidade"
                colvarFkNacionalidade.DataType = DbType.Int32
                colvarFkNacionalidade.MaxLength = 0
                colvarFkNacionalidade.AutoIncrement = False
                colvarFkNacionalidade.IsNullable = True
                colvarFkNacionalidade.IsPrimaryKey = False
                colvarFkNacionalidade.IsForeignKey = False
                colvarFkNacionalidade.IsReadOnly = False
                schema.Columns.Add(colvarFkNacionalidade)

                Dim colvarFkNaturalidade As New TableSchema.TableColumn(schema)
                colvarFkNaturalidade.ColumnName = "FK_Naturalidade"
                colvarFkNaturalidade.DataType = DbType.Int32
                colvarFkNaturalidade.MaxLength = 0
                colvarFkNaturalidade.AutoIncrement = False
                colvarFkNaturalidade.IsNullable = True
                colvarFkNaturalidade.IsPrimaryKey = False
                colvarFkNaturalidade.IsForeignKey = False
                colvarFkNaturalidade.IsReadOnly = False
                schema.Columns.Add(colvarFkNaturalidade)

                Dim colvarFkDistrito As New TableSchema.TableColumn(schema)
                colvarFkDistrito.ColumnName = "FK_Distrito"
                colvarFkDistrito.DataType = DbType.Int32
                colvarFkDistrito.MaxLength = 0
                colvarFkDistrito.AutoIncrement = False
                colvarFkDistrito.IsNullable = True
                colvarFkDistrito.IsPrimaryKey = False
                colvarFkDistrito.IsForeignKey = False
                colvarFkDistrito.IsReadOnly = False
                schema.Columns.Add(colvarFkDistrito)

                Dim colvarFkConcelho As New TableSchema.TableColumn(schema)
                colvarFkConcelho.ColumnName = "FK_Concelho"
                colvarFkConcelho.DataType = DbType.Int32
                colvarFkConcelho.MaxLength = 0
                colvarFkConcelho.AutoIncrement = False
                colvarFkConcelho.IsNullable = True
                colvarFkConcelho.IsPrimaryKey = False
                colvarFkConcelho.IsForeignKey = False
                colvarFkConcelho.IsReadOnly = False
                schema.Columns.Add(colvarFkConcelho)

                Dim colvarFkFreguesia As New TableSchema.TableColumn(schema)
                colvarFkFreguesia.ColumnName = "FK_Freguesia"
                colvarFkFreguesia.DataType = DbType.Int32
                colvarFkFreguesia.MaxLength = 0
                colvarFkFreguesia.AutoIncrement = False
                colvarFkFreguesia.IsNullable = True
                colvarFkFreguesia.IsPrimaryKey = False
                colvarFkFreguesia.IsForeignKey = False
                colvarFkFreguesia.IsReadOnly = False
                schema.Columns.Add(colvarFkFreguesia)

                Dim colvarFkFormacaoProfissional As New TableSchema.TableColumn(schema)
                colvarFkFormacaoProfissional.ColumnName = "FK_FormacaoProfissional"
                colvarFkFormacaoProfissional.DataType = DbType.Int32
                colvarFkFormacaoProfissional.MaxLength = 0
                colvarFkFormacaoProfissional.AutoIncrement = False
                colvarFkFormacaoProfissional.IsNullable = True
                colvarFkFormacaoProfissional.IsPrimaryKey = False
                colvarFkFormacaoProfissional.IsForeignKey = False
                colvarFkFormacaoProfissional.IsReadOnly = False
                schema.Columns.Add(colvarFkFormacaoProfissional)

                Dim colvarFkProfissao As New TableSchema.TableColumn(schema)
                colvarFkProfissao.ColumnName = "FK_Profissao"
                colvarFkProfissao.DataType = DbType.Int32
                colvarFkProfissao.MaxLength = 0
                colvarFkProfissao.AutoIncrement = False
                colvarFkProfissao.IsNullable = True
                colvarFkProfissao.IsPrimaryKey = False
                colvarFkProfissao.IsForeignKey = False
                colvarFkProfissao.IsReadOnly = False
                schema.Columns.Add(colvarFkProfissao)

                Dim colvarFkSituacaoEmprego As New TableSchema.TableColumn(schema)
                colvarFkSituacaoEmprego.ColumnName = "FK_SituacaoEmprego"
                colvarFkSituacaoEmprego.DataType = DbType.Int32
                colvarFkSituacaoEmprego.MaxLength = 0
                colvarFkSituacaoEmprego.AutoIncrement = False
                colvarFkSituacaoEmprego.IsNullable = True
                colvarFkSituacaoEmprego.IsPrimaryKey = False
                colvarFkSituacaoEmprego.IsForeignKey = False
                colvarFkSituacaoEmprego.IsReadOnly = False
                schema.Columns.Add(colvarFkSituacaoEmprego)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                ' CreatedOn is the first of four nullable DateTime columns, with ModifiedOn,
                ' DataNascimento and ValidadeDocIdent. Each one's property substitutes 1 January
                ' 1900 for NULL.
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
                colvarCreatedBy.DataType = DbType.AnsiString
                ' CreatedBy and ModifiedBy allow 50 characters each. Insert and Update copy them
                ' from their varCreatedBy and varModifiedBy arguments.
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

                Dim colvarFkProvincia As New TableSchema.TableColumn(schema)
                ' FK_Provincia, FK_Municipio and FK_Comuna take indexes 22, 23 and 24. They use
                ' the same nullable Int32 settings as the earlier FK_ columns.
                colvarFkProvincia.ColumnName = "FK_Provincia"
                colvarFkProvincia.DataType = DbType.Int32
                colvarFkProvincia.MaxLength = 0
                colvarFkProvincia.AutoIncrement = False
                colvarFkProvincia.IsNullable = True
                colvarFkProvincia.IsPrimaryKey = False
                colvarFkProvincia.IsForeignKey = False
                colvarFkProvincia.IsReadOnly = False
                schema.Columns.Add(colvarFkProvincia)

                Dim colvarFkMunicipio As New TableSchema.TableColumn(schema)
                colvarFkMunicipio.ColumnName = "FK_Municipio"
                colvarFkMunicipio.DataType = DbType.Int32
                colvarFkMunicipio.MaxLength = 0
                colvarFkMunicipio.AutoIncrement = False
                colvarFkMunicipio.IsNullable = True
                colvarFkMunicipio.IsPrimaryKey = False
                colvarFkMunicipio.IsForeignKey = False
                colvarFkMunicipio.IsReadOnly = False
                schema.Columns.Add(colvarFkMunicipio)

                Dim colvarFkComuna As New TableSchema.TableColumn(schema)
                colvarFkComuna.ColumnName = "FK_Comuna"
                colvarFkComuna.DataType = DbType.Int32
                colvarFkComuna.MaxLength = 0
                colvarFkComuna.AutoIncrement = False
                colvarFkComuna.IsNullable = True
                colvarFkComuna.IsPrimaryKey = False
                colvarFkComuna.IsForeignKey = False
                colvarFkComuna.IsReadOnly = False
                schema.Columns.Add(colvarFkComuna)

                ' Residencia2 allows 250 characters, while Residencia allows 255, so the two
                ' address lines are not interchangeable in length.
                Dim colvarResidencia2 As New TableSchema.TableColumn(schema)
                colvarResidencia2.ColumnName = "Residencia2"
                colvarResidencia2.DataType = DbType.AnsiString
                colvarResidencia2.MaxLength = 250
                colvarResidencia2.AutoIncrement = False
                colvarResidencia2.IsNullable = True
                colvarResidencia2.IsPrimaryKey = False
                colvarResidencia2.IsForeignKey = False
                colvarResidencia2.IsReadOnly = False
                schema.Columns.Add(colvarResidencia2)

                ' The identity document is capped at 32 characters, which is shorter than the
                ' other text columns.
                Dim colvarDocIdent As New TableSchema.TableColumn(schema)
                colvarDocIdent.ColumnName = "DocIdent"
                colvarDocIdent.DataType = DbType.AnsiString
                colvarDocIdent.MaxLength = 32
                colvarDocIdent.AutoIncrement = False
                colvarDocIdent.IsNullable = True
                colvarDocIdent.IsPrimaryKey = False
                colvarDocIdent.IsForeignKey = False
                colvarDocIdent.IsReadOnly = False
                schema.Columns.Add(colvarDocIdent)

                Dim colvarDataNascimento As New TableSchema.TableColumn(schema)
                colvarDataNascimento.ColumnName = "DataNascimento"
                colvarDataNascimento.DataType = DbType.DateTime
                colvarDataNascimento.MaxLength = 0
                colvarDataNascimento.AutoIncrement = False
                colvarDataNascimento.IsNullable = True
                colvarDataNascimento.IsPrimaryKey = False
                colvarDataNascimento.IsForeignKey = False
                colvarDataNascimento.IsReadOnly = False
                schema.Columns.Add(colvarDataNascimento)

                Dim colvarSexo As New TableSchema.TableColumn(schema)
                colvarSexo.ColumnName = "Sexo"
                colvarSexo.DataType = DbType.AnsiString
                ' Sexo allows at most 10 characters, the narrowest text column in the table. Its
                ' property accepts any string and does not restrict it to a fixed set of codes.
                colvarSexo.MaxLength = 10
                colvarSexo.AutoIncrement = False
                colvarSexo.IsNullable = True
                colvarSexo.IsPrimaryKey = False
                colvarSexo.IsForeignKey = False
                colvarSexo.IsReadOnly = False
                schema.Columns.Add(colvarSexo)

                Dim colvarIdTipoDoc As New TableSchema.TableColumn(schema)
                colvarIdTipoDoc.ColumnName = "IdTipoDoc"
                ' IdTipoDoc has no FK_ prefix, but its settings match those columns: nullable
                ' Int32, not a key, not flagged as foreign.
                colvarIdTipoDoc.DataType = DbType.Int32
                colvarIdTipoDoc.MaxLength = 0
                colvarIdTipoDoc.AutoIncrement = False
                colvarIdTipoDoc.IsNullable = True
                colvarIdTipoDoc.IsPrimaryKey = False
                colvarIdTipoDoc.IsForeignKey = False
                colvarIdTipoDoc.IsReadOnly = False
                schema.Columns.Add(colvarIdTipoDoc)

                Dim colvarEmailInstitucional As New TableSchema.TableColumn(schema)
                colvarEmailInstitucional.ColumnName = "EmailInstitucional"
                colvarEmailInstitucional.DataType = DbType.AnsiString
                colvarEmailInstitucional.MaxLength = 500
                colvarEmailInstitucional.AutoIncrement = False
                colvarEmailInstitucional.IsNullable = True
                colvarEmailInstitucional.IsPrimaryKey = False
                colvarEmailInstitucional.IsForeignKey = False
                colvarEmailInstitucional.IsReadOnly = False
                schema.Columns.Add(colvarEmailInstitucional)

                Dim colvarNiss As New TableSchema.TableColumn(schema)
                colvarNiss.ColumnName = "Niss"
                colvarNiss.DataType = DbType.AnsiString
                ' Niss and Sns are text of up to 50 characters each, unlike NIF, which is Int32.
                ' Values with leading zeros or non-digit characters are kept as written here.
                colvarNiss.MaxLength = 50
                colvarNiss.AutoIncrement = False
                colvarNiss.IsNullable = True
                colvarNiss.IsPrimaryKey = False
                colvarNiss.IsForeignKey = False
                colvarNiss.IsReadOnly = False
                schema.Columns.Add(colvarNiss)

                Dim colvarSns As New TableSchema.TableColumn(schema)
                colvarSns.ColumnName = "Sns"
                colvarSns.DataType = DbType.AnsiString
                colvarSns.MaxLength = 50
                colvarSns.AutoIncrement = False
                colvarSns.IsNullable = True
                colvarSns.IsPrimaryKey = False
                colvarSns.IsForeignKey = False
                colvarSns.IsReadOnly = False
                schema.Columns.Add(colvarSns)

                ' This is the only Boolean column. NULL is allowed, and the property reads NULL as
                ' False.
                Dim colvarIgnoraSincronizacao As New TableSchema.TableColumn(schema)
                colvarIgnoraSincronizacao.ColumnName = "IgnoraSincronizacao"
                ' DbType.Boolean pairs with the Boolean? that IgnoraSincronizacao reads.
                ' IsNullable True below is what allows IgnoraSincronizacaoHasValue to store NULL.
                colvarIgnoraSincronizacao.DataType = DbType.Boolean
                colvarIgnoraSincronizacao.MaxLength = 0
                colvarIgnoraSincronizacao.AutoIncrement = False
                colvarIgnoraSincronizacao.IsNullable = True
                colvarIgnoraSincronizacao.IsPrimaryKey = False
                colvarIgnoraSincronizacao.IsForeignKey = False
                colvarIgnoraSincronizacao.IsReadOnly = False
                schema.Columns.Add(colvarIgnoraSincronizacao)

                ' This column is still declared and mapped, so it keeps its position (index 34) in
                ' the column accessors.
                Dim colvarCodigoConsentimentoUnUsed As New TableSchema.TableColumn(schema)
                colvarCodigoConsentimentoUnUsed.ColumnName = "CodigoConsentimentoUnUsed"
                colvarCodigoConsentimentoUnUsed.DataType = DbType.AnsiString
                ' This column allows up to 100 characters, the same width as CodigoEnquadramento.
                colvarCodigoConsentimentoUnUsed.MaxLength = 100
                colvarCodigoConsentimentoUnUsed.AutoIncrement = False
                colvarCodigoConsentimentoUnUsed.IsNullable = True
                colvarCodigoConsentimentoUnUsed.IsPrimaryKey = False
                colvarCodigoConsentimentoUnUsed.IsForeignKey = False
                colvarCodigoConsentimentoUnUsed.IsReadOnly = False
                schema.Columns.Add(colvarCodigoConsentimentoUnUsed)

                ' This is the longest text column at 2000 characters.
                Dim colvarPlataformaConsentimento As New TableSchema.TableColumn(schema)
                colvarPlataformaConsentimento.ColumnName = "PlataformaConsentimento"
                colvarPlataformaConsentimento.DataType = DbType.AnsiString
                colvarPlataformaConsentimento.MaxLength = 2000
                colvarPlataformaConsentimento.AutoIncrement = False
                colvarPlataformaConsentimento.IsNullable = True
                colvarPlataformaConsentimento.IsPrimaryKey = False
                colvarPlataformaConsentimento.IsForeignKey = False
                colvarPlataformaConsentimento.IsReadOnly = False
                schema.Columns.Add(colvarPlataformaConsentimento)

                Dim colvarCodigoEnquadramento As New TableSchema.TableColumn(schema)
                colvarCodigoEnquadramento.ColumnName = "CodigoEnquadramento"
                colvarCodigoEnquadramento.DataType = DbType.AnsiString
                ' CodigoEnquadramento allows 100 characters, and its property passes values
                ' through without any check.
                colvarCodigoEnquadramento.MaxLength = 100
                colvarCodigoEnquadramento.AutoIncrement = False
                colvarCodigoEnquadramento.IsNullable = True
                colvarCodigoEnquadramento.IsPrimaryKey = False
                colvarCodigoEnquadramento.IsForeignKey = False
                colvarCodigoEnquadramento.IsReadOnly = False
                schema.Columns.Add(colvarCodigoEnquadramento)

                Dim colvarValidadeDocIdent As New TableSchema.TableColumn(schema)
                colvarValidadeDocIdent.ColumnName = "ValidadeDocIdent"
                ' ValidadeDocIdent is the last of the four DateTime columns. Its property pair
                ' follows the same NULL and 1 January 1900 rules as CreatedOn.
                colvarValidadeDocIdent.DataType = DbType.DateTime
                colvarValidadeDocIdent.MaxLength = 0
                colvarValidadeDocIdent.AutoIncrement = False
                colvarValidadeDocIdent.IsNullable = True
                colvarValidadeDocIdent.IsPrimaryKey = False
                colvarValidadeDocIdent.IsForeignKey = False
                colvarValidadeDocIdent.IsReadOnly = False
                schema.Columns.Add(colvarValidadeDocIdent)

                Dim colvarEntidadeEmpregadora As New TableSchema.TableColumn(schema)
                colvarEntidadeEmpregadora.ColumnName = "EntidadeEmpregadora"
                colvarEntidadeEmpregadora.DataType = DbType.AnsiString
                ' EntidadeEmpregadora allows 255 characters, like Nome and Residencia.
                colvarEntidadeEmpregadora.MaxLength = 255
                colvarEntidadeEmpregadora.AutoIncrement = False
                colvarEntidadeEmpregadora.IsNullable = True
                colvarEntidadeEmpregadora.IsPrimaryKey = False
                colvarEntidadeEmpregadora.IsForeignKey = False
                colvarEntidadeEmpregadora.IsReadOnly = False
                schema.Columns.Add(colvarEntidadeEmpregadora)

                ' This is declared last, so its accessor uses index 39. New columns added after it
                ' do not move the existing indexes.
                Dim colvarFkPaisEmissorDoc As New TableSchema.TableColumn(schema)
                colvarFkPaisEmissorDoc.ColumnName = "FK_PaisEmissorDoc"
                colvarFkPaisEmissorDoc.DataType = DbType.Int32
                colvarFkPaisEmissorDoc.MaxLength = 0
                colvarFkPaisEmissorDoc.AutoIncrement = False
                colvarFkPaisEmissorDoc.IsNullable = True
                colvarFkPaisEmissorDoc.IsPrimaryKey = False
                colvarFkPaisEmissorDoc.IsForeignKey = False
                colvarFkPaisEmissorDoc.IsReadOnly = False
                schema.Columns.Add(colvarFkPaisEmissorDoc)

                ' BaseSchema is assigned before the schema is registered with the provider. The
                ' Schema property and the column accessors read BaseSchema, not the provider.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_EncarregadoEducacao", schema)
            End If
        End Sub

        ''' <summary>
        ''' The query is bound to Schema, so calling this first also triggers schema initialisation.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            ' Each call returns a new Query object. Conditions added to one query do not carry
            ' over into the next call's query.
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' The key is read as a plain Integer. Unlike the other integer columns, it is not read as
        ''' Integer? and has no HasValue companion.
        ''' </summary>
        <XmlAttribute("Pk_EncarregadoEducacao")> _
        Public Property Pk_EncarregadoEducacao() As Integer
            Get
                ' The key is read straight as Integer with no Nothing check. Unlike every other
                ' Int32 column it is declared non-nullable, so no NULL-to-0 mapping is written
                ' here.
                Return GetColumnValue(Of Integer)(Columns.Pk_EncarregadoEducacao)
            End Get
            Set(ByVal value As Integer)
                ' Update relies on this setter to point a freshly constructed object at an
                ' existing row before it clears IsNew.
                SetColumnValue(Columns.Pk_EncarregadoEducacao, value)
            End Set
        End Property

        <XmlAttribute("Tipo")> _
        Public Property Tipo() As Integer
            Get
                ' A NULL column reads as 0, so a stored 0 and a NULL look the same here. Use
                ' TipoHasValue to tell them apart. Every integer property below follows this
                ' pattern.
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Tipo)
                ' Example: a row with Tipo NULL gives HasValue False and the getter returns 0. A
                ' row holding 5 returns 5. A row holding 0 also returns 0, the same as NULL.
                If Not nullable.HasValue Then
                    Return 0
                Else
                    Return nullable.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Assigning any Integer, including 0, stores a non-NULL value. The only way to
                ' store NULL is TipoHasValue = False.
                SetColumnValue(Columns.Tipo, value)
            End Set
        End Property
        ''' <summary>
        ''' This is marked XmlIgnore, so XML output carries only Tipo. A NULL therefore serialises
        ''' as 0 and comes back as 0, not NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TipoHasValue() As Boolean
            Get
                ' The raw Integer? is read without the 0 substitution. This returns False for NULL
                ' and True for a stored 0, which is the only way to tell those apart.
                Return GetColumnValue(Of Integer?)(Columns.Tipo).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read first so that setting True can tell whether the column
                ' is already filled.
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Tipo)
                ' There are three outcomes. False writes NULL. True on a NULL column writes 0.
                ' True on a filled column, for example one holding 7, changes nothing, and 7
                ' stays.
                If Not value Then
                    ' Setting False always writes NULL, whatever the column held before.
                    SetColumnValue(Columns.Tipo, DirectCast(Nothing, Integer?))
                ElseIf value And Not nullable.HasValue Then
                    ' After this write, Tipo still reads 0 as before. TipoHasValue now reads True,
                    ' and the column is saved as 0 instead of NULL.
                    SetColumnValue(Columns.Tipo, CInt(0))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String properties have no HasValue companion. Whatever GetColumnValue(Of String) returns
        ''' for a NULL column reaches the caller unchanged.
        ''' </summary>
        <XmlAttribute("Nome")> _
        Public Property Nome() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nome)
            End Get
            Set(ByVal value As String)
                ' Nothing and empty strings are both passed straight to SetColumnValue. This
                ' setter does no trimming, length check or conversion.
                SetColumnValue(Columns.Nome, value)
            End Set
        End Property

        <XmlAttribute("Residencia")> _
        Public Property Residencia() As String
            Get
                Return GetColumnValue(Of String)(Columns.Residencia)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Residencia, value)
            End Set
        End Property

        ''' <summary>
        ''' The same rules as Tipo apply: NULL reads as 0, and the HasValue property controls NULL.
        ''' </summary>
        <XmlAttribute("Fk_CodigoPostal")> _
        Public Property Fk_CodigoPostal() As Integer
            Get
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_CodigoPostal)
                If Not nullable.HasValue Then
                    Return 0
                Else
                    Return nullable.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' A caller that means no value must set Fk_CodigoPostalHasValue to False rather
                ' than assign 0. Any Integer given here, 0 included, is stored as a real value.
                SetColumnValue(Columns.Fk_CodigoPostal, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_CodigoPostalHasValue() As Boolean
            Get
                ' This returns True for any stored number, 0 included, and False only when the
                ' column is NULL.
                Return GetColumnValue(Of Integer?)(Columns.Fk_CodigoPostal).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_CodigoPostal)
                If Not value Then
                    SetColumnValue(Columns.Fk_CodigoPostal, DirectCast(Nothing, Integer?))
                ElseIf value And Not nullable.HasValue Then
                    ' Example: if the column already holds 1200, setting the companion to True
                    ' leaves 1200 in place. Only a NULL column is changed, and it becomes 0.
                    SetColumnValue(Columns.Fk_CodigoPostal, CInt(0))
                End If
            End Set
        End Property

        ''' <summary>
        ''' XmlAttribute makes Telefone an attribute of the serialised element. XmlSerializer leaves
        ''' out an attribute whose string value is Nothing.
        ''' </summary>
        <XmlAttribute("Telefone")> _
        Public Property Telefone() As String
            Get
                Return GetColumnValue(Of String)(Columns.Telefone)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Telefone, value)
            End Set
        End Property

        <XmlAttribute("Telemovel")> _
        Public Property Telemovel() As String
            Get
                Return GetColumnValue(Of String)(Columns.Telemovel)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Telemovel, value)
            End Set
        End Property

        <XmlAttribute("Fax")> _
        Public Property Fax() As String
            Get
                Return GetColumnValue(Of String)(Columns.Fax)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Fax, value)
            End Set
        End Property

        <XmlAttribute("Email")> _
        Public Property Email() As String
            Get
                Return GetColumnValue(Of String)(Columns.Email)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Email, value)
            End Set
        End Property

        ''' <summary>
        ''' NIF is held as Int32 in this schema, so leading zeros are not kept. NULL reads as 0.
        ''' </summary>
        <XmlAttribute("Nif")> _
        Public Property Nif() As Integer
            Get
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Nif)
                ' Example: NIF NULL returns 0, and NIF 123456789 returns 123456789. A caller sees
                ' both as ordinary integers unless it checks NifHasValue.
                If Not nullable.HasValue Then
                    Return 0
                Else
                    Return nullable.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Any Integer, including 0 and negatives, is stored unchanged. The setter performs
                ' no validation of the number.
                SetColumnValue(Columns.Nif, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property NifHasValue() As Boolean
            Get
                ' This is the only reliable test for an absent NIF, because the Nif getter turns
                ' NULL into 0.
                Return GetColumnValue(Of Integer?)(Columns.Nif).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Nif)
                If Not value Then
                    SetColumnValue(Columns.Nif, DirectCast(Nothing, Integer?))
                ElseIf value And Not nullable.HasValue Then
                    SetColumnValue(Columns.Nif, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Nacionalidade")> _
        Public Property Fk_Nacionalidade() As Integer
            Get
                ' The column is read as Integer? so the NULL case can be caught before converting.
                ' Only the key property reads a plain Integer.
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Nacionalidade)
                If Not nullable.HasValue Then
                    Return 0
                Else
                    Return nullable.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' The value is stored as given. Nothing here checks that a row with this number
                ' exists elsewhere.
                SetColumnValue(Columns.Fk_Nacionalidade, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_NacionalidadeHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_Nacionalidade).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Nacionalidade)
                If Not value Then
                    SetColumnValue(Columns.Fk_Nacionalidade, DirectCast(Nothing, Integer?))
                ElseIf value And Not nullable.HasValue Then
                    ' A NULL FK_Nacionalidade becomes 0 here. A column already holding a number
                    ' keeps it.
                    SetColumnValue(Columns.Fk_Nacionalidade, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Naturalidade")> _
        Public Property Fk_Naturalidade() As Integer
            Get
                ' Same NULL-to-0 read as the other Int32 columns. FK_Naturalidade sits at index 11
                ' in the schema.
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Naturalidade)
                If Not nullable.HasValue Then
                    Return 0
                Else
                    Return nullable.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Naturalidade, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_NaturalidadeHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_Naturalidade).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' The current value is needed only for the True branch. When value is False, what
                ' was read here is ignored and NULL is written regardless.
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Naturalidade)
                If Not value Then
                    ' DirectCast(Nothing, Integer?) is an Integer? with no value. Boxed into the
                    ' setter's argument it becomes a null reference, which is what the column
                    ' receives.
                    SetColumnValue(Columns.Fk_Naturalidade, DirectCast(Nothing, Integer?))
                ElseIf value And Not nullable.HasValue Then
                    SetColumnValue(Columns.Fk_Naturalidade, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Distrito")> _
        Public Property Fk_Distrito() As Integer
            Get
                ' Example: with FK_Distrito holding 11, the getter returns 11. After
                ' Fk_DistritoHasValue is set to False it returns 0, and Fk_DistritoHasValue reads
                ' False.
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Distrito)
                If Not nullable.HasValue Then
                    Return 0
                Else
                    Return nullable.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Distrito, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_DistritoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_Distrito).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Distrito)
                If Not value Then
                    SetColumnValue(Columns.Fk_Distrito, DirectCast(Nothing, Integer?))
                ElseIf value And Not nullable.HasValue Then
                    ' Only a NULL FK_Distrito is filled, with 0. A stored district number is left
                    ' untouched.
                    SetColumnValue(Columns.Fk_Distrito, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Concelho")> _
        Public Property Fk_Concelho() As Integer
            Get
                ' FK_Concelho sits at index 13 and uses the same NULL-to-0 mapping as the other
                ' FK_ columns.
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Concelho)
                If Not nullable.HasValue Then
                    Return 0
                Else
                    Return nullable.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Assigning 0 here stores a real 0. The row will then report Fk_ConcelhoHasValue
                ' True.
                SetColumnValue(Columns.Fk_Concelho, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_ConcelhoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_Concelho).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Concelho)
                If Not value Then
                    SetColumnValue(Columns.Fk_Concelho, DirectCast(Nothing, Integer?))
                ElseIf value And Not nullable.HasValue Then
                    SetColumnValue(Columns.Fk_Concelho, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Freguesia")> _
        Public Property Fk_Freguesia() As Integer
            Get
                ' Example: FK_Freguesia NULL reads 0, and FK_Freguesia 42 reads 42. The companion
                ' property is the only way to see which case a 0 comes from.
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Freguesia)
                If Not nullable.HasValue Then
                    Return 0
                Else
                    Return nullable.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Freguesia, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_FreguesiaHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_Freguesia).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Freguesia)
                If Not value Then
                    SetColumnValue(Columns.Fk_Freguesia, DirectCast(Nothing, Integer?))
                ElseIf value And Not nullable.HasValue Then
                    ' Setting the companion to True on a NULL FK_Freguesia stores 0, so the column
                    ' stops being NULL even though the getter's result does not change.
                    SetColumnValue(Columns.Fk_Freguesia, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("Fk_FormacaoProfissional")> _
        Public Property Fk_FormacaoProfissional() As Integer
            Get
                ' FK_FormacaoProfissional sits at index 15. Its getter follows the same Integer?
                ' read and 0 substitution as the others.
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FormacaoProfissional)
                If Not nullable.HasValue Then
                    Return 0
                Else
                    Return nullable.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_FormacaoProfissional, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_FormacaoProfissionalHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_FormacaoProfissional).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' The read happens before the branch so that True can leave an existing value
                ' alone. False clears the column whatever it held.
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FormacaoProfissional)
                If Not value Then
                    SetColumnValue(Columns.Fk_FormacaoProfissional, DirectCast(Nothing, Integer?))
                ElseIf value And Not nullable.HasValue Then
                    SetColumnValue(Columns.Fk_FormacaoProfissional, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Profissao")> _
        Public Property Fk_Profissao() As Integer
            Get
                ' FK_Profissao sits at index 16. NULL and a stored 0 both come back as 0 from this
                ' getter.
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Profissao)
                If Not nullable.HasValue Then
                    Return 0
                Else
                    Return nullable.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Profissao, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_ProfissaoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_Profissao).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Profissao)
                If Not value Then
                    ' False writes NULL to FK_Profissao even if the column already held a number.
                    SetColumnValue(Columns.Fk_Profissao, DirectCast(Nothing, Integer?))
                ElseIf value And Not nullable.HasValue Then
                    SetColumnValue(Columns.Fk_Profissao, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("Fk_SituacaoEmprego")> _
        Public Property Fk_SituacaoEmprego() As Integer
            Get
                ' FK_SituacaoEmprego is the last of the eight FK_ columns at indexes 10 to 17. It
                ' reads NULL as 0 like the rest.
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_SituacaoEmprego)
                If Not nullable.HasValue Then
                    Return 0
                Else
                    Return nullable.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_SituacaoEmprego, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_SituacaoEmpregoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_SituacaoEmprego).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_SituacaoEmprego)
                If Not value Then
                    SetColumnValue(Columns.Fk_SituacaoEmprego, DirectCast(Nothing, Integer?))
                ElseIf value And Not nullable.HasValue Then
                    ' Example: NULL becomes 0, while a stored 3 stays 3 when the companion is set
                    ' to True.
                    SetColumnValue(Columns.Fk_SituacaoEmprego, CInt(0))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Like the integer columns, this column has a HasValue companion because the DateTime
        ''' property cannot express NULL.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim temp As DateTime?
                ' A NULL column gives a DateTime? with no value, and the If below replaces it with
                ' the fixed substitute date.
                temp = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                ' A NULL date reads as 1 January 1900. Code that checks for a missing date must
                ' use CreatedOnHasValue, not compare against this date.
                Return If(Not temp Is Nothing, temp, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                ' Any DateTime is stored as given, including DateTime.MinValue. The setter does
                ' not reject dates earlier than 1900.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                ' HasValue on the raw DateTime? is the reliable NULL test. ModifiedOn,
                ' DataNascimento and ValidadeDocIdent each have the same kind of companion.
                Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read first so that setting True fills only a NULL column.
                Dim nullable As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    ' Setting False always writes NULL to the column.
                    SetColumnValue(Columns.CreatedOn, DirectCast(Nothing, DateTime?))
                ElseIf value And Not nullable.HasValue Then
                    ' Setting True on a NULL column stores 1 January 1900, the same value the
                    ' getter returns for NULL. Reading the property gives the same result before
                    ' and after, but the row then holds a real date instead of NULL.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' CreatedBy reads straight through, with no substitute for NULL.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim temp As DateTime?
                temp = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                ' Both branches of If produce a real date, so the DateTime? result always has a
                ' value when Option Strict Off lets it convert implicitly to the DateTime return
                ' type.
                Return If(Not temp Is Nothing, temp, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                ' Assigning any DateTime stores a real value. The only way back to NULL is
                ' ModifiedOnHasValue = False.
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullable As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, DirectCast(Nothing, DateTime?))
                ElseIf value And Not nullable.HasValue Then
                    ' Example: with ModifiedOn NULL, setting ModifiedOnHasValue True stores 1
                    ' January 1900. ModifiedOn reads 1 January 1900 both before and after, but
                    ' ModifiedOnHasValue changes from False to True.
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
                ' ModifiedBy is plain text up to 50 characters in the schema. This setter does not
                ' check its length.
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        <XmlAttribute("Fk_Provincia")> _
        Public Property Fk_Provincia() As Integer
            Get
                ' FK_Provincia sits at index 22 and uses the same Integer? read with 0 for NULL.
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Provincia)
                If Not nullable.HasValue Then
                    Return 0
                Else
                    Return nullable.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Provincia, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_ProvinciaHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_Provincia).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Provincia)
                If Not value Then
                    SetColumnValue(Columns.Fk_Provincia, DirectCast(Nothing, Integer?))
                ElseIf value And Not nullable.HasValue Then
                    ' A NULL FK_Provincia becomes 0, and a stored number is left as it is.
                    SetColumnValue(Columns.Fk_Provincia, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Municipio")> _
        Public Property Fk_Municipio() As Integer
            Get
                ' FK_Municipio sits at index 23. Its getter folds NULL into 0 like the other FK_
                ' columns.
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Municipio)
                If Not nullable.HasValue Then
                    Return 0
                Else
                    Return nullable.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Municipio, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_MunicipioHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_Municipio).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Municipio)
                If Not value Then
                    ' Setting the companion to False stores NULL in FK_Municipio, which the getter
                    ' then reports as 0.
                    SetColumnValue(Columns.Fk_Municipio, DirectCast(Nothing, Integer?))
                ElseIf value And Not nullable.HasValue Then
                    SetColumnValue(Columns.Fk_Municipio, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Comuna")> _
        Public Property Fk_Comuna() As Integer
            Get
                ' FK_Comuna sits at index 24, the last of the three FK_ columns declared after
                ' ModifiedBy.
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Comuna)
                If Not nullable.HasValue Then
                    Return 0
                Else
                    Return nullable.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Comuna, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_ComunaHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_Comuna).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Comuna)
                If Not value Then
                    SetColumnValue(Columns.Fk_Comuna, DirectCast(Nothing, Integer?))
                ElseIf value And Not nullable.HasValue Then
                    ' Only a NULL FK_Comuna is filled with 0. A column already holding a number
                    ' keeps that number.
                    SetColumnValue(Columns.Fk_Comuna, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("Residencia2")> _
        Public Property Residencia2() As String
            Get
                Return GetColumnValue(Of String)(Columns.Residencia2)
            End Get
            Set(ByVal value As String)
                ' The second address line is stored as given. Its declared width of 250 is not
                ' checked here.
                SetColumnValue(Columns.Residencia2, value)
            End Set
        End Property

        <XmlAttribute("DocIdent")> _
        Public Property DocIdent() As String
            Get
                Return GetColumnValue(Of String)(Columns.DocIdent)
            End Get
            Set(ByVal value As String)
                ' DocIdent is stored as given, up to its declared 32 characters. This setter makes
                ' no format check and no check against IdTipoDoc.
                SetColumnValue(Columns.DocIdent, value)
            End Set
        End Property

        <XmlAttribute("DataNascimento")> _
        Public Property DataNascimento() As DateTime
            Get
                Dim temp As DateTime?
                temp = GetColumnValue(Of DateTime?)(Columns.DataNascimento)
                ' The date of birth follows the CreatedOn rule: NULL reads as 1 January 1900.
                Return If(Not temp Is Nothing, temp, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                ' A caller without a birth date cannot express that here. Any DateTime assigned is
                ' stored as a real value, and only DataNascimentoHasValue = False stores NULL.
                SetColumnValue(Columns.DataNascimento, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DataNascimentoHasValue() As Boolean
            Get
                ' This returns False only for a NULL birth date. A stored 1 January 1900 gives
                ' True, even though the DataNascimento getter shows the same date for both.
                Return GetColumnValue(Of DateTime?)(Columns.DataNascimento).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullable As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataNascimento)
                If Not value Then
                    SetColumnValue(Columns.DataNascimento, DirectCast(Nothing, DateTime?))
                ElseIf value And Not nullable.HasValue Then
                    ' Example: a NULL birth date becomes 1 January 1900 when the companion is set
                    ' to True. A stored birth date stays unchanged.
                    SetColumnValue(Columns.DataNascimento, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("Sexo")> _
        Public Property Sexo() As String
            Get
                Return GetColumnValue(Of String)(Columns.Sexo)
            End Get
            Set(ByVal value As String)
                ' Any string is accepted, including values longer than the 10 characters declared
                ' for Sexo.
                SetColumnValue(Columns.Sexo, value)
            End Set
        End Property

        ''' <summary>
        ''' IdTipoDoc follows the integer pattern: NULL reads as 0, so 0 cannot be told apart from
        ''' unset without IdTipoDocHasValue.
        ''' </summary>
        <XmlAttribute("IdTipoDoc")> _
        Public Property IdTipoDoc() As Integer
            Get
                ' Example: IdTipoDoc NULL reads 0, and IdTipoDoc 2 reads 2. The two cases are told
                ' apart only by IdTipoDocHasValue.
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.IdTipoDoc)
                If Not nullable.HasValue Then
                    Return 0
                Else
                    Return nullable.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.IdTipoDoc, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property IdTipoDocHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.IdTipoDoc).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.IdTipoDoc)
                If Not value Then
                    SetColumnValue(Columns.IdTipoDoc, DirectCast(Nothing, Integer?))
                ElseIf value And Not nullable.HasValue Then
                    ' A NULL IdTipoDoc becomes 0. An existing document-type number is left alone.
                    SetColumnValue(Columns.IdTipoDoc, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("EmailInstitucional")> _
        Public Property EmailInstitucional() As String
            Get
                Return GetColumnValue(Of String)(Columns.EmailInstitucional)
            End Get
            Set(ByVal value As String)
                ' EmailInstitucional is independent of Email. Setting one never changes the other.
                SetColumnValue(Columns.EmailInstitucional, value)
            End Set
        End Property

        <XmlAttribute("Niss")> _
        Public Property Niss() As String
            Get
                Return GetColumnValue(Of String)(Columns.Niss)
            End Get
            Set(ByVal value As String)
                ' Niss is kept as text, so values with leading zeros or other characters survive
                ' the round trip.
                SetColumnValue(Columns.Niss, value)
            End Set
        End Property

        <XmlAttribute("Sns")> _
        Public Property Sns() As String
            Get
                Return GetColumnValue(Of String)(Columns.Sns)
            End Get
            Set(ByVal value As String)
                ' Sns is stored as given, up to the 50 characters declared in the schema.
                SetColumnValue(Columns.Sns, value)
            End Set
        End Property

        ''' <summary>
        ''' This property is XmlAttribute, but IgnoraSincronizacaoHasValue is XmlIgnore. A NULL
        ''' therefore serialises as False.
        ''' </summary>
        <XmlAttribute("IgnoraSincronizacao")> _
        Public Property IgnoraSincronizacao() As Boolean
            Get
                ' The column is read as Boolean? so NULL can be detected before it is folded into
                ' False below.
                Dim nullable As Boolean? = GetColumnValue(Of Boolean?)(Columns.IgnoraSincronizacao)
                If Not nullable.HasValue Then
                    ' NULL and False look the same through this property.
                    Return False
                Else
                    ' A stored True or False is returned as is. Only the NULL case is substituted.
                    Return nullable.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Assigning either True or False stores a non-NULL value.
                SetColumnValue(Columns.IgnoraSincronizacao, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property IgnoraSincronizacaoHasValue() As Boolean
            Get
                ' This returns False only for NULL. A stored False gives True here, which is how
                ' callers tell unset apart from set to False.
                Return GetColumnValue(Of Boolean?)(Columns.IgnoraSincronizacao).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read so that True can tell a NULL column from one that
                ' already holds True or False.
                Dim nullable As Boolean? = GetColumnValue(Of Boolean?)(Columns.IgnoraSincronizacao)
                If Not value Then
                    ' Setting False on the HasValue property writes NULL. This is different from
                    ' assigning False to IgnoraSincronizacao, which stores False.
                    SetColumnValue(Columns.IgnoraSincronizacao, DirectCast(Nothing, Boolean?))
                ElseIf value And Not nullable.HasValue Then
                    ' Setting True fills a NULL column with False. A column that already holds
                    ' True or False is left unchanged.
                    SetColumnValue(Columns.IgnoraSincronizacao, False)
                End If
            End Set
        End Property

        <XmlAttribute("CodigoConsentimentoUnUsed")> _
        Public Property CodigoConsentimentoUnUsed() As String
            Get
                ' This text column is mapped and serialised like any other, so XML output includes
                ' it whenever its value is not Nothing.
                Return GetColumnValue(Of String)(Columns.CodigoConsentimentoUnUsed)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CodigoConsentimentoUnUsed, value)
            End Set
        End Property

        <XmlAttribute("PlataformaConsentimento")> _
        Public Property PlataformaConsentimento() As String
            Get
                ' PlataformaConsentimento is stored as given. The 2000-character width declared in
                ' the schema is not checked by this setter.
                Return GetColumnValue(Of String)(Columns.PlataformaConsentimento)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.PlataformaConsentimento, value)
            End Set
        End Property

        <XmlAttribute("CodigoEnquadramento")> _
        Public Property CodigoEnquadramento() As String
            Get
                ' CodigoEnquadramento is read straight through, with Nothing or the stored text
                ' returned unchanged.
                Return GetColumnValue(Of String)(Columns.CodigoEnquadramento)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CodigoEnquadramento, value)
            End Set
        End Property

        <XmlAttribute("ValidadeDocIdent")> _
        Public Property ValidadeDocIdent() As DateTime
            Get
                Dim temp As DateTime?
                ' A NULL validity date gives a DateTime? with no value, and the next line
                ' substitutes the fixed date.
                temp = GetColumnValue(Of DateTime?)(Columns.ValidadeDocIdent)
                ' The validity date also reads NULL as 1 January 1900. Use
                ' ValidadeDocIdentHasValue to tell it apart from a stored date.
                Return If(Not temp Is Nothing, temp, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                ' Any DateTime is stored as a real validity date. Clearing it back to NULL needs
                ' ValidadeDocIdentHasValue = False.
                SetColumnValue(Columns.ValidadeDocIdent, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ValidadeDocIdentHasValue() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.ValidadeDocIdent).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullable As DateTime? = GetColumnValue(Of DateTime?)(Columns.ValidadeDocIdent)
                If Not value Then
                    SetColumnValue(Columns.ValidadeDocIdent, DirectCast(Nothing, DateTime?))
                ElseIf value And Not nullable.HasValue Then
                    ' Example: a NULL validity date becomes 1 January 1900 when the companion is
                    ' set to True. ValidadeDocIdent still reads 1 January 1900, but the row no
                    ' longer holds NULL.
                    SetColumnValue(Columns.ValidadeDocIdent, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("EntidadeEmpregadora")> _
        Public Property EntidadeEmpregadora() As String
            Get
                ' EntidadeEmpregadora is returned straight from the column, with no substitute for
                ' NULL.
                Return GetColumnValue(Of String)(Columns.EntidadeEmpregadora)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.EntidadeEmpregadora, value)
            End Set
        End Property

        ''' <summary>
        ''' This follows the same NULL-as-0 rule as the other integer columns.
        ''' </summary>
        <XmlAttribute("Fk_PaisEmissorDoc")> _
        Public Property Fk_PaisEmissorDoc() As Integer
            Get
                ' FK_PaisEmissorDoc sits at index 39, the last column. NULL reads as 0 like the
                ' other Int32 columns.
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_PaisEmissorDoc)
                If Not nullable.HasValue Then
                    Return 0
                Else
                    Return nullable.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Assigning 0 stores a real 0, which Fk_PaisEmissorDocHasValue then reports as
                ' True.
                SetColumnValue(Columns.Fk_PaisEmissorDoc, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_PaisEmissorDocHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_PaisEmissorDoc).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullable As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_PaisEmissorDoc)
                If Not value Then
                    SetColumnValue(Columns.Fk_PaisEmissorDoc, DirectCast(Nothing, Integer?))
                ElseIf value And Not nullable.HasValue Then
                    ' Only a NULL FK_PaisEmissorDoc is filled with 0. A stored number stays.
                    SetColumnValue(Columns.Fk_PaisEmissorDoc, CInt(0))
                End If
            End Set
        End Property

#End Region

#Region "ForeignKey Properties"


#End Region

#Region "Many To Many Helpers"


#End Region

#Region "ObjectDataSource support"

        '''<summary>
        '''Inserts a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Insert(ByVal varTipo As Integer, ByVal varNome As String, ByVal varResidencia As String, ByVal varFk_CodigoPostal As Integer, ByVal varTelefone As String, ByVal varTelemovel As String, ByVal varFax As String, ByVal varEmail As String, ByVal varNif As Integer, ByVal varFk_Nacionalidade As Integer, ByVal varFk_Naturalidade As Integer, ByVal varFk_Distrito As Integer, ByVal varFk_Concelho As Integer, ByVal varFk_Freguesia As Integer, ByVal varFk_FormacaoProfissional As Integer, ByVal varFk_Profissao As Integer, ByVal varFk_SituacaoEmprego As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_Provincia As Integer, ByVal varFk_Municipio As Integer, ByVal varFk_Comuna As Integer, ByVal varResidencia2 As String, ByVal varDocIdent As String, ByVal varDataNascimento As DateTime, ByVal varSexo As String, ByVal varIdTipoDoc As Integer, ByVal varEmailInstitucional As String, ByVal varNiss As String, ByVal varSns As String, ByVal varIgnoraSincronizacao As Boolean, ByVal varCodigoConsentimentoUnUsed As String, ByVal varPlataformaConsentimento As String, ByVal varCodigoEnquadramento As String, ByVal varValidadeDocIdent As DateTime, ByVal varEntidadeEmpregadora As String)
            ' Built with the parameterless constructor, so the object is marked new and Save
            ' inserts it. The database assigns the key.
            Dim item As New EncarregadoEducacao()

            ' Each Integer argument goes through a setter that always stores a value. A caller
            ' passing 0 stores 0, not NULL, and no column can be left NULL through this method.
            item.Tipo = varTipo

            ' String arguments, Nothing included, go straight into their columns. Insert does no
            ' trimming or length checks, so a Nome longer than 255 characters reaches Save as is.
            item.Nome = varNome

            item.Residencia = varResidencia

            ' Each setter writes only its own column, so the order of these assignments has no
            ' effect on the row that is saved.
            item.Fk_CodigoPostal = varFk_CodigoPostal

            item.Telefone = varTelefone

            item.Telemovel = varTelemovel

            item.Fax = varFax

            item.Email = varEmail

            ' varNif is a plain Integer, so the NIF column receives exactly what the caller
            ' passes.
            item.Nif = varNif

            item.Fk_Nacionalidade = varFk_Nacionalidade

            item.Fk_Naturalidade = varFk_Naturalidade

            item.Fk_Distrito = varFk_Distrito

            item.Fk_Concelho = varFk_Concelho

            item.Fk_Freguesia = varFk_Freguesia

            item.Fk_FormacaoProfissional = varFk_FormacaoProfissional

            item.Fk_Profissao = varFk_Profissao

            item.Fk_SituacaoEmprego = varFk_SituacaoEmprego

            ' DateTime arguments cannot be NULL, so CreatedOn, ModifiedOn, DataNascimento and
            ' ValidadeDocIdent always receive a date.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.Fk_Provincia = varFk_Provincia

            item.Fk_Municipio = varFk_Municipio

            item.Fk_Comuna = varFk_Comuna

            item.Residencia2 = varResidencia2

            item.DocIdent = varDocIdent

            ' A caller without a birth date must still pass some DateTime. For example, 1 January
            ' 1900 is then stored as a real date rather than NULL.
            item.DataNascimento = varDataNascimento

            item.Sexo = varSexo

            ' IdTipoDoc is stored as passed, with 0 written as 0.
            item.IdTipoDoc = varIdTipoDoc

            item.EmailInstitucional = varEmailInstitucional

            item.Niss = varNiss

            item.Sns = varSns

            ' The Boolean argument is always stored as True or False, never NULL.
            item.IgnoraSincronizacao = varIgnoraSincronizacao

            item.CodigoConsentimentoUnUsed = varCodigoConsentimentoUnUsed

            item.PlataformaConsentimento = varPlataformaConsentimento

            item.CodigoEnquadramento = varCodigoEnquadramento

            ' The validity date is always written, so a row inserted here never has a NULL
            ' ValidadeDocIdent.
            item.ValidadeDocIdent = varValidadeDocIdent

            item.EntidadeEmpregadora = varEntidadeEmpregadora


            ' Inside a web request, the acting user comes from the request. Outside one, such as a
            ' service or a test, it comes from the thread principal, so that principal must be set
            ' before calling.
            If System.Web.HttpContext.Current IsNot Nothing Then
                ' The user name is passed to Save as the acting user for this insert.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Thread.CurrentPrincipal supplies the name when there is no HttpContext.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        '''<summary>
        '''Updates a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Update(ByVal varPk_EncarregadoEducacao As Integer, ByVal varTipo As Integer, ByVal varNome As String, ByVal varResidencia As String, ByVal varFk_CodigoPostal As Integer, ByVal varTelefone As String, ByVal varTelemovel As String, ByVal varFax As String, ByVal varEmail As String, ByVal varNif As Integer, ByVal varFk_Nacionalidade As Integer, ByVal varFk_Naturalidade As Integer, ByVal varFk_Distrito As Integer, ByVal varFk_Concelho As Integer, ByVal varFk_Freguesia As Integer, ByVal varFk_FormacaoProfissional As Integer, ByVal varFk_Profissao As Integer, ByVal varFk_SituacaoEmprego As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_Provincia As Integer, ByVal varFk_Municipio As Integer, ByVal varFk_Comuna As Integer, ByVal varResidencia2 As String, ByVal varDocIdent As String, ByVal varDataNascimento As DateTime, ByVal varSexo As String, ByVal varIdTipoDoc As Integer, ByVal varEmailInstitucional As String, ByVal varNiss As String, ByVal varSns As String, ByVal varIgnoraSincronizacao As Boolean, ByVal varCodigoConsentimentoUnUsed As String, ByVal varPlataformaConsentimento As String, ByVal varCodigoEnquadramento As String, ByVal varValidadeDocIdent As DateTime, ByVal varEntidadeEmpregadora As String)
            ' Nothing is read from the stored row before saving. Every value comes from the
            ' arguments, so callers must pass the current CreatedOn and CreatedBy as well as the
            ' fields they change.
            Dim item As New EncarregadoEducacao()

            ' This key is the only thing that ties the new in-memory object to an existing row, so
            ' it must be set before Save.
            item.Pk_EncarregadoEducacao = varPk_EncarregadoEducacao

            ' As in Insert, every Integer argument is stored as given, so 0 replaces a NULL rather
            ' than keeping it.
            item.Tipo = varTipo

            ' The stored Nome is replaced by varNome, including replacement with Nothing if that
            ' is what the caller passes.
            item.Nome = varNome

            item.Residencia = varResidencia

            item.Fk_CodigoPostal = varFk_CodigoPostal

            item.Telefone = varTelefone

            item.Telemovel = varTelemovel

            item.Fax = varFax

            item.Email = varEmail

            ' The stored NIF is overwritten with varNif. A row that held NULL receives whatever
            ' number is passed, 0 included.
            item.Nif = varNif

            item.Fk_Nacionalidade = varFk_Nacionalidade

            item.Fk_Naturalidade = varFk_Naturalidade

            item.Fk_Distrito = varFk_Distrito

            item.Fk_Concelho = varFk_Concelho

            item.Fk_Freguesia = varFk_Freguesia

            item.Fk_FormacaoProfissional = varFk_FormacaoProfissional

            item.Fk_Profissao = varFk_Profissao

            item.Fk_SituacaoEmprego = varFk_SituacaoEmprego

            ' Example: passing 1 January 1900 as varCreatedOn replaces the stored creation date
            ' with that value. No earlier value is kept.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            ' ModifiedOn takes varModifiedOn exactly as given. Nothing in this method sets it to
            ' the current time.
            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.Fk_Provincia = varFk_Provincia

            item.Fk_Municipio = varFk_Municipio

            item.Fk_Comuna = varFk_Comuna

            item.Residencia2 = varResidencia2

            item.DocIdent = varDocIdent

            ' As in Insert, a NULL birth date in the row is replaced by whatever DateTime the
            ' caller supplies.
            item.DataNascimento = varDataNascimento

            item.Sexo = varSexo

            item.IdTipoDoc = varIdTipoDoc

            item.EmailInstitucional = varEmailInstitucional

            item.Niss = varNiss

            item.Sns = varSns

            ' IgnoraSincronizacao is written as True or False. A row that held NULL ends up with a
            ' definite value after this update.
            item.IgnoraSincronizacao = varIgnoraSincronizacao

            item.CodigoConsentimentoUnUsed = varCodigoConsentimentoUnUsed

            item.PlataformaConsentimento = varPlataformaConsentimento

            item.CodigoEnquadramento = varCodigoEnquadramento

            item.ValidadeDocIdent = varValidadeDocIdent

            ' After this line every mapped argument has been copied onto the object, so the values
            ' Save writes are exactly the ones passed in.
            item.EntidadeEmpregadora = varEntidadeEmpregadora

            ' The parameterless constructor calls MarkNew, so the flag has to be cleared after
            ' construction. Otherwise Save would insert a new row instead of updating the row
            ' whose key was set above.
            item.IsNew = False
            ' This picks the acting user the same way as Insert: the request user when there is
            ' one, otherwise the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                ' With IsNew False and the key set, Save takes the update path for the row whose
                ' PK_EncarregadoEducacao equals varPk_EncarregadoEducacao.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' The thread principal is read only when there is no HttpContext. Its
                ' Identity.Name is what Save receives in that case.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Each accessor reads by position, so it relies on the order of the schema.Columns.Add
        ''' calls in GetTableSchema. Index 0 is PK_EncarregadoEducacao and index 39 is
        ''' FK_PaisEmissorDoc, which is 40 columns. Inserting, removing or reordering a column there
        ''' shifts every index from that point on.
        ''' </summary>
        Public Shared ReadOnly Property Pk_EncarregadoEducacaoColumn() As TableSchema.TableColumn
            Get
                ' Index 0 must stay the primary key because Pk_EncarregadoEducacao is declared
                ' first.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
            Get
                ' Schema is read on every call, which builds the table definition if needed before
                ' indexing. TipoColumn therefore works without any instance.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
            Get
                ' These accessors return the TableColumn object held in the shared schema, not a
                ' copy, so changing its properties changes it for every caller.
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property ResidenciaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_CodigoPostalColumn() As TableSchema.TableColumn
            Get
                ' Index 4 is FK_CodigoPostal, the fifth Add in GetTableSchema, after the key,
                ' Tipo, Nome and Residencia.
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property TelefoneColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property TelemovelColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property FaxColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property EmailColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
            Get
                ' Index 9 is NIF. The key sits at 0, then Tipo, Nome, Residencia, FK_CodigoPostal,
                ' Telefone, Telemovel, Fax and Email fill 1 to 8.
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_NacionalidadeColumn() As TableSchema.TableColumn
            Get
                ' Index 10 starts the block of eight FK_ columns that runs to index 17.
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_NaturalidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DistritoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ConcelhoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_FreguesiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_FormacaoProfissionalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ProfissaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_SituacaoEmpregoColumn() As TableSchema.TableColumn
            Get
                ' Index 17 is FK_SituacaoEmprego, the last column of that FK_ block.
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 18 is CreatedOn, the first column after the FK_ block. CreatedBy,
                ' ModifiedOn and ModifiedBy follow at 19, 20 and 21.
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ProvinciaColumn() As TableSchema.TableColumn
            Get
                ' Index 22 is FK_Provincia. FK_Municipio and FK_Comuna follow at 23 and 24.
                Return Schema.Columns(22)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_MunicipioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(23)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ComunaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(24)
            End Get
        End Property

        Public Shared ReadOnly Property Residencia2Column() As TableSchema.TableColumn
            Get
                ' Index 25 is Residencia2, added after FK_Comuna and before DocIdent.
                Return Schema.Columns(25)
            End Get
        End Property

        Public Shared ReadOnly Property DocIdentColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(26)
            End Get
        End Property

        Public Shared ReadOnly Property DataNascimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(27)
            End Get
        End Property

        Public Shared ReadOnly Property SexoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(28)
            End Get
        End Property

        Public Shared ReadOnly Property IdTipoDocColumn() As TableSchema.TableColumn
            Get
                ' Index 29 is IdTipoDoc, between Sexo at 28 and EmailInstitucional at 30.
                Return Schema.Columns(29)
            End Get
        End Property

        Public Shared ReadOnly Property EmailInstitucionalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(30)
            End Get
        End Property

        Public Shared ReadOnly Property NissColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(31)
            End Get
        End Property

        Public Shared ReadOnly Property SnsColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(32)
            End Get
        End Property

        Public Shared ReadOnly Property IgnoraSincronizacaoColumn() As TableSchema.TableColumn
            Get
                ' Index 33 is IgnoraSincronizacao, the only Boolean column. The TableColumn
                ' returned here carries DbType.Boolean.
                Return Schema.Columns(33)
            End Get
        End Property

        Public Shared ReadOnly Property CodigoConsentimentoUnUsedColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(34)
            End Get
        End Property

        Public Shared ReadOnly Property PlataformaConsentimentoColumn() As TableSchema.TableColumn
            Get
                ' Index 35 is PlataformaConsentimento. The TableColumn returned here reports
                ' MaxLength 2000.
                Return Schema.Columns(35)
            End Get
        End Property

        Public Shared ReadOnly Property CodigoEnquadramentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(36)
            End Get
        End Property

        Public Shared ReadOnly Property ValidadeDocIdentColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(37)
            End Get
        End Property

        Public Shared ReadOnly Property EntidadeEmpregadoraColumn() As TableSchema.TableColumn
            Get
                ' Index 38 is EntidadeEmpregadora, the second-to-last column.
                Return Schema.Columns(38)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_PaisEmissorDocColumn() As TableSchema.TableColumn
            Get
                ' This is the last column added. A new column appended in GetTableSchema would
                ' take index 40.
                Return Schema.Columns(39)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' These strings are the database column names and must match the ColumnName values in
        ''' GetTableSchema exactly. Some differ from the property names, for example Nif maps to
        ''' "NIF" and each Fk_ member maps to "FK_". Every property getter and setter looks its
        ''' column up through these fields.
        ''' </summary>
        Structure Columns
            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance member. This field
            ''' exists only to satisfy that rule, and nothing reads it.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' This value matches the ColumnName "PK_EncarregadoEducacao" in the schema, which uses
            ''' a different case from the property name.
            ''' </summary>
            Public Shared Pk_EncarregadoEducacao As String = "PK_EncarregadoEducacao"
            ''' <summary>
            ''' These are Shared fields without ReadOnly. They must keep their values, because every
            ''' getter and setter uses them as the lookup key for its column.
            ''' </summary>
            Public Shared Tipo As String = "Tipo"
            Public Shared Nome As String = "Nome"
            Public Shared Residencia As String = "Residencia"
            ''' <summary>
            ''' "FK_CodigoPostal" must match the ColumnName at index 4 exactly. A spelling mismatch
            ''' would make the property name a column the schema does not declare.
            ''' </summary>
            Public Shared Fk_CodigoPostal As String = "FK_CodigoPostal"
            Public Shared Telefone As String = "Telefone"
            Public Shared Telemovel As String = "Telemovel"
            Public Shared Fax As String = "Fax"
            Public Shared Email As String = "Email"
            ''' <summary>
            ''' "NIF" is upper case in the database and differs from the property name Nif. Changing
            ''' only one of them breaks lookups.
            ''' </summary>
            Public Shared Nif As String = "NIF"
            Public Shared Fk_Nacionalidade As String = "FK_Nacionalidade"
            Public Shared Fk_Naturalidade As String = "FK_Naturalidade"
            Public Shared Fk_Distrito As String = "FK_Distrito"
            Public Shared Fk_Concelho As String = "FK_Concelho"
            Public Shared Fk_Freguesia As String = "FK_Freguesia"
            Public Shared Fk_FormacaoProfissional As String = "FK_FormacaoProfissional"
            Public Shared Fk_Profissao As String = "FK_Profissao"
            Public Shared Fk_SituacaoEmprego As String = "FK_SituacaoEmprego"
            ''' <summary>
            ''' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy have the same spelling for property,
            ''' field and column name.
            ''' </summary>
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared Fk_Provincia As String = "FK_Provincia"
            Public Shared Fk_Municipio As String = "FK_Municipio"
            Public Shared Fk_Comuna As String = "FK_Comuna"
            Public Shared Residencia2 As String = "Residencia2"
            Public Shared DocIdent As String = "DocIdent"
            Public Shared DataNascimento As String = "DataNascimento"
            Public Shared Sexo As String = "Sexo"
            Public Shared IdTipoDoc As String = "IdTipoDoc"
            Public Shared EmailInstitucional As String = "EmailInstitucional"
            Public Shared Niss As String = "Niss"
            Public Shared Sns As String = "Sns"
            ''' <summary>
            ''' "IgnoraSincronizacao" is the name both the Boolean property and its HasValue
            ''' companion look up.
            ''' </summary>
            Public Shared IgnoraSincronizacao As String = "IgnoraSincronizacao"
            Public Shared CodigoConsentimentoUnUsed As String = "CodigoConsentimentoUnUsed"
            Public Shared PlataformaConsentimento As String = "PlataformaConsentimento"
            Public Shared CodigoEnquadramento As String = "CodigoEnquadramento"
            Public Shared ValidadeDocIdent As String = "ValidadeDocIdent"
            Public Shared EntidadeEmpregadora As String = "EntidadeEmpregadora"
            ''' <summary>
            ''' "FK_PaisEmissorDoc" matches the last ColumnName declared in GetTableSchema, the one
            ''' Fk_PaisEmissorDocColumn reaches at index 39.
            ''' </summary>
            Public Shared Fk_PaisEmissorDoc As String = "FK_PaisEmissorDoc"
        End Structure
#End Region

    End Class
End Namespace
