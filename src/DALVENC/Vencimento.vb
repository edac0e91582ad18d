Option Strict Off
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
    '''<summary>
    ''' ActiveRecord class which wraps the Vencimentos table.
    '''</summary>
    <Serializable()> _
    Public Class Vencimento
        Inherits ActiveRecord(Of Vencimento)
#Region ".ctors and Default Settings"
        
        ''' <summary>
        ''' SetSQLProps runs first in every constructor, so the shared schema is built before any
        ''' column value is touched. MarkNew flags the record so that Save inserts it.
        ''' </summary>
        Public Sub New()
            ' Every constructor begins here. On the first construction in the process this builds
            ' and registers the table definition. On later constructions GetTableSchema finds
            ' IsSchemaInitialized already set and returns at once, so all instances share the one
            ' table built the first time.
            SetSQLProps()
            ' Defaults are applied before the record is flagged new. Insert and Update both start
            ' from this constructor and then assign columns over the top. Insert assigns every
            ' column except Id, and Update assigns every column including Id. On those two paths a
            ' value from SetDefaults therefore survives only in Id, and only when Insert is the
            ' caller.
            InitSetDefaults()
            ' Flagging the record new is the last step of construction, so the flag is set on a
            ' record whose defaults are already in place. Code that builds a record this way and
            ' then wants Save to update an existing row has to clear IsNew itself afterwards,
            ' which is the pattern Update follows.
            MarkNew()
        End Sub
        
        ''' <summary>
        ''' This overload skips InitSetDefaults. With True, ForceDefaults is applied instead; with
        ''' False, no defaults are applied at all. In both cases the record is still marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            ' The schema is built first here as well, so it already exists before either
            ' ForceDefaults or MarkNew runs, whichever branch the Boolean takes.
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub
        
        ''' <summary>
        ''' All constructors except the Boolean one go through this wrapper, so any default applied
        ''' in SetDefaults reaches those three paths and not the Boolean one.
        ''' </summary>
        Private Sub InitSetDefaults()
            ' Each caller of this wrapper has already run SetSQLProps, so SetDefaults always runs
            ' with the shared table definition in place. A new constructor that applies defaults
            ' should keep that same order: schema first, then this call.
            SetDefaults()
        End Sub
        
        ''' <summary>
        ''' Defaults are applied before LoadByKey, so values read from the row replace them. MarkNew
        ''' is not called here, so the loaded record starts out as an existing row.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            ' LoadByKey looks the row up by the primary key, and ID is the only column this schema
            ' declares as a key. keyID is therefore compared with that Int32 column. For example,
            ' New Vencimento(42) asks for the row whose ID is 42. The defaults applied just before
            ' this call are the starting values that the loaded row then replaces.
            LoadByKey(keyID)
        End Sub
        
        ''' <summary>
        ''' Loads by an arbitrary column name. Passing a constant from Columns keeps the name
        ''' identical to the ColumnName string declared in the schema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            ' columnName is a column name, not a property name. The two differ only for the key:
            ' Columns.Id holds "ID", while the property is called Id. Loading by key through this
            ' overload should pass Columns.Id rather than typing the property name. For example,
            ' New Vencimento(Vencimento.Columns.Mes, 3) asks for a row whose Mes column holds 3.
            LoadByParam(columnName,columnValue)
        End Sub
        
        ''' <summary>
        ''' Every constructor calls this. The IsSchemaInitialized guard in GetTableSchema means the
        ''' table definition is built only once and reused afterwards.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            ' The method is Shared, so it needs no instance. The Schema property calls it directly
            ' when BaseSchema is still Nothing, and each constructor calls it before touching any
            ' column. Being Protected, it can also be reached from a subclass.
            GetTableSchema()
        End Sub
#End Region
        
        
#Region "Schema and Query Accessor"
        ''' <summary>
        ''' The schema is built on first access even when no instance has been constructed. The
        ''' shared column accessors and CreateQuery rely on this.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                ' Every caller receives the same shared table object, not a separate one per
                ' record. The typed column accessors and CreateQuery index into, or wrap, this one
                ' object, so anything changed on its Columns collection through one caller is seen
                ' by all the others.
                Return BaseSchema
            End Get
        End Property
        
        ''' <summary>
        ''' This builds the table definition, assigns it to BaseSchema and registers it with the
        ''' data provider. The provider name string appears twice, here and in the registration
        ''' below, and both must name the same configured provider.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' Once this flag is set, the whole body below is skipped. The table built on the first
            ' call then stays in BaseSchema and stays registered with the provider, and later
            ' constructions neither rebuild nor re-register it.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("Vencimentos", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                ' The collection starts empty. The order of the Add calls that follow fixes each
                ' column's position, and those positions are what IdColumn through
                ' FKCentroCustosColumn return.
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                ' The table is addressed under the dbo schema.
                schemaTable.SchemaName = "dbo"
                'columns
                
                Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' This string must equal Columns.Id, which the Id property passes to
                ' GetColumnValue and SetColumnValue. Note the upper-case "ID": it is the one
                ' column whose name differs from the property that reads it.
                colvarId.ColumnName = "ID"
                ' Int32 matches the Integer type of the Id property, the varId argument of Update
                ' and the Integer that LoadByKey is given through the keyID constructor.
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                ' AutoIncrement marks ID as a database-generated value. This is why Insert never
                ' assigns it.
                colvarId.AutoIncrement = true
                colvarId.IsNullable = false
                ' ID is the only primary key and the only non-nullable column. Update identifies
                ' its target row by this value alone.
                colvarId.IsPrimaryKey = true
                colvarId.IsForeignKey = false
                colvarId.IsReadOnly = false
                
                ' This is the first Add, so ID sits at index 0 of the collection. IdColumn returns
                ' that index.
                schemaTable.Columns.Add(colvarId)
                
                Dim colvarIDFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' From this column on, each ColumnName is spelled exactly like its Columns key and
                ' its property name.
                colvarIDFuncionario.ColumnName = "IDFuncionario"
                colvarIDFuncionario.DataType = DbType.Int32
                colvarIDFuncionario.MaxLength = 0
                colvarIDFuncionario.AutoIncrement = false
                ' Because the column is nullable, the IDFuncionario getter coalesces NULL to 0.
                ' IDFuncionarioHasValue exists to tell a NULL from a stored 0.
                colvarIDFuncionario.IsNullable = true
                colvarIDFuncionario.IsPrimaryKey = false
                ' IDFuncionario is declared with IsForeignKey False, so the schema records no
                ' relation for it.
                colvarIDFuncionario.IsForeignKey = false
                colvarIDFuncionario.IsReadOnly = false
                
                ' This Add puts IDFuncionario at index 1, the position IDFuncionarioColumn reads.
                schemaTable.Columns.Add(colvarIDFuncionario)
                
                Dim colvarNome As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNome.ColumnName = "Nome"
                ' DbType.AnsiString is the non-Unicode string type. Characters outside the
                ' database's code page are not guaranteed to be stored unchanged.
                colvarNome.DataType = DbType.AnsiString
                ' Nome is limited to 255 characters, the same as Remuneracao.
                colvarNome.MaxLength = 255
                colvarNome.AutoIncrement = false
                colvarNome.IsNullable = true
                colvarNome.IsPrimaryKey = false
                colvarNome.IsForeignKey = false
                colvarNome.IsReadOnly = false
                
                ' This Add puts Nome at index 2, the position NomeColumn reads.
                schemaTable.Columns.Add(colvarNome)
                
                Dim colvarCategoria As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCategoria.ColumnName = "Categoria"
                colvarCategoria.DataType = DbType.AnsiString
                ' Fifty characters is the limit shared by six text columns: Categoria, Posto,
                ' Funcionario, Tipo, TipoCCT and TipoReducaoTaxaIRS.
                colvarCategoria.MaxLength = 50
                colvarCategoria.AutoIncrement = false
                colvarCategoria.IsNullable = true
                colvarCategoria.IsPrimaryKey = false
                colvarCategoria.IsForeignKey = false
                colvarCategoria.IsReadOnly = false
                
                ' This Add puts Categoria at index 3, the position CategoriaColumn reads.
                schemaTable.Columns.Add(colvarCategoria)
                
                Dim colvarEscalao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarEscalao.ColumnName = "Escalao"
                colvarEscalao.DataType = DbType.AnsiString
                ' Escalao and Indice are text columns of at most 10 characters, not numbers.
                colvarEscalao.MaxLength = 10
                colvarEscalao.AutoIncrement = false
                colvarEscalao.IsNullable = true
                colvarEscalao.IsPrimaryKey = false
                colvarEscalao.IsForeignKey = false
                colvarEscalao.IsReadOnly = false
                
                ' This Add puts Escalao at index 4, the position EscalaoColumn reads.
                schemaTable.Columns.Add(colvarEscalao)
                
                Dim colvarIndice As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarIndice.ColumnName = "Indice"
                colvarIndice.DataType = DbType.AnsiString
                colvarIndice.MaxLength = 10
                colvarIndice.AutoIncrement = false
                colvarIndice.IsNullable = true
                colvarIndice.IsPrimaryKey = false
                colvarIndice.IsForeignKey = false
                colvarIndice.IsReadOnly = false
                
                ' This Add puts Indice at index 5, the position IndiceColumn reads.
                schemaTable.Columns.Add(colvarIndice)
                
                Dim colvarVencBase As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarVencBase.ColumnName = "VencBase"
                ' Amounts are stored as DbType.Double, which is binary floating point. Sums are
                ' not exact decimals; for example, 0.1 + 0.2 evaluates to 0.30000000000000004.
                ' Round values before comparing or displaying them.
                colvarVencBase.DataType = DbType.Double
                ' MaxLength is 0 for every Int32, Double and DateTime column in this table. Only
                ' the AnsiString columns carry a character limit, and among them only Observacoes
                ' uses Integer.MaxValue.
                colvarVencBase.MaxLength = 0
                colvarVencBase.AutoIncrement = false
                colvarVencBase.IsNullable = true
                colvarVencBase.IsPrimaryKey = false
                colvarVencBase.IsForeignKey = false
                colvarVencBase.IsReadOnly = false
                
                ' This Add puts VencBase at index 6, the position VencBaseColumn reads.
                schemaTable.Columns.Add(colvarVencBase)
                
                Dim colvarActualizacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarActualizacao.ColumnName = "Actualizacao"
                colvarActualizacao.DataType = DbType.AnsiString
                ' Actualizacao is a text column of at most 10 characters, not a date type.
                colvarActualizacao.MaxLength = 10
                colvarActualizacao.AutoIncrement = false
                colvarActualizacao.IsNullable = true
                colvarActualizacao.IsPrimaryKey = false
                colvarActualizacao.IsForeignKey = false
                colvarActualizacao.IsReadOnly = false
                
                ' This Add puts Actualizacao at index 7, the position ActualizacaoColumn reads.
                schemaTable.Columns.Add(colvarActualizacao)
                
                Dim colvarRemuneracao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarRemuneracao.ColumnName = "Remuneracao"
                colvarRemuneracao.DataType = DbType.AnsiString
                colvarRemuneracao.MaxLength = 255
                colvarRemuneracao.AutoIncrement = false
                colvarRemuneracao.IsNullable = true
                colvarRemuneracao.IsPrimaryKey = false
                colvarRemuneracao.IsForeignKey = false
                colvarRemuneracao.IsReadOnly = false
                
                ' This Add puts Remuneracao at index 8, the position RemuneracaoColumn reads.
                schemaTable.Columns.Add(colvarRemuneracao)
                
                Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarMes.ColumnName = "Mes"
                ' Month and year are separate nullable Int32 columns. Nothing here checks their
                ' range, so a Mes of 13 or 0 is accepted.
                colvarMes.DataType = DbType.Int32
                colvarMes.MaxLength = 0
                colvarMes.AutoIncrement = false
                colvarMes.IsNullable = true
                colvarMes.IsPrimaryKey = false
                colvarMes.IsForeignKey = false
                colvarMes.IsReadOnly = false
                
                ' This Add puts Mes at index 9, the position MesColumn reads.
                schemaTable.Columns.Add(colvarMes)
                
                Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarAno.ColumnName = "Ano"
                colvarAno.DataType = DbType.Int32
                colvarAno.MaxLength = 0
                colvarAno.AutoIncrement = false
                colvarAno.IsNullable = true
                colvarAno.IsPrimaryKey = false
                colvarAno.IsForeignKey = false
                colvarAno.IsReadOnly = false
                
                ' This Add puts Ano at index 10, the position AnoColumn reads.
                schemaTable.Columns.Add(colvarAno)
                
                Dim colvarTotalAbonos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTotalAbonos.ColumnName = "TotalAbonos"
                ' TotalAbonos, TotalDescontos and TotalReceber are all Double. The floating-point
                ' caveat given for VencBase applies to each of them, and to any total computed
                ' from them.
                colvarTotalAbonos.DataType = DbType.Double
                colvarTotalAbonos.MaxLength = 0
                colvarTotalAbonos.AutoIncrement = false
                colvarTotalAbonos.IsNullable = true
                colvarTotalAbonos.IsPrimaryKey = false
                colvarTotalAbonos.IsForeignKey = false
                colvarTotalAbonos.IsReadOnly = false
                
                ' This Add puts TotalAbonos at index 11, the position TotalAbonosColumn reads.
                schemaTable.Columns.Add(colvarTotalAbonos)
                
                Dim colvarTotalDescontos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTotalDescontos.ColumnName = "TotalDescontos"
                colvarTotalDescontos.DataType = DbType.Double
                colvarTotalDescontos.MaxLength = 0
                colvarTotalDescontos.AutoIncrement = false
                colvarTotalDescontos.IsNullable = true
                colvarTotalDescontos.IsPrimaryKey = false
                colvarTotalDescontos.IsForeignKey = false
                colvarTotalDescontos.IsReadOnly = false
                
                ' This Add puts TotalDescontos at index 12, the position TotalDescontosColumn
                ' reads.
                schemaTable.Columns.Add(colvarTotalDescontos)
                
                Dim colvarTotalReceber As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTotalReceber.ColumnName = "TotalReceber"
                colvarTotalReceber.DataType = DbType.Double
                colvarTotalReceber.MaxLength = 0
                colvarTotalReceber.AutoIncrement = false
                colvarTotalReceber.IsNullable = true
                colvarTotalReceber.IsPrimaryKey = false
                colvarTotalReceber.IsForeignKey = false
                colvarTotalReceber.IsReadOnly = false
                
                ' This Add puts TotalReceber at index 13, the position TotalReceberColumn reads.
                schemaTable.Columns.Add(colvarTotalReceber)
                
                Dim colvarObservacoes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarObservacoes.ColumnName = "Observacoes"
                colvarObservacoes.DataType = DbType.AnsiString
                ' Integer.MaxValue marks Observacoes as the one unbounded text column; the other
                ' string columns have finite lengths.
                colvarObservacoes.MaxLength = Integer.MaxValue
                colvarObservacoes.AutoIncrement = false
                colvarObservacoes.IsNullable = true
                colvarObservacoes.IsPrimaryKey = false
                colvarObservacoes.IsForeignKey = false
                colvarObservacoes.IsReadOnly = false
                
                ' This Add puts Observacoes at index 14, the position ObservacoesColumn reads.
                schemaTable.Columns.Add(colvarObservacoes)
                
                Dim colvarPosto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarPosto.ColumnName = "Posto"
                colvarPosto.DataType = DbType.AnsiString
                colvarPosto.MaxLength = 50
                colvarPosto.AutoIncrement = false
                colvarPosto.IsNullable = true
                colvarPosto.IsPrimaryKey = false
                colvarPosto.IsForeignKey = false
                colvarPosto.IsReadOnly = false
                
                ' This Add puts Posto at index 15, the position PostoColumn reads.
                schemaTable.Columns.Add(colvarPosto)
                
                Dim colvarFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFuncionario.ColumnName = "Funcionario"
                colvarFuncionario.DataType = DbType.AnsiString
                colvarFuncionario.MaxLength = 50
                colvarFuncionario.AutoIncrement = false
                colvarFuncionario.IsNullable = true
                colvarFuncionario.IsPrimaryKey = false
                colvarFuncionario.IsForeignKey = false
                colvarFuncionario.IsReadOnly = false
                
                ' This Add puts Funcionario at index 16, the position FuncionarioColumn reads.
                ' Funcionario is a 50-character text column, separate from the Int32 IDFuncionario
                ' at index 1. Nothing here keeps the two in step.
                schemaTable.Columns.Add(colvarFuncionario)
                
                Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarData.ColumnName = "Data"
                ' Data is nullable, but the Data property never returns Nothing; it substitutes 1
                ' January 1900 for NULL.
                colvarData.DataType = DbType.DateTime
                colvarData.MaxLength = 0
                colvarData.AutoIncrement = false
                colvarData.IsNullable = true
                colvarData.IsPrimaryKey = false
                colvarData.IsForeignKey = false
                colvarData.IsReadOnly = false
                
                ' This Add puts Data at index 17, the first DateTime column in the list and the
                ' position DataColumn reads.
                schemaTable.Columns.Add(colvarData)
                
                Dim colvarTipo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTipo.ColumnName = "Tipo"
                colvarTipo.DataType = DbType.AnsiString
                colvarTipo.MaxLength = 50
                colvarTipo.AutoIncrement = false
                colvarTipo.IsNullable = true
                colvarTipo.IsPrimaryKey = false
                colvarTipo.IsForeignKey = false
                colvarTipo.IsReadOnly = false
                
                ' This Add puts Tipo at index 18, the position TipoColumn reads.
                schemaTable.Columns.Add(colvarTipo)
                
                Dim colvarHorario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarHorario.ColumnName = "Horario"
                ' Horario is declared as a Double, a plain number, and not as a time or date type.
                colvarHorario.DataType = DbType.Double
                colvarHorario.MaxLength = 0
                colvarHorario.AutoIncrement = false
                colvarHorario.IsNullable = true
                colvarHorario.IsPrimaryKey = false
                colvarHorario.IsForeignKey = false
                colvarHorario.IsReadOnly = false
                
                ' This Add puts Horario at index 19, the position HorarioColumn reads.
                schemaTable.Columns.Add(colvarHorario)
                
                Dim colvarVencHorario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarVencHorario.ColumnName = "VencHorario"
                colvarVencHorario.DataType = DbType.Double
                colvarVencHorario.MaxLength = 0
                colvarVencHorario.AutoIncrement = false
                colvarVencHorario.IsNullable = true
                colvarVencHorario.IsPrimaryKey = false
                colvarVencHorario.IsForeignKey = false
                colvarVencHorario.IsReadOnly = false
                
                ' This Add puts VencHorario at index 20, the position VencHorarioColumn reads.
                schemaTable.Columns.Add(colvarVencHorario)
                
                Dim colvarTaxaExtraSubNatal2011 As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTaxaExtraSubNatal2011.ColumnName = "TaxaExtraSubNatal2011"
                colvarTaxaExtraSubNatal2011.DataType = DbType.Double
                colvarTaxaExtraSubNatal2011.MaxLength = 0
                colvarTaxaExtraSubNatal2011.AutoIncrement = false
                colvarTaxaExtraSubNatal2011.IsNullable = true
                colvarTaxaExtraSubNatal2011.IsPrimaryKey = false
                colvarTaxaExtraSubNatal2011.IsForeignKey = false
                colvarTaxaExtraSubNatal2011.IsReadOnly = false
                
                ' This Add puts TaxaExtraSubNatal2011 at index 21, the position
                ' TaxaExtraSubNatal2011Column reads.
                schemaTable.Columns.Add(colvarTaxaExtraSubNatal2011)
                
                Dim colvarTipoCCT As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTipoCCT.ColumnName = "TipoCCT"
                colvarTipoCCT.DataType = DbType.AnsiString
                colvarTipoCCT.MaxLength = 50
                colvarTipoCCT.AutoIncrement = false
                colvarTipoCCT.IsNullable = true
                colvarTipoCCT.IsPrimaryKey = false
                colvarTipoCCT.IsForeignKey = false
                colvarTipoCCT.IsReadOnly = false
                
                ' This Add puts TipoCCT at index 22, the position TipoCCTColumn reads.
                schemaTable.Columns.Add(colvarTipoCCT)
                
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = false
                colvarCreatedOn.IsNullable = true
                colvarCreatedOn.IsPrimaryKey = false
                colvarCreatedOn.IsForeignKey = false
                colvarCreatedOn.IsReadOnly = false
                
                ' This Add puts CreatedOn at index 23. CreatedOn through DeletedBy fill the six
                ' consecutive positions from 23 to 28.
                schemaTable.Columns.Add(colvarCreatedOn)
                
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                ' CreatedBy and ModifiedBy allow 250 characters.
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = false
                colvarCreatedBy.IsNullable = true
                colvarCreatedBy.IsPrimaryKey = false
                colvarCreatedBy.IsForeignKey = false
                colvarCreatedBy.IsReadOnly = false
                
                ' This Add puts CreatedBy at index 24, the position CreatedByColumn reads.
                schemaTable.Columns.Add(colvarCreatedBy)
                
                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = false
                colvarModifiedOn.IsNullable = true
                colvarModifiedOn.IsPrimaryKey = false
                colvarModifiedOn.IsForeignKey = false
                colvarModifiedOn.IsReadOnly = false
                
                ' This Add puts ModifiedOn at index 25, the position ModifiedOnColumn reads.
                schemaTable.Columns.Add(colvarModifiedOn)
                
                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = false
                colvarModifiedBy.IsNullable = true
                colvarModifiedBy.IsPrimaryKey = false
                colvarModifiedBy.IsForeignKey = false
                colvarModifiedBy.IsReadOnly = false
                
                ' This Add puts ModifiedBy at index 26, the position ModifiedByColumn reads.
                schemaTable.Columns.Add(colvarModifiedBy)
                
                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = false
                colvarDeletedOn.IsNullable = true
                colvarDeletedOn.IsPrimaryKey = false
                colvarDeletedOn.IsForeignKey = false
                colvarDeletedOn.IsReadOnly = false
                
                ' This Add puts DeletedOn at index 27, the position DeletedOnColumn reads.
                schemaTable.Columns.Add(colvarDeletedOn)
                
                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                ' DeletedBy allows only 100 characters, fewer than the 250 of CreatedBy and
                ' ModifiedBy. A 150-character user name fits those columns but not this one.
                colvarDeletedBy.MaxLength = 100
                colvarDeletedBy.AutoIncrement = false
                colvarDeletedBy.IsNullable = true
                colvarDeletedBy.IsPrimaryKey = false
                colvarDeletedBy.IsForeignKey = false
                colvarDeletedBy.IsReadOnly = false
                
                ' This Add puts DeletedBy at index 28, the position DeletedByColumn reads.
                schemaTable.Columns.Add(colvarDeletedBy)
                
                Dim colvarSitFiscal_EstadoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarSitFiscal_EstadoCivil.ColumnName = "SitFiscal_EstadoCivil"
                colvarSitFiscal_EstadoCivil.DataType = DbType.AnsiString
                ' SitFiscal_EstadoCivil is text of at most 100 characters.
                colvarSitFiscal_EstadoCivil.MaxLength = 100
                colvarSitFiscal_EstadoCivil.AutoIncrement = false
                colvarSitFiscal_EstadoCivil.IsNullable = true
                colvarSitFiscal_EstadoCivil.IsPrimaryKey = false
                colvarSitFiscal_EstadoCivil.IsForeignKey = false
                colvarSitFiscal_EstadoCivil.IsReadOnly = false
                
                ' This Add puts SitFiscal_EstadoCivil at index 29, the position
                ' SitFiscal_EstadoCivilColumn reads.
                schemaTable.Columns.Add(colvarSitFiscal_EstadoCivil)
                
                Dim colvarSitFiscal_Titulares As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarSitFiscal_Titulares.ColumnName = "SitFiscal_Titulares"
                ' SitFiscal_Titulares and SitFiscal_Dependentes are nullable Int32 counts. NULL
                ' reads as 0 through their properties.
                colvarSitFiscal_Titulares.DataType = DbType.Int32
                colvarSitFiscal_Titulares.MaxLength = 0
                colvarSitFiscal_Titulares.AutoIncrement = false
                colvarSitFiscal_Titulares.IsNullable = true
                colvarSitFiscal_Titulares.IsPrimaryKey = false
                colvarSitFiscal_Titulares.IsForeignKey = false
                colvarSitFiscal_Titulares.IsReadOnly = false
                
                ' This Add puts SitFiscal_Titulares at index 30, the position
                ' SitFiscal_TitularesColumn reads.
                schemaTable.Columns.Add(colvarSitFiscal_Titulares)
                
                Dim colvarSitFiscal_Dependentes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarSitFiscal_Dependentes.ColumnName = "SitFiscal_Dependentes"
                colvarSitFiscal_Dependentes.DataType = DbType.Int32
                colvarSitFiscal_Dependentes.MaxLength = 0
                colvarSitFiscal_Dependentes.AutoIncrement = false
                colvarSitFiscal_Dependentes.IsNullable = true
                colvarSitFiscal_Dependentes.IsPrimaryKey = false
                colvarSitFiscal_Dependentes.IsForeignKey = false
                colvarSitFiscal_Dependentes.IsReadOnly = false
                
                ' This Add puts SitFiscal_Dependentes at index 31, the position
                ' SitFiscal_DependentesColumn reads.
                schemaTable.Columns.Add(colvarSitFiscal_Dependentes)
                
                Dim colvarTaxaIRSVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTaxaIRSVencimento.ColumnName = "TaxaIRSVencimento"
                ' TaxaIRSVencimento is a plain Double with no scale or range declared. A value
                ' such as 0.25 and one such as 25 are both accepted, so the scale is whatever the
                ' code writing it uses. The same holds for TaxaIRSA68, TaxaEfetivaMensalIRS and
                ' TaxaSSFuncionarioDoMes below.
                colvarTaxaIRSVencimento.DataType = DbType.Double
                colvarTaxaIRSVencimento.MaxLength = 0
                colvarTaxaIRSVencimento.AutoIncrement = false
                colvarTaxaIRSVencimento.IsNullable = true
                colvarTaxaIRSVencimento.IsPrimaryKey = false
                colvarTaxaIRSVencimento.IsForeignKey = false
                colvarTaxaIRSVencimento.IsReadOnly = false
                
                ' This Add puts TaxaIRSVencimento at index 32, the position
                ' TaxaIRSVencimentoColumn reads.
                schemaTable.Columns.Add(colvarTaxaIRSVencimento)
                
                Dim colvarTipoReducaoTaxaIRS As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTipoReducaoTaxaIRS.ColumnName = "TipoReducaoTaxaIRS"
                ' This text column and the Double column TipoReducaoTaxaIRSValor are declared
                ' separately. Nothing in the schema ties one to the other, so either can hold a
                ' value or be NULL on its own.
                colvarTipoReducaoTaxaIRS.DataType = DbType.AnsiString
                colvarTipoReducaoTaxaIRS.MaxLength = 50
                colvarTipoReducaoTaxaIRS.AutoIncrement = false
                colvarTipoReducaoTaxaIRS.IsNullable = true
                colvarTipoReducaoTaxaIRS.IsPrimaryKey = false
                colvarTipoReducaoTaxaIRS.IsForeignKey = false
                colvarTipoReducaoTaxaIRS.IsReadOnly = false
                
                ' This Add puts TipoReducaoTaxaIRS at index 33, the position
                ' TipoReducaoTaxaIRSColumn reads.
                schemaTable.Columns.Add(colvarTipoReducaoTaxaIRS)
                
                Dim colvarTipoReducaoTaxaIRSValor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTipoReducaoTaxaIRSValor.ColumnName = "TipoReducaoTaxaIRSValor"
                colvarTipoReducaoTaxaIRSValor.DataType = DbType.Double
                colvarTipoReducaoTaxaIRSValor.MaxLength = 0
                colvarTipoReducaoTaxaIRSValor.AutoIncrement = false
                colvarTipoReducaoTaxaIRSValor.IsNullable = true
                colvarTipoReducaoTaxaIRSValor.IsPrimaryKey = false
                colvarTipoReducaoTaxaIRSValor.IsForeignKey = false
                colvarTipoReducaoTaxaIRSValor.IsReadOnly = false
                
                ' This Add puts TipoReducaoTaxaIRSValor at index 34, the position
                ' TipoReducaoTaxaIRSValorColumn reads.
                schemaTable.Columns.Add(colvarTipoReducaoTaxaIRSValor)
                
                Dim colvarTributavelIRSA23 As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTributavelIRSA23.ColumnName = "TributavelIRSA23"
                colvarTributavelIRSA23.DataType = DbType.Double
                colvarTributavelIRSA23.MaxLength = 0
                colvarTributavelIRSA23.AutoIncrement = false
                colvarTributavelIRSA23.IsNullable = true
                colvarTributavelIRSA23.IsPrimaryKey = false
                colvarTributavelIRSA23.IsForeignKey = false
                colvarTributavelIRSA23.IsReadOnly = false
                
                ' This Add puts TributavelIRSA23 at index 35. The Ferias and Natal variants follow
                ' at 36 and 37.
                schemaTable.Columns.Add(colvarTributavelIRSA23)
                
                Dim colvarTributavelIRSA23Ferias As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTributavelIRSA23Ferias.ColumnName = "TributavelIRSA23Ferias"
                colvarTributavelIRSA23Ferias.DataType = DbType.Double
                colvarTributavelIRSA23Ferias.MaxLength = 0
                colvarTributavelIRSA23Ferias.AutoIncrement = false
                colvarTributavelIRSA23Ferias.IsNullable = true
                colvarTributavelIRSA23Ferias.IsPrimaryKey = false
                colvarTributavelIRSA23Ferias.IsForeignKey = false
                colvarTributavelIRSA23Ferias.IsReadOnly = false
                
                ' This Add puts TributavelIRSA23Ferias at index 36, the position
                ' TributavelIRSA23FeriasColumn reads.
                schemaTable.Columns.Add(colvarTributavelIRSA23Ferias)
                
                Dim colvarTributavelIRSA23Natal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTributavelIRSA23Natal.ColumnName = "TributavelIRSA23Natal"
                colvarTributavelIRSA23Natal.DataType = DbType.Double
                colvarTributavelIRSA23Natal.MaxLength = 0
                colvarTributavelIRSA23Natal.AutoIncrement = false
                colvarTributavelIRSA23Natal.IsNullable = true
                colvarTributavelIRSA23Natal.IsPrimaryKey = false
                colvarTributavelIRSA23Natal.IsForeignKey = false
                colvarTributavelIRSA23Natal.IsReadOnly = false
                
                ' This Add puts TributavelIRSA23Natal at index 37, the position
                ' TributavelIRSA23NatalColumn reads.
                schemaTable.Columns.Add(colvarTributavelIRSA23Natal)
                
                Dim colvarTributavelIRSA68 As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTributavelIRSA68.ColumnName = "TributavelIRSA68"
                colvarTributavelIRSA68.DataType = DbType.Double
                colvarTributavelIRSA68.MaxLength = 0
                colvarTributavelIRSA68.AutoIncrement = false
                colvarTributavelIRSA68.IsNullable = true
                colvarTributavelIRSA68.IsPrimaryKey = false
                colvarTributavelIRSA68.IsForeignKey = false
                colvarTributavelIRSA68.IsReadOnly = false
                
                ' This Add puts TributavelIRSA68 at index 38, the position TributavelIRSA68Column
                ' reads.
                schemaTable.Columns.Add(colvarTributavelIRSA68)
                
                Dim colvarDescontoIRSA68 As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDescontoIRSA68.ColumnName = "DescontoIRSA68"
                colvarDescontoIRSA68.DataType = DbType.Double
                colvarDescontoIRSA68.MaxLength = 0
                colvarDescontoIRSA68.AutoIncrement = false
                colvarDescontoIRSA68.IsNullable = true
                colvarDescontoIRSA68.IsPrimaryKey = false
                colvarDescontoIRSA68.IsForeignKey = false
                colvarDescontoIRSA68.IsReadOnly = false
                
                ' This Add puts DescontoIRSA68 at index 39, the position DescontoIRSA68Column
                ' reads.
                schemaTable.Columns.Add(colvarDescontoIRSA68)
                
                Dim colvarTaxaIRSA68 As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTaxaIRSA68.ColumnName = "TaxaIRSA68"
                colvarTaxaIRSA68.DataType = DbType.Double
                colvarTaxaIRSA68.MaxLength = 0
                colvarTaxaIRSA68.AutoIncrement = false
                colvarTaxaIRSA68.IsNullable = true
                colvarTaxaIRSA68.IsPrimaryKey = false
                colvarTaxaIRSA68.IsForeignKey = false
                colvarTaxaIRSA68.IsReadOnly = false
                
                ' This Add puts TaxaIRSA68 at index 40, the position TaxaIRSA68Column reads.
                schemaTable.Columns.Add(colvarTaxaIRSA68)
                
                Dim colvarValorSubRefeicaoCartao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarValorSubRefeicaoCartao.ColumnName = "ValorSubRefeicaoCartao"
                colvarValorSubRefeicaoCartao.DataType = DbType.Double
                colvarValorSubRefeicaoCartao.MaxLength = 0
                colvarValorSubRefeicaoCartao.AutoIncrement = false
                colvarValorSubRefeicaoCartao.IsNullable = true
                colvarValorSubRefeicaoCartao.IsPrimaryKey = false
                colvarValorSubRefeicaoCartao.IsForeignKey = false
                colvarValorSubRefeicaoCartao.IsReadOnly = false
                
                ' This Add puts ValorSubRefeicaoCartao at index 41, the position
                ' ValorSubRefeicaoCartaoColumn reads.
                schemaTable.Columns.Add(colvarValorSubRefeicaoCartao)
                
                Dim colvarTaxaEfetivaMensalIRS As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTaxaEfetivaMensalIRS.ColumnName = "TaxaEfetivaMensalIRS"
                colvarTaxaEfetivaMensalIRS.DataType = DbType.Double
                colvarTaxaEfetivaMensalIRS.MaxLength = 0
                colvarTaxaEfetivaMensalIRS.AutoIncrement = false
                colvarTaxaEfetivaMensalIRS.IsNullable = true
                colvarTaxaEfetivaMensalIRS.IsPrimaryKey = false
                colvarTaxaEfetivaMensalIRS.IsForeignKey = false
                colvarTaxaEfetivaMensalIRS.IsReadOnly = false
                
                ' This Add puts TaxaEfetivaMensalIRS at index 42, the position
                ' TaxaEfetivaMensalIRSColumn reads.
                schemaTable.Columns.Add(colvarTaxaEfetivaMensalIRS)
                
                Dim colvarTaxaSSFuncionarioDoMes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTaxaSSFuncionarioDoMes.ColumnName = "TaxaSSFuncionarioDoMes"
                colvarTaxaSSFuncionarioDoMes.DataType = DbType.Double
                colvarTaxaSSFuncionarioDoMes.MaxLength = 0
                colvarTaxaSSFuncionarioDoMes.AutoIncrement = false
                colvarTaxaSSFuncionarioDoMes.IsNullable = true
                colvarTaxaSSFuncionarioDoMes.IsPrimaryKey = false
                colvarTaxaSSFuncionarioDoMes.IsForeignKey = false
                colvarTaxaSSFuncionarioDoMes.IsReadOnly = false
                
                ' This Add puts TaxaSSFuncionarioDoMes at index 43, the position
                ' TaxaSSFuncionarioDoMesColumn reads.
                schemaTable.Columns.Add(colvarTaxaSSFuncionarioDoMes)
                
                Dim colvarFormulaIRSA68 As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFormulaIRSA68.ColumnName = "FormulaIRSA68"
                colvarFormulaIRSA68.DataType = DbType.AnsiString
                ' FormulaIRSA68 is text of at most 100 characters.
                colvarFormulaIRSA68.MaxLength = 100
                colvarFormulaIRSA68.AutoIncrement = false
                colvarFormulaIRSA68.IsNullable = true
                colvarFormulaIRSA68.IsPrimaryKey = false
                colvarFormulaIRSA68.IsForeignKey = false
                colvarFormulaIRSA68.IsReadOnly = false
                
                ' This Add puts FormulaIRSA68 at index 44, the position FormulaIRSA68Column reads.
                schemaTable.Columns.Add(colvarFormulaIRSA68)
                
                Dim colvarFKCentroCustos As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFKCentroCustos.ColumnName = "FKCentroCustos"
                colvarFKCentroCustos.DataType = DbType.Int32
                colvarFKCentroCustos.MaxLength = 0
                colvarFKCentroCustos.AutoIncrement = false
                colvarFKCentroCustos.IsNullable = true
                colvarFKCentroCustos.IsPrimaryKey = false
                ' FKCentroCustos is also declared with IsForeignKey False, so no relation is
                ' recorded for it in this schema.
                colvarFKCentroCustos.IsForeignKey = false
                colvarFKCentroCustos.IsReadOnly = false
                
                schemaTable.Columns.Add(colvarFKCentroCustos)
                
                ' BaseSchema is set before the provider registration, so the Schema property stops
                ' calling SetSQLProps from this point on.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("Vencimentos",schemaTable)
            End If
        End Sub
#End Region
        
#Region "Props"
          
        ''' <summary>
        ''' Each property is written by XmlSerializer as an attribute named after its column.
        ''' </summary>
        <XmlAttribute("Id")> _
        Public Property Id As Integer 
            Get
                ' Id has no HasValue companion and no coalescing because ID is the only column
                ' declared non-nullable.
                Return GetColumnValue(Of Integer)(Columns.Id)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Id, value)
            End Set
        End Property
        
          
        <XmlAttribute("IDFuncionario")> _
        Public Property IDFuncionario As Integer 
            Get
                ' A NULL in the database reads as 0, the same as a stored 0. Check
                ' IDFuncionarioHasValue when the difference matters.
                Return If(GetColumnValue(Of Integer?)(Columns.IDFuncionario), 0)
            End Get
            Set(ByVal value As Integer)
                ' The setter takes a plain Integer, so it can only store a number. A NULL in this
                ' column can be written only through IDFuncionarioHasValue = False.
                SetColumnValue(Columns.IDFuncionario, value)
            End Set
        End Property
        ''' <summary>
        ''' Each HasValue property is marked XmlIgnore, so XML output carries only the coalesced
        ''' value. After an XML round trip, a NULL column comes back as a real 0, or as 1 January
        ''' 1900 for dates, and is stored as that value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IDFuncionarioHasValue() As Boolean
           Get
               ' This reads the raw nullable value rather than the coalesced property. That is how
               ' a NULL is told apart from a stored 0, which the IDFuncionario getter reports
               ' identically.
               Return Not GetColumnValue(Of Integer?)(Columns.IDFuncionario) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               ' Setting the flag to False writes NULL. Setting it to True writes 0 only while the
               ' column is NULL, so an existing value is kept. For example, turning the flag on
               ' for a column holding 5 leaves 5.
               If Not value Then
                   SetColumnValue(Columns.IDFuncionario, Nothing)
               Else if value And Not IDFuncionarioHasValue Then
                   ' By the time this branch runs, value is already known to be True, because
                   ' False was handled above. The And test therefore reduces to whether the column
                   ' is still NULL. The same shape repeats in every HasValue setter below.
                   SetColumnValue(Columns.IDFuncionario, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("Nome")> _
        Public Property Nome As String 
            Get
                ' Strings are returned without coalescing, so a NULL Nome comes back as Nothing.
                ' This differs from the numeric and date properties, which never return Nothing.
                ' Callers should check for Nothing before calling string methods on the result.
                Return GetColumnValue(Of String)(Columns.Nome)
            End Get
            Set(ByVal value As String)
                ' Assigning Nothing stores NULL. Any other value is passed on as given: this
                ' property makes no check against the 255-character limit declared for the column
                ' and does not trim the text.
                SetColumnValue(Columns.Nome, value)
            End Set
        End Property
        
          
        <XmlAttribute("Categoria")> _
        Public Property Categoria As String 
            Get
                Return GetColumnValue(Of String)(Columns.Categoria)
            End Get
            Set(ByVal value As String)
                ' A value longer than the 50 characters declared for Categoria is handed on
                ' unchanged; nothing here shortens it.
                SetColumnValue(Columns.Categoria, value)
            End Set
        End Property
        
          
        <XmlAttribute("Escalao")> _
        Public Property Escalao As String 
            Get
                Return GetColumnValue(Of String)(Columns.Escalao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Escalao, value)
            End Set
        End Property
        
          
        <XmlAttribute("Indice")> _
        Public Property Indice As String 
            Get
                Return GetColumnValue(Of String)(Columns.Indice)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Indice, value)
            End Set
        End Property
        
          
        <XmlAttribute("VencBase")> _
        Public Property VencBase As Double 
            Get
                ' A NULL VencBase reads as 0.0, the same as an explicit zero. VencBaseHasValue is
                ' the only way to tell them apart.
                Return If(GetColumnValue(Of Double?)(Columns.VencBase), 0R)
            End Get
            Set(ByVal value As Double)
                ' Any Double is accepted here, including negatives, NaN and infinities. The setter
                ' makes no check, so a value is stored exactly as the caller computed it.
                SetColumnValue(Columns.VencBase, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property VencBaseHasValue() As Boolean
           Get
               ' The raw Double? is compared with Nothing, so a stored 0.0 counts as a value and
               ' this returns True. Only an empty column returns False.
               Return Not GetColumnValue(Of Double?)(Columns.VencBase) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.VencBase, Nothing)
               Else if value And Not VencBaseHasValue Then
                   SetColumnValue(Columns.VencBase, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("Actualizacao")> _
        Public Property Actualizacao As String 
            Get
                ' Actualizacao is returned as text of up to 10 characters. A caller that treats it
                ' as a date has to parse it, because neither the schema nor this property does so.
                Return GetColumnValue(Of String)(Columns.Actualizacao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Actualizacao, value)
            End Set
        End Property
        
          
        <XmlAttribute("Remuneracao")> _
        Public Property Remuneracao As String 
            Get
                Return GetColumnValue(Of String)(Columns.Remuneracao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Remuneracao, value)
            End Set
        End Property
        
          
        ''' <summary>
        ''' A NULL Mes reads as 0, which is not a month, so MesHasValue can tell an empty column
        ''' from a stored value.
        ''' </summary>
        <XmlAttribute("Mes")> _
        Public Property Mes As Integer 
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Mes), 0)
            End Get
            Set(ByVal value As Integer)
                ' Any Integer is stored. For example, Mes = 0 stores a real 0, which the getter
                ' then reports exactly as it reports NULL. After that, MesHasValue is the only way
                ' to see the difference.
                SetColumnValue(Columns.Mes, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property MesHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Integer?)(Columns.Mes) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.Mes, Nothing)
               Else if value And Not MesHasValue Then
                   ' Turning the flag on for an empty Mes stores 0, the same number the getter was
                   ' already showing. Only MesHasValue changes as a result.
                   SetColumnValue(Columns.Mes, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("Ano")> _
        Public Property Ano As Integer 
            Get
                ' A NULL Ano reads as 0. Check AnoHasValue before using it as a year.
                Return If(GetColumnValue(Of Integer?)(Columns.Ano), 0)
            End Get
            Set(ByVal value As Integer)
                ' Assigning Ano = 0 stores a real 0. AnoHasValue is True afterwards, even though
                ' Ano reads the same as it did while the column was NULL.
                SetColumnValue(Columns.Ano, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property AnoHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Integer?)(Columns.Ano) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.Ano, Nothing)
               Else if value And Not AnoHasValue Then
                   SetColumnValue(Columns.Ano, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("TotalAbonos")> _
        Public Property TotalAbonos As Double 
            Get
                ' TotalAbonos is read with the same Double? pattern as VencBase: NULL becomes 0.0.
                Return If(GetColumnValue(Of Double?)(Columns.TotalAbonos), 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TotalAbonos, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TotalAbonosHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Double?)(Columns.TotalAbonos) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.TotalAbonos, Nothing)
               Else if value And Not TotalAbonosHasValue Then
                   SetColumnValue(Columns.TotalAbonos, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("TotalDescontos")> _
        Public Property TotalDescontos As Double 
            Get
                Return If(GetColumnValue(Of Double?)(Columns.TotalDescontos), 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TotalDescontos, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TotalDescontosHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Double?)(Columns.TotalDescontos) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.TotalDescontos, Nothing)
               Else if value And Not TotalDescontosHasValue Then
                   SetColumnValue(Columns.TotalDescontos, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("TotalReceber")> _
        Public Property TotalReceber As Double 
            Get
                ' TotalReceber is stored as given and is not derived here from TotalAbonos and
                ' TotalDescontos. Callers must supply a consistent figure.
                Return If(GetColumnValue(Of Double?)(Columns.TotalReceber), 0R)
            End Get
            Set(ByVal value As Double)
                ' Writing TotalReceber leaves TotalAbonos and TotalDescontos untouched, and
                ' writing either of those leaves TotalReceber as it was. The three are fully
                ' independent properties.
                SetColumnValue(Columns.TotalReceber, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TotalReceberHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Double?)(Columns.TotalReceber) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.TotalReceber, Nothing)
               Else if value And Not TotalReceberHasValue Then
                   SetColumnValue(Columns.TotalReceber, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("Observacoes")> _
        Public Property Observacoes As String 
            Get
                ' Observacoes has no length limit in the schema. This getter can therefore return
                ' a very long string, or Nothing when the column is NULL.
                Return GetColumnValue(Of String)(Columns.Observacoes)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Observacoes, value)
            End Set
        End Property
        
          
        <XmlAttribute("Posto")> _
        Public Property Posto As String 
            Get
                Return GetColumnValue(Of String)(Columns.Posto)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Posto, value)
            End Set
        End Property
        
          
        <XmlAttribute("Funcionario")> _
        Public Property Funcionario As String 
            Get
                Return GetColumnValue(Of String)(Columns.Funcionario)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Funcionario, value)
            End Set
        End Property
        
          
        <XmlAttribute("Data")> _
        Public Property Data As DateTime 
            Get
                ' A NULL date reads as 1 January 1900. A row that really stores that date looks
                ' the same, so use DataHasValue to tell them apart.
                Return If(GetColumnValue(Of DateTime?)(Columns.Data), new DateTime(1900,1,1))
            End Get
            Set(ByVal value As DateTime)
                ' Any DateTime is stored, including DateTime.MinValue. Only 1 January 1900 is
                ' indistinguishable from NULL when read back through the getter.
                SetColumnValue(Columns.Data, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DataHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of DateTime?)(Columns.Data) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.Data, Nothing)
               Else if value And Not DataHasValue Then
                   ' Turning the flag on writes the same 1 January 1900 that the getter returns
                   ' for NULL. DataHasValue changes, but the value Data reports does not.
                   SetColumnValue(Columns.Data, new DateTime(1900,1,1))
               End If
           End Set
        End Property
          
        <XmlAttribute("Tipo")> _
        Public Property Tipo As String 
            Get
                Return GetColumnValue(Of String)(Columns.Tipo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Tipo, value)
            End Set
        End Property
        
          
        <XmlAttribute("Horario")> _
        Public Property Horario As Double 
            Get
                ' Horario reads 0.0 for NULL, like every other Double property here.
                ' HorarioHasValue tells the two apart.
                Return If(GetColumnValue(Of Double?)(Columns.Horario), 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Horario, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property HorarioHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Double?)(Columns.Horario) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.Horario, Nothing)
               Else if value And Not HorarioHasValue Then
                   SetColumnValue(Columns.Horario, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("VencHorario")> _
        Public Property VencHorario As Double 
            Get
                Return If(GetColumnValue(Of Double?)(Columns.VencHorario), 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.VencHorario, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property VencHorarioHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Double?)(Columns.VencHorario) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.VencHorario, Nothing)
               Else if value And Not VencHorarioHasValue Then
                   SetColumnValue(Columns.VencHorario, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("TaxaExtraSubNatal2011")> _
        Public Property TaxaExtraSubNatal2011 As Double 
            Get
                Return If(GetColumnValue(Of Double?)(Columns.TaxaExtraSubNatal2011), 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TaxaExtraSubNatal2011, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TaxaExtraSubNatal2011HasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Double?)(Columns.TaxaExtraSubNatal2011) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.TaxaExtraSubNatal2011, Nothing)
               Else if value And Not TaxaExtraSubNatal2011HasValue Then
                   SetColumnValue(Columns.TaxaExtraSubNatal2011, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("TipoCCT")> _
        Public Property TipoCCT As String 
            Get
                Return GetColumnValue(Of String)(Columns.TipoCCT)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.TipoCCT, value)
            End Set
        End Property
        
          
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As DateTime 
            Get
                ' As with Data, a NULL CreatedOn reads as 1 January 1900. Only CreatedOnHasValue
                ' shows whether the column is actually empty.
                Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn), new DateTime(1900,1,1))
            End Get
            Set(ByVal value As DateTime)
                ' Nothing in this class fills CreatedOn automatically. Insert and Update store
                ' exactly the date they are given, so the caller decides what this column records.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.CreatedOn, Nothing)
               Else if value And Not CreatedOnHasValue Then
                   ' This writes the same 1 January 1900 that the getter substitutes for NULL,
                   ' just as DataHasValue does. CreatedOn reads the same before and after.
                   SetColumnValue(Columns.CreatedOn, new DateTime(1900,1,1))
               End If
           End Set
        End Property
          
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String 
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                ' CreatedBy is a plain string column. The identity name that Insert and Update
                ' pass to Save is a separate value, and this class does not copy it into
                ' CreatedBy.
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property
        
          
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As DateTime 
            Get
                ' A NULL ModifiedOn reads as 1 January 1900. Comparing it against a real date
                ' without checking ModifiedOnHasValue treats a never-modified row as modified in
                ' 1900.
                Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn), new DateTime(1900,1,1))
            End Get
            Set(ByVal value As DateTime)
                ' ModifiedOn is stored as supplied. Update passes the caller's argument, and
                ' nothing here stamps the current time.
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.ModifiedOn, Nothing)
               Else if value And Not ModifiedOnHasValue Then
                   SetColumnValue(Columns.ModifiedOn, new DateTime(1900,1,1))
               End If
           End Set
        End Property
          
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy As String 
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property
        
          
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn As DateTime 
            Get
                ' A NULL DeletedOn also reads as 1 January 1900. DeletedOnHasValue, not this
                ' value, shows whether the column was ever filled.
                Return If(GetColumnValue(Of DateTime?)(Columns.DeletedOn), new DateTime(1900,1,1))
            End Get
            Set(ByVal value As DateTime)
                ' Setting DeletedOn stores a date and nothing more. No code in this class removes
                ' or filters the row because of it.
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   ' Setting the flag to False is the only way in this class to put DeletedOn back
                   ' to NULL, because Insert and Update always write a date.
                   SetColumnValue(Columns.DeletedOn, Nothing)
               Else if value And Not DeletedOnHasValue Then
                   SetColumnValue(Columns.DeletedOn, new DateTime(1900,1,1))
               End If
           End Set
        End Property
          
        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy As String 
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property
        
          
        <XmlAttribute("SitFiscal_EstadoCivil")> _
        Public Property SitFiscal_EstadoCivil As String 
            Get
                Return GetColumnValue(Of String)(Columns.SitFiscal_EstadoCivil)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.SitFiscal_EstadoCivil, value)
            End Set
        End Property
        
          
        <XmlAttribute("SitFiscal_Titulares")> _
        Public Property SitFiscal_Titulares As Integer 
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.SitFiscal_Titulares), 0)
            End Get
            Set(ByVal value As Integer)
                ' Any Integer is accepted, negatives included. The property makes no range check
                ' on the value.
                SetColumnValue(Columns.SitFiscal_Titulares, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property SitFiscal_TitularesHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Integer?)(Columns.SitFiscal_Titulares) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.SitFiscal_Titulares, Nothing)
               Else if value And Not SitFiscal_TitularesHasValue Then
                   SetColumnValue(Columns.SitFiscal_Titulares, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("SitFiscal_Dependentes")> _
        Public Property SitFiscal_Dependentes As Integer 
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.SitFiscal_Dependentes), 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.SitFiscal_Dependentes, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property SitFiscal_DependentesHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Integer?)(Columns.SitFiscal_Dependentes) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.SitFiscal_Dependentes, Nothing)
               Else if value And Not SitFiscal_DependentesHasValue Then
                   SetColumnValue(Columns.SitFiscal_Dependentes, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("TaxaIRSVencimento")> _
        Public Property TaxaIRSVencimento As Double 
            Get
                Return If(GetColumnValue(Of Double?)(Columns.TaxaIRSVencimento), 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TaxaIRSVencimento, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TaxaIRSVencimentoHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Double?)(Columns.TaxaIRSVencimento) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.TaxaIRSVencimento, Nothing)
               Else if value And Not TaxaIRSVencimentoHasValue Then
                   SetColumnValue(Columns.TaxaIRSVencimento, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("TipoReducaoTaxaIRS")> _
        Public Property TipoReducaoTaxaIRS As String 
            Get
                Return GetColumnValue(Of String)(Columns.TipoReducaoTaxaIRS)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.TipoReducaoTaxaIRS, value)
            End Set
        End Property
        
          
        <XmlAttribute("TipoReducaoTaxaIRSValor")> _
        Public Property TipoReducaoTaxaIRSValor As Double 
            Get
                Return If(GetColumnValue(Of Double?)(Columns.TipoReducaoTaxaIRSValor), 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TipoReducaoTaxaIRSValor, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TipoReducaoTaxaIRSValorHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Double?)(Columns.TipoReducaoTaxaIRSValor) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.TipoReducaoTaxaIRSValor, Nothing)
               Else if value And Not TipoReducaoTaxaIRSValorHasValue Then
                   SetColumnValue(Columns.TipoReducaoTaxaIRSValor, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("TributavelIRSA23")> _
        Public Property TributavelIRSA23 As Double 
            Get
                Return If(GetColumnValue(Of Double?)(Columns.TributavelIRSA23), 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TributavelIRSA23, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TributavelIRSA23HasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Double?)(Columns.TributavelIRSA23) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.TributavelIRSA23, Nothing)
               Else if value And Not TributavelIRSA23HasValue Then
                   SetColumnValue(Columns.TributavelIRSA23, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("TributavelIRSA23Ferias")> _
        Public Property TributavelIRSA23Ferias As Double 
            Get
                Return If(GetColumnValue(Of Double?)(Columns.TributavelIRSA23Ferias), 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TributavelIRSA23Ferias, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TributavelIRSA23FeriasHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Double?)(Columns.TributavelIRSA23Ferias) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.TributavelIRSA23Ferias, Nothing)
               Else if value And Not TributavelIRSA23FeriasHasValue Then
                   SetColumnValue(Columns.TributavelIRSA23Ferias, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("TributavelIRSA23Natal")> _
        Public Property TributavelIRSA23Natal As Double 
            Get
                Return If(GetColumnValue(Of Double?)(Columns.TributavelIRSA23Natal), 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TributavelIRSA23Natal, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TributavelIRSA23NatalHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Double?)(Columns.TributavelIRSA23Natal) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.TributavelIRSA23Natal, Nothing)
               Else if value And Not TributavelIRSA23NatalHasValue Then
                   SetColumnValue(Columns.TributavelIRSA23Natal, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("TributavelIRSA68")> _
        Public Property TributavelIRSA68 As Double 
            Get
                Return If(GetColumnValue(Of Double?)(Columns.TributavelIRSA68), 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TributavelIRSA68, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TributavelIRSA68HasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Double?)(Columns.TributavelIRSA68) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.TributavelIRSA68, Nothing)
               Else if value And Not TributavelIRSA68HasValue Then
                   SetColumnValue(Columns.TributavelIRSA68, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("DescontoIRSA68")> _
        Public Property DescontoIRSA68 As Double 
            Get
                ' DescontoIRSA68 and TributavelIRSA68 are independent Doubles. Neither property
                ' computes one from the other, and TaxaIRSA68 is not applied here either.
                Return If(GetColumnValue(Of Double?)(Columns.DescontoIRSA68), 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.DescontoIRSA68, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DescontoIRSA68HasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Double?)(Columns.DescontoIRSA68) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.DescontoIRSA68, Nothing)
               Else if value And Not DescontoIRSA68HasValue Then
                   SetColumnValue(Columns.DescontoIRSA68, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("TaxaIRSA68")> _
        Public Property TaxaIRSA68 As Double 
            Get
                Return If(GetColumnValue(Of Double?)(Columns.TaxaIRSA68), 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TaxaIRSA68, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TaxaIRSA68HasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Double?)(Columns.TaxaIRSA68) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.TaxaIRSA68, Nothing)
               Else if value And Not TaxaIRSA68HasValue Then
                   SetColumnValue(Columns.TaxaIRSA68, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("ValorSubRefeicaoCartao")> _
        Public Property ValorSubRefeicaoCartao As Double 
            Get
                ' A NULL reads as 0.0. ValorSubRefeicaoCartaoHasValue reports whether a figure was
                ' ever stored in the column.
                Return If(GetColumnValue(Of Double?)(Columns.ValorSubRefeicaoCartao), 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorSubRefeicaoCartao, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ValorSubRefeicaoCartaoHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Double?)(Columns.ValorSubRefeicaoCartao) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.ValorSubRefeicaoCartao, Nothing)
               Else if value And Not ValorSubRefeicaoCartaoHasValue Then
                   SetColumnValue(Columns.ValorSubRefeicaoCartao, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("TaxaEfetivaMensalIRS")> _
        Public Property TaxaEfetivaMensalIRS As Double 
            Get
                Return If(GetColumnValue(Of Double?)(Columns.TaxaEfetivaMensalIRS), 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TaxaEfetivaMensalIRS, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TaxaEfetivaMensalIRSHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Double?)(Columns.TaxaEfetivaMensalIRS) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.TaxaEfetivaMensalIRS, Nothing)
               Else if value And Not TaxaEfetivaMensalIRSHasValue Then
                   SetColumnValue(Columns.TaxaEfetivaMensalIRS, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("TaxaSSFuncionarioDoMes")> _
        Public Property TaxaSSFuncionarioDoMes As Double 
            Get
                Return If(GetColumnValue(Of Double?)(Columns.TaxaSSFuncionarioDoMes), 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TaxaSSFuncionarioDoMes, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TaxaSSFuncionarioDoMesHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Double?)(Columns.TaxaSSFuncionarioDoMes) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.TaxaSSFuncionarioDoMes, Nothing)
               Else if value And Not TaxaSSFuncionarioDoMesHasValue Then
                   SetColumnValue(Columns.TaxaSSFuncionarioDoMes, 0)
               End If
           End Set
        End Property
          
        <XmlAttribute("FormulaIRSA68")> _
        Public Property FormulaIRSA68 As String 
            Get
                ' FormulaIRSA68 is returned as stored text. No code in this class evaluates or
                ' checks it.
                Return GetColumnValue(Of String)(Columns.FormulaIRSA68)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.FormulaIRSA68, value)
            End Set
        End Property
        
          
        <XmlAttribute("FKCentroCustos")> _
        Public Property FKCentroCustos As Integer 
            Get
                ' A NULL FKCentroCustos reads as 0. Use FKCentroCustosHasValue to tell an unset
                ' cost centre from a stored 0.
                Return If(GetColumnValue(Of Integer?)(Columns.FKCentroCustos), 0)
            End Get
            Set(ByVal value As Integer)
                ' Any Integer is accepted, 0 included. Assigning 0 makes FKCentroCustosHasValue
                ' True, so a key set this way still counts as present. Set FKCentroCustosHasValue
                ' to False to store NULL instead.
                SetColumnValue(Columns.FKCentroCustos, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property FKCentroCustosHasValue() As Boolean
           Get
               Return Not GetColumnValue(Of Integer?)(Columns.FKCentroCustos) Is Nothing
           End Get
           Set(ByVal value As Boolean)
               If Not value Then
                   SetColumnValue(Columns.FKCentroCustos, Nothing)
               Else if value And Not FKCentroCustosHasValue Then
                   ' This stores 0 only when the column is NULL, so switching the flag on never
                   ' replaces a key that is already stored.
                   SetColumnValue(Columns.FKCentroCustos, 0)
               End If
           End Set
        End Property
#End Region
        
       
        
#Region "Typed Columns"
        
        ''' <summary>
        ''' Every typed column accessor reads the schema by position, not by name. Index 0 is right
        ''' here only because ID is the first column added in GetTableSchema. Inserting, removing or
        ''' reordering any Columns.Add call there shifts the indexes of all later columns. These
        ''' accessors would then hand back the wrong column with no error at compile time or at run
        ''' time.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                ' Going through Schema rather than BaseSchema means that, if nothing has built the
                ' table definition yet, it is built before the index is read.
                Return Schema.Columns(0)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
            Get
                ' Index 1 pairs with the second Add in GetTableSchema, IDFuncionario.
                Return Schema.Columns(1)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property CategoriaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property EscalaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property IndiceColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property VencBaseColumn() As TableSchema.TableColumn
            Get
                ' Index 6 is VencBase, the seventh column added.
                Return Schema.Columns(6)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property ActualizacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property RemuneracaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
            Get
                ' Index 10 is Ano, the eleventh column added, directly after Mes at 9.
                Return Schema.Columns(10)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property TotalAbonosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property TotalDescontosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property TotalReceberColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property PostoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property FuncionarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
            Get
                ' Index 17 is Data, the first of the four DateTime columns in the list.
                Return Schema.Columns(17)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property HorarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property VencHorarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property TaxaExtraSubNatal2011Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property TipoCCTColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(22)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 23 is CreatedOn, the start of the six audit columns that run through
                ' DeletedBy at 28.
                Return Schema.Columns(23)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(24)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(25)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(26)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(27)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(28)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property SitFiscal_EstadoCivilColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(29)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property SitFiscal_TitularesColumn() As TableSchema.TableColumn
            Get
                ' Index 30 is SitFiscal_Titulares, directly followed by SitFiscal_Dependentes at
                ' 31.
                Return Schema.Columns(30)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property SitFiscal_DependentesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(31)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property TaxaIRSVencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(32)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property TipoReducaoTaxaIRSColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(33)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property TipoReducaoTaxaIRSValorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(34)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property TributavelIRSA23Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(35)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property TributavelIRSA23FeriasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(36)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property TributavelIRSA23NatalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(37)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property TributavelIRSA68Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(38)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property DescontoIRSA68Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(39)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property TaxaIRSA68Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(40)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property ValorSubRefeicaoCartaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(41)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property TaxaEfetivaMensalIRSColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(42)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property TaxaSSFuncionarioDoMesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(43)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property FormulaIRSA68Column() As TableSchema.TableColumn
            Get
                ' Index 44 is FormulaIRSA68, the only text column among the last twelve positions,
                ' 34 to 45.
                Return Schema.Columns(44)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property FKCentroCustosColumn() As TableSchema.TableColumn
            Get
                ' Index 45 is the last of the 46 columns added in GetTableSchema. A column
                ' appended to the schema would sit at index 46 and needs its own accessor; this
                ' one must keep pointing at FKCentroCustos.
                Return Schema.Columns(45)
            End Get
        End Property
        
#End Region
        
        
#Region "Columns Struct"
        ''' <summary>
        ''' These string keys are what every property passes to GetColumnValue and SetColumnValue.
        ''' Each must equal the ColumnName given in GetTableSchema; a mismatch fails only at run
        ''' time.
        ''' </summary>
        Public Structure Columns
            
            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance member. This field
            ''' satisfies that rule and holds no data.
            ''' </summary>
            Dim x As Integer
           
            ''' <summary>
            ''' These are shared fields rather than constants. Assigning a new value to one changes
            ''' the column key for every Vencimento in the process.
            ''' </summary>
            Public Shared Id As String = "ID"
            ''' <summary>
            ''' Every key from here down is spelled exactly like its property name. Id above is the
            ''' one key whose text, "ID", differs from the property it serves.
            ''' </summary>
            Public Shared IDFuncionario As String = "IDFuncionario"
            Public Shared Nome As String = "Nome"
            Public Shared Categoria As String = "Categoria"
            Public Shared Escalao As String = "Escalao"
            Public Shared Indice As String = "Indice"
            Public Shared VencBase As String = "VencBase"
            Public Shared Actualizacao As String = "Actualizacao"
            Public Shared Remuneracao As String = "Remuneracao"
            Public Shared Mes As String = "Mes"
            Public Shared Ano As String = "Ano"
            Public Shared TotalAbonos As String = "TotalAbonos"
            Public Shared TotalDescontos As String = "TotalDescontos"
            Public Shared TotalReceber As String = "TotalReceber"
            Public Shared Observacoes As String = "Observacoes"
            Public Shared Posto As String = "Posto"
            Public Shared Funcionario As String = "Funcionario"
            ''' <summary>
            ''' The Data key is shared by the Data property and DataHasValue, so both read and write
            ''' the same column.
            ''' </summary>
            Public Shared Data As String = "Data"
            Public Shared Tipo As String = "Tipo"
            Public Shared Horario As String = "Horario"
            Public Shared VencHorario As String = "VencHorario"
            ''' <summary>
            ''' The key includes the digits in its text, exactly as the ColumnName in GetTableSchema
            ''' does. Both strings must change together.
            ''' </summary>
            Public Shared TaxaExtraSubNatal2011 As String = "TaxaExtraSubNatal2011"
            Public Shared TipoCCT As String = "TipoCCT"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
            Public Shared SitFiscal_EstadoCivil As String = "SitFiscal_EstadoCivil"
            Public Shared SitFiscal_Titulares As String = "SitFiscal_Titulares"
            Public Shared SitFiscal_Dependentes As String = "SitFiscal_Dependentes"
            Public Shared TaxaIRSVencimento As String = "TaxaIRSVencimento"
            Public Shared TipoReducaoTaxaIRS As String = "TipoReducaoTaxaIRS"
            Public Shared TipoReducaoTaxaIRSValor As String = "TipoReducaoTaxaIRSValor"
            Public Shared TributavelIRSA23 As String = "TributavelIRSA23"
            Public Shared TributavelIRSA23Ferias As String = "TributavelIRSA23Ferias"
            Public Shared TributavelIRSA23Natal As String = "TributavelIRSA23Natal"
            Public Shared TributavelIRSA68 As String = "TributavelIRSA68"
            Public Shared DescontoIRSA68 As String = "DescontoIRSA68"
            Public Shared TaxaIRSA68 As String = "TaxaIRSA68"
            Public Shared ValorSubRefeicaoCartao As String = "ValorSubRefeicaoCartao"
            Public Shared TaxaEfetivaMensalIRS As String = "TaxaEfetivaMensalIRS"
            Public Shared TaxaSSFuncionarioDoMes As String = "TaxaSSFuncionarioDoMes"
            Public Shared FormulaIRSA68 As String = "FormulaIRSA68"
            ''' <summary>
            ''' This is the last key, matching the last Add in GetTableSchema and index 45 in
            ''' FKCentroCustosColumn.
            ''' </summary>
            Public Shared FKCentroCustos As String = "FKCentroCustos"
        End Structure
#End Region
        
#Region "Shared Query Methods"
        ''' <summary>
        ''' Returns a Query over this table. Going through Schema builds the table definition first
        ''' if nothing has built it yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            ' Each call constructs a new Query around the shared Schema table. The Query object
            ' built by one call is separate from the one built by the next.
            Return New Query(Schema)
        End Function
#End Region

#Region "Shared Table Functions"
        
        
        ''' <summary>
        ''' All numeric and date parameters are non-nullable value types. Insert therefore always
        ''' stores a number or a date in those columns and cannot leave them NULL; only the string
        ''' arguments can carry Nothing. The 45 parameters follow the schema's column order and are
        ''' positional. Swapping two neighbours of the same type, for example two Doubles, compiles
        ''' and silently stores values in the wrong columns.
        ''' </summary>
        Public Shared Sub Insert(  varIDFuncionario as Integer,    varNome as String,    varCategoria as String,    varEscalao as String,    varIndice as String,    varVencBase as Double,    varActualizacao as String,    varRemuneracao as String,    varMes as Integer,    varAno as Integer,    varTotalAbonos as Double,    varTotalDescontos as Double,    varTotalReceber as Double,    varObservacoes as String,    varPosto as String,    varFuncionario as String,    varData as DateTime,    varTipo as String,    varHorario as Double,    varVencHorario as Double,    varTaxaExtraSubNatal2011 as Double,    varTipoCCT as String,    varCreatedOn as DateTime,    varCreatedBy as String,    varModifiedOn as DateTime,    varModifiedBy as String,    varDeletedOn as DateTime,    varDeletedBy as String,    varSitFiscal_EstadoCivil as String,    varSitFiscal_Titulares as Integer,    varSitFiscal_Dependentes as Integer,    varTaxaIRSVencimento as Double,    varTipoReducaoTaxaIRS as String,    varTipoReducaoTaxaIRSValor as Double,    varTributavelIRSA23 as Double,    varTributavelIRSA23Ferias as Double,    varTributavelIRSA23Natal as Double,    varTributavelIRSA68 as Double,    varDescontoIRSA68 as Double,    varTaxaIRSA68 as Double,    varValorSubRefeicaoCartao as Double,    varTaxaEfetivaMensalIRS as Double,    varTaxaSSFuncionarioDoMes as Double,    varFormulaIRSA68 as String,    varFKCentroCustos as Integer)
	        ' Id is never assigned on this path. The column is declared AutoIncrement, so its
	        ' value comes from the database when the row is inserted.
	        Dim item As New Vencimento()
	        
            ' Each property setter stores a concrete value. After this assignment
            ' IDFuncionarioHasValue is True, even when varIDFuncionario is 0.
            item.IDFuncionario = varIDFuncionario
            
            ' String arguments pass straight through the property setters. Nothing in any of them
            ' becomes NULL in the row, as it would through the setter used directly.
            item.Nome = varNome
            
            item.Categoria = varCategoria
            
            item.Escalao = varEscalao
            
            item.Indice = varIndice
            
            ' Doubles pass through the setters unchanged, with no rounding, so whatever precision
            ' the caller's arithmetic produced is what gets stored.
            item.VencBase = varVencBase
            
            item.Actualizacao = varActualizacao
            
            item.Remuneracao = varRemuneracao
            
            ' No range check is applied to Mes or Ano before saving.
            item.Mes = varMes
            
            item.Ano = varAno
            
            item.TotalAbonos = varTotalAbonos
            
            item.TotalDescontos = varTotalDescontos
            
            ' TotalReceber is taken exactly as passed. For example, TotalAbonos 100,
            ' TotalDescontos 30 and TotalReceber 50 are all stored as given, with no comparison
            ' against 100 − 30 = 70.
            item.TotalReceber = varTotalReceber
            
            item.Observacoes = varObservacoes
            
            item.Posto = varPosto
            
            item.Funcionario = varFuncionario
            
            ' Data is non-nullable here, so an inserted row always has a date. Pass 1 January 1900
            ' to match what the property reports for NULL.
            item.Data = varData
            
            item.Tipo = varTipo
            
            item.Horario = varHorario
            
            item.VencHorario = varVencHorario
            
            item.TaxaExtraSubNatal2011 = varTaxaExtraSubNatal2011
            
            item.TipoCCT = varTipoCCT
            
            ' CreatedOn, ModifiedOn and DeletedOn are all required DateTime arguments. A caller
            ' with no modification date still has to pass some date, and that date is what ends up
            ' in the column.
            item.CreatedOn = varCreatedOn
            
            ' CreatedBy receives the argument. It can differ from the identity name handed to Save
            ' below, because nothing here compares the two.
            item.CreatedBy = varCreatedBy
            
            item.ModifiedOn = varModifiedOn
            
            item.ModifiedBy = varModifiedBy
            
            ' DeletedOn is a non-nullable argument, so every inserted row gets a DeletedOn value
            ' and DeletedOnHasValue is True afterwards. The value stored is whatever the caller
            ' passes.
            item.DeletedOn = varDeletedOn
            
            item.DeletedBy = varDeletedBy
            
            item.SitFiscal_EstadoCivil = varSitFiscal_EstadoCivil
            
            ' Integer arguments such as the SitFiscal values are stored as given. A 0 here is
            ' saved as 0, not as NULL.
            item.SitFiscal_Titulares = varSitFiscal_Titulares
            
            item.SitFiscal_Dependentes = varSitFiscal_Dependentes
            
            item.TaxaIRSVencimento = varTaxaIRSVencimento
            
            item.TipoReducaoTaxaIRS = varTipoReducaoTaxaIRS
            
            item.TipoReducaoTaxaIRSValor = varTipoReducaoTaxaIRSValor
            
            item.TributavelIRSA23 = varTributavelIRSA23
            
            item.TributavelIRSA23Ferias = varTributavelIRSA23Ferias
            
            item.TributavelIRSA23Natal = varTributavelIRSA23Natal
            
            item.TributavelIRSA68 = varTributavelIRSA68
            
            item.DescontoIRSA68 = varDescontoIRSA68
            
            item.TaxaIRSA68 = varTaxaIRSA68
            
            item.ValorSubRefeicaoCartao = varValorSubRefeicaoCartao
            
            item.TaxaEfetivaMensalIRS = varTaxaEfetivaMensalIRS
            
            item.TaxaSSFuncionarioDoMes = varTaxaSSFuncionarioDoMes
            
            item.FormulaIRSA68 = varFormulaIRSA68
            
            ' This is the last assignment. After it, every column except Id holds an argument
            ' value, and Id is left for the database to generate.
            item.FKCentroCustos = varFKCentroCustos
            
	        ' The acting user's name comes from the web request when one is running, and otherwise
	        ' from the thread principal. This lets the same method run from pages and from code
	        ' outside a request. Neither source is checked: under a request,
	        ' HttpContext.Current.User must be set, and outside one, Thread.CurrentPrincipal must
	        ' be set, because Identity.Name is read from whichever branch is taken.
	        If System.Web.HttpContext.Current IsNot Nothing Then
		        ' The resolved name is passed to Save as the user the row is saved under.
		        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	        Else
		        ' Outside a web request, this branch is the one taken, for example in a scheduled
		        ' job or a test runner.
		        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	        End If
        End Sub
        
        
        ''' <summary>
        ''' This takes the same positional parameter list as Insert, with varId added in front.
        ''' Every numeric and date column is always overwritten with a concrete value, so Update
        ''' cannot turn a stored value back into NULL. Use the matching HasValue property on a
        ''' loaded record for that.
        ''' </summary>
        Public Shared Sub Update(  varId as Integer,   varIDFuncionario as Integer,    varNome as String,    varCategoria as String,    varEscalao as String,    varIndice as String,    varVencBase as Double,    varActualizacao as String,    varRemuneracao as String,    varMes as Integer,    varAno as Integer,    varTotalAbonos as Double,    varTotalDescontos as Double,    varTotalReceber as Double,    varObservacoes as String,    varPosto as String,    varFuncionario as String,    varData as DateTime,    varTipo as String,    varHorario as Double,    varVencHorario as Double,    varTaxaExtraSubNatal2011 as Double,    varTipoCCT as String,    varCreatedOn as DateTime,    varCreatedBy as String,    varModifiedOn as DateTime,    varModifiedBy as String,    varDeletedOn as DateTime,    varDeletedBy as String,    varSitFiscal_EstadoCivil as String,    varSitFiscal_Titulares as Integer,    varSitFiscal_Dependentes as Integer,    varTaxaIRSVencimento as Double,    varTipoReducaoTaxaIRS as String,    varTipoReducaoTaxaIRSValor as Double,    varTributavelIRSA23 as Double,    varTributavelIRSA23Ferias as Double,    varTributavelIRSA23Natal as Double,    varTributavelIRSA68 as Double,    varDescontoIRSA68 as Double,    varTaxaIRSA68 as Double,    varValorSubRefeicaoCartao as Double,    varTaxaEfetivaMensalIRS as Double,    varTaxaSSFuncionarioDoMes as Double,    varFormulaIRSA68 as String,    varFKCentroCustos as Integer)
	        ' This is a new record, not one loaded by Id. The default constructor applies defaults
	        ' and flags it new before any argument is copied in.
	        Dim item As New Vencimento()
	        
               ' Id is the primary key that picks the row to update, so it is the one argument
               ' Insert lacks and this method requires. It is assigned first, and IsNew is cleared
               ' only after every column has been set.
               item.Id = varId
	           ' From here the assignments mirror Insert one for one, in the same order.
	           item.IDFuncionario = varIDFuncionario
	           item.Nome = varNome
	           item.Categoria = varCategoria
	           item.Escalao = varEscalao
	           item.Indice = varIndice
	           item.VencBase = varVencBase
	           item.Actualizacao = varActualizacao
	           item.Remuneracao = varRemuneracao
	           item.Mes = varMes
	           item.Ano = varAno
	           item.TotalAbonos = varTotalAbonos
	           item.TotalDescontos = varTotalDescontos
	           item.TotalReceber = varTotalReceber
	           item.Observacoes = varObservacoes
	           item.Posto = varPosto
	           item.Funcionario = varFuncionario
	           ' As in Insert, Data receives a concrete date, so after Update the row's Data
	           ' column is never NULL.
	           item.Data = varData
	           item.Tipo = varTipo
	           item.Horario = varHorario
	           item.VencHorario = varVencHorario
	           item.TaxaExtraSubNatal2011 = varTaxaExtraSubNatal2011
	           item.TipoCCT = varTipoCCT
	           ' CreatedOn is overwritten too. A caller that only means to change other columns
	           ' must pass the stored CreatedOn back, or the argument replaces it.
	           item.CreatedOn = varCreatedOn
	           item.CreatedBy = varCreatedBy
	           item.ModifiedOn = varModifiedOn
	           item.ModifiedBy = varModifiedBy
	           ' As in Insert, DeletedOn is always written with the supplied date and is never
	           ' cleared to NULL by this method.
	           item.DeletedOn = varDeletedOn
	           item.DeletedBy = varDeletedBy
	           item.SitFiscal_EstadoCivil = varSitFiscal_EstadoCivil
	           item.SitFiscal_Titulares = varSitFiscal_Titulares
	           item.SitFiscal_Dependentes = varSitFiscal_Dependentes
	           item.TaxaIRSVencimento = varTaxaIRSVencimento
	           item.TipoReducaoTaxaIRS = varTipoReducaoTaxaIRS
	           item.TipoReducaoTaxaIRSValor = varTipoReducaoTaxaIRSValor
	           item.TributavelIRSA23 = varTributavelIRSA23
	           item.TributavelIRSA23Ferias = varTributavelIRSA23Ferias
	           item.TributavelIRSA23Natal = varTributavelIRSA23Natal
	           item.TributavelIRSA68 = varTributavelIRSA68
	           item.DescontoIRSA68 = varDescontoIRSA68
	           item.TaxaIRSA68 = varTaxaIRSA68
	           item.ValorSubRefeicaoCartao = varValorSubRefeicaoCartao
	           item.TaxaEfetivaMensalIRS = varTaxaEfetivaMensalIRS
	           item.TaxaSSFuncionarioDoMes = varTaxaSSFuncionarioDoMes
	           item.FormulaIRSA68 = varFormulaIRSA68
	           ' After this assignment, all 46 columns, Id included, hold argument values, so the
	           ' saved row reflects the arguments alone.
	           item.FKCentroCustos = varFKCentroCustos
        
	           ' The constructor called MarkNew, so Save would normally INSERT. Setting IsNew to
	           ' False after all values are assigned makes Save issue an UPDATE keyed on Id
	           ' instead. Nothing is read from the database first, so the row with this Id is
	           ' rebuilt entirely from the arguments. A caller who wants to keep a stored value
	           ' must read it and pass it back in.
	           item.IsNew = False
	        ' Update resolves the user name the same way Insert does. If the two branches differ,
	        ' inserted rows and updated rows are saved under different names for the same caller.
	        If System.Web.HttpContext.Current IsNot Nothing Then
		           item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	        Else
	               item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	        End If
        End Sub
        
#End Region
        
    End Class
End Namespace
