' Maps rows of the FM_AlunosTurmas table onto SubSonic ActiveRecord objects, and adds a typed list
' that can narrow loaded rows in memory. Every constructor first calls SetSQLProps, which builds
' the table schema once, stores it as BaseSchema and registers it with the
' SubSonicProviderFModulares provider. The typed properties, CreateQuery and the column helpers
' all read that shared schema. Properties read and write values by column name through the base
' record. The shared Insert and Update methods fill a fresh record and save it under the current
' user name. Related FM_Ausencia and FM_FModulares rows are fetched from the database on each
' access, by key.
Imports SubSonic
Imports System.Xml.Serialization
Imports System.Web

Namespace LorroTix.DALFormacoes
    ''' <summary>
    ''' Strongly-typed collection for the AlunosTurma class.
    ''' </summary>
    <Serializable()> _
    Public Class AlunosTurmaCollection
        Inherits ActiveList(Of AlunosTurma, AlunosTurmaCollection)

        Public Sub New()
        End Sub
        ''' <summary>
        ''' Applies the collection's wheres to items already in memory and returns the same list, so
        ''' the caller's collection is changed in place rather than copied. Items are visited from
        ''' the last index down, so removing one never shifts an item that is still to be checked.
        ''' Only Comparison.Equals is evaluated; a where with any other comparison leaves toRemove
        ''' False and so never removes an item.
        ''' </summary>
        Public Function Filter() As AlunosTurmaCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As AlunosTurma = Me(i)
                ' An item is removed as soon as one where fails, and Exit For then skips its
                ' remaining wheres, so several wheres act together as a logical AND.
                For Each w As Where In wheres
                    Dim toRemove As Boolean = False
                    ' GetProperty with the IgnoreCase flag ignores case. Each ColumnName must be
                    ' spelled like a public property of AlunosTurma apart from case, or prop is
                    ' Nothing.
                    Dim prop = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If prop.CanRead Then
                        Dim propValue = prop.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares the boxed values by type as well as by
                                ' value. With a Processo of 5, a ParameterValue of Integer 5 keeps
                                ' the item, but a Long 5 is not equal and the item is removed.
                                If Not Object.Equals(propValue, w.ParameterValue) Then
                                    toRemove = True
                                End If
                        End Select
                    End If
                    If toRemove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class

    <Serializable()> _
    Public Class AlunosTurma
        Inherits ActiveRecord(Of AlunosTurma)

#Region ".ctors and Default Settings"
        ''' <summary>
        ''' Constructor for a new row: it builds the schema and applies the record defaults, and
        ''' MarkNew makes a later Save insert rather than update.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is True, ForceDefaults is used in place of SetDefaults; when it
        ''' is False, no defaults are applied here before MarkNew.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Called by the parameterless constructor and by both loading constructors before they
        ''' mark or load the record.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key. Defaults are set first, so the load comes
        ''' after them, and MarkNew is not called.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row whose columnName column equals columnValue. Use a name from Columns so
        ''' that the spelling matches the schema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor and the Schema getter route through here, so the table schema exists
        ''' before any column value is read or written.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region

        ''' <summary>
        ''' Builds the schema on first use even when no instance has been created, so shared helpers
        ''' such as CreateQuery and the ...Column properties work on their own.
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
        ''' The body runs only while IsSchemaInitialized is False. Columns are added in this order:
        ''' Pk_AlunosTurmas, Processo, Nome, Presencas, Faltas, Certificacao,
        ''' fk_FormacaoModular_FModular, CreatedOn, ModifiedOn, CreatedBy, ModifiedBy. The less
        ''' verbose helpers read them back by that index, for example FaltasColumn returns
        ''' Columns(4), so reordering the Add calls changes what those helpers return.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("FM_AlunosTurmas", TableType.Table, DataService.GetInstance("SubSonicProviderFModulares"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns
                Dim colvarPkAlunosTurmas As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarPkAlunosTurmas.ColumnName = "Pk_AlunosTurmas"
                colvarPkAlunosTurmas.DataType = DbType.Int32
                colvarPkAlunosTurmas.MaxLength = 0
                ' The key is filled by the database, which is why Insert never assigns
                ' Pk_AlunosTurmas.
                colvarPkAlunosTurmas.AutoIncrement = True
                colvarPkAlunosTurmas.IsNullable = False
                colvarPkAlunosTurmas.IsPrimaryKey = True
                colvarPkAlunosTurmas.IsForeignKey = False
                colvarPkAlunosTurmas.IsReadOnly = False

                schemaTable.Columns.Add(colvarPkAlunosTurmas)
                Dim colvarProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarProcesso.ColumnName = "Processo"
                colvarProcesso.DataType = DbType.Int32
                colvarProcesso.MaxLength = 0
                colvarProcesso.AutoIncrement = False
                colvarProcesso.IsNullable = False
                colvarProcesso.IsPrimaryKey = False
                colvarProcesso.IsForeignKey = False
                colvarProcesso.IsReadOnly = False
                ' DefaultSetting holds SQL Server default-expression text. Presencas, Faltas and
                ' the foreign key carry the same zero default, and the two date columns use
                ' getdate().
                colvarProcesso.DefaultSetting = "((0))"

                schemaTable.Columns.Add(colvarProcesso)
                Dim colvarNome As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNome.ColumnName = "Nome"
                colvarNome.DataType = DbType.AnsiString
                ' Nome is a non-nullable ANSI string of up to 200 characters. CreatedBy and
                ' ModifiedBy below allow 255 characters and accept null.
                colvarNome.MaxLength = 200
                colvarNome.AutoIncrement = False
                colvarNome.IsNullable = False
                colvarNome.IsPrimaryKey = False
                colvarNome.IsForeignKey = False
                colvarNome.IsReadOnly = False

                schemaTable.Columns.Add(colvarNome)
                Dim colvarPresencas As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarPresencas.ColumnName = "Presencas"
                colvarPresencas.DataType = DbType.Int32
                colvarPresencas.MaxLength = 0
                colvarPresencas.AutoIncrement = False
                colvarPresencas.IsNullable = False
                colvarPresencas.IsPrimaryKey = False
                colvarPresencas.IsForeignKey = False
                colvarPresencas.IsReadOnly = False
                colvarPresencas.DefaultSetting = "((0))"

                schemaTable.Columns.Add(colvarPresencas)
                Dim colvarFaltas As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFaltas.ColumnName = "Faltas"
                colvarFaltas.DataType = DbType.Int32
                colvarFaltas.MaxLength = 0
                colvarFaltas.AutoIncrement = False
                colvarFaltas.IsNullable = False
                colvarFaltas.IsPrimaryKey = False
                colvarFaltas.IsForeignKey = False
                colvarFaltas.IsReadOnly = False
                colvarFaltas.DefaultSetting = "((0))"

                schemaTable.Columns.Add(colvarFaltas)
                Dim colvarCertificacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCertificacao.ColumnName = "Certificacao"
                colvarCertificacao.DataType = DbType.Boolean
                colvarCertificacao.MaxLength = 0
                colvarCertificacao.AutoIncrement = False
                colvarCertificacao.IsNullable = False
                colvarCertificacao.IsPrimaryKey = False
                colvarCertificacao.IsForeignKey = False
                colvarCertificacao.IsReadOnly = False

                schemaTable.Columns.Add(colvarCertificacao)
                Dim colvarFkFormacaoModularFModular As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkFormacaoModularFModular.ColumnName = "fk_FormacaoModular_FModular"
                colvarFkFormacaoModularFModular.DataType = DbType.Int32
                colvarFkFormacaoModularFModular.MaxLength = 0
                colvarFkFormacaoModularFModular.AutoIncrement = False
                colvarFkFormacaoModularFModular.IsNullable = False
                colvarFkFormacaoModularFModular.IsPrimaryKey = False
                colvarFkFormacaoModularFModular.IsForeignKey = True
                colvarFkFormacaoModularFModular.IsReadOnly = False
                colvarFkFormacaoModularFModular.DefaultSetting = "((0))"

                ' Marks this column as referencing FM_FModulares. The FModulare property below
                ' reads and writes the link through this same column.
                colvarFkFormacaoModularFModular.ForeignKeyTableName = "FM_FModulares"
                schemaTable.Columns.Add(colvarFkFormacaoModularFModular)
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = False
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                colvarCreatedOn.DefaultSetting = "(getdate())"

                schemaTable.Columns.Add(colvarCreatedOn)
                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = False
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                colvarModifiedOn.DefaultSetting = "(getdate())"

                schemaTable.Columns.Add(colvarModifiedOn)
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 255
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False

                schemaTable.Columns.Add(colvarCreatedBy)
                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False

                schemaTable.Columns.Add(colvarModifiedBy)
                ' BaseSchema is assigned before registration, so the Schema getter returns this
                ' table from here on.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderFModulares").AddSchema("FM_AlunosTurmas", schemaTable)
            End If
        End Sub

#Region "Query Accessor"
        ''' <summary>
        ''' Starts a SubSonic Query over this table; going through Schema also triggers schema setup
        ''' when it has not yet run.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Column names as strings, for GetColumnValue, SetColumnValue, LoadByParam and query
        ''' builders. The instance field x exists because a Visual Basic Structure must declare at
        ''' least one instance member.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Pk_AlunosTurmas As String = "Pk_AlunosTurmas"
            Public Shared Processo As String = "Processo"
            Public Shared Nome As String = "Nome"
            Public Shared Presencas As String = "Presencas"
            Public Shared Faltas As String = "Faltas"
            Public Shared Certificacao As String = "Certificacao"
            ''' <summary>
            ''' The field name starts with a capital F, but the value keeps the lowercase fk_
            ''' spelling of the column defined in the schema.
            ''' </summary>
            Public Shared Fk_FormacaoModular_FModular As String = "fk_FormacaoModular_FModular"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure
#End Region

#Region "Properties"
        ''' <summary>
        ''' Each property reads and writes its column through the base record by the matching
        ''' Columns name. The XmlAttribute makes XML serialization write it as an attribute.
        ''' </summary>
        <XmlAttribute("Pk_AlunosTurmas")> _
        Public Property Pk_AlunosTurmas As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_AlunosTurmas)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_AlunosTurmas, value)
            End Set
        End Property

        <XmlAttribute("Processo")> _
        Public Property Processo As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Processo)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Processo, value)
            End Set
        End Property

        <XmlAttribute("Nome")> _
        Public Property Nome As String
            Get
                Return GetColumnValue(Of String)(Columns.Nome)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Nome, value)
            End Set
        End Property

        <XmlAttribute("Presencas")> _
        Public Property Presencas As Int32
            Get
                Return GetColumnValue(Of Int32)(Columns.Presencas)
            End Get
            Set(value As Int32)
                SetColumnValue(Columns.Presencas, value)
            End Set
        End Property

        <XmlAttribute("Faltas")> _
        Public Property Faltas As Int32
            Get
                Return GetColumnValue(Of Int32)(Columns.Faltas)
            End Get
            Set(value As Int32)
                SetColumnValue(Columns.Faltas, value)
            End Set
        End Property

        <XmlAttribute("Certificacao")> _
        Public Property Certificacao As Boolean
            Get
                Return GetColumnValue(Of Boolean)(Columns.Certificacao)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Certificacao, value)
            End Set
        End Property

        ''' <summary>
        ''' The XML attribute uses the property's capitalized name, not the lowercase column name.
        ''' </summary>
        <XmlAttribute("Fk_FormacaoModular_FModular")> _
        Public Property Fk_FormacaoModular_FModular As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_FormacaoModular_FModular)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_FormacaoModular_FModular, value)
            End Set
        End Property

        ''' <summary>
        ''' CreatedOn and ModifiedOn are non-nullable Date columns that have a getdate() default in
        ''' the schema.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As Date
            Get
                Return GetColumnValue(Of Date)(Columns.CreatedOn)
            End Get
            Set(value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As Date
            Get
                Return GetColumnValue(Of Date)(Columns.ModifiedOn)
            End Get
            Set(value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region

#Region "ExtraColumns"

#End Region

#Region "Foreign Keys"
        ''' <summary>
        ''' Queries the database on every call for FM_Ausencia rows whose Fk_AlunoTurma_FModular
        ''' equals this record's Pk_AlunosTurmas. Nothing is cached, so each call returns a newly
        ''' loaded collection.
        ''' </summary>
        Public Function Ausencia() As AusenciumCollection
            Dim col As AusenciumCollection = New AusenciumCollection().Where(Ausencium.Columns.Fk_AlunoTurma_FModular, Pk_AlunosTurmas).Load()
            Return col
        End Function
        ''' <summary>
        ''' Each get fetches the FM_FModulares row by fk_FormacaoModular_FModular, so repeated reads
        ''' query again. The setter copies only the key of the given object into the column and does
        ''' not save the record.
        ''' </summary>
        Public Property FModulare As FModulare
            Get
                Return FModulare.FetchByID(Me.Fk_FormacaoModular_FModular)
            End Get
            Set(value As FModulare)
                ' This literal is the same column name as Columns.Fk_FormacaoModular_FModular.
                SetColumnValue("fk_FormacaoModular_FModular", value.Pk_FModulares)
            End Set
        End Property
#End Region

#Region "Shared Methods"
        ''' <summary>
        ''' Builds a new record, copies every column except the auto-increment key, and saves it as
        ''' an insert. The user name comes from the web request's user when HttpContext.Current
        ''' exists, and otherwise from the thread's current principal, so the method also runs
        ''' outside a web request.
        ''' </summary>
        Public Shared Sub Insert(varProcesso As Integer, varNome As String, varPresencas As Integer, varFaltas As Integer, varCertificacao As Boolean, varFk_FormacaoModular_FModular As Integer, varCreatedOn As Date, varModifiedOn As Date, varCreatedBy As String, varModifiedBy As String)
            Dim item As AlunosTurma = New AlunosTurma()

            item.Processo = varProcesso

            item.Nome = varNome

            item.Presencas = varPresencas

            item.Faltas = varFaltas

            item.Certificacao = varCertificacao

            item.Fk_FormacaoModular_FModular = varFk_FormacaoModular_FModular

            item.CreatedOn = varCreatedOn

            item.ModifiedOn = varModifiedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedBy = varModifiedBy

            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Works like Insert, but it also sets the key and marks the record as not new, so Save
        ''' writes to the row with key varPk_AlunosTurmas without loading it first. The values for
        ''' every column come from the arguments, including CreatedOn and CreatedBy.
        ''' </summary>
        Public Shared Sub Update(varPk_AlunosTurmas As Integer, varProcesso As Integer, varNome As String, varPresencas As Integer, varFaltas As Integer, varCertificacao As Boolean, varFk_FormacaoModular_FModular As Integer, varCreatedOn As Date, varModifiedOn As Date, varCreatedBy As String, varModifiedBy As String)
            Dim item As AlunosTurma = New AlunosTurma()

            item.Pk_AlunosTurmas = varPk_AlunosTurmas

            item.Processo = varProcesso

            item.Nome = varNome

            item.Presencas = varPresencas

            item.Faltas = varFaltas

            item.Certificacao = varCertificacao

            item.Fk_FormacaoModular_FModular = varFk_FormacaoModular_FModular

            item.CreatedOn = varCreatedOn

            item.ModifiedOn = varModifiedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedBy = varModifiedBy

            ' Without this line, the MarkNew call in the parameterless constructor would make Save
            ' insert a second row instead of updating the existing one.
            item.IsNew = False

            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Public less verbose helpers"
        ''' <summary>
        ''' Index 0 matches the first column added in GetTableSchema. Each helper below follows the
        ''' same order, ending with ModifiedBy at index 10.
        ''' </summary>
        Public Shared ReadOnly Property Pk_AlunosTurmasColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property ProcessoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property NomeColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property PresencasColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property FaltasColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property CertificacaoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_FormacaoModular_FModularColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
#End Region

#Region "Primary Key Helpers"
        Public Sub SetPKValues()
        End Sub
#End Region

#Region "Save And Deep Save Helpers"
        ''' <summary>
        ''' Saves only this record through the base Save. Related FM_Ausencia rows and the FModulare
        ''' are left as they are.
        ''' </summary>
        Public Overloads Sub DeepSave()
            Save()
        End Sub
#End Region

    End Class
End Namespace
