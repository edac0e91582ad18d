Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Record for one row of dbo.VencimentosBaseTipoFaltas. It holds one absence type for one
    ''' base-salary entry, with days, periods, amounts and adjustments per absence group, plus audit
    ''' columns. Nullable numeric and date columns are exposed as plain values with a paired
    ''' HasValue flag.
    ''' </summary>
    <System.Serializable()> _
    Public Class VencimentosBaseTipoFalta
        Inherits SubSonic.ActiveRecord(Of VencimentosBaseTipoFalta)
#Region " .ctors and Default Settings "

        ''' <summary>
        ''' Creates a new <see cref="VencimentosBaseTipoFalta"/> instance.
        ''' </summary>
        Public Sub New()
            ' SetSQLProps has to run first because the defaults and every column accessor depend
            ' on the table schema being built.
            SetSQLProps()
            ' SetDefaults runs before MarkNew, so the record already holds whatever values
            ' SetDefaults assigns when it is flagged new. A Save straight after construction
            ' therefore inserts a row carrying those values. The key constructor and the column
            ' constructor run the same defaulting step through InitSetDefaults and then overwrite
            ' it with loaded data.
            InitSetDefaults()
            ' MarkNew makes the first Save insert a row. Update later clears this flag so that
            ' Save updates instead.
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults. With False,
        ''' neither SetDefaults nor ForceDefaults runs.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            ' The shared schema has to exist before any defaulting step, because defaults are
            ' applied column by column and the column list exists only after GetTableSchema has
            ' run. On later instances this call costs only the IsSchemaInitialized check inside
            ' GetTableSchema.
            SetSQLProps()
            ' The flag chooses between two starting states. New(True) runs ForceDefaults and then
            ' MarkNew. New(False) goes straight to MarkNew, so the record gets no defaulting step
            ' at all and each column holds only what the caller sets before Save.
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            ' Both paths end here, so either flag value gives a record flagged new. Its first Save
            ' takes the insert path, the same as a record from the parameterless constructor.
            MarkNew()
        End Sub


        ''' <summary>
        ''' Wraps SetDefaults so that the key and column constructors apply defaults the same way as
        ''' the parameterless one.
        ''' </summary>
        Private Sub InitSetDefaults()
            ' Me.SetDefaults is the ActiveRecord step that fills column defaults. The
            ' parameterless, key and column constructors all reach it through this one private
            ' method, so a change to how defaults are applied reaches all three at once. The
            ' Boolean constructor never calls it.
            Me.SetDefaults()
        End Sub

        ''' <summary>
        ''' Initializes a new instance of the <see cref="VencimentosBaseTipoFalta"/> class.
        ''' </summary>
        ''' <param name="keyID">The key ID.</param>
        Public Sub New(ByVal keyID As Object)
            ' Defaults are applied first and then replaced by the values loaded for keyID. This
            ' constructor does not call MarkNew.
            SetSQLProps()
            ' LoadByKey compares keyID with PK_VencimentoBaseTipoFalta, the only column flagged
            ' IsPrimaryKey in GetTableSchema. keyID should therefore be an Integer key value, for
            ' example New VencimentosBaseTipoFalta(42) to load the row whose key is 42.
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Initializes a new instance of the <see cref="VencimentosBaseTipoFalta"/> class.
        ''' </summary>
        ''' <param name="columnName">Name of the column.</param>
        ''' <param name="columnValue">The column value.</param>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            ' Works like the key constructor but loads by any column. columnName should be one of
            ' the names in Columns.
            SetSQLProps()
            ' The order matches the key constructor: the schema is built, the defaults are
            ' applied, and then the load replaces them.
            InitSetDefaults()
            ' Pass a name from Columns, such as Columns.Tipo, rather than a typed literal. The
            ' lookup is by string, so a misspelt literal still compiles but matches no column.
            ' Whatever the number of matching rows, this constructor fills only this one record.
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' This method is Shared, so the schema is built once for the class rather than once per
        ''' instance.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            ' The constructors and the Schema property all reach GetTableSchema through this call,
            ' so it is the single entry point for building the schema. The work inside
            ' GetTableSchema is guarded, so calling this from every constructor does the building
            ' only on the first call.
            GetTableSchema()
        End Sub

#End Region

#Region " Schema and Query Accessor  "

        ''' <summary>
        ''' Every property accessor looks up values by these names. Each one must equal the
        ''' ColumnName given in GetTableSchema, or reads and writes miss the column.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance member, and this field
            ''' meets that rule. The column names are the Shared String fields below. They are read
            ''' through the type itself, as in Columns.Tipo, and no Columns value is ever created.
            ''' </summary>
            Public x As Integer
            ''' <summary>
            ''' The field name is spelt Pk_ but its value is PK_, which matches the ColumnName set
            ''' in GetTableSchema. Only the string has to match the stored spelling. Other code
            ''' compiles against the field name.
            ''' </summary>
            Public Shared Pk_VencimentoBaseTipoFalta As String = "PK_VencimentoBaseTipoFalta"
            ''' <summary>
            ''' This follows the key's pattern: Fk_ in the field name and FK_ in the stored name.
            ''' From here on, each value is spelt exactly like its field name.
            ''' </summary>
            Public Shared Fk_VencimentoBase As String = "FK_VencimentoBase"
            Public Shared Tipo As String = "Tipo"
            Public Shared Descricao As String = "Descricao"
            ''' <summary>
            ''' Dias, Tempos and Valor make up the main absence group. The partial,
            ''' family-assistance, DL14D and parental part-time groups below each repeat this day,
            ''' period and amount trio and add one adjustment column.
            ''' </summary>
            Public Shared Dias As String = "Dias"
            Public Shared Tempos As String = "Tempos"
            Public Shared Valor As String = "Valor"
            ''' <summary>
            ''' The four audit names sit between Valor and ValorAlteracoes here. They take the same
            ''' position in the schema, at indices 7 to 10.
            ''' </summary>
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            ''' <summary>
            ''' ValorAlteracoes belongs to the main group but is declared after the audit columns.
            ''' It therefore sits at schema index 11 rather than next to Valor.
            ''' </summary>
            Public Shared ValorAlteracoes As String = "ValorAlteracoes"
            Public Shared DiasParcial As String = "DiasParcial"
            Public Shared TemposParcial As String = "TemposParcial"
            Public Shared ValorParcial As String = "ValorParcial"
            Public Shared ValorParcialAlteracoes As String = "ValorParcialAlteracoes"
            Public Shared DiasAssistFamiliar As String = "DiasAssistFamiliar"
            Public Shared TemposAssistFamiliar As String = "TemposAssistFamiliar"
            Public Shared ValorAssistFamiliar As String = "ValorAssistFamiliar"
            Public Shared ValorAssistFamiliarAlteracoes As String = "ValorAssistFamiliarAlteracoes"
            ''' <summary>
            ''' The underscore and the DL14D suffix are part of the stored names, so the string
            ''' values must keep them exactly as written.
            ''' </summary>
            Public Shared DiasAssistFamiliar_DL14D As String = "DiasAssistFamiliar_DL14D"
            Public Shared TemposAssistFamiliar_DL14D As String = "TemposAssistFamiliar_DL14D"
            Public Shared ValorAssistFamiliar_DL14D As String = "ValorAssistFamiliar_DL14D"
            ''' <summary>
            ''' The suffix here is Alt, not Alteracoes. This shorter name is also the stored column
            ''' name, and the property and the Insert and Update arguments use the same shortening.
            ''' </summary>
            Public Shared ValorAssistFamiliarAlt_DL14D As String = "ValorAssistFamiliarAlt_DL14D"
            Public Shared DiasParentTempParcial As String = "DiasParentTempParcial"
            Public Shared TemposParentTempParcial As String = "TemposParentTempParcial"
            Public Shared ValorParentTempParcial As String = "ValorParentTempParcial"
            Public Shared ValorParentTempParcialAlt As String = "ValorParentTempParcialAlt"
        End Structure

#End Region

#Region " Props "

        ''' <summary>
        ''' The schema is built on first use, so CreateQuery and the column properties work before
        ''' any instance is constructed.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' The test is on BaseSchema itself, so a caller that reads Schema before any
                ' instance exists still gets a built table. When BaseSchema is Nothing,
                ' SetSQLProps runs, and GetTableSchema fills BaseSchema.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                ' BaseSchema is Shared, so every caller gets the same Table object. Anything done
                ' to its Columns collection is seen by all instances and by every query built
                ' through CreateQuery.
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the table description once. It creates one TableColumn for each of the 28 stored
        ''' columns, and the order of the Add calls fixes each column's index. It then stores the
        ''' result as BaseSchema and registers it with the named provider, so queries can find the
        ''' table by name.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' The schema is built only once. Later calls see IsSchemaInitialized and return
            ' without touching BaseSchema or the provider again.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table
                ' The table name and the provider name must match the AddSchema call at the end of
                ' this block. That call registers this schema under the table name for that
                ' provider.
                schema = New TableSchema.Table("VencimentosBaseTipoFaltas", TableType.Table, DataService.GetInstance("SubSonicProviderFenneZa"))
                ' The collection starts empty and each Add below appends to it. After the last Add
                ' it holds 28 columns, at indices 0 to 27.
                schema.Columns = New TableSchema.TableColumnCollection()
                ' The owning schema is stored with the table name, so the table is described as
                ' dbo.VencimentosBaseTipoFaltas.
                schema.SchemaName = "dbo"
                'columns
                Dim colvarPkVencimentoBaseTipoFalta As New TableSchema.TableColumn(schema)
                ' This ColumnName must equal Columns.Pk_VencimentoBaseTipoFalta exactly, including
                ' the upper-case PK, because the Pk property looks its value up by that string.
                colvarPkVencimentoBaseTipoFalta.ColumnName = "PK_VencimentoBaseTipoFalta"
                colvarPkVencimentoBaseTipoFalta.DataType = DbType.Int32
                ' MaxLength is 0 for every numeric and date column in this schema. Only the three
                ' AnsiString columns set a length, and each of them uses 255.
                colvarPkVencimentoBaseTipoFalta.MaxLength = 0
                ' The database assigns this value on insert. Insert never sets it, and Update
                ' relies on it to find the row.
                colvarPkVencimentoBaseTipoFalta.AutoIncrement = True
                ' This is the only non-nullable column. The other 27 are all declared IsNullable =
                ' True, which is why most properties have a paired HasValue flag.
                colvarPkVencimentoBaseTipoFalta.IsNullable = False
                colvarPkVencimentoBaseTipoFalta.IsPrimaryKey = True
                colvarPkVencimentoBaseTipoFalta.IsForeignKey = False
                ' IsReadOnly is False even for this auto-increment key, so the Pk property setter
                ' can assign it. Update relies on that assignment to name the row it writes.
                colvarPkVencimentoBaseTipoFalta.IsReadOnly = False
                ' The primary key is added first, so it is index 0. The order of the Add calls
                ' below fixes every index used in the Return Column region.
                schema.Columns.Add(colvarPkVencimentoBaseTipoFalta)

                ' Index 1. The type is Int32, like the key, but this column allows a missing
                ' value.
                Dim colvarFkVencimentoBase As New TableSchema.TableColumn(schema)
                colvarFkVencimentoBase.ColumnName = "FK_VencimentoBase"
                colvarFkVencimentoBase.DataType = DbType.Int32
                colvarFkVencimentoBase.MaxLength = 0
                ' There is no auto-increment here, so the value is always whatever the caller
                ' assigns through the Fk_VencimentoBase property or the Insert and Update
                ' arguments.
                colvarFkVencimentoBase.AutoIncrement = False
                ' This column is nullable and is not flagged as a foreign key here. The
                ' Fk_VencimentoBase property reads a NULL in this column as 0.
                colvarFkVencimentoBase.IsNullable = True
                colvarFkVencimentoBase.IsPrimaryKey = False
                colvarFkVencimentoBase.IsForeignKey = False
                colvarFkVencimentoBase.IsReadOnly = False
                schema.Columns.Add(colvarFkVencimentoBase)

                ' Index 2. The schema puts no range on Tipo, and this class accepts any Integer
                ' the caller assigns.
                Dim colvarTipo As New TableSchema.TableColumn(schema)
                colvarTipo.ColumnName = "Tipo"
                colvarTipo.DataType = DbType.Int32
                colvarTipo.MaxLength = 0
                colvarTipo.AutoIncrement = False
                colvarTipo.IsNullable = True
                colvarTipo.IsPrimaryKey = False
                colvarTipo.IsForeignKey = False
                colvarTipo.IsReadOnly = False
                schema.Columns.Add(colvarTipo)

                ' Index 3, the first of the three text columns. The other two are the audit name
                ' columns at indices 8 and 10.
                Dim colvarDescricao As New TableSchema.TableColumn(schema)
                colvarDescricao.ColumnName = "Descricao"
                ' Non-Unicode text of up to 255 characters. CreatedBy and ModifiedBy use the same
                ' type and length.
                colvarDescricao.DataType = DbType.AnsiString
                colvarDescricao.MaxLength = 255
                colvarDescricao.AutoIncrement = False
                colvarDescricao.IsNullable = True
                colvarDescricao.IsPrimaryKey = False
                colvarDescricao.IsForeignKey = False
                colvarDescricao.IsReadOnly = False
                schema.Columns.Add(colvarDescricao)

                ' Index 4, the start of the main group. It runs Dias, Tempos and Valor at indices
                ' 4 to 6, and its adjustment, ValorAlteracoes, comes later at index 11.
                Dim colvarDias As New TableSchema.TableColumn(schema)
                colvarDias.ColumnName = "Dias"
                ' Day counts are whole numbers. The periods and amounts that follow are Double, so
                ' those can hold fractional values.
                colvarDias.DataType = DbType.Int32
                colvarDias.MaxLength = 0
                colvarDias.AutoIncrement = False
                colvarDias.IsNullable = True
                colvarDias.IsPrimaryKey = False
                colvarDias.IsForeignKey = False
                colvarDias.IsReadOnly = False
                schema.Columns.Add(colvarDias)

                Dim colvarTempos As New TableSchema.TableColumn(schema)
                colvarTempos.ColumnName = "Tempos"
                ' Tempos is Double, so a count such as 1.5 periods is kept as 1.5. Dias is Int32
                ' and needs a whole number.
                colvarTempos.DataType = DbType.Double
                colvarTempos.MaxLength = 0
                colvarTempos.AutoIncrement = False
                colvarTempos.IsNullable = True
                colvarTempos.IsPrimaryKey = False
                colvarTempos.IsForeignKey = False
                colvarTempos.IsReadOnly = False
                schema.Columns.Add(colvarTempos)

                Dim colvarValor As New TableSchema.TableColumn(schema)
                colvarValor.ColumnName = "Valor"
                ' Amounts are binary floating point, so sums can carry rounding. For example, 0.1
                ' + 0.2 gives 0.30000000000000004 rather than exactly 0.3.
                colvarValor.DataType = DbType.Double
                colvarValor.MaxLength = 0
                colvarValor.AutoIncrement = False
                colvarValor.IsNullable = True
                colvarValor.IsPrimaryKey = False
                colvarValor.IsForeignKey = False
                colvarValor.IsReadOnly = False
                schema.Columns.Add(colvarValor)

                ' Index 7, the first of the four audit columns, which run through index 10.
                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' When this column is NULL, the CreatedOn property reports 1 January 1900.
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schema.Columns.Add(colvarCreatedOn)

                ' Index 8. Both audit name columns share the AnsiString type and the 255 length of
                ' Descricao.
                Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 255
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                ' Index 9. ModifiedOn matches CreatedOn in type and nullability, and its property
                ' uses the same 1900 fallback when reading.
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
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                Dim colvarValorAlteracoes As New TableSchema.TableColumn(schema)
                colvarValorAlteracoes.ColumnName = "ValorAlteracoes"
                ' Index 11. This adjustment belongs to the main group but is added after the four
                ' audit columns. That is why its index is 11 and not 7.
                colvarValorAlteracoes.DataType = DbType.Double
                colvarValorAlteracoes.MaxLength = 0
                colvarValorAlteracoes.AutoIncrement = False
                colvarValorAlteracoes.IsNullable = True
                colvarValorAlteracoes.IsPrimaryKey = False
                colvarValorAlteracoes.IsForeignKey = False
                colvarValorAlteracoes.IsReadOnly = False
                schema.Columns.Add(colvarValorAlteracoes)

                Dim colvarDiasParcial As New TableSchema.TableColumn(schema)
                colvarDiasParcial.ColumnName = "DiasParcial"
                ' Index 12 begins the part-time group. It fills indices 12 to 15 in the order
                ' days, periods, amount, adjustment.
                colvarDiasParcial.DataType = DbType.Int32
                colvarDiasParcial.MaxLength = 0
                colvarDiasParcial.AutoIncrement = False
                colvarDiasParcial.IsNullable = True
                colvarDiasParcial.IsPrimaryKey = False
                colvarDiasParcial.IsForeignKey = False
                colvarDiasParcial.IsReadOnly = False
                schema.Columns.Add(colvarDiasParcial)

                Dim colvarTemposParcial As New TableSchema.TableColumn(schema)
                colvarTemposParcial.ColumnName = "TemposParcial"
                colvarTemposParcial.DataType = DbType.Double
                colvarTemposParcial.MaxLength = 0
                colvarTemposParcial.AutoIncrement = False
                colvarTemposParcial.IsNullable = True
                colvarTemposParcial.IsPrimaryKey = False
                colvarTemposParcial.IsForeignKey = False
                colvarTemposParcial.IsReadOnly = False
                schema.Columns.Add(colvarTemposParcial)

                Dim colvarValorParcial As New TableSchema.TableColumn(schema)
                colvarValorParcial.ColumnName = "ValorParcial"
                colvarValorParcial.DataType = DbType.Double
                colvarValorParcial.MaxLength = 0
                colvarValorParcial.AutoIncrement = False
                colvarValorParcial.IsNullable = True
                colvarValorParcial.IsPrimaryKey = False
                colvarValorParcial.IsForeignKey = False
                colvarValorParcial.IsReadOnly = False
                schema.Columns.Add(colvarValorParcial)

                Dim colvarValorParcialAlteracoes As New TableSchema.TableColumn(schema)
                colvarValorParcialAlteracoes.ColumnName = "ValorParcialAlteracoes"
                colvarValorParcialAlteracoes.DataType = DbType.Double
                colvarValorParcialAlteracoes.MaxLength = 0
                colvarValorParcialAlteracoes.AutoIncrement = False
                colvarValorParcialAlteracoes.IsNullable = True
                colvarValorParcialAlteracoes.IsPrimaryKey = False
                colvarValorParcialAlteracoes.IsForeignKey = False
                colvarValorParcialAlteracoes.IsReadOnly = False
                schema.Columns.Add(colvarValorParcialAlteracoes)

                Dim colvarDiasAssistFamiliar As New TableSchema.TableColumn(schema)
                colvarDiasAssistFamiliar.ColumnName = "DiasAssistFamiliar"
                ' Index 16 begins the family-assistance group. It fills indices 16 to 19 in the
                ' same days, periods, amount, adjustment order.
                colvarDiasAssistFamiliar.DataType = DbType.Int32
                colvarDiasAssistFamiliar.MaxLength = 0
                colvarDiasAssistFamiliar.AutoIncrement = False
                colvarDiasAssistFamiliar.IsNullable = True
                colvarDiasAssistFamiliar.IsPrimaryKey = False
                colvarDiasAssistFamiliar.IsForeignKey = False
                colvarDiasAssistFamiliar.IsReadOnly = False
                schema.Columns.Add(colvarDiasAssistFamiliar)

                Dim colvarTemposAssistFamiliar As New TableSchema.TableColumn(schema)
                colvarTemposAssistFamiliar.ColumnName = "TemposAssistFamiliar"
                colvarTemposAssistFamiliar.DataType = DbType.Double
                colvarTemposAssistFamiliar.MaxLength = 0
                colvarTemposAssistFamiliar.AutoIncrement = False
                colvarTemposAssistFamiliar.IsNullable = True
                colvarTemposAssistFamiliar.IsPrimaryKey = False
                colvarTemposAssistFamiliar.IsForeignKey = False
                colvarTemposAssistFamiliar.IsReadOnly = False
                schema.Columns.Add(colvarTemposAssistFamiliar)

                Dim colvarValorAssistFamiliar As New TableSchema.TableColumn(schema)
                colvarValorAssistFamiliar.ColumnName = "ValorAssistFamiliar"
                colvarValorAssistFamiliar.DataType = DbType.Double
                colvarValorAssistFamiliar.MaxLength = 0
                colvarValorAssistFamiliar.AutoIncrement = False
                colvarValorAssistFamiliar.IsNullable = True
                colvarValorAssistFamiliar.IsPrimaryKey = False
                colvarValorAssistFamiliar.IsForeignKey = False
                colvarValorAssistFamiliar.IsReadOnly = False
                schema.Columns.Add(colvarValorAssistFamiliar)

                Dim colvarValorAssistFamiliarAlteracoes As New TableSchema.TableColumn(schema)
                colvarValorAssistFamiliarAlteracoes.ColumnName = "ValorAssistFamiliarAlteracoes"
                colvarValorAssistFamiliarAlteracoes.DataType = DbType.Double
                colvarValorAssistFamiliarAlteracoes.MaxLength = 0
                colvarValorAssistFamiliarAlteracoes.AutoIncrement = False
                colvarValorAssistFamiliarAlteracoes.IsNullable = True
                colvarValorAssistFamiliarAlteracoes.IsPrimaryKey = False
                colvarValorAssistFamiliarAlteracoes.IsForeignKey = False
                colvarValorAssistFamiliarAlteracoes.IsReadOnly = False
                schema.Columns.Add(colvarValorAssistFamiliarAlteracoes)

                Dim colvarDiasAssistFamiliar_DL14D As New TableSchema.TableColumn(schema)
                colvarDiasAssistFamiliar_DL14D.ColumnName = "DiasAssistFamiliar_DL14D"
                ' Index 20. The DL14D group repeats the same four types: Int32 days followed by
                ' three Double columns.
                colvarDiasAssistFamiliar_DL14D.DataType = DbType.Int32
                colvarDiasAssistFamiliar_DL14D.MaxLength = 0
                colvarDiasAssistFamiliar_DL14D.AutoIncrement = False
                colvarDiasAssistFamiliar_DL14D.IsNullable = True
                colvarDiasAssistFamiliar_DL14D.IsPrimaryKey = False
                colvarDiasAssistFamiliar_DL14D.IsForeignKey = False
                colvarDiasAssistFamiliar_DL14D.IsReadOnly = False
                schema.Columns.Add(colvarDiasAssistFamiliar_DL14D)

                Dim colvarTemposAssistFamiliar_DL14D As New TableSchema.TableColumn(schema)
                colvarTemposAssistFamiliar_DL14D.ColumnName = "TemposAssistFamiliar_DL14D"
                colvarTemposAssistFamiliar_DL14D.DataType = DbType.Double
                colvarTemposAssistFamiliar_DL14D.MaxLength = 0
                colvarTemposAssistFamiliar_DL14D.AutoIncrement = False
                colvarTemposAssistFamiliar_DL14D.IsNullable = True
                colvarTemposAssistFamiliar_DL14D.IsPrimaryKey = False
                colvarTemposAssistFamiliar_DL14D.IsForeignKey = False
                colvarTemposAssistFamiliar_DL14D.IsReadOnly = False
                schema.Columns.Add(colvarTemposAssistFamiliar_DL14D)

                Dim colvarValorAssistFamiliar_DL14D As New TableSchema.TableColumn(schema)
                colvarValorAssistFamiliar_DL14D.ColumnName = "ValorAssistFamiliar_DL14D"
                colvarValorAssistFamiliar_DL14D.DataType = DbType.Double
                colvarValorAssistFamiliar_DL14D.MaxLength = 0
                colvarValorAssistFamiliar_DL14D.AutoIncrement = False
                colvarValorAssistFamiliar_DL14D.IsNullable = True
                colvarValorAssistFamiliar_DL14D.IsPrimaryKey = False
                colvarValorAssistFamiliar_DL14D.IsForeignKey = False
                colvarValorAssistFamiliar_DL14D.IsReadOnly = False
                schema.Columns.Add(colvarValorAssistFamiliar_DL14D)

                Dim colvarValorAssistFamiliarAlt_DL14D As New TableSchema.TableColumn(schema)
                colvarValorAssistFamiliarAlt_DL14D.ColumnName = "ValorAssistFamiliarAlt_DL14D"
                colvarValorAssistFamiliarAlt_DL14D.DataType = DbType.Double
                colvarValorAssistFamiliarAlt_DL14D.MaxLength = 0
                colvarValorAssistFamiliarAlt_DL14D.AutoIncrement = False
                colvarValorAssistFamiliarAlt_DL14D.IsNullable = True
                colvarValorAssistFamiliarAlt_DL14D.IsPrimaryKey = False
                colvarValorAssistFamiliarAlt_DL14D.IsForeignKey = False
                colvarValorAssistFamiliarAlt_DL14D.IsReadOnly = False
                schema.Columns.Add(colvarValorAssistFamiliarAlt_DL14D)

                Dim colvarDiasParentTempParcial As New TableSchema.TableColumn(schema)
                colvarDiasParentTempParcial.ColumnName = "DiasParentTempParcial"
                ' Index 24, the start of the parental part-time group. It again has Int32 days
                ' followed by three Doubles.
                colvarDiasParentTempParcial.DataType = DbType.Int32
                colvarDiasParentTempParcial.MaxLength = 0
                colvarDiasParentTempParcial.AutoIncrement = False
                colvarDiasParentTempParcial.IsNullable = True
                colvarDiasParentTempParcial.IsPrimaryKey = False
                colvarDiasParentTempParcial.IsForeignKey = False
                colvarDiasParentTempParcial.IsReadOnly = False
                schema.Columns.Add(colvarDiasParentTempParcial)

                Dim colvarTemposParentTempParcial As New TableSchema.TableColumn(schema)
                colvarTemposParentTempParcial.ColumnName = "TemposParentTempParcial"
                colvarTemposParentTempParcial.DataType = DbType.Double
                colvarTemposParentTempParcial.MaxLength = 0
                colvarTemposParentTempParcial.AutoIncrement = False
                colvarTemposParentTempParcial.IsNullable = True
                colvarTemposParentTempParcial.IsPrimaryKey = False
                colvarTemposParentTempParcial.IsForeignKey = False
                colvarTemposParentTempParcial.IsReadOnly = False
                schema.Columns.Add(colvarTemposParentTempParcial)

                Dim colvarValorParentTempParcial As New TableSchema.TableColumn(schema)
                colvarValorParentTempParcial.ColumnName = "ValorParentTempParcial"
                colvarValorParentTempParcial.DataType = DbType.Double
                colvarValorParentTempParcial.MaxLength = 0
                colvarValorParentTempParcial.AutoIncrement = False
                colvarValorParentTempParcial.IsNullable = True
                colvarValorParentTempParcial.IsPrimaryKey = False
                colvarValorParentTempParcial.IsForeignKey = False
                colvarValorParentTempParcial.IsReadOnly = False
                schema.Columns.Add(colvarValorParentTempParcial)

                Dim colvarValorParentTempParcialAlt As New TableSchema.TableColumn(schema)
                colvarValorParentTempParcialAlt.ColumnName = "ValorParentTempParcialAlt"
                ' Index 27. This is the last column added, so 27 is the highest index that the
                ' Return Column properties can use.
                colvarValorParentTempParcialAlt.DataType = DbType.Double
                colvarValorParentTempParcialAlt.MaxLength = 0
                colvarValorParentTempParcialAlt.AutoIncrement = False
                colvarValorParentTempParcialAlt.IsNullable = True
                colvarValorParentTempParcialAlt.IsPrimaryKey = False
                colvarValorParentTempParcialAlt.IsForeignKey = False
                colvarValorParentTempParcialAlt.IsReadOnly = False
                schema.Columns.Add(colvarValorParentTempParcialAlt)

                ' BaseSchema is set before the provider registration, so the Schema property
                ' returns this instance from here on.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderFenneZa").AddSchema("VencimentosBaseTipoFaltas", schema)
            End If
        End Sub

        ''' <summary>
        ''' The query targets this table through the schema. Reading Schema builds the schema first
        ''' if needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            ' Each call returns a new Query built on the shared schema, so conditions added to one
            ' query never carry over to the next.
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"
        ''' <summary>
        ''' XmlSerializer writes the key as an XML attribute. The column is not nullable, so there
        ''' is no HasValue companion.
        ''' </summary>
        <XmlAttribute("Pk_VencimentoBaseTipoFalta")> _
        Public Property Pk_VencimentoBaseTipoFalta() As Integer
            Get
                ' The primary key is not nullable, so it is read directly as Integer with no
                ' fallback.
                Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoBaseTipoFalta)
            End Get
            Set(ByVal value As Integer)
                ' Assigning a key to a record that is still flagged new does not turn its Save
                ' into an update. For that reason, Update assigns the key and then clears IsNew.
                SetColumnValue(Columns.Pk_VencimentoBaseTipoFalta, value)
            End Set
        End Property

        ''' <summary>
        ''' This is written as the attribute Fk_VencimentoBase. The getter substitutes 0 for NULL,
        ''' so the XML form cannot tell NULL from a stored 0.
        ''' </summary>
        <XmlAttribute("Fk_VencimentoBase")> _
        Public Property Fk_VencimentoBase() As Integer
            Get
                ' The column is read as Integer? so that NULL stays visible as an empty value for
                ' the HasValue test on the next line.
                Dim FkVencimentoBase As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_VencimentoBase)
                ' NULL reads as 0. A row with no FK_VencimentoBase therefore looks the same as one
                ' storing 0. Check Fk_VencimentoBaseHasValue to tell them apart.
                Return If(FkVencimentoBase.HasValue, FkVencimentoBase.Value, 0)
            End Get
            Set(ByVal value As Integer)
                ' Any Integer assigned here, 0 included, makes the column non-NULL. For example,
                ' after Fk_VencimentoBase = 0, Fk_VencimentoBaseHasValue reads True.
                SetColumnValue(Columns.Fk_VencimentoBase, value)
            End Set
        End Property

        ''' <summary>
        ''' This flag is not serialized; only the value attribute is. A NULL column is therefore
        ''' written to XML as 0 and reads back as a stored 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_VencimentoBaseHasValue() As Boolean
            Get
                ' Gives True whenever the column holds a number, whatever that number is. Only
                ' NULL gives False.
                Dim FkVencimentoBase As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_VencimentoBase)
                If FkVencimentoBase.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read first so that True leaves a stored number alone. For
                ' example, stored 12 and set True stays 12. Stored NULL and set True becomes 0.
                ' Any state set False becomes NULL.
                Dim FkVencimentoBase As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_VencimentoBase)
                ' False always clears the column to NULL.
                If Not value Then
                    ' DirectCast(Nothing, Integer?) produces an Integer? with no value. Passing
                    ' that value is what returns the column to NULL.
                    SetColumnValue(Columns.Fk_VencimentoBase, DirectCast(Nothing, Integer?))
                ElseIf value And Not FkVencimentoBase.HasValue Then
                    ' True on a NULL column stores 0, the same number the getter was already
                    ' reporting.
                    SetColumnValue(Columns.Fk_VencimentoBase, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' This is written as an XML attribute. TipoHasValue is XmlIgnore, so a NULL Tipo goes out
        ''' through XML as 0.
        ''' </summary>
        <XmlAttribute("Tipo")> _
        Public Property Tipo() As Integer
            Get
                Dim TmpTipo As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Tipo)
                ' A NULL Tipo reads as 0, so 0 cannot be told apart from a missing type without
                ' TipoHasValue.
                Return If(TmpTipo.HasValue, TmpTipo.Value, 0)
            End Get
            Set(ByVal value As Integer)
                ' Any Integer, 0 included, makes Tipo non-NULL. Only TipoHasValue = False clears
                ' it.
                SetColumnValue(Columns.Tipo, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TipoHasValue() As Boolean
            Get
                ' Separates NULL from any stored number, 0 included. The Tipo getter alone cannot
                ' make this distinction.
                Dim TmpTipo As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Tipo)
                If TmpTipo.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read before deciding, so that True on a stored type keeps
                ' that type.
                Dim TmpTipo As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Tipo)
                If Not value Then
                    ' Clearing the flag writes NULL. Setting it back to True then stores 0, not
                    ' the earlier value.
                    SetColumnValue(Columns.Tipo, DirectCast(Nothing, Integer?))
                ElseIf value And Not TmpTipo.HasValue Then
                    ' This runs only when the flag is True and Tipo was NULL. True on an existing
                    ' Tipo changes nothing.
                    SetColumnValue(Columns.Tipo, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Descricao has no HasValue companion because a String can hold Nothing itself.
        ''' XmlSerializer leaves out an attribute whose value is Nothing.
        ''' </summary>
        <XmlAttribute("Descricao")> _
        Public Property Descricao() As String
            Get
                ' Strings come back exactly as stored, so a NULL description is Nothing, not an
                ' empty string.
                Return GetColumnValue(Of String)(Columns.Descricao)
            End Get
            Set(ByVal value As String)
                ' Nothing stores NULL. An empty string is a separate, non-NULL value.
                SetColumnValue(Columns.Descricao, value)
            End Set
        End Property

        ''' <summary>
        ''' Dias is written as an XML attribute, like the other numeric columns, and DiasHasValue
        ''' stays out of the XML.
        ''' </summary>
        <XmlAttribute("Dias")> _
        Public Property Dias() As Integer
            Get
                Dim TmpDias As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Dias)
                ' A NULL day count reads as 0. The setter always stores a number, so NULL can only
                ' be written through DiasHasValue.
                Return If(TmpDias.HasValue, TmpDias.Value, 0)
            End Get
            Set(ByVal value As Integer)
                ' For example, after Dias = 0, DiasHasValue reads True. A NULL column also reads 0
                ' through Dias, but DiasHasValue then reads False.
                SetColumnValue(Columns.Dias, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DiasHasValue() As Boolean
            Get
                ' Gives True for any stored day count, including 0 and negative numbers. This
                ' class puts no range on Dias.
                Dim TmpDias As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Dias)
                If TmpDias.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read first so that True keeps an existing day count.
                Dim TmpDias As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Dias)
                If Not value Then
                    ' Returns the day count to NULL. After this, Dias reads 0 and DiasHasValue
                    ' reads False.
                    SetColumnValue(Columns.Dias, DirectCast(Nothing, Integer?))
                ElseIf value And Not TmpDias.HasValue Then
                    ' This runs only for True on a NULL column, and it gives the column 0.
                    SetColumnValue(Columns.Dias, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Written as an attribute that holds the Double as text. TemposHasValue is not written.
        ''' </summary>
        <XmlAttribute("Tempos")> _
        Public Property Tempos() As Double
            Get
                Dim TmpTempos As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Tempos)
                ' A NULL count of periods reads as 0.0.
                Return If(TmpTempos.HasValue, TmpTempos.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' Fractional values pass through as given, for example 2.5 periods.
                SetColumnValue(Columns.Tempos, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TemposHasValue() As Boolean
            Get
                ' Gives True for any stored number, 0.0 included.
                Dim TmpTempos As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Tempos)
                If TmpTempos.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read first so that True does not overwrite a stored value.
                Dim TmpTempos As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Tempos)
                If Not value Then
                    ' An empty Double? sends NULL. Apart from this flag, nothing in this class
                    ' writes NULL to Tempos.
                    SetColumnValue(Columns.Tempos, DirectCast(Nothing, Double?))
                ElseIf value And Not TmpTempos.HasValue Then
                    SetColumnValue(Columns.Tempos, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Written as an attribute. ValorHasValue is XmlIgnore, so NULL and 0.0 look the same in
        ''' XML.
        ''' </summary>
        <XmlAttribute("Valor")> _
        Public Property Valor() As Double
            Get
                Dim TmpValor As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
                ' A NULL Valor reads as 0.0, the same as a stored zero deduction. ValorHasValue
                ' distinguishes them.
                Return If(TmpValor.HasValue, TmpValor.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' The setter always stores a number. Only ValorHasValue = False writes NULL.
                SetColumnValue(Columns.Valor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorHasValue() As Boolean
            Get
                ' Gives True for any stored amount, whether it is positive, negative or zero.
                Dim TmpValor As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
                If TmpValor.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read first so that True keeps an existing amount.
                Dim TmpValor As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
                If Not value Then
                    SetColumnValue(Columns.Valor, DirectCast(Nothing, Double?))
                ElseIf value And Not TmpValor.HasValue Then
                    ' This runs only when the flag is True and Valor was NULL. It stores zero,
                    ' which is the value the getter was already reporting.
                    SetColumnValue(Columns.Valor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Written as an attribute. A NULL date goes out as the 1900 fallback, and when read back
        ''' that date counts as stored, so CreatedOnHasValue becomes True.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim TmpCreatedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                ' A NULL date reads as 1 January 1900, not DateTime.MinValue. CreatedOnHasValue
                ' separates a real date from this fallback.
                Return If(TmpCreatedOn.HasValue, TmpCreatedOn.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                ' The DateTime is passed on unchanged. The 1900 fallback applies only when a NULL
                ' column is read.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                ' Gives True for any stored date, including 1 January 1900 itself. Test this flag
                ' rather than comparing CreatedOn with the 1900 fallback.
                Dim TmpCreatedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If TmpCreatedOn.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read first so that True keeps a stored date.
                Dim TmpCreatedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    ' An empty DateTime? sends NULL, and CreatedOn then reads 1900 again.
                    SetColumnValue(Columns.CreatedOn, DirectCast(Nothing, DateTime?))
                ElseIf value And Not TmpCreatedOn.HasValue Then
                    ' Setting the flag to True on a NULL date stores 1 January 1900, the getter's
                    ' fallback, so what is read stays the same.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' No HasValue companion, because Nothing already stands for NULL in this String property.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' A NULL CreatedBy comes back as Nothing.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                ' The name is stored as passed. Nothing stores NULL.
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Written as an attribute, with the same NULL-to-1900 effect in XML as CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim TmpModifiedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                ' Like CreatedOn, a NULL ModifiedOn reads as 1 January 1900.
                Return If(TmpModifiedOn.HasValue, TmpModifiedOn.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                ' The DateTime is passed on unchanged. The 1900 fallback applies only when
                ' reading.
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                ' Gives True for any stored date, 1900 included.
                Dim TmpModifiedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If TmpModifiedOn.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read first so that True keeps a stored date.
                Dim TmpModifiedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    ' Sends NULL, and ModifiedOn then reads 1900.
                    SetColumnValue(Columns.ModifiedOn, DirectCast(Nothing, DateTime?))
                ElseIf value And Not TmpModifiedOn.HasValue Then
                    ' Setting the flag to True on a NULL ModifiedOn stores 1 January 1900, the
                    ' same fallback the getter reports.
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Handled the same way as CreatedBy: Nothing stands for NULL, and there is no fallback
        ''' text.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                ' The name is stored as passed, and Nothing stores NULL.
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Written as an attribute. As with the other numeric columns, the adjustment's NULL state
        ''' is lost in XML.
        ''' </summary>
        <XmlAttribute("ValorAlteracoes")> _
        Public Property ValorAlteracoes() As Double
            Get
                Dim TmpValorAlteracoes As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAlteracoes)
                ' A NULL adjustment reads as 0.0, so a missing adjustment looks the same as no
                ' change in amount.
                Return If(TmpValorAlteracoes.HasValue, TmpValorAlteracoes.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' A negative number is accepted the same as a positive one. This class puts no
                ' limit on the sign of an adjustment.
                SetColumnValue(Columns.ValorAlteracoes, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorAlteracoesHasValue() As Boolean
            Get
                ' Gives True for any stored adjustment, zero included.
                Dim TmpValorAlteracoes As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAlteracoes)
                If TmpValorAlteracoes.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read first so that True keeps a stored adjustment.
                Dim TmpValorAlteracoes As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAlteracoes)
                If Not value Then
                    SetColumnValue(Columns.ValorAlteracoes, DirectCast(Nothing, Double?))
                ElseIf value And Not TmpValorAlteracoes.HasValue Then
                    ' This runs only for True on a NULL adjustment, and it stores zero.
                    SetColumnValue(Columns.ValorAlteracoes, 0)
                End If
            End Set
        End Property

        <XmlAttribute("DiasParcial")> _
        Public Property DiasParcial() As Integer
            Get
                Dim TmpDiasParcial As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasParcial)
                ' This starts the part-time group: days, periods, amount and adjustment. NULL
                ' reads as 0 throughout.
                Return If(TmpDiasParcial.HasValue, TmpDiasParcial.Value, 0)
            End Get
            Set(ByVal value As Integer)
                ' Any Integer, 0 included, makes the part-time day count non-NULL.
                SetColumnValue(Columns.DiasParcial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DiasParcialHasValue() As Boolean
            Get
                ' Separates NULL from any stored number of part-time days.
                Dim TmpDiasParcial As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasParcial)
                If TmpDiasParcial.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim TmpDiasParcial As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasParcial)
                If Not value Then
                    ' Sends an empty Integer?, so the part-time days return to NULL.
                    SetColumnValue(Columns.DiasParcial, DirectCast(Nothing, Integer?))
                ElseIf value And Not TmpDiasParcial.HasValue Then
                    SetColumnValue(Columns.DiasParcial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("TemposParcial")> _
        Public Property TemposParcial() As Double
            Get
                Dim TmpTemposParcial As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TemposParcial)
                ' The If operator widens the Integer literal 0 to Double, so a NULL returns 0.0.
                Return If(TmpTemposParcial.HasValue, TmpTemposParcial.Value, 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TemposParcial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TemposParcialHasValue() As Boolean
            Get
                Dim TmpTemposParcial As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TemposParcial)
                If TmpTemposParcial.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read first so that True keeps a stored value.
                Dim TmpTemposParcial As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TemposParcial)
                If Not value Then
                    SetColumnValue(Columns.TemposParcial, DirectCast(Nothing, Double?))
                ElseIf value And Not TmpTemposParcial.HasValue Then
                    ' This runs only for True on a NULL column.
                    SetColumnValue(Columns.TemposParcial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("ValorParcial")> _
        Public Property ValorParcial() As Double
            Get
                Dim TmpValorParcial As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorParcial)
                ' A NULL part-time amount reads as 0.0, the same as a stored zero.
                ' ValorParcialHasValue tells the two apart.
                Return If(TmpValorParcial.HasValue, TmpValorParcial.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' The amount is passed on unchanged, with any fractional part.
                SetColumnValue(Columns.ValorParcial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorParcialHasValue() As Boolean
            Get
                Dim TmpValorParcial As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorParcial)
                If TmpValorParcial.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim TmpValorParcial As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorParcial)
                If Not value Then
                    ' Sends NULL for the part-time amount.
                    SetColumnValue(Columns.ValorParcial, DirectCast(Nothing, Double?))
                ElseIf value And Not TmpValorParcial.HasValue Then
                    SetColumnValue(Columns.ValorParcial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("ValorParcialAlteracoes")> _
        Public Property ValorParcialAlteracoes() As Double
            Get
                Dim TmpValorParcialAlteracoes As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorParcialAlteracoes)
                ' A NULL reads as 0.0, the same reading as a stored zero adjustment.
                Return If(TmpValorParcialAlteracoes.HasValue, TmpValorParcialAlteracoes.Value, 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorParcialAlteracoes, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorParcialAlteracoesHasValue() As Boolean
            Get
                ' Gives True for any stored number.
                Dim TmpValorParcialAlteracoes As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorParcialAlteracoes)
                If TmpValorParcialAlteracoes.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim TmpValorParcialAlteracoes As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorParcialAlteracoes)
                If Not value Then
                    SetColumnValue(Columns.ValorParcialAlteracoes, DirectCast(Nothing, Double?))
                ElseIf value And Not TmpValorParcialAlteracoes.HasValue Then
                    ' This runs only for True on a NULL column, and it stores zero.
                    SetColumnValue(Columns.ValorParcialAlteracoes, 0)
                End If
            End Set
        End Property

        <XmlAttribute("DiasAssistFamiliar")> _
        Public Property DiasAssistFamiliar() As Integer
            Get
                Dim TmpDiasAssistFamiliar As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasAssistFamiliar)
                ' This starts the family-assistance group, with the same four columns and the same
                ' NULL-as-0 reading.
                Return If(TmpDiasAssistFamiliar.HasValue, TmpDiasAssistFamiliar.Value, 0)
            End Get
            Set(ByVal value As Integer)
                ' Any Integer makes the family-assistance day count non-NULL.
                SetColumnValue(Columns.DiasAssistFamiliar, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DiasAssistFamiliarHasValue() As Boolean
            Get
                Dim TmpDiasAssistFamiliar As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasAssistFamiliar)
                If TmpDiasAssistFamiliar.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim TmpDiasAssistFamiliar As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasAssistFamiliar)
                If Not value Then
                    ' Sends NULL for the family-assistance days.
                    SetColumnValue(Columns.DiasAssistFamiliar, DirectCast(Nothing, Integer?))
                ElseIf value And Not TmpDiasAssistFamiliar.HasValue Then
                    SetColumnValue(Columns.DiasAssistFamiliar, 0)
                End If
            End Set
        End Property

        <XmlAttribute("TemposAssistFamiliar")> _
        Public Property TemposAssistFamiliar() As Double
            Get
                Dim TmpTemposAssistFamiliar As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TemposAssistFamiliar)
                ' A NULL reads as 0.0.
                Return If(TmpTemposAssistFamiliar.HasValue, TmpTemposAssistFamiliar.Value, 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TemposAssistFamiliar, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TemposAssistFamiliarHasValue() As Boolean
            Get
                Dim TmpTemposAssistFamiliar As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TemposAssistFamiliar)
                If TmpTemposAssistFamiliar.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim TmpTemposAssistFamiliar As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TemposAssistFamiliar)
                If Not value Then
                    SetColumnValue(Columns.TemposAssistFamiliar, DirectCast(Nothing, Double?))
                ElseIf value And Not TmpTemposAssistFamiliar.HasValue Then
                    ' This runs only for True on a NULL column, and it stores zero.
                    SetColumnValue(Columns.TemposAssistFamiliar, 0)
                End If
            End Set
        End Property

        <XmlAttribute("ValorAssistFamiliar")> _
        Public Property ValorAssistFamiliar() As Double
            Get
                Dim TmpValorAssistFamiliar As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAssistFamiliar)
                ' A NULL reads as 0.0, matching the other amount columns.
                Return If(TmpValorAssistFamiliar.HasValue, TmpValorAssistFamiliar.Value, 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorAssistFamiliar, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorAssistFamiliarHasValue() As Boolean
            Get
                Dim TmpValorAssistFamiliar As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAssistFamiliar)
                If TmpValorAssistFamiliar.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim TmpValorAssistFamiliar As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAssistFamiliar)
                If Not value Then
                    SetColumnValue(Columns.ValorAssistFamiliar, DirectCast(Nothing, Double?))
                ElseIf value And Not TmpValorAssistFamiliar.HasValue Then
                    ' This runs only for True on a NULL amount.
                    SetColumnValue(Columns.ValorAssistFamiliar, 0)
                End If
            End Set
        End Property

        <XmlAttribute("ValorAssistFamiliarAlteracoes")> _
        Public Property ValorAssistFamiliarAlteracoes() As Double
            Get
                Dim TmpValorAssistFamiliarAlteracoes As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAssistFamiliarAlteracoes)
                ' This group uses the full Alteracoes suffix. The DL14D and parental groups use
                ' Alt instead.
                Return If(TmpValorAssistFamiliarAlteracoes.HasValue, TmpValorAssistFamiliarAlteracoes.Value, 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorAssistFamiliarAlteracoes, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorAssistFamiliarAlteracoesHasValue() As Boolean
            Get
                Dim TmpValorAssistFamiliarAlteracoes As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAssistFamiliarAlteracoes)
                If TmpValorAssistFamiliarAlteracoes.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim TmpValorAssistFamiliarAlteracoes As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAssistFamiliarAlteracoes)
                If Not value Then
                    SetColumnValue(Columns.ValorAssistFamiliarAlteracoes, DirectCast(Nothing, Double?))
                ElseIf value And Not TmpValorAssistFamiliarAlteracoes.HasValue Then
                    ' This runs only for True on a NULL adjustment.
                    SetColumnValue(Columns.ValorAssistFamiliarAlteracoes, 0)
                End If
            End Set
        End Property

        <XmlAttribute("DiasAssistFamiliar_DL14D")> _
        Public Property DiasAssistFamiliar_DL14D() As Integer
            Get
                Dim TmpDiasAssistFamiliar_DL14D As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasAssistFamiliar_DL14D)
                ' This starts the DL14D family-assistance group. Its adjustment column is named
                ' ValorAssistFamiliarAlt_DL14D, not ...Alteracoes_DL14D. Use the names in Columns
                ' exactly as written.
                Return If(TmpDiasAssistFamiliar_DL14D.HasValue, TmpDiasAssistFamiliar_DL14D.Value, 0)
            End Get
            Set(ByVal value As Integer)
                ' Stores the DL14D day count, and 0 counts as a stored value.
                SetColumnValue(Columns.DiasAssistFamiliar_DL14D, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DiasAssistFamiliar_DL14DHasValue() As Boolean
            Get
                Dim TmpDiasAssistFamiliar_DL14D As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasAssistFamiliar_DL14D)
                If TmpDiasAssistFamiliar_DL14D.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim TmpDiasAssistFamiliar_DL14D As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasAssistFamiliar_DL14D)
                If Not value Then
                    ' Sends NULL for the DL14D days.
                    SetColumnValue(Columns.DiasAssistFamiliar_DL14D, DirectCast(Nothing, Integer?))
                ElseIf value And Not TmpDiasAssistFamiliar_DL14D.HasValue Then
                    SetColumnValue(Columns.DiasAssistFamiliar_DL14D, 0)
                End If
            End Set
        End Property

        <XmlAttribute("TemposAssistFamiliar_DL14D")> _
        Public Property TemposAssistFamiliar_DL14D() As Double
            Get
                Dim TmpTemposAssistFamiliar_DL14D As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TemposAssistFamiliar_DL14D)
                ' A NULL reads as 0.0.
                Return If(TmpTemposAssistFamiliar_DL14D.HasValue, TmpTemposAssistFamiliar_DL14D.Value, 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TemposAssistFamiliar_DL14D, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TemposAssistFamiliar_DL14DHasValue() As Boolean
            Get
                Dim TmpTemposAssistFamiliar_DL14D As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TemposAssistFamiliar_DL14D)
                If TmpTemposAssistFamiliar_DL14D.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim TmpTemposAssistFamiliar_DL14D As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TemposAssistFamiliar_DL14D)
                If Not value Then
                    SetColumnValue(Columns.TemposAssistFamiliar_DL14D, DirectCast(Nothing, Double?))
                ElseIf value And Not TmpTemposAssistFamiliar_DL14D.HasValue Then
                    ' This runs only for True on a NULL column.
                    SetColumnValue(Columns.TemposAssistFamiliar_DL14D, 0)
                End If
            End Set
        End Property

        <XmlAttribute("ValorAssistFamiliar_DL14D")> _
        Public Property ValorAssistFamiliar_DL14D() As Double
            Get
                Dim TmpValorAssistFamiliar_DL14D As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAssistFamiliar_DL14D)
                ' A NULL reads as 0.0.
                Return If(TmpValorAssistFamiliar_DL14D.HasValue, TmpValorAssistFamiliar_DL14D.Value, 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorAssistFamiliar_DL14D, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorAssistFamiliar_DL14DHasValue() As Boolean
            Get
                Dim TmpValorAssistFamiliar_DL14D As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAssistFamiliar_DL14D)
                If TmpValorAssistFamiliar_DL14D.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim TmpValorAssistFamiliar_DL14D As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAssistFamiliar_DL14D)
                If Not value Then
                    SetColumnValue(Columns.ValorAssistFamiliar_DL14D, DirectCast(Nothing, Double?))
                ElseIf value And Not TmpValorAssistFamiliar_DL14D.HasValue Then
                    ' This runs only for True on a NULL column.
                    SetColumnValue(Columns.ValorAssistFamiliar_DL14D, 0)
                End If
            End Set
        End Property

        <XmlAttribute("ValorAssistFamiliarAlt_DL14D")> _
        Public Property ValorAssistFamiliarAlt_DL14D() As Double
            Get
                Dim TmpValorAssistFamiliarAlt_DL14D As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAssistFamiliarAlt_DL14D)
                ' The property keeps the short Alt suffix, matching Columns and the stored name.
                Return If(TmpValorAssistFamiliarAlt_DL14D.HasValue, TmpValorAssistFamiliarAlt_DL14D.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' The adjustment is stored as passed.
                SetColumnValue(Columns.ValorAssistFamiliarAlt_DL14D, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorAssistFamiliarAlt_DL14DHasValue() As Boolean
            Get
                Dim TmpValorAssistFamiliarAlt_DL14D As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAssistFamiliarAlt_DL14D)
                If TmpValorAssistFamiliarAlt_DL14D.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim TmpValorAssistFamiliarAlt_DL14D As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAssistFamiliarAlt_DL14D)
                If Not value Then
                    SetColumnValue(Columns.ValorAssistFamiliarAlt_DL14D, DirectCast(Nothing, Double?))
                ElseIf value And Not TmpValorAssistFamiliarAlt_DL14D.HasValue Then
                    ' This runs only for True on a NULL column.
                    SetColumnValue(Columns.ValorAssistFamiliarAlt_DL14D, 0)
                End If
            End Set
        End Property

        <XmlAttribute("DiasParentTempParcial")> _
        Public Property DiasParentTempParcial() As Integer
            Get
                Dim TmpDiasParentTempParcial As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasParentTempParcial)
                ' This starts the parental part-time group. Its adjustment column is
                ' ValorParentTempParcialAlt, again with the shortened suffix.
                Return If(TmpDiasParentTempParcial.HasValue, TmpDiasParentTempParcial.Value, 0)
            End Get
            Set(ByVal value As Integer)
                ' Any Integer makes the parental part-time day count non-NULL.
                SetColumnValue(Columns.DiasParentTempParcial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DiasParentTempParcialHasValue() As Boolean
            Get
                Dim TmpDiasParentTempParcial As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasParentTempParcial)
                If TmpDiasParentTempParcial.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim TmpDiasParentTempParcial As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.DiasParentTempParcial)
                If Not value Then
                    ' Sends NULL for the parental part-time days.
                    SetColumnValue(Columns.DiasParentTempParcial, DirectCast(Nothing, Integer?))
                ElseIf value And Not TmpDiasParentTempParcial.HasValue Then
                    SetColumnValue(Columns.DiasParentTempParcial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("TemposParentTempParcial")> _
        Public Property TemposParentTempParcial() As Double
            Get
                Dim TmpTemposParentTempParcial As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TemposParentTempParcial)
                ' A NULL reads as 0.0.
                Return If(TmpTemposParentTempParcial.HasValue, TmpTemposParentTempParcial.Value, 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TemposParentTempParcial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TemposParentTempParcialHasValue() As Boolean
            Get
                Dim TmpTemposParentTempParcial As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TemposParentTempParcial)
                If TmpTemposParentTempParcial.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim TmpTemposParentTempParcial As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TemposParentTempParcial)
                If Not value Then
                    SetColumnValue(Columns.TemposParentTempParcial, DirectCast(Nothing, Double?))
                ElseIf value And Not TmpTemposParentTempParcial.HasValue Then
                    ' This runs only for True on a NULL column.
                    SetColumnValue(Columns.TemposParentTempParcial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("ValorParentTempParcial")> _
        Public Property ValorParentTempParcial() As Double
            Get
                Dim TmpValorParentTempParcial As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorParentTempParcial)
                ' A NULL amount in this group reads as 0.0, just like the other amount columns.
                Return If(TmpValorParentTempParcial.HasValue, TmpValorParentTempParcial.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' The amount is stored as passed.
                SetColumnValue(Columns.ValorParentTempParcial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorParentTempParcialHasValue() As Boolean
            Get
                Dim TmpValorParentTempParcial As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorParentTempParcial)
                If TmpValorParentTempParcial.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim TmpValorParentTempParcial As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorParentTempParcial)
                If Not value Then
                    SetColumnValue(Columns.ValorParentTempParcial, DirectCast(Nothing, Double?))
                ElseIf value And Not TmpValorParentTempParcial.HasValue Then
                    ' This runs only for True on a NULL amount.
                    SetColumnValue(Columns.ValorParentTempParcial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("ValorParentTempParcialAlt")> _
        Public Property ValorParentTempParcialAlt() As Double
            Get
                Dim TmpValorParentTempParcialAlt As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorParentTempParcialAlt)
                ' This is the last column of the record. It is index 27 in the schema and the last
                ' argument of Insert and Update.
                Return If(TmpValorParentTempParcialAlt.HasValue, TmpValorParentTempParcialAlt.Value, 0)
            End Get
            Set(ByVal value As Double)
                ' This is the last setter of the record. The same value is the final argument of
                ' Insert and Update.
                SetColumnValue(Columns.ValorParentTempParcialAlt, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorParentTempParcialAltHasValue() As Boolean
            Get
                Dim TmpValorParentTempParcialAlt As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorParentTempParcialAlt)
                If TmpValorParentTempParcialAlt.HasValue Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim TmpValorParentTempParcialAlt As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorParentTempParcialAlt)
                If Not value Then
                    SetColumnValue(Columns.ValorParentTempParcialAlt, DirectCast(Nothing, Double?))
                ElseIf value And Not TmpValorParentTempParcialAlt.HasValue Then
                    ' This runs only for True on a NULL column, and it stores zero.
                    SetColumnValue(Columns.ValorParentTempParcialAlt, 0)
                End If
            End Set
        End Property
#End Region

#Region "InsertUpdate"

        ''' <summary>
        ''' Arguments follow the column order, minus the key. Many neighbouring arguments are
        ''' Double, so two swapped amounts still compile and are saved without error. Every Integer,
        ''' Double and DateTime column gets a value, so none of them is left NULL by this method.
        ''' Only the three strings can stay Nothing.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_VencimentoBase As Integer, ByVal varTipo As Integer, ByVal varDescricao As String, ByVal varDias As Integer, ByVal varTempos As Double, ByVal varValor As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varValorAlteracoes As Double, ByVal varDiasParcial As Integer, ByVal varTemposParcial As Double, ByVal varValorParcial As Double, ByVal varValorParcialAlteracoes As Double, ByVal varDiasAssistFamiliar As Integer, ByVal varTemposAssistFamiliar As Double, ByVal varValorAssistFamiliar As Double, ByVal varValorAssistFamiliarAlteracoes As Double, ByVal varDiasAssistFamiliar_DL14D As Integer, ByVal varTemposAssistFamiliar_DL14D As Double, ByVal varValorAssistFamiliar_DL14D As Double, ByVal varValorAssistFamiliarAlt_DL14D As Double, ByVal varDiasParentTempParcial As Integer, ByVal varTemposParentTempParcial As Double, ByVal varValorParentTempParcial As Double, ByVal varValorParentTempParcialAlt As Double)
            ' The parameterless constructor marks the record new, so Save inserts it and the
            ' database assigns PK_VencimentoBaseTipoFalta.
            Dim item As New VencimentosBaseTipoFalta()

            ' Each setter only records its value on the item. Nothing reaches the database until
            ' Save at the end, so the order of these assignments does not change the row that is
            ' written.
            item.Fk_VencimentoBase = varFk_VencimentoBase

            ' Tipo is given the argument as is, so a Tipo of 0 is stored as 0 and never as NULL.
            item.Tipo = varTipo

            ' An empty string and Nothing are stored differently here: the first as empty text,
            ' the second as NULL.
            item.Descricao = varDescricao

            ' Dias and the later day arguments are Integer, while the period and amount arguments
            ' are Double.
            item.Dias = varDias

            item.Tempos = varTempos

            ' Valor takes the argument as is, so 0.0 is stored as zero rather than as NULL.
            item.Valor = varValor

            ' CreatedOn and ModifiedOn take whatever the caller passes. Nothing in this method
            ' stamps the current time.
            item.CreatedOn = varCreatedOn

            ' CreatedBy also comes from the argument, and Nothing stores NULL.
            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The main group's adjustment comes after the audit arguments, matching the column
            ' order.
            item.ValorAlteracoes = varValorAlteracoes

            ' From here the arguments come in groups of four: days, periods, amount, adjustment.
            item.DiasParcial = varDiasParcial

            item.TemposParcial = varTemposParcial

            item.ValorParcial = varValorParcial

            item.ValorParcialAlteracoes = varValorParcialAlteracoes

            ' The family-assistance group, in the same four-argument order.
            item.DiasAssistFamiliar = varDiasAssistFamiliar

            item.TemposAssistFamiliar = varTemposAssistFamiliar

            item.ValorAssistFamiliar = varValorAssistFamiliar

            item.ValorAssistFamiliarAlteracoes = varValorAssistFamiliarAlteracoes

            ' The DL14D group, whose adjustment argument uses the Alt suffix.
            item.DiasAssistFamiliar_DL14D = varDiasAssistFamiliar_DL14D

            item.TemposAssistFamiliar_DL14D = varTemposAssistFamiliar_DL14D

            item.ValorAssistFamiliar_DL14D = varValorAssistFamiliar_DL14D

            item.ValorAssistFamiliarAlt_DL14D = varValorAssistFamiliarAlt_DL14D

            ' The parental part-time group. Its last argument fills the last column.
            item.DiasParentTempParcial = varDiasParentTempParcial

            item.TemposParentTempParcial = varTemposParentTempParcial

            item.ValorParentTempParcial = varValorParentTempParcial

            ' After this line all 27 non-key columns hold the caller's values.
            item.ValorParentTempParcialAlt = varValorParentTempParcialAlt

            ' Outside a web request HttpContext.Current is Nothing. In that case the name handed
            ' to Save comes from the thread's principal instead of the request user.
            If (Not System.Web.HttpContext.Current Is Nothing) Then
                ' The request user's name is passed to Save as the user for this write.
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Writes all 27 non-key columns of the row whose key is the first argument, using the
        ''' remaining arguments in the same order as Insert.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_VencimentoBaseTipoFalta As Integer, ByVal varFk_VencimentoBase As Integer, ByVal varTipo As Integer, ByVal varDescricao As String, ByVal varDias As Integer, ByVal varTempos As Double, ByVal varValor As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varValorAlteracoes As Double, ByVal varDiasParcial As Integer, ByVal varTemposParcial As Double, ByVal varValorParcial As Double, ByVal varValorParcialAlteracoes As Double, ByVal varDiasAssistFamiliar As Integer, ByVal varTemposAssistFamiliar As Double, ByVal varValorAssistFamiliar As Double, ByVal varValorAssistFamiliarAlteracoes As Double, ByVal varDiasAssistFamiliar_DL14D As Integer, ByVal varTemposAssistFamiliar_DL14D As Double, ByVal varValorAssistFamiliar_DL14D As Double, ByVal varValorAssistFamiliarAlt_DL14D As Double, ByVal varDiasParentTempParcial As Integer, ByVal varTemposParentTempParcial As Double, ByVal varValorParentTempParcial As Double, ByVal varValorParentTempParcialAlt As Double)
            ' The record is built from the arguments, not loaded from the stored row. Every column
            ' is given an argument's value, so CreatedOn and CreatedBy are overwritten too. Pass
            ' the stored audit values to keep them. This method cannot set a nullable numeric or
            ' date column back to NULL.
            Dim item As New VencimentosBaseTipoFalta()

            ' The key is the only thing that picks the row to update, so it must be the value
            ' already stored for that row.
            item.Pk_VencimentoBaseTipoFalta = varPk_VencimentoBaseTipoFalta

            ' From here the assignments mirror Insert one for one. A column added to the table has
            ' to be added to both methods in the same position.
            item.Fk_VencimentoBase = varFk_VencimentoBase

            item.Tipo = varTipo

            item.Descricao = varDescricao

            ' Passing 0 stores 0. A NULL Dias in the stored row becomes 0 after this update.
            item.Dias = varDias

            item.Tempos = varTempos

            item.Valor = varValor

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            ' ModifiedBy is also written from the argument.
            item.ModifiedBy = varModifiedBy

            ' The adjustments take their arguments as is, so 0.0 replaces any NULL already stored.
            item.ValorAlteracoes = varValorAlteracoes

            item.DiasParcial = varDiasParcial

            item.TemposParcial = varTemposParcial

            item.ValorParcial = varValorParcial

            item.ValorParcialAlteracoes = varValorParcialAlteracoes

            item.DiasAssistFamiliar = varDiasAssistFamiliar

            item.TemposAssistFamiliar = varTemposAssistFamiliar

            item.ValorAssistFamiliar = varValorAssistFamiliar

            item.ValorAssistFamiliarAlteracoes = varValorAssistFamiliarAlteracoes

            item.DiasAssistFamiliar_DL14D = varDiasAssistFamiliar_DL14D

            item.TemposAssistFamiliar_DL14D = varTemposAssistFamiliar_DL14D

            item.ValorAssistFamiliar_DL14D = varValorAssistFamiliar_DL14D

            item.ValorAssistFamiliarAlt_DL14D = varValorAssistFamiliarAlt_DL14D

            item.DiasParentTempParcial = varDiasParentTempParcial

            item.TemposParentTempParcial = varTemposParentTempParcial

            item.ValorParentTempParcial = varValorParentTempParcial

            ' The last argument, matching schema index 27.
            item.ValorParentTempParcialAlt = varValorParentTempParcialAlt

            ' Update starts from the parameterless constructor, which marks the record new.
            ' Clearing IsNew here makes Save write an update keyed on Pk_VencimentoBaseTipoFalta
            ' instead of inserting a second row. Keep this line ahead of both Save calls.
            item.IsNew = False
            ' The user name is chosen the same way as in Insert.
            If (Not System.Web.HttpContext.Current Is Nothing) Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)

            End If
        End Sub

#End Region

#Region "Return Column"
        ''' <summary>
        ''' These indices follow the order in which GetTableSchema adds the columns.
        ''' PK_VencimentoBaseTipoFalta is added first, so it is index 0. Adding, removing or
        ''' reordering a column there shifts every index after it, and these properties would then
        ''' return the wrong column.
        ''' </summary>
        Public Shared ReadOnly Property Pk_VencimentoBaseTipoFaltaColumn() As TableSchema.TableColumn
            Get
                ' Reading Schema builds the table schema on first use, so these properties work
                ' before any instance exists.
                Return Schema.Columns(0)
            End Get
        End Property

        ''' <summary>
        ''' Index 1, FK_VencimentoBase. These Column properties return the schema's TableColumn
        ''' object, for code that needs the column's description rather than just its name.
        ''' </summary>
        Public Shared ReadOnly Property Fk_VencimentoBaseColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
            Get
                ' Index 2 is Tipo, the third column added in GetTableSchema.
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                ' Index 3, Descricao, the first text column.
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property DiasColumn() As TableSchema.TableColumn
            Get
                ' Index 4 begins the main group, with Dias, Tempos and Valor at indices 4 to 6.
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property TemposColumn() As TableSchema.TableColumn
            Get
                ' Index 5, Tempos.
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
            Get
                ' Index 6, Valor, the last of the main trio.
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 7, CreatedOn, the first audit column.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                ' Index 8, CreatedBy.
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 9, ModifiedOn.
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 10 is ModifiedBy, the last of the audit columns. The adjustment and group
                ' columns follow from index 11.
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property ValorAlteracoesColumn() As TableSchema.TableColumn
            Get
                ' Index 11, ValorAlteracoes, the main group's adjustment, which sits after the
                ' audit columns.
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property DiasParcialColumn() As TableSchema.TableColumn
            Get
                ' Index 12 begins the part-time group, which covers indices 12 to 15.
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property TemposParcialColumn() As TableSchema.TableColumn
            Get
                ' Index 13, TemposParcial.
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property ValorParcialColumn() As TableSchema.TableColumn
            Get
                ' Index 14, ValorParcial.
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property ValorParcialAlteracoesColumn() As TableSchema.TableColumn
            Get
                ' Index 15, the end of the part-time group.
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property DiasAssistFamiliarColumn() As TableSchema.TableColumn
            Get
                ' Index 16 begins the family-assistance group, which covers indices 16 to 19.
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property TemposAssistFamiliarColumn() As TableSchema.TableColumn
            Get
                ' Index 17, TemposAssistFamiliar.
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property ValorAssistFamiliarColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property ValorAssistFamiliarAlteracoesColumn() As TableSchema.TableColumn
            Get
                ' Index 19, the end of the family-assistance group.
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property DiasAssistFamiliar_DL14DColumn() As TableSchema.TableColumn
            Get
                ' Index 20 begins the DL14D group, which occupies indices 20 to 23.
                Return Schema.Columns(20)
            End Get
        End Property

        Public Shared ReadOnly Property TemposAssistFamiliar_DL14DColumn() As TableSchema.TableColumn
            Get
                ' Index 21, TemposAssistFamiliar_DL14D.
                Return Schema.Columns(21)
            End Get
        End Property

        Public Shared ReadOnly Property ValorAssistFamiliar_DL14DColumn() As TableSchema.TableColumn
            Get
                ' Index 22, ValorAssistFamiliar_DL14D.
                Return Schema.Columns(22)
            End Get
        End Property

        Public Shared ReadOnly Property ValorAssistFamiliarAlt_DL14DColumn() As TableSchema.TableColumn
            Get
                ' Index 23, the DL14D adjustment with the short Alt suffix.
                Return Schema.Columns(23)
            End Get
        End Property

        Public Shared ReadOnly Property DiasParentTempParcialColumn() As TableSchema.TableColumn
            Get
                ' Index 24 begins the parental part-time group, which occupies indices 24 to 27.
                Return Schema.Columns(24)
            End Get
        End Property

        Public Shared ReadOnly Property TemposParentTempParcialColumn() As TableSchema.TableColumn
            Get
                ' Index 25, TemposParentTempParcial.
                Return Schema.Columns(25)
            End Get
        End Property

        Public Shared ReadOnly Property ValorParentTempParcialColumn() As TableSchema.TableColumn
            Get
                ' Index 26, ValorParentTempParcial.
                Return Schema.Columns(26)
            End Get
        End Property

        ''' <summary>
        ''' This is the last of 28 columns, index 27. It must stay in step with the final
        ''' schema.Columns.Add in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property ValorParentTempParcialAltColumn() As TableSchema.TableColumn
            Get
                ' Index 27 is the highest valid index. The collection holds 28 entries, so
                ' Columns(28) would be out of range.
                Return Schema.Columns(27)
            End Get
        End Property
#End Region

    End Class

End Namespace
