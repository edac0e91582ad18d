' Maps one database table to a SubSonic ActiveRecord object, with thirty columns that are integer,
' double, date and text values. A shared schema is built once, registered with a named data
' provider, and then used by the constructors, the query factory, the typed column accessors and
' every property read or write. Each nullable column is exposed in two ways. A value property
' turns a database null into 0, or 1 January 1900 for dates, and a companion HasValue property,
' ignored by XML serialization, reads and sets the null state. The shared Insert and Update
' methods build a fresh object from a full argument list and save it under the identity name of
' the current web user, or of the thread principal outside a web request. The order of columns in
' the schema build must match the fixed indexes in the typed column accessors, and the strings in
' the Columns structure must match the schema's column names.
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.utilities
Imports System.Web
Imports System.Threading
Imports System.Xml.Serialization

#Region "       Namespace"
Namespace LorroTix.DALPESSOAL
#End Region


    ''' <summary>
    ''' A class which represents the VencimentosCessacaoFuncoes table in the InovarPessoal Database.
    ''' </summary>
    <System.Serializable()> _
    Public Class VencimentosCessacaoFunco
        Inherits ActiveRecord(Of VencimentosCessacaoFunco)

        #Region " Constructors "
        ''' <summary>
        ''' The default constructor creates an object that represents a new, unsaved row. The schema
        ''' is prepared first so that SetDefaults and MarkNew run against a populated column
        ''' collection. Insert and Update both start from this constructor.
        ''' </summary>
        Public Sub New()
            ' This must come before any other step, because it triggers the one-time schema build
            ' that every column read and write below depends on.
            Me.SetSQLProps()
            ' Defaults go through the private wrapper, which calls SetDefaults. The Boolean
            ' constructor is the only path that skips this step.
            InitSetDefaults()
            ' MarkNew flags the object as a pending insert, so Save creates a row. Update later
            ' clears this flag by setting IsNew to False after building the object here.
            MarkNew()
        End Sub

        ''' <summary>
        ''' This constructor also creates a new row, but it never calls SetDefaults. With True it
        ''' calls ForceDefaults instead, and with False neither default step runs, so the columns
        ''' start with no defaults applied.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
           Me.SetSQLProps()
            If useDatabaseDefaults Then
                ' Only reached when the caller passes True. ForceDefaults is the base-class step
                ' used in place of the SetDefaults call that the other constructors make.
                ForceDefaults()
            End If
            ' The object is marked new in both branches, so saving it inserts, whatever the flag
            ' was.
            MarkNew()
        End Sub

        ''' <summary>
        ''' Used by the default, key and column-value constructors so that all three apply defaults
        ''' the same way before anything else happens.
        ''' </summary>
        Private Sub InitSetDefaults()
                Me.SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row through LoadByKey using the primary key value. Unlike the two
        ''' constructors above, this one does not call MarkNew. Defaults are applied before loading,
        ''' so any column the load fills replaces its default.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            ' The key is passed on unchanged. The only primary key column is the auto-increment
            ' integer at schema index 0.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row that matches a single column and value through LoadByParam. The column name
        ''' should be one of the Columns structure strings, for example Columns.DiasFerias, so that
        ''' it matches a name defined in the schema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            ' As in the key constructor, the schema and defaults are ready before the load runs,
            ' and MarkNew is not called.
            LoadByParam(columnName, columnValue)
        End Sub

        #End Region

        #Region " Schema and Query Accessor  "
        ''' <summary>
        ''' This shared entry point runs the one-time schema build. Every constructor calls it
        ''' first, and the Schema property calls it when BaseSchema is still Nothing.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            ' Delegates to GetTableSchema, which does nothing once the schema has already been
            ' initialised.
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Gives shared callers such as CreateQuery and the typed column accessors a built schema
        ''' even if no instance has been created yet. The first access builds it, and later accesses
        ''' return the same object.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Checking BaseSchema directly avoids calling into the build once the table
                ' definition has been stored.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

    #If (NET20)
        ''' <summary>
        ''' Both compilation branches declare the same private shared method, so the schema this
        ''' code builds is the same whether or not NET20 is defined.
        ''' </summary>
        Private Shared Sub GetTableSchema()

    #Else
        Private Shared Sub GetTableSchema()

    #End If
            ' The whole build is skipped once the base class reports the schema as initialised.
            ' Repeated constructor calls therefore reuse one column collection and register it
            ' with the provider a single time.
            If Not IsSchemaInitialized Then
    #Region "       Schema Building"
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosCessacaoFuncoes", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                ' Columns are appended in the order of the Add calls below. Positions 0 to 29 are
                ' what the Typed Columns accessors index into, so inserting or reordering a block
                ' shifts every later accessor.
                schema.Columns = New TableSchema.TableColumnCollection()
                ' The table is recorded under the dbo schema name alongside its table name.
                schema.SchemaName = "dbo"
                'columns
                Dim colvarPkVencimentoCessacaoFuncao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' The stored name uses the upper-case PK_ prefix, while the property is spelled
                ' Pk_. Columns.Pk_VencimentoCessacaoFuncao holds the schema spelling so lookups
                ' use this exact string.
                colvarPkVencimentoCessacaoFuncao.ColumnName = "PK_VencimentoCessacaoFuncao"
                colvarPkVencimentoCessacaoFuncao.DataType = DbType.Int32
                colvarPkVencimentoCessacaoFuncao.MaxLength = 0
                ' The column is marked as generated by the database on insert. Consistent with
                ' that, Insert assigns no value to Pk_VencimentoCessacaoFuncao, and only Update
                ' sets it, to pick the row.
                colvarPkVencimentoCessacaoFuncao.AutoIncrement = True
                ' This is the only non-nullable column. That is why its property reads a plain
                ' Integer, with no Nullable fallback and no HasValue companion.
                colvarPkVencimentoCessacaoFuncao.IsNullable = False
                colvarPkVencimentoCessacaoFuncao.IsPrimaryKey = True
                colvarPkVencimentoCessacaoFuncao.IsForeignKey = False
                colvarPkVencimentoCessacaoFuncao.IsReadOnly = False
                ' Added first, so it is Schema.Columns(0), which Pk_VencimentoCessacaoFuncaoColumn
                ' returns.
                schema.Columns.Add(colvarPkVencimentoCessacaoFuncao)

                ' This is the second column, Schema.Columns(1). It is a nullable Int32 whose
                ' property reads null as 0. IsForeignKey is set to False below, so the schema
                ' records no relationship for it.
                Dim colvarFkVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkVencimento.ColumnName = "FK_Vencimento"
                colvarFkVencimento.DataType = DbType.Int32
                colvarFkVencimento.MaxLength = 0
                colvarFkVencimento.AutoIncrement = False
                colvarFkVencimento.IsNullable = True
                colvarFkVencimento.IsPrimaryKey = False
                colvarFkVencimento.IsForeignKey = False
                colvarFkVencimento.IsReadOnly = False
                schema.Columns.Add(colvarFkVencimento)

                ' This is the third column, at index 2. It is a nullable Int32, so DiasFerias uses
                ' Nullable(Of Integer) and returns 0 when the column is null.
                Dim colvarDiasFerias As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDiasFerias.ColumnName = "DiasFerias"
                colvarDiasFerias.DataType = DbType.Int32
                colvarDiasFerias.MaxLength = 0
                colvarDiasFerias.AutoIncrement = False
                colvarDiasFerias.IsNullable = True
                colvarDiasFerias.IsPrimaryKey = False
                colvarDiasFerias.IsForeignKey = False
                colvarDiasFerias.IsReadOnly = False
                schema.Columns.Add(colvarDiasFerias)

                ' This is the fourth column, at index 3. It is declared Double, so
                ' ValorRetroactivo reads through Nullable(Of Double) and falls back to 0.0.
                Dim colvarValorRetroactivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarValorRetroactivo.ColumnName = "ValorRetroactivo"
                colvarValorRetroactivo.DataType = DbType.Double
                colvarValorRetroactivo.MaxLength = 0
                colvarValorRetroactivo.AutoIncrement = False
                colvarValorRetroactivo.IsNullable = True
                colvarValorRetroactivo.IsPrimaryKey = False
                colvarValorRetroactivo.IsForeignKey = False
                colvarValorRetroactivo.IsReadOnly = False
                schema.Columns.Add(colvarValorRetroactivo)

                ' This is the fifth column, at index 4. It is a nullable Int32 read by
                ' DiasContrato, with 0 for null.
                Dim colvarDiasContrato As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDiasContrato.ColumnName = "DiasContrato"
                colvarDiasContrato.DataType = DbType.Int32
                colvarDiasContrato.MaxLength = 0
                colvarDiasContrato.AutoIncrement = False
                colvarDiasContrato.IsNullable = True
                colvarDiasContrato.IsPrimaryKey = False
                colvarDiasContrato.IsForeignKey = False
                colvarDiasContrato.IsReadOnly = False
                schema.Columns.Add(colvarDiasContrato)

            ' This is the sixth column, at index 5. It is a nullable Double read by
            ' ValorRetroactivoR.
            Dim colvarValorRetroactivoR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorRetroactivoR.ColumnName = "ValorRetroactivoR"
            colvarValorRetroactivoR.DataType = DbType.Double
            colvarValorRetroactivoR.MaxLength = 0
            colvarValorRetroactivoR.AutoIncrement = False
            colvarValorRetroactivoR.IsNullable = True
            colvarValorRetroactivoR.IsPrimaryKey = False
            colvarValorRetroactivoR.IsForeignKey = False
            colvarValorRetroactivoR.IsReadOnly = False
            schema.Columns.Add(colvarValorRetroactivoR)

            ' This is the seventh column, at index 6. It is a nullable DateTime, so its property
            ' substitutes 1 January 1900 for null rather than 0.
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

            ' This is the eighth column, at index 7. It is AnsiString with MaxLength 255, so
            ' values are sent as non-Unicode text of up to 255 characters. Its property does no
            ' null substitution.
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            ' This is the ninth column, at index 8. It is a nullable DateTime with the same 1
            ' January 1900 fallback as CreatedOn.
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

            ' This is the tenth column, at index 9. It is AnsiString with a limit of 255, matching
            ' CreatedBy.
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            ' This is the eleventh column, at index 10. It is a nullable Double read by
            ' RemuneracaoDoMes.
            Dim colvarRemuneracaoDoMes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRemuneracaoDoMes.ColumnName = "RemuneracaoDoMes"
            colvarRemuneracaoDoMes.DataType = DbType.Double
            colvarRemuneracaoDoMes.MaxLength = 0
            colvarRemuneracaoDoMes.AutoIncrement = False
            colvarRemuneracaoDoMes.IsNullable = True
            colvarRemuneracaoDoMes.IsPrimaryKey = False
            colvarRemuneracaoDoMes.IsForeignKey = False
            colvarRemuneracaoDoMes.IsReadOnly = False
            schema.Columns.Add(colvarRemuneracaoDoMes)

            ' This is the twelfth column, at index 11. It is a nullable Double read by
            ' ValorTotalDiasFerias.
            Dim colvarValorTotalDiasFerias As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorTotalDiasFerias.ColumnName = "ValorTotalDiasFerias"
            colvarValorTotalDiasFerias.DataType = DbType.Double
            colvarValorTotalDiasFerias.MaxLength = 0
            colvarValorTotalDiasFerias.AutoIncrement = False
            colvarValorTotalDiasFerias.IsNullable = True
            colvarValorTotalDiasFerias.IsPrimaryKey = False
            colvarValorTotalDiasFerias.IsForeignKey = False
            colvarValorTotalDiasFerias.IsReadOnly = False
            schema.Columns.Add(colvarValorTotalDiasFerias)

            ' This is the thirteenth column, at index 12. It is a nullable Double read by
            ' ValorTotalFerias.
            Dim colvarValorTotalFerias As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorTotalFerias.ColumnName = "ValorTotalFerias"
            colvarValorTotalFerias.DataType = DbType.Double
            colvarValorTotalFerias.MaxLength = 0
            colvarValorTotalFerias.AutoIncrement = False
            colvarValorTotalFerias.IsNullable = True
            colvarValorTotalFerias.IsPrimaryKey = False
            colvarValorTotalFerias.IsForeignKey = False
            colvarValorTotalFerias.IsReadOnly = False
            schema.Columns.Add(colvarValorTotalFerias)

            ' This is the fourteenth column, at index 13. It is a nullable Int32, so
            ' NumMesesContrato is an Integer property.
            Dim colvarNumMesesContrato As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNumMesesContrato.ColumnName = "NumMesesContrato"
            colvarNumMesesContrato.DataType = DbType.Int32
            colvarNumMesesContrato.MaxLength = 0
            colvarNumMesesContrato.AutoIncrement = False
            colvarNumMesesContrato.IsNullable = True
            colvarNumMesesContrato.IsPrimaryKey = False
            colvarNumMesesContrato.IsForeignKey = False
            colvarNumMesesContrato.IsReadOnly = False
            schema.Columns.Add(colvarNumMesesContrato)

            ' This is the fifteenth column, at index 14. It is a nullable Int32 read by
            ' NumDiasContrato.
            Dim colvarNumDiasContrato As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNumDiasContrato.ColumnName = "NumDiasContrato"
            colvarNumDiasContrato.DataType = DbType.Int32
            colvarNumDiasContrato.MaxLength = 0
            colvarNumDiasContrato.AutoIncrement = False
            colvarNumDiasContrato.IsNullable = True
            colvarNumDiasContrato.IsPrimaryKey = False
            colvarNumDiasContrato.IsForeignKey = False
            colvarNumDiasContrato.IsReadOnly = False
            schema.Columns.Add(colvarNumDiasContrato)

            ' This is the sixteenth column, at index 15. It is a nullable Double read by
            ' ValorDiasFormula.
            Dim colvarValorDiasFormula As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorDiasFormula.ColumnName = "ValorDiasFormula"
            colvarValorDiasFormula.DataType = DbType.Double
            colvarValorDiasFormula.MaxLength = 0
            colvarValorDiasFormula.AutoIncrement = False
            colvarValorDiasFormula.IsNullable = True
            colvarValorDiasFormula.IsPrimaryKey = False
            colvarValorDiasFormula.IsForeignKey = False
            colvarValorDiasFormula.IsReadOnly = False
            schema.Columns.Add(colvarValorDiasFormula)

            ' This is the seventeenth column, at index 16. It is a nullable Double read by
            ' ValorTotalDiasContrato.
            Dim colvarValorTotalDiasContrato As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorTotalDiasContrato.ColumnName = "ValorTotalDiasContrato"
            colvarValorTotalDiasContrato.DataType = DbType.Double
            colvarValorTotalDiasContrato.MaxLength = 0
            colvarValorTotalDiasContrato.AutoIncrement = False
            colvarValorTotalDiasContrato.IsNullable = True
            colvarValorTotalDiasContrato.IsPrimaryKey = False
            colvarValorTotalDiasContrato.IsForeignKey = False
            colvarValorTotalDiasContrato.IsReadOnly = False
            schema.Columns.Add(colvarValorTotalDiasContrato)

            ' This is the eighteenth column, at index 17. It is a nullable Double read by
            ' ValorTotalContrato.
            Dim colvarValorTotalContrato As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorTotalContrato.ColumnName = "ValorTotalContrato"
            colvarValorTotalContrato.DataType = DbType.Double
            colvarValorTotalContrato.MaxLength = 0
            colvarValorTotalContrato.AutoIncrement = False
            colvarValorTotalContrato.IsNullable = True
            colvarValorTotalContrato.IsPrimaryKey = False
            colvarValorTotalContrato.IsForeignKey = False
            colvarValorTotalContrato.IsReadOnly = False
            schema.Columns.Add(colvarValorTotalContrato)

            ' This is the nineteenth column, at index 18. It is a nullable Double read by
            ' ValorRetroativoFerias.
            Dim colvarValorRetroativoFerias As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorRetroativoFerias.ColumnName = "ValorRetroativoFerias"
            colvarValorRetroativoFerias.DataType = DbType.Double
            colvarValorRetroativoFerias.MaxLength = 0
            colvarValorRetroativoFerias.AutoIncrement = False
            colvarValorRetroativoFerias.IsNullable = True
            colvarValorRetroativoFerias.IsPrimaryKey = False
            colvarValorRetroativoFerias.IsForeignKey = False
            colvarValorRetroativoFerias.IsReadOnly = False
            schema.Columns.Add(colvarValorRetroativoFerias)

            ' This is the twentieth column, at index 19. It is a nullable Double read by
            ' ValorRetroativoFeriasR.
            Dim colvarValorRetroativoFeriasR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorRetroativoFeriasR.ColumnName = "ValorRetroativoFeriasR"
            colvarValorRetroativoFeriasR.DataType = DbType.Double
            colvarValorRetroativoFeriasR.MaxLength = 0
            colvarValorRetroativoFeriasR.AutoIncrement = False
            colvarValorRetroativoFeriasR.IsNullable = True
            colvarValorRetroativoFeriasR.IsPrimaryKey = False
            colvarValorRetroativoFeriasR.IsForeignKey = False
            colvarValorRetroativoFeriasR.IsReadOnly = False
            schema.Columns.Add(colvarValorRetroativoFeriasR)

            ' This is the twenty-first column, at index 20. It is a nullable Int32 read by
            ' RescisaoAnos.
            Dim colvarRescisaoAnos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRescisaoAnos.ColumnName = "RescisaoAnos"
            colvarRescisaoAnos.DataType = DbType.Int32
            colvarRescisaoAnos.MaxLength = 0
            colvarRescisaoAnos.AutoIncrement = False
            colvarRescisaoAnos.IsNullable = True
            colvarRescisaoAnos.IsPrimaryKey = False
            colvarRescisaoAnos.IsForeignKey = False
            colvarRescisaoAnos.IsReadOnly = False
            schema.Columns.Add(colvarRescisaoAnos)

            ' This is the twenty-second column, at index 21. It is a nullable Double read by
            ' RescisaoValorAno.
            Dim colvarRescisaoValorAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRescisaoValorAno.ColumnName = "RescisaoValorAno"
            colvarRescisaoValorAno.DataType = DbType.Double
            colvarRescisaoValorAno.MaxLength = 0
            colvarRescisaoValorAno.AutoIncrement = False
            colvarRescisaoValorAno.IsNullable = True
            colvarRescisaoValorAno.IsPrimaryKey = False
            colvarRescisaoValorAno.IsForeignKey = False
            colvarRescisaoValorAno.IsReadOnly = False
            schema.Columns.Add(colvarRescisaoValorAno)

            ' This is the twenty-third column, at index 22. It is a nullable Double read by
            ' RescisaoRemunMedia.
            Dim colvarRescisaoRemunMedia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRescisaoRemunMedia.ColumnName = "RescisaoRemunMedia"
            colvarRescisaoRemunMedia.DataType = DbType.Double
            colvarRescisaoRemunMedia.MaxLength = 0
            colvarRescisaoRemunMedia.AutoIncrement = False
            colvarRescisaoRemunMedia.IsNullable = True
            colvarRescisaoRemunMedia.IsPrimaryKey = False
            colvarRescisaoRemunMedia.IsForeignKey = False
            colvarRescisaoRemunMedia.IsReadOnly = False
            schema.Columns.Add(colvarRescisaoRemunMedia)

            ' This is the twenty-fourth column, at index 23. It is a nullable Double read by
            ' RescisaoTotal.
            Dim colvarRescisaoTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRescisaoTotal.ColumnName = "RescisaoTotal"
            colvarRescisaoTotal.DataType = DbType.Double
            colvarRescisaoTotal.MaxLength = 0
            colvarRescisaoTotal.AutoIncrement = False
            colvarRescisaoTotal.IsNullable = True
            colvarRescisaoTotal.IsPrimaryKey = False
            colvarRescisaoTotal.IsForeignKey = False
            colvarRescisaoTotal.IsReadOnly = False
            schema.Columns.Add(colvarRescisaoTotal)

            ' This is the twenty-fifth column, at index 24. It is a nullable Int32 read by
            ' RescisaoTributavelAnos.
            Dim colvarRescisaoTributavelAnos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRescisaoTributavelAnos.ColumnName = "RescisaoTributavelAnos"
            colvarRescisaoTributavelAnos.DataType = DbType.Int32
            colvarRescisaoTributavelAnos.MaxLength = 0
            colvarRescisaoTributavelAnos.AutoIncrement = False
            colvarRescisaoTributavelAnos.IsNullable = True
            colvarRescisaoTributavelAnos.IsPrimaryKey = False
            colvarRescisaoTributavelAnos.IsForeignKey = False
            colvarRescisaoTributavelAnos.IsReadOnly = False
            schema.Columns.Add(colvarRescisaoTributavelAnos)

            ' This is the twenty-sixth column, at index 25. It is a nullable Double read by
            ' RescisaoTributavelValorAno.
            Dim colvarRescisaoTributavelValorAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRescisaoTributavelValorAno.ColumnName = "RescisaoTributavelValorAno"
            colvarRescisaoTributavelValorAno.DataType = DbType.Double
            colvarRescisaoTributavelValorAno.MaxLength = 0
            colvarRescisaoTributavelValorAno.AutoIncrement = False
            colvarRescisaoTributavelValorAno.IsNullable = True
            colvarRescisaoTributavelValorAno.IsPrimaryKey = False
            colvarRescisaoTributavelValorAno.IsForeignKey = False
            colvarRescisaoTributavelValorAno.IsReadOnly = False
            schema.Columns.Add(colvarRescisaoTributavelValorAno)

            ' This is the twenty-seventh column, at index 26. It is a nullable Double read by
            ' RescisaoTributavelRemunMedia.
            Dim colvarRescisaoTributavelRemunMedia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRescisaoTributavelRemunMedia.ColumnName = "RescisaoTributavelRemunMedia"
            colvarRescisaoTributavelRemunMedia.DataType = DbType.Double
            colvarRescisaoTributavelRemunMedia.MaxLength = 0
            colvarRescisaoTributavelRemunMedia.AutoIncrement = False
            colvarRescisaoTributavelRemunMedia.IsNullable = True
            colvarRescisaoTributavelRemunMedia.IsPrimaryKey = False
            colvarRescisaoTributavelRemunMedia.IsForeignKey = False
            colvarRescisaoTributavelRemunMedia.IsReadOnly = False
            schema.Columns.Add(colvarRescisaoTributavelRemunMedia)

            ' This is the twenty-eighth column, at index 27. It is a nullable Double read by
            ' RescisaoTributavelTotal.
            Dim colvarRescisaoTributavelTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRescisaoTributavelTotal.ColumnName = "RescisaoTributavelTotal"
            colvarRescisaoTributavelTotal.DataType = DbType.Double
            colvarRescisaoTributavelTotal.MaxLength = 0
            colvarRescisaoTributavelTotal.AutoIncrement = False
            colvarRescisaoTributavelTotal.IsNullable = True
            colvarRescisaoTributavelTotal.IsPrimaryKey = False
            colvarRescisaoTributavelTotal.IsForeignKey = False
            colvarRescisaoTributavelTotal.IsReadOnly = False
            schema.Columns.Add(colvarRescisaoTributavelTotal)

            ' This is the twenty-ninth column, at index 28. It is a nullable Double read by
            ' ValorCessacaoFerias.
            Dim colvarValorCessacaoFerias As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorCessacaoFerias.ColumnName = "ValorCessacaoFerias"
            colvarValorCessacaoFerias.DataType = DbType.Double
            colvarValorCessacaoFerias.MaxLength = 0
            colvarValorCessacaoFerias.AutoIncrement = False
            colvarValorCessacaoFerias.IsNullable = True
            colvarValorCessacaoFerias.IsPrimaryKey = False
            colvarValorCessacaoFerias.IsForeignKey = False
            colvarValorCessacaoFerias.IsReadOnly = False
            schema.Columns.Add(colvarValorCessacaoFerias)

                ' This is the thirtieth and last column, at index 29. It is declared Double,
                ' unlike the Int32 count columns, so its property and the Insert and Update
                ' parameters for it are Double.
                Dim colvarNumDiasPorUmAnoTrabalho As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNumDiasPorUmAnoTrabalho.ColumnName = "NumDiasPorUmAnoTrabalho"
                colvarNumDiasPorUmAnoTrabalho.DataType = DbType.Double
                colvarNumDiasPorUmAnoTrabalho.MaxLength = 0
                colvarNumDiasPorUmAnoTrabalho.AutoIncrement = False
                colvarNumDiasPorUmAnoTrabalho.IsNullable = True
                colvarNumDiasPorUmAnoTrabalho.IsPrimaryKey = False
                colvarNumDiasPorUmAnoTrabalho.IsForeignKey = False
                colvarNumDiasPorUmAnoTrabalho.IsReadOnly = False
                schema.Columns.Add(colvarNumDiasPorUmAnoTrabalho)

                ' Storing the schema makes the Schema property stop rebuilding. Registering it
                ' with the provider under the table name then lets queries built later resolve
                ' this table through that provider.
                BaseSchema = schema
                ' add this schema to the provider
                '' so we can query it later
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("VencimentosCessacaoFuncoes", schema)
    #End Region
            End If
        End Sub

        #End Region


    #Region "Query Accessor"
        ''' <summary>
        ''' Returns a SubSonic Query bound to this table. Going through the Schema property means
        ''' calling this before any instance exists still builds the schema first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

    #End Region

        #Region " Props "

        ''' <summary>
        ''' The primary key is read as a plain Integer with no null fallback, because the schema
        ''' declares this the only non-nullable column. The XmlAttribute serializes it as an
        ''' attribute with this name.
        ''' </summary>
        <XmlAttribute("Pk_VencimentoCessacaoFuncao")> _
    Public Property Pk_VencimentoCessacaoFuncao As Integer
            Get
        Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoCessacaoFuncao)
            End Get
            Set(value As Integer)
                ' Writing the key directly is how Update tells Save which existing row to change.
                SetColumnValue(Columns.Pk_VencimentoCessacaoFuncao, value)
            End Set
        End Property


        ''' <summary>
        ''' The getter reads the column as Nullable(Of Integer) and collapses null into 0. A row
        ''' with no value and a row holding 0 therefore read the same here, and only
        ''' Fk_VencimentoHasValue tells them apart.
        ''' </summary>
        <XmlAttribute("Fk_Vencimento")> _
    Public Property Fk_Vencimento As Integer
            Get
        Dim fkval as nullable(Of Integer)
        fkval = GetColumnValue(Of nullable(Of Integer))(Columns.Fk_Vencimento)
            ' For example, a database null returns 0, and a stored 57 returns 57.
            Return If(fkval.HasValue,fkval.Value,  0)
            End Get
            Set(value As Integer)
                ' The setter always writes a concrete integer, so assigning 0 stores 0 rather than
                ' null. Clearing the column needs Fk_VencimentoHasValue set to False.
                SetColumnValue(Columns.Fk_Vencimento, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the null flag out of XML. A null column is serialized as the 0 from the
        ''' getter, and deserializing writes 0 back through the setter, so the null is not
        ''' preserved.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_VencimentoHasValue As Boolean

            Get
        Dim fkval as nullable(Of Integer)
        fkval = GetColumnValue(Of nullable(Of Integer))(Columns.Fk_Vencimento)
                ' Comparing with True adds nothing: the result is just whether the column
                ' currently holds a value.
                Return True = If(fkval.HasValue,true,   false)
            End Get
            Set(value As Boolean)

                ' The current value is read first so that setting True can leave an existing value
                ' alone.
                Dim fkval as nullable(Of Integer) : fkval = GetColumnValue(Of nullable(of Integer))(Columns.Fk_Vencimento)
                If Not Value then
                    ' False always clears the column to a database null, whatever it held.
                    SetColumnValue(Columns.Fk_Vencimento, Nothing)

                ElseIf value and Not fkval.HasValue Then
                    ' True only writes 0 when the column is null. For example, null with True
                    ' becomes 0, while 57 with True stays 57.
                    SetColumnValue(Columns.Fk_Vencimento, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads as 0, so callers doing arithmetic get 0 days for a missing value. Check
        ''' DiasFeriasHasValue when the difference between 0 and null matters.
        ''' </summary>
        <XmlAttribute("DiasFerias")> _
        Public Property DiasFerias As Integer
            Get
                Dim fkval As Nullable(Of Integer)
                fkval = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasFerias)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Integer)
                ' Any Integer written here is stored as that value, so null can only come back
                ' through DiasFeriasHasValue = False.
                SetColumnValue(Columns.DiasFerias, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DiasFeriasHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Integer)
                fkval = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasFerias)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' The same null-flag pattern as Fk_VencimentoHasValue. False stores null, and True
                ' fills 0 only when the column is empty, so an existing count such as 22 survives.
                Dim fkval As Nullable(Of Integer) : fkval = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasFerias)
                If Not Value Then
                    SetColumnValue(Columns.DiasFerias, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.DiasFerias, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The Double getter falls back to 0 for null. In sums such as adding ValorRetroactivo to
        ''' ValorRetroactivoR, a null therefore contributes nothing instead of raising an error.
        ''' </summary>
        <XmlAttribute("ValorRetroactivo")> _
        Public Property ValorRetroactivo As Double
            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorRetroactivo)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorRetroactivo, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorRetroactivoHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorRetroactivo)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' With False the column becomes null. With True and a current null it becomes 0.0,
                ' and with True and an existing 150.5 it stays 150.5.
                Dim fkval As Nullable(Of Double) : fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorRetroactivo)
                If Not Value Then
                    SetColumnValue(Columns.ValorRetroactivo, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.ValorRetroactivo, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads the integer column with 0 for null. Like the other Integer getters, it cannot show
        ''' the difference between 0 and an empty column.
        ''' </summary>
        <XmlAttribute("DiasContrato")> _
        Public Property DiasContrato As Integer
            Get
                Dim fkval As Nullable(Of Integer)
                fkval = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasContrato)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.DiasContrato, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DiasContratoHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Integer)
                fkval = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasContrato)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' False clears to null. True on an empty column stores 0, and True on a populated
                ' one changes nothing.
                Dim fkval As Nullable(Of Integer) : fkval = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasContrato)
                If Not Value Then
                    SetColumnValue(Columns.DiasContrato, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.DiasContrato, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same Double fallback as ValorRetroactivo: null becomes 0.
        ''' </summary>
        <XmlAttribute("ValorRetroactivoR")> _
        Public Property ValorRetroactivoR As Double
            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorRetroactivoR)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorRetroactivoR, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorRetroactivoRHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorRetroactivoR)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' The null-flag setter for this Double column. Only the False case and the
                ' True-on-null case write anything.
                Dim fkval As Nullable(Of Double) : fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorRetroactivoR)
                If Not Value Then
                    SetColumnValue(Columns.ValorRetroactivoR, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.ValorRetroactivoR, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Dates have no natural zero, so a null column reads as 1 January 1900. Callers comparing
        ''' dates should check CreatedOnHasValue rather than test for that sentinel.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As DateTime
            Get
                Dim fkval As Nullable(Of DateTime)
                fkval = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                ' For example, a null column returns 1900-01-01 00:00, and a stored date is
                ' returned unchanged.
                Return If(fkval.HasValue, fkval.Value, New DateTime(1900, 1, 1))
            End Get
            Set(value As DateTime)
                ' Whatever DateTime is assigned is stored, including the 1900 sentinel itself,
                ' which then reads back the same as a null would.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean

            Get
                Dim fkval As Nullable(Of DateTime)
                fkval = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' The null flag for a date column works the same way as for the numeric ones,
                ' except for the value it fills in.
                Dim fkval As Nullable(Of DateTime) : fkval = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not Value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    ' When the flag is set True on a null date, the same 1 January 1900 sentinel
                    ' the getter uses is stored rather than 0, so getter and setter stay
                    ' consistent.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' A string column with no fallback and no HasValue companion. The value is passed through
        ''' as stored, and the schema limits it to 255 characters.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Same 1 January 1900 fallback as CreatedOn, so an unset date reads as that sentinel.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As DateTime
            Get
                Dim fkval As Nullable(Of DateTime)
                fkval = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                Return If(fkval.HasValue, fkval.Value, New DateTime(1900, 1, 1))
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean

            Get
                Dim fkval As Nullable(Of DateTime)
                fkval = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' False clears the date. True on a null stores 1 January 1900, and True on an
                ' existing date keeps it.
                Dim fkval As Nullable(Of DateTime) : fkval = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not Value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' A pass-through string like CreatedBy, with the same 255-character schema limit.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Reads the Double column with 0 for null.
        ''' </summary>
        <XmlAttribute("RemuneracaoDoMes")> _
        Public Property RemuneracaoDoMes As Double
            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RemuneracaoDoMes)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.RemuneracaoDoMes, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property RemuneracaoDoMesHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RemuneracaoDoMes)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' Null-flag setter for this column. False clears it, and True initialises it to 0
                ' only when it was empty.
                Dim fkval As Nullable(Of Double) : fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RemuneracaoDoMes)
                If Not Value Then
                    SetColumnValue(Columns.RemuneracaoDoMes, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.RemuneracaoDoMes, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double getter with 0 for null. Note that 0 is also a legitimate stored value.
        ''' </summary>
        <XmlAttribute("ValorTotalDiasFerias")> _
        Public Property ValorTotalDiasFerias As Double
            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalDiasFerias)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorTotalDiasFerias, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorTotalDiasFeriasHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalDiasFerias)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' False stores null, and True stores 0 only over a null, so setting the flag twice
                ' in a row has no further effect.
                Dim fkval As Nullable(Of Double) : fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalDiasFerias)
                If Not Value Then
                    SetColumnValue(Columns.ValorTotalDiasFerias, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.ValorTotalDiasFerias, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads the Double column with 0 for null.
        ''' </summary>
        <XmlAttribute("ValorTotalFerias")> _
        Public Property ValorTotalFerias As Double
            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalFerias)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorTotalFerias, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorTotalFeriasHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalFerias)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' The same flag pattern: only False, or True on an empty column, writes to the
                ' row.
                Dim fkval As Nullable(Of Double) : fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalFerias)
                If Not Value Then
                    SetColumnValue(Columns.ValorTotalFerias, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.ValorTotalFerias, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer getter with 0 for null. For example, a null NumMesesContrato reads as 0 months.
        ''' </summary>
        <XmlAttribute("NumMesesContrato")> _
        Public Property NumMesesContrato As Integer
            Get
                Dim fkval As Nullable(Of Integer)
                fkval = GetColumnValue(Of Nullable(Of Integer))(Columns.NumMesesContrato)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.NumMesesContrato, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NumMesesContratoHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Integer)
                fkval = GetColumnValue(Of Nullable(Of Integer))(Columns.NumMesesContrato)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' False clears to null. True on null stores 0, and True on an existing 6 keeps 6.
                Dim fkval As Nullable(Of Integer) : fkval = GetColumnValue(Of Nullable(Of Integer))(Columns.NumMesesContrato)
                If Not Value Then
                    SetColumnValue(Columns.NumMesesContrato, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.NumMesesContrato, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer getter with 0 for null, paired with NumDiasContratoHasValue.
        ''' </summary>
        <XmlAttribute("NumDiasContrato")> _
        Public Property NumDiasContrato As Integer
            Get
                Dim fkval As Nullable(Of Integer)
                fkval = GetColumnValue(Of Nullable(Of Integer))(Columns.NumDiasContrato)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.NumDiasContrato, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NumDiasContratoHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Integer)
                fkval = GetColumnValue(Of Nullable(Of Integer))(Columns.NumDiasContrato)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' Null-flag setter: False stores null, and True fills 0 only if the column is
                ' currently null.
                Dim fkval As Nullable(Of Integer) : fkval = GetColumnValue(Of Nullable(Of Integer))(Columns.NumDiasContrato)
                If Not Value Then
                    SetColumnValue(Columns.NumDiasContrato, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.NumDiasContrato, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double getter with 0 for null.
        ''' </summary>
        <XmlAttribute("ValorDiasFormula")> _
        Public Property ValorDiasFormula As Double
            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDiasFormula)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorDiasFormula, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorDiasFormulaHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDiasFormula)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' Clears or initialises the column as described for the other HasValue setters,
                ' and never overwrites a present value.
                Dim fkval As Nullable(Of Double) : fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDiasFormula)
                If Not Value Then
                    SetColumnValue(Columns.ValorDiasFormula, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.ValorDiasFormula, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double getter with 0 for null.
        ''' </summary>
        <XmlAttribute("ValorTotalDiasContrato")> _
        Public Property ValorTotalDiasContrato As Double
            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalDiasContrato)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorTotalDiasContrato, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorTotalDiasContratoHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalDiasContrato)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' False stores null. True stores 0 only over a null.
                Dim fkval As Nullable(Of Double) : fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalDiasContrato)
                If Not Value Then
                    SetColumnValue(Columns.ValorTotalDiasContrato, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.ValorTotalDiasContrato, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double getter with 0 for null.
        ''' </summary>
        <XmlAttribute("ValorTotalContrato")> _
        Public Property ValorTotalContrato As Double
            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalContrato)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorTotalContrato, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorTotalContratoHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalContrato)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' The same pattern: an existing value survives setting the flag True.
                Dim fkval As Nullable(Of Double) : fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalContrato)
                If Not Value Then
                    SetColumnValue(Columns.ValorTotalContrato, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.ValorTotalContrato, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double getter with 0 for null.
        ''' </summary>
        <XmlAttribute("ValorRetroativoFerias")> _
        Public Property ValorRetroativoFerias As Double
            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorRetroativoFerias)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorRetroativoFerias, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorRetroativoFeriasHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorRetroativoFerias)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' False clears the column. True on null writes 0.
                Dim fkval As Nullable(Of Double) : fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorRetroativoFerias)
                If Not Value Then
                    SetColumnValue(Columns.ValorRetroativoFerias, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.ValorRetroativoFerias, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double getter with 0 for null.
        ''' </summary>
        <XmlAttribute("ValorRetroativoFeriasR")> _
        Public Property ValorRetroativoFeriasR As Double
            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorRetroativoFeriasR)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorRetroativoFeriasR, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorRetroativoFeriasRHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorRetroativoFeriasR)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' Null-flag setter; only the False case and the True-on-empty case change the row.
                Dim fkval As Nullable(Of Double) : fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorRetroativoFeriasR)
                If Not Value Then
                    SetColumnValue(Columns.ValorRetroativoFeriasR, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.ValorRetroativoFeriasR, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer getter with 0 for null.
        ''' </summary>
        <XmlAttribute("RescisaoAnos")> _
        Public Property RescisaoAnos As Integer
            Get
                Dim fkval As Nullable(Of Integer)
                fkval = GetColumnValue(Of Nullable(Of Integer))(Columns.RescisaoAnos)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.RescisaoAnos, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property RescisaoAnosHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Integer)
                fkval = GetColumnValue(Of Nullable(Of Integer))(Columns.RescisaoAnos)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' False stores null. True stores 0 only when the column is empty, so an existing 3
                ' stays 3.
                Dim fkval As Nullable(Of Integer) : fkval = GetColumnValue(Of Nullable(Of Integer))(Columns.RescisaoAnos)
                If Not Value Then
                    SetColumnValue(Columns.RescisaoAnos, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.RescisaoAnos, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double getter with 0 for null.
        ''' </summary>
        <XmlAttribute("RescisaoValorAno")> _
        Public Property RescisaoValorAno As Double
            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RescisaoValorAno)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.RescisaoValorAno, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property RescisaoValorAnoHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RescisaoValorAno)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' Same clear-or-initialise behaviour as the other HasValue setters.
                Dim fkval As Nullable(Of Double) : fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RescisaoValorAno)
                If Not Value Then
                    SetColumnValue(Columns.RescisaoValorAno, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.RescisaoValorAno, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double getter with 0 for null.
        ''' </summary>
        <XmlAttribute("RescisaoRemunMedia")> _
        Public Property RescisaoRemunMedia As Double
            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RescisaoRemunMedia)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.RescisaoRemunMedia, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property RescisaoRemunMediaHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RescisaoRemunMedia)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' False clears to null. True on null writes 0.0.
                Dim fkval As Nullable(Of Double) : fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RescisaoRemunMedia)
                If Not Value Then
                    SetColumnValue(Columns.RescisaoRemunMedia, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.RescisaoRemunMedia, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double getter with 0 for null.
        ''' </summary>
        <XmlAttribute("RescisaoTotal")> _
        Public Property RescisaoTotal As Double
            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RescisaoTotal)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.RescisaoTotal, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property RescisaoTotalHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RescisaoTotal)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' An existing total is kept when the flag is set True, and replaced by null when
                ' it is set False.
                Dim fkval As Nullable(Of Double) : fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RescisaoTotal)
                If Not Value Then
                    SetColumnValue(Columns.RescisaoTotal, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.RescisaoTotal, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer getter with 0 for null.
        ''' </summary>
        <XmlAttribute("RescisaoTributavelAnos")> _
        Public Property RescisaoTributavelAnos As Integer
            Get
                Dim fkval As Nullable(Of Integer)
                fkval = GetColumnValue(Of Nullable(Of Integer))(Columns.RescisaoTributavelAnos)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.RescisaoTributavelAnos, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property RescisaoTributavelAnosHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Integer)
                fkval = GetColumnValue(Of Nullable(Of Integer))(Columns.RescisaoTributavelAnos)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' False clears the column. True writes 0 only over a null.
                Dim fkval As Nullable(Of Integer) : fkval = GetColumnValue(Of Nullable(Of Integer))(Columns.RescisaoTributavelAnos)
                If Not Value Then
                    SetColumnValue(Columns.RescisaoTributavelAnos, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.RescisaoTributavelAnos, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double getter with 0 for null.
        ''' </summary>
        <XmlAttribute("RescisaoTributavelValorAno")> _
        Public Property RescisaoTributavelValorAno As Double
            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RescisaoTributavelValorAno)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.RescisaoTributavelValorAno, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property RescisaoTributavelValorAnoHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RescisaoTributavelValorAno)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' Null-flag setter following the shared pattern.
                Dim fkval As Nullable(Of Double) : fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RescisaoTributavelValorAno)
                If Not Value Then
                    SetColumnValue(Columns.RescisaoTributavelValorAno, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.RescisaoTributavelValorAno, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double getter with 0 for null.
        ''' </summary>
        <XmlAttribute("RescisaoTributavelRemunMedia")> _
        Public Property RescisaoTributavelRemunMedia As Double
            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RescisaoTributavelRemunMedia)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.RescisaoTributavelRemunMedia, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property RescisaoTributavelRemunMediaHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RescisaoTributavelRemunMedia)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' False stores null. True on an empty column stores 0.
                Dim fkval As Nullable(Of Double) : fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RescisaoTributavelRemunMedia)
                If Not Value Then
                    SetColumnValue(Columns.RescisaoTributavelRemunMedia, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.RescisaoTributavelRemunMedia, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double getter with 0 for null.
        ''' </summary>
        <XmlAttribute("RescisaoTributavelTotal")> _
        Public Property RescisaoTributavelTotal As Double
            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RescisaoTributavelTotal)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.RescisaoTributavelTotal, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property RescisaoTributavelTotalHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RescisaoTributavelTotal)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' The same flag behaviour: a present value is never overwritten by setting True.
                Dim fkval As Nullable(Of Double) : fkval = GetColumnValue(Of Nullable(Of Double))(Columns.RescisaoTributavelTotal)
                If Not Value Then
                    SetColumnValue(Columns.RescisaoTributavelTotal, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.RescisaoTributavelTotal, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double getter with 0 for null.
        ''' </summary>
        <XmlAttribute("ValorCessacaoFerias")> _
        Public Property ValorCessacaoFerias As Double
            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorCessacaoFerias)
                Return If(fkval.HasValue, fkval.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorCessacaoFerias, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorCessacaoFeriasHasValue As Boolean

            Get
                Dim fkval As Nullable(Of Double)
                fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorCessacaoFerias)
                Return True = If(fkval.HasValue, True, False)
            End Get
            Set(value As Boolean)

                ' False clears the column. True initialises it to 0 only when it is null.
                Dim fkval As Nullable(Of Double) : fkval = GetColumnValue(Of Nullable(Of Double))(Columns.ValorCessacaoFerias)
                If Not Value Then
                    SetColumnValue(Columns.ValorCessacaoFerias, Nothing)

                ElseIf value And Not fkval.HasValue Then
                    SetColumnValue(Columns.ValorCessacaoFerias, 0)
                End If
            End Set
        End Property

            ''' <summary>
            ''' Double getter with 0 for null, for the last column at schema index 29.
            ''' </summary>
            <XmlAttribute("NumDiasPorUmAnoTrabalho")> _
            Public Property NumDiasPorUmAnoTrabalho As Double
                Get
                    Dim fkval As Nullable(Of Double)
                    fkval = GetColumnValue(Of Nullable(Of Double))(Columns.NumDiasPorUmAnoTrabalho)
                    Return If(fkval.HasValue, fkval.Value, 0)
                End Get
                Set(value As Double)
                    ' Stores the Double as given. Null is reachable only through
                    ' NumDiasPorUmAnoTrabalhoHasValue = False.
                    SetColumnValue(Columns.NumDiasPorUmAnoTrabalho, value)
                End Set
            End Property

            <XmlIgnore()> _
            Public Property NumDiasPorUmAnoTrabalhoHasValue As Boolean

                Get
                    Dim fkval As Nullable(Of Double)
                    fkval = GetColumnValue(Of Nullable(Of Double))(Columns.NumDiasPorUmAnoTrabalho)
                    Return True = If(fkval.HasValue, True, False)
                End Get
                Set(value As Boolean)

                    ' The last instance of the null-flag pattern. False clears the column, True on
                    ' null stores 0, and True on an existing value leaves it unchanged.
                    Dim fkval As Nullable(Of Double) : fkval = GetColumnValue(Of Nullable(Of Double))(Columns.NumDiasPorUmAnoTrabalho)
                    If Not Value Then
                        SetColumnValue(Columns.NumDiasPorUmAnoTrabalho, Nothing)

                    ElseIf value And Not fkval.HasValue Then
                        SetColumnValue(Columns.NumDiasPorUmAnoTrabalho, 0)
                    End If
                End Set
            End Property



        #End Region



        #Region "Methods"

        #Region " One Methods "

        '''<summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(varFk_Vencimento As Integer, varDiasFerias As Integer, varValorRetroactivo As Double, varDiasContrato As Integer,
                                    varValorRetroactivoR As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String,
                                    varRemuneracaoDoMes As Double, varValorTotalDiasFerias As Double, varValorTotalFerias As Double, varNumMesesContrato As Integer,
                                    varNumDiasContrato As Integer, varValorDiasFormula As Double, varValorTotalDiasContrato As Double, varValorTotalContrato As Double,
                                    varValorRetroativoFerias As Double, varValorRetroativoFeriasR As Double, varRescisaoAnos As Integer, varRescisaoValorAno As Double,
                                    varRescisaoRemunMedia As Double, varRescisaoTotal As Double, varRescisaoTributavelAnos As Integer, varRescisaoTributavelValorAno As Double,
                                    varRescisaoTributavelRemunMedia As Double, varRescisaoTributavelTotal As Double, varValorCessacaoFerias As Double, varNumDiasPorUmAnoTrabalho As Double)
            ' The default constructor gives a new, defaulted object that is marked new, so the
            ' Save below inserts a row. The primary key is left for the database to generate.
            Dim item As New VencimentosCessacaoFunco()

            ' Every non-key column is assigned through its value setter, so each one receives a
            ' concrete value. This method can never insert a null: passing 0, or 1 January 1900
            ' for dates, stores that value.
            item.Fk_Vencimento = varFk_Vencimento
            item.DiasFerias = varDiasFerias
            item.ValorRetroactivo = varValorRetroactivo
            item.DiasContrato = varDiasContrato
            item.ValorRetroactivoR = varValorRetroactivoR
            item.CreatedOn = varCreatedOn
            ' CreatedBy and ModifiedBy are assigned from the arguments like any other column,
            ' before Save is called with the identity name.
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.RemuneracaoDoMes = varRemuneracaoDoMes
            item.ValorTotalDiasFerias = varValorTotalDiasFerias
            item.ValorTotalFerias = varValorTotalFerias
            item.NumMesesContrato = varNumMesesContrato
            item.NumDiasContrato = varNumDiasContrato
            item.ValorDiasFormula = varValorDiasFormula
            item.ValorTotalDiasContrato = varValorTotalDiasContrato
            item.ValorTotalContrato = varValorTotalContrato
            item.ValorRetroativoFerias = varValorRetroativoFerias
            item.ValorRetroativoFeriasR = varValorRetroativoFeriasR
            item.RescisaoAnos = varRescisaoAnos
            item.RescisaoValorAno = varRescisaoValorAno
            item.RescisaoRemunMedia = varRescisaoRemunMedia
            item.RescisaoTotal = varRescisaoTotal
            item.RescisaoTributavelAnos = varRescisaoTributavelAnos
            item.RescisaoTributavelValorAno = varRescisaoTributavelValorAno
            item.RescisaoTributavelRemunMedia = varRescisaoTributavelRemunMedia
            item.RescisaoTributavelTotal = varRescisaoTributavelTotal
            item.ValorCessacaoFerias = varValorCessacaoFerias
            item.NumDiasPorUmAnoTrabalho = varNumDiasPorUmAnoTrabalho

            ' Inside a web request the save is attributed to the web user's identity name.
            If HttpContext.Current IsNot Nothing Then
                ' This path assumes the current request has a User whose Identity can be read.
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                ' Outside a web request, for example in a background thread, the name comes from
                ' the thread's current principal instead.
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


        '''<summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(varPk_VencimentoCessacaoFuncao As Integer, varFk_Vencimento As Integer, varDiasFerias As Integer, varValorRetroactivo As Double, varDiasContrato As Integer,
                                     varValorRetroactivoR As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String,
                                     varRemuneracaoDoMes As Double, varValorTotalDiasFerias As Double, varValorTotalFerias As Double, varNumMesesContrato As Integer,
                                     varNumDiasContrato As Integer, varValorDiasFormula As Double, varValorTotalDiasContrato As Double, varValorTotalContrato As Double,
                                     varValorRetroativoFerias As Double, varValorRetroativoFeriasR As Double, varRescisaoAnos As Integer, varRescisaoValorAno As Double,
                                     varRescisaoRemunMedia As Double, varRescisaoTotal As Double, varRescisaoTributavelAnos As Integer, varRescisaoTributavelValorAno As Double,
                                     varRescisaoTributavelRemunMedia As Double, varRescisaoTributavelTotal As Double, varValorCessacaoFerias As Double, varNumDiasPorUmAnoTrabalho As Double)
            ' The object is built from scratch rather than loaded, so the values saved are exactly
            ' the arguments below and not a merge with what is stored.
            Dim item As New VencimentosCessacaoFunco()

                ' The key chooses which row is written. A key that matches no row leaves no row
                ' changed by this call.
                item.Pk_VencimentoCessacaoFuncao = varPk_VencimentoCessacaoFuncao
                ' As in Insert, every column gets a concrete value, so an update through this
                ' method also replaces stored nulls with 0 or the supplied date.
                item.Fk_Vencimento = varFk_Vencimento
                item.DiasFerias = varDiasFerias
                item.ValorRetroactivo = varValorRetroactivo
                item.DiasContrato = varDiasContrato
                item.ValorRetroactivoR = varValorRetroactivoR
                item.CreatedOn = varCreatedOn
                item.CreatedBy = varCreatedBy
                item.ModifiedOn = varModifiedOn
                item.ModifiedBy = varModifiedBy
                item.RemuneracaoDoMes = varRemuneracaoDoMes
                item.ValorTotalDiasFerias = varValorTotalDiasFerias
                item.ValorTotalFerias = varValorTotalFerias
                item.NumMesesContrato = varNumMesesContrato
                item.NumDiasContrato = varNumDiasContrato
                item.ValorDiasFormula = varValorDiasFormula
                item.ValorTotalDiasContrato = varValorTotalDiasContrato
                item.ValorTotalContrato = varValorTotalContrato
                item.ValorRetroativoFerias = varValorRetroativoFerias
                item.ValorRetroativoFeriasR = varValorRetroativoFeriasR
                item.RescisaoAnos = varRescisaoAnos
                item.RescisaoValorAno = varRescisaoValorAno
                item.RescisaoRemunMedia = varRescisaoRemunMedia
                item.RescisaoTotal = varRescisaoTotal
                item.RescisaoTributavelAnos = varRescisaoTributavelAnos
                item.RescisaoTributavelValorAno = varRescisaoTributavelValorAno
                item.RescisaoTributavelRemunMedia = varRescisaoTributavelRemunMedia
                item.RescisaoTributavelTotal = varRescisaoTributavelTotal
                item.ValorCessacaoFerias = varValorCessacaoFerias
                item.NumDiasPorUmAnoTrabalho = varNumDiasPorUmAnoTrabalho
                ' This overrides the MarkNew done by the constructor, so Save writes changes to
                ' the keyed row instead of inserting a new one. Removing it would turn Update into
                ' an insert.
                item.IsNew = False

            ' The same identity choice as Insert: the web user's name inside a request, otherwise
            ' the thread principal's name.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        #End Region

        #End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Returns the column by position, not by name. It is correct only while the primary key
        ''' block stays first in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_VencimentoCessacaoFuncaoColumn() As TableSchema.TableColumn
            Get
                ' Going through the Schema property builds the schema on first use, so this works
                ' before any instance exists.
                Return Schema.Columns(0)
            End Get
        End Property

        ''' <summary>
        ''' Index 1 depends on FK_Vencimento being the second Add call in the schema build.
        ''' </summary>
        Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        ''' <summary>
        ''' Index 2 matches the DiasFerias block, the third column added.
        ''' </summary>
        Public Shared ReadOnly Property DiasFeriasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        ''' <summary>
        ''' Index 3 matches ValorRetroactivo, the fourth column added.
        ''' </summary>
        Public Shared ReadOnly Property ValorRetroactivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        ''' <summary>
        ''' Index 4 matches DiasContrato.
        ''' </summary>
        Public Shared ReadOnly Property DiasContratoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        ''' <summary>
        ''' Index 5 matches ValorRetroactivoR.
        ''' </summary>
        Public Shared ReadOnly Property ValorRetroactivoRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        ''' <summary>
        ''' Index 6 matches the CreatedOn date column.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        ''' <summary>
        ''' Index 7 matches the CreatedBy text column.
        ''' </summary>
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        ''' <summary>
        ''' Index 8 matches ModifiedOn.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        ''' <summary>
        ''' Index 9 matches ModifiedBy.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        ''' <summary>
        ''' Index 10 matches RemuneracaoDoMes, the eleventh column added.
        ''' </summary>
        Public Shared ReadOnly Property RemuneracaoDoMesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        ''' <summary>
        ''' Index 11 matches ValorTotalDiasFerias.
        ''' </summary>
        Public Shared ReadOnly Property ValorTotalDiasFeriasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        ''' <summary>
        ''' Index 12 matches ValorTotalFerias.
        ''' </summary>
        Public Shared ReadOnly Property ValorTotalFeriasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        ''' <summary>
        ''' Index 13 matches NumMesesContrato.
        ''' </summary>
        Public Shared ReadOnly Property NumMesesContratoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        ''' <summary>
        ''' Index 14 matches NumDiasContrato.
        ''' </summary>
        Public Shared ReadOnly Property NumDiasContratoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        ''' <summary>
        ''' Index 15 matches ValorDiasFormula.
        ''' </summary>
        Public Shared ReadOnly Property ValorDiasFormulaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        ''' <summary>
        ''' Index 16 matches ValorTotalDiasContrato.
        ''' </summary>
        Public Shared ReadOnly Property ValorTotalDiasContratoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        ''' <summary>
        ''' Index 17 matches ValorTotalContrato.
        ''' </summary>
        Public Shared ReadOnly Property ValorTotalContratoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        ''' <summary>
        ''' Index 18 matches ValorRetroativoFerias.
        ''' </summary>
        Public Shared ReadOnly Property ValorRetroativoFeriasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        ''' <summary>
        ''' Index 19 matches ValorRetroativoFeriasR.
        ''' </summary>
        Public Shared ReadOnly Property ValorRetroativoFeriasRColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property

        ''' <summary>
        ''' Index 20 matches RescisaoAnos.
        ''' </summary>
        Public Shared ReadOnly Property RescisaoAnosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property

        ''' <summary>
        ''' Index 21 matches RescisaoValorAno.
        ''' </summary>
        Public Shared ReadOnly Property RescisaoValorAnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property

        ''' <summary>
        ''' Index 22 matches RescisaoRemunMedia.
        ''' </summary>
        Public Shared ReadOnly Property RescisaoRemunMediaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(22)
            End Get
        End Property

        ''' <summary>
        ''' Index 23 matches RescisaoTotal.
        ''' </summary>
        Public Shared ReadOnly Property RescisaoTotalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(23)
            End Get
        End Property

        ''' <summary>
        ''' Index 24 matches RescisaoTributavelAnos.
        ''' </summary>
        Public Shared ReadOnly Property RescisaoTributavelAnosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(24)
            End Get
        End Property

        ''' <summary>
        ''' Index 25 matches RescisaoTributavelValorAno.
        ''' </summary>
        Public Shared ReadOnly Property RescisaoTributavelValorAnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(25)
            End Get
        End Property

        ''' <summary>
        ''' Index 26 matches RescisaoTributavelRemunMedia.
        ''' </summary>
        Public Shared ReadOnly Property RescisaoTributavelRemunMediaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(26)
            End Get
        End Property

        ''' <summary>
        ''' Index 27 matches RescisaoTributavelTotal.
        ''' </summary>
        Public Shared ReadOnly Property RescisaoTributavelTotalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(27)
            End Get
        End Property

        ''' <summary>
        ''' Index 28 matches ValorCessacaoFerias.
        ''' </summary>
        Public Shared ReadOnly Property ValorCessacaoFeriasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(28)
            End Get
        End Property

            ''' <summary>
            ''' Index 29 is the last position and matches NumDiasPorUmAnoTrabalho, the final Add
            ''' call. Adding a column after it would take index 30.
            ''' </summary>
            Public Shared ReadOnly Property NumDiasPorUmAnoTrabalhoColumn() As TableSchema.TableColumn
                Get
                    Return Schema.Columns(29)
                End Get
            End Property

#End Region

#Region " Columns Struct "
        ''' <summary>
        ''' Holds the exact column names as shared strings. Every property getter and setter passes
        ''' one of these to GetColumnValue or SetColumnValue, so each value must match a ColumnName
        ''' set in GetTableSchema.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' Visual Basic requires a Structure to declare at least one instance member, and
            ''' shared fields do not count toward that, so this field lets the structure compile.
            ''' </summary>
            Dim x as Integer
            ''' <summary>
            ''' The value uses the schema's upper-case PK_ spelling, even though the field name is
            ''' Pk_.
            ''' </summary>
            Public Shared Pk_VencimentoCessacaoFuncao As String = "PK_VencimentoCessacaoFuncao"
            ''' <summary>
            ''' The value uses the schema's upper-case FK_ spelling, matching the ColumnName set for
            ''' the second column.
            ''' </summary>
            Public Shared Fk_Vencimento As String = "FK_Vencimento"
            Public Shared DiasFerias As String = "DiasFerias"
            Public Shared ValorRetroactivo As String = "ValorRetroactivo"
            Public Shared DiasContrato As String = "DiasContrato"
            Public Shared ValorRetroactivoR As String = "ValorRetroactivoR"
            ''' <summary>
            ''' Shared by CreatedOn and CreatedOnHasValue, so both read and write the same date
            ''' column.
            ''' </summary>
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared RemuneracaoDoMes As String = "RemuneracaoDoMes"
            Public Shared ValorTotalDiasFerias As String = "ValorTotalDiasFerias"
            Public Shared ValorTotalFerias As String = "ValorTotalFerias"
            Public Shared NumMesesContrato As String = "NumMesesContrato"
            Public Shared NumDiasContrato As String = "NumDiasContrato"
            Public Shared ValorDiasFormula As String = "ValorDiasFormula"
            Public Shared ValorTotalDiasContrato As String = "ValorTotalDiasContrato"
            Public Shared ValorTotalContrato As String = "ValorTotalContrato"
            Public Shared ValorRetroativoFerias As String = "ValorRetroativoFerias"
            Public Shared ValorRetroativoFeriasR As String = "ValorRetroativoFeriasR"
            Public Shared RescisaoAnos As String = "RescisaoAnos"
            Public Shared RescisaoValorAno As String = "RescisaoValorAno"
            Public Shared RescisaoRemunMedia As String = "RescisaoRemunMedia"
            Public Shared RescisaoTotal As String = "RescisaoTotal"
            Public Shared RescisaoTributavelAnos As String = "RescisaoTributavelAnos"
            Public Shared RescisaoTributavelValorAno As String = "RescisaoTributavelValorAno"
            Public Shared RescisaoTributavelRemunMedia As String = "RescisaoTributavelRemunMedia"
            Public Shared RescisaoTributavelTotal As String = "RescisaoTributavelTotal"
            Public Shared ValorCessacaoFerias As String = "ValorCessacaoFerias"
            ''' <summary>
            ''' This is the name of the thirtieth column. It is used by both NumDiasPorUmAnoTrabalho
            ''' accessors and corresponds to Schema.Columns(29).
            ''' </summary>
            Public Shared NumDiasPorUmAnoTrabalho As String = "NumDiasPorUmAnoTrabalho"

        End Structure
        #End Region

    End Class

End Namespace
