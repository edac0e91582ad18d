Imports SubSonic
Imports System.Xml.Serialization
Imports System.Web

Namespace LorroTix.DALVENC
''' <summary>
''' ActiveRecord class which wraps the VencSubRefeicao table.
''' </summary>
<Serializable()> _
Public Class VencSubRefeicao
    Inherits ActiveRecord(Of VencSubRefeicao)
    ''' <summary>
    ''' New records get SetDefaults and are marked new, so Save inserts them.
    ''' </summary>
    Public Sub New()
        ' Every constructor calls SetSQLProps before anything else, so the shared schema is built
        ' and registered before defaults are applied or a row is loaded. On later instances
        ' GetTableSchema returns at once after its IsSchemaInitialized check, so this repeated
        ' call only costs that test.
        SetSQLProps()
        ' InitSetDefaults only forwards to SetDefaults. The parameterless constructor and the two
        ' loading constructors go through it, while the Boolean constructor calls ForceDefaults
        ' directly or skips defaulting.
        InitSetDefaults()
        ' Update relies on clearing this mark with IsNew = False after construction. Any other
        ' code that wants Save to write over an existing row through this constructor has to do
        ' the same.
        MarkNew()
    End Sub

    ''' <summary>
    ''' With True, the defaults come from ForceDefaults instead of SetDefaults. With False, neither
    ''' defaulting step runs before the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        ' For example, New VencSubRefeicao(False) runs SetSQLProps and MarkNew only, so no
        ' defaulting step from this class touches the columns before the caller fills them in.
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        ' Both branches reach MarkNew, so this constructor always yields a new item, the same as
        ' the parameterless one. Only the defaulting step differs between True and False.
        MarkNew()
    End Sub

    ''' <summary>
    ''' This wrapper has a single line, so SetDefaults is the only work done here. Changing what it
    ''' calls changes the starting values of every constructor except the Boolean one.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are applied before loading so that the loaded values replace them. Reversing the
    ''' two calls would overwrite the loaded row with defaults.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        ' keyID is typed Object and goes to LoadByKey unchanged. The key column it is matched
        ' against is ID, which the schema declares as Int32.
        SetSQLProps()
        InitSetDefaults()
        ' Unlike the parameterless and Boolean constructors, this one never calls MarkNew. Whether
        ' the item counts as new after the load is left to LoadByKey.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column, again after defaults. columnName is expected to be one of the
    ''' names in Columns.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        ' Passing one of the Columns fields, for example Columns.Mes, keeps the name in step with
        ' the ColumnName strings set in GetTableSchema.
        SetSQLProps()
        InitSetDefaults()
        ' As with the key constructor, MarkNew is not called here. The loaded values replace the
        ' defaults because LoadByParam runs after InitSetDefaults.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' SetSQLProps is Shared and only forwards to GetTableSchema. Its callers are the four
    ''' constructors and the Schema property, so the schema can be built from either an instance or
    ''' a static path.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' GetTableSchema is idempotent once it has run. Calling SetSQLProps many times does not
        ' add columns twice.
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first access, so the typed columns and CreateQuery work before any
    ''' instance exists.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema stays Nothing until GetTableSchema reaches its assignment near the end.
            ' The first read of Schema therefore triggers the full build, whether it comes from a
            ' typed column property or from CreateQuery.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            ' After the first build this returns the same shared table object on every call. All
            ' typed column properties index into this one instance.
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds one TableSchema.Table with 32 columns, in the order ID, the 25 data columns, then the
    ''' six Created, Modified and Deleted columns. It then publishes the table through BaseSchema
    ''' and the provider's AddSchema.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' The schema is built only once per type, and later calls return here. Changes to this
        ' method take effect only while the schema has not yet been initialised.
        If IsSchemaInitialized Then Exit Sub

        ' The provider name here must be the same string as in the AddSchema call at the end of
        ' this method. Otherwise the table is built against one provider and registered with
        ' another.
        Dim schema As New TableSchema.Table("VencSubRefeicao", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
        ' The collection starts empty. The order of the Add calls that follow fixes each column's
        ' position, and those positions are the indexes the typed column properties read.
        schema.Columns = New TableSchema.TableColumnCollection()
        ' The table is declared under the dbo database schema, next to its table name
        ' VencSubRefeicao.
        schema.SchemaName = "dbo"
        'columns

        Dim colvarId As New TableSchema.TableColumn(schema)
        ' The stored name is upper case "ID" while the property is Id. Columns.Id carries "ID", so
        ' lookups by name still match.
        colvarId.ColumnName = "ID"
        colvarId.DataType = DbType.Int32
        ' MaxLength is 0 for every column except CreatedBy, ModifiedBy and DeletedBy, which are
        ' the only columns with a declared length.
        colvarId.MaxLength = 0
        ' ID is the only auto-increment column and the only non-nullable one. Insert never sets it
        ' and relies on the database to assign it.
        colvarId.AutoIncrement = True
        colvarId.IsNullable = False
        ' ID is the only primary key column. LoadByKey in the key constructor matches on it, and
        ' Update sets it through the Id property so that Save targets that row.
        colvarId.IsPrimaryKey = True
        colvarId.IsForeignKey = False
        ' IsReadOnly is False on all 32 columns, ID included, which is why the Id property has a
        ' setter that Update can use.
        colvarId.IsReadOnly = False
        schema.Columns.Add(colvarId)

        Dim colvarIDVencimento As New TableSchema.TableColumn(schema)
        colvarIDVencimento.ColumnName = "IDVencimento"
        ' IDVencimento is Int32 like ID, but nullable. Its property therefore has an
        ' IDVencimentoHasValue companion to expose whether a value is stored.
        colvarIDVencimento.DataType = DbType.Int32
        colvarIDVencimento.MaxLength = 0
        colvarIDVencimento.AutoIncrement = False
        ' IDVencimento and IDFuncionario are not marked as foreign keys, so this schema declares
        ' no relation to other tables.
        colvarIDVencimento.IsNullable = True
        colvarIDVencimento.IsPrimaryKey = False
        colvarIDVencimento.IsForeignKey = False
        colvarIDVencimento.IsReadOnly = False
        schema.Columns.Add(colvarIDVencimento)

        ' IDFuncionario matches IDVencimento in type, nullability and key flags, so both get the
        ' same Integer property and HasValue pair.
        Dim colvarIDFuncionario As New TableSchema.TableColumn(schema)
        colvarIDFuncionario.ColumnName = "IDFuncionario"
        colvarIDFuncionario.DataType = DbType.Int32
        colvarIDFuncionario.MaxLength = 0
        colvarIDFuncionario.AutoIncrement = False
        colvarIDFuncionario.IsNullable = True
        colvarIDFuncionario.IsPrimaryKey = False
        colvarIDFuncionario.IsForeignKey = False
        colvarIDFuncionario.IsReadOnly = False
        schema.Columns.Add(colvarIDFuncionario)

        ' AnoCivil is a nullable Int32. Its property gives 0 for null, so a year of 0 and a
        ' missing year look the same unless AnoCivilHasValue is checked.
        Dim colvarAnoCivil As New TableSchema.TableColumn(schema)
        colvarAnoCivil.ColumnName = "AnoCivil"
        colvarAnoCivil.DataType = DbType.Int32
        colvarAnoCivil.MaxLength = 0
        colvarAnoCivil.AutoIncrement = False
        colvarAnoCivil.IsNullable = True
        colvarAnoCivil.IsPrimaryKey = False
        colvarAnoCivil.IsForeignKey = False
        colvarAnoCivil.IsReadOnly = False
        schema.Columns.Add(colvarAnoCivil)

        ' Mes is a nullable Int32 with no range declared in the schema. Nothing in this class
        ' limits it to a month number, so any Integer passed to the setter is stored.
        Dim colvarMes As New TableSchema.TableColumn(schema)
        colvarMes.ColumnName = "Mes"
        colvarMes.DataType = DbType.Int32
        colvarMes.MaxLength = 0
        colvarMes.AutoIncrement = False
        colvarMes.IsNullable = True
        colvarMes.IsPrimaryKey = False
        colvarMes.IsForeignKey = False
        colvarMes.IsReadOnly = False
        schema.Columns.Add(colvarMes)

        ' Faltas is Int32 while FaltasTotal, added next, is Double. Whole counts go in the first
        ' and fractional totals such as 2.5 in the second.
        Dim colvarFaltas As New TableSchema.TableColumn(schema)
        colvarFaltas.ColumnName = "Faltas"
        colvarFaltas.DataType = DbType.Int32
        colvarFaltas.MaxLength = 0
        colvarFaltas.AutoIncrement = False
        colvarFaltas.IsNullable = True
        colvarFaltas.IsPrimaryKey = False
        colvarFaltas.IsForeignKey = False
        colvarFaltas.IsReadOnly = False
        schema.Columns.Add(colvarFaltas)

        ' FaltasTotal is Double. Its getter returns 0 for null, which is indistinguishable from a
        ' stored 0.0 without FaltasTotalHasValue.
        Dim colvarFaltasTotal As New TableSchema.TableColumn(schema)
        colvarFaltasTotal.ColumnName = "FaltasTotal"
        colvarFaltasTotal.DataType = DbType.Double
        colvarFaltasTotal.MaxLength = 0
        colvarFaltasTotal.AutoIncrement = False
        colvarFaltasTotal.IsNullable = True
        colvarFaltasTotal.IsPrimaryKey = False
        colvarFaltasTotal.IsForeignKey = False
        colvarFaltasTotal.IsReadOnly = False
        schema.Columns.Add(colvarFaltasTotal)

        ' Dias starts a run of eight columns, Dias to Acumular1, at positions 7 to 14. The R block
        ' added later repeats it with the same types.
        Dim colvarDias As New TableSchema.TableColumn(schema)
        colvarDias.ColumnName = "Dias"
        colvarDias.DataType = DbType.Int32
        colvarDias.MaxLength = 0
        colvarDias.AutoIncrement = False
        colvarDias.IsNullable = True
        colvarDias.IsPrimaryKey = False
        colvarDias.IsForeignKey = False
        colvarDias.IsReadOnly = False
        schema.Columns.Add(colvarDias)

        ' DiasTotal is Double while Dias is Int32, the same split as Faltas and FaltasTotal.
        Dim colvarDiasTotal As New TableSchema.TableColumn(schema)
        colvarDiasTotal.ColumnName = "DiasTotal"
        colvarDiasTotal.DataType = DbType.Double
        colvarDiasTotal.MaxLength = 0
        colvarDiasTotal.AutoIncrement = False
        colvarDiasTotal.IsNullable = True
        colvarDiasTotal.IsPrimaryKey = False
        colvarDiasTotal.IsForeignKey = False
        colvarDiasTotal.IsReadOnly = False
        schema.Columns.Add(colvarDiasTotal)

        ' ValorAnterior, ValorActual and Dif are three consecutive nullable Double columns at
        ' positions 9, 10 and 11.
        Dim colvarValorAnterior As New TableSchema.TableColumn(schema)
        colvarValorAnterior.ColumnName = "ValorAnterior"
        colvarValorAnterior.DataType = DbType.Double
        colvarValorAnterior.MaxLength = 0
        colvarValorAnterior.AutoIncrement = False
        colvarValorAnterior.IsNullable = True
        colvarValorAnterior.IsPrimaryKey = False
        colvarValorAnterior.IsForeignKey = False
        colvarValorAnterior.IsReadOnly = False
        schema.Columns.Add(colvarValorAnterior)

        Dim colvarValorActual As New TableSchema.TableColumn(schema)
        colvarValorActual.ColumnName = "ValorActual"
        colvarValorActual.DataType = DbType.Double
        colvarValorActual.MaxLength = 0
        colvarValorActual.AutoIncrement = False
        colvarValorActual.IsNullable = True
        colvarValorActual.IsPrimaryKey = False
        colvarValorActual.IsForeignKey = False
        colvarValorActual.IsReadOnly = False
        schema.Columns.Add(colvarValorActual)

        ' Dif is stored as its own column. Nothing in this class derives it from other columns, so
        ' whatever the caller assigns is what Save writes.
        Dim colvarDif As New TableSchema.TableColumn(schema)
        colvarDif.ColumnName = "Dif"
        colvarDif.DataType = DbType.Double
        colvarDif.MaxLength = 0
        colvarDif.AutoIncrement = False
        colvarDif.IsNullable = True
        colvarDif.IsPrimaryKey = False
        colvarDif.IsForeignKey = False
        colvarDif.IsReadOnly = False
        schema.Columns.Add(colvarDif)

        Dim colvarValorDias As New TableSchema.TableColumn(schema)
        colvarValorDias.ColumnName = "ValorDias"
        ' ValorDias is Int32 while the other amounts are Double. Its property takes and returns
        ' Integer, so this column holds whole numbers only. ValorDiasR is declared the same way.
        colvarValorDias.DataType = DbType.Int32
        colvarValorDias.MaxLength = 0
        colvarValorDias.AutoIncrement = False
        colvarValorDias.IsNullable = True
        colvarValorDias.IsPrimaryKey = False
        colvarValorDias.IsForeignKey = False
        colvarValorDias.IsReadOnly = False
        schema.Columns.Add(colvarValorDias)

        ' ValorTotal is Double, unlike ValorDias just before it, so the totals can hold fractions
        ' while ValorDias cannot.
        Dim colvarValorTotal As New TableSchema.TableColumn(schema)
        colvarValorTotal.ColumnName = "ValorTotal"
        colvarValorTotal.DataType = DbType.Double
        colvarValorTotal.MaxLength = 0
        colvarValorTotal.AutoIncrement = False
        colvarValorTotal.IsNullable = True
        colvarValorTotal.IsPrimaryKey = False
        colvarValorTotal.IsForeignKey = False
        colvarValorTotal.IsReadOnly = False
        schema.Columns.Add(colvarValorTotal)

        ' Acumular1 closes the first block at position 14. Acumular2 closes the R block at
        ' position 22, exactly eight places later.
        Dim colvarAcumular1 As New TableSchema.TableColumn(schema)
        colvarAcumular1.ColumnName = "Acumular1"
        colvarAcumular1.DataType = DbType.Double
        colvarAcumular1.MaxLength = 0
        colvarAcumular1.AutoIncrement = False
        colvarAcumular1.IsNullable = True
        colvarAcumular1.IsPrimaryKey = False
        colvarAcumular1.IsForeignKey = False
        colvarAcumular1.IsReadOnly = False
        schema.Columns.Add(colvarAcumular1)

        ' DiasR opens the second block. Each of its eight columns has the same type as the column
        ' eight positions earlier: DiasR at 15 mirrors Dias at 7, and DiasTotalR at 16 mirrors
        ' DiasTotal at 8.
        Dim colvarDiasR As New TableSchema.TableColumn(schema)
        colvarDiasR.ColumnName = "DiasR"
        colvarDiasR.DataType = DbType.Int32
        colvarDiasR.MaxLength = 0
        colvarDiasR.AutoIncrement = False
        colvarDiasR.IsNullable = True
        colvarDiasR.IsPrimaryKey = False
        colvarDiasR.IsForeignKey = False
        colvarDiasR.IsReadOnly = False
        schema.Columns.Add(colvarDiasR)

        Dim colvarDiasTotalR As New TableSchema.TableColumn(schema)
        colvarDiasTotalR.ColumnName = "DiasTotalR"
        colvarDiasTotalR.DataType = DbType.Double
        colvarDiasTotalR.MaxLength = 0
        colvarDiasTotalR.AutoIncrement = False
        colvarDiasTotalR.IsNullable = True
        colvarDiasTotalR.IsPrimaryKey = False
        colvarDiasTotalR.IsForeignKey = False
        colvarDiasTotalR.IsReadOnly = False
        schema.Columns.Add(colvarDiasTotalR)

        ' ValorAnteriorR, ValorActualR and DifR mirror ValorAnterior, ValorActual and Dif as
        ' nullable Doubles, at positions 17, 18 and 19.
        Dim colvarValorAnteriorR As New TableSchema.TableColumn(schema)
        colvarValorAnteriorR.ColumnName = "ValorAnteriorR"
        colvarValorAnteriorR.DataType = DbType.Double
        colvarValorAnteriorR.MaxLength = 0
        colvarValorAnteriorR.AutoIncrement = False
        colvarValorAnteriorR.IsNullable = True
        colvarValorAnteriorR.IsPrimaryKey = False
        colvarValorAnteriorR.IsForeignKey = False
        colvarValorAnteriorR.IsReadOnly = False
        schema.Columns.Add(colvarValorAnteriorR)

        Dim colvarValorActualR As New TableSchema.TableColumn(schema)
        colvarValorActualR.ColumnName = "ValorActualR"
        colvarValorActualR.DataType = DbType.Double
        colvarValorActualR.MaxLength = 0
        colvarValorActualR.AutoIncrement = False
        colvarValorActualR.IsNullable = True
        colvarValorActualR.IsPrimaryKey = False
        colvarValorActualR.IsForeignKey = False
        colvarValorActualR.IsReadOnly = False
        schema.Columns.Add(colvarValorActualR)

        Dim colvarDifR As New TableSchema.TableColumn(schema)
        colvarDifR.ColumnName = "DifR"
        colvarDifR.DataType = DbType.Double
        colvarDifR.MaxLength = 0
        colvarDifR.AutoIncrement = False
        colvarDifR.IsNullable = True
        colvarDifR.IsPrimaryKey = False
        colvarDifR.IsForeignKey = False
        colvarDifR.IsReadOnly = False
        schema.Columns.Add(colvarDifR)

        ' ValorDiasR is Int32, mirroring ValorDias. These two are the only amount columns stored
        ' as whole numbers.
        Dim colvarValorDiasR As New TableSchema.TableColumn(schema)
        colvarValorDiasR.ColumnName = "ValorDiasR"
        colvarValorDiasR.DataType = DbType.Int32
        colvarValorDiasR.MaxLength = 0
        colvarValorDiasR.AutoIncrement = False
        colvarValorDiasR.IsNullable = True
        colvarValorDiasR.IsPrimaryKey = False
        colvarValorDiasR.IsForeignKey = False
        colvarValorDiasR.IsReadOnly = False
        schema.Columns.Add(colvarValorDiasR)

        Dim colvarValorTotalR As New TableSchema.TableColumn(schema)
        colvarValorTotalR.ColumnName = "ValorTotalR"
        colvarValorTotalR.DataType = DbType.Double
        colvarValorTotalR.MaxLength = 0
        colvarValorTotalR.AutoIncrement = False
        colvarValorTotalR.IsNullable = True
        colvarValorTotalR.IsPrimaryKey = False
        colvarValorTotalR.IsForeignKey = False
        colvarValorTotalR.IsReadOnly = False
        schema.Columns.Add(colvarValorTotalR)

        ' Acumular2 is the last column of the R block, at position 22. DiasValorBase follows at
        ' 23.
        Dim colvarAcumular2 As New TableSchema.TableColumn(schema)
        colvarAcumular2.ColumnName = "Acumular2"
        colvarAcumular2.DataType = DbType.Double
        colvarAcumular2.MaxLength = 0
        colvarAcumular2.AutoIncrement = False
        colvarAcumular2.IsNullable = True
        colvarAcumular2.IsPrimaryKey = False
        colvarAcumular2.IsForeignKey = False
        colvarAcumular2.IsReadOnly = False
        schema.Columns.Add(colvarAcumular2)

        ' DiasValorBase is Int32 and ValorBase, added next, is Double, the same whole and
        ' fractional split used by Dias and DiasTotal.
        Dim colvarDiasValorBase As New TableSchema.TableColumn(schema)
        colvarDiasValorBase.ColumnName = "DiasValorBase"
        colvarDiasValorBase.DataType = DbType.Int32
        colvarDiasValorBase.MaxLength = 0
        colvarDiasValorBase.AutoIncrement = False
        colvarDiasValorBase.IsNullable = True
        colvarDiasValorBase.IsPrimaryKey = False
        colvarDiasValorBase.IsForeignKey = False
        colvarDiasValorBase.IsReadOnly = False
        schema.Columns.Add(colvarDiasValorBase)

        Dim colvarValorBase As New TableSchema.TableColumn(schema)
        colvarValorBase.ColumnName = "ValorBase"
        colvarValorBase.DataType = DbType.Double
        colvarValorBase.MaxLength = 0
        colvarValorBase.AutoIncrement = False
        colvarValorBase.IsNullable = True
        colvarValorBase.IsPrimaryKey = False
        colvarValorBase.IsForeignKey = False
        colvarValorBase.IsReadOnly = False
        schema.Columns.Add(colvarValorBase)

        ' Descontar is the only Boolean column. Its property substitutes False for null rather
        ' than 0.
        Dim colvarDescontar As New TableSchema.TableColumn(schema)
        colvarDescontar.ColumnName = "Descontar"
        colvarDescontar.DataType = DbType.Boolean
        colvarDescontar.MaxLength = 0
        colvarDescontar.AutoIncrement = False
        colvarDescontar.IsNullable = True
        colvarDescontar.IsPrimaryKey = False
        colvarDescontar.IsForeignKey = False
        colvarDescontar.IsReadOnly = False
        schema.Columns.Add(colvarDescontar)

        ' CreatedOn begins the six audit columns at positions 26 to 31. Each date column is a
        ' nullable DateTime and each name column is an AnsiString of 100.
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

        Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
        colvarCreatedBy.ColumnName = "CreatedBy"
        ' CreatedBy, ModifiedBy and DeletedBy are AnsiString (non-Unicode) columns with a declared
        ' maximum length of 100.
        colvarCreatedBy.DataType = DbType.AnsiString
        colvarCreatedBy.MaxLength = 100
        colvarCreatedBy.AutoIncrement = False
        colvarCreatedBy.IsNullable = True
        colvarCreatedBy.IsPrimaryKey = False
        colvarCreatedBy.IsForeignKey = False
        colvarCreatedBy.IsReadOnly = False
        schema.Columns.Add(colvarCreatedBy)

        ' ModifiedOn follows CreatedBy, so the audit columns alternate date and name: CreatedOn,
        ' CreatedBy, ModifiedOn, ModifiedBy, DeletedOn, DeletedBy.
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
        colvarModifiedBy.MaxLength = 100
        colvarModifiedBy.AutoIncrement = False
        colvarModifiedBy.IsNullable = True
        colvarModifiedBy.IsPrimaryKey = False
        colvarModifiedBy.IsForeignKey = False
        colvarModifiedBy.IsReadOnly = False
        schema.Columns.Add(colvarModifiedBy)

        ' DeletedOn is a nullable DateTime like CreatedOn. Its property maps null to 1 January
        ' 1900 in the same way.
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
        colvarDeletedBy.MaxLength = 100
        colvarDeletedBy.AutoIncrement = False
        colvarDeletedBy.IsNullable = True
        colvarDeletedBy.IsPrimaryKey = False
        colvarDeletedBy.IsForeignKey = False
        colvarDeletedBy.IsReadOnly = False
        ' This is the 32nd and last Add, so DeletedBy lands at index 31. That index is the one
        ' DeletedByColumn reads.
        schema.Columns.Add(colvarDeletedBy)

        ' The Schema property returns BaseSchema, so this assignment is what its lazy build
        ' produces.
        BaseSchema = schema
        ' add this schema to the provider
        ' so we can query it later
        DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencSubRefeicao", schema)
    End Sub

    ''' <summary>
    ''' Goes through Schema, so calling it first also builds and registers the schema.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Each call returns a new Query over the one shared schema. Two queries built this way do
        ' not share state through this method.
        Return New Query(Schema)
    End Function

#Region "Props"
    ''' <summary>
    ''' The XmlAttribute names repeat the column names, so each value property appears as an
    ''' attribute of that name. The HasValue companions are marked XmlIgnore and are never written.
    ''' </summary>
    <XmlAttribute("Id")> _
    Public Property Id As Integer
        Get
            ' Id is read as a plain Integer rather than a nullable one, because the ID column is
            ' declared non-nullable.
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal value As Integer)
            ' On a loaded row the key comes from the database. Update is the code here that sets
            ' Id itself, to point Save at an existing row.
            SetColumnValue(Columns.Id, value)
        End Set
    End Property

    ''' <summary>
    ''' The attribute name IDVencimento matches both the property and the column. A null column is
    ''' serialized as 0 because serialization reads this getter.
    ''' </summary>
    <XmlAttribute("IDVencimento")> _
    Public Property IDVencimento As Integer
        Get
            ' A null column reads as 0, so a 0 from this getter does not tell a stored zero from a
            ' missing value; IDVencimentoHasValue does. Every nullable numeric property below
            ' follows the same pattern.
            If Not GetColumnValue(Of Integer?)(Columns.IDVencimento).HasValue Then Return 0
            ' This line runs only after the line above has seen a value. For a stored 7 it returns
            ' 7, and for a stored 0 it returns 0.
            Return GetColumnValue(Of Integer?)(Columns.IDVencimento).Value
        End Get
        Set(ByVal value As Integer)
            ' The setter always stores a real Integer and never null. After IDVencimento = 0,
            ' IDVencimentoHasValue returns True.
            SetColumnValue(Columns.IDVencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this flag out of XML serialization, so only the value attribute is written.
    ''' A null column is therefore serialized as 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IDVencimentoHasValue As Boolean
        Get
            ' This reads the same nullable value the main getter tests. It is the only way in this
            ' class to tell a null IDVencimento from a stored 0.
            Return GetColumnValue(Of Integer?)(Columns.IDVencimento).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Setting this to False stores null. Setting it to True stores 0 only when the column
            ' is null, and leaves an existing value untouched.
            Dim x As Integer? = GetColumnValue(Of Integer?)(Columns.IDVencimento)
            ' False clears the column whatever it held. A stored 7 becomes null, and the main
            ' getter then returns 0.
            If Not value Then
                SetColumnValue(Columns.IDVencimento, Nothing)
            ElseIf value And Not x.HasValue Then
                ' value is already True on this branch, so the test reduces to the column being
                ' null. A stored 7 is kept, and a null becomes 0.
                SetColumnValue(Columns.IDVencimento, 0)
            End If
        End Set
    End Property


    <XmlAttribute("IDFuncionario")> _
    Public Property IDFuncionario As Integer
        Get
            ' A null IDFuncionario reads as 0, so a check such as IDFuncionario = 0 also matches
            ' rows with no value stored.
            If Not GetColumnValue(Of Integer?)(Columns.IDFuncionario).HasValue Then Return 0
            Return GetColumnValue(Of Integer?)(Columns.IDFuncionario).Value
        End Get
        Set(ByVal value As Integer)
            ' Every setter call stores the given Integer. Going back to null needs
            ' IDFuncionarioHasValue = False.
            SetColumnValue(Columns.IDFuncionario, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IDFuncionarioHasValue As Boolean
        Get
            ' IDFuncionarioHasValue is the only way to tell a null IDFuncionario from a stored 0.
            Return GetColumnValue(Of Integer?)(Columns.IDFuncionario).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read first, so that the True case can leave an existing
            ' IDFuncionario in place.
            Dim x As Integer? = GetColumnValue(Of Integer?)(Columns.IDFuncionario)
            If Not value Then
                SetColumnValue(Columns.IDFuncionario, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.IDFuncionario, 0)
            End If
        End Set
    End Property


    <XmlAttribute("AnoCivil")> _
    Public Property AnoCivil As Integer
        Get
            ' AnoCivil returns 0 when null. Code that treats 0 as "no year" gets the same answer
            ' for both cases.
            If Not GetColumnValue(Of Integer?)(Columns.AnoCivil).HasValue Then Return 0
            Return GetColumnValue(Of Integer?)(Columns.AnoCivil).Value
        End Get
        Set(ByVal value As Integer)
            ' No range check applies, so any Integer, including 0 or a negative year, is stored as
            ' given.
            SetColumnValue(Columns.AnoCivil, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoCivilHasValue As Boolean
        Get
            ' AnoCivilHasValue reports whether a year is actually stored, independent of its
            ' value.
            Return GetColumnValue(Of Integer?)(Columns.AnoCivil).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Integer? = GetColumnValue(Of Integer?)(Columns.AnoCivil)
            If Not value Then
                SetColumnValue(Columns.AnoCivil, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.AnoCivil, 0)
            End If
        End Set
    End Property


    <XmlAttribute("Mes")> _
    Public Property Mes As Integer
        Get
            ' Mes returns 0 when null. Month numbers that start at 1 never collide with this
            ' substitute, but a stored 0 would.
            If Not GetColumnValue(Of Integer?)(Columns.Mes).HasValue Then Return 0
            Return GetColumnValue(Of Integer?)(Columns.Mes).Value
        End Get
        Set(ByVal value As Integer)
            ' The setter stores any Integer. For example, Mes = 13 is kept as 13 by this class.
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property MesHasValue As Boolean
        Get
            ' MesHasValue reports whether a month is actually stored, independent of its value.
            Return GetColumnValue(Of Integer?)(Columns.Mes).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
            If Not value Then
                SetColumnValue(Columns.Mes, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.Mes, 0)
            End If
        End Set
    End Property


    <XmlAttribute("Faltas")> _
    Public Property Faltas As Integer
        Get
            ' Faltas returns 0 for null, so a sum of Faltas over loaded items counts null rows as
            ' 0.
            If Not GetColumnValue(Of Integer?)(Columns.Faltas).HasValue Then Return 0
            Return GetColumnValue(Of Integer?)(Columns.Faltas).Value
        End Get
        Set(ByVal value As Integer)
            ' Faltas only accepts whole numbers because the property is Integer. Fractional values
            ' belong in FaltasTotal.
            SetColumnValue(Columns.Faltas, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FaltasHasValue As Boolean
        Get
            ' FaltasHasValue reports whether Faltas is actually stored, independent of its value.
            Return GetColumnValue(Of Integer?)(Columns.Faltas).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Integer? = GetColumnValue(Of Integer?)(Columns.Faltas)
            If Not value Then
                SetColumnValue(Columns.Faltas, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.Faltas, 0)
            End If
        End Set
    End Property


    <XmlAttribute("FaltasTotal")> _
    Public Property FaltasTotal As Double
        Get
            ' FaltasTotal is a Double property. A null reads as 0, the same as a stored 0.0.
            If Not GetColumnValue(Of Double?)(Columns.FaltasTotal).HasValue Then Return 0
            Return GetColumnValue(Of Double?)(Columns.FaltasTotal).Value
        End Get
        Set(ByVal value As Double)
            ' Any Double is stored as given, for example 1.5.
            SetColumnValue(Columns.FaltasTotal, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FaltasTotalHasValue As Boolean
        Get
            ' The nullable read uses Double? to match the Double column type declared in the
            ' schema.
            Return GetColumnValue(Of Double?)(Columns.FaltasTotal).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Double? = GetColumnValue(Of Double?)(Columns.FaltasTotal)
            If Not value Then
                SetColumnValue(Columns.FaltasTotal, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.FaltasTotal, 0)
            End If
        End Set
    End Property


    <XmlAttribute("Dias")> _
    Public Property Dias As Integer
        Get
            ' Dias returns 0 for null, following the Integer pattern.
            If Not GetColumnValue(Of Integer?)(Columns.Dias).HasValue Then Return 0
            Return GetColumnValue(Of Integer?)(Columns.Dias).Value
        End Get
        Set(ByVal value As Integer)
            ' Dias and DiasR are separate columns. Setting one never changes the other.
            SetColumnValue(Columns.Dias, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DiasHasValue As Boolean
        Get
            ' DiasHasValue reports whether Dias is actually stored, independent of its value.
            Return GetColumnValue(Of Integer?)(Columns.Dias).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Integer? = GetColumnValue(Of Integer?)(Columns.Dias)
            If Not value Then
                SetColumnValue(Columns.Dias, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.Dias, 0)
            End If
        End Set
    End Property


    <XmlAttribute("DiasTotal")> _
    Public Property DiasTotal As Double
        Get
            ' DiasTotal is Double, so a null reads as 0.0.
            If Not GetColumnValue(Of Double?)(Columns.DiasTotal).HasValue Then Return 0
            Return GetColumnValue(Of Double?)(Columns.DiasTotal).Value
        End Get
        Set(ByVal value As Double)
            ' Any Double is stored as given; DiasTotal keeps fractions that Dias cannot hold.
            SetColumnValue(Columns.DiasTotal, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DiasTotalHasValue As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.DiasTotal).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Double? = GetColumnValue(Of Double?)(Columns.DiasTotal)
            If Not value Then
                SetColumnValue(Columns.DiasTotal, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.DiasTotal, 0)
            End If
        End Set
    End Property


    <XmlAttribute("ValorAnterior")> _
    Public Property ValorAnterior As Double
        Get
            ' ValorAnterior returns 0 for null. Arithmetic on the getters treats a missing amount
            ' as zero.
            If Not GetColumnValue(Of Double?)(Columns.ValorAnterior).HasValue Then Return 0
            Return GetColumnValue(Of Double?)(Columns.ValorAnterior).Value
        End Get
        Set(ByVal value As Double)
            ' Any Double is stored as given.
            SetColumnValue(Columns.ValorAnterior, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorAnteriorHasValue As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.ValorAnterior).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Double? = GetColumnValue(Of Double?)(Columns.ValorAnterior)
            If Not value Then
                SetColumnValue(Columns.ValorAnterior, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.ValorAnterior, 0)
            End If
        End Set
    End Property


    <XmlAttribute("ValorActual")> _
    Public Property ValorActual As Double
        Get
            ' ValorActual follows the same Double pattern as ValorAnterior. Null reads as 0.
            If Not GetColumnValue(Of Double?)(Columns.ValorActual).HasValue Then Return 0
            Return GetColumnValue(Of Double?)(Columns.ValorActual).Value
        End Get
        Set(ByVal value As Double)
            ' Any Double is stored as given.
            SetColumnValue(Columns.ValorActual, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorActualHasValue As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.ValorActual).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Double? = GetColumnValue(Of Double?)(Columns.ValorActual)
            If Not value Then
                SetColumnValue(Columns.ValorActual, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.ValorActual, 0)
            End If
        End Set
    End Property


    <XmlAttribute("Dif")> _
    Public Property Dif As Double
        Get
            ' Dif reads 0 for null. This property neither computes Dif nor checks it against the
            ' other amounts.
            If Not GetColumnValue(Of Double?)(Columns.Dif).HasValue Then Return 0
            Return GetColumnValue(Of Double?)(Columns.Dif).Value
        End Get
        Set(ByVal value As Double)
            ' Any Double is stored as given.
            SetColumnValue(Columns.Dif, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DifHasValue As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Dif).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Double? = GetColumnValue(Of Double?)(Columns.Dif)
            If Not value Then
                SetColumnValue(Columns.Dif, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.Dif, 0)
            End If
        End Set
    End Property


    <XmlAttribute("ValorDias")> _
    Public Property ValorDias As Integer
        Get
            ' ValorDias is an Integer property over an Int32 column. A null reads as 0.
            If Not GetColumnValue(Of Integer?)(Columns.ValorDias).HasValue Then Return 0
            Return GetColumnValue(Of Integer?)(Columns.ValorDias).Value
        End Get
        Set(ByVal value As Integer)
            ' Only whole numbers can be passed. A fractional amount has to be converted to Integer
            ' by the caller before this setter is reached.
            SetColumnValue(Columns.ValorDias, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorDiasHasValue As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.ValorDias).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Integer? = GetColumnValue(Of Integer?)(Columns.ValorDias)
            If Not value Then
                SetColumnValue(Columns.ValorDias, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.ValorDias, 0)
            End If
        End Set
    End Property


    <XmlAttribute("ValorTotal")> _
    Public Property ValorTotal As Double
        Get
            ' ValorTotal is Double. Null reads as 0.
            If Not GetColumnValue(Of Double?)(Columns.ValorTotal).HasValue Then Return 0
            Return GetColumnValue(Of Double?)(Columns.ValorTotal).Value
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorTotal, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorTotalHasValue As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.ValorTotal).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Double? = GetColumnValue(Of Double?)(Columns.ValorTotal)
            If Not value Then
                SetColumnValue(Columns.ValorTotal, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.ValorTotal, 0)
            End If
        End Set
    End Property


    <XmlAttribute("Acumular1")> _
    Public Property Acumular1 As Double
        Get
            ' Acumular1 reads 0 for null, like the other Double amounts.
            If Not GetColumnValue(Of Double?)(Columns.Acumular1).HasValue Then Return 0
            Return GetColumnValue(Of Double?)(Columns.Acumular1).Value
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Acumular1, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Acumular1HasValue As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Acumular1).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Double? = GetColumnValue(Of Double?)(Columns.Acumular1)
            If Not value Then
                SetColumnValue(Columns.Acumular1, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.Acumular1, 0)
            End If
        End Set
    End Property


    <XmlAttribute("DiasR")> _
    Public Property DiasR As Integer
        Get
            ' DiasR mirrors Dias: it is an Integer property with 0 for null.
            If Not GetColumnValue(Of Integer?)(Columns.DiasR).HasValue Then Return 0
            Return GetColumnValue(Of Integer?)(Columns.DiasR).Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.DiasR, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DiasRHasValue As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.DiasR).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Integer? = GetColumnValue(Of Integer?)(Columns.DiasR)
            If Not value Then
                SetColumnValue(Columns.DiasR, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.DiasR, 0)
            End If
        End Set
    End Property


    <XmlAttribute("DiasTotalR")> _
    Public Property DiasTotalR As Double
        Get
            ' DiasTotalR mirrors DiasTotal as a Double that reads 0 for null.
            If Not GetColumnValue(Of Double?)(Columns.DiasTotalR).HasValue Then Return 0
            Return GetColumnValue(Of Double?)(Columns.DiasTotalR).Value
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.DiasTotalR, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DiasTotalRHasValue As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.DiasTotalR).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Double? = GetColumnValue(Of Double?)(Columns.DiasTotalR)
            If Not value Then
                SetColumnValue(Columns.DiasTotalR, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.DiasTotalR, 0)
            End If
        End Set
    End Property


    <XmlAttribute("ValorAnteriorR")> _
    Public Property ValorAnteriorR As Double
        Get
            ' ValorAnteriorR mirrors ValorAnterior. Null reads as 0.
            If Not GetColumnValue(Of Double?)(Columns.ValorAnteriorR).HasValue Then Return 0
            Return GetColumnValue(Of Double?)(Columns.ValorAnteriorR).Value
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorAnteriorR, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorAnteriorRHasValue As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.ValorAnteriorR).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Double? = GetColumnValue(Of Double?)(Columns.ValorAnteriorR)
            If Not value Then
                SetColumnValue(Columns.ValorAnteriorR, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.ValorAnteriorR, 0)
            End If
        End Set
    End Property


    <XmlAttribute("ValorActualR")> _
    Public Property ValorActualR As Double
        Get
            ' ValorActualR mirrors ValorActual. Null reads as 0.
            If Not GetColumnValue(Of Double?)(Columns.ValorActualR).HasValue Then Return 0
            Return GetColumnValue(Of Double?)(Columns.ValorActualR).Value
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorActualR, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorActualRHasValue As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.ValorActualR).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Double? = GetColumnValue(Of Double?)(Columns.ValorActualR)
            If Not value Then
                SetColumnValue(Columns.ValorActualR, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.ValorActualR, 0)
            End If
        End Set
    End Property


    <XmlAttribute("DifR")> _
    Public Property DifR As Double
        Get
            ' DifR mirrors Dif and is not derived here from other columns.
            If Not GetColumnValue(Of Double?)(Columns.DifR).HasValue Then Return 0
            Return GetColumnValue(Of Double?)(Columns.DifR).Value
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.DifR, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DifRHasValue As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.DifR).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Double? = GetColumnValue(Of Double?)(Columns.DifR)
            If Not value Then
                SetColumnValue(Columns.DifR, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.DifR, 0)
            End If
        End Set
    End Property


    <XmlAttribute("ValorDiasR")> _
    Public Property ValorDiasR As Integer
        Get
            ' ValorDiasR mirrors ValorDias. It is an Integer property, so only whole numbers fit.
            If Not GetColumnValue(Of Integer?)(Columns.ValorDiasR).HasValue Then Return 0
            Return GetColumnValue(Of Integer?)(Columns.ValorDiasR).Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.ValorDiasR, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorDiasRHasValue As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.ValorDiasR).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Integer? = GetColumnValue(Of Integer?)(Columns.ValorDiasR)
            If Not value Then
                SetColumnValue(Columns.ValorDiasR, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.ValorDiasR, 0)
            End If
        End Set
    End Property


    <XmlAttribute("ValorTotalR")> _
    Public Property ValorTotalR As Double
        Get
            ' ValorTotalR mirrors ValorTotal. Null reads as 0.
            If Not GetColumnValue(Of Double?)(Columns.ValorTotalR).HasValue Then Return 0
            Return GetColumnValue(Of Double?)(Columns.ValorTotalR).Value
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorTotalR, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorTotalRHasValue As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.ValorTotalR).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Double? = GetColumnValue(Of Double?)(Columns.ValorTotalR)
            If Not value Then
                SetColumnValue(Columns.ValorTotalR, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.ValorTotalR, 0)
            End If
        End Set
    End Property


    <XmlAttribute("Acumular2")> _
    Public Property Acumular2 As Double
        Get
            ' Acumular2 mirrors Acumular1. Null reads as 0.
            If Not GetColumnValue(Of Double?)(Columns.Acumular2).HasValue Then Return 0
            Return GetColumnValue(Of Double?)(Columns.Acumular2).Value
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Acumular2, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Acumular2HasValue As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.Acumular2).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Double? = GetColumnValue(Of Double?)(Columns.Acumular2)
            If Not value Then
                SetColumnValue(Columns.Acumular2, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.Acumular2, 0)
            End If
        End Set
    End Property


    <XmlAttribute("DiasValorBase")> _
    Public Property DiasValorBase As Integer
        Get
            ' DiasValorBase is Integer and reads 0 for null.
            If Not GetColumnValue(Of Integer?)(Columns.DiasValorBase).HasValue Then Return 0
            Return GetColumnValue(Of Integer?)(Columns.DiasValorBase).Value
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.DiasValorBase, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DiasValorBaseHasValue As Boolean
        Get
            Return GetColumnValue(Of Integer?)(Columns.DiasValorBase).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Integer? = GetColumnValue(Of Integer?)(Columns.DiasValorBase)
            If Not value Then
                SetColumnValue(Columns.DiasValorBase, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.DiasValorBase, 0)
            End If
        End Set
    End Property


    <XmlAttribute("ValorBase")> _
    Public Property ValorBase As Double
        Get
            ' ValorBase is Double and reads 0 for null.
            If Not GetColumnValue(Of Double?)(Columns.ValorBase).HasValue Then Return 0
            Return GetColumnValue(Of Double?)(Columns.ValorBase).Value
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorBase, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorBaseHasValue As Boolean
        Get
            Return GetColumnValue(Of Double?)(Columns.ValorBase).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Double? = GetColumnValue(Of Double?)(Columns.ValorBase)
            If Not value Then
                SetColumnValue(Columns.ValorBase, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.ValorBase, 0)
            End If
        End Set
    End Property


    <XmlAttribute("Descontar")> _
    Public Property Descontar As Boolean
        Get
            ' A null column reads as False, the same as a stored False. DescontarHasValue tells
            ' the two apart.
            If Not GetColumnValue(Of Boolean?)(Columns.Descontar).HasValue Then Return False
            ' This line is reached only after the line above has seen a stored True or False.
            Return GetColumnValue(Of Boolean?)(Columns.Descontar).Value
        End Get
        Set(ByVal value As Boolean)
            ' The setter always stores True or False and never null. Only DescontarHasValue =
            ' False clears the column.
            SetColumnValue(Columns.Descontar, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DescontarHasValue As Boolean
        Get
            ' DescontarHasValue is the only way to tell a null Descontar from a stored False.
            Return GetColumnValue(Of Boolean?)(Columns.Descontar).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim x As Boolean? = GetColumnValue(Of Boolean?)(Columns.Descontar)
            If Not value Then
                SetColumnValue(Columns.Descontar, Nothing)
            ElseIf value And Not x.HasValue Then
                ' Setting the flag to True on a null column stores False.
                SetColumnValue(Columns.Descontar, False)
            End If
        End Set
    End Property


    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As DateTime
        Get
            ' A null date reads as 1 January 1900, so that date can mean either a stored value or
            ' no value. CreatedOnHasValue tells them apart.
            If Not GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then Return New DateTime(1900, 1, 1)
            ' A stored 1 January 1900 also comes back from this line. The getter alone cannot tell
            ' that date from a null.
            Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).Value
        End Get
        Set(ByVal value As DateTime)
            ' Any DateTime is stored as given. Assigning 1 January 1900 makes CreatedOnHasValue
            ' True even though the getter returns the same date as for null.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Date is the Visual Basic keyword for DateTime, so this reads the same nullable type
            ' as the getter above.
            Dim x As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not x.HasValue Then
                ' Setting the flag to True on a null column stores 1 January 1900, the same date
                ' the getter returns for null.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
        Get
            ' The string columns have no HasValue pair, so this getter's result is the only way to
            ' inspect them.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            ' The value is passed on unchanged. This class does not check the declared length of
            ' 100 or reject Nothing.
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As DateTime
        Get
            ' Null reads as 1 January 1900, as with CreatedOn. ModifiedOnHasValue distinguishes a
            ' real value.
            If Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then Return New DateTime(1900, 1, 1)
            ' As with CreatedOn, a stored 1 January 1900 and a null return the same date from this
            ' getter.
            Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).Value
        End Get
        Set(ByVal value As DateTime)
            ' Any DateTime is stored as given. ModifiedOn is not set automatically anywhere in
            ' this class.
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Date? here is the same type as DateTime? in the getter.
            Dim x As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
        Get
            ' No substitute value is applied, so whatever GetColumnValue gives for a null column
            ' reaches the caller unchanged.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            ' The value is passed on unchanged. The declared length of 100 is not checked here.
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn As DateTime
        Get
            ' Null reads as 1 January 1900, as with CreatedOn. DeletedOnHasValue distinguishes a
            ' real value.
            If Not GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue Then Return New DateTime(1900, 1, 1)
            ' As with CreatedOn, a stored 1 January 1900 and a null return the same date from this
            ' getter.
            Return GetColumnValue(Of DateTime?)(Columns.DeletedOn).Value
        End Get
        Set(ByVal value As DateTime)
            ' Any DateTime is stored as given. After this, DeletedOnHasValue is True.
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue As Boolean
        Get
            Return GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            ' Date? here is the same type as DateTime? in the getter.
            Dim x As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not x.HasValue Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy As String
        Get
            ' No substitute value is applied, so whatever GetColumnValue gives for a null column
            ' reaches the caller unchanged.
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            ' The value is passed on unchanged. The declared length of 100 is not checked here.
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

#Region "Inserts and Updates"
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varIDVencimento As Integer, _
        ByVal varIDFuncionario As Integer, _
        ByVal varAnoCivil As Integer, _
        ByVal varMes As Integer, _
        ByVal varFaltas As Integer, _
        ByVal varFaltasTotal As Double, _
        ByVal varDias As Integer, _
        ByVal varDiasTotal As Double, _
        ByVal varValorAnterior As Double, _
        ByVal varValorActual As Double, _
        ByVal varDif As Double, _
        ByVal varValorDias As Integer, _
        ByVal varValorTotal As Double, _
        ByVal varAcumular1 As Double, _
        ByVal varDiasR As Integer, _
        ByVal varDiasTotalR As Double, _
        ByVal varValorAnteriorR As Double, _
        ByVal varValorActualR As Double, _
        ByVal varDifR As Double, _
        ByVal varValorDiasR As Integer, _
        ByVal varValorTotalR As Double, _
        ByVal varAcumular2 As Double, _
        ByVal varDiasValorBase As Integer, _
        ByVal varValorBase As Double, _
        ByVal varDescontar As Boolean, _
        ByVal varCreatedOn As DateTime, _
        ByVal varCreatedBy As String, _
        ByVal varModifiedOn As DateTime, _
        ByVal varModifiedBy As String, _
        ByVal varDeletedOn As DateTime, _
        ByVal varDeletedBy As String)
        ' The new item has no Id; ID is auto-increment and is assigned when the row is saved.
        Dim item As New VencSubRefeicao()

        ' Every column is assigned here, so a row written by Insert has no null columns. Zeros and
        ' the DateTime values passed in, including DeletedOn, are stored as given. To keep a
        ' column null, set its HasValue property to False on an instance instead.
        item.IDVencimento = varIDVencimento
        ' The assignments follow the schema order after ID, from IDVencimento at position 1 to
        ' DeletedBy at 31. Insert takes no Id parameter.
        item.IDFuncionario = varIDFuncionario
        item.AnoCivil = varAnoCivil
        item.Mes = varMes
        item.Faltas = varFaltas
        item.FaltasTotal = varFaltasTotal
        item.Dias = varDias
        item.DiasTotal = varDiasTotal
        item.ValorAnterior = varValorAnterior
        item.ValorActual = varValorActual
        item.Dif = varDif
        item.ValorDias = varValorDias
        item.ValorTotal = varValorTotal
        item.Acumular1 = varAcumular1
        item.DiasR = varDiasR
        item.DiasTotalR = varDiasTotalR
        item.ValorAnteriorR = varValorAnteriorR
        item.ValorActualR = varValorActualR
        item.DifR = varDifR
        item.ValorDiasR = varValorDiasR
        item.ValorTotalR = varValorTotalR
        item.Acumular2 = varAcumular2
        item.DiasValorBase = varDiasValorBase
        item.ValorBase = varValorBase
        ' Descontar is always written as True or False, so DescontarHasValue is True on every item
        ' Insert saves.
        item.Descontar = varDescontar
        ' A caller passing 1 January 1900 stores that as a real date. CreatedOnHasValue is then
        ' True, although the getter gives the same date as for null.
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' A DateTime argument cannot be null. DeletedOnHasValue is therefore True on the item
        ' after this assignment, even if the caller passes the type's default value.
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' Inside a web request the name comes from the request user; otherwise, for example on a
        ' background thread, it comes from the thread principal. That name is passed to Save as
        ' the acting user.
        If HttpContext.Current IsNot Nothing Then
            ' Save receives only the user name. Its use in the audit columns is decided inside
            ' Save, not here.
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            ' Thread.CurrentPrincipal is read only when there is no current HttpContext.
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varId As Integer, _
        ByVal varIDVencimento As Integer, _
        ByVal varIDFuncionario As Integer, _
        ByVal varAnoCivil As Integer, _
        ByVal varMes As Integer, _
        ByVal varFaltas As Integer, _
        ByVal varFaltasTotal As Double, _
        ByVal varDias As Integer, _
        ByVal varDiasTotal As Double, _
        ByVal varValorAnterior As Double, _
        ByVal varValorActual As Double, _
        ByVal varDif As Double, _
        ByVal varValorDias As Integer, _
        ByVal varValorTotal As Double, _
        ByVal varAcumular1 As Double, _
        ByVal varDiasR As Integer, _
        ByVal varDiasTotalR As Double, _
        ByVal varValorAnteriorR As Double, _
        ByVal varValorActualR As Double, _
        ByVal varDifR As Double, _
        ByVal varValorDiasR As Integer, _
        ByVal varValorTotalR As Double, _
        ByVal varAcumular2 As Double, _
        ByVal varDiasValorBase As Integer, _
        ByVal varValorBase As Double, _
        ByVal varDescontar As Boolean, _
        ByVal varCreatedOn As DateTime, _
        ByVal varCreatedBy As String, _
        ByVal varModifiedOn As DateTime, _
        ByVal varModifiedBy As String, _
        ByVal varDeletedOn As DateTime, _
        ByVal varDeletedBy As String)
        ' Update does not load the existing row. It builds a fresh item carrying the given Id and
        ' overwrites every column, including the Created and Deleted fields, with the arguments.
        Dim item As New VencSubRefeicao()

        ' varId selects the row to update, so it must be an existing ID.
        item.Id = varId
        ' The assignments after the Id follow the same order as in Insert, so the two parameter
        ' lists line up one for one after varId.
        item.IDVencimento = varIDVencimento
        item.IDFuncionario = varIDFuncionario
        item.AnoCivil = varAnoCivil
        item.Mes = varMes
        item.Faltas = varFaltas
        item.FaltasTotal = varFaltasTotal
        item.Dias = varDias
        item.DiasTotal = varDiasTotal
        item.ValorAnterior = varValorAnterior
        item.ValorActual = varValorActual
        item.Dif = varDif
        item.ValorDias = varValorDias
        item.ValorTotal = varValorTotal
        item.Acumular1 = varAcumular1
        item.DiasR = varDiasR
        item.DiasTotalR = varDiasTotalR
        item.ValorAnteriorR = varValorAnteriorR
        item.ValorActualR = varValorActualR
        item.DifR = varDifR
        item.ValorDiasR = varValorDiasR
        item.ValorTotalR = varValorTotalR
        item.Acumular2 = varAcumular2
        item.DiasValorBase = varDiasValorBase
        item.ValorBase = varValorBase
        item.Descontar = varDescontar
        ' To keep the original CreatedOn and CreatedBy, a caller must pass the values already
        ' stored, for example read through the key constructor first.
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        ' The constructor marked the item as new. Without this line Save would insert another row
        ' instead of updating row varId.
        item.IsNew = False

        ' The acting user is chosen the same way as in Insert.
        If HttpContext.Current IsNot Nothing Then
            ' Save runs with IsNew already False, so the acting user is passed for an update of
            ' row varId.
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"
    ''' <summary>
    ''' Every typed column property reads Schema, so the first such call also builds and registers
    ''' the schema if nothing else has.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            ' Each typed column is read by position, so these indexes depend on the order of the
            ' Add calls in GetTableSchema. Inserting, removing or reordering a column there shifts
            ' every index after it. ID is position 0 because it is added first, and DeletedBy is
            ' 31 because it is added last.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
        Get
            ' Index 1 is IDVencimento, the first column added after ID.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
        Get
            ' Index 2 is IDFuncionario, added right after IDVencimento.
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
        Get
            ' Index 3 is AnoCivil.
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            ' Index 4 is Mes.
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property FaltasColumn() As TableSchema.TableColumn
        Get
            ' Index 5 is Faltas. FaltasTotal follows at 6.
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property FaltasTotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property DiasColumn() As TableSchema.TableColumn
        Get
            ' Index 7 is Dias, the start of the first block of eight columns.
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property DiasTotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ValorAnteriorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ValorActualColumn() As TableSchema.TableColumn
        Get
            ' Index 10 is ValorActual, between ValorAnterior at 9 and Dif at 11.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property DifColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property ValorDiasColumn() As TableSchema.TableColumn
        Get
            ' Index 12 is ValorDias. Its column is Int32, unlike the neighbouring Double amounts.
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property ValorTotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property Acumular1Column() As TableSchema.TableColumn
        Get
            ' Index 14 is Acumular1, the last column of the first block.
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property DiasRColumn() As TableSchema.TableColumn
        Get
            ' Index 15 is DiasR, eight places after Dias at 7. Every R column sits at its mirror's
            ' index plus 8.
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property DiasTotalRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property ValorAnteriorRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property ValorActualRColumn() As TableSchema.TableColumn
        Get
            ' Index 18 is ValorActualR, which mirrors ValorActual at 10.
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property DifRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property ValorDiasRColumn() As TableSchema.TableColumn
        Get
            ' Index 20 is ValorDiasR, which mirrors ValorDias at 12.
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property ValorTotalRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property Acumular2Column() As TableSchema.TableColumn
        Get
            ' Index 22 is Acumular2, which mirrors Acumular1 at 14.
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property DiasValorBaseColumn() As TableSchema.TableColumn
        Get
            ' Index 23 is DiasValorBase and index 24 is ValorBase.
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property ValorBaseColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property DescontarColumn() As TableSchema.TableColumn
        Get
            ' Index 25 is Descontar, the only Boolean column.
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 26 is CreatedOn, the first of the six audit columns.
            Return Schema.Columns(26)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 29 is ModifiedBy, between ModifiedOn at 28 and DeletedOn at 30.
            Return Schema.Columns(29)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' Index 31 is the highest index. A 33rd column would have to be added after DeletedBy,
            ' or every index from its insertion point onward would shift.
            Return Schema.Columns(31)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' These field values are the column names that every property getter and setter uses. They
    ''' must match ColumnName in GetTableSchema exactly, including "ID" for the Id field.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member. This field meets
        ''' that rule; no code here reads or writes x.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' The fields are Shared and not ReadOnly, so assigning one anywhere changes the column
        ''' name every getter and setter of that property uses from then on.
        ''' </summary>
        Public Shared Id As String = "ID"
        Public Shared IDVencimento As String = "IDVencimento"
        Public Shared IDFuncionario As String = "IDFuncionario"
        Public Shared AnoCivil As String = "AnoCivil"
        Public Shared Mes As String = "Mes"
        Public Shared Faltas As String = "Faltas"
        Public Shared FaltasTotal As String = "FaltasTotal"
        Public Shared Dias As String = "Dias"
        Public Shared DiasTotal As String = "DiasTotal"
        Public Shared ValorAnterior As String = "ValorAnterior"
        Public Shared ValorActual As String = "ValorActual"
        Public Shared Dif As String = "Dif"
        Public Shared ValorDias As String = "ValorDias"
        Public Shared ValorTotal As String = "ValorTotal"
        Public Shared Acumular1 As String = "Acumular1"
        ''' <summary>
        ''' The R names differ from their first block counterparts only by the trailing R, for
        ''' example Dias and DiasR.
        ''' </summary>
        Public Shared DiasR As String = "DiasR"
        Public Shared DiasTotalR As String = "DiasTotalR"
        Public Shared ValorAnteriorR As String = "ValorAnteriorR"
        Public Shared ValorActualR As String = "ValorActualR"
        Public Shared DifR As String = "DifR"
        Public Shared ValorDiasR As String = "ValorDiasR"
        Public Shared ValorTotalR As String = "ValorTotalR"
        Public Shared Acumular2 As String = "Acumular2"
        Public Shared DiasValorBase As String = "DiasValorBase"
        Public Shared ValorBase As String = "ValorBase"
        Public Shared Descontar As String = "Descontar"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        ''' <summary>
        ''' DeletedBy is the last name, matching the last column added in GetTableSchema and index
        ''' 31 in DeletedByColumn.
        ''' </summary>
        Public Shared DeletedBy As String = "DeletedBy"
    End Structure

#End Region
End Class
End Namespace
