' Maps rows of the ExportacaoIGEFELogPessoal table (schema "dbo", provider
' "SubSonicProviderInovarPessoal") to a SubSonic ActiveRecord object with one typed property per
' column. The table schema is built lazily, only once, by GetTableSchema, then kept in BaseSchema
' and registered with the provider. Every constructor and the shared Schema property call
' SetSQLProps first, so column metadata exists before defaults are applied, a row is loaded or a
' query is built. Nullable columns appear as non-nullable values with a fallback (0, False or 1
' January 1900), and each has a HasValue companion that tells a real value from that fallback.
' Shared Insert and Update fill a fresh instance from their arguments and save it under the name
' of the current web user or thread principal, while the *Column properties return schema columns
' by their position in the order GetTableSchema adds them.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' ActiveRecord class which wraps the ExportacaoIGEFELogPessoal table.
    ''' </summary>
    <Serializable()> _
    Public Class ExportacaoIGEFELogPessoal
        Inherits ActiveRecord(Of ExportacaoIGEFELogPessoal)


#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved row. SetSQLProps must run first because SetDefaults works against the
        ''' column list of the schema. MarkNew flags the object as new, so a later Save inserts it
        ''' rather than updating.
        ''' </summary>
        Public Sub New()
            ' Builds the shared schema if this is the first use of the class; afterwards the call
            ' returns at the IsSchemaInitialized check.
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, InitSetDefaults is not called here. With
        ''' useDatabaseDefaults True, ForceDefaults is applied instead; with False, no defaults step
        ''' runs at all before the object is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ' Runs only on request, so callers that pass False get an object whose columns
                ' have had no default step applied.
                ForceDefaults()
            End If
            ' Still marked new in both branches, so saving this object goes down the insert path
            ' just as it does for the parameterless constructor.
            MarkNew()
        End Sub

        ''' <summary>
        ''' Thin wrapper around SetDefaults. It is used by the parameterless, key and column/value
        ''' constructors, but not by the Boolean constructor.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row through its primary key, the PK_ExportacaoIGEFELogPessoal column.
        ''' Defaults are set before LoadByKey, so loaded column values replace them. This
        ''' constructor does not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            ' Must come after SetSQLProps, because loading by key needs the primary key column
            ' that GetTableSchema marks with IsPrimaryKey.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row matched by one column and a value. columnName should be one of the strings
        ''' in the Columns structure, since those equal the schema's ColumnName values.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            ' As in the key constructor, values read here replace the defaults that
            ' InitSetDefaults set just before.
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared entry point used by every constructor and by the Schema property. It only
        ''' delegates to GetTableSchema, whose IsSchemaInitialized guard makes repeated calls cheap.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Lets callers reach the schema without creating an instance. CreateQuery and each *Column
        ''' property go through here, so those work even before any object of the class exists.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema stays Nothing until GetTableSchema assigns it at the end of its
                ' build, so the first read triggers the build.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Declares all 18 columns in a fixed order, assigns BaseSchema and registers the schema
        ''' with the provider under the table name. Column positions 0 to 17 come from the order of
        ''' the Columns.Add calls below.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' Guards the whole build so the column list is declared and the provider registration
            ' happens only while the schema is not yet initialized.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("ExportacaoIGEFELogPessoal", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                ' A fresh, empty collection; the Add calls that follow fill it in order, and that
                ' order fixes the indices the *Column properties read.
                schema.Columns = New TableSchema.TableColumnCollection()
                ' Sets the owner schema name the provider uses for this table.
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkExportacaoIGEFELogPessoal As New TableSchema.TableColumn(schema)
                ' The column name here must equal Columns.Pk_ExportacaoIGEFELogPessoal, because
                ' the property accessors look values up by that string.
                colvarPkExportacaoIGEFELogPessoal.ColumnName = "PK_ExportacaoIGEFELogPessoal"
                colvarPkExportacaoIGEFELogPessoal.DataType = DbType.Int32
                colvarPkExportacaoIGEFELogPessoal.MaxLength = 0
                ' Together with IsPrimaryKey below, marks the key as generated by the database on
                ' insert. That is why Insert never assigns it, while Update assigns it to pick the
                ' target row.
                colvarPkExportacaoIGEFELogPessoal.AutoIncrement = True
                ' The only non-nullable column; that is why its property reads a plain Integer
                ' with no HasValue companion.
                colvarPkExportacaoIGEFELogPessoal.IsNullable = False
                colvarPkExportacaoIGEFELogPessoal.IsPrimaryKey = True
                colvarPkExportacaoIGEFELogPessoal.IsForeignKey = False
                colvarPkExportacaoIGEFELogPessoal.IsReadOnly = False

                ' Index 0 in the column collection, the position
                ' Pk_ExportacaoIGEFELogPessoalColumn returns.
                schema.Columns.Add(colvarPkExportacaoIGEFELogPessoal)

                ' Index 1. It is an Int32 that allows nulls, so its property returns 0 for a null
                ' value and pairs with Fk_ExportacaoIGEFELogHasValue.
                Dim colvarFkExportacaoIGEFELog As New TableSchema.TableColumn(schema)
                colvarFkExportacaoIGEFELog.ColumnName = "Fk_ExportacaoIGEFELog"
                colvarFkExportacaoIGEFELog.DataType = DbType.Int32
                colvarFkExportacaoIGEFELog.MaxLength = 0
                colvarFkExportacaoIGEFELog.AutoIncrement = False
                ' Nullable, like every column after the key. Each nullable non-string column gets
                ' a HasValue property further down.
                colvarFkExportacaoIGEFELog.IsNullable = True
                colvarFkExportacaoIGEFELog.IsPrimaryKey = False
                colvarFkExportacaoIGEFELog.IsForeignKey = False
                colvarFkExportacaoIGEFELog.IsReadOnly = False

                schema.Columns.Add(colvarFkExportacaoIGEFELog)

                ' Index 2. It is a nullable Int32 handled the same way as Fk_ExportacaoIGEFELog,
                ' with 0 as the fallback for null.
                Dim colvarFkPessoal As New TableSchema.TableColumn(schema)
                colvarFkPessoal.ColumnName = "Fk_Pessoal"
                colvarFkPessoal.DataType = DbType.Int32
                colvarFkPessoal.MaxLength = 0
                colvarFkPessoal.AutoIncrement = False
                colvarFkPessoal.IsNullable = True
                colvarFkPessoal.IsPrimaryKey = False
                colvarFkPessoal.IsForeignKey = False
                colvarFkPessoal.IsReadOnly = False

                schema.Columns.Add(colvarFkPessoal)

                ' Index 3. It is a nullable Int32 exposed through Processo and ProcessoHasValue.
                Dim colvarProcesso As New TableSchema.TableColumn(schema)
                colvarProcesso.ColumnName = "Processo"
                colvarProcesso.DataType = DbType.Int32
                colvarProcesso.MaxLength = 0
                colvarProcesso.AutoIncrement = False
                colvarProcesso.IsNullable = True
                colvarProcesso.IsPrimaryKey = False
                colvarProcesso.IsForeignKey = False
                colvarProcesso.IsReadOnly = False

                schema.Columns.Add(colvarProcesso)

                ' Index 4. It is a non-Unicode string (AnsiString), read and written as String
                ' with no fallback, so a null in the table comes back as Nothing.
                Dim colvarNome As New TableSchema.TableColumn(schema)
                colvarNome.ColumnName = "Nome"
                colvarNome.DataType = DbType.AnsiString
                ' Declared length of 250 characters. A name longer than that does not fit the
                ' column as declared.
                colvarNome.MaxLength = 250
                colvarNome.AutoIncrement = False
                colvarNome.IsNullable = True
                colvarNome.IsPrimaryKey = False
                colvarNome.IsForeignKey = False
                colvarNome.IsReadOnly = False

                schema.Columns.Add(colvarNome)

                ' Index 5, the first of five consecutive nullable Boolean flag columns (indices 5
                ' to 9). Each reads as False when null and has a HasValue companion.
                Dim colvarFichPessal As New TableSchema.TableColumn(schema)
                colvarFichPessal.ColumnName = "FichPessal"
                colvarFichPessal.DataType = DbType.Boolean
                colvarFichPessal.MaxLength = 0
                colvarFichPessal.AutoIncrement = False
                colvarFichPessal.IsNullable = True
                colvarFichPessal.IsPrimaryKey = False
                colvarFichPessal.IsForeignKey = False
                colvarFichPessal.IsReadOnly = False

                schema.Columns.Add(colvarFichPessal)

                Dim colvarFichVencimentos As New TableSchema.TableColumn(schema)
                colvarFichVencimentos.ColumnName = "FichVencimentos"
                colvarFichVencimentos.DataType = DbType.Boolean
                colvarFichVencimentos.MaxLength = 0
                colvarFichVencimentos.AutoIncrement = False
                colvarFichVencimentos.IsNullable = True
                colvarFichVencimentos.IsPrimaryKey = False
                colvarFichVencimentos.IsForeignKey = False
                colvarFichVencimentos.IsReadOnly = False

                schema.Columns.Add(colvarFichVencimentos)

                Dim colvarFichFaltas As New TableSchema.TableColumn(schema)
                colvarFichFaltas.ColumnName = "FichFaltas"
                colvarFichFaltas.DataType = DbType.Boolean
                colvarFichFaltas.MaxLength = 0
                colvarFichFaltas.AutoIncrement = False
                colvarFichFaltas.IsNullable = True
                colvarFichFaltas.IsPrimaryKey = False
                colvarFichFaltas.IsForeignKey = False
                colvarFichFaltas.IsReadOnly = False

                schema.Columns.Add(colvarFichFaltas)

                Dim colvarFichTempoServico As New TableSchema.TableColumn(schema)
                colvarFichTempoServico.ColumnName = "FichTempoServico"
                colvarFichTempoServico.DataType = DbType.Boolean
                colvarFichTempoServico.MaxLength = 0
                colvarFichTempoServico.AutoIncrement = False
                colvarFichTempoServico.IsNullable = True
                colvarFichTempoServico.IsPrimaryKey = False
                colvarFichTempoServico.IsForeignKey = False
                colvarFichTempoServico.IsReadOnly = False

                schema.Columns.Add(colvarFichTempoServico)

                Dim colvarFichCessacao As New TableSchema.TableColumn(schema)
                colvarFichCessacao.ColumnName = "FichCessacao"
                colvarFichCessacao.DataType = DbType.Boolean
                colvarFichCessacao.MaxLength = 0
                colvarFichCessacao.AutoIncrement = False
                colvarFichCessacao.IsNullable = True
                colvarFichCessacao.IsPrimaryKey = False
                colvarFichCessacao.IsForeignKey = False
                colvarFichCessacao.IsReadOnly = False

                schema.Columns.Add(colvarFichCessacao)

                ' Indices 10 to 15 are audit pairs: a nullable DateTime followed by a
                ' 250-character AnsiString, for creation, modification and deletion.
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

                ' Same length limit and null handling as Nome: the property returns the stored
                ' string or Nothing.
                Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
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
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False

                schema.Columns.Add(colvarModifiedBy)

                ' Index 14. Like the other two dates, its property returns 1 January 1900 when the
                ' column is null.
                Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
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
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False

                schema.Columns.Add(colvarDeletedBy)

                ' Index 16. It is a nullable Boolean added after the audit columns, so its
                ' position is 16, not right after the other flags.
                Dim colvarPDocente As New TableSchema.TableColumn(schema)
                colvarPDocente.ColumnName = "PDocente"
                colvarPDocente.DataType = DbType.Boolean
                colvarPDocente.MaxLength = 0
                colvarPDocente.AutoIncrement = False
                colvarPDocente.IsNullable = True
                colvarPDocente.IsPrimaryKey = False
                colvarPDocente.IsForeignKey = False
                colvarPDocente.IsReadOnly = False

                schema.Columns.Add(colvarPDocente)

                ' Index 17, the last column. Its length of 50 is shorter than the 250 used by the
                ' other string columns.
                Dim colvarCodUOResponsavel As New TableSchema.TableColumn(schema)
                colvarCodUOResponsavel.ColumnName = "CodUOResponsavel"
                colvarCodUOResponsavel.DataType = DbType.AnsiString
                colvarCodUOResponsavel.MaxLength = 50
                colvarCodUOResponsavel.AutoIncrement = False
                colvarCodUOResponsavel.IsNullable = True
                colvarCodUOResponsavel.IsPrimaryKey = False
                colvarCodUOResponsavel.IsForeignKey = False
                colvarCodUOResponsavel.IsReadOnly = False

                schema.Columns.Add(colvarCodUOResponsavel)

                ' Assigned only after every column is added, so the Schema getter never hands out
                ' a partly built schema from this method.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("ExportacaoIGEFELogPessoal", schema)
            End If
        End Sub

#End Region

#Region "Query Creator"
        ''' <summary>
        ''' Builds a SubSonic Query over this table. It goes through the Schema property, so it
        ''' works with no instance and triggers the schema build if needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region


#Region "Props"
        ''' <summary>
        ''' The XML attribute name is written as "Pk_..." while the table column is "PK_..."; XML
        ''' output uses the attribute name given here.
        ''' </summary>
        <XmlAttribute("Pk_ExportacaoIGEFELogPessoal")> _
        Public Property Pk_ExportacaoIGEFELogPessoal() As Integer
            Get
                ' Read as a plain Integer, matching the non-nullable key column, so there is no
                ' null fallback path.
                Return GetColumnValue(Of Integer)(Columns.Pk_ExportacaoIGEFELogPessoal)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_ExportacaoIGEFELogPessoal, value)
            End Set
        End Property

        ''' <summary>
        ''' Integer view of a nullable column. A stored null and a stored 0 both read as 0, so use
        ''' Fk_ExportacaoIGEFELogHasValue to tell them apart.
        ''' </summary>
        <XmlAttribute("Fk_ExportacaoIGEFELog")> _
        Public Property Fk_ExportacaoIGEFELog() As Integer
            Get
                ' Read as Nullable first so a database null does not fail the conversion; for
                ' example, a null reads as 0 here while HasValue is False.
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ExportacaoIGEFELog)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_ExportacaoIGEFELog, value)
            End Set
        End Property

        ''' <summary>
        ''' Marked XmlIgnore so XML output carries only the value attribute. The getter reports
        ''' whether the column is non-null; the setter can clear the value or seed it.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [Fk_ExportacaoIGEFELogHasValue]() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ExportacaoIGEFELog).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal hasColumnValue As Boolean)
                ' Current value, read before the branch so that setting True can tell an existing
                ' value from null.
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ExportacaoIGEFELog)
                If Not hasColumnValue Then
                    ' Setting False always writes Nothing, clearing the column whatever it held.
                    SetColumnValue(Columns.Fk_ExportacaoIGEFELog, Nothing)
                ElseIf hasColumnValue And Not temp.HasValue Then
                    ' Setting True only seeds 0 when the column is null. An existing value such as
                    ' 7 stays 7, so setting True never overwrites data.
                    SetColumnValue(Columns.Fk_ExportacaoIGEFELog, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same null-to-0 mapping as Fk_ExportacaoIGEFELog. A row with no value and a row with 0
        ''' read alike here.
        ''' </summary>
        <XmlAttribute("Fk_Pessoal")> _
        Public Property Fk_Pessoal() As Integer
            Get
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Pessoal, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion for Fk_Pessoal with the same setter rules: False clears, True seeds 0 only
        ''' over a null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [Fk_PessoalHasValue]() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal hasColumnValue As Boolean)
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
                If Not hasColumnValue Then
                    SetColumnValue(Columns.Fk_Pessoal, Nothing)
                ElseIf hasColumnValue And Not temp.HasValue Then
                    SetColumnValue(Columns.Fk_Pessoal, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads as 0; check ProcessoHasValue before treating 0 as a real number.
        ''' </summary>
        <XmlAttribute("Processo")> _
        Public Property Processo() As Integer
            Get
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Processo)
                If Not temp.HasValue Then
                    Return 0
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Processo, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion for Processo. Setting True on a stored 12 leaves 12; setting True on a null
        ''' stores 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [ProcessoHasValue]() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Processo).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal hasColumnValue As Boolean)
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Processo)
                If Not hasColumnValue Then
                    SetColumnValue(Columns.Processo, Nothing)
                ElseIf hasColumnValue And Not temp.HasValue Then
                    SetColumnValue(Columns.Processo, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns have no fallback or HasValue pair; a null in the table comes back as
        ''' Nothing.
        ''' </summary>
        <XmlAttribute("Nome")> _
        Public Property Nome() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nome)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nome, value)
            End Set
        End Property

        ''' <summary>
        ''' Null reads as False, so a False here may be a stored False or a missing value;
        ''' FichPessalHasValue decides.
        ''' </summary>
        <XmlAttribute("FichPessal")> _
        Public Property FichPessal() As Boolean
            Get
                Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FichPessal)
                If Not temp.HasValue Then
                    Return False
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.FichPessal, value)
            End Set
        End Property

        ''' <summary>
        ''' Setter rules match the integer companions, but the seed value is False instead of 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [FichPessalHasValue]() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.FichPessal).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal hasColumnValue As Boolean)
                Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FichPessal)
                If Not hasColumnValue Then
                    SetColumnValue(Columns.FichPessal, Nothing)
                ElseIf hasColumnValue And Not temp.HasValue Then
                    SetColumnValue(Columns.FichPessal, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same null-to-False mapping as FichPessal, for the column at index 6.
        ''' </summary>
        <XmlAttribute("FichVencimentos")> _
        Public Property FichVencimentos() As Boolean
            Get
                Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FichVencimentos)
                If Not temp.HasValue Then
                    Return False
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.FichVencimentos, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion for FichVencimentos: False clears the column, and True seeds False only when
        ''' the column is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [FichVencimentosHasValue]() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.FichVencimentos).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal hasColumnValue As Boolean)
                Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FichVencimentos)
                If Not hasColumnValue Then
                    SetColumnValue(Columns.FichVencimentos, Nothing)
                ElseIf hasColumnValue And Not temp.HasValue Then
                    SetColumnValue(Columns.FichVencimentos, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads as False; pair with FichFaltasHasValue to tell null from a stored False.
        ''' </summary>
        <XmlAttribute("FichFaltas")> _
        Public Property FichFaltas() As Boolean
            Get
                Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FichFaltas)
                If Not temp.HasValue Then
                    Return False
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.FichFaltas, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion for FichFaltas with the same clear-or-seed behaviour as the other Boolean
        ''' companions.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [FichFaltasHasValue]() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.FichFaltas).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal hasColumnValue As Boolean)
                Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FichFaltas)
                If Not hasColumnValue Then
                    SetColumnValue(Columns.FichFaltas, Nothing)
                ElseIf hasColumnValue And Not temp.HasValue Then
                    SetColumnValue(Columns.FichFaltas, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads as False, like the other flag columns.
        ''' </summary>
        <XmlAttribute("FichTempoServico")> _
        Public Property FichTempoServico() As Boolean
            Get
                Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FichTempoServico)
                If Not temp.HasValue Then
                    Return False
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.FichTempoServico, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion for FichTempoServico. Setting True never changes a stored True or False.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [FichTempoServicoHasValue]() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.FichTempoServico).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal hasColumnValue As Boolean)
                Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FichTempoServico)
                If Not hasColumnValue Then
                    SetColumnValue(Columns.FichTempoServico, Nothing)
                ElseIf hasColumnValue And Not temp.HasValue Then
                    SetColumnValue(Columns.FichTempoServico, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Last of the five flag columns (index 9); null reads as False.
        ''' </summary>
        <XmlAttribute("FichCessacao")> _
        Public Property FichCessacao() As Boolean
            Get
                Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FichCessacao)
                If Not temp.HasValue Then
                    Return False
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.FichCessacao, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion for FichCessacao: False writes Nothing, and True over a null writes False.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [FichCessacaoHasValue]() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.FichCessacao).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal hasColumnValue As Boolean)
                Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.FichCessacao)
                If Not hasColumnValue Then
                    SetColumnValue(Columns.FichCessacao, Nothing)
                ElseIf hasColumnValue And Not temp.HasValue Then
                    SetColumnValue(Columns.FichCessacao, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null date reads as 1 January 1900 instead of failing. Callers comparing dates should
        ''' check CreatedOnHasValue, since that date is also a legal stored value.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not temp.HasValue Then
                    ' A new DateTime is built on each read with no time part, so the fallback
                    ' equals midnight of that day.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion for CreatedOn; only this property tells a real 1900-01-01 apart from a null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [CreatedOnHasValue]() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal hasColumnValue As Boolean)
                Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not hasColumnValue Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf hasColumnValue And Not temp.HasValue Then
                    ' Seeds the same date the getter uses as its fallback. After setting True on a
                    ' null, CreatedOn reads the same as before, and only HasValue changes from
                    ' False to True.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain string passthrough; a null is returned as Nothing.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Same 1900-01-01 fallback as CreatedOn, for the column at index 12.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not temp.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion for ModifiedOn: False clears the date, and True over a null stores 1900-01-01.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [ModifiedOnHasValue]() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal hasColumnValue As Boolean)
                Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not hasColumnValue Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf hasColumnValue And Not temp.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain string passthrough for the column at index 13.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Null reads as 1900-01-01. Use DeletedOnHasValue, not this value, to learn whether a
        ''' deletion date was recorded.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not temp.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion for DeletedOn with the same clear-or-seed rules as the other date companions.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [DeletedOnHasValue]() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal hasColumnValue As Boolean)
                Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not hasColumnValue Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf hasColumnValue And Not temp.HasValue Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain string passthrough for the column at index 15.
        ''' </summary>
        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Null reads as False, like the flag columns, although this column sits at index 16.
        ''' </summary>
        <XmlAttribute("PDocente")> _
        Public Property PDocente() As Boolean
            Get
                Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PDocente)
                If Not temp.HasValue Then
                    Return False
                Else
                    Return temp.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.PDocente, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion for PDocente: False writes Nothing, and True over a null writes False.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [PDocenteHasValue]() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.PDocente).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal hasColumnValue As Boolean)
                Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PDocente)
                If Not hasColumnValue Then
                    SetColumnValue(Columns.PDocente, Nothing)
                ElseIf hasColumnValue And Not temp.HasValue Then
                    SetColumnValue(Columns.PDocente, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain string passthrough; the schema declares this column with a maximum length of 50.
        ''' </summary>
        <XmlAttribute("CodUOResponsavel")> _
        Public Property CodUOResponsavel() As String
            Get
                Return GetColumnValue(Of String)(Columns.CodUOResponsavel)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CodUOResponsavel, value)
            End Set
        End Property

#End Region

#Region "Insert and Update"
        ''' <summary>
        ''' Creates and saves a new row in one call. The parameterless constructor applies defaults
        ''' and marks the object new, then every non-key column is assigned from an argument.
        ''' Because the arguments are non-nullable, this method cannot leave a column null: a date
        ''' column always gets the DateTime passed in, and an Integer column gets the number passed
        ''' in.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_ExportacaoIGEFELog As Integer, ByVal varFk_Pessoal As Integer, ByVal varProcesso As Integer, ByVal varNome As String, ByVal varFichPessal As Boolean, ByVal varFichVencimentos As Boolean, ByVal varFichFaltas As Boolean, ByVal varFichTempoServico As Boolean, ByVal varFichCessacao As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varPDocente As Boolean, ByVal varCodUOResponsavel As String)
            ' A new instance marked new, so the Save below inserts; the key is left for the
            ' database to generate.
            Dim item As New ExportacaoIGEFELogPessoal()

            item.Fk_ExportacaoIGEFELog = varFk_ExportacaoIGEFELog

            item.Fk_Pessoal = varFk_Pessoal

            item.Processo = varProcesso

            item.Nome = varNome

            item.FichPessal = varFichPessal

            item.FichVencimentos = varFichVencimentos

            item.FichFaltas = varFichFaltas

            item.FichTempoServico = varFichTempoServico

            item.FichCessacao = varFichCessacao

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            item.PDocente = varPDocente

            item.CodUOResponsavel = varCodUOResponsavel

            ' Chooses the name passed to Save: the web request's user when an HttpContext exists,
            ' otherwise the current thread principal, as in code running outside a request.
            If Web.HttpContext.Current IsNot Nothing Then
                ' The user name is passed as the acting user of the Save.
                item.Save(Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Used when no HttpContext is present; it reads the identity name of
                ' Thread.CurrentPrincipal instead.
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites the row whose key is varPk_ExportacaoIGEFELogPessoal with the given values.
        ''' No load happens first, so every column, audit columns included, takes the argument
        ''' value; callers must pass the current values of any columns they mean to keep.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_ExportacaoIGEFELogPessoal As Integer, ByVal varFk_ExportacaoIGEFELog As Integer, ByVal varFk_Pessoal As Integer, ByVal varProcesso As Integer, ByVal varNome As String, ByVal varFichPessal As Boolean, ByVal varFichVencimentos As Boolean, ByVal varFichFaltas As Boolean, ByVal varFichTempoServico As Boolean, ByVal varFichCessacao As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varPDocente As Boolean, ByVal varCodUOResponsavel As String)
            ' Built with the parameterless constructor, which marks it new; IsNew is reset further
            ' down before saving.
            Dim item As New ExportacaoIGEFELogPessoal()

            ' Identifies the target row; the key is the only column that selects which row the
            ' Save changes.
            item.Pk_ExportacaoIGEFELogPessoal = varPk_ExportacaoIGEFELogPessoal

            item.Fk_ExportacaoIGEFELog = varFk_ExportacaoIGEFELog

            item.Fk_Pessoal = varFk_Pessoal

            item.Processo = varProcesso

            item.Nome = varNome

            item.FichPessal = varFichPessal

            item.FichVencimentos = varFichVencimentos

            item.FichFaltas = varFichFaltas

            item.FichTempoServico = varFichTempoServico

            item.FichCessacao = varFichCessacao

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            item.PDocente = varPDocente

            item.CodUOResponsavel = varCodUOResponsavel

            ' Needed because the constructor called MarkNew. If this stays True, Save takes the
            ' insert path and the database generates a new key instead of updating this one.
            item.IsNew = False
            ' Same identity choice as Insert: the web user when a request context exists,
            ' otherwise the thread principal.
            If Web.HttpContext.Current IsNot Nothing Then
                item.Save(Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Returns the schema column at index 0. Each *Column property depends on the order of the
        ''' Columns.Add calls in GetTableSchema, so adding or reordering columns there changes which
        ''' column each property returns.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ExportacaoIGEFELogPessoalColumn() As TableSchema.TableColumn
            Get
                ' Goes through Schema, so the schema is built on first use even if no instance
                ' exists.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ExportacaoIGEFELogColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is Fk_ExportacaoIGEFELog, the second column added.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
            Get
                ' Index 2 is Fk_Pessoal.
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property ProcessoColumn() As TableSchema.TableColumn
            Get
                ' Index 3 is Processo.
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
            Get
                ' Index 4 is Nome, the first string column.
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property FichPessalColumn() As TableSchema.TableColumn
            Get
                ' Indices 5 to 9 are the five Boolean flag columns, in the order they are added.
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property FichVencimentosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property FichFaltasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property FichTempoServicoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property FichCessacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Indices 10 to 15 are the three audit date/name pairs.
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property PDocenteColumn() As TableSchema.TableColumn
            Get
                ' Index 16 is PDocente, added after the audit columns.
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property CodUOResponsavelColumn() As TableSchema.TableColumn
            Get
                ' Index 17 is the last of the 18 columns, so it is the highest valid position in
                ' this collection.
                Return Schema.Columns(17)
            End Get
        End Property

#End Region

        ''' <summary>
        ''' Column-name strings used as lookup keys by every GetColumnValue and SetColumnValue call
        ''' above. Each value must equal the ColumnName set in GetTableSchema; a mismatch would make
        ''' the property read and write a column name the schema does not declare.
        ''' </summary>
        Public Structure Columns

            Public x As Integer
            ''' <summary>
            ''' Spelled "PK_" to match the schema's ColumnName exactly, even though the member and
            ''' the XML attribute use "Pk_".
            ''' </summary>
            Public Shared Pk_ExportacaoIGEFELogPessoal As String = "PK_ExportacaoIGEFELogPessoal"
            Public Shared Fk_ExportacaoIGEFELog As String = "Fk_ExportacaoIGEFELog"
            Public Shared Fk_Pessoal As String = "Fk_Pessoal"
            Public Shared Processo As String = "Processo"
            Public Shared Nome As String = "Nome"
            Public Shared FichPessal As String = "FichPessal"
            Public Shared FichVencimentos As String = "FichVencimentos"
            Public Shared FichFaltas As String = "FichFaltas"
            Public Shared FichTempoServico As String = "FichTempoServico"
            Public Shared FichCessacao As String = "FichCessacao"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
            Public Shared PDocente As String = "PDocente"
            ''' <summary>
            ''' The last entry, matching the column at index 17 in GetTableSchema.
            ''' </summary>
            Public Shared CodUOResponsavel As String = "CodUOResponsavel"

        End Structure

    End Class

End Namespace
