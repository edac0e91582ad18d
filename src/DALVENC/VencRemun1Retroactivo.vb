' Binds the VencRemun1Retroactivos table, reached through the provider named
' SubSonicProviderVencimentosP, to a SubSonic ActiveRecord class so that each instance holds one
' row. A shared table schema is built once on first use by GetTableSchema and registered with that
' provider; the constructors, the Schema property and CreateQuery all go through SetSQLProps, so
' the schema exists before any column value is read or written. Typed properties read and write
' column values using the name strings held in the Columns structure. They turn a database null
' into 0, False or 1 January 1900, and companion HasValue properties expose and set the null
' state. The shared Insert and Update methods fill a whole row from arguments and save it under
' the current web or thread identity name. The ...Column accessors return schema columns by their
' fixed position in the order GetTableSchema adds them.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALVENC
  ''' <summary>
  ''' This is an ActiveRecord class which wraps the VencRemun1Retroactivos table.
  ''' </summary>
  <Serializable> _
  Public Class VencRemun1Retroactivo
    Inherits ActiveRecord(Of VencRemun1Retroactivo)
    #Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Creates an empty record meant for insertion. The schema is ensured first so that the column
    ''' collection exists, then InitSetDefaults applies the starting values, and finally MarkNew
    ''' flags the instance so that a later Save adds a row.
    ''' </summary>
    Public Sub New()
      SetSQLProps()
      InitSetDefaults()
      ' Insert builds its item through this constructor, so this flag is what makes Insert add a
      ' row; Update clears the same flag afterwards by setting IsNew to false.
      MarkNew()
    End Sub
    
    ''' <summary>
    ''' Alternate constructor for a new record that never calls InitSetDefaults. With
    ''' useDatabaseDefaults False, no default-setting step runs at all; with True, ForceDefaults is
    ''' used instead of SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
      SetSQLProps()
      If useDatabaseDefaults Then
        ForceDefaults()
      End If
      ' Both branches reach this call, so this constructor always yields a record that Save treats
      ' as new, whatever the flag.
      MarkNew()
    End Sub
    
    ''' <summary>
    ''' Single place through which the parameterless, key and column/value constructors apply
    ''' SetDefaults; the Boolean constructor does not call it.
    ''' </summary>
    Private Sub InitSetDefaults()
      SetDefaults()
    End Sub
    
    ''' <summary>
    ''' Loads an existing row by primary key. According to GetTableSchema, the only primary-key
    ''' column is the auto-increment ID, so keyID is matched against ID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
      SetSQLProps()
      InitSetDefaults()
      ' Defaults are applied before LoadByKey runs, and this constructor never calls MarkNew,
      ' unlike the two constructors for new records.
      LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads a row by a single column equality; for example, New
    ''' VencRemun1Retroactivo(Columns.Processo, 12) searches on the Processo column. columnName
    ''' should be one of the Columns strings so that it matches a ColumnName defined in
    ''' GetTableSchema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
      SetSQLProps()
      InitSetDefaults()
      ' As with the key constructor, defaults come first, then LoadByParam supplies the stored
      ' values.
      LoadByParam(columnName, columnValue)
    End Sub
    
    ''' <summary>
    ''' Every constructor starts here because GetColumnValue, SetColumnValue and the load calls find
    ''' columns by name in the schema, which must already exist. Being Shared, the work is done per
    ''' type and not per instance.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
      GetTableSchema()
    End Sub
    
    #End Region
    
    #Region "Schema and Query Accessor"
    
    ''' <summary>
    ''' Public entry to the table schema for code that never builds an instance, such as CreateQuery
    ''' and the ...Column accessors. The first read builds the schema; later reads return the stored
    ''' BaseSchema.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
      Get
        If BaseSchema Is Nothing Then
          ' Builds and registers the schema on first access; on later calls the guard inside
          ' GetTableSchema makes this a no-op.
          SetSQLProps()
        End If
        Return BaseSchema
      End Get
    End Property
    
    ''' <summary>
    ''' Builds the table definition column by column and publishes it once. The order of the
    ''' Columns.Add calls fixes each column's index, and the ...Column accessors hard-code those
    ''' indexes. Inserting, removing or reordering a block here shifts every later index, so those
    ''' accessors would return other columns.
    ''' </summary>
    Private Shared Sub GetTableSchema()
      ' After the first complete build, calls from constructors and from Schema skip all of the
      ' work below, so only the first caller constructs and registers the table.
      If Not IsSchemaInitialized Then
        'Schema declaration
        Dim schema As TableSchema.Table = New TableSchema.Table("VencRemun1Retroactivos", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
        ' Starts with an empty collection that the blocks below fill in sequence; the first column
        ' added gets index 0.
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        'columns
        
        Dim colvarIDVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarIDVencimento.ColumnName = "IDVencimento"
        ' Int32 columns pair with properties that read Nullable(Of Integer). Keeping the DbType
        ' and the property type in step keeps reads and writes of this column on the same Integer
        ' type.
        colvarIDVencimento.DataType = DbType.Int32
        ' MaxLength stays 0 for every numeric, Boolean and date column. Only NomeMes (50) and the
        ' three audit name columns (100) declare a length.
        colvarIDVencimento.MaxLength = 0
        colvarIDVencimento.AutoIncrement = False
        ' Every column except ID is marked nullable, which is why each matching value property has
        ' a fallback for null and, except for the strings, a HasValue companion.
        colvarIDVencimento.IsNullable = True
        colvarIDVencimento.IsPrimaryKey = False
        colvarIDVencimento.IsForeignKey = False
        colvarIDVencimento.IsReadOnly = False
        
        ' Add order is index order: IDVencimento is added first, so IDVencimentoColumn returns
        ' Schema.Columns(0).
        schema.Columns.Add(colvarIDVencimento)
        
        ' Second column added, so index 1, read back by IDVencRemun1Column. Like IDVencimento, it
        ' is an Int32 marked as neither a primary key nor a foreign key in this definition.
        Dim colvarIDVencRemun1 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarIDVencRemun1.ColumnName = "IDVencRemun1"
        colvarIDVencRemun1.DataType = DbType.Int32
        colvarIDVencRemun1.MaxLength = 0
        colvarIDVencRemun1.AutoIncrement = False
        colvarIDVencRemun1.IsNullable = True
        colvarIDVencRemun1.IsPrimaryKey = False
        colvarIDVencRemun1.IsForeignKey = False
        colvarIDVencRemun1.IsReadOnly = False
        
        schema.Columns.Add(colvarIDVencRemun1)
        
        ' Processo lands at index 2, and the following blocks put Ano at 3, Mes at 4 and Meses at
        ' 5.
        Dim colvarProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarProcesso.ColumnName = "Processo"
        colvarProcesso.DataType = DbType.Int32
        colvarProcesso.MaxLength = 0
        colvarProcesso.AutoIncrement = False
        colvarProcesso.IsNullable = True
        colvarProcesso.IsPrimaryKey = False
        colvarProcesso.IsForeignKey = False
        colvarProcesso.IsReadOnly = False
        
        schema.Columns.Add(colvarProcesso)
        
        Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarAno.ColumnName = "Ano"
        colvarAno.DataType = DbType.Int32
        colvarAno.MaxLength = 0
        colvarAno.AutoIncrement = False
        colvarAno.IsNullable = True
        colvarAno.IsPrimaryKey = False
        colvarAno.IsForeignKey = False
        colvarAno.IsReadOnly = False
        
        schema.Columns.Add(colvarAno)
        
        Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarMes.ColumnName = "Mes"
        colvarMes.DataType = DbType.Int32
        colvarMes.MaxLength = 0
        colvarMes.AutoIncrement = False
        colvarMes.IsNullable = True
        colvarMes.IsPrimaryKey = False
        colvarMes.IsForeignKey = False
        colvarMes.IsReadOnly = False
        
        schema.Columns.Add(colvarMes)
        
        Dim colvarMeses As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarMeses.ColumnName = "Meses"
        colvarMeses.DataType = DbType.Int32
        colvarMeses.MaxLength = 0
        colvarMeses.AutoIncrement = False
        colvarMeses.IsNullable = True
        colvarMeses.IsPrimaryKey = False
        colvarMeses.IsForeignKey = False
        colvarMeses.IsReadOnly = False
        
        schema.Columns.Add(colvarMeses)
        
        ' NomeMes is the only text column outside the audit group. AnsiString with MaxLength 50
        ' describes non-Unicode text of up to 50 characters, and its property has no HasValue
        ' companion.
        Dim colvarNomeMes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarNomeMes.ColumnName = "NomeMes"
        colvarNomeMes.DataType = DbType.AnsiString
        colvarNomeMes.MaxLength = 50
        colvarNomeMes.AutoIncrement = False
        colvarNomeMes.IsNullable = True
        colvarNomeMes.IsPrimaryKey = False
        colvarNomeMes.IsForeignKey = False
        colvarNomeMes.IsReadOnly = False
        
        schema.Columns.Add(colvarNomeMes)
        
        ' First Double column, at index 7. From here on, most value columns are Double and are
        ' read back through Nullable(Of Double), so a null reads as 0.
        Dim colvarVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarVencimento.ColumnName = "Vencimento"
        colvarVencimento.DataType = DbType.Double
        colvarVencimento.MaxLength = 0
        colvarVencimento.AutoIncrement = False
        colvarVencimento.IsNullable = True
        colvarVencimento.IsPrimaryKey = False
        colvarVencimento.IsForeignKey = False
        colvarVencimento.IsReadOnly = False
        
        schema.Columns.Add(colvarVencimento)
        
        ' Retroactivo, Descontado, ADescontar and Diferenca are added one after another as Doubles
        ' at indexes 8 to 11.
        Dim colvarRetroactivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarRetroactivo.ColumnName = "Retroactivo"
        colvarRetroactivo.DataType = DbType.Double
        colvarRetroactivo.MaxLength = 0
        colvarRetroactivo.AutoIncrement = False
        colvarRetroactivo.IsNullable = True
        colvarRetroactivo.IsPrimaryKey = False
        colvarRetroactivo.IsForeignKey = False
        colvarRetroactivo.IsReadOnly = False
        
        schema.Columns.Add(colvarRetroactivo)
        
        Dim colvarDescontado As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarDescontado.ColumnName = "Descontado"
        colvarDescontado.DataType = DbType.Double
        colvarDescontado.MaxLength = 0
        colvarDescontado.AutoIncrement = False
        colvarDescontado.IsNullable = True
        colvarDescontado.IsPrimaryKey = False
        colvarDescontado.IsForeignKey = False
        colvarDescontado.IsReadOnly = False
        
        schema.Columns.Add(colvarDescontado)
        
        Dim colvarADescontar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarADescontar.ColumnName = "ADescontar"
        colvarADescontar.DataType = DbType.Double
        colvarADescontar.MaxLength = 0
        colvarADescontar.AutoIncrement = False
        colvarADescontar.IsNullable = True
        colvarADescontar.IsPrimaryKey = False
        colvarADescontar.IsForeignKey = False
        colvarADescontar.IsReadOnly = False
        
        schema.Columns.Add(colvarADescontar)
        
        Dim colvarDiferenca As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarDiferenca.ColumnName = "Diferenca"
        colvarDiferenca.DataType = DbType.Double
        colvarDiferenca.MaxLength = 0
        colvarDiferenca.AutoIncrement = False
        colvarDiferenca.IsNullable = True
        colvarDiferenca.IsPrimaryKey = False
        colvarDiferenca.IsForeignKey = False
        colvarDiferenca.IsReadOnly = False
        
        schema.Columns.Add(colvarDiferenca)
        
        ' Descontar, at index 12, is the only Boolean column, so its property falls back to False
        ' instead of 0 when the stored value is null.
        Dim colvarDescontar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarDescontar.ColumnName = "Descontar"
        colvarDescontar.DataType = DbType.Boolean
        colvarDescontar.MaxLength = 0
        colvarDescontar.AutoIncrement = False
        colvarDescontar.IsNullable = True
        colvarDescontar.IsPrimaryKey = False
        colvarDescontar.IsForeignKey = False
        colvarDescontar.IsReadOnly = False
        
        schema.Columns.Add(colvarDescontar)
        
        ' ValorFixo returns to Double at index 13, right after the single Boolean column.
        Dim colvarValorFixo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarValorFixo.ColumnName = "ValorFixo"
        colvarValorFixo.DataType = DbType.Double
        colvarValorFixo.MaxLength = 0
        colvarValorFixo.AutoIncrement = False
        colvarValorFixo.IsNullable = True
        colvarValorFixo.IsPrimaryKey = False
        colvarValorFixo.IsForeignKey = False
        colvarValorFixo.IsReadOnly = False
        
        schema.Columns.Add(colvarValorFixo)
        
        ' PrevMeses and PrevDias are Int32, while the PrevTotal column beside them is Double; the
        ' properties follow the same split between Integer and Double.
        Dim colvarPrevMeses As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarPrevMeses.ColumnName = "PrevMeses"
        colvarPrevMeses.DataType = DbType.Int32
        colvarPrevMeses.MaxLength = 0
        colvarPrevMeses.AutoIncrement = False
        colvarPrevMeses.IsNullable = True
        colvarPrevMeses.IsPrimaryKey = False
        colvarPrevMeses.IsForeignKey = False
        colvarPrevMeses.IsReadOnly = False
        
        schema.Columns.Add(colvarPrevMeses)
        
        Dim colvarPrevDias As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarPrevDias.ColumnName = "PrevDias"
        colvarPrevDias.DataType = DbType.Int32
        colvarPrevDias.MaxLength = 0
        colvarPrevDias.AutoIncrement = False
        colvarPrevDias.IsNullable = True
        colvarPrevDias.IsPrimaryKey = False
        colvarPrevDias.IsForeignKey = False
        colvarPrevDias.IsReadOnly = False
        
        schema.Columns.Add(colvarPrevDias)
        
        Dim colvarPrevTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarPrevTotal.ColumnName = "PrevTotal"
        colvarPrevTotal.DataType = DbType.Double
        colvarPrevTotal.MaxLength = 0
        colvarPrevTotal.AutoIncrement = False
        colvarPrevTotal.IsNullable = True
        colvarPrevTotal.IsPrimaryKey = False
        colvarPrevTotal.IsForeignKey = False
        colvarPrevTotal.IsReadOnly = False
        
        schema.Columns.Add(colvarPrevTotal)
        
        ' IndAnterior and IndActual are Int32 at indexes 17 and 18, whereas VencAnterior,
        ' VencActual and VencDif, added next, are Double.
        Dim colvarIndAnterior As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarIndAnterior.ColumnName = "IndAnterior"
        colvarIndAnterior.DataType = DbType.Int32
        colvarIndAnterior.MaxLength = 0
        colvarIndAnterior.AutoIncrement = False
        colvarIndAnterior.IsNullable = True
        colvarIndAnterior.IsPrimaryKey = False
        colvarIndAnterior.IsForeignKey = False
        colvarIndAnterior.IsReadOnly = False
        
        schema.Columns.Add(colvarIndAnterior)
        
        Dim colvarIndActual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarIndActual.ColumnName = "IndActual"
        colvarIndActual.DataType = DbType.Int32
        colvarIndActual.MaxLength = 0
        colvarIndActual.AutoIncrement = False
        colvarIndActual.IsNullable = True
        colvarIndActual.IsPrimaryKey = False
        colvarIndActual.IsForeignKey = False
        colvarIndActual.IsReadOnly = False
        
        schema.Columns.Add(colvarIndActual)
        
        Dim colvarVencAnterior As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarVencAnterior.ColumnName = "VencAnterior"
        colvarVencAnterior.DataType = DbType.Double
        colvarVencAnterior.MaxLength = 0
        colvarVencAnterior.AutoIncrement = False
        colvarVencAnterior.IsNullable = True
        colvarVencAnterior.IsPrimaryKey = False
        colvarVencAnterior.IsForeignKey = False
        colvarVencAnterior.IsReadOnly = False
        
        schema.Columns.Add(colvarVencAnterior)
        
        Dim colvarVencActual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarVencActual.ColumnName = "VencActual"
        colvarVencActual.DataType = DbType.Double
        colvarVencActual.MaxLength = 0
        colvarVencActual.AutoIncrement = False
        colvarVencActual.IsNullable = True
        colvarVencActual.IsPrimaryKey = False
        colvarVencActual.IsForeignKey = False
        colvarVencActual.IsReadOnly = False
        
        schema.Columns.Add(colvarVencActual)
        
        Dim colvarVencDif As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarVencDif.ColumnName = "VencDif"
        colvarVencDif.DataType = DbType.Double
        colvarVencDif.MaxLength = 0
        colvarVencDif.AutoIncrement = False
        colvarVencDif.IsNullable = True
        colvarVencDif.IsPrimaryKey = False
        colvarVencDif.IsForeignKey = False
        colvarVencDif.IsReadOnly = False
        
        schema.Columns.Add(colvarVencDif)
        
        ' IndMeses and IndDias are Int32 and IndTotal is Double, repeating the months/days/total
        ' type split used by the Prev columns.
        Dim colvarIndMeses As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarIndMeses.ColumnName = "IndMeses"
        colvarIndMeses.DataType = DbType.Int32
        colvarIndMeses.MaxLength = 0
        colvarIndMeses.AutoIncrement = False
        colvarIndMeses.IsNullable = True
        colvarIndMeses.IsPrimaryKey = False
        colvarIndMeses.IsForeignKey = False
        colvarIndMeses.IsReadOnly = False
        
        schema.Columns.Add(colvarIndMeses)
        
        Dim colvarIndDias As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarIndDias.ColumnName = "IndDias"
        colvarIndDias.DataType = DbType.Int32
        colvarIndDias.MaxLength = 0
        colvarIndDias.AutoIncrement = False
        colvarIndDias.IsNullable = True
        colvarIndDias.IsPrimaryKey = False
        colvarIndDias.IsForeignKey = False
        colvarIndDias.IsReadOnly = False
        
        schema.Columns.Add(colvarIndDias)
        
        Dim colvarIndTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarIndTotal.ColumnName = "IndTotal"
        colvarIndTotal.DataType = DbType.Double
        colvarIndTotal.MaxLength = 0
        colvarIndTotal.AutoIncrement = False
        colvarIndTotal.IsNullable = True
        colvarIndTotal.IsPrimaryKey = False
        colvarIndTotal.IsForeignKey = False
        colvarIndTotal.IsReadOnly = False
        
        schema.Columns.Add(colvarIndTotal)
        
        ' Ind100Anterior and Ind100Actual are Double even though IndAnterior and IndActual are
        ' Int32, so their properties return Double.
        Dim colvarInd100Anterior As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarInd100Anterior.ColumnName = "Ind100Anterior"
        colvarInd100Anterior.DataType = DbType.Double
        colvarInd100Anterior.MaxLength = 0
        colvarInd100Anterior.AutoIncrement = False
        colvarInd100Anterior.IsNullable = True
        colvarInd100Anterior.IsPrimaryKey = False
        colvarInd100Anterior.IsForeignKey = False
        colvarInd100Anterior.IsReadOnly = False
        
        schema.Columns.Add(colvarInd100Anterior)
        
        Dim colvarInd100Actual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarInd100Actual.ColumnName = "Ind100Actual"
        colvarInd100Actual.DataType = DbType.Double
        colvarInd100Actual.MaxLength = 0
        colvarInd100Actual.AutoIncrement = False
        colvarInd100Actual.IsNullable = True
        colvarInd100Actual.IsPrimaryKey = False
        colvarInd100Actual.IsForeignKey = False
        colvarInd100Actual.IsReadOnly = False
        
        schema.Columns.Add(colvarInd100Actual)
        
        ' Ind100Meses and Ind100Dias go back to Int32, followed by Ind100Total as Double at index
        ' 29.
        Dim colvarInd100Meses As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarInd100Meses.ColumnName = "Ind100Meses"
        colvarInd100Meses.DataType = DbType.Int32
        colvarInd100Meses.MaxLength = 0
        colvarInd100Meses.AutoIncrement = False
        colvarInd100Meses.IsNullable = True
        colvarInd100Meses.IsPrimaryKey = False
        colvarInd100Meses.IsForeignKey = False
        colvarInd100Meses.IsReadOnly = False
        
        schema.Columns.Add(colvarInd100Meses)
        
        Dim colvarInd100Dias As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarInd100Dias.ColumnName = "Ind100Dias"
        colvarInd100Dias.DataType = DbType.Int32
        colvarInd100Dias.MaxLength = 0
        colvarInd100Dias.AutoIncrement = False
        colvarInd100Dias.IsNullable = True
        colvarInd100Dias.IsPrimaryKey = False
        colvarInd100Dias.IsForeignKey = False
        colvarInd100Dias.IsReadOnly = False
        
        schema.Columns.Add(colvarInd100Dias)
        
        Dim colvarInd100Total As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarInd100Total.ColumnName = "Ind100Total"
        colvarInd100Total.DataType = DbType.Double
        colvarInd100Total.MaxLength = 0
        colvarInd100Total.AutoIncrement = False
        colvarInd100Total.IsNullable = True
        colvarInd100Total.IsPrimaryKey = False
        colvarInd100Total.IsForeignKey = False
        colvarInd100Total.IsReadOnly = False
        
        schema.Columns.Add(colvarInd100Total)
        
        ' Acumular2, at index 30, is a standalone Double column between the Ind100 group and the
        ' hour-related columns.
        Dim colvarAcumular2 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarAcumular2.ColumnName = "Acumular2"
        colvarAcumular2.DataType = DbType.Double
        colvarAcumular2.MaxLength = 0
        colvarAcumular2.AutoIncrement = False
        colvarAcumular2.IsNullable = True
        colvarAcumular2.IsPrimaryKey = False
        colvarAcumular2.IsForeignKey = False
        colvarAcumular2.IsReadOnly = False
        
        schema.Columns.Add(colvarAcumular2)
        
        ' Every column from HorasAnterior through HTotal, indexes 31 to 39, is Double, including
        ' HDias.
        Dim colvarHorasAnterior As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarHorasAnterior.ColumnName = "HorasAnterior"
        colvarHorasAnterior.DataType = DbType.Double
        colvarHorasAnterior.MaxLength = 0
        colvarHorasAnterior.AutoIncrement = False
        colvarHorasAnterior.IsNullable = True
        colvarHorasAnterior.IsPrimaryKey = False
        colvarHorasAnterior.IsForeignKey = False
        colvarHorasAnterior.IsReadOnly = False
        
        schema.Columns.Add(colvarHorasAnterior)
        
        Dim colvarHCompletoAnterior As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarHCompletoAnterior.ColumnName = "HCompletoAnterior"
        colvarHCompletoAnterior.DataType = DbType.Double
        colvarHCompletoAnterior.MaxLength = 0
        colvarHCompletoAnterior.AutoIncrement = False
        colvarHCompletoAnterior.IsNullable = True
        colvarHCompletoAnterior.IsPrimaryKey = False
        colvarHCompletoAnterior.IsForeignKey = False
        colvarHCompletoAnterior.IsReadOnly = False
        
        schema.Columns.Add(colvarHCompletoAnterior)
        
        Dim colvarHValorAnterior As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarHValorAnterior.ColumnName = "HValorAnterior"
        colvarHValorAnterior.DataType = DbType.Double
        colvarHValorAnterior.MaxLength = 0
        colvarHValorAnterior.AutoIncrement = False
        colvarHValorAnterior.IsNullable = True
        colvarHValorAnterior.IsPrimaryKey = False
        colvarHValorAnterior.IsForeignKey = False
        colvarHValorAnterior.IsReadOnly = False
        
        schema.Columns.Add(colvarHValorAnterior)
        
        Dim colvarHorasActual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarHorasActual.ColumnName = "HorasActual"
        colvarHorasActual.DataType = DbType.Double
        colvarHorasActual.MaxLength = 0
        colvarHorasActual.AutoIncrement = False
        colvarHorasActual.IsNullable = True
        colvarHorasActual.IsPrimaryKey = False
        colvarHorasActual.IsForeignKey = False
        colvarHorasActual.IsReadOnly = False
        
        schema.Columns.Add(colvarHorasActual)
        
        Dim colvarHCompletoActual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarHCompletoActual.ColumnName = "HCompletoActual"
        colvarHCompletoActual.DataType = DbType.Double
        colvarHCompletoActual.MaxLength = 0
        colvarHCompletoActual.AutoIncrement = False
        colvarHCompletoActual.IsNullable = True
        colvarHCompletoActual.IsPrimaryKey = False
        colvarHCompletoActual.IsForeignKey = False
        colvarHCompletoActual.IsReadOnly = False
        
        schema.Columns.Add(colvarHCompletoActual)
        
        Dim colvarHValorActual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarHValorActual.ColumnName = "HValorActual"
        colvarHValorActual.DataType = DbType.Double
        colvarHValorActual.MaxLength = 0
        colvarHValorActual.AutoIncrement = False
        colvarHValorActual.IsNullable = True
        colvarHValorActual.IsPrimaryKey = False
        colvarHValorActual.IsForeignKey = False
        colvarHValorActual.IsReadOnly = False
        
        schema.Columns.Add(colvarHValorActual)
        
        Dim colvarHDias As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarHDias.ColumnName = "HDias"
        colvarHDias.DataType = DbType.Double
        colvarHDias.MaxLength = 0
        colvarHDias.AutoIncrement = False
        colvarHDias.IsNullable = True
        colvarHDias.IsPrimaryKey = False
        colvarHDias.IsForeignKey = False
        colvarHDias.IsReadOnly = False
        
        schema.Columns.Add(colvarHDias)
        
        Dim colvarHDifVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarHDifVencimento.ColumnName = "HDifVencimento"
        colvarHDifVencimento.DataType = DbType.Double
        colvarHDifVencimento.MaxLength = 0
        colvarHDifVencimento.AutoIncrement = False
        colvarHDifVencimento.IsNullable = True
        colvarHDifVencimento.IsPrimaryKey = False
        colvarHDifVencimento.IsForeignKey = False
        colvarHDifVencimento.IsReadOnly = False
        
        schema.Columns.Add(colvarHDifVencimento)
        
        Dim colvarHTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarHTotal.ColumnName = "HTotal"
        colvarHTotal.DataType = DbType.Double
        colvarHTotal.MaxLength = 0
        colvarHTotal.AutoIncrement = False
        colvarHTotal.IsNullable = True
        colvarHTotal.IsPrimaryKey = False
        colvarHTotal.IsForeignKey = False
        colvarHTotal.IsReadOnly = False
        
        schema.Columns.Add(colvarHTotal)
        
        ' ID is the only non-nullable column and the only primary key. AutoIncrement True means
        ' the database assigns it, which is why Insert never sets Id while Update must. Added
        ' 41st, it sits at index 40.
        Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarId.ColumnName = "ID"
        colvarId.DataType = DbType.Int32
        colvarId.MaxLength = 0
        ' The auto-increment flag tells the library not to write an ID on insert; the generated
        ' value comes from the database.
        colvarId.AutoIncrement = True
        colvarId.IsNullable = False
        colvarId.IsPrimaryKey = True
        colvarId.IsForeignKey = False
        colvarId.IsReadOnly = False
        
        schema.Columns.Add(colvarId)
        
        ' Six audit columns follow ID at indexes 41 to 46: three DateTime stamps, each followed by
        ' its AnsiString name column.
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
        
        Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarCreatedBy.ColumnName = "CreatedBy"
        colvarCreatedBy.DataType = DbType.AnsiString
        ' The name columns for created, modified and deleted each declare up to 100 ANSI
        ' characters; the string properties pass values through without checking this length.
        colvarCreatedBy.MaxLength = 100
        colvarCreatedBy.AutoIncrement = False
        colvarCreatedBy.IsNullable = True
        colvarCreatedBy.IsPrimaryKey = False
        colvarCreatedBy.IsForeignKey = False
        colvarCreatedBy.IsReadOnly = False
        
        schema.Columns.Add(colvarCreatedBy)
        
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
        
        Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarModifiedBy.ColumnName = "ModifiedBy"
        colvarModifiedBy.DataType = DbType.AnsiString
        colvarModifiedBy.MaxLength = 100
        colvarModifiedBy.AutoIncrement = False
        colvarModifiedBy.IsNullable = True
        colvarModifiedBy.IsPrimaryKey = False
        colvarModifiedBy.IsForeignKey = False
        colvarModifiedBy.IsReadOnly = False
        
        schema.Columns.Add(colvarModifiedBy)
        
        Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarDeletedOn.ColumnName = "DeletedOn"
        colvarDeletedOn.DataType = DbType.DateTime
        colvarDeletedOn.MaxLength = 0
        colvarDeletedOn.AutoIncrement = False
        colvarDeletedOn.IsNullable = True
        colvarDeletedOn.IsPrimaryKey = False
        colvarDeletedOn.IsForeignKey = False
        colvarDeletedOn.IsReadOnly = False
        
        schema.Columns.Add(colvarDeletedOn)
        
        Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
        colvarDeletedBy.ColumnName = "DeletedBy"
        colvarDeletedBy.DataType = DbType.AnsiString
        colvarDeletedBy.MaxLength = 100
        colvarDeletedBy.AutoIncrement = False
        colvarDeletedBy.IsNullable = True
        colvarDeletedBy.IsPrimaryKey = False
        colvarDeletedBy.IsForeignKey = False
        colvarDeletedBy.IsReadOnly = False
        
        schema.Columns.Add(colvarDeletedBy)
        
        ' Stores the finished schema where Schema and the base class read it. It is then
        ' registered under the table name with the same provider given to the table constructor,
        ' so later queries against VencRemun1Retroactivos can find it.
        BaseSchema = schema
        'add this schema to the provider
        'so we can query it later
        DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencRemun1Retroactivos", schema)
      End If
    End Sub
    
    ''' <summary>
    ''' Returns a new query bound to this table. Reading Schema builds and registers the table first
    ''' if nothing has done so yet, so this works even before any instance exists.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
      Return New Query(Schema)
    End Function
    
    #End Region
    
    #Region "Props"
    
    ''' <summary>
    ''' Integer view of a nullable column: a database null and a stored 0 both read as 0, so code
    ''' that must tell them apart has to check IDVencimentoHasValue. The XmlAttribute makes the
    ''' value serialize as an attribute named IDVencimento.
    ''' </summary>
    <XmlAttribute("IDVencimento")> _
    Public Property IDVencimento() As Integer
      Get
        ' Reading as Nullable(Of Integer) instead of Integer lets a null column be detected before
        ' the fallback of 0 is chosen.
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        ' Assigning through this setter always stores a concrete number, so it can never bring
        ' back a null; IDVencimentoHasValue = False is the way to clear it.
        SetColumnValue(Columns.IDVencimento, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Reads and controls whether IDVencimento is null. XmlIgnore keeps it out of serialized
    ''' output, so only the value attribute appears.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IDVencimentoHasValue As Boolean
      Get
        ' True only when the column holds an actual value; a stored 0 gives True, while a null
        ' gives False even though IDVencimento reads 0.
        return GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento).HasValue
      End Get
      Set 
        ' The current value is read before branching, so that setting True fills in a placeholder
        ' only when the column is null. Example: with the column holding 7, setting True keeps 7;
        ' with it null, setting True stores 0; setting False stores null whatever it held.
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.IDVencimento, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.IDVencimento, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Same null-to-0 pattern for IDVencRemun1, the Int32 column at index 1; without
    ''' IDVencRemun1HasValue, a null cannot be told apart from a stored 0.
    ''' </summary>
    <XmlAttribute("IDVencRemun1")> _
    Public Property IDVencRemun1() As Integer
      Get
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencRemun1)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.IDVencRemun1, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null control for IDVencRemun1. Setting True on a column that already has a value changes
    ''' nothing, so this cannot be used to reset a value to 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IDVencRemun1HasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencRemun1).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencRemun1)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.IDVencRemun1, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          ' The placeholder 0 is written only when the column goes from null to having a value;
          ' afterwards it is an ordinary 0 and reads the same as a real one.
          SetColumnValue(Columns.IDVencRemun1, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Processo, at index 2, reads null as 0; ProcessoHasValue tells whether that 0 was stored or
    ''' stands for null.
    ''' </summary>
    <XmlAttribute("Processo")> _
    Public Property Processo() As Integer
      Get
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Processo)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.Processo, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of Processo, with the same three-way setter: False clears to null, True on a null
    ''' column writes 0, and True on an existing value keeps it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ProcessoHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Integer))(Columns.Processo).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Processo)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.Processo, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.Processo, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Ano, at index 3, returns 0 for a null column instead of Nothing or an error, so callers
    ''' always receive an Integer.
    ''' </summary>
    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
      Get
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.Ano, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of Ano; after AnoHasValue = True on a null column, Ano reads 0 and AnoHasValue
    ''' reads True.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Integer))(Columns.Ano).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.Ano, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.Ano, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Mes, at index 4, is an Int32. The property applies no range check, so any Integer, including
    ''' 0 or negative numbers, is stored as given.
    ''' </summary>
    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
      Get
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.Mes, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of Mes; setting it to False writes a database null, and Mes then reads 0 again.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MesHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Integer))(Columns.Mes).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.Mes, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.Mes, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Meses, at index 5, uses the same Integer pattern. Nothing here ties it to Mes or Ano; each
    ''' is stored on its own.
    ''' </summary>
    <XmlAttribute("Meses")> _
    Public Property Meses() As Integer
      Get
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Meses)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.Meses, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of Meses, with the same rules as the other Integer HasValue properties.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MesesHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Integer))(Columns.Meses).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Meses)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.Meses, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.Meses, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' NomeMes has no fallback: a null column comes back as Nothing, and the setter passes Nothing
    ''' or any string straight to the column. The 50-character length declared in the schema is not
    ''' checked here.
    ''' </summary>
    <XmlAttribute("NomeMes")> _
    Public Property NomeMes() As String
      Get
        Return GetColumnValue(Of String)(Columns.NomeMes)
      End Get
      Set
        SetColumnValue(Columns.NomeMes, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Vencimento is the first Double property: a null reads back as 0, and VencimentoHasValue
    ''' tells that apart from a stored zero.
    ''' </summary>
    <XmlAttribute("Vencimento")> _
    Public Property Vencimento() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Vencimento)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.Vencimento, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of Vencimento. For Double columns, the placeholder written when going from null
    ''' to True is the Integer literal 0, which is stored as the value zero.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VencimentoHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.Vencimento).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Vencimento)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.Vencimento, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.Vencimento, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Retroactivo, at index 8, follows the Double pattern: null reads 0, and assigning any Double
    ''' makes the column non-null.
    ''' </summary>
    <XmlAttribute("Retroactivo")> _
    Public Property Retroactivo() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Retroactivo)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.Retroactivo, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of Retroactivo; RetroactivoHasValue = False is the only way through this class to
    ''' write a null to that column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property RetroactivoHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.Retroactivo).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Retroactivo)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.Retroactivo, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.Retroactivo, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Descontado, at index 9, reads null as 0; nothing in this property relates it to ADescontar
    ''' or Diferenca.
    ''' </summary>
    <XmlAttribute("Descontado")> _
    Public Property Descontado() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Descontado)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.Descontado, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of Descontado, with the same three-way setter as the other Double columns.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DescontadoHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.Descontado).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Descontado)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.Descontado, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.Descontado, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' ADescontar, at index 10, is an independent Double; a null reads as 0 and leaves
    ''' ADescontarHasValue False.
    ''' </summary>
    <XmlAttribute("ADescontar")> _
    Public Property ADescontar() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ADescontar)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.ADescontar, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of ADescontar; when a value is already present, setting True keeps that value
    ''' unchanged.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ADescontarHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.ADescontar).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ADescontar)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.ADescontar, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.ADescontar, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Diferenca, at index 11, is stored as given; this class does not compute it from any other
    ''' column.
    ''' </summary>
    <XmlAttribute("Diferenca")> _
    Public Property Diferenca() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Diferenca)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.Diferenca, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of Diferenca, with the same rules as the other Double HasValue properties.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DiferencaHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.Diferenca).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Diferenca)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.Diferenca, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.Diferenca, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Descontar is the only Boolean property. A null column reads as False, so False alone is
    ''' ambiguous between "not set" and a stored False; DescontarHasValue settles which.
    ''' </summary>
    <XmlAttribute("Descontar")> _
    Public Property Descontar() As Boolean
      Get
        Dim oValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Descontar)
        If Not oValue.HasValue Then
          Return False
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.Descontar, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of the Boolean Descontar column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DescontarHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Boolean))(Columns.Descontar).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Descontar)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.Descontar, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          ' The Boolean placeholder is False, not 0. After DescontarHasValue = True on a null
          ' column, Descontar still reads False, but the column is no longer null.
          SetColumnValue(Columns.Descontar, False)
        End If
      End Set
    End Property
    ''' <summary>
    ''' ValorFixo, at index 13, is a Double with the usual null-to-0 fallback.
    ''' </summary>
    <XmlAttribute("ValorFixo")> _
    Public Property ValorFixo() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.ValorFixo, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of ValorFixo; setting False clears any stored amount to a database null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorFixoHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.ValorFixo, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.ValorFixo, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' PrevMeses, at index 14, is an Integer; a null and a stored 0 both read as 0.
    ''' </summary>
    <XmlAttribute("PrevMeses")> _
    Public Property PrevMeses() As Integer
      Get
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.PrevMeses)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.PrevMeses, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of PrevMeses, using the Integer placeholder 0 when going from null to a value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property PrevMesesHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Integer))(Columns.PrevMeses).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.PrevMeses)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.PrevMeses, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.PrevMeses, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' PrevDias, at index 15, is an Integer stored without any range check, so values above 31 or
    ''' below 0 are kept as given.
    ''' </summary>
    <XmlAttribute("PrevDias")> _
    Public Property PrevDias() As Integer
      Get
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.PrevDias)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.PrevDias, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of PrevDias, with the same three-way setter rules.
    ''' </summary>
    <XmlIgnore()> _
    Public Property PrevDiasHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Integer))(Columns.PrevDias).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.PrevDias)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.PrevDias, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.PrevDias, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' PrevTotal, at index 16, is a Double stored independently; this class does not derive it from
    ''' PrevMeses or PrevDias.
    ''' </summary>
    <XmlAttribute("PrevTotal")> _
    Public Property PrevTotal() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.PrevTotal)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.PrevTotal, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of PrevTotal.
    ''' </summary>
    <XmlIgnore()> _
    Public Property PrevTotalHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.PrevTotal).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.PrevTotal)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.PrevTotal, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.PrevTotal, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' IndAnterior, at index 17, is an Integer, unlike Ind100Anterior, which is a Double.
    ''' </summary>
    <XmlAttribute("IndAnterior")> _
    Public Property IndAnterior() As Integer
      Get
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IndAnterior)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.IndAnterior, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of IndAnterior; the placeholder on going from null to a value is 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IndAnteriorHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Integer))(Columns.IndAnterior).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IndAnterior)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.IndAnterior, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.IndAnterior, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' IndActual, at index 18, is an Integer with null read as 0.
    ''' </summary>
    <XmlAttribute("IndActual")> _
    Public Property IndActual() As Integer
      Get
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IndActual)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.IndActual, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of IndActual.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IndActualHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Integer))(Columns.IndActual).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IndActual)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.IndActual, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.IndActual, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' VencAnterior, at index 19, is a Double; a null reads as 0.
    ''' </summary>
    <XmlAttribute("VencAnterior")> _
    Public Property VencAnterior() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.VencAnterior)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.VencAnterior, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of VencAnterior.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VencAnteriorHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.VencAnterior).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.VencAnterior)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.VencAnterior, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.VencAnterior, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' VencActual, at index 20, is a Double stored as assigned.
    ''' </summary>
    <XmlAttribute("VencActual")> _
    Public Property VencActual() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.VencActual)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.VencActual, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of VencActual.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VencActualHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.VencActual).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.VencActual)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.VencActual, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.VencActual, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' VencDif, at index 21, is stored as given; this class does not compute it from VencAnterior
    ''' and VencActual.
    ''' </summary>
    <XmlAttribute("VencDif")> _
    Public Property VencDif() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.VencDif)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.VencDif, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of VencDif.
    ''' </summary>
    <XmlIgnore()> _
    Public Property VencDifHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.VencDif).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.VencDif)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.VencDif, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.VencDif, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' IndMeses, at index 22, is an Integer with null read as 0.
    ''' </summary>
    <XmlAttribute("IndMeses")> _
    Public Property IndMeses() As Integer
      Get
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IndMeses)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.IndMeses, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of IndMeses.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IndMesesHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Integer))(Columns.IndMeses).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IndMeses)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.IndMeses, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.IndMeses, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' IndDias, at index 23, is an Integer with no range check.
    ''' </summary>
    <XmlAttribute("IndDias")> _
    Public Property IndDias() As Integer
      Get
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IndDias)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.IndDias, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of IndDias.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IndDiasHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Integer))(Columns.IndDias).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IndDias)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.IndDias, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.IndDias, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' IndTotal, at index 24, is a Double even though IndMeses and IndDias are Integers.
    ''' </summary>
    <XmlAttribute("IndTotal")> _
    Public Property IndTotal() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.IndTotal)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.IndTotal, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of IndTotal.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IndTotalHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.IndTotal).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.IndTotal)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.IndTotal, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.IndTotal, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Ind100Anterior, at index 25, is a Double, so it can hold fractional values that IndAnterior
    ''' cannot.
    ''' </summary>
    <XmlAttribute("Ind100Anterior")> _
    Public Property Ind100Anterior() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Ind100Anterior)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.Ind100Anterior, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of Ind100Anterior.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Ind100AnteriorHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.Ind100Anterior).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Ind100Anterior)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.Ind100Anterior, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.Ind100Anterior, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Ind100Actual, at index 26, is a Double with null read as 0.
    ''' </summary>
    <XmlAttribute("Ind100Actual")> _
    Public Property Ind100Actual() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Ind100Actual)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.Ind100Actual, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of Ind100Actual.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Ind100ActualHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.Ind100Actual).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Ind100Actual)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.Ind100Actual, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.Ind100Actual, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Ind100Meses, at index 27, is an Integer.
    ''' </summary>
    <XmlAttribute("Ind100Meses")> _
    Public Property Ind100Meses() As Integer
      Get
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ind100Meses)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.Ind100Meses, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of Ind100Meses.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Ind100MesesHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Integer))(Columns.Ind100Meses).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ind100Meses)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.Ind100Meses, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.Ind100Meses, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Ind100Dias, at index 28, is an Integer.
    ''' </summary>
    <XmlAttribute("Ind100Dias")> _
    Public Property Ind100Dias() As Integer
      Get
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ind100Dias)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.Ind100Dias, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of Ind100Dias.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Ind100DiasHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Integer))(Columns.Ind100Dias).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ind100Dias)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.Ind100Dias, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.Ind100Dias, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Ind100Total, at index 29, is a Double stored as given.
    ''' </summary>
    <XmlAttribute("Ind100Total")> _
    Public Property Ind100Total() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Ind100Total)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.Ind100Total, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of Ind100Total.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Ind100TotalHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.Ind100Total).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Ind100Total)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.Ind100Total, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.Ind100Total, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Acumular2, at index 30, is a Double with the usual null-to-0 fallback.
    ''' </summary>
    <XmlAttribute("Acumular2")> _
    Public Property Acumular2() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Acumular2)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.Acumular2, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of Acumular2.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Acumular2HasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.Acumular2).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Acumular2)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.Acumular2, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.Acumular2, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' HorasAnterior, at index 31, is a Double, so fractional values such as 7.5 are kept.
    ''' </summary>
    <XmlAttribute("HorasAnterior")> _
    Public Property HorasAnterior() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HorasAnterior)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.HorasAnterior, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of HorasAnterior.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorasAnteriorHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.HorasAnterior).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HorasAnterior)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.HorasAnterior, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.HorasAnterior, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' HCompletoAnterior, at index 32, is a Double with null read as 0.
    ''' </summary>
    <XmlAttribute("HCompletoAnterior")> _
    Public Property HCompletoAnterior() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HCompletoAnterior)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.HCompletoAnterior, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of HCompletoAnterior.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HCompletoAnteriorHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.HCompletoAnterior).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HCompletoAnterior)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.HCompletoAnterior, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.HCompletoAnterior, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' HValorAnterior, at index 33, is a Double stored as given.
    ''' </summary>
    <XmlAttribute("HValorAnterior")> _
    Public Property HValorAnterior() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HValorAnterior)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.HValorAnterior, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of HValorAnterior.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HValorAnteriorHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.HValorAnterior).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HValorAnterior)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.HValorAnterior, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.HValorAnterior, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' HorasActual, at index 34, is a Double.
    ''' </summary>
    <XmlAttribute("HorasActual")> _
    Public Property HorasActual() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HorasActual)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.HorasActual, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of HorasActual.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HorasActualHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.HorasActual).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HorasActual)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.HorasActual, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.HorasActual, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' HCompletoActual, at index 35, is a Double with null read as 0.
    ''' </summary>
    <XmlAttribute("HCompletoActual")> _
    Public Property HCompletoActual() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HCompletoActual)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.HCompletoActual, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of HCompletoActual.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HCompletoActualHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.HCompletoActual).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HCompletoActual)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.HCompletoActual, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.HCompletoActual, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' HValorActual, at index 36, is a Double stored as given.
    ''' </summary>
    <XmlAttribute("HValorActual")> _
    Public Property HValorActual() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HValorActual)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.HValorActual, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of HValorActual.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HValorActualHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.HValorActual).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HValorActual)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.HValorActual, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.HValorActual, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' HDias, at index 37, is a Double, unlike the Integer columns that end in Dias elsewhere in
    ''' this table.
    ''' </summary>
    <XmlAttribute("HDias")> _
    Public Property HDias() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HDias)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.HDias, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of HDias; its placeholder is 0 as for the other Double columns.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HDiasHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.HDias).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HDias)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.HDias, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.HDias, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' HDifVencimento, at index 38, is stored as given; no calculation of it happens here.
    ''' </summary>
    <XmlAttribute("HDifVencimento")> _
    Public Property HDifVencimento() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HDifVencimento)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.HDifVencimento, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of HDifVencimento.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HDifVencimentoHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.HDifVencimento).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HDifVencimento)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.HDifVencimento, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.HDifVencimento, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' HTotal, at index 39, is the last data column before ID; this class does not compute it from
    ''' the other H columns.
    ''' </summary>
    <XmlAttribute("HTotal")> _
    Public Property HTotal() As Double
      Get
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HTotal)
        If Not oValue.HasValue Then
          Return 0
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.HTotal, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of HTotal.
    ''' </summary>
    <XmlIgnore()> _
    Public Property HTotalHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of Double))(Columns.HTotal).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.HTotal)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.HTotal, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.HTotal, 0)
        End If
      End Set
    End Property
    ''' <summary>
    ''' Id is read without a Nullable wrapper and has no HasValue companion, matching ID being the
    ''' only non-nullable column. The XML attribute is named Id, while the database column name held
    ''' in Columns.Id is ID.
    ''' </summary>
    <XmlAttribute("Id")> _
    Public Property Id() As Integer
      Get
        Return GetColumnValue(Of Integer)(Columns.Id)
      End Get
      Set
        ' Setting Id matters for existing rows, as Update does before saving with IsNew False. For
        ' inserts, the database assigns ID because the column is auto-increment.
        SetColumnValue(Columns.Id, value)
      End Set
    End Property
    
    ''' <summary>
    ''' A null date reads as 1 January 1900 rather than DateTime.MinValue, so a stored 1900-01-01
    ''' and a null cannot be told apart without CreatedOnHasValue.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
      Get
        Dim oValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
        If Not oValue.HasValue Then
          Return New DateTime(1900, 1, 1)
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.CreatedOn, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of CreatedOn; XmlIgnore keeps this flag out of serialized output, like every
    ''' other HasValue property.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.CreatedOn, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          ' The date placeholder matches the getter's fallback. After CreatedOnHasValue = True on
          ' a null column, CreatedOn reads the same 1900-01-01 as before, but the column is now
          ' non-null.
          SetColumnValue(Columns.CreatedOn, new DateTime(1900, 1, 1))
        End If
      End Set
    End Property
    ''' <summary>
    ''' CreatedBy passes strings through unchanged, including Nothing; the schema describes up to
    ''' 100 ANSI characters.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
      Get
        Return GetColumnValue(Of String)(Columns.CreatedBy)
      End Get
      Set
        SetColumnValue(Columns.CreatedBy, value)
      End Set
    End Property
    
    ''' <summary>
    ''' ModifiedOn uses the same 1900-01-01 fallback for null as CreatedOn.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
      Get
        Dim oValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
        If Not oValue.HasValue Then
          Return New DateTime(1900, 1, 1)
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.ModifiedOn, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of ModifiedOn, with 1900-01-01 as the placeholder when going from null to a
    ''' value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.ModifiedOn, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.ModifiedOn, new DateTime(1900, 1, 1))
        End If
      End Set
    End Property
    ''' <summary>
    ''' ModifiedBy is a plain string pass-through with no HasValue companion; Nothing means a null
    ''' column.
    ''' </summary>
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
      Get
        Return GetColumnValue(Of String)(Columns.ModifiedBy)
      End Get
      Set
        SetColumnValue(Columns.ModifiedBy, value)
      End Set
    End Property
    
    ''' <summary>
    ''' DeletedOn reads null as 1900-01-01, so the date alone does not show whether a deletion was
    ''' recorded; DeletedOnHasValue does.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As Date
      Get
        Dim oValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
        If Not oValue.HasValue Then
          Return New DateTime(1900, 1, 1)
        Else
          Return oValue.Value
        End If
      End Get
      Set
        SetColumnValue(Columns.DeletedOn, value)
      End Set
    End Property
    
    ''' <summary>
    ''' Null state of DeletedOn; setting False writes a database null, so the getter falls back to
    ''' 1900-01-01 again.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DeletedOnHasValue As Boolean
      Get
        return GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue
      End Get
      Set 
        Dim oValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
        If Not value 'no value so mark it as null
          SetColumnValue(Columns.DeletedOn, Nothing)
        ElseIf value And Not oValue.HasValue 'we have a value but no existing value exists...so let's assign something
          SetColumnValue(Columns.DeletedOn, new DateTime(1900, 1, 1))
        End If
      End Set
    End Property
    ''' <summary>
    ''' DeletedBy is the last property and a plain string pass-through, like the other audit names.
    ''' </summary>
    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
      Get
        Return GetColumnValue(Of String)(Columns.DeletedBy)
      End Get
      Set
        SetColumnValue(Columns.DeletedBy, value)
      End Set
    End Property
    
    #End Region
    
    #Region "Inserts & Updates"
    
    ''' <summary>
    ''' Adds one row from a full set of column values. ID is absent because the database generates
    ''' it. Every parameter except the four strings is a non-nullable value type, so no numeric,
    ''' Boolean or date column can be left null through this method; for example, passing 0 for
    ''' Processo stores 0, not null.
    ''' </summary>
    Public Shared Sub Insert(varIDVencimento As Integer,varIDVencRemun1 As Integer,varProcesso As Integer,varAno As Integer,varMes As Integer,varMeses As Integer,varNomeMes As String,varVencimento As Double,varRetroactivo As Double,varDescontado As Double,varADescontar As Double,varDiferenca As Double,varDescontar As Boolean,varValorFixo As Double,varPrevMeses As Integer,varPrevDias As Integer,varPrevTotal As Double,varIndAnterior As Integer,varIndActual As Integer,varVencAnterior As Double,varVencActual As Double,varVencDif As Double,varIndMeses As Integer,varIndDias As Integer,varIndTotal As Double,varInd100Anterior As Double,varInd100Actual As Double,varInd100Meses As Integer,varInd100Dias As Integer,varInd100Total As Double,varAcumular2 As Double,varHorasAnterior As Double,varHCompletoAnterior As Double,varHValorAnterior As Double,varHorasActual As Double,varHCompletoActual As Double,varHValorActual As Double,varHDias As Double,varHDifVencimento As Double,varHTotal As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
      ' The parameterless constructor marks the item as new, which is what makes the Save call
      ' below insert a row.
      Dim item As New VencRemun1Retroactivo()
      
      ' Assignments go through the typed setters, so each column receives exactly the value
      ' passed, with no checks beyond the parameter types.
      item.IDVencimento = varIDVencimento
      
      item.IDVencRemun1 = varIDVencRemun1
      
      item.Processo = varProcesso
      
      item.Ano = varAno
      
      item.Mes = varMes
      
      item.Meses = varMeses
      
      ' NomeMes is one of the four string parameters; passing Nothing leaves that column null.
      item.NomeMes = varNomeMes
      
      item.Vencimento = varVencimento
      
      item.Retroactivo = varRetroactivo
      
      item.Descontado = varDescontado
      
      item.ADescontar = varADescontar
      
      item.Diferenca = varDiferenca
      
      ' Descontar takes a plain Boolean, so Insert always stores True or False and never null.
      item.Descontar = varDescontar
      
      item.ValorFixo = varValorFixo
      
      item.PrevMeses = varPrevMeses
      
      item.PrevDias = varPrevDias
      
      item.PrevTotal = varPrevTotal
      
      item.IndAnterior = varIndAnterior
      
      item.IndActual = varIndActual
      
      item.VencAnterior = varVencAnterior
      
      item.VencActual = varVencActual
      
      item.VencDif = varVencDif
      
      item.IndMeses = varIndMeses
      
      item.IndDias = varIndDias
      
      item.IndTotal = varIndTotal
      
      item.Ind100Anterior = varInd100Anterior
      
      item.Ind100Actual = varInd100Actual
      
      item.Ind100Meses = varInd100Meses
      
      item.Ind100Dias = varInd100Dias
      
      item.Ind100Total = varInd100Total
      
      item.Acumular2 = varAcumular2
      
      item.HorasAnterior = varHorasAnterior
      
      item.HCompletoAnterior = varHCompletoAnterior
      
      item.HValorAnterior = varHValorAnterior
      
      item.HorasActual = varHorasActual
      
      item.HCompletoActual = varHCompletoActual
      
      item.HValorActual = varHValorActual
      
      item.HDias = varHDias
      
      item.HDifVencimento = varHDifVencimento
      
      item.HTotal = varHTotal
      
      ' The audit stamps come from the arguments as given, and DeletedOn and DeletedBy are written
      ' too, so a caller has to supply some DeletedOn date even for a row that has not been
      ' deleted.
      item.CreatedOn = varCreatedOn
      
      item.CreatedBy = varCreatedBy
      
      item.ModifiedOn = varModifiedOn
      
      item.ModifiedBy = varModifiedBy
      
      item.DeletedOn = varDeletedOn
      
      item.DeletedBy = varDeletedBy
      
    
      ' Chooses the name handed to Save: inside an ASP.NET request, the request user's identity
      ' name; otherwise, for example in a service or test process with no HttpContext, the current
      ' thread principal's name.
      If System.Web.HttpContext.Current IsNot Nothing Then
          item.Save(System.Web.HttpContext.Current.User.Identity.Name)
      Else
          ' Outside a web request, the thread principal's identity supplies the user name.
          item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
      End If
    End Sub
    
    ''' <summary>
    ''' Overwrites the existing row identified by varId with the supplied values, without reading it
    ''' first. A new object is filled with every column, including ID, and then flagged as not new,
    ''' so Save updates instead of inserting.
    ''' </summary>
    Public Shared Sub Update(varIDVencimento As Integer,varIDVencRemun1 As Integer,varProcesso As Integer,varAno As Integer,varMes As Integer,varMeses As Integer,varNomeMes As String,varVencimento As Double,varRetroactivo As Double,varDescontado As Double,varADescontar As Double,varDiferenca As Double,varDescontar As Boolean,varValorFixo As Double,varPrevMeses As Integer,varPrevDias As Integer,varPrevTotal As Double,varIndAnterior As Integer,varIndActual As Integer,varVencAnterior As Double,varVencActual As Double,varVencDif As Double,varIndMeses As Integer,varIndDias As Integer,varIndTotal As Double,varInd100Anterior As Double,varInd100Actual As Double,varInd100Meses As Integer,varInd100Dias As Integer,varInd100Total As Double,varAcumular2 As Double,varHorasAnterior As Double,varHCompletoAnterior As Double,varHValorAnterior As Double,varHorasActual As Double,varHCompletoActual As Double,varHValorActual As Double,varHDias As Double,varHDifVencimento As Double,varHTotal As Double,varId As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
      ' Using the parameterless constructor means the object is first marked new and given
      ' defaults; every column is then assigned below, so the supplied values replace all of those
      ' defaults.
      Dim item As New VencRemun1Retroactivo()
      
        ' As in Insert, every numeric, Boolean and date column receives a concrete value, so
        ' Update cannot set any of them to null.
        item.IDVencimento = varIDVencimento
      
        item.IDVencRemun1 = varIDVencRemun1
      
        item.Processo = varProcesso
      
        item.Ano = varAno
      
        item.Mes = varMes
      
        item.Meses = varMeses
      
        item.NomeMes = varNomeMes
      
        item.Vencimento = varVencimento
      
        item.Retroactivo = varRetroactivo
      
        item.Descontado = varDescontado
      
        item.ADescontar = varADescontar
      
        item.Diferenca = varDiferenca
      
        item.Descontar = varDescontar
      
        item.ValorFixo = varValorFixo
      
        item.PrevMeses = varPrevMeses
      
        item.PrevDias = varPrevDias
      
        item.PrevTotal = varPrevTotal
      
        item.IndAnterior = varIndAnterior
      
        item.IndActual = varIndActual
      
        item.VencAnterior = varVencAnterior
      
        item.VencActual = varVencActual
      
        item.VencDif = varVencDif
      
        item.IndMeses = varIndMeses
      
        item.IndDias = varIndDias
      
        item.IndTotal = varIndTotal
      
        item.Ind100Anterior = varInd100Anterior
      
        item.Ind100Actual = varInd100Actual
      
        item.Ind100Meses = varInd100Meses
      
        item.Ind100Dias = varInd100Dias
      
        item.Ind100Total = varInd100Total
      
        item.Acumular2 = varAcumular2
      
        item.HorasAnterior = varHorasAnterior
      
        item.HCompletoAnterior = varHCompletoAnterior
      
        item.HValorAnterior = varHValorAnterior
      
        item.HorasActual = varHorasActual
      
        item.HCompletoActual = varHCompletoActual
      
        item.HValorActual = varHValorActual
      
        item.HDias = varHDias
      
        item.HDifVencimento = varHDifVencimento
      
        item.HTotal = varHTotal
      
        ' ID is assigned here, unlike in Insert, because the update is keyed on it.
        item.Id = varId
      
        item.CreatedOn = varCreatedOn
      
        item.CreatedBy = varCreatedBy
      
        item.ModifiedOn = varModifiedOn
      
        item.ModifiedBy = varModifiedBy
      
        item.DeletedOn = varDeletedOn
      
        item.DeletedBy = varDeletedBy
      
      
      ' Clearing IsNew after the assignments undoes the MarkNew done in the constructor; without
      ' it, Save would treat the object as new and insert a row.
      item.IsNew = false
      
      ' Same identity choice as in Insert, so inserts and updates pass the user name to Save in
      ' the same way.
      If System.Web.HttpContext.Current IsNot Nothing Then
          item.Save(System.Web.HttpContext.Current.User.Identity.Name)
      Else
          item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
      End If
    End Sub
    
    #End Region

		#Region "Columns Struct"

    ''' <summary>
    ''' Shared accessor returning the schema column at a fixed index; reading Schema builds the
    ''' schema first if needed. The index must match the position where GetTableSchema adds
    ''' IDVencimento, which is 0.
    ''' </summary>
    Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
    Get
        ' A lookup by position, not by name: if the add order in GetTableSchema changes, this
        ' returns a different column without raising any error.
        Return Schema.Columns(0)
    End Get
    End Property

    Public Shared ReadOnly Property IDVencRemun1Column() As TableSchema.TableColumn
    Get
        ' IDVencRemun1 is the second column added, hence index 1.
        Return Schema.Columns(1)
    End Get
    End Property

    Public Shared ReadOnly Property ProcessoColumn() As TableSchema.TableColumn
    Get
        ' Processo is the third column added, hence index 2.
        Return Schema.Columns(2)
    End Get
    End Property

    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(3)
    End Get
    End Property

    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(4)
    End Get
    End Property

    Public Shared ReadOnly Property MesesColumn() As TableSchema.TableColumn
    Get
        ' Meses is the sixth column added, hence index 5.
        Return Schema.Columns(5)
    End Get
    End Property

    Public Shared ReadOnly Property NomeMesColumn() As TableSchema.TableColumn
    Get
        ' NomeMes, the only non-audit string column, is index 6.
        Return Schema.Columns(6)
    End Get
    End Property

    Public Shared ReadOnly Property VencimentoColumn() As TableSchema.TableColumn
    Get
        ' Index 7 is Vencimento because seven columns, IDVencimento through NomeMes, are added
        ' before it.
        Return Schema.Columns(7)
    End Get
    End Property

    Public Shared ReadOnly Property RetroactivoColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(8)
    End Get
    End Property

    Public Shared ReadOnly Property DescontadoColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(9)
    End Get
    End Property

    Public Shared ReadOnly Property ADescontarColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(10)
    End Get
    End Property

    Public Shared ReadOnly Property DiferencaColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(11)
    End Get
    End Property

    Public Shared ReadOnly Property DescontarColumn() As TableSchema.TableColumn
    Get
        ' Descontar is the 13th column added, hence index 12.
        Return Schema.Columns(12)
    End Get
    End Property

    Public Shared ReadOnly Property ValorFixoColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(13)
    End Get
    End Property

    Public Shared ReadOnly Property PrevMesesColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(14)
    End Get
    End Property

    Public Shared ReadOnly Property PrevDiasColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(15)
    End Get
    End Property

    Public Shared ReadOnly Property PrevTotalColumn() As TableSchema.TableColumn
    Get
        ' PrevTotal follows PrevMeses (14) and PrevDias (15), so it is index 16.
        Return Schema.Columns(16)
    End Get
    End Property

    Public Shared ReadOnly Property IndAnteriorColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(17)
    End Get
    End Property

    Public Shared ReadOnly Property IndActualColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(18)
    End Get
    End Property

    Public Shared ReadOnly Property VencAnteriorColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(19)
    End Get
    End Property

    Public Shared ReadOnly Property VencActualColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(20)
    End Get
    End Property

    Public Shared ReadOnly Property VencDifColumn() As TableSchema.TableColumn
    Get
        ' VencDif is added right after VencAnterior (19) and VencActual (20), giving index 21.
        Return Schema.Columns(21)
    End Get
    End Property

    Public Shared ReadOnly Property IndMesesColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(22)
    End Get
    End Property

    Public Shared ReadOnly Property IndDiasColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(23)
    End Get
    End Property

    Public Shared ReadOnly Property IndTotalColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(24)
    End Get
    End Property

    Public Shared ReadOnly Property Ind100AnteriorColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(25)
    End Get
    End Property

    Public Shared ReadOnly Property Ind100ActualColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(26)
    End Get
    End Property

    Public Shared ReadOnly Property Ind100MesesColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(27)
    End Get
    End Property

    Public Shared ReadOnly Property Ind100DiasColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(28)
    End Get
    End Property

    Public Shared ReadOnly Property Ind100TotalColumn() As TableSchema.TableColumn
    Get
        ' Ind100Total closes the Ind100 group at index 29.
        Return Schema.Columns(29)
    End Get
    End Property

    Public Shared ReadOnly Property Acumular2Column() As TableSchema.TableColumn
    Get
        ' Acumular2 is index 30, directly before the nine hour-related columns.
        Return Schema.Columns(30)
    End Get
    End Property

    Public Shared ReadOnly Property HorasAnteriorColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(31)
    End Get
    End Property

    Public Shared ReadOnly Property HCompletoAnteriorColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(32)
    End Get
    End Property

    Public Shared ReadOnly Property HValorAnteriorColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(33)
    End Get
    End Property

    Public Shared ReadOnly Property HorasActualColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(34)
    End Get
    End Property

    Public Shared ReadOnly Property HCompletoActualColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(35)
    End Get
    End Property

    Public Shared ReadOnly Property HValorActualColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(36)
    End Get
    End Property

    Public Shared ReadOnly Property HDiasColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(37)
    End Get
    End Property

    Public Shared ReadOnly Property HDifVencimentoColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(38)
    End Get
    End Property

    Public Shared ReadOnly Property HTotalColumn() As TableSchema.TableColumn
    Get
        ' HTotal, index 39, is the last data column before the key.
        Return Schema.Columns(39)
    End Get
    End Property

    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
    Get
        ' ID is the 41st column added, after the 40 data columns, so its index is 40; the audit
        ' columns follow at 41 to 46.
        Return Schema.Columns(40)
    End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
    Get
        ' CreatedOn is the first audit column, at index 41.
        Return Schema.Columns(41)
    End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(42)
    End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(43)
    End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
    Get
        ' ModifiedBy is index 44, between ModifiedOn (43) and DeletedOn (45).
        Return Schema.Columns(44)
    End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(45)
    End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
    Get
        ' DeletedBy is the last of 47 columns, so 46 is the highest index these accessors use.
        Return Schema.Columns(46)
    End Get
    End Property

    ''' <summary>
    ''' Holds the column names as shared strings, so properties and callers pass Columns.Xxx instead
    ''' of literal text. Each value must equal a ColumnName in GetTableSchema for GetColumnValue and
    ''' SetColumnValue to find the column.
    ''' </summary>
    Public Structure Columns
      			
        'dummy property holder for auto completion
        public x as integer
		
        
        ''' <summary>
        ''' Shared fields belong to the type, so Columns.IDVencimento is used without creating a
        ''' Columns value; each property getter and setter above passes one of these strings.
        ''' </summary>
        Public Shared IDVencimento As String = "IDVencimento"
        
        
        Public Shared IDVencRemun1 As String = "IDVencRemun1"
        
        
        Public Shared Processo As String = "Processo"
        
        
        Public Shared Ano As String = "Ano"
        
        
        Public Shared Mes As String = "Mes"
        
        
        Public Shared Meses As String = "Meses"
        
        
        Public Shared NomeMes As String = "NomeMes"
        
        
        ''' <summary>
        ''' The string Vencimento here names the Double column at index 7 and is the key both for
        ''' reading it and for its HasValue check.
        ''' </summary>
        Public Shared Vencimento As String = "Vencimento"
        
        
        Public Shared Retroactivo As String = "Retroactivo"
        
        
        Public Shared Descontado As String = "Descontado"
        
        
        Public Shared ADescontar As String = "ADescontar"
        
        
        Public Shared Diferenca As String = "Diferenca"
        
        
        ''' <summary>
        ''' Descontar is the name passed for the only Boolean column.
        ''' </summary>
        Public Shared Descontar As String = "Descontar"
        
        
        Public Shared ValorFixo As String = "ValorFixo"
        
        
        Public Shared PrevMeses As String = "PrevMeses"
        
        
        Public Shared PrevDias As String = "PrevDias"
        
        
        Public Shared PrevTotal As String = "PrevTotal"
        
        
        Public Shared IndAnterior As String = "IndAnterior"
        
        
        Public Shared IndActual As String = "IndActual"
        
        
        Public Shared VencAnterior As String = "VencAnterior"
        
        
        Public Shared VencActual As String = "VencActual"
        
        
        Public Shared VencDif As String = "VencDif"
        
        
        Public Shared IndMeses As String = "IndMeses"
        
        
        Public Shared IndDias As String = "IndDias"
        
        
        Public Shared IndTotal As String = "IndTotal"
        
        
        Public Shared Ind100Anterior As String = "Ind100Anterior"
        
        
        Public Shared Ind100Actual As String = "Ind100Actual"
        
        
        Public Shared Ind100Meses As String = "Ind100Meses"
        
        
        Public Shared Ind100Dias As String = "Ind100Dias"
        
        
        Public Shared Ind100Total As String = "Ind100Total"
        
        
        Public Shared Acumular2 As String = "Acumular2"
        
        
        Public Shared HorasAnterior As String = "HorasAnterior"
        
        
        Public Shared HCompletoAnterior As String = "HCompletoAnterior"
        
        
        Public Shared HValorAnterior As String = "HValorAnterior"
        
        
        Public Shared HorasActual As String = "HorasActual"
        
        
        Public Shared HCompletoActual As String = "HCompletoActual"
        
        
        Public Shared HValorActual As String = "HValorActual"
        
        
        Public Shared HDias As String = "HDias"
        
        
        Public Shared HDifVencimento As String = "HDifVencimento"
        
        
        Public Shared HTotal As String = "HTotal"
        
        
        ''' <summary>
        ''' The field is named Id but holds ID, the database column name, which is what
        ''' GetTableSchema registers. Code building queries by name should use this field to get the
        ''' exact spelling.
        ''' </summary>
        Public Shared Id As String = "ID"
        
        
        ''' <summary>
        ''' The six audit names follow Id in the same order in which GetTableSchema adds their
        ''' columns.
        ''' </summary>
        Public Shared CreatedOn As String = "CreatedOn"
        
        
        Public Shared CreatedBy As String = "CreatedBy"
        
        
        Public Shared ModifiedOn As String = "ModifiedOn"
        
        
        Public Shared ModifiedBy As String = "ModifiedBy"
        
        
        Public Shared DeletedOn As String = "DeletedOn"
        
        
        ''' <summary>
        ''' Last name in the structure, matching the last column added in GetTableSchema; the fields
        ''' here follow the same order as the schema blocks.
        ''' </summary>
        Public Shared DeletedBy As String = "DeletedBy"
        
    End Structure

    #End Region

  End Class
End Namespace
