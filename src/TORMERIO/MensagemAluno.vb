Option Strict Off
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

namespace LorroTix.TORMERIO
    ''' <summary>
    ''' Each instance stands for one row of dbo.M_MensagemAluno. Nullable integer, boolean and date
    ''' columns expose a plain-typed property that substitutes 0, False or 1900-01-01 for NULL. Each
    ''' of these is paired with a ...HasValue property that reports and controls NULL. String
    ''' columns have no such pair and return Nothing for NULL.
    ''' </summary>
    <Serializable()> _
    Public Class MensagemAluno
        Inherits ActiveRecord(Of MensagemAluno)
#Region " Default Settings "
        ''' <summary>
        ''' Every constructor runs SetSQLProps first so the table schema is built and registered
        ''' before any default or load step. This one then applies the default values and marks the
        ''' record as new, so a later Save inserts.
        ''' </summary>
        Public Sub New()
            ' The XML serializer builds objects through this parameterless constructor, so an
            ' instance it reads back from XML also starts with defaults applied and marked new,
            ' exactly like one created in code.
            SetSQLProps
            ' InitSetDefaults only forwards to the inherited SetDefaults. This constructor and the
            ' two loading constructors all reach the default step through this one call.
            InitSetDefaults
            ' The new flag set here is what Update later clears with IsNew = False. Without that
            ' change, a Save on an object built by this constructor inserts a row.
            MarkNew
        End Sub
        
        ''' <summary>
        ''' When useDatabaseDefaults is False, no defaults are applied at all, because
        ''' InitSetDefaults is not called, unlike the parameterless constructor. When it is True,
        ''' ForceDefaults supplies them. Either way the record is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            ' Building the schema does not depend on the Boolean argument, so the column list
            ' exists whether or not defaults follow.
            SetSQLProps
            If useDatabaseDefaults Then
                ' ForceDefaults is the inherited library step. Here it is reached only when the
                ' caller passes True.
                ForceDefaults
            End If
            ' The object is marked new on both branches of the If above, so a Save after this
            ' constructor inserts whatever values the caller then sets.
            MarkNew
        End Sub
        
        ''' <summary>
        ''' A private one-line wrapper. Its only callers are New(), New(keyID) and New(columnName,
        ''' columnValue); New(useDatabaseDefaults) bypasses it.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults
        End Sub
        
        ''' <summary>
        ''' Loads the row with the given primary key. The object is not marked new here, so a later
        ''' Save targets that row.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            ' The schema is built before the load, so the column names the load step uses already
            ' exist in Schema.Columns.
            SetSQLProps
            ' Defaults are applied first, so any column the load then fills overrides its default.
            ' The load is the last step and its values win.
            InitSetDefaults
            ' keyID is typed Object and is handed to the inherited LoadByKey as received. This
            ' constructor performs no conversion or range check of its own.
            LoadByKey(keyID)
        End Sub
        
        ''' <summary>
        ''' Loads by an arbitrary column. columnName is expected to be one of the names in Columns,
        ''' which follow the database casing.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            ' The same build-then-default-then-load order as the key constructor, with the caller
            ' choosing the lookup column instead of the primary key.
            SetSQLProps
            ' As in the key constructor, defaults go in before the load so loaded values replace
            ' them.
            InitSetDefaults
            ' Example: New MensagemAluno(MensagemAluno.Columns.Fk_Aluno, 12) sends the column name
            ' "FK_Aluno" and the value 12. Passing the property spelling "Fk_Aluno" would not
            ' match the database casing held in Columns.
            LoadByParam(columnName,columnValue)
        End Sub
#End Region
#Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Protected and Shared, so the constructors and the Schema property can both start the
        ''' build. The guard inside GetTableSchema means a repeated call does no further work after
        ''' the first.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema
        End Sub
        
        ''' <summary>
        ''' The schema is built lazily on first access. Any shared accessor triggers it, including
        ''' the typed column accessors and CreateQuery.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema stays Nothing until GetTableSchema assigns it. This check is what
                ' lets a shared accessor such as CreateQuery run before any instance has been
                ' constructed.
                If BaseSchema Is Nothing Then
                    SetSQLProps
                End If
                ' After the first build this returns the same Table object on every call. The
                ' typed column accessors therefore all hand out columns from one shared instance.
                Return BaseSchema
            End Get
        End Property
        
        ''' <summary>
        ''' Builds the complete description of the table: twenty-eight columns in a fixed order,
        ''' each with its name, database type, length and nullability. It then stores the result in
        ''' BaseSchema and registers it with the named provider.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' The guard makes the table description and its provider registration happen only
            ' once. Later calls reuse BaseSchema.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("M_MensagemAluno", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                ' Starts from an empty collection. The Add calls that follow fill it, and the
                ' order of those calls fixes each column's index.
                schema.Columns = New TableSchema.TableColumnCollection
                ' The schema name is set apart from the table name given to the Table constructor
                ' above. Changing one does not change the other.
                schema.SchemaName = "dbo"
                'columns
                
                Dim colvarPk_MensagemAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Must match Columns.Pk_MensagemAluno character for character, including the
                ' uppercase PK prefix. Every property access goes through that string.
                colvarPk_MensagemAluno.ColumnName = "PK_MensagemAluno"
                ' Int32, so the key surfaces as a plain Integer through the Pk_MensagemAluno
                ' property.
                colvarPk_MensagemAluno.DataType = DbType.Int32
                ' MaxLength is 0 for every fixed-size column in this table: the integers, the
                ' dates and the one boolean. Only the text columns carry a real length.
                colvarPk_MensagemAluno.MaxLength = 0
                ' The database assigns this value on insert, which is why Insert takes no key
                ' argument.
                colvarPk_MensagemAluno.AutoIncrement = true
                ' This is the only column declared with IsNullable false. Every other column below
                ' is nullable, which is why each integer, boolean and date property has a HasValue
                ' pair.
                colvarPk_MensagemAluno.IsNullable = false
                ' Exactly one column is flagged as primary key. The keyID constructor and the
                ' Pk_MensagemAluno value set in Update both refer to this column.
                colvarPk_MensagemAluno.IsPrimaryKey = true
                colvarPk_MensagemAluno.IsForeignKey = false
                ' IsReadOnly is false for every column here, so each column can be assigned
                ' through its property, the auto-increment key included.
                colvarPk_MensagemAluno.IsReadOnly = false
                schema.Columns.Add(colvarPk_MensagemAluno)
                
                ' Index 1, read by TituloColumn.
                Dim colvarTitulo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTitulo.ColumnName = "Titulo"
                ' AnsiString columns are sent as non-Unicode text. The length limits declared here
                ' are 50, 250, 255 or 500 depending on the column.
                colvarTitulo.DataType = DbType.AnsiString
                ' The limit of 255 is declared here only. Neither the Titulo property nor Insert
                ' or Update checks or shortens a longer string before Save.
                colvarTitulo.MaxLength = 255
                colvarTitulo.AutoIncrement = false
                ' Nullable, and since the Titulo property has no HasValue pair, assigning Nothing
                ' is the way to leave this column empty.
                colvarTitulo.IsNullable = true
                colvarTitulo.IsPrimaryKey = false
                colvarTitulo.IsForeignKey = false
                colvarTitulo.IsReadOnly = false
                schema.Columns.Add(colvarTitulo)
                
                ' Index 2, read by SubTituloColumn. It has the same type, limit and nullability as
                ' Titulo.
                Dim colvarSubTitulo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarSubTitulo.ColumnName = "SubTitulo"
                colvarSubTitulo.DataType = DbType.AnsiString
                colvarSubTitulo.MaxLength = 255
                colvarSubTitulo.AutoIncrement = false
                colvarSubTitulo.IsNullable = true
                colvarSubTitulo.IsPrimaryKey = false
                colvarSubTitulo.IsForeignKey = false
                colvarSubTitulo.IsReadOnly = false
                schema.Columns.Add(colvarSubTitulo)
                
                Dim colvarMensagem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 3, read by MensagemColumn.
                colvarMensagem.ColumnName = "Mensagem"
                colvarMensagem.DataType = DbType.AnsiString
                ' A MaxLength of -1 marks Mensagem as having no fixed length, unlike every other
                ' text column in this table.
                colvarMensagem.MaxLength = -1
                colvarMensagem.AutoIncrement = false
                colvarMensagem.IsNullable = true
                colvarMensagem.IsPrimaryKey = false
                colvarMensagem.IsForeignKey = false
                colvarMensagem.IsReadOnly = false
                schema.Columns.Add(colvarMensagem)
                
                Dim colvarDataEnvio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 4, read by DataEnvioColumn. It is the first of five DateTime columns, all
                ' read with the 1900-01-01 substitution for NULL.
                colvarDataEnvio.ColumnName = "DataEnvio"
                ' DbType.DateTime is why the DataEnvio property and its HasValue pair work with
                ' Nullable(Of DateTime).
                colvarDataEnvio.DataType = DbType.DateTime
                colvarDataEnvio.MaxLength = 0
                colvarDataEnvio.AutoIncrement = false
                colvarDataEnvio.IsNullable = true
                colvarDataEnvio.IsPrimaryKey = false
                colvarDataEnvio.IsForeignKey = false
                colvarDataEnvio.IsReadOnly = false
                schema.Columns.Add(colvarDataEnvio)
                
                Dim colvarFk_Aluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' The database spelling uses uppercase FK while the property is Fk_Aluno. Only the
                ' Columns string has to equal this text; the property name is free.
                colvarFk_Aluno.ColumnName = "FK_Aluno"
                colvarFk_Aluno.DataType = DbType.Int32
                ' The FK_ columns are declared with IsForeignKey false, so this schema records no
                ' relation to other tables and treats them as plain integers.
                colvarFk_Aluno.MaxLength = 0
                colvarFk_Aluno.AutoIncrement = false
                colvarFk_Aluno.IsNullable = true
                colvarFk_Aluno.IsPrimaryKey = false
                colvarFk_Aluno.IsForeignKey = false
                colvarFk_Aluno.IsReadOnly = false
                schema.Columns.Add(colvarFk_Aluno)
                
                Dim colvarAnoLetivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 6, read by AnoLetivoColumn. It is an Int32 with NULL read as 0 through
                ' AnoLetivo.
                colvarAnoLetivo.ColumnName = "AnoLetivo"
                colvarAnoLetivo.DataType = DbType.Int32
                colvarAnoLetivo.MaxLength = 0
                colvarAnoLetivo.AutoIncrement = false
                colvarAnoLetivo.IsNullable = true
                colvarAnoLetivo.IsPrimaryKey = false
                colvarAnoLetivo.IsForeignKey = false
                colvarAnoLetivo.IsReadOnly = false
                schema.Columns.Add(colvarAnoLetivo)
                
                Dim colvarAplicacaoOrigem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 7, read by AplicacaoOrigemColumn. Like AnoLetivo, its property reads NULL
                ' as 0.
                colvarAplicacaoOrigem.ColumnName = "AplicacaoOrigem"
                colvarAplicacaoOrigem.DataType = DbType.Int32
                colvarAplicacaoOrigem.MaxLength = 0
                colvarAplicacaoOrigem.AutoIncrement = false
                colvarAplicacaoOrigem.IsNullable = true
                colvarAplicacaoOrigem.IsPrimaryKey = false
                colvarAplicacaoOrigem.IsForeignKey = false
                colvarAplicacaoOrigem.IsReadOnly = false
                schema.Columns.Add(colvarAplicacaoOrigem)
                
                Dim colvarIdInterno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 8, read by IdInternoColumn. It is text with a 50-character limit, so it is
                ' exposed as a String with no HasValue pair.
                colvarIdInterno.ColumnName = "IdInterno"
                colvarIdInterno.DataType = DbType.AnsiString
                colvarIdInterno.MaxLength = 50
                colvarIdInterno.AutoIncrement = false
                colvarIdInterno.IsNullable = true
                colvarIdInterno.IsPrimaryKey = false
                colvarIdInterno.IsForeignKey = false
                colvarIdInterno.IsReadOnly = false
                schema.Columns.Add(colvarIdInterno)
                
                Dim colvarDestinatarioEmail As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 9, read by DestinatarioEmailColumn, with a 255-character limit.
                colvarDestinatarioEmail.ColumnName = "DestinatarioEmail"
                colvarDestinatarioEmail.DataType = DbType.AnsiString
                colvarDestinatarioEmail.MaxLength = 255
                colvarDestinatarioEmail.AutoIncrement = false
                colvarDestinatarioEmail.IsNullable = true
                colvarDestinatarioEmail.IsPrimaryKey = false
                colvarDestinatarioEmail.IsForeignKey = false
                colvarDestinatarioEmail.IsReadOnly = false
                schema.Columns.Add(colvarDestinatarioEmail)
                
                Dim colvarDestinatario_Fk_Parentesco As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 10, read by Destinatario_Fk_ParentescoColumn. Here too the database name
                ' has uppercase FK while the property and the Columns field use Fk.
                colvarDestinatario_Fk_Parentesco.ColumnName = "Destinatario_FK_Parentesco"
                colvarDestinatario_Fk_Parentesco.DataType = DbType.Int32
                colvarDestinatario_Fk_Parentesco.MaxLength = 0
                colvarDestinatario_Fk_Parentesco.AutoIncrement = false
                colvarDestinatario_Fk_Parentesco.IsNullable = true
                colvarDestinatario_Fk_Parentesco.IsPrimaryKey = false
                colvarDestinatario_Fk_Parentesco.IsForeignKey = false
                colvarDestinatario_Fk_Parentesco.IsReadOnly = false
                schema.Columns.Add(colvarDestinatario_Fk_Parentesco)
                
                Dim colvarRecebida As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 11, read by RecebidaColumn. This is the only Boolean column in the table.
                colvarRecebida.ColumnName = "Recebida"
                ' DbType.Boolean is why Recebida maps NULL to False rather than 0.
                colvarRecebida.DataType = DbType.Boolean
                colvarRecebida.MaxLength = 0
                colvarRecebida.AutoIncrement = false
                colvarRecebida.IsNullable = true
                colvarRecebida.IsPrimaryKey = false
                colvarRecebida.IsForeignKey = false
                colvarRecebida.IsReadOnly = false
                schema.Columns.Add(colvarRecebida)
                
                Dim colvarRecebidaEm As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 12, read by RecebidaEmColumn. It is a DateTime next to the Recebida flag
                ' and is set independently of it, since no property here ties the two together.
                colvarRecebidaEm.ColumnName = "RecebidaEm"
                colvarRecebidaEm.DataType = DbType.DateTime
                colvarRecebidaEm.MaxLength = 0
                colvarRecebidaEm.AutoIncrement = false
                colvarRecebidaEm.IsNullable = true
                colvarRecebidaEm.IsPrimaryKey = false
                colvarRecebidaEm.IsForeignKey = false
                colvarRecebidaEm.IsReadOnly = false
                schema.Columns.Add(colvarRecebidaEm)
                
                Dim colvarEmissorTipo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 13, read by EmissorTipoColumn. It is text with a 50-character limit.
                colvarEmissorTipo.ColumnName = "EmissorTipo"
                colvarEmissorTipo.DataType = DbType.AnsiString
                colvarEmissorTipo.MaxLength = 50
                colvarEmissorTipo.AutoIncrement = false
                colvarEmissorTipo.IsNullable = true
                colvarEmissorTipo.IsPrimaryKey = false
                colvarEmissorTipo.IsForeignKey = false
                colvarEmissorTipo.IsReadOnly = false
                schema.Columns.Add(colvarEmissorTipo)
                
                Dim colvarFk_ProfessorEnviou As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 14, read by Fk_ProfessorEnviouColumn. It is an Int32 with uppercase FK in
                ' the database name.
                colvarFk_ProfessorEnviou.ColumnName = "FK_ProfessorEnviou"
                colvarFk_ProfessorEnviou.DataType = DbType.Int32
                colvarFk_ProfessorEnviou.MaxLength = 0
                colvarFk_ProfessorEnviou.AutoIncrement = false
                colvarFk_ProfessorEnviou.IsNullable = true
                colvarFk_ProfessorEnviou.IsPrimaryKey = false
                colvarFk_ProfessorEnviou.IsForeignKey = false
                colvarFk_ProfessorEnviou.IsReadOnly = false
                schema.Columns.Add(colvarFk_ProfessorEnviou)
                
                Dim colvarNIFProfessorEnviou As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 15, read by NIFProfessorEnviouColumn. It is text with a 50-character
                ' limit, kept apart from the integer FK_ProfessorEnviou.
                colvarNIFProfessorEnviou.ColumnName = "NIFProfessorEnviou"
                colvarNIFProfessorEnviou.DataType = DbType.AnsiString
                colvarNIFProfessorEnviou.MaxLength = 50
                colvarNIFProfessorEnviou.AutoIncrement = false
                colvarNIFProfessorEnviou.IsNullable = true
                colvarNIFProfessorEnviou.IsPrimaryKey = false
                colvarNIFProfessorEnviou.IsForeignKey = false
                colvarNIFProfessorEnviou.IsReadOnly = false
                schema.Columns.Add(colvarNIFProfessorEnviou)
                
                Dim colvarFk_Utilizador As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 16, read by Fk_UtilizadorColumn.
                colvarFk_Utilizador.ColumnName = "FK_Utilizador"
                colvarFk_Utilizador.DataType = DbType.Int32
                colvarFk_Utilizador.MaxLength = 0
                colvarFk_Utilizador.AutoIncrement = false
                colvarFk_Utilizador.IsNullable = true
                colvarFk_Utilizador.IsPrimaryKey = false
                colvarFk_Utilizador.IsForeignKey = false
                colvarFk_Utilizador.IsReadOnly = false
                schema.Columns.Add(colvarFk_Utilizador)
                
                Dim colvarTipoUtilizador As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 17, read by TipoUtilizadorColumn. Unlike FK_Utilizador, this is text with
                ' a 255-character limit.
                colvarTipoUtilizador.ColumnName = "TipoUtilizador"
                colvarTipoUtilizador.DataType = DbType.AnsiString
                colvarTipoUtilizador.MaxLength = 255
                colvarTipoUtilizador.AutoIncrement = false
                colvarTipoUtilizador.IsNullable = true
                colvarTipoUtilizador.IsPrimaryKey = false
                colvarTipoUtilizador.IsForeignKey = false
                colvarTipoUtilizador.IsReadOnly = false
                schema.Columns.Add(colvarTipoUtilizador)
                
                Dim colvarDestinatario_Fk_EncEdu As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 18, read by Destinatario_Fk_EncEduColumn.
                colvarDestinatario_Fk_EncEdu.ColumnName = "Destinatario_FK_EncEdu"
                colvarDestinatario_Fk_EncEdu.DataType = DbType.Int32
                colvarDestinatario_Fk_EncEdu.MaxLength = 0
                colvarDestinatario_Fk_EncEdu.AutoIncrement = false
                colvarDestinatario_Fk_EncEdu.IsNullable = true
                colvarDestinatario_Fk_EncEdu.IsPrimaryKey = false
                colvarDestinatario_Fk_EncEdu.IsForeignKey = false
                colvarDestinatario_Fk_EncEdu.IsReadOnly = false
                schema.Columns.Add(colvarDestinatario_Fk_EncEdu)
                
                Dim colvarFk_Turma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 19, read by Fk_TurmaColumn. It is the last integer column before the text
                ' and audit columns.
                colvarFk_Turma.ColumnName = "FK_Turma"
                colvarFk_Turma.DataType = DbType.Int32
                colvarFk_Turma.MaxLength = 0
                colvarFk_Turma.AutoIncrement = false
                colvarFk_Turma.IsNullable = true
                colvarFk_Turma.IsPrimaryKey = false
                colvarFk_Turma.IsForeignKey = false
                colvarFk_Turma.IsReadOnly = false
                schema.Columns.Add(colvarFk_Turma)
                
                Dim colvarIdMensagemAgrupada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 20, read by IdMensagemAgrupadaColumn. It is declared as text up to 500
                ' characters, not as an integer, so its property is a String.
                colvarIdMensagemAgrupada.ColumnName = "IdMensagemAgrupada"
                colvarIdMensagemAgrupada.DataType = DbType.AnsiString
                colvarIdMensagemAgrupada.MaxLength = 500
                colvarIdMensagemAgrupada.AutoIncrement = false
                colvarIdMensagemAgrupada.IsNullable = true
                colvarIdMensagemAgrupada.IsPrimaryKey = false
                colvarIdMensagemAgrupada.IsForeignKey = false
                colvarIdMensagemAgrupada.IsReadOnly = false
                schema.Columns.Add(colvarIdMensagemAgrupada)
                
                Dim colvarAnotacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 21, read by AnotacaoColumn, with the same 500-character limit.
                colvarAnotacao.ColumnName = "Anotacao"
                colvarAnotacao.DataType = DbType.AnsiString
                colvarAnotacao.MaxLength = 500
                colvarAnotacao.AutoIncrement = false
                colvarAnotacao.IsNullable = true
                colvarAnotacao.IsPrimaryKey = false
                colvarAnotacao.IsForeignKey = false
                colvarAnotacao.IsReadOnly = false
                schema.Columns.Add(colvarAnotacao)
                
                ' The audit columns CreatedOn through DeletedBy are ordinary nullable columns in
                ' this schema. Nothing in this class filters rows on DeletedOn or DeletedBy.
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 22, read by CreatedOnColumn. It is the first of the three audit DateTime
                ' columns.
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = false
                colvarCreatedOn.IsNullable = true
                colvarCreatedOn.IsPrimaryKey = false
                colvarCreatedOn.IsForeignKey = false
                colvarCreatedOn.IsReadOnly = false
                schema.Columns.Add(colvarCreatedOn)
                
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 23, read by CreatedByColumn. The three By columns are each text up to 250
                ' characters.
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = false
                colvarCreatedBy.IsNullable = true
                colvarCreatedBy.IsPrimaryKey = false
                colvarCreatedBy.IsForeignKey = false
                colvarCreatedBy.IsReadOnly = false
                schema.Columns.Add(colvarCreatedBy)
                
                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 24, read by ModifiedOnColumn.
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = false
                colvarModifiedOn.IsNullable = true
                colvarModifiedOn.IsPrimaryKey = false
                colvarModifiedOn.IsForeignKey = false
                colvarModifiedOn.IsReadOnly = false
                schema.Columns.Add(colvarModifiedOn)
                
                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 25, read by ModifiedByColumn.
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = false
                colvarModifiedBy.IsNullable = true
                colvarModifiedBy.IsPrimaryKey = false
                colvarModifiedBy.IsForeignKey = false
                colvarModifiedBy.IsReadOnly = false
                schema.Columns.Add(colvarModifiedBy)
                
                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 26, read by DeletedOnColumn. It is the last DateTime column.
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = false
                colvarDeletedOn.IsNullable = true
                colvarDeletedOn.IsPrimaryKey = false
                colvarDeletedOn.IsForeignKey = false
                colvarDeletedOn.IsReadOnly = false
                schema.Columns.Add(colvarDeletedOn)
                
                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' The last column added. The Columns structure ends with the same name, so the two
                ' lists agree in length.
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = false
                colvarDeletedBy.IsNullable = true
                colvarDeletedBy.IsPrimaryKey = false
                colvarDeletedBy.IsForeignKey = false
                colvarDeletedBy.IsReadOnly = false
                schema.Columns.Add(colvarDeletedBy)
                
                ' BaseSchema is assigned before registration, so the Schema property returns this
                ' table from here on. The provider also holds it under the table name.
                BaseSchema = schema
                ' The provider name and the table name both repeat literals from the Table
                ' constructor at the top of this method, so renaming either means changing both
                ' places.
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("M_MensagemAluno",schema)
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a query over this table. Reading Schema builds the table description first if it
        ''' does not exist yet.
        ''' </summary>
        Public Overloads Shared Function CreateQuery() As Query
            ' Builds a new Query on each call with no caching here. Conditions added to one query
            ' do not appear in another.
            Return New Query(Schema)
        End Function
#End Region
#Region " Props "
        
        ''' <summary>
        ''' The XML attribute names follow the property names, for example Pk_MensagemAluno, not the
        ''' database names such as PK_MensagemAluno. Renaming either side changes the serialised
        ''' form.
        ''' </summary>
        <XmlAttribute("Pk_MensagemAluno")> _
        Public Property Pk_MensagemAluno() As Integer
            Get
                ' The key is read as a plain Integer, not through Nullable, because the key column
                ' is the only one declared non-nullable. For the same reason there is no HasValue
                ' pair.
                Return GetColumnValue(Of Integer)(Columns.Pk_MensagemAluno)
            End Get
            Set(ByVal value As Integer)
                ' Assigning the key by hand is how Update aims the save at an existing row. Insert
                ' never calls this setter.
                SetColumnValue(Columns.Pk_MensagemAluno, value)
            End Set
        End Property
        
        ''' <summary>
        ''' String columns pass NULL through as Nothing with no default substituted, unlike the
        ''' numeric, boolean and date columns, so callers must handle Nothing.
        ''' </summary>
        <XmlAttribute("Titulo")> _
        Public Property Titulo() As String
            Get
                ' Returns the stored string as it is, without trimming or substitution.
                Return GetColumnValue(Of String)(Columns.Titulo)
            End Get
            Set(ByVal value As String)
                ' No check against the 255-character limit happens on assignment.
                SetColumnValue(Columns.Titulo, value)
            End Set
        End Property
        
        ''' <summary>
        ''' The XML serializer writes no attribute for a Nothing string, so a NULL SubTitulo leaves
        ''' no SubTitulo attribute in the XML.
        ''' </summary>
        <XmlAttribute("SubTitulo")> _
        Public Property SubTitulo() As String
            Get
                ' Returns Nothing when the column is NULL, the same as Titulo.
                Return GetColumnValue(Of String)(Columns.SubTitulo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.SubTitulo, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Serialised as an XML attribute like every other column, so the whole message text ends
        ''' up inside one attribute value.
        ''' </summary>
        <XmlAttribute("Mensagem")> _
        Public Property Mensagem() As String
            Get
                ' Mensagem is declared with MaxLength -1, so no declared cap applies to the string
                ' returned here.
                Return GetColumnValue(Of String)(Columns.Mensagem)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Mensagem, value)
            End Set
        End Property
        
        ''' <summary>
        ''' A NULL DataEnvio reads as 1900-01-01, so an empty column and a stored value of exactly
        ''' that date look the same here. DataEnvioHasValue is the only way to tell them apart.
        ''' </summary>
        <XmlAttribute("DataEnvio")> _
        Public Property DataEnvio() As DateTime
            Get
                ' Declared apart from the Return so both branches of the If set one variable. The
                ' later date getters follow the same layout.
                Dim result As DateTime
                ' Fetched as Nullable(Of DateTime) so that a NULL column arrives as an empty
                ' Nullable instead of a date. That is what lets the If below detect it.
                Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEnvio)
                If Not temp.HasValue Then
                    ' New DateTime(1900, 1, 1) has midnight as its time of day, so a NULL reads as
                    ' exactly that moment. It compares equal to a stored 1900-01-01 00:00:00.
                    result = New DateTime(1900, 1, 1)
                Else
                    ' A stored date is returned unchanged, including its time of day.
                    result = temp.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                ' The setter always stores the given date, so assigning 1900-01-01 writes that
                ' date and does not clear the column.
                SetColumnValue(Columns.DataEnvio, value)
            End Set
        End Property
  
        ''' <summary>
        ''' Reading reports whether DataEnvio holds a value. Writing False clears the column to
        ''' NULL. Writing True fills an empty column with 1900-01-01, the same value the getter
        ''' shows for NULL. Writing True when a date is already stored leaves it unchanged.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataEnvioHasValue As Boolean
            Get
                ' Performs the same Nullable read as the getter. The If/Else only turns HasValue
                ' into the returned Boolean.
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEnvio).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The current value is needed only by the second case below, which must know
                ' whether the column is already filled.
                Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEnvio)
                ' Select Case True runs only the first case whose expression is True. When value
                ' is True and a date is already set, neither case matches and nothing is written.
                Select Case True
                    Case Not value
                        ' Passing Nothing is how NULL is produced. The plain DataEnvio setter
                        ' takes a DateTime and cannot write NULL.
                        SetColumnValue(Columns.DataEnvio, Nothing)
                    ' Trace: with the column NULL and value True, the first case (Not True) is
                    ' False, and the second evaluates to True And True, so 1900-01-01 is written.
                    ' With the column NULL and value False, the first case matches and NULL is
                    ' written again.
                    Case value And Not temp.HasValue
                        SetColumnValue(Columns.DataEnvio, New DateTime(1900, 1, 1))
                End Select
            End Set
        End Property

        ''' <summary>
        ''' A NULL FK_Aluno reads as 0. The setter always stores the given number, so assigning 0
        ''' writes 0 rather than NULL; use Fk_AlunoHasValue = False to clear the column.
        ''' </summary>
        <XmlAttribute("Fk_Aluno")> _
        Public Property Fk_Aluno() As integer
            Get
                ' Performs the same Nullable read as the date getters, with 0 returned for NULL.
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Example: after Fk_Aluno = 0, Fk_AlunoHasValue reads True, because a stored 0 is
                ' a value and not NULL.
                SetColumnValue(Columns.Fk_Aluno, value)
            End Set
        End Property
  
        ''' <summary>
        ''' False sets FK_Aluno to NULL, and True on an empty column stores 0. True on a filled
        ''' column changes nothing.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_AlunoHasValue As Boolean
            Get
                ' Reports only NULL versus not NULL. A stored 0 and a stored 12 both give True.
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
                ' Trace with the column holding 12: value False writes NULL, and value True
                ' matches no case, so 12 stays. With the column NULL, value True writes 0 and
                ' Fk_Aluno then reads 0.
                Select Case True
                    Case Not value
                        SetColumnValue(Columns.Fk_Aluno, Nothing)
                    Case value And Not temp.HasValue
                        ' The 0 written here equals the getter's value for NULL, so Fk_Aluno reads
                        ' 0 before and after. Only Fk_AlunoHasValue shows the change.
                        SetColumnValue(Columns.Fk_Aluno, 0)
                End Select
            End Set
        End Property

        ''' <summary>
        ''' Same NULL-to-0 rule as Fk_Aluno. A stored 0 and NULL both read as 0 unless
        ''' AnoLetivoHasValue is checked.
        ''' </summary>
        <XmlAttribute("AnoLetivo")> _
        Public Property AnoLetivo() As integer
            Get
                ' Performs the same read as Fk_Aluno, so NULL and a stored 0 both come back as 0.
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLetivo)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Always writes the number, so AnoLetivo = 0 replaces NULL with 0 and leaves
                ' AnoLetivoHasValue True.
                SetColumnValue(Columns.AnoLetivo, value)
            End Set
        End Property
  
        ''' <summary>
        ''' XmlIgnore keeps this flag out of XML. A NULL AnoLetivo is therefore written as 0, and
        ''' reading it back through the setter stores 0, so NULL does not survive an XML round trip.
        ''' The same holds for every HasValue pair.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AnoLetivoHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLetivo).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLetivo)
                ' Follows the rules of Fk_AlunoHasValue: False clears to NULL, True fills an empty
                ' column with 0, and True on a filled column writes nothing.
                Select Case True
                    Case Not value
                        SetColumnValue(Columns.AnoLetivo, Nothing)
                    Case value And Not temp.HasValue
                        SetColumnValue(Columns.AnoLetivo, 0)
                End Select
            End Set
        End Property

        ''' <summary>
        ''' Same NULL-to-0 rule as Fk_Aluno; AplicacaoOrigemHasValue distinguishes NULL.
        ''' </summary>
        <XmlAttribute("AplicacaoOrigem")> _
        Public Property AplicacaoOrigem() As integer
            Get
                ' NULL reads as 0 here too, so code that checks AplicacaoOrigem = 0 also matches
                ' empty rows.
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AplicacaoOrigem)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Always stores the given number, never NULL.
                SetColumnValue(Columns.AplicacaoOrigem, value)
            End Set
        End Property
  
        <XmlIgnore()> _
        Public Property AplicacaoOrigemHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.AplicacaoOrigem).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AplicacaoOrigem)
                ' False clears the column. True writes 0 only when the column is empty.
                Select Case True
                    Case Not value
                        SetColumnValue(Columns.AplicacaoOrigem, Nothing)
                    Case value And Not temp.HasValue
                        SetColumnValue(Columns.AplicacaoOrigem, 0)
                End Select
            End Set
        End Property

        <XmlAttribute("IdInterno")> _
        Public Property IdInterno() As String
            Get
                ' A String column, so NULL comes back as Nothing with no substitution.
                Return GetColumnValue(Of String)(Columns.IdInterno)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.IdInterno, value)
            End Set
        End Property
        
        <XmlAttribute("DestinatarioEmail")> _
        Public Property DestinatarioEmail() As String
            Get
                ' Returns the stored text as it is. No format check is made on read or write.
                Return GetColumnValue(Of String)(Columns.DestinatarioEmail)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DestinatarioEmail, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Same NULL-to-0 rule as Fk_Aluno; Destinatario_Fk_ParentescoHasValue distinguishes NULL.
        ''' </summary>
        <XmlAttribute("Destinatario_Fk_Parentesco")> _
        Public Property Destinatario_Fk_Parentesco() As integer
            Get
                ' NULL reads as 0 through the same Nullable test as the other integer columns.
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Destinatario_Fk_Parentesco)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Storing 0 here is different from clearing the column. Only
                ' Destinatario_Fk_ParentescoHasValue = False writes NULL.
                SetColumnValue(Columns.Destinatario_Fk_Parentesco, value)
            End Set
        End Property
  
        <XmlIgnore()> _
        Public Property Destinatario_Fk_ParentescoHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Destinatario_Fk_Parentesco).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Destinatario_Fk_Parentesco)
                ' False clears the column to NULL. True on an empty column stores 0, and True on a
                ' filled one leaves it unchanged.
                Select Case True
                    Case Not value
                        SetColumnValue(Columns.Destinatario_Fk_Parentesco, Nothing)
                    Case value And Not temp.HasValue
                        SetColumnValue(Columns.Destinatario_Fk_Parentesco, 0)
                End Select
            End Set
        End Property

        ''' <summary>
        ''' A NULL Recebida reads as False, indistinguishable from a stored False without
        ''' RecebidaHasValue.
        ''' </summary>
        <XmlAttribute("Recebida")> _
        Public Property Recebida() As boolean
            Get
                ' Read as Nullable(Of Boolean), the only Boolean read in the class.
                Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Recebida)
                If Not temp.HasValue Then
                    Return False
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Stores True or False directly. There is no way to write NULL through this
                ' setter.
                SetColumnValue(Columns.Recebida, value)
            End Set
        End Property
  
        ''' <summary>
        ''' Writing True on an empty column stores False, so the column gains a value while Recebida
        ''' still reads False.
        ''' </summary>
        <XmlIgnore()> _
        Public Property RecebidaHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.Recebida).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Recebida)
                ' Trace: with the column NULL and value True, False is written, so
                ' RecebidaHasValue becomes True while Recebida still reads False. With value
                ' False, NULL is written even if True was stored.
                Select Case True
                    Case Not value
                        SetColumnValue(Columns.Recebida, Nothing)
                    Case value And Not temp.HasValue
                        SetColumnValue(Columns.Recebida, False)
                End Select
            End Set
        End Property

        ''' <summary>
        ''' Same 1900-01-01 substitution for NULL as DataEnvio; RecebidaEmHasValue tells an empty
        ''' column from a stored date.
        ''' </summary>
        <XmlAttribute("RecebidaEm")> _
        Public Property RecebidaEm() As DateTime
            Get
                Dim result As DateTime
                ' The same 1900-01-01 handling as DataEnvio. A NULL RecebidaEm can therefore read
                ' as a real date even when Recebida is True.
                Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.RecebidaEm)
                If Not temp.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = temp.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                ' Always writes the given date. Clearing the column needs RecebidaEmHasValue =
                ' False.
                SetColumnValue(Columns.RecebidaEm, value)
            End Set
        End Property
  
        <XmlIgnore()> _
        Public Property RecebidaEmHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.RecebidaEm).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.RecebidaEm)
                ' False clears to NULL. True on an empty column writes 1900-01-01, and True on a
                ' filled one writes nothing.
                Select Case True
                    Case Not value
                        SetColumnValue(Columns.RecebidaEm, Nothing)
                    Case value And Not temp.HasValue
                        SetColumnValue(Columns.RecebidaEm, New DateTime(1900, 1, 1))
                End Select
            End Set
        End Property

        <XmlAttribute("EmissorTipo")> _
        Public Property EmissorTipo() As String
            Get
                ' Returns Nothing for NULL and the stored text otherwise.
                Return GetColumnValue(Of String)(Columns.EmissorTipo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.EmissorTipo, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Same NULL-to-0 rule as Fk_Aluno; Fk_ProfessorEnviouHasValue distinguishes NULL.
        ''' </summary>
        <XmlAttribute("Fk_ProfessorEnviou")> _
        Public Property Fk_ProfessorEnviou() As integer
            Get
                ' NULL reads as 0, like the other integer columns.
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorEnviou)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Always stores the given number, never NULL.
                SetColumnValue(Columns.Fk_ProfessorEnviou, value)
            End Set
        End Property
  
        <XmlIgnore()> _
        Public Property Fk_ProfessorEnviouHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorEnviou).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ProfessorEnviou)
                ' Same three outcomes as Fk_AlunoHasValue: False writes NULL, True on an empty
                ' column writes 0, and True on a filled one changes nothing.
                Select Case True
                    Case Not value
                        SetColumnValue(Columns.Fk_ProfessorEnviou, Nothing)
                    Case value And Not temp.HasValue
                        SetColumnValue(Columns.Fk_ProfessorEnviou, 0)
                End Select
            End Set
        End Property

        <XmlAttribute("NIFProfessorEnviou")> _
        Public Property NIFProfessorEnviou() As String
            Get
                ' A String, independent of Fk_ProfessorEnviou. Setting one does not change the
                ' other.
                Return GetColumnValue(Of String)(Columns.NIFProfessorEnviou)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NIFProfessorEnviou, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Same NULL-to-0 rule as Fk_Aluno; Fk_UtilizadorHasValue distinguishes NULL.
        ''' </summary>
        <XmlAttribute("Fk_Utilizador")> _
        Public Property Fk_Utilizador() As integer
            Get
                ' NULL reads as 0 through the usual Nullable test.
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Utilizador)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Always stores the given number, never NULL.
                SetColumnValue(Columns.Fk_Utilizador, value)
            End Set
        End Property
  
        <XmlIgnore()> _
        Public Property Fk_UtilizadorHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Utilizador).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Utilizador)
                ' False writes NULL. True writes 0 only when the column is empty.
                Select Case True
                    Case Not value
                        SetColumnValue(Columns.Fk_Utilizador, Nothing)
                    Case value And Not temp.HasValue
                        SetColumnValue(Columns.Fk_Utilizador, 0)
                End Select
            End Set
        End Property

        <XmlAttribute("TipoUtilizador")> _
        Public Property TipoUtilizador() As String
            Get
                ' Text up to 255 characters, returned as stored or as Nothing for NULL.
                Return GetColumnValue(Of String)(Columns.TipoUtilizador)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.TipoUtilizador, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Same NULL-to-0 rule as Fk_Aluno; Destinatario_Fk_EncEduHasValue distinguishes NULL.
        ''' </summary>
        <XmlAttribute("Destinatario_Fk_EncEdu")> _
        Public Property Destinatario_Fk_EncEdu() As integer
            Get
                ' NULL reads as 0, the same as a stored 0.
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Destinatario_Fk_EncEdu)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Always writes the given number.
                SetColumnValue(Columns.Destinatario_Fk_EncEdu, value)
            End Set
        End Property
  
        <XmlIgnore()> _
        Public Property Destinatario_Fk_EncEduHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Destinatario_Fk_EncEdu).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Destinatario_Fk_EncEdu)
                ' False clears the column. True fills only an empty one, with 0.
                Select Case True
                    Case Not value
                        SetColumnValue(Columns.Destinatario_Fk_EncEdu, Nothing)
                    Case value And Not temp.HasValue
                        SetColumnValue(Columns.Destinatario_Fk_EncEdu, 0)
                End Select
            End Set
        End Property

        ''' <summary>
        ''' Same NULL-to-0 rule as Fk_Aluno; Fk_TurmaHasValue distinguishes NULL.
        ''' </summary>
        <XmlAttribute("Fk_Turma")> _
        Public Property Fk_Turma() As integer
            Get
                ' NULL reads as 0 through the usual Nullable test.
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Example: Fk_Turma = 5 stores 5, and Fk_TurmaHasValue then reads True.
                SetColumnValue(Columns.Fk_Turma, value)
            End Set
        End Property
  
        <XmlIgnore()> _
        Public Property Fk_TurmaHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
                ' False writes NULL. True writes 0 only when the column is NULL, so a stored 5
                ' survives.
                Select Case True
                    Case Not value
                        SetColumnValue(Columns.Fk_Turma, Nothing)
                    Case value And Not temp.HasValue
                        SetColumnValue(Columns.Fk_Turma, 0)
                End Select
            End Set
        End Property

        <XmlAttribute("IdMensagemAgrupada")> _
        Public Property IdMensagemAgrupada() As String
            Get
                ' Text up to 500 characters, returned unchanged or as Nothing for NULL.
                Return GetColumnValue(Of String)(Columns.IdMensagemAgrupada)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.IdMensagemAgrupada, value)
            End Set
        End Property
        
        <XmlAttribute("Anotacao")> _
        Public Property Anotacao() As String
            Get
                ' Returns the stored note text or Nothing.
                Return GetColumnValue(Of String)(Columns.Anotacao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Anotacao, value)
            End Set
        End Property
        
        ''' <summary>
        ''' Same 1900-01-01 substitution for NULL as DataEnvio. The same rule applies to ModifiedOn
        ''' and DeletedOn below.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As DateTime
                ' The same Nullable read as DataEnvio. A NULL CreatedOn reads as 1900-01-01 at
                ' midnight.
                Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not temp.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = temp.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                ' Always writes the given date, so Insert and Update store whatever CreatedOn they
                ' receive.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
  
        <XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                ' False clears CreatedOn to NULL. True writes 1900-01-01 only when it is empty.
                Select Case True
                    Case Not value
                        SetColumnValue(Columns.CreatedOn, Nothing)
                    Case value And Not temp.HasValue
                        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End Select
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Returns the stored name text or Nothing.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property
        
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim result As DateTime
                ' NULL reads as 1900-01-01, as in the other date getters.
                Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not temp.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = temp.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                ' Always writes the given date. Nothing here sets ModifiedOn automatically.
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
  
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                ' Same cases as the other date HasValue setters: False clears, and True fills an
                ' empty column with 1900-01-01.
                Select Case True
                    Case Not value
                        SetColumnValue(Columns.ModifiedOn, Nothing)
                    Case value And Not temp.HasValue
                        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End Select
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                ' Returns the stored text or Nothing.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property
        
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim result As DateTime
                ' A NULL DeletedOn reads as 1900-01-01, which is not the same as Nothing. Code
                ' checking for an empty DeletedOn should use DeletedOnHasValue.
                Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not temp.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = temp.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                ' Always writes the date given, even the default 0001-01-01.
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property
  
        <XmlIgnore()> _
        Public Property DeletedOnHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                ' False writes NULL. True writes 1900-01-01 only on an empty column.
                Select Case True
                    Case Not value
                        SetColumnValue(Columns.DeletedOn, Nothing)
                    Case value And Not temp.HasValue
                        SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End Select
            End Set
        End Property

        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy() As String
            Get
                ' The last property. It returns the stored text or Nothing.
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property
        
#End Region
#Region " Typed Columns "
        
        ''' <summary>
        ''' The typed column accessors look up Schema.Columns by position, so each index depends on
        ''' the order of the Add calls in GetTableSchema. PK_MensagemAluno is added first and sits
        ''' at index 0. FK_Aluno is the sixth Add and sits at index 5. DeletedBy is the
        ''' twenty-eighth Add and sits at index 27. Inserting, removing or reordering a column there
        ''' silently shifts every accessor after it to the wrong column.
        ''' </summary>
        Public Shared ReadOnly Property Pk_MensagemAlunoColumn() As TableSchema.TableColumn
            Get
                ' Reading Schema here builds the table description first if no instance or other
                ' accessor has done so.
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property TituloColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is the second Add in GetTableSchema, Titulo.
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property SubTituloColumn() As TableSchema.TableColumn
            Get
                ' Index 2, SubTitulo.
                Return Schema.Columns(2)
            End Get
        End Property
        
        Public Shared ReadOnly Property MensagemColumn() As TableSchema.TableColumn
            Get
                ' Index 3, Mensagem.
                Return Schema.Columns(3)
            End Get
        End Property
        
        Public Shared ReadOnly Property DataEnvioColumn() As TableSchema.TableColumn
            Get
                ' Index 4, DataEnvio. The column returned is the one with DataType DateTime.
                Return Schema.Columns(4)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        Public Shared ReadOnly Property AnoLetivoColumn() As TableSchema.TableColumn
            Get
                ' Index 6, AnoLetivo.
                Return Schema.Columns(6)
            End Get
        End Property
        
        Public Shared ReadOnly Property AplicacaoOrigemColumn() As TableSchema.TableColumn
            Get
                ' Index 7, AplicacaoOrigem.
                Return Schema.Columns(7)
            End Get
        End Property
        
        Public Shared ReadOnly Property IdInternoColumn() As TableSchema.TableColumn
            Get
                ' Index 8, IdInterno.
                Return Schema.Columns(8)
            End Get
        End Property
        
        Public Shared ReadOnly Property DestinatarioEmailColumn() As TableSchema.TableColumn
            Get
                ' Index 9, DestinatarioEmail.
                Return Schema.Columns(9)
            End Get
        End Property
        
        Public Shared ReadOnly Property Destinatario_Fk_ParentescoColumn() As TableSchema.TableColumn
            Get
                ' Index 10, Destinatario_FK_Parentesco.
                Return Schema.Columns(10)
            End Get
        End Property
        
        Public Shared ReadOnly Property RecebidaColumn() As TableSchema.TableColumn
            Get
                ' Index 11, Recebida, the single Boolean column.
                Return Schema.Columns(11)
            End Get
        End Property
        
        Public Shared ReadOnly Property RecebidaEmColumn() As TableSchema.TableColumn
            Get
                ' Index 12, RecebidaEm.
                Return Schema.Columns(12)
            End Get
        End Property
        
        Public Shared ReadOnly Property EmissorTipoColumn() As TableSchema.TableColumn
            Get
                ' Index 13, EmissorTipo.
                Return Schema.Columns(13)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_ProfessorEnviouColumn() As TableSchema.TableColumn
            Get
                ' Index 14, FK_ProfessorEnviou.
                Return Schema.Columns(14)
            End Get
        End Property
        
        Public Shared ReadOnly Property NIFProfessorEnviouColumn() As TableSchema.TableColumn
            Get
                ' Index 15, NIFProfessorEnviou.
                Return Schema.Columns(15)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_UtilizadorColumn() As TableSchema.TableColumn
            Get
                ' Index 16, FK_Utilizador.
                Return Schema.Columns(16)
            End Get
        End Property
        
        Public Shared ReadOnly Property TipoUtilizadorColumn() As TableSchema.TableColumn
            Get
                ' Index 17, TipoUtilizador.
                Return Schema.Columns(17)
            End Get
        End Property
        
        Public Shared ReadOnly Property Destinatario_Fk_EncEduColumn() As TableSchema.TableColumn
            Get
                ' Index 18, Destinatario_FK_EncEdu.
                Return Schema.Columns(18)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                ' Index 19, FK_Turma.
                Return Schema.Columns(19)
            End Get
        End Property
        
        Public Shared ReadOnly Property IdMensagemAgrupadaColumn() As TableSchema.TableColumn
            Get
                ' Index 20, IdMensagemAgrupada.
                Return Schema.Columns(20)
            End Get
        End Property
        
        Public Shared ReadOnly Property AnotacaoColumn() As TableSchema.TableColumn
            Get
                ' Index 21, Anotacao.
                Return Schema.Columns(21)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 22, CreatedOn, the first audit column.
                Return Schema.Columns(22)
            End Get
        End Property
        
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                ' Index 23, CreatedBy.
                Return Schema.Columns(23)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 24, ModifiedOn.
                Return Schema.Columns(24)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 25, ModifiedBy.
                Return Schema.Columns(25)
            End Get
        End Property
        
        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 26, DeletedOn.
                Return Schema.Columns(26)
            End Get
        End Property
        
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(27)
            End Get
        End Property
        
#End Region
#Region " Columns Struct "
        ''' <summary>
        ''' Every name here must equal a ColumnName given in GetTableSchema, because all properties
        ''' read and write their values through these strings. The casing follows the database, not
        ''' the property name: Fk_Aluno holds "FK_Aluno" and Destinatario_Fk_Parentesco holds
        ''' "Destinatario_FK_Parentesco".
        ''' </summary>
        Public Structure Columns
            
            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance member, and every other
            ''' member here is Shared. This field exists only to satisfy that rule and carries no
            ''' data.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' These are Shared fields, not Const, so code elsewhere could assign a new string at
            ''' run time. Every property would then read and write under that new name.
            ''' </summary>
            Public Shared Pk_MensagemAluno As String = "PK_MensagemAluno"
            Public Shared Titulo As String = "Titulo"
            Public Shared SubTitulo As String = "SubTitulo"
            Public Shared Mensagem As String = "Mensagem"
            Public Shared DataEnvio As String = "DataEnvio"
            ''' <summary>
            ''' The field name has Fk while the value has FK. The value is what reaches the database
            ''' layer.
            ''' </summary>
            Public Shared Fk_Aluno As String = "FK_Aluno"
            Public Shared AnoLetivo As String = "AnoLetivo"
            Public Shared AplicacaoOrigem As String = "AplicacaoOrigem"
            Public Shared IdInterno As String = "IdInterno"
            Public Shared DestinatarioEmail As String = "DestinatarioEmail"
            ''' <summary>
            ''' The same casing difference: the field uses Fk and the database name uses FK.
            ''' </summary>
            Public Shared Destinatario_Fk_Parentesco As String = "Destinatario_FK_Parentesco"
            Public Shared Recebida As String = "Recebida"
            Public Shared RecebidaEm As String = "RecebidaEm"
            Public Shared EmissorTipo As String = "EmissorTipo"
            ''' <summary>
            ''' Value in database casing, FK_ProfessorEnviou.
            ''' </summary>
            Public Shared Fk_ProfessorEnviou As String = "FK_ProfessorEnviou"
            Public Shared NIFProfessorEnviou As String = "NIFProfessorEnviou"
            ''' <summary>
            ''' Value in database casing, FK_Utilizador.
            ''' </summary>
            Public Shared Fk_Utilizador As String = "FK_Utilizador"
            Public Shared TipoUtilizador As String = "TipoUtilizador"
            ''' <summary>
            ''' Value in database casing, Destinatario_FK_EncEdu.
            ''' </summary>
            Public Shared Destinatario_Fk_EncEdu As String = "Destinatario_FK_EncEdu"
            ''' <summary>
            ''' Value in database casing, FK_Turma. It is the last of the renamed integer columns.
            ''' </summary>
            Public Shared Fk_Turma As String = "FK_Turma"
            Public Shared IdMensagemAgrupada As String = "IdMensagemAgrupada"
            Public Shared Anotacao As String = "Anotacao"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            ''' <summary>
            ''' The final entry matches the last column added in GetTableSchema, so both lists hold
            ''' twenty-eight names.
            ''' </summary>
            Public Shared DeletedBy As String = "DeletedBy"
            
        End Structure
        
#End Region

        ''' <summary>
        ''' The integer, boolean and date arguments are value types and go through the plain
        ''' setters, so the new row never gets NULL in those columns. An integer 0 is stored as 0. A
        ''' DateTime left at Nothing is passed on as 0001-01-01, the default DateTime value, not as
        ''' NULL. Only string arguments passed as Nothing leave a column empty. No key argument
        ''' exists because the database generates the key.
        ''' </summary>
        Public Shared Sub Insert(ByVal varTitulo As String, ByVal varSubTitulo As String, ByVal varMensagem As String, ByVal varDataEnvio As DateTime, ByVal varFk_Aluno As Integer, ByVal varAnoLetivo As Integer, ByVal varAplicacaoOrigem As Integer, ByVal varIdInterno As String, ByVal varDestinatarioEmail As String, ByVal varDestinatario_Fk_Parentesco As Integer, ByVal varRecebida As Boolean, ByVal varRecebidaEm As DateTime, ByVal varEmissorTipo As String, ByVal varFk_ProfessorEnviou As Integer, ByVal varNIFProfessorEnviou As String, ByVal varFk_Utilizador As Integer, ByVal varTipoUtilizador As String, ByVal varDestinatario_Fk_EncEdu As Integer, ByVal varFk_Turma As Integer, ByVal varIdMensagemAgrupada As String, ByVal varAnotacao As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            ' The parameterless constructor applies defaults and marks the item new, so the Save
            ' below inserts. Every column but the key is then assigned from the arguments,
            ' overwriting any default.
            Dim item As MensagemAluno = New MensagemAluno()
            
            ' Assignment order does not matter here. Each setter writes one column by name, and
            ' nothing is sent until Save.
            item.Titulo = varTitulo
            
            item.SubTitulo = varSubTitulo
            
            item.Mensagem = varMensagem
            
            ' The plain setter writes varDataEnvio as it is, so even 1900-01-01 is stored as that
            ' date rather than NULL.
            item.DataEnvio = varDataEnvio
            
            ' Example: varFk_Aluno = 0 stores 0, and Fk_AlunoHasValue reads True on the item
            ' afterwards.
            item.Fk_Aluno = varFk_Aluno
            
            item.AnoLetivo = varAnoLetivo
            
            item.AplicacaoOrigem = varAplicacaoOrigem
            
            item.IdInterno = varIdInterno
            
            item.DestinatarioEmail = varDestinatarioEmail
            
            item.Destinatario_Fk_Parentesco = varDestinatario_Fk_Parentesco
            
            ' A False argument is stored as False, never as NULL.
            item.Recebida = varRecebida
            
            ' varRecebidaEm is written whatever varRecebida is. The two values are not checked
            ' against each other.
            item.RecebidaEm = varRecebidaEm
            
            item.EmissorTipo = varEmissorTipo
            
            item.Fk_ProfessorEnviou = varFk_ProfessorEnviou
            
            item.NIFProfessorEnviou = varNIFProfessorEnviou
            
            item.Fk_Utilizador = varFk_Utilizador
            
            item.TipoUtilizador = varTipoUtilizador
            
            item.Destinatario_Fk_EncEdu = varDestinatario_Fk_EncEdu
            
            item.Fk_Turma = varFk_Turma
            
            item.IdMensagemAgrupada = varIdMensagemAgrupada
            
            item.Anotacao = varAnotacao
            
            ' This method takes the audit values CreatedOn through DeletedBy only from its
            ' arguments, in the same way as every other column.
            item.CreatedOn = varCreatedOn
            
            item.CreatedBy = varCreatedBy
            
            item.ModifiedOn = varModifiedOn
            
            item.ModifiedBy = varModifiedBy
            
            ' Whatever DateTime arrives is written, so an Insert always fills DeletedOn, possibly
            ' with 0001-01-01.
            item.DeletedOn = varDeletedOn
            
            item.DeletedBy = varDeletedBy
            
            ' HttpContext.Current is Nothing outside an ASP.NET request, such as on a background
            ' thread or in a service. In that case the thread principal supplies the name. Either
            ' way, the name is what Save receives as the saving user.
            If System.Web.HttpContext.Current IsNot Nothing Then
                ' The name is read from the current request's user identity and passed to Save as
                ' it is.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Thread.CurrentPrincipal supplies the name when there is no request.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        
        ''' <summary>
        ''' Update builds a fresh object instead of loading the stored row, so every column is
        ''' written from the arguments, CreatedOn and CreatedBy included. A caller that wants to
        ''' keep a stored value must pass it back in. Through this call there is no way to leave a
        ''' column untouched or to set a nullable integer, boolean or date column to NULL.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_MensagemAluno As Integer, ByVal varTitulo As String, ByVal varSubTitulo As String, ByVal varMensagem As String, ByVal varDataEnvio As DateTime, ByVal varFk_Aluno As Integer, ByVal varAnoLetivo As Integer, ByVal varAplicacaoOrigem As Integer, ByVal varIdInterno As String, ByVal varDestinatarioEmail As String, ByVal varDestinatario_Fk_Parentesco As Integer, ByVal varRecebida As Boolean, ByVal varRecebidaEm As DateTime, ByVal varEmissorTipo As String, ByVal varFk_ProfessorEnviou As Integer, ByVal varNIFProfessorEnviou As String, ByVal varFk_Utilizador As Integer, ByVal varTipoUtilizador As String, ByVal varDestinatario_Fk_EncEdu As Integer, ByVal varFk_Turma As Integer, ByVal varIdMensagemAgrupada As String, ByVal varAnotacao As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            ' Every column, the key included, is assigned below, so none of the defaults applied
            ' by this constructor remain when Save runs.
            Dim item As MensagemAluno = New MensagemAluno()
            
                ' The key is set only here. Insert leaves it to the database because the column is
                ' auto-increment.
                item.Pk_MensagemAluno = varPk_MensagemAluno
            
                ' From here on the assignments mirror Insert one for one. The key assignment above
                ' is the only extra step.
                item.Titulo = varTitulo
            
                item.SubTitulo = varSubTitulo
            
                item.Mensagem = varMensagem
            
                ' As in Insert, the date is written through the plain setter, so a stored date can
                ' be replaced but not cleared to NULL.
                item.DataEnvio = varDataEnvio
            
                item.Fk_Aluno = varFk_Aluno
            
                item.AnoLetivo = varAnoLetivo
            
                item.AplicacaoOrigem = varAplicacaoOrigem
            
                item.IdInterno = varIdInterno
            
                item.DestinatarioEmail = varDestinatarioEmail
            
                item.Destinatario_Fk_Parentesco = varDestinatario_Fk_Parentesco
            
                ' Passing False writes False. A stored NULL becomes False after this call.
                item.Recebida = varRecebida
            
                item.RecebidaEm = varRecebidaEm
            
                item.EmissorTipo = varEmissorTipo
            
                item.Fk_ProfessorEnviou = varFk_ProfessorEnviou
            
                item.NIFProfessorEnviou = varNIFProfessorEnviou
            
                item.Fk_Utilizador = varFk_Utilizador
            
                item.TipoUtilizador = varTipoUtilizador
            
                item.Destinatario_Fk_EncEdu = varDestinatario_Fk_EncEdu
            
                item.Fk_Turma = varFk_Turma
            
                item.IdMensagemAgrupada = varIdMensagemAgrupada
            
                item.Anotacao = varAnotacao
            
                ' Example: passing 0001-01-01 replaces the stored creation date with that value.
                ' Passing the date read earlier from the row keeps it.
                item.CreatedOn = varCreatedOn
            
                ' A Nothing argument clears the stored CreatedBy.
                item.CreatedBy = varCreatedBy
            
                item.ModifiedOn = varModifiedOn
            
                item.ModifiedBy = varModifiedBy
            
                item.DeletedOn = varDeletedOn
            
                ' The last column assignment. After this the item holds a full set of values for
                ' the row named by varPk_MensagemAluno.
                item.DeletedBy = varDeletedBy
            
            ' The constructor marked the object as new. Clearing the flag before Save makes Save
            ' write to the existing row identified by Pk_MensagemAluno instead of inserting
            ' another row.
            item.IsNew = False
            ' Same choice of user name as in Insert: the request user inside a web request, the
            ' thread principal otherwise.
            If System.Web.HttpContext.Current IsNot Nothing Then
                ' The same choice of user name as Insert, taken here from the web request's
                ' identity.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Thread.CurrentPrincipal supplies the name outside a request.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

    End Class
    
end namespace
