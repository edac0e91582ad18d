Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO
    ''' <summary>
    ''' Each instance stands for one row of F_FornecedorApagado. Serializable allows runtime
    ''' serialization of the record. The XmlAttribute and XmlIgnore marks on the properties below
    ''' decide what XML serialization writes: each value property becomes one attribute named after
    ''' the property, and the HasValue flags are left out.
    ''' </summary>
    <System.Serializable()> _
    Public Class FornecedorApagado
        Inherits ActiveRecord(Of FornecedorApagado)

#Region " .ctors and Default Settings "

        ''' <summary>
        ''' New record with the defaults from SetDefaults applied. SetSQLProps runs first because
        ''' defaults and loading both need the schema to exist.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            ' MarkNew flags the object as not yet in the table, so a later Save inserts a row
            ' instead of updating one. Update below builds its object through this same
            ' constructor and then sets IsNew to False to reverse this.
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the other constructors, this one skips SetDefaults. Database defaults are forced
        ''' only when useDatabaseDefaults is True; otherwise columns start unset.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            ' MarkNew runs on both branches, so a Save on an object from this constructor inserts,
            ' whether or not database defaults were forced.
            MarkNew()
        End Sub

        ''' <summary>
        ''' The three defaulting constructors reach SetDefaults only through this wrapper. The
        ''' Boolean constructor is the one path that bypasses it.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads one row by primary key, the value of PK_FornecedorApagado.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            ' No MarkNew call follows the load, so whether a later Save inserts or updates depends
            ' on the state LoadByKey leaves behind.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by an arbitrary column. Pass a name from the Columns structure, which holds
        ''' database column names such as "NIF", not property names such as "Nif".
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            ' This constructor adds no ordering or uniqueness check of its own. Which row is
            ' loaded when several match is left entirely to LoadByParam.
            LoadByParam(columnName, columnValue)
        End Sub
#End Region

#Region " Schema and Query Accessor  "
        Protected Shared Sub SetSQLProps()
            ' SetSQLProps only forwards to GetTableSchema. It is Protected Shared so that the
            ' constructors and the Schema property share one entry point into the build, which
            ' runs only once.
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema on first access, so static helpers such as CreateQuery and the
        ''' ...Column properties work before any instance exists.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' The Nothing test makes Schema lazy. The first shared access, such as reading
                ' NifColumn before any constructor has run, builds the schema, and later reads
                ' return the same BaseSchema object.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Runs once per provider. The IsSchemaInitialized check stops repeat calls from every
        ''' constructor from rebuilding the schema or registering it twice.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim newSchema As New TableSchema.Table("F_FornecedorApagado", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                ' Columns are added in the order below, and the positional ...Column accessors
                ' depend on that order. Append new columns at the end. For example, inserting one
                ' after Nome would make NifColumn return the new column at index 6 and shift every
                ' later accessor.
                newSchema.Columns = New TableSchema.TableColumnCollection()
                newSchema.SchemaName = "dbo"
                'columns

                Dim colvarPk_FornecedorApagado As New TableSchema.TableColumn(newSchema)
                ' The column is registered as uppercase PK_FornecedorApagado while the property is
                ' Pk_FornecedorApagado. Lookups go through Columns.Pk_FornecedorApagado, which
                ' holds the uppercase form.
                colvarPk_FornecedorApagado.ColumnName = "PK_FornecedorApagado"
                colvarPk_FornecedorApagado.DataType = DbType.Int32
                ' MaxLength 0 is used for the Int32, Boolean and DateTime columns here; only the
                ' AnsiString columns carry a length.
                colvarPk_FornecedorApagado.MaxLength = 0
                ' The database assigns the key on insert. Insert never sets it, and Update sets it
                ' only to pick the row.
                colvarPk_FornecedorApagado.AutoIncrement = True
                colvarPk_FornecedorApagado.IsNullable = False
                ' This is the single column flagged as primary key. The New(keyID) constructor
                ' loads by it, and Update identifies its row through it.
                colvarPk_FornecedorApagado.IsPrimaryKey = True
                colvarPk_FornecedorApagado.IsForeignKey = False
                colvarPk_FornecedorApagado.IsReadOnly = False
                newSchema.Columns.Add(colvarPk_FornecedorApagado)

                ' FK_Fornecedor is nullable, which is why its Integer property is paired with
                ' Fk_FornecedorHasValue to expose the NULL state that the Integer cannot hold.
                Dim colvarFk_Fornecedor As New TableSchema.TableColumn(newSchema)
                colvarFk_Fornecedor.ColumnName = "FK_Fornecedor"
                colvarFk_Fornecedor.DataType = DbType.Int32
                colvarFk_Fornecedor.MaxLength = 0
                colvarFk_Fornecedor.AutoIncrement = False
                colvarFk_Fornecedor.IsNullable = True
                colvarFk_Fornecedor.IsPrimaryKey = False
                ' The FK_ columns are declared as plain nullable ints. No foreign-key link is
                ' recorded in this schema.
                colvarFk_Fornecedor.IsForeignKey = False
                colvarFk_Fornecedor.IsReadOnly = False
                newSchema.Columns.Add(colvarFk_Fornecedor)

                ' FK_Escola follows the same nullable Int32 pattern and is paired with
                ' Fk_EscolaHasValue.
                Dim colvarFk_Escola As New TableSchema.TableColumn(newSchema)
                colvarFk_Escola.ColumnName = "FK_Escola"
                colvarFk_Escola.DataType = DbType.Int32
                colvarFk_Escola.MaxLength = 0
                colvarFk_Escola.AutoIncrement = False
                colvarFk_Escola.IsNullable = True
                colvarFk_Escola.IsPrimaryKey = False
                colvarFk_Escola.IsForeignKey = False
                colvarFk_Escola.IsReadOnly = False
                newSchema.Columns.Add(colvarFk_Escola)

                Dim colvarActivo As New TableSchema.TableColumn(newSchema)
                colvarActivo.ColumnName = "Activo"
                ' Activo is a nullable Boolean, so it has three states: True, False and NULL. The
                ' Boolean property folds NULL into False, and ActivoHasValue exposes the third
                ' state.
                colvarActivo.DataType = DbType.Boolean
                colvarActivo.MaxLength = 0
                colvarActivo.AutoIncrement = False
                colvarActivo.IsNullable = True
                colvarActivo.IsPrimaryKey = False
                colvarActivo.IsForeignKey = False
                colvarActivo.IsReadOnly = False
                newSchema.Columns.Add(colvarActivo)

                Dim colvarTipoFornecedor As New TableSchema.TableColumn(newSchema)
                colvarTipoFornecedor.ColumnName = "TipoFornecedor"
                ' AnsiString maps to non-Unicode text. Lengths here mirror the table definition
                ' and must be kept in step with it.
                colvarTipoFornecedor.DataType = DbType.AnsiString
                ' The property setter below passes the string straight to SetColumnValue with no
                ' trimming or length check against this 50-character limit.
                colvarTipoFornecedor.MaxLength = 50
                colvarTipoFornecedor.AutoIncrement = False
                colvarTipoFornecedor.IsNullable = True
                colvarTipoFornecedor.IsPrimaryKey = False
                colvarTipoFornecedor.IsForeignKey = False
                colvarTipoFornecedor.IsReadOnly = False
                newSchema.Columns.Add(colvarTipoFornecedor)

                Dim colvarNome As New TableSchema.TableColumn(newSchema)
                colvarNome.ColumnName = "Nome"
                colvarNome.DataType = DbType.AnsiString
                ' Nome, Morada and Observacoes are the 255-character text columns. Email allows
                ' 100, and the remaining text columns allow 50.
                colvarNome.MaxLength = 255
                colvarNome.AutoIncrement = False
                colvarNome.IsNullable = True
                colvarNome.IsPrimaryKey = False
                colvarNome.IsForeignKey = False
                colvarNome.IsReadOnly = False
                newSchema.Columns.Add(colvarNome)

                Dim colvarNif As New TableSchema.TableColumn(newSchema)
                ' The column is named uppercase NIF while the property is Nif. Columns.Nif carries
                ' "NIF", so code that builds filters must use the Columns field and not the
                ' property name.
                colvarNif.ColumnName = "NIF"
                colvarNif.DataType = DbType.AnsiString
                colvarNif.MaxLength = 50
                colvarNif.AutoIncrement = False
                colvarNif.IsNullable = True
                colvarNif.IsPrimaryKey = False
                colvarNif.IsForeignKey = False
                colvarNif.IsReadOnly = False
                newSchema.Columns.Add(colvarNif)

                Dim colvarMorada As New TableSchema.TableColumn(newSchema)
                colvarMorada.ColumnName = "Morada"
                colvarMorada.DataType = DbType.AnsiString
                colvarMorada.MaxLength = 255
                colvarMorada.AutoIncrement = False
                colvarMorada.IsNullable = True
                colvarMorada.IsPrimaryKey = False
                colvarMorada.IsForeignKey = False
                colvarMorada.IsReadOnly = False
                newSchema.Columns.Add(colvarMorada)

                Dim colvarFk_CodigoPostal As New TableSchema.TableColumn(newSchema)
                ' FK_CodigoPostal is another nullable Int32 and is paired with
                ' Fk_CodigoPostalHasValue.
                colvarFk_CodigoPostal.ColumnName = "FK_CodigoPostal"
                colvarFk_CodigoPostal.DataType = DbType.Int32
                colvarFk_CodigoPostal.MaxLength = 0
                colvarFk_CodigoPostal.AutoIncrement = False
                colvarFk_CodigoPostal.IsNullable = True
                colvarFk_CodigoPostal.IsPrimaryKey = False
                colvarFk_CodigoPostal.IsForeignKey = False
                colvarFk_CodigoPostal.IsReadOnly = False
                newSchema.Columns.Add(colvarFk_CodigoPostal)

                Dim colvarNib As New TableSchema.TableColumn(newSchema)
                ' NIB is uppercase in the table, like NIF, and Columns.Nib holds that exact form.
                colvarNib.ColumnName = "NIB"
                colvarNib.DataType = DbType.AnsiString
                colvarNib.MaxLength = 50
                colvarNib.AutoIncrement = False
                colvarNib.IsNullable = True
                colvarNib.IsPrimaryKey = False
                colvarNib.IsForeignKey = False
                colvarNib.IsReadOnly = False
                newSchema.Columns.Add(colvarNib)

                Dim colvarTelefone As New TableSchema.TableColumn(newSchema)
                colvarTelefone.ColumnName = "Telefone"
                colvarTelefone.DataType = DbType.AnsiString
                colvarTelefone.MaxLength = 50
                colvarTelefone.AutoIncrement = False
                colvarTelefone.IsNullable = True
                colvarTelefone.IsPrimaryKey = False
                colvarTelefone.IsForeignKey = False
                colvarTelefone.IsReadOnly = False
                newSchema.Columns.Add(colvarTelefone)

                Dim colvarTelemovel As New TableSchema.TableColumn(newSchema)
                colvarTelemovel.ColumnName = "Telemovel"
                colvarTelemovel.DataType = DbType.AnsiString
                colvarTelemovel.MaxLength = 50
                colvarTelemovel.AutoIncrement = False
                colvarTelemovel.IsNullable = True
                colvarTelemovel.IsPrimaryKey = False
                colvarTelemovel.IsForeignKey = False
                colvarTelemovel.IsReadOnly = False
                newSchema.Columns.Add(colvarTelemovel)

                Dim colvarFax As New TableSchema.TableColumn(newSchema)
                colvarFax.ColumnName = "Fax"
                colvarFax.DataType = DbType.AnsiString
                colvarFax.MaxLength = 50
                colvarFax.AutoIncrement = False
                colvarFax.IsNullable = True
                colvarFax.IsPrimaryKey = False
                colvarFax.IsForeignKey = False
                colvarFax.IsReadOnly = False
                newSchema.Columns.Add(colvarFax)

                Dim colvarEmail As New TableSchema.TableColumn(newSchema)
                colvarEmail.ColumnName = "Email"
                colvarEmail.DataType = DbType.AnsiString
                ' Email allows 100 characters, double the 50 given to Telefone, Telemovel and Fax.
                colvarEmail.MaxLength = 100
                colvarEmail.AutoIncrement = False
                colvarEmail.IsNullable = True
                colvarEmail.IsPrimaryKey = False
                colvarEmail.IsForeignKey = False
                colvarEmail.IsReadOnly = False
                newSchema.Columns.Add(colvarEmail)

                Dim colvarValidadeSS As New TableSchema.TableColumn(newSchema)
                colvarValidadeSS.ColumnName = "ValidadeSS"
                ' ValidadeSS and ValidadeFinancas are nullable dates. Their properties substitute
                ' 1900-01-01 00:00 for NULL, and HasValue companions expose the NULL state.
                colvarValidadeSS.DataType = DbType.DateTime
                colvarValidadeSS.MaxLength = 0
                colvarValidadeSS.AutoIncrement = False
                colvarValidadeSS.IsNullable = True
                colvarValidadeSS.IsPrimaryKey = False
                colvarValidadeSS.IsForeignKey = False
                colvarValidadeSS.IsReadOnly = False
                newSchema.Columns.Add(colvarValidadeSS)

                Dim colvarValidadeFinancas As New TableSchema.TableColumn(newSchema)
                colvarValidadeFinancas.ColumnName = "ValidadeFinancas"
                colvarValidadeFinancas.DataType = DbType.DateTime
                colvarValidadeFinancas.MaxLength = 0
                colvarValidadeFinancas.AutoIncrement = False
                colvarValidadeFinancas.IsNullable = True
                colvarValidadeFinancas.IsPrimaryKey = False
                colvarValidadeFinancas.IsForeignKey = False
                colvarValidadeFinancas.IsReadOnly = False
                newSchema.Columns.Add(colvarValidadeFinancas)

                Dim colvarObservacoes As New TableSchema.TableColumn(newSchema)
                colvarObservacoes.ColumnName = "Observacoes"
                colvarObservacoes.DataType = DbType.AnsiString
                colvarObservacoes.MaxLength = 255
                colvarObservacoes.AutoIncrement = False
                colvarObservacoes.IsNullable = True
                colvarObservacoes.IsPrimaryKey = False
                colvarObservacoes.IsForeignKey = False
                colvarObservacoes.IsReadOnly = False
                newSchema.Columns.Add(colvarObservacoes)

                Dim colvarCreatedOn As New TableSchema.TableColumn(newSchema)
                ' The four audit columns, CreatedOn, CreatedBy, ModifiedOn and ModifiedBy, are
                ' ordinary nullable columns in this schema. Insert and Update write all four from
                ' their arguments.
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                newSchema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(newSchema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                newSchema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(newSchema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                newSchema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(newSchema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                newSchema.Columns.Add(colvarModifiedBy)

                ' BaseSchema is set before registering with the provider. Query objects look the
                ' table up through the provider by the name "F_FornecedorApagado".
                BaseSchema = newSchema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("F_FornecedorApagado", newSchema)
            End If
        End Sub

        ''' <summary>
        ''' Returns an unfiltered query over this table. Callers add conditions using names from
        ''' Columns.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            ' Reading Schema rather than BaseSchema builds the schema if no instance exists yet,
            ' so CreateQuery can be the very first call made on the class.
            Return New Query(Schema)
        End Function
#End Region

#Region " Props "
        ''' <summary>
        ''' The XML attribute takes the property's casing, Pk_FornecedorApagado, not the column's.
        ''' XML names and database names also differ in case for the FK_ columns, NIF and NIB.
        ''' </summary>
        <XmlAttribute("Pk_FornecedorApagado")> _
        Public Property Pk_FornecedorApagado() As Integer
            Get
                ' The key is read as a plain Integer and has no HasValue companion, matching its
                ' declaration as a non-nullable column.
                Return GetColumnValue(Of Integer)(Columns.Pk_FornecedorApagado)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_FornecedorApagado, value)
            End Set
        End Property

        ''' <summary>
        ''' Fk_FornecedorHasValue is XmlIgnore, so XML output writes 0 for a NULL column.
        ''' Deserializing that attribute calls this setter with 0. A NULL round-tripped through XML
        ''' therefore comes back as a stored 0.
        ''' </summary>
        <XmlAttribute("Fk_Fornecedor")> _
        Public Property Fk_Fornecedor() As Integer
            Get
                ' A NULL column reads as 0, so 0 cannot be told apart from "no supplier". Check
                ' Fk_FornecedorHasValue when the difference matters.
                Dim tmpValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Fornecedor)
                ' If with a nullable third operand yields Integer?, which is narrowed to Integer
                ' on return. The Nothing branch has already removed the one case that could not
                ' convert.
                Return If(tmpValue Is Nothing, 0, tmpValue)
            End Get
            Set(ByVal value As Integer)
                ' This setter always stores a non-NULL value. Use Fk_FornecedorHasValue = False to
                ' write NULL.
                SetColumnValue(Columns.Fk_Fornecedor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_FornecedorHasValue() As Boolean
            Get
                ' The column is read as Integer? so that NULL stays visible. Going through
                ' Fk_Fornecedor would already have turned NULL into 0.
                If GetColumnValue(Of Integer?)(Columns.Fk_Fornecedor) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal hasValue As Boolean)
                ' Worked cases: column NULL with hasValue True stores 0; column 42 with hasValue
                ' True keeps 42; any value with hasValue False stores NULL. Setting True never
                ' overwrites an existing number.
                Dim value As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Fornecedor)
                If Not hasValue Then
                    SetColumnValue(Columns.Fk_Fornecedor, Nothing)
                ElseIf hasValue And value Is Nothing Then
                    SetColumnValue(Columns.Fk_Fornecedor, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Escola")> _
        Public Property Fk_Escola() As Integer
            Get
                ' Fk_Escola behaves like Fk_Fornecedor: NULL reads as 0, and any write through
                ' this setter stores a non-NULL number.
                Dim tmpValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
                Return If(tmpValue Is Nothing, 0, tmpValue)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Escola) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal hasValue As Boolean)
                ' The three cases match Fk_FornecedorHasValue. False writes NULL, True on a NULL
                ' column writes 0, and True on an existing number keeps it.
                Dim value As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
                If Not hasValue Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf hasValue And value Is Nothing Then
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Activo")> _
        Public Property Activo() As Boolean
            Get
                Dim tmpValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.Activo)
                ' NULL reads as False. Use ActivoHasValue to tell "unset" from "inactive".
                Return If(tmpValue Is Nothing, False, tmpValue)
            End Get
            Set(ByVal value As Boolean)
                ' Writing False stores False, not NULL. To return the column to NULL, set
                ' ActivoHasValue to False.
                SetColumnValue(Columns.Activo, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ActivoHasValue() As Boolean
            Get
                If GetColumnValue(Of Boolean?)(Columns.Activo) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal hasValue As Boolean)
                Dim value As Boolean? = GetColumnValue(Of Boolean?)(Columns.Activo)
                If Not hasValue Then
                    SetColumnValue(Columns.Activo, Nothing)
                ElseIf hasValue And value Is Nothing Then
                    ' Turning HasValue on for a NULL Activo stores False, so the record reads as
                    ' inactive until Activo is set explicitly.
                    SetColumnValue(Columns.Activo, False)
                End If
            End Set
        End Property

        <XmlAttribute("TipoFornecedor")> _
        Public Property TipoFornecedor() As String
            Get
                ' String columns have no HasValue companion. The getter returns whatever
                ' GetColumnValue yields, with no substitute value of the kind the numeric and date
                ' properties use.
                Return GetColumnValue(Of String)(Columns.TipoFornecedor)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.TipoFornecedor, value)
            End Set
        End Property

        <XmlAttribute("Nome")> _
        Public Property Nome() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nome)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nome, value)
            End Set
        End Property

        <XmlAttribute("Nif")> _
        Public Property Nif() As String
            Get
                ' Columns.Nif resolves to "NIF", the name the column was registered under in
                ' GetTableSchema.
                Return GetColumnValue(Of String)(Columns.Nif)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nif, value)
            End Set
        End Property

        <XmlAttribute("Morada")> _
        Public Property Morada() As String
            Get
                Return GetColumnValue(Of String)(Columns.Morada)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Morada, value)
            End Set
        End Property

        <XmlAttribute("Fk_CodigoPostal")> _
        Public Property Fk_CodigoPostal() As Integer
            Get
                Dim tmpValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_CodigoPostal)
                Return If(tmpValue Is Nothing, 0, tmpValue)
            End Get
            Set(ByVal value As Integer)
                ' Writing 0 here stores 0. After that, Fk_CodigoPostalHasValue reads True even
                ' though the getter shows the same 0 a NULL would produce.
                SetColumnValue(Columns.Fk_CodigoPostal, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_CodigoPostalHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_CodigoPostal) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal hasValue As Boolean)
                Dim value As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_CodigoPostal)
                If Not hasValue Then
                    SetColumnValue(Columns.Fk_CodigoPostal, Nothing)
                ElseIf hasValue And value Is Nothing Then
                    SetColumnValue(Columns.Fk_CodigoPostal, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Nib")> _
        Public Property Nib() As String
            Get
                ' Nib, like Nif, maps a mixed-case property to an uppercase column through its
                ' Columns field. The value is passed through unchanged.
                Return GetColumnValue(Of String)(Columns.Nib)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nib, value)
            End Set
        End Property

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

        <XmlAttribute("ValidadeSS")> _
        Public Property ValidadeSS() As DateTime
            Get
                Dim tmpValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ValidadeSS)
                ' A NULL date reads as 1900-01-01 00:00. Comparisons against today therefore treat
                ' a missing validity date as long expired rather than absent.
                Return If(tmpValue Is Nothing, New DateTime(1900, 1, 1, 0, 0, 0), tmpValue)
            End Get
            Set(ByVal value As DateTime)
                ' Passing DateTime.MinValue stores year 1, not NULL. NULL is written only by
                ' setting ValidadeSSHasValue to False.
                SetColumnValue(Columns.ValidadeSS, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValidadeSSHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ValidadeSS) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal hasValue As Boolean)
                Dim value As DateTime? = GetColumnValue(Of DateTime?)(Columns.ValidadeSS)
                If Not hasValue Then
                    SetColumnValue(Columns.ValidadeSS, Nothing)
                ElseIf hasValue And value Is Nothing Then
                    ' Example: with ValidadeSS NULL, setting HasValue True stores 1900-01-01
                    ' 00:00. ValidadeSS then returns the same date as before, while
                    ' ValidadeSSHasValue now reads True.
                    SetColumnValue(Columns.ValidadeSS, New DateTime(1900, 1, 1, 0, 0, 0))
                End If
            End Set
        End Property

        <XmlAttribute("ValidadeFinancas")> _
        Public Property ValidadeFinancas() As DateTime
            Get
                Dim tmpValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ValidadeFinancas)
                ' NULL reads as 1900-01-01 00:00. See ValidadeFinancasHasValue.
                Return If(tmpValue Is Nothing, New DateTime(1900, 1, 1, 0, 0, 0), tmpValue)
            End Get
            Set(ByVal value As DateTime)
                ' As with ValidadeSS, every value written here is stored as a real date. Only
                ' ValidadeFinancasHasValue = False writes NULL.
                SetColumnValue(Columns.ValidadeFinancas, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValidadeFinancasHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ValidadeFinancas) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal hasValue As Boolean)
                Dim value As DateTime? = GetColumnValue(Of DateTime?)(Columns.ValidadeFinancas)
                If Not hasValue Then
                    SetColumnValue(Columns.ValidadeFinancas, Nothing)
                ElseIf hasValue And value Is Nothing Then
                    ' This uses the same placeholder date as the getter's NULL substitute, so the
                    ' visible value does not change when HasValue is switched on.
                    SetColumnValue(Columns.ValidadeFinancas, New DateTime(1900, 1, 1, 0, 0, 0))
                End If
            End Set
        End Property

        <XmlAttribute("Observacoes")> _
        Public Property Observacoes() As String
            Get
                Return GetColumnValue(Of String)(Columns.Observacoes)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Observacoes, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim tmpValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                ' NULL reads as 1900-01-01 00:00. Check CreatedOnHasValue before showing the date.
                Return If(tmpValue Is Nothing, New DateTime(1900, 1, 1, 0, 0, 0), tmpValue)
            End Get
            Set(ByVal value As DateTime)
                ' Insert and Update both pass their CreatedOn argument here. The stored value is
                ' the caller's, not a time taken by this class.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal hasValue As Boolean)
                Dim value As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not hasValue Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf hasValue And value Is Nothing Then
                    ' As with the other dates, switching HasValue on for a NULL CreatedOn stores
                    ' 1900-01-01 00:00.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1, 0, 0, 0))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                ' CreatedBy holds whatever string the caller supplies. This property does not read
                ' the current user.
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim tmpValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                ' NULL reads as 1900-01-01 00:00. Check ModifiedOnHasValue before showing the
                ' date.
                Return If(tmpValue Is Nothing, New DateTime(1900, 1, 1, 0, 0, 0), tmpValue)
            End Get
            Set(ByVal value As DateTime)
                ' Within this class, ModifiedOn is set only from arguments. Nothing here refreshes
                ' it when the record is saved.
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal hasValue As Boolean)
                Dim value As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not hasValue Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf hasValue And value Is Nothing Then
                    ' Here, too, enabling HasValue on a NULL column stores the 1900-01-01
                    ' placeholder rather than the current time.
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1, 0, 0, 0))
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
#End Region

#Region " Inserts and Updates "
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Fornecedor As Integer, ByVal varFk_Escola As Integer, ByVal varActivo As Boolean, ByVal varTipoFornecedor As String, ByVal varNome As String, ByVal varNif As String, ByVal varMorada As String, ByVal varFk_CodigoPostal As Integer, ByVal varNib As String, ByVal varTelefone As String, ByVal varTelemovel As String, ByVal varFax As String, ByVal varEmail As String, ByVal varValidadeSS As DateTime, ByVal varValidadeFinancas As DateTime, ByVal varObservacoes As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' Because every argument is assigned through the non-nullable setters, Integer,
            ' Boolean and DateTime columns are never stored as NULL by this method. Passing 0
            ' stores 0 and passing DateTime.MinValue stores that date. Strings passed as Nothing
            ' remain unset.
            Dim item As New FornecedorApagado()

            ' Each assignment goes through the public property and so through SetColumnValue with
            ' the name in Columns. The order of these assignments does not affect the stored row.
            item.Fk_Fornecedor = varFk_Fornecedor

            item.Fk_Escola = varFk_Escola

            item.Activo = varActivo

            item.TipoFornecedor = varTipoFornecedor

            item.Nome = varNome

            item.Nif = varNif

            item.Morada = varMorada

            item.Fk_CodigoPostal = varFk_CodigoPostal

            item.Nib = varNib

            item.Telefone = varTelefone

            item.Telemovel = varTelemovel

            item.Fax = varFax

            item.Email = varEmail

            ' Example: passing New DateTime(1900, 1, 1) stores that date. It reads back exactly
            ' like a NULL, but ValidadeSSHasValue is True.
            item.ValidadeSS = varValidadeSS

            item.ValidadeFinancas = varValidadeFinancas

            item.Observacoes = varObservacoes

            ' CreatedOn is taken from the argument like every other column. This method reads no
            ' clock.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Outside a web request HttpContext.Current is Nothing, so the thread principal's name
            ' is passed to Save instead. This covers service or batch callers.
            If System.Web.HttpContext.Current IsNot Nothing Then
                ' In a web request, the acting user name passed to Save is the authenticated
                ' request user's identity name.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_FornecedorApagado As Integer, ByVal varFk_Fornecedor As Integer, ByVal varFk_Escola As Integer, ByVal varActivo As Boolean, ByVal varTipoFornecedor As String, ByVal varNome As String, ByVal varNif As String, ByVal varMorada As String, ByVal varFk_CodigoPostal As Integer, ByVal varNib As String, ByVal varTelefone As String, ByVal varTelemovel As String, ByVal varFax As String, ByVal varEmail As String, ByVal varValidadeSS As DateTime, ByVal varValidadeFinancas As DateTime, ByVal varObservacoes As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' The row is not loaded first. Every column is overwritten with the arguments,
            ' including the audit fields CreatedOn and CreatedBy, so callers must pass back the
            ' stored values they want to keep.
            Dim item As New FornecedorApagado()

            ' The key selects the row to update. A key with no matching row updates nothing.
            item.Pk_FornecedorApagado = varPk_FornecedorApagado

            ' As in Insert, every non-key argument goes through a non-nullable setter, so this
            ' method cannot write NULL to the numeric, Boolean or date columns. To clear one, load
            ' the record with New(keyID), set its HasValue property to False, then Save.
            item.Fk_Fornecedor = varFk_Fornecedor

            item.Fk_Escola = varFk_Escola

            ' Example: passing False writes False, even if the row held NULL before.
            item.Activo = varActivo

            item.TipoFornecedor = varTipoFornecedor

            item.Nome = varNome

            item.Nif = varNif

            item.Morada = varMorada

            item.Fk_CodigoPostal = varFk_CodigoPostal

            item.Nib = varNib

            item.Telefone = varTelefone

            item.Telemovel = varTelemovel

            item.Fax = varFax

            item.Email = varEmail

            item.ValidadeSS = varValidadeSS

            item.ValidadeFinancas = varValidadeFinancas

            item.Observacoes = varObservacoes

            ' Passing a different CreatedOn than the stored one replaces it, because no loaded
            ' value is kept between the arguments and the write.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Without this, Save would treat the object as new and insert a second row instead of
            ' updating the row with this key.
            item.IsNew = False

            ' The same user-name fallback as Insert, so Update behaves the same with and without
            ' an HTTP context.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region " Columns Struct "
        ''' <summary>
        ''' These positional accessors depend on the Add order in GetTableSchema. Index 0 is
        ''' PK_FornecedorApagado and index 20 is ModifiedBy.
        ''' </summary>
        Public Shared ReadOnly Property Pk_FornecedorApagadoColumn() As TableSchema.TableColumn
            Get
                ' Index 0 is the first Add in GetTableSchema. Going through Schema also builds the
                ' schema on first use.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_FornecedorColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is FK_Fornecedor, the second column added.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property ActivoColumn() As TableSchema.TableColumn
            Get
                ' Index 3 is Activo, added after the key and the two FK_ columns.
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property TipoFornecedorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
            Get
                ' Example: NifColumn returns index 6 because NIF is the seventh column added,
                ' after PK_FornecedorApagado, FK_Fornecedor, FK_Escola, Activo, TipoFornecedor and
                ' Nome.
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property MoradaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_CodigoPostalColumn() As TableSchema.TableColumn
            Get
                ' Index 8 is FK_CodigoPostal, which sits between Morada and NIB in the Add order.
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property NibColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property TelefoneColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property TelemovelColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property FaxColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property EmailColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property ValidadeSSColumn() As TableSchema.TableColumn
            Get
                ' Index 14 is ValidadeSS, the first of the two validity dates.
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property ValidadeFinancasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Indexes 17 to 20 are the four audit columns, in the order they were added.
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 20 is the last of the 21 columns added. A column appended at the end of
                ' GetTableSchema takes index 21 and leaves every accessor here valid.
                Return Schema.Columns(20)
            End Get
        End Property

        ''' <summary>
        ''' Holds database column names used by GetColumnValue, SetColumnValue and query filters.
        ''' Their casing follows the table, for example "NIF" and "FK_Escola", not the property
        ''' names.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member. This field
            ''' exists only to satisfy that rule.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' Every property and HasValue accessor passes one of these strings at each call. Each
            ''' string must therefore equal the ColumnName set for that column in GetTableSchema, or
            ''' GetColumnValue and SetColumnValue would look up a name the schema does not hold.
            ''' </summary>
            Public Shared Pk_FornecedorApagado As String = "PK_FornecedorApagado"
            ''' <summary>
            ''' The field name uses Fk_ while the value uses uppercase FK_, matching the table.
            ''' Filters built from this field use the table's spelling.
            ''' </summary>
            Public Shared Fk_Fornecedor As String = "FK_Fornecedor"
            Public Shared Fk_Escola As String = "FK_Escola"
            Public Shared Activo As String = "Activo"
            Public Shared TipoFornecedor As String = "TipoFornecedor"
            Public Shared Nome As String = "Nome"
            ''' <summary>
            ''' This value is uppercase to match the column registered as NIF. The field itself
            ''' keeps the property's casing.
            ''' </summary>
            Public Shared Nif As String = "NIF"
            Public Shared Morada As String = "Morada"
            Public Shared Fk_CodigoPostal As String = "FK_CodigoPostal"
            ''' <summary>
            ''' NIB follows the same rule as NIF: field named like the property, value spelled like
            ''' the table.
            ''' </summary>
            Public Shared Nib As String = "NIB"
            Public Shared Telefone As String = "Telefone"
            Public Shared Telemovel As String = "Telemovel"
            Public Shared Fax As String = "Fax"
            Public Shared Email As String = "Email"
            Public Shared ValidadeSS As String = "ValidadeSS"
            Public Shared ValidadeFinancas As String = "ValidadeFinancas"
            Public Shared Observacoes As String = "Observacoes"
            ''' <summary>
            ''' The audit column names match their properties exactly, so these entries need no case
            ''' translation.
            ''' </summary>
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure
#End Region

    End Class
End Namespace
