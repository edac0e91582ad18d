Option Explicit On
Option Strict On

Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the VencimentosBaseRetroactivos table.
    ''' </summary>
    <Serializable()> _
    Public Class VencimentosBaseRetroactivo
        Inherits ActiveRecord(Of VencimentosBaseRetroactivo)

#Region " .ctors and Default Settings "

        ''' <summary>
        ''' The default constructor builds the schema, applies SetDefaults and marks the record new,
        ''' so the first Save inserts.
        ''' </summary>
        Public Sub New()

            ' Schema setup runs before anything touches a column, because SetDefaults and MarkNew
            ' both act on a record whose column list comes from GetTableSchema. After the first
            ' instance, this call does no more than pass the IsSchemaInitialized check inside
            ' GetTableSchema and return.
            SetSQLProps()
            ' Defaults go in before MarkNew, so the record that MarkNew flags as new already
            ' carries whatever SetDefaults put into its columns.
            InitSetDefaults()
            ' MarkNew comes last, and Insert depends on that: it builds its item with this
            ' constructor, assigns every value and then calls Save, expecting a new row rather
            ' than a write to an existing one.
            MarkNew()

        End Sub

        ''' <summary>
        ''' With False neither SetDefaults nor ForceDefaults runs, so the record starts with no
        ''' defaults applied. With True, ForceDefaults is used instead of SetDefaults.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)

            ' This is the same schema step as in the other constructors. The Boolean only decides
            ' what happens between schema setup and MarkNew.
            SetSQLProps()
            ' The flag is read once here and is not kept in any field, so nothing later in the
            ' record's life depends on which way it was passed.
            If useDatabaseDefaults Then
                ' ForceDefaults takes the place of the SetDefaults call that InitSetDefaults makes
                ' elsewhere. This constructor never runs both.
                ForceDefaults()
            End If
            ' MarkNew runs whichever branch was taken, so New(False) and New(True) both give a
            ' record whose first Save inserts, just as New() does.
            MarkNew()

        End Sub

        ''' <summary>
        ''' This wrapper gives the parameterless, key and parameter constructors the same default
        ''' step.
        ''' </summary>
        Private Sub InitSetDefaults()

            ' The Boolean constructor does not call this wrapper. A change to the default step
            ' here reaches New(), New(keyID) and New(columnName, columnValue), but not
            ' New(useDatabaseDefaults).
            SetDefaults()

        End Sub


        ''' <summary>
        ''' This constructor loads by primary key. Defaults are applied before the load, and unlike
        ''' the parameterless constructors it does not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)

            ' The schema comes first, as in every constructor, so the load below has the column
            ' list, key column included, to map the row onto.
            SetSQLProps()
            ' Defaults are applied before the load. Any column that the load then assigns ends up
            ' with the loaded value rather than the default, because the load writes last.
            InitSetDefaults()
            ' keyID is typed Object, so an Integer key such as 42 arrives boxed. The table has a
            ' single key column, PK_VencimentoBaseRetroactivo, because it is the only column
            ' declared with IsPrimaryKey True.
            LoadByKey(keyID)

        End Sub

        ''' <summary>
        ''' columnName must be a database column name, such as a field of Columns. The steps run in
        ''' the same order as in the key constructor, and MarkNew is not called.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)

            ' The order is schema, then defaults, then the load, so the values from the load are
            ' the last ones written.
            SetSQLProps()
            InitSetDefaults()
            ' Pass a name from Columns, for example Columns.Mes, which holds "Mes". For the key,
            ' Columns.Pk_VencimentoBaseRetroactivo gives the spelling declared in the schema,
            ' "PK_VencimentoBaseRetroactivo".
            LoadByParam(columnName, columnValue)

        End Sub


        ''' <summary>
        ''' Every constructor calls this first so that the schema and its provider registration
        ''' exist before any column value is read, set or loaded.
        ''' </summary>
        Protected Shared Sub SetSQLProps()

            ' GetTableSchema guards itself with IsSchemaInitialized, so every constructor and the
            ' Schema getter can call this without building the column list twice. Because it is
            ' Protected Shared, a derived class can also call it before any instance exists.
            GetTableSchema()

        End Sub

#End Region

#Region " Schema and Query Accessor  "

        ''' <summary>
        ''' The schema is built lazily. When CreateQuery or a typed column accessor is used before
        ''' any instance exists, this getter builds it on demand.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema is the value this getter returns, so it is the one tested. Once
                ' GetTableSchema has assigned it, every later read goes straight to the Return.
                If BaseSchema Is Nothing Then
                    ' This is the lazy path. A first call to CreateQuery or to any typed column
                    ' accessor arrives here with BaseSchema still Nothing and starts the full
                    ' build.
                    SetSQLProps()
                End If
                ' The getter returns whatever table GetTableSchema stored, so CreateQuery and all
                ' forty column accessors work from the table built there.
                Return BaseSchema

            End Get
        End Property


        ''' <summary>
        ''' Builds the table definition once, guarded by IsSchemaInitialized. Column order matters:
        ''' the typed column accessors index into it by position, and the Insert and Update
        ''' parameters follow the same order.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            ' When the guard reports that the schema already exists, the whole block is skipped,
            ' provider registration included, and the table stored earlier stays in place.
            If Not IsSchemaInitialized Then

                'Schema declaration
                Dim schemaTable As New TableSchema.Table("VencimentosBaseRetroactivos", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                ' The provider name passed to DataService.GetInstance must match the one used with
                ' AddSchema at the end, so that the schema is registered with the same provider it
                ' was built for.
                schemaTable.Columns = New TableSchema.TableColumnCollection
                ' Queries built from this schema use the dbo schema name.
                schemaTable.SchemaName = "dbo"
                'columns

                Dim colvarPkVencimentoBaseRetroactivo As New TableSchema.TableColumn(schemaTable)
                colvarPkVencimentoBaseRetroactivo.ColumnName = "PK_VencimentoBaseRetroactivo"
                ' Int32 here matches the Integer type of the Pk_VencimentoBaseRetroactivo
                ' property, which reads the value as a plain Integer with no nullable wrapper.
                colvarPkVencimentoBaseRetroactivo.DataType = DbType.Int32
                ' Every column that is not text carries MaxLength 0. Only CreatedBy and ModifiedBy
                ' declare a length, 255 each.
                colvarPkVencimentoBaseRetroactivo.MaxLength = 0
                ' The key is an identity column and the only column with IsNullable False. Insert
                ' leaves it to the database.
                colvarPkVencimentoBaseRetroactivo.AutoIncrement = True
                colvarPkVencimentoBaseRetroactivo.IsNullable = False
                ' This is the only column with IsPrimaryKey True. Each of the other 39 declares
                ' False, so the key consists of this one column.
                colvarPkVencimentoBaseRetroactivo.IsPrimaryKey = True
                colvarPkVencimentoBaseRetroactivo.IsForeignKey = False
                ' IsReadOnly is False on the key as well, so the schema does not mark it
                ' read-only. Update relies on assigning it when it sets
                ' Pk_VencimentoBaseRetroactivo to pick the row.
                colvarPkVencimentoBaseRetroactivo.IsReadOnly = False

                schemaTable.Columns.Add(colvarPkVencimentoBaseRetroactivo)

                Dim colvarFkVencimentoBase As New TableSchema.TableColumn(schemaTable)
                colvarFkVencimentoBase.ColumnName = "FK_VencimentoBase"
                colvarFkVencimentoBase.DataType = DbType.Int32
                colvarFkVencimentoBase.MaxLength = 0
                colvarFkVencimentoBase.AutoIncrement = False
                ' IsNullable True is why Fk_VencimentoBase reads through Integer? and why
                ' Fk_VencimentoBaseHasValue exists. Every one of the 39 columns after the key has
                ' this same setting.
                colvarFkVencimentoBase.IsNullable = True
                colvarFkVencimentoBase.IsPrimaryKey = False
                ' FK_VencimentoBase is declared with IsForeignKey False, so the schema carries no
                ' relation for it. Nothing here checks that the referenced row exists, and the
                ' column may be NULL.
                colvarFkVencimentoBase.IsForeignKey = False
                colvarFkVencimentoBase.IsReadOnly = False

                ' This is the second Add, so FK_VencimentoBase sits at index 1, the position
                ' Fk_VencimentoBaseColumn returns.
                schemaTable.Columns.Add(colvarFkVencimentoBase)

                Dim colvarMes As New TableSchema.TableColumn(schemaTable)
                colvarMes.ColumnName = "Mes"
                ' Int32, read back as Integer? by Mes and MesHasValue. A NULL here shows up as 0
                ' through Mes.
                colvarMes.DataType = DbType.Int32
                colvarMes.MaxLength = 0
                colvarMes.AutoIncrement = False
                colvarMes.IsNullable = True
                colvarMes.IsPrimaryKey = False
                colvarMes.IsForeignKey = False
                colvarMes.IsReadOnly = False

                ' The third Add puts Mes at index 2, which MesColumn returns.
                schemaTable.Columns.Add(colvarMes)

                Dim colvarVencimentoMes As New TableSchema.TableColumn(schemaTable)
                colvarVencimentoMes.ColumnName = "VencimentoMes"
                ' Double, like 24 of the 40 columns. The remainder are eight Int32, five DateTime,
                ' two AnsiString and one Boolean.
                colvarVencimentoMes.DataType = DbType.Double
                colvarVencimentoMes.MaxLength = 0
                colvarVencimentoMes.AutoIncrement = False
                colvarVencimentoMes.IsNullable = True
                colvarVencimentoMes.IsPrimaryKey = False
                colvarVencimentoMes.IsForeignKey = False
                colvarVencimentoMes.IsReadOnly = False

                ' Index 3, matching VencimentoMesColumn.
                schemaTable.Columns.Add(colvarVencimentoMes)

                Dim colvarSinalPositivo As New TableSchema.TableColumn(schemaTable)
                colvarSinalPositivo.ColumnName = "SinalPositivo"
                ' This is the only Boolean column in the table. SinalPositivo reads it back
                ' through Boolean?.
                colvarSinalPositivo.DataType = DbType.Boolean
                colvarSinalPositivo.MaxLength = 0
                colvarSinalPositivo.AutoIncrement = False
                colvarSinalPositivo.IsNullable = True
                colvarSinalPositivo.IsPrimaryKey = False
                colvarSinalPositivo.IsForeignKey = False
                colvarSinalPositivo.IsReadOnly = False

                ' Index 4, matching SinalPositivoColumn.
                schemaTable.Columns.Add(colvarSinalPositivo)

                Dim colvarValorFixo As New TableSchema.TableColumn(schemaTable)
                colvarValorFixo.ColumnName = "ValorFixo"
                colvarValorFixo.DataType = DbType.Double
                colvarValorFixo.MaxLength = 0
                colvarValorFixo.AutoIncrement = False
                colvarValorFixo.IsNullable = True
                colvarValorFixo.IsPrimaryKey = False
                colvarValorFixo.IsForeignKey = False
                colvarValorFixo.IsReadOnly = False

                ' Index 5, matching ValorFixoColumn.
                schemaTable.Columns.Add(colvarValorFixo)

                Dim colvarIndiceAnterior As New TableSchema.TableColumn(schemaTable)
                colvarIndiceAnterior.ColumnName = "IndiceAnterior"
                ' Int32. The paired ValorIndiceAnterior, declared next, is Double.
                colvarIndiceAnterior.DataType = DbType.Int32
                colvarIndiceAnterior.MaxLength = 0
                colvarIndiceAnterior.AutoIncrement = False
                colvarIndiceAnterior.IsNullable = True
                colvarIndiceAnterior.IsPrimaryKey = False
                colvarIndiceAnterior.IsForeignKey = False
                colvarIndiceAnterior.IsReadOnly = False

                ' Index 6, matching IndiceAnteriorColumn.
                schemaTable.Columns.Add(colvarIndiceAnterior)

                Dim colvarValorIndiceAnterior As New TableSchema.TableColumn(schemaTable)
                colvarValorIndiceAnterior.ColumnName = "ValorIndiceAnterior"
                colvarValorIndiceAnterior.DataType = DbType.Double
                colvarValorIndiceAnterior.MaxLength = 0
                colvarValorIndiceAnterior.AutoIncrement = False
                colvarValorIndiceAnterior.IsNullable = True
                colvarValorIndiceAnterior.IsPrimaryKey = False
                colvarValorIndiceAnterior.IsForeignKey = False
                colvarValorIndiceAnterior.IsReadOnly = False

                ' Index 7, matching ValorIndiceAnteriorColumn.
                schemaTable.Columns.Add(colvarValorIndiceAnterior)

                Dim colvarIndiceActual As New TableSchema.TableColumn(schemaTable)
                colvarIndiceActual.ColumnName = "IndiceActual"
                ' Int32, like IndiceAnterior. The two Indice columns are the only Int32 columns
                ' between VencimentoMes and MesesR.
                colvarIndiceActual.DataType = DbType.Int32
                colvarIndiceActual.MaxLength = 0
                colvarIndiceActual.AutoIncrement = False
                colvarIndiceActual.IsNullable = True
                colvarIndiceActual.IsPrimaryKey = False
                colvarIndiceActual.IsForeignKey = False
                colvarIndiceActual.IsReadOnly = False

                ' Index 8, matching IndiceActualColumn.
                schemaTable.Columns.Add(colvarIndiceActual)

                Dim colvarValorIndiceActual As New TableSchema.TableColumn(schemaTable)
                colvarValorIndiceActual.ColumnName = "ValorIndiceActual"
                colvarValorIndiceActual.DataType = DbType.Double
                colvarValorIndiceActual.MaxLength = 0
                colvarValorIndiceActual.AutoIncrement = False
                colvarValorIndiceActual.IsNullable = True
                colvarValorIndiceActual.IsPrimaryKey = False
                colvarValorIndiceActual.IsForeignKey = False
                colvarValorIndiceActual.IsReadOnly = False

                ' Index 9, matching ValorIndiceActualColumn.
                schemaTable.Columns.Add(colvarValorIndiceActual)

                Dim colvarDiferencaIndices As New TableSchema.TableColumn(schemaTable)
                colvarDiferencaIndices.ColumnName = "DiferencaIndices"
                colvarDiferencaIndices.DataType = DbType.Double
                colvarDiferencaIndices.MaxLength = 0
                colvarDiferencaIndices.AutoIncrement = False
                colvarDiferencaIndices.IsNullable = True
                colvarDiferencaIndices.IsPrimaryKey = False
                colvarDiferencaIndices.IsForeignKey = False
                colvarDiferencaIndices.IsReadOnly = False

                ' Index 10, matching DiferencaIndicesColumn.
                schemaTable.Columns.Add(colvarDiferencaIndices)

                Dim colvarMesesR As New TableSchema.TableColumn(schemaTable)
                colvarMesesR.ColumnName = "MesesR"
                ' Int32 count column. Its paired value column, ValorMesesR, follows DataMeses and
                ' is Double.
                colvarMesesR.DataType = DbType.Int32
                colvarMesesR.MaxLength = 0
                colvarMesesR.AutoIncrement = False
                colvarMesesR.IsNullable = True
                colvarMesesR.IsPrimaryKey = False
                colvarMesesR.IsForeignKey = False
                colvarMesesR.IsReadOnly = False

                ' Index 11, matching MesesRColumn.
                schemaTable.Columns.Add(colvarMesesR)

                Dim colvarDataMeses As New TableSchema.TableColumn(schemaTable)
                colvarDataMeses.ColumnName = "DataMeses"
                ' DateTime. Its property maps NULL to 1 January 1900 rather than to
                ' DateTime.MinValue.
                colvarDataMeses.DataType = DbType.DateTime
                colvarDataMeses.MaxLength = 0
                colvarDataMeses.AutoIncrement = False
                colvarDataMeses.IsNullable = True
                colvarDataMeses.IsPrimaryKey = False
                colvarDataMeses.IsForeignKey = False
                colvarDataMeses.IsReadOnly = False

                ' Index 12, matching DataMesesColumn.
                schemaTable.Columns.Add(colvarDataMeses)

                Dim colvarValorMesesR As New TableSchema.TableColumn(schemaTable)
                colvarValorMesesR.ColumnName = "ValorMesesR"
                colvarValorMesesR.DataType = DbType.Double
                colvarValorMesesR.MaxLength = 0
                colvarValorMesesR.AutoIncrement = False
                colvarValorMesesR.IsNullable = True
                colvarValorMesesR.IsPrimaryKey = False
                colvarValorMesesR.IsForeignKey = False
                colvarValorMesesR.IsReadOnly = False

                ' Index 13, matching ValorMesesRColumn.
                schemaTable.Columns.Add(colvarValorMesesR)

                Dim colvarDiasR As New TableSchema.TableColumn(schemaTable)
                colvarDiasR.ColumnName = "DiasR"
                ' Int32, declared the same way as MesesR.
                colvarDiasR.DataType = DbType.Int32
                colvarDiasR.MaxLength = 0
                colvarDiasR.AutoIncrement = False
                colvarDiasR.IsNullable = True
                colvarDiasR.IsPrimaryKey = False
                colvarDiasR.IsForeignKey = False
                colvarDiasR.IsReadOnly = False

                ' Index 14, matching DiasRColumn.
                schemaTable.Columns.Add(colvarDiasR)

                Dim colvarDataDias As New TableSchema.TableColumn(schemaTable)
                colvarDataDias.ColumnName = "DataDias"
                ' DateTime, with the same 1900-01-01 fallback in its getter as DataMeses.
                colvarDataDias.DataType = DbType.DateTime
                colvarDataDias.MaxLength = 0
                colvarDataDias.AutoIncrement = False
                colvarDataDias.IsNullable = True
                colvarDataDias.IsPrimaryKey = False
                colvarDataDias.IsForeignKey = False
                colvarDataDias.IsReadOnly = False

                ' Index 15, matching DataDiasColumn.
                schemaTable.Columns.Add(colvarDataDias)

                Dim colvarValorDiasR As New TableSchema.TableColumn(schemaTable)
                colvarValorDiasR.ColumnName = "ValorDiasR"
                colvarValorDiasR.DataType = DbType.Double
                colvarValorDiasR.MaxLength = 0
                colvarValorDiasR.AutoIncrement = False
                colvarValorDiasR.IsNullable = True
                colvarValorDiasR.IsPrimaryKey = False
                colvarValorDiasR.IsForeignKey = False
                colvarValorDiasR.IsReadOnly = False

                ' Index 16, matching ValorDiasRColumn.
                schemaTable.Columns.Add(colvarValorDiasR)

                Dim colvarHorasAnteriores As New TableSchema.TableColumn(schemaTable)
                colvarHorasAnteriores.ColumnName = "HorasAnteriores"
                ' This begins a run of six Double columns, indexes 17 to 22, that ends with
                ' ValorHorasActual.
                colvarHorasAnteriores.DataType = DbType.Double
                colvarHorasAnteriores.MaxLength = 0
                colvarHorasAnteriores.AutoIncrement = False
                colvarHorasAnteriores.IsNullable = True
                colvarHorasAnteriores.IsPrimaryKey = False
                colvarHorasAnteriores.IsForeignKey = False
                colvarHorasAnteriores.IsReadOnly = False

                ' Index 17, matching HorasAnterioresColumn.
                schemaTable.Columns.Add(colvarHorasAnteriores)

                Dim colvarHorarioAnterior As New TableSchema.TableColumn(schemaTable)
                colvarHorarioAnterior.ColumnName = "HorarioAnterior"
                colvarHorarioAnterior.DataType = DbType.Double
                colvarHorarioAnterior.MaxLength = 0
                colvarHorarioAnterior.AutoIncrement = False
                colvarHorarioAnterior.IsNullable = True
                colvarHorarioAnterior.IsPrimaryKey = False
                colvarHorarioAnterior.IsForeignKey = False
                colvarHorarioAnterior.IsReadOnly = False

                ' Index 18, matching HorarioAnteriorColumn.
                schemaTable.Columns.Add(colvarHorarioAnterior)

                Dim colvarValorHorasAnterior As New TableSchema.TableColumn(schemaTable)
                colvarValorHorasAnterior.ColumnName = "ValorHorasAnterior"
                colvarValorHorasAnterior.DataType = DbType.Double
                colvarValorHorasAnterior.MaxLength = 0
                colvarValorHorasAnterior.AutoIncrement = False
                colvarValorHorasAnterior.IsNullable = True
                colvarValorHorasAnterior.IsPrimaryKey = False
                colvarValorHorasAnterior.IsForeignKey = False
                colvarValorHorasAnterior.IsReadOnly = False

                ' Index 19, matching ValorHorasAnteriorColumn.
                schemaTable.Columns.Add(colvarValorHorasAnterior)

                Dim colvarHorasActual As New TableSchema.TableColumn(schemaTable)
                colvarHorasActual.ColumnName = "HorasActual"
                colvarHorasActual.DataType = DbType.Double
                colvarHorasActual.MaxLength = 0
                colvarHorasActual.AutoIncrement = False
                colvarHorasActual.IsNullable = True
                colvarHorasActual.IsPrimaryKey = False
                colvarHorasActual.IsForeignKey = False
                colvarHorasActual.IsReadOnly = False

                ' Index 20, matching HorasActualColumn.
                schemaTable.Columns.Add(colvarHorasActual)

                Dim colvarHorarioActual As New TableSchema.TableColumn(schemaTable)
                colvarHorarioActual.ColumnName = "HorarioActual"
                colvarHorarioActual.DataType = DbType.Double
                colvarHorarioActual.MaxLength = 0
                colvarHorarioActual.AutoIncrement = False
                colvarHorarioActual.IsNullable = True
                colvarHorarioActual.IsPrimaryKey = False
                colvarHorarioActual.IsForeignKey = False
                colvarHorarioActual.IsReadOnly = False

                ' Index 21, matching HorarioActualColumn.
                schemaTable.Columns.Add(colvarHorarioActual)

                Dim colvarValorHorasActual As New TableSchema.TableColumn(schemaTable)
                colvarValorHorasActual.ColumnName = "ValorHorasActual"
                colvarValorHorasActual.DataType = DbType.Double
                colvarValorHorasActual.MaxLength = 0
                colvarValorHorasActual.AutoIncrement = False
                colvarValorHorasActual.IsNullable = True
                colvarValorHorasActual.IsPrimaryKey = False
                colvarValorHorasActual.IsForeignKey = False
                colvarValorHorasActual.IsReadOnly = False

                ' Index 22, matching ValorHorasActualColumn.
                schemaTable.Columns.Add(colvarValorHorasActual)

                Dim colvarDiasHorario As New TableSchema.TableColumn(schemaTable)
                colvarDiasHorario.ColumnName = "DiasHorario"
                ' Int32, so a fractional day count cannot be stored here, unlike in the Double
                ' hour columns before it.
                colvarDiasHorario.DataType = DbType.Int32
                colvarDiasHorario.MaxLength = 0
                colvarDiasHorario.AutoIncrement = False
                colvarDiasHorario.IsNullable = True
                colvarDiasHorario.IsPrimaryKey = False
                colvarDiasHorario.IsForeignKey = False
                colvarDiasHorario.IsReadOnly = False

                ' Index 23, matching DiasHorarioColumn.
                schemaTable.Columns.Add(colvarDiasHorario)

                Dim colvarDataEfeitoHorario As New TableSchema.TableColumn(schemaTable)
                colvarDataEfeitoHorario.ColumnName = "DataEfeitoHorario"
                ' DateTime. It is the third of the five date columns and uses the same 1900-01-01
                ' fallback.
                colvarDataEfeitoHorario.DataType = DbType.DateTime
                colvarDataEfeitoHorario.MaxLength = 0
                colvarDataEfeitoHorario.AutoIncrement = False
                colvarDataEfeitoHorario.IsNullable = True
                colvarDataEfeitoHorario.IsPrimaryKey = False
                colvarDataEfeitoHorario.IsForeignKey = False
                colvarDataEfeitoHorario.IsReadOnly = False

                ' Index 24, matching DataEfeitoHorarioColumn.
                schemaTable.Columns.Add(colvarDataEfeitoHorario)

                Dim colvarDiferencaHorario As New TableSchema.TableColumn(schemaTable)
                colvarDiferencaHorario.ColumnName = "DiferencaHorario"
                colvarDiferencaHorario.DataType = DbType.Double
                colvarDiferencaHorario.MaxLength = 0
                colvarDiferencaHorario.AutoIncrement = False
                colvarDiferencaHorario.IsNullable = True
                colvarDiferencaHorario.IsPrimaryKey = False
                colvarDiferencaHorario.IsForeignKey = False
                colvarDiferencaHorario.IsReadOnly = False

                ' Index 25, matching DiferencaHorarioColumn.
                schemaTable.Columns.Add(colvarDiferencaHorario)

                Dim colvarTotalAlteracaoHorario As New TableSchema.TableColumn(schemaTable)
                colvarTotalAlteracaoHorario.ColumnName = "TotalAlteracaoHorario"
                colvarTotalAlteracaoHorario.DataType = DbType.Double
                colvarTotalAlteracaoHorario.MaxLength = 0
                colvarTotalAlteracaoHorario.AutoIncrement = False
                colvarTotalAlteracaoHorario.IsNullable = True
                colvarTotalAlteracaoHorario.IsPrimaryKey = False
                colvarTotalAlteracaoHorario.IsForeignKey = False
                colvarTotalAlteracaoHorario.IsReadOnly = False

                ' Index 26, matching TotalAlteracaoHorarioColumn.
                schemaTable.Columns.Add(colvarTotalAlteracaoHorario)

                Dim colvarTosybeNiaactivoMes As New TableSchema.TableColumn(schemaTable)
                colvarTosybeNiaactivoMes.ColumnName = "TosybeNiaactivoMes"
                colvarTosybeNiaactivoMes.DataType = DbType.Double
                colvarTosybeNiaactivoMes.MaxLength = 0
                colvarTosybeNiaactivoMes.AutoIncrement = False
                colvarTosybeNiaactivoMes.IsNullable = True
                colvarTosybeNiaactivoMes.IsPrimaryKey = False
                colvarTosybeNiaactivoMes.IsForeignKey = False
                colvarTosybeNiaactivoMes.IsReadOnly = False

                ' Index 27, matching TosybeNiaactivoMesColumn.
                schemaTable.Columns.Add(colvarTosybeNiaactivoMes)

                Dim colvarIRSDescontado As New TableSchema.TableColumn(schemaTable)
                colvarIRSDescontado.ColumnName = "IRSDescontado"
                colvarIRSDescontado.DataType = DbType.Double
                colvarIRSDescontado.MaxLength = 0
                colvarIRSDescontado.AutoIncrement = False
                colvarIRSDescontado.IsNullable = True
                colvarIRSDescontado.IsPrimaryKey = False
                colvarIRSDescontado.IsForeignKey = False
                colvarIRSDescontado.IsReadOnly = False

                ' Index 28, matching IRSDescontadoColumn.
                schemaTable.Columns.Add(colvarIRSDescontado)

                Dim colvarIRSADescontar As New TableSchema.TableColumn(schemaTable)
                colvarIRSADescontar.ColumnName = "IRSADescontar"
                colvarIRSADescontar.DataType = DbType.Double
                colvarIRSADescontar.MaxLength = 0
                colvarIRSADescontar.AutoIncrement = False
                colvarIRSADescontar.IsNullable = True
                colvarIRSADescontar.IsPrimaryKey = False
                colvarIRSADescontar.IsForeignKey = False
                colvarIRSADescontar.IsReadOnly = False

                ' Index 29, matching IRSADescontarColumn.
                schemaTable.Columns.Add(colvarIRSADescontar)

                Dim colvarIRSDiferenca As New TableSchema.TableColumn(schemaTable)
                colvarIRSDiferenca.ColumnName = "IRSDiferenca"
                colvarIRSDiferenca.DataType = DbType.Double
                colvarIRSDiferenca.MaxLength = 0
                colvarIRSDiferenca.AutoIncrement = False
                colvarIRSDiferenca.IsNullable = True
                colvarIRSDiferenca.IsPrimaryKey = False
                colvarIRSDiferenca.IsForeignKey = False
                colvarIRSDiferenca.IsReadOnly = False

                ' Index 30, matching IRSDiferencaColumn. The next four Adds are the audit columns.
                schemaTable.Columns.Add(colvarIRSDiferenca)

                ' The audit columns are added here, in the middle of the list. Their positions 31
                ' to 34 are what the typed column accessors rely on.
                Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' DateTime, read through DateTime? with the same 1900-01-01 fallback as the other
                ' date columns.
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False

                schemaTable.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                ' AnsiString declares non-Unicode text, and 255 is the declared maximum length.
                ' The same applies to ModifiedBy.
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 255
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False

                schemaTable.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                ' DateTime, set only from what callers supply. Nothing in this class stamps it.
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False

                schemaTable.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False

                schemaTable.Columns.Add(colvarModifiedBy)

                ' The last five columns come after the audit columns. New columns must be appended
                ' here and given matching typed accessors at the next index.
                Dim colvarPrevistoMeses As New TableSchema.TableColumn(schemaTable)
                colvarPrevistoMeses.ColumnName = "PrevistoMeses"
                colvarPrevistoMeses.DataType = DbType.Double
                colvarPrevistoMeses.MaxLength = 0
                colvarPrevistoMeses.AutoIncrement = False
                colvarPrevistoMeses.IsNullable = True
                colvarPrevistoMeses.IsPrimaryKey = False
                colvarPrevistoMeses.IsForeignKey = False
                colvarPrevistoMeses.IsReadOnly = False

                ' Index 35, matching PrevistoMesesColumn, the first column after the audit block.
                schemaTable.Columns.Add(colvarPrevistoMeses)

                Dim colvarPrevistoDias As New TableSchema.TableColumn(schemaTable)
                colvarPrevistoDias.ColumnName = "PrevistoDias"
                colvarPrevistoDias.DataType = DbType.Double
                colvarPrevistoDias.MaxLength = 0
                colvarPrevistoDias.AutoIncrement = False
                colvarPrevistoDias.IsNullable = True
                colvarPrevistoDias.IsPrimaryKey = False
                colvarPrevistoDias.IsForeignKey = False
                colvarPrevistoDias.IsReadOnly = False

                ' Index 36, matching PrevistoDiasColumn.
                schemaTable.Columns.Add(colvarPrevistoDias)

                Dim colvarPrevistoTotal As New TableSchema.TableColumn(schemaTable)
                colvarPrevistoTotal.ColumnName = "PrevistoTotal"
                colvarPrevistoTotal.DataType = DbType.Double
                colvarPrevistoTotal.MaxLength = 0
                colvarPrevistoTotal.AutoIncrement = False
                colvarPrevistoTotal.IsNullable = True
                colvarPrevistoTotal.IsPrimaryKey = False
                colvarPrevistoTotal.IsForeignKey = False
                colvarPrevistoTotal.IsReadOnly = False

                ' Index 37, matching PrevistoTotalColumn.
                schemaTable.Columns.Add(colvarPrevistoTotal)

                Dim colvarValorAltPosicionamentoRemun As New TableSchema.TableColumn(schemaTable)
                colvarValorAltPosicionamentoRemun.ColumnName = "ValorAltPosicionamentoRemun"
                colvarValorAltPosicionamentoRemun.DataType = DbType.Double
                colvarValorAltPosicionamentoRemun.MaxLength = 0
                colvarValorAltPosicionamentoRemun.AutoIncrement = False
                colvarValorAltPosicionamentoRemun.IsNullable = True
                colvarValorAltPosicionamentoRemun.IsPrimaryKey = False
                colvarValorAltPosicionamentoRemun.IsForeignKey = False
                colvarValorAltPosicionamentoRemun.IsReadOnly = False

                ' Index 38, matching ValorAltPosicionamentoRemunColumn.
                schemaTable.Columns.Add(colvarValorAltPosicionamentoRemun)

                Dim colvarTaxaAplicadaIRSRetroativos As New TableSchema.TableColumn(schemaTable)
                colvarTaxaAplicadaIRSRetroativos.ColumnName = "TaxaAplicadaIRSRetroativos"
                colvarTaxaAplicadaIRSRetroativos.DataType = DbType.Double
                colvarTaxaAplicadaIRSRetroativos.MaxLength = 0
                colvarTaxaAplicadaIRSRetroativos.AutoIncrement = False
                colvarTaxaAplicadaIRSRetroativos.IsNullable = True
                colvarTaxaAplicadaIRSRetroativos.IsPrimaryKey = False
                colvarTaxaAplicadaIRSRetroativos.IsForeignKey = False
                colvarTaxaAplicadaIRSRetroativos.IsReadOnly = False

                schemaTable.Columns.Add(colvarTaxaAplicadaIRSRetroativos)

                ' BaseSchema is assigned before the provider registration, and the Schema getter
                ' checks only BaseSchema.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosBaseRetroactivos", schemaTable)

            End If

        End Sub

        ''' <summary>
        ''' Each call returns a new Query over this table. Going through Schema builds the schema
        ''' first if needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            ' Each call constructs a separate Query object, so conditions added to one query do
            ' not carry over to the next call's result.
            Return New Query(Schema)
        End Function

#End Region

#Region " Props "

        ''' <summary>
        ''' The key has no HasValue companion because its column is the only one declared
        ''' non-nullable. Insert never sets it, since the column is AutoIncrement and the database
        ''' assigns it.
        ''' </summary>
        <XmlAttribute("Pk_VencimentoBaseRetroactivo")> _
        Public Property Pk_VencimentoBaseRetroactivo() As Integer
            Get
                ' This read uses Of Integer with no nullable step. It is the only numeric getter
                ' written that way, in line with the key being the one column declared IsNullable
                ' False.
                Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoBaseRetroactivo)
            End Get
            Set(ByVal value As Integer)
                ' Update is the shown caller that assigns this. It sets the key from its first
                ' argument so that Save addresses that row.
                SetColumnValue(Columns.Pk_VencimentoBaseRetroactivo, value)
            End Set
        End Property

        ''' <summary>
        ''' The setter below takes a plain Integer, so through this property the column can hold 0
        ''' but not NULL. Clearing it takes Fk_VencimentoBaseHasValue = False.
        ''' </summary>
        <XmlAttribute("Fk_VencimentoBase")> _
        Public Property Fk_VencimentoBase() As Integer
            Get
                ' NULL comes back as 0. Check Fk_VencimentoBaseHasValue before treating 0 as a
                ' stored value.
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_VencimentoBase)
                ' Example: a stored 12 reads 12, a stored 0 reads 0, and NULL also reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Integer)
                ' Any Integer given is stored as is, 0 and negative numbers included. The setter
                ' makes no range check.
                SetColumnValue(Columns.Fk_VencimentoBase, value)
            End Set
        End Property

        ''' <summary>
        ''' The HasValue properties are the only way to tell a NULL column from a stored zero,
        ''' because the typed getter maps NULL to 0. Setting False stores NULL. Setting True stores
        ''' 0 only when the column is NULL and leaves an existing value alone, so it never
        ''' overwrites data. They are XmlIgnore, so serialized output loses the difference between
        ''' NULL and zero. Example: with FK_VencimentoBase NULL, Fk_VencimentoBase reads 0 and this
        ''' property reads False. After setting this property to True they read 0 and True. Setting
        ''' it to False stores NULL again.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [Fk_VencimentoBaseHasValue]() As Boolean
            Get
                ' This reads the raw Integer? instead of calling Fk_VencimentoBase, because that
                ' getter has already replaced NULL with 0.
                Return GetColumnValue(Of Integer?)(Columns.Fk_VencimentoBase).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read first so that True only fills a NULL and keeps a value
                ' that is already there.
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_VencimentoBase)
                ' Not value is tested first, so False clears the column whether or not it held a
                ' value.
                If Not value Then
                    SetColumnValue(Columns.Fk_VencimentoBase, Nothing)
                ElseIf value And Not temp.HasValue Then
                    ' Reached only when value is True and the column is NULL. Example: if the
                    ' column holds 7, setting True matches neither branch and 7 stays.
                    SetColumnValue(Columns.Fk_VencimentoBase, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Int32 column. No range is checked here, so any Integer is stored as given. NULL reads as
        ''' 0.
        ''' </summary>
        <XmlAttribute("Mes")> _
        Public Property Mes() As Integer
            Get
                ' Example: a stored 3 reads 3. A NULL Mes and a stored 0 both read 0.
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
                ' If with three arguments evaluates only the chosen branch, so temp.Value is read
                ' only when HasValue is True and cannot throw on NULL.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Integer)
                ' After any assignment here MesHasValue reads True, since the column then holds an
                ' Integer rather than NULL.
                SetColumnValue(Columns.Mes, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [MesHasValue]() As Boolean
            Get
                ' This checks the nullable read directly. Mes cannot answer the question because
                ' it always returns an Integer.
                Return GetColumnValue(Of Integer?)(Columns.Mes).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
                ' False stores Nothing whatever Mes held, so a stored 5 is discarded and Mes then
                ' reads 0.
                If Not value Then
                    SetColumnValue(Columns.Mes, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.Mes, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Double column. NULL reads as 0, which looks the same as a stored 0.
        ''' </summary>
        <XmlAttribute("VencimentoMes")> _
        Public Property VencimentoMes() As Double
            Get
                ' Example: a stored 1250.5 reads 1250.5 and NULL reads 0.0. The Integer literal 0
                ' in the If widens to Double, which Option Strict On allows.
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.VencimentoMes)
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' The setter makes no range or sign check. The Double goes to SetColumnValue
                ' exactly as given.
                SetColumnValue(Columns.VencimentoMes, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [VencimentoMesHasValue]() As Boolean
            Get
                ' This reads through Double? like the getter, but returns only whether a value
                ' exists.
                Return GetColumnValue(Of Double?)(Columns.VencimentoMes).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.VencimentoMes)
                If Not value Then
                    ' Example: VencimentoMes holding 980.0 becomes NULL here, after which
                    ' VencimentoMes reads 0 and this property reads False.
                    SetColumnValue(Columns.VencimentoMes, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.VencimentoMes, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' NULL reads as False, so a stored False and a NULL look the same through this getter. Use
        ''' SinalPositivoHasValue to tell them apart.
        ''' </summary>
        <XmlAttribute("SinalPositivo")> _
        Public Property SinalPositivo() As Boolean
            Get
                Dim temp As Boolean? = GetColumnValue(Of Boolean?)(Columns.SinalPositivo)
                ' The fallback is the literal False, the Boolean counterpart of the 0 used by the
                ' numeric getters.
                Return If(temp.HasValue, temp.Value, False)
            End Get
            Set(ByVal value As Boolean)
                ' Assigning False stores a real False, so SinalPositivoHasValue then reads True
                ' even though SinalPositivo still reads False.
                SetColumnValue(Columns.SinalPositivo, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a NULL column stores False, not True. Only the HasValue state becomes
        ''' True, and SinalPositivo still reads False.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [SinalPositivoHasValue]() As Boolean
            Get
                ' This is the only way to learn whether SinalPositivo holds an actual False or
                ' nothing at all.
                Return GetColumnValue(Of Boolean?)(Columns.SinalPositivo).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Boolean? = GetColumnValue(Of Boolean?)(Columns.SinalPositivo)
                If Not value Then
                    SetColumnValue(Columns.SinalPositivo, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.SinalPositivo, False)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Double column. NULL reads as 0. Use ValorFixoHasValue to distinguish a stored 0.
        ''' </summary>
        <XmlAttribute("ValorFixo")> _
        Public Property ValorFixo() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
                ' Example: a stored 15.75 reads 15.75, and both NULL and a stored 0 read 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' ValorFixo is stored as given. Nothing here relates it to VencimentoMes or to any
                ' other column.
                SetColumnValue(Columns.ValorFixo, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [ValorFixoHasValue]() As Boolean
            Get
                ' This reads the same Double? as the getter but reports only HasValue.
                Return GetColumnValue(Of Double?)(Columns.ValorFixo).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
                If Not value Then
                    ' False writes Nothing, so the next Save stores NULL for ValorFixo if it
                    ' writes this column.
                    SetColumnValue(Columns.ValorFixo, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.ValorFixo, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' IndiceAnterior and IndiceActual are Int32, while ValorIndiceAnterior, ValorIndiceActual
        ''' and DiferencaIndices are Double. With Option Strict On, assigning a Double result to an
        ''' index property needs an explicit conversion.
        ''' </summary>
        <XmlAttribute("IndiceAnterior")> _
        Public Property IndiceAnterior() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.IndiceAnterior)
                ' Example: a stored 4 reads 4, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Integer)
                ' CInt rounds halves to the nearest even number, so converting a Double such as
                ' 2.5 for this setter gives 2, and 3.5 gives 4.
                SetColumnValue(Columns.IndiceAnterior, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [IndiceAnteriorHasValue]() As Boolean
            Get
                ' This reads Integer?, the same nullable type the getter uses for this Int32
                ' column.
                Return GetColumnValue(Of Integer?)(Columns.IndiceAnterior).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.IndiceAnterior)
                If Not value Then
                    SetColumnValue(Columns.IndiceAnterior, Nothing)
                ElseIf value And Not temp.HasValue Then
                    ' A NULL IndiceAnterior becomes 0 here, which the getter returns exactly as it
                    ' returned the NULL, so only this property shows the change.
                    SetColumnValue(Columns.IndiceAnterior, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Double column. NULL reads as 0.
        ''' </summary>
        <XmlAttribute("ValorIndiceAnterior")> _
        Public Property ValorIndiceAnterior() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.ValorIndiceAnterior)
                ' Example: a stored 812.34 reads 812.34, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' This setter is independent of IndiceAnterior. Changing one does not update the
                ' other.
                SetColumnValue(Columns.ValorIndiceAnterior, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [ValorIndiceAnteriorHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.ValorIndiceAnterior).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.ValorIndiceAnterior)
                If Not value Then
                    SetColumnValue(Columns.ValorIndiceAnterior, Nothing)
                ElseIf value And Not temp.HasValue Then
                    ' Reached only for True on a NULL column. An existing 812.34 is left
                    ' unchanged.
                    SetColumnValue(Columns.ValorIndiceAnterior, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Int32 column, like IndiceAnterior. NULL reads as 0.
        ''' </summary>
        <XmlAttribute("IndiceActual")> _
        Public Property IndiceActual() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.IndiceActual)
                ' Example: a stored 5 reads 5, and NULL reads 0, the same value as a stored 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Integer)
                ' Any Integer is accepted, including one smaller than IndiceAnterior. No ordering
                ' between the two index columns is checked.
                SetColumnValue(Columns.IndiceActual, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [IndiceActualHasValue]() As Boolean
            Get
                ' This reads the raw nullable value for the same reason as the other HasValue
                ' getters: IndiceActual has already mapped NULL to 0.
                Return GetColumnValue(Of Integer?)(Columns.IndiceActual).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.IndiceActual)
                If Not value Then
                    SetColumnValue(Columns.IndiceActual, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.IndiceActual, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Double column. NULL reads as 0.
        ''' </summary>
        <XmlAttribute("ValorIndiceActual")> _
        Public Property ValorIndiceActual() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.ValorIndiceActual)
                ' Example: a stored 850.0 reads 850.0, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' ValorIndiceActual is stored as given and does not update DiferencaIndices.
                SetColumnValue(Columns.ValorIndiceActual, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [ValorIndiceActualHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.ValorIndiceActual).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.ValorIndiceActual)
                If Not value Then
                    SetColumnValue(Columns.ValorIndiceActual, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.ValorIndiceActual, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Double column. Nothing in this class derives it from the index values; it is stored
        ''' exactly as set. NULL reads as 0.
        ''' </summary>
        <XmlAttribute("DiferencaIndices")> _
        Public Property DiferencaIndices() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.DiferencaIndices)
                ' Example: with ValorIndiceActual 850.0 and ValorIndiceAnterior 812.34, this still
                ' reads whatever was last stored here, such as 0 for NULL, because nothing here
                ' subtracts the two.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' A caller that wants the difference stored must compute it and assign it here.
                ' Otherwise the column keeps its previous value.
                SetColumnValue(Columns.DiferencaIndices, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [DiferencaIndicesHasValue]() As Boolean
            Get
                ' This reports whether DiferencaIndices holds a value, which the getter alone
                ' cannot show when the value is 0.
                Return GetColumnValue(Of Double?)(Columns.DiferencaIndices).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.DiferencaIndices)
                If Not value Then
                    SetColumnValue(Columns.DiferencaIndices, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.DiferencaIndices, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' MesesR and DiasR are Int32 counts, while ValorMesesR and ValorDiasR are Double. NULL
        ''' reads as 0.
        ''' </summary>
        <XmlAttribute("MesesR")> _
        Public Property MesesR() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.MesesR)
                ' Example: a stored 6 reads 6, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Integer)
                ' Any Integer, negative numbers included, is stored as given.
                SetColumnValue(Columns.MesesR, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [MesesRHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.MesesR).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.MesesR)
                If Not value Then
                    ' False clears MesesR to NULL. ValorMesesR is a separate column and is left as
                    ' it is.
                    SetColumnValue(Columns.MesesR, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.MesesR, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' NULL reads as 1 January 1900, so that date is the no-value marker for this getter. A
        ''' stored 1900-01-01 cannot be told from NULL without DataMesesHasValue.
        ''' </summary>
        <XmlAttribute("DataMeses")> _
        Public Property DataMeses() As DateTime
            Get
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataMeses)
                ' A new DateTime(1900, 1, 1) is built on each NULL read. Its Kind is Unspecified,
                ' as for any DateTime built from year, month and day alone.
                Return If(temp.HasValue, temp.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                ' Every DateTime is accepted as given, with no time zone or range adjustment in
                ' this setter.
                SetColumnValue(Columns.DataMeses, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a NULL column stores 1900-01-01.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [DataMesesHasValue]() As Boolean
            Get
                ' This is the reliable NULL test for DataMeses, since a stored 1900-01-01 and NULL
                ' read the same through the getter.
                Return GetColumnValue(Of DateTime?)(Columns.DataMeses).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataMeses)
                If Not value Then
                    SetColumnValue(Columns.DataMeses, Nothing)
                ElseIf value And Not temp.HasValue Then
                    ' The same 1900-01-01 value that the getter returns for NULL is written here.
                    ' Once stored, it is a real date and the HasValue getter reads True.
                    SetColumnValue(Columns.DataMeses, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property


        ''' <summary>
        ''' Double column. It is stored as set and not computed from MesesR. NULL reads as 0.
        ''' </summary>
        <XmlAttribute("ValorMesesR")> _
        Public Property ValorMesesR() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.ValorMesesR)
                ' Example: a stored 2400.0 reads 2400.0, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' ValorMesesR is stored independently of MesesR. Setting one never changes the
                ' other.
                SetColumnValue(Columns.ValorMesesR, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [ValorMesesRHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.ValorMesesR).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.ValorMesesR)
                If Not value Then
                    SetColumnValue(Columns.ValorMesesR, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.ValorMesesR, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Int32 column. NULL reads as 0.
        ''' </summary>
        <XmlAttribute("DiasR")> _
        Public Property DiasR() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.DiasR)
                ' Example: a stored 12 reads 12, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Integer)
                ' No check ties DiasR to DataDias or to any day range.
                SetColumnValue(Columns.DiasR, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [DiasRHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.DiasR).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.DiasR)
                If Not value Then
                    SetColumnValue(Columns.DiasR, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.DiasR, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Same NULL rule as DataMeses: NULL reads as 1900-01-01. Check DataDiasHasValue.
        ''' </summary>
        <XmlAttribute("DataDias")> _
        Public Property DataDias() As DateTime
            Get
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataDias)
                ' Example: a stored 15 March 2021 reads back unchanged, and NULL reads 1 January
                ' 1900.
                Return If(temp.HasValue, temp.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                ' Assigning New DateTime(1900, 1, 1) stores a real date that the getter cannot
                ' tell from NULL.
                SetColumnValue(Columns.DataDias, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [DataDiasHasValue]() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.DataDias).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataDias)
                If Not value Then
                    SetColumnValue(Columns.DataDias, Nothing)
                ElseIf value And Not temp.HasValue Then
                    ' A NULL DataDias becomes 1900-01-01 here. A date already stored is not
                    ' replaced.
                    SetColumnValue(Columns.DataDias, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property


        ''' <summary>
        ''' Double column. It is stored as set and not computed from DiasR. NULL reads as 0.
        ''' </summary>
        <XmlAttribute("ValorDiasR")> _
        Public Property ValorDiasR() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.ValorDiasR)
                ' Example: a stored 160.0 reads 160.0, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorDiasR, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [ValorDiasRHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.ValorDiasR).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.ValorDiasR)
                If Not value Then
                    SetColumnValue(Columns.ValorDiasR, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.ValorDiasR, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' The six hour and horario columns are all Double, so fractional values are kept. NULL
        ''' reads as 0.
        ''' </summary>
        <XmlAttribute("HorasAnteriores")> _
        Public Property HorasAnteriores() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.HorasAnteriores)
                ' Example: a stored 37.5 reads 37.5. Because the type is Double, the fraction is
                ' kept.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' A fractional value such as 7.25 is stored as given, with no rounding in the
                ' setter.
                SetColumnValue(Columns.HorasAnteriores, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [HorasAnterioresHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.HorasAnteriores).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.HorasAnteriores)
                If Not value Then
                    SetColumnValue(Columns.HorasAnteriores, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.HorasAnteriores, 0)
                End If
            End Set
        End Property


        <XmlAttribute("HorarioAnterior")> _
        Public Property HorarioAnterior() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.HorarioAnterior)
                ' Example: a stored 35.0 reads 35.0, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' HorarioAnterior is stored independently of HorasAnteriores and HorarioActual.
                SetColumnValue(Columns.HorarioAnterior, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [HorarioAnteriorHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.HorarioAnterior).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.HorarioAnterior)
                If Not value Then
                    SetColumnValue(Columns.HorarioAnterior, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.HorarioAnterior, 0)
                End If
            End Set
        End Property


        <XmlAttribute("ValorHorasAnterior")> _
        Public Property ValorHorasAnterior() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.ValorHorasAnterior)
                ' Example: a stored 412.8 reads 412.8, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorHorasAnterior, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [ValorHorasAnteriorHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.ValorHorasAnterior).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.ValorHorasAnterior)
                If Not value Then
                    SetColumnValue(Columns.ValorHorasAnterior, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.ValorHorasAnterior, 0)
                End If
            End Set
        End Property


        <XmlAttribute("HorasActual")> _
        Public Property HorasActual() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.HorasActual)
                ' Example: a stored 40.0 reads 40.0, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' This setter does not update DiferencaHorario or TotalAlteracaoHorario.
                SetColumnValue(Columns.HorasActual, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [HorasActualHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.HorasActual).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.HorasActual)
                If Not value Then
                    SetColumnValue(Columns.HorasActual, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.HorasActual, 0)
                End If
            End Set
        End Property


        <XmlAttribute("HorarioActual")> _
        Public Property HorarioActual() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.HorarioActual)
                ' Example: a stored 40.0 reads 40.0, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.HorarioActual, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [HorarioActualHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.HorarioActual).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.HorarioActual)
                If Not value Then
                    SetColumnValue(Columns.HorarioActual, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.HorarioActual, 0)
                End If
            End Set
        End Property


        <XmlAttribute("ValorHorasActual")> _
        Public Property ValorHorasActual() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.ValorHorasActual)
                ' Example: a stored 455.2 reads 455.2, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorHorasActual, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [ValorHorasActualHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.ValorHorasActual).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.ValorHorasActual)
                If Not value Then
                    SetColumnValue(Columns.ValorHorasActual, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.ValorHorasActual, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Int32 column, unlike the Double hour columns around it. NULL reads as 0.
        ''' </summary>
        <XmlAttribute("DiasHorario")> _
        Public Property DiasHorario() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.DiasHorario)
                ' Example: a stored 22 reads 22, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Integer)
                ' The Integer type means that a fractional day count must be converted first under
                ' Option Strict On. CInt(10.5), for example, gives 10.
                SetColumnValue(Columns.DiasHorario, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [DiasHorarioHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.DiasHorario).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.DiasHorario)
                If Not value Then
                    SetColumnValue(Columns.DiasHorario, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.DiasHorario, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' NULL reads as 1900-01-01, like the other date columns. Check DataEfeitoHorarioHasValue.
        ''' </summary>
        <XmlAttribute("DataEfeitoHorario")> _
        Public Property DataEfeitoHorario() As DateTime
            Get
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataEfeitoHorario)
                ' Example: a stored 1 July 2022 reads back unchanged, and NULL reads 1 January
                ' 1900.
                Return If(temp.HasValue, temp.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                ' The date is stored as given. No check ties it to DataMeses or DataDias.
                SetColumnValue(Columns.DataEfeitoHorario, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [DataEfeitoHorarioHasValue]() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.DataEfeitoHorario).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataEfeitoHorario)
                If Not value Then
                    SetColumnValue(Columns.DataEfeitoHorario, Nothing)
                ElseIf value And Not temp.HasValue Then
                    ' A NULL DataEfeitoHorario is filled with 1900-01-01. An existing date is
                    ' kept.
                    SetColumnValue(Columns.DataEfeitoHorario, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property


        ''' <summary>
        ''' Double column. It is stored as set and not computed from the hour columns. NULL reads as
        ''' 0.
        ''' </summary>
        <XmlAttribute("DiferencaHorario")> _
        Public Property DiferencaHorario() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.DiferencaHorario)
                ' Example: with HorasActual 40.0 and HorasAnteriores 35.0, this reads whatever was
                ' last stored here, not 5.0, because no subtraction is done in this class.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' A caller that wants the difference must compute and assign it here.
                SetColumnValue(Columns.DiferencaHorario, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [DiferencaHorarioHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.DiferencaHorario).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.DiferencaHorario)
                If Not value Then
                    SetColumnValue(Columns.DiferencaHorario, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.DiferencaHorario, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Double column. NULL reads as 0.
        ''' </summary>
        <XmlAttribute("TotalAlteracaoHorario")> _
        Public Property TotalAlteracaoHorario() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.TotalAlteracaoHorario)
                ' Example: a stored 42.75 reads 42.75, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TotalAlteracaoHorario, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [TotalAlteracaoHorarioHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.TotalAlteracaoHorario).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.TotalAlteracaoHorario)
                If Not value Then
                    SetColumnValue(Columns.TotalAlteracaoHorario, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.TotalAlteracaoHorario, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Double column. No total is computed here; the value is stored exactly as assigned. NULL
        ''' reads as 0.
        ''' </summary>
        <XmlAttribute("TosybeNiaactivoMes")> _
        Public Property TosybeNiaactivoMes() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.TosybeNiaactivoMes)
                ' Example: a stored 3120.4 reads 3120.4, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' Stored as given. No other column is changed by this setter.
                SetColumnValue(Columns.TosybeNiaactivoMes, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [TosybeNiaactivoMesHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.TosybeNiaactivoMes).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.TosybeNiaactivoMes)
                If Not value Then
                    SetColumnValue(Columns.TosybeNiaactivoMes, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.TosybeNiaactivoMes, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' IRSDescontado, IRSADescontar and IRSDiferenca are three independent Double columns. This
        ''' class does not keep IRSDiferenca in step with the other two. NULL reads as 0.
        ''' </summary>
        <XmlAttribute("IRSDescontado")> _
        Public Property IRSDescontado() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.IRSDescontado)
                ' Example: a stored 210.0 reads 210.0, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' Changing IRSDescontado leaves IRSDiferenca as it was. A caller must update both
                ' if they are to agree.
                SetColumnValue(Columns.IRSDescontado, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [IRSDescontadoHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.IRSDescontado).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.IRSDescontado)
                If Not value Then
                    SetColumnValue(Columns.IRSDescontado, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.IRSDescontado, 0)
                End If
            End Set
        End Property


        <XmlAttribute("IRSADescontar")> _
        Public Property IRSADescontar() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.IRSADescontar)
                ' Example: a stored 250.0 reads 250.0, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.IRSADescontar, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [IRSADescontarHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.IRSADescontar).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.IRSADescontar)
                If Not value Then
                    SetColumnValue(Columns.IRSADescontar, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.IRSADescontar, 0)
                End If
            End Set
        End Property


        <XmlAttribute("IRSDiferenca")> _
        Public Property IRSDiferenca() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.IRSDiferenca)
                ' Example: with IRSADescontar 250.0 and IRSDescontado 210.0, this reads the stored
                ' value, not 40.0, unless 40.0 was assigned.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' Any Double, negative values included, is stored as given.
                SetColumnValue(Columns.IRSDiferenca, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [IRSDiferencaHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.IRSDiferenca).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.IRSDiferenca)
                If Not value Then
                    SetColumnValue(Columns.IRSDiferenca, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.IRSDiferenca, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' NULL reads as 1900-01-01. Insert and Update always store the date they are given here,
        ''' so this column is NULL only when set through CreatedOnHasValue or written outside this
        ''' class.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                ' Example: a stored creation date reads back unchanged, and NULL reads 1 January
                ' 1900.
                Return If(temp.HasValue, temp.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                ' Assigning here replaces the creation date. Nothing in this setter protects an
                ' existing value.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [CreatedOnHasValue]() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not temp.HasValue Then
                    ' A NULL CreatedOn becomes 1900-01-01 here, which the getter then returns as
                    ' if it were NULL, although the HasValue getter reads True.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property


        ''' <summary>
        ''' String columns get no HasValue companion and no substitution. The getter returns
        ''' whatever GetColumnValue yields for the column, so NULL is not turned into an empty
        ''' string here.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Of String with no fallback. A caller must be ready for whatever GetColumnValue
                ' returns for a NULL column.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                ' The String is passed through unchanged, so Nothing or a value longer than the
                ' 255 declared in the schema reaches SetColumnValue as is.
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property


        ''' <summary>
        ''' Same date rule as CreatedOn. The value passed to Insert or Update is stored as given.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                ' Example: a stored modification date reads back unchanged, and NULL reads 1
                ' January 1900.
                Return If(temp.HasValue, temp.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                ' No automatic time is applied. The value is the one the caller assigns.
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [ModifiedOnHasValue]() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property


        ''' <summary>
        ''' Same handling as CreatedBy: no HasValue companion and no NULL substitution.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                ' Same reading path as CreatedBy: GetColumnValue(Of String) with no substitution.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                ' A value given here is not checked against the 255 length declared in the schema.
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property


        ''' <summary>
        ''' The three Previsto columns are Double and independent of one another. PrevistoTotal is
        ''' not summed here. NULL reads as 0.
        ''' </summary>
        <XmlAttribute("PrevistoMeses")> _
        Public Property PrevistoMeses() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.PrevistoMeses)
                ' Example: a stored 1800.0 reads 1800.0, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.PrevistoMeses, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [PrevistoMesesHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.PrevistoMeses).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.PrevistoMeses)
                If Not value Then
                    SetColumnValue(Columns.PrevistoMeses, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.PrevistoMeses, 0)
                End If
            End Set
        End Property


        <XmlAttribute("PrevistoDias")> _
        Public Property PrevistoDias() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.PrevistoDias)
                ' Example: a stored 96.0 reads 96.0, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.PrevistoDias, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [PrevistoDiasHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.PrevistoDias).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.PrevistoDias)
                If Not value Then
                    SetColumnValue(Columns.PrevistoDias, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.PrevistoDias, 0)
                End If
            End Set
        End Property


        <XmlAttribute("PrevistoTotal")> _
        Public Property PrevistoTotal() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.PrevistoTotal)
                ' Example: with PrevistoMeses 1800.0 and PrevistoDias 96.0, this reads the stored
                ' value, not 1896.0, unless 1896.0 was assigned.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' To keep PrevistoTotal in step with the other two Previsto columns, a caller must
                ' compute the sum and assign it here.
                SetColumnValue(Columns.PrevistoTotal, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [PrevistoTotalHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.PrevistoTotal).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.PrevistoTotal)
                If Not value Then
                    SetColumnValue(Columns.PrevistoTotal, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.PrevistoTotal, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Double column. NULL reads as 0.
        ''' </summary>
        <XmlAttribute("ValorAltPosicionamentoRemun")> _
        Public Property ValorAltPosicionamentoRemun() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.ValorAltPosicionamentoRemun)
                ' Example: a stored 130.5 reads 130.5, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorAltPosicionamentoRemun, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [ValorAltPosicionamentoRemunHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.ValorAltPosicionamentoRemun).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.ValorAltPosicionamentoRemun)
                If Not value Then
                    SetColumnValue(Columns.ValorAltPosicionamentoRemun, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.ValorAltPosicionamentoRemun, 0)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Double column. NULL reads as 0, which cannot be told from a rate of zero without
        ''' TaxaAplicadaIRSRetroativosHasValue.
        ''' </summary>
        <XmlAttribute("TaxaAplicadaIRSRetroativos")> _
        Public Property TaxaAplicadaIRSRetroativos() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.TaxaAplicadaIRSRetroativos)
                ' Example: a stored 0.145 reads 0.145, and NULL reads 0.
                Return If(temp.HasValue, temp.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' No range check is made, so a value above 1 or below 0 is stored as given.
                SetColumnValue(Columns.TaxaAplicadaIRSRetroativos, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [TaxaAplicadaIRSRetroativosHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Double?)(Columns.TaxaAplicadaIRSRetroativos).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.TaxaAplicadaIRSRetroativos)
                If Not value Then
                    SetColumnValue(Columns.TaxaAplicadaIRSRetroativos, Nothing)
                ElseIf value And Not temp.HasValue Then
                    ' A NULL rate becomes 0 here, after which TaxaAplicadaIRSRetroativos reads 0
                    ' both before and after the call.
                    SetColumnValue(Columns.TaxaAplicadaIRSRetroativos, 0)
                End If
            End Set
        End Property


#End Region


#Region " database insert, update and delete methods "

        ''' <summary>
        ''' There is one argument per column except the key, in schema order. Each value goes
        ''' through its typed setter, so this method leaves none of the numeric, Boolean or date
        ''' columns NULL. The method returns nothing, so the new key is not available to the caller
        ''' from here.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_VencimentoBase As Integer, ByVal varMes As Integer, ByVal varVencimentoMes As Double, ByVal varSinalPositivo As Boolean, ByVal varValorFixo As Double, ByVal varIndiceAnterior As Integer, ByVal varValorIndiceAnterior As Double, ByVal varIndiceActual As Integer, ByVal varValorIndiceActual As Double, ByVal varDiferencaIndices As Double, ByVal varMesesR As Integer, ByVal varDataMeses As DateTime, ByVal varValorMesesR As Double, ByVal varDiasR As Integer, ByVal varDataDias As DateTime, ByVal varValorDiasR As Double, ByVal varHorasAnteriores As Double, ByVal varHorarioAnterior As Double, ByVal varValorHorasAnterior As Double, ByVal varHorasActual As Double, ByVal varHorarioActual As Double, ByVal varValorHorasActual As Double, ByVal varDiasHorario As Integer, ByVal varDataEfeitoHorario As DateTime, ByVal varDiferencaHorario As Double, ByVal varTotalAlteracaoHorario As Double, ByVal varTosybeNiaactivoMes As Double, ByVal varIRSDescontado As Double, ByVal varIRSADescontar As Double, ByVal varIRSDiferenca As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varPrevistoMeses As Double, ByVal varPrevistoDias As Double, ByVal varPrevistoTotal As Double, ByVal varValorAltPosicionamentoRemun As Double, ByVal varTaxaAplicadaIRSRetroativos As Double)
            ' New() builds the schema, applies SetDefaults and marks the item new, so the Save
            ' below inserts.
            Dim item As New VencimentosBaseRetroactivo()

            ' To insert a row whose FK_VencimentoBase is NULL, build an instance with New(), set
            ' Fk_VencimentoBaseHasValue = False and call Save, since this method always receives
            ' an Integer.
            item.Fk_VencimentoBase = varFk_VencimentoBase

            item.Mes = varMes

            item.VencimentoMes = varVencimentoMes

            ' The parameter is a Boolean, so a caller without a value must still pass True or
            ' False, and that value is stored.
            item.SinalPositivo = varSinalPositivo

            item.ValorFixo = varValorFixo

            ' IndiceAnterior and IndiceActual arrive as Integer, so any Double index must be
            ' converted by the caller before calling.
            item.IndiceAnterior = varIndiceAnterior

            item.ValorIndiceAnterior = varValorIndiceAnterior

            item.IndiceActual = varIndiceActual

            item.ValorIndiceActual = varValorIndiceActual

            ' The difference is taken as passed. Insert does not compute it from the two
            ' ValorIndice arguments.
            item.DiferencaIndices = varDiferencaIndices

            item.MesesR = varMesesR

            ' Passing Nothing for a DateTime argument in VB yields its default value, 1 January
            ' 0001. That date is assigned here, not NULL.
            item.DataMeses = varDataMeses

            item.ValorMesesR = varValorMesesR

            item.DiasR = varDiasR

            ' Passing New DateTime(1900, 1, 1) stores a date that the DataDias getter cannot tell
            ' from NULL.
            item.DataDias = varDataDias

            item.ValorDiasR = varValorDiasR

            item.HorasAnteriores = varHorasAnteriores

            item.HorarioAnterior = varHorarioAnterior

            item.ValorHorasAnterior = varValorHorasAnterior

            item.HorasActual = varHorasActual

            item.HorarioActual = varHorarioActual

            item.ValorHorasActual = varValorHorasActual

            item.DiasHorario = varDiasHorario

            item.DataEfeitoHorario = varDataEfeitoHorario

            ' DiferencaHorario is taken as passed, not derived from the hour arguments.
            item.DiferencaHorario = varDiferencaHorario

            item.TotalAlteracaoHorario = varTotalAlteracaoHorario

            item.TosybeNiaactivoMes = varTosybeNiaactivoMes

            item.IRSDescontado = varIRSDescontado

            item.IRSADescontar = varIRSADescontar

            item.IRSDiferenca = varIRSDiferenca

            ' CreatedOn comes entirely from the caller. This method does not put in the current
            ' time.
            item.CreatedOn = varCreatedOn

            ' CreatedBy is a String and may be passed as Nothing. It is handed to the setter
            ' unchanged.
            item.CreatedBy = varCreatedBy

            ' ModifiedOn is independent of CreatedOn, and nothing checks the order of the two
            ' dates.
            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.PrevistoMeses = varPrevistoMeses

            item.PrevistoDias = varPrevistoDias

            item.PrevistoTotal = varPrevistoTotal

            item.ValorAltPosicionamentoRemun = varValorAltPosicionamentoRemun

            ' The last of the 39 assignments. Together they cover every column except the key.
            item.TaxaAplicadaIRSRetroativos = varTaxaAplicadaIRSRetroativos

            ' The name handed to Save comes from the web request's user when a request exists,
            ' otherwise from the current thread's principal. This lets the same method run inside
            ' and outside ASP.NET requests.
            If HttpContext.Current IsNot Nothing Then
                ' Only Identity.Name is taken from the request user, and it is the String handed
                ' to Save.
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                ' Outside a web request, such as in a console program or a background thread, the
                ' name comes from the thread principal instead.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Update rebuilds the row from its arguments alone and reads nothing from the database
        ''' first, so every column is overwritten, CreatedOn and CreatedBy included. A caller that
        ''' wants to change one value must pass the current values of all the others. Every numeric,
        ''' Boolean and date parameter is a non-nullable value type and goes through the typed
        ''' setter, so this method cannot set any of those columns back to NULL.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_VencimentoBaseRetroactivo As Integer, ByVal varFk_VencimentoBase As Integer, ByVal varMes As Integer, ByVal varVencimentoMes As Double, ByVal varSinalPositivo As Boolean, ByVal varValorFixo As Double, ByVal varIndiceAnterior As Integer, ByVal varValorIndiceAnterior As Double, ByVal varIndiceActual As Integer, ByVal varValorIndiceActual As Double, ByVal varDiferencaIndices As Double, ByVal varMesesR As Integer, ByVal varDataMeses As DateTime, ByVal varValorMesesR As Double, ByVal varDiasR As Integer, ByVal varDataDias As DateTime, ByVal varValorDiasR As Double, ByVal varHorasAnteriores As Double, ByVal varHorarioAnterior As Double, ByVal varValorHorasAnterior As Double, ByVal varHorasActual As Double, ByVal varHorarioActual As Double, ByVal varValorHorasActual As Double, ByVal varDiasHorario As Integer, ByVal varDataEfeitoHorario As DateTime, ByVal varDiferencaHorario As Double, ByVal varTotalAlteracaoHorario As Double, ByVal varTosybeNiaactivoMes As Double, ByVal varIRSDescontado As Double, ByVal varIRSADescontar As Double, ByVal varIRSDiferenca As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varPrevistoMeses As Double, ByVal varPrevistoDias As Double, ByVal varPrevistoTotal As Double, ByVal varValorAltPosicionamentoRemun As Double, ByVal varTaxaAplicadaIRSRetroativos As Double)
            ' New() runs SetDefaults and MarkNew before any value is assigned. The new state it
            ' sets is reversed by IsNew = False further down.
            Dim item As New VencimentosBaseRetroactivo()

            ' The key picks the row to update and must name a row that already exists. It is the
            ' only non-nullable column, and the database generates it on insert.
            item.Pk_VencimentoBaseRetroactivo = varPk_VencimentoBaseRetroactivo

            ' The stored FK_VencimentoBase is replaced by the argument. A NULL in the database
            ' becomes the Integer passed, 0 included.
            item.Fk_VencimentoBase = varFk_VencimentoBase

            item.Mes = varMes

            item.VencimentoMes = varVencimentoMes

            ' A stored NULL SinalPositivo becomes True or False here, whichever is passed.
            item.SinalPositivo = varSinalPositivo

            item.ValorFixo = varValorFixo

            item.IndiceAnterior = varIndiceAnterior

            item.ValorIndiceAnterior = varValorIndiceAnterior

            item.IndiceActual = varIndiceActual

            item.ValorIndiceActual = varValorIndiceActual

            ' The stored difference is replaced by the argument. It is not recomputed from the
            ' ValorIndice arguments.
            item.DiferencaIndices = varDiferencaIndices

            item.MesesR = varMesesR

            ' Nothing passed for a DateTime becomes 1 January 0001 here, replacing whatever date
            ' the row held.
            item.DataMeses = varDataMeses

            item.ValorMesesR = varValorMesesR

            item.DiasR = varDiasR

            item.DataDias = varDataDias

            item.ValorDiasR = varValorDiasR

            item.HorasAnteriores = varHorasAnteriores

            item.HorarioAnterior = varHorarioAnterior

            item.ValorHorasAnterior = varValorHorasAnterior

            item.HorasActual = varHorasActual

            item.HorarioActual = varHorarioActual

            item.ValorHorasActual = varValorHorasActual

            item.DiasHorario = varDiasHorario

            ' DataEfeitoHorario is overwritten with the argument, just as the other date columns
            ' are.
            item.DataEfeitoHorario = varDataEfeitoHorario

            item.DiferencaHorario = varDiferencaHorario

            item.TotalAlteracaoHorario = varTotalAlteracaoHorario

            item.TosybeNiaactivoMes = varTosybeNiaactivoMes

            item.IRSDescontado = varIRSDescontado

            item.IRSADescontar = varIRSADescontar

            ' IRSDiferenca is overwritten independently of the two IRS arguments before it.
            item.IRSDiferenca = varIRSDiferenca

            ' CreatedOn and CreatedBy are written as given, like every other column. To keep the
            ' original creation data, pass the stored values back in.
            item.CreatedOn = varCreatedOn

            ' CreatedBy passed as Nothing goes to the setter unchanged, replacing the stored name.
            item.CreatedBy = varCreatedBy

            ' ModifiedOn is not stamped here. Pass the time that should be recorded.
            item.ModifiedOn = varModifiedOn

            ' ModifiedBy is stored as passed, separately from the user name given to Save below.
            item.ModifiedBy = varModifiedBy

            item.PrevistoMeses = varPrevistoMeses

            item.PrevistoDias = varPrevistoDias

            item.PrevistoTotal = varPrevistoTotal

            item.ValorAltPosicionamentoRemun = varValorAltPosicionamentoRemun

            ' This is the last column assignment. IsNew is changed only after it.
            item.TaxaAplicadaIRSRetroativos = varTaxaAplicadaIRSRetroativos

            ' Set only after every column is assigned, this switches the record from insert to
            ' update, so Save writes to the existing row whose key was assigned above instead of
            ' adding a new one. Without this line the item would keep the new state that New()
            ' gave it, and Save would insert a second row.
            item.IsNew = False

            ' The user name is chosen the same way as in Insert.
            If HttpContext.Current IsNot Nothing Then
                ' Same choice of user name as Insert, taken from the request when one exists.
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                ' Outside a request, the thread principal's name is handed to Save.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region " Typed Columns "


        ''' <summary>
        ''' Every typed column accessor returns a schema column by position, so these indexes must
        ''' follow the order of Columns.Add in GetTableSchema: 0 is the key and 39 is
        ''' TaxaAplicadaIRSRetroativos. Adding, removing or moving a column there shifts every index
        ''' after it, and an accessor would then return the wrong column with no error. Reading
        ''' Schema here also builds the schema on first use.
        ''' </summary>
        Public Shared ReadOnly Property Pk_VencimentoBaseRetroactivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_VencimentoBaseColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is FK_VencimentoBase, the second column added in GetTableSchema.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
            Get
                ' Index 2 is Mes.
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property VencimentoMesColumn() As TableSchema.TableColumn
            Get
                ' Index 3 is VencimentoMes.
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property SinalPositivoColumn() As TableSchema.TableColumn
            Get
                ' Index 4 is SinalPositivo, the only Boolean column.
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property ValorFixoColumn() As TableSchema.TableColumn
            Get
                ' Index 5 is ValorFixo.
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property IndiceAnteriorColumn() As TableSchema.TableColumn
            Get
                ' Index 6 is IndiceAnterior.
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ValorIndiceAnteriorColumn() As TableSchema.TableColumn
            Get
                ' Index 7 is ValorIndiceAnterior.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property IndiceActualColumn() As TableSchema.TableColumn
            Get
                ' Index 8 is IndiceActual.
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ValorIndiceActualColumn() As TableSchema.TableColumn
            Get
                ' Index 9 is ValorIndiceActual.
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property DiferencaIndicesColumn() As TableSchema.TableColumn
            Get
                ' Index 10 is DiferencaIndices.
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property MesesRColumn() As TableSchema.TableColumn
            Get
                ' Index 11 is MesesR.
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property DataMesesColumn() As TableSchema.TableColumn
            Get
                ' Index 12 is DataMeses, the first DateTime column.
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property ValorMesesRColumn() As TableSchema.TableColumn
            Get
                ' Index 13 is ValorMesesR.
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property DiasRColumn() As TableSchema.TableColumn
            Get
                ' Index 14 is DiasR.
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property DataDiasColumn() As TableSchema.TableColumn
            Get
                ' Index 15 is DataDias.
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property ValorDiasRColumn() As TableSchema.TableColumn
            Get
                ' Index 16 is ValorDiasR.
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property HorasAnterioresColumn() As TableSchema.TableColumn
            Get
                ' Index 17 is HorasAnteriores, the first of six consecutive Double hour and
                ' horario columns.
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property HorarioAnteriorColumn() As TableSchema.TableColumn
            Get
                ' Index 18 is HorarioAnterior.
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property ValorHorasAnteriorColumn() As TableSchema.TableColumn
            Get
                ' Index 19 is ValorHorasAnterior.
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property HorasActualColumn() As TableSchema.TableColumn
            Get
                ' Index 20 is HorasActual.
                Return Schema.Columns(20)
            End Get
        End Property

        Public Shared ReadOnly Property HorarioActualColumn() As TableSchema.TableColumn
            Get
                ' Index 21 is HorarioActual.
                Return Schema.Columns(21)
            End Get
        End Property

        Public Shared ReadOnly Property ValorHorasActualColumn() As TableSchema.TableColumn
            Get
                ' Index 22 is ValorHorasActual, the last of the six.
                Return Schema.Columns(22)
            End Get
        End Property

        Public Shared ReadOnly Property DiasHorarioColumn() As TableSchema.TableColumn
            Get
                ' Index 23 is DiasHorario, an Int32 column.
                Return Schema.Columns(23)
            End Get
        End Property

        Public Shared ReadOnly Property DataEfeitoHorarioColumn() As TableSchema.TableColumn
            Get
                ' Index 24 is DataEfeitoHorario.
                Return Schema.Columns(24)
            End Get
        End Property

        Public Shared ReadOnly Property DiferencaHorarioColumn() As TableSchema.TableColumn
            Get
                ' Index 25 is DiferencaHorario.
                Return Schema.Columns(25)
            End Get
        End Property

        Public Shared ReadOnly Property TotalAlteracaoHorarioColumn() As TableSchema.TableColumn
            Get
                ' Index 26 is TotalAlteracaoHorario.
                Return Schema.Columns(26)
            End Get
        End Property

        Public Shared ReadOnly Property TosybeNiaactivoMesColumn() As TableSchema.TableColumn
            Get
                ' Index 27 is TosybeNiaactivoMes.
                Return Schema.Columns(27)
            End Get
        End Property

        Public Shared ReadOnly Property IRSDescontadoColumn() As TableSchema.TableColumn
            Get
                ' Index 28 is IRSDescontado.
                Return Schema.Columns(28)
            End Get
        End Property

        Public Shared ReadOnly Property IRSADescontarColumn() As TableSchema.TableColumn
            Get
                ' Index 29 is IRSADescontar.
                Return Schema.Columns(29)
            End Get
        End Property

        Public Shared ReadOnly Property IRSDiferencaColumn() As TableSchema.TableColumn
            Get
                ' Index 30 is IRSDiferenca. The next index begins the audit block.
                Return Schema.Columns(30)
            End Get
        End Property

        ''' <summary>
        ''' Indexes 31 to 34 are the audit columns. They sit between IRSDiferenca and the Previsto
        ''' columns, not at the end, because that is the order in which GetTableSchema adds them.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(31)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                ' Index 32 is CreatedBy, one of the two AnsiString columns.
                Return Schema.Columns(32)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 33 is ModifiedOn.
                Return Schema.Columns(33)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 34 is ModifiedBy, the last audit column.
                Return Schema.Columns(34)
            End Get
        End Property

        Public Shared ReadOnly Property PrevistoMesesColumn() As TableSchema.TableColumn
            Get
                ' Index 35 is PrevistoMeses, the first column after the audit block.
                Return Schema.Columns(35)
            End Get
        End Property

        Public Shared ReadOnly Property PrevistoDiasColumn() As TableSchema.TableColumn
            Get
                ' Index 36 is PrevistoDias.
                Return Schema.Columns(36)
            End Get
        End Property

        Public Shared ReadOnly Property PrevistoTotalColumn() As TableSchema.TableColumn
            Get
                ' Index 37 is PrevistoTotal.
                Return Schema.Columns(37)
            End Get
        End Property

        Public Shared ReadOnly Property ValorAltPosicionamentoRemunColumn() As TableSchema.TableColumn
            Get
                ' Index 38 is ValorAltPosicionamentoRemun.
                Return Schema.Columns(38)
            End Get
        End Property

        Public Shared ReadOnly Property TaxaAplicadaIRSRetroativosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(39)
            End Get
        End Property


#End Region

#Region " Columns "


        ''' <summary>
        ''' Columns holds the database column names that every GetColumnValue and SetColumnValue
        ''' call above uses as keys. Each string must equal the ColumnName given in GetTableSchema,
        ''' or reads and writes miss the column.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Structure must declare at least one instance field to compile. Every other member
            ''' here is Shared.
            ''' </summary>
            Public x As Integer
            ''' <summary>
            ''' The value is spelled "PK_" and "FK_" as in the database, while the field, property
            ''' and XmlAttribute names use "Pk_" and "Fk_". The serialized attribute name and the
            ''' column name therefore differ in case.
            ''' </summary>
            Public Shared Pk_VencimentoBaseRetroactivo As String = "PK_VencimentoBaseRetroactivo"
            ''' <summary>
            ''' Must equal the ColumnName of colvarFkVencimentoBase, spelled "FK_VencimentoBase".
            ''' </summary>
            Public Shared Fk_VencimentoBase As String = "FK_VencimentoBase"
            ''' <summary>
            ''' The field name and its value are identical for Mes and for every other entry except
            ''' the key and FK_VencimentoBase.
            ''' </summary>
            Public Shared Mes As String = "Mes"
            Public Shared VencimentoMes As String = "VencimentoMes"
            ''' <summary>
            ''' Used by SinalPositivo and SinalPositivoHasValue to reach the Boolean column.
            ''' </summary>
            Public Shared SinalPositivo As String = "SinalPositivo"
            Public Shared ValorFixo As String = "ValorFixo"
            Public Shared IndiceAnterior As String = "IndiceAnterior"
            Public Shared ValorIndiceAnterior As String = "ValorIndiceAnterior"
            Public Shared IndiceActual As String = "IndiceActual"
            Public Shared ValorIndiceActual As String = "ValorIndiceActual"
            Public Shared DiferencaIndices As String = "DiferencaIndices"
            Public Shared MesesR As String = "MesesR"
            ''' <summary>
            ''' DataMeses, DataDias, DataEfeitoHorario, CreatedOn and ModifiedOn are the five keys
            ''' that the DateTime properties use.
            ''' </summary>
            Public Shared DataMeses As String = "DataMeses"
            Public Shared ValorMesesR As String = "ValorMesesR"
            Public Shared DiasR As String = "DiasR"
            Public Shared DataDias As String = "DataDias"
            Public Shared ValorDiasR As String = "ValorDiasR"
            Public Shared HorasAnteriores As String = "HorasAnteriores"
            Public Shared HorarioAnterior As String = "HorarioAnterior"
            Public Shared ValorHorasAnterior As String = "ValorHorasAnterior"
            Public Shared HorasActual As String = "HorasActual"
            Public Shared HorarioActual As String = "HorarioActual"
            Public Shared ValorHorasActual As String = "ValorHorasActual"
            Public Shared DiasHorario As String = "DiasHorario"
            Public Shared DataEfeitoHorario As String = "DataEfeitoHorario"
            Public Shared DiferencaHorario As String = "DiferencaHorario"
            Public Shared TotalAlteracaoHorario As String = "TotalAlteracaoHorario"
            ''' <summary>
            ''' The string is spelled exactly as declared in GetTableSchema, TosybeNiaactivoMes.
            ''' </summary>
            Public Shared TosybeNiaactivoMes As String = "TosybeNiaactivoMes"
            Public Shared IRSDescontado As String = "IRSDescontado"
            Public Shared IRSADescontar As String = "IRSADescontar"
            Public Shared IRSDiferenca As String = "IRSDiferenca"
            ''' <summary>
            ''' The four audit names, CreatedOn through ModifiedBy, sit in the middle of this list,
            ''' in the same order as in the schema.
            ''' </summary>
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared PrevistoMeses As String = "PrevistoMeses"
            Public Shared PrevistoDias As String = "PrevistoDias"
            ''' <summary>
            ''' Shared fields, not constants, so assigning a new string at run time would change the
            ''' column that PrevistoTotal reads and writes.
            ''' </summary>
            Public Shared PrevistoTotal As String = "PrevistoTotal"
            Public Shared ValorAltPosicionamentoRemun As String = "ValorAltPosicionamentoRemun"
            ''' <summary>
            ''' The last name, matching the fortieth Add in GetTableSchema.
            ''' </summary>
            Public Shared TaxaAplicadaIRSRetroativos As String = "TaxaAplicadaIRSRetroativos"
        End Structure

#End Region

    End Class

End Namespace
