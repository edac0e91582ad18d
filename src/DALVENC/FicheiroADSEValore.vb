' Maps one row of the dbo FicheiroADSEValores table, reached through the
' SubSonicProviderVencimentosP provider, to a SubSonic ActiveRecord with typed, XML-serializable
' properties. Every constructor first builds or reuses one schema shared by the whole type. It
' then either applies defaults and marks the record new, or loads an existing row by key or by a
' column match. Getters and setters read and write the base class's column store through the names
' held in Columns. Nullable numbers read as 0 and nullable dates as a fixed sentinel DateTime, and
' paired HasValue flags show or force the null. Shared Insert and Update fill a fresh record from
' their arguments and save it under the current user's name, while the typed column accessors
' fetch schema columns by position, so they depend on the order GetTableSchema adds them.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization
Imports SubSonic
Imports System.Web


Namespace LorroTix.DALVENC
''' <summary>
''' Serializable covers .NET runtime serialization. XML output instead follows the XmlAttribute and
''' XmlIgnore marks on the properties, so each column becomes an attribute and the HasValue flags
''' are left out.
''' </summary>
<Serializable()>
Public Class FicheiroADSEValore
    Inherits ActiveRecord(Of FicheiroADSEValore)
    #Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Used for a brand-new row. The schema must exist before defaults are applied, and MarkNew
    ''' comes last so a later Save inserts rather than updates. Insert and Update both start from
    ''' this constructor.
    ''' </summary>
    Public Sub New()
      SetSQLProps()
      InitSetDefaults()
      MarkNew()
    End Sub
    
     ''' <summary>
     ''' When useDatabaseDefaults is False, neither SetDefaults nor ForceDefaults runs, so the
     ''' record carries only what the base class holds on its own. When it is True, ForceDefaults
     ''' takes the place of the usual SetDefaults step. Either way the record ends up marked new.
     ''' </summary>
     Public Sub New(useDatabaseDefaults As Boolean)
        SetSQLProps()
        if(useDatabaseDefaults)then
          ForceDefaults()
        End If  
        MarkNew()
    End Sub
	
	''' <summary>
	''' The plain and loading constructors apply defaults only through this method, so they stay in
	''' step if the defaulting step changes.
	''' </summary>
	Private Sub InitSetDefaults()
		SetDefaults()
	End Sub
	
    ''' <summary>
    ''' Loads the row whose primary key, ID, equals keyID. The schema is built and defaults are
    ''' applied before LoadByKey runs, following the same order as the parameterless constructor.
    ''' Unlike that constructor, this one does not call MarkNew.
    ''' </summary>
    Public Sub New(keyID As OBject)
      SetSQLProps()
      InitSetDefaults()
	  LoadByKey(keyID)
    End Sub
	
    ''' <summary>
    ''' Loads by matching columnName against columnValue. Pass a name from the Columns structure,
    ''' for example Columns.Nif, since those strings are exactly the ColumnName values registered in
    ''' GetTableSchema.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    

	
    ''' <summary>
    ''' Shared because the schema belongs to the type, not to any one instance. Each constructor
    ''' calls it first, and GetTableSchema returns at once after the first build, so repeat calls
    ''' only cost the guard check.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
          GetTableSchema()
    End Sub
    
#End Region

#Region "Schema Accessor"
	''' <summary>
	''' Lazy accessor for the shared schema. The first reader that finds BaseSchema empty triggers
	''' the build, and every later reader gets that same object. CreateQuery and all the typed
	''' column properties go through here, so they work before any instance has been constructed.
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
    ''' Builds the table definition once for the type. Each column gets a name, DbType, length,
    ''' nullability and key flags, and is then added in a fixed order. The typed column properties
    ''' index into that order: ID is 0 and TaxaEntidade is 27. Only ID is the primary key and
    ''' auto-increment. Every other column is nullable, and none is flagged as a foreign key.
    ''' </summary>
    Private Shared Sub GetTableSchema()	
      ' Without this guard, every constructor would build a new table definition and call
      ' AddSchema with the provider again.
      If Not IsSchemaInitialized Then		
        'Schema declaration
        Dim tableDef As New TableSchema.Table("FicheiroADSEValores", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
        tableDef.Columns = New TableSchema.TableColumnCollection()
		tableDef.SchemaName = "dbo"
        'columns
        
        Dim colvarId As New TableSchema.TableColumn(tableDef)
          ' MaxLength 0 is given to every numeric and date column. Only the AnsiString columns
          ' carry a real length.
          colvarId.ColumnName = "ID"
          colvarId.DataType = DbType.Int32
          colvarId.MaxLength = 0
          ' AutoIncrement means the database assigns ID on insert, which is why Insert never sets
          ' Id and Update is the only method that takes it.
          colvarId.AutoIncrement = True
          colvarId.IsNullable = False
          colvarId.IsPrimaryKey = True
          colvarId.IsForeignKey = False
          colvarId.IsReadOnly = False		
          tableDef.Columns.Add(colvarId)
				
        
        Dim colvarIDFicheiroADSE As New TableSchema.TableColumn(tableDef)
          colvarIDFicheiroADSE.ColumnName = "IDFicheiroADSE"
          colvarIDFicheiroADSE.DataType = DbType.Int32
          colvarIDFicheiroADSE.MaxLength = 0
          colvarIDFicheiroADSE.AutoIncrement = False
          colvarIDFicheiroADSE.IsNullable = True
          colvarIDFicheiroADSE.IsPrimaryKey = False
          colvarIDFicheiroADSE.IsForeignKey = False
          colvarIDFicheiroADSE.IsReadOnly = False		
          tableDef.Columns.Add(colvarIDFicheiroADSE)
				
        
        Dim colvarIDVencimento As New TableSchema.TableColumn(tableDef)
          colvarIDVencimento.ColumnName = "IDVencimento"
          colvarIDVencimento.DataType = DbType.Int32
          colvarIDVencimento.MaxLength = 0
          colvarIDVencimento.AutoIncrement = False
          colvarIDVencimento.IsNullable = True
          colvarIDVencimento.IsPrimaryKey = False
          colvarIDVencimento.IsForeignKey = False
          colvarIDVencimento.IsReadOnly = False		
          tableDef.Columns.Add(colvarIDVencimento)
				
        
        Dim colvarNumProcesso As New TableSchema.TableColumn(tableDef)
          colvarNumProcesso.ColumnName = "NumProcesso"
          colvarNumProcesso.DataType = DbType.Int32
          colvarNumProcesso.MaxLength = 0
          colvarNumProcesso.AutoIncrement = False
          colvarNumProcesso.IsNullable = True
          colvarNumProcesso.IsPrimaryKey = False
          colvarNumProcesso.IsForeignKey = False
          colvarNumProcesso.IsReadOnly = False		
          tableDef.Columns.Add(colvarNumProcesso)
				
        
        Dim colvarFonteFinanciamento As New TableSchema.TableColumn(tableDef)
          colvarFonteFinanciamento.ColumnName = "FonteFinanciamento"
          colvarFonteFinanciamento.DataType = DbType.Int32
          colvarFonteFinanciamento.MaxLength = 0
          colvarFonteFinanciamento.AutoIncrement = False
          colvarFonteFinanciamento.IsNullable = True
          colvarFonteFinanciamento.IsPrimaryKey = False
          colvarFonteFinanciamento.IsForeignKey = False
          colvarFonteFinanciamento.IsReadOnly = False		
          tableDef.Columns.Add(colvarFonteFinanciamento)
				
        
        Dim colvarCodigoServico As New TableSchema.TableColumn(tableDef)
          colvarCodigoServico.ColumnName = "CodigoServico"
          ' AnsiString is sent as non-Unicode text, and this column is declared with room for 50
          ' characters.
          colvarCodigoServico.DataType = DbType.AnsiString
          colvarCodigoServico.MaxLength = 50
          colvarCodigoServico.AutoIncrement = False
          colvarCodigoServico.IsNullable = True
          colvarCodigoServico.IsPrimaryKey = False
          colvarCodigoServico.IsForeignKey = False
          colvarCodigoServico.IsReadOnly = False		
          tableDef.Columns.Add(colvarCodigoServico)
				
        
        Dim colvarAnoMes As New TableSchema.TableColumn(tableDef)
          colvarAnoMes.ColumnName = "AnoMes"
          colvarAnoMes.DataType = DbType.AnsiString
          ' AnoMes is declared with a 10-character limit, tighter than the 50 given to
          ' AnoMesReporte, so a string that fits AnoMesReporte may not fit here.
          colvarAnoMes.MaxLength = 10
          colvarAnoMes.AutoIncrement = False
          colvarAnoMes.IsNullable = True
          colvarAnoMes.IsPrimaryKey = False
          colvarAnoMes.IsForeignKey = False
          colvarAnoMes.IsReadOnly = False		
          tableDef.Columns.Add(colvarAnoMes)
				
        
        Dim colvarNub As New TableSchema.TableColumn(tableDef)
          colvarNub.ColumnName = "NUB"
          colvarNub.DataType = DbType.AnsiString
          colvarNub.MaxLength = 50
          colvarNub.AutoIncrement = False
          colvarNub.IsNullable = True
          colvarNub.IsPrimaryKey = False
          colvarNub.IsForeignKey = False
          colvarNub.IsReadOnly = False		
          tableDef.Columns.Add(colvarNub)
				
        
        Dim colvarNif As New TableSchema.TableColumn(tableDef)
          colvarNif.ColumnName = "NIF"
          colvarNif.DataType = DbType.AnsiString
          colvarNif.MaxLength = 50
          colvarNif.AutoIncrement = False
          colvarNif.IsNullable = True
          colvarNif.IsPrimaryKey = False
          colvarNif.IsForeignKey = False
          colvarNif.IsReadOnly = False		
          tableDef.Columns.Add(colvarNif)
				
        
        Dim colvarNumeroCGA As New TableSchema.TableColumn(tableDef)
          colvarNumeroCGA.ColumnName = "NumeroCGA"
          colvarNumeroCGA.DataType = DbType.AnsiString
          colvarNumeroCGA.MaxLength = 50
          colvarNumeroCGA.AutoIncrement = False
          colvarNumeroCGA.IsNullable = True
          colvarNumeroCGA.IsPrimaryKey = False
          colvarNumeroCGA.IsForeignKey = False
          colvarNumeroCGA.IsReadOnly = False		
          tableDef.Columns.Add(colvarNumeroCGA)
				
        
        Dim colvarNumeroSS As New TableSchema.TableColumn(tableDef)
          colvarNumeroSS.ColumnName = "NumeroSS"
          colvarNumeroSS.DataType = DbType.AnsiString
          colvarNumeroSS.MaxLength = 50
          colvarNumeroSS.AutoIncrement = False
          colvarNumeroSS.IsNullable = True
          colvarNumeroSS.IsPrimaryKey = False
          colvarNumeroSS.IsForeignKey = False
          colvarNumeroSS.IsReadOnly = False		
          tableDef.Columns.Add(colvarNumeroSS)
				
        
        Dim colvarNome As New TableSchema.TableColumn(tableDef)
          colvarNome.ColumnName = "Nome"
          colvarNome.DataType = DbType.AnsiString
          ' Nome has the widest text limit in the table, 255 characters. CreatedBy and ModifiedBy
          ' allow 250, and the other text columns 50 or, for AnoMes, 10.
          colvarNome.MaxLength = 255
          colvarNome.AutoIncrement = False
          colvarNome.IsNullable = True
          colvarNome.IsPrimaryKey = False
          colvarNome.IsForeignKey = False
          colvarNome.IsReadOnly = False		
          tableDef.Columns.Add(colvarNome)
				
        
        Dim colvarTipoMovimento As New TableSchema.TableColumn(tableDef)
          colvarTipoMovimento.ColumnName = "TipoMovimento"
          colvarTipoMovimento.DataType = DbType.Int32
          colvarTipoMovimento.MaxLength = 0
          colvarTipoMovimento.AutoIncrement = False
          colvarTipoMovimento.IsNullable = True
          colvarTipoMovimento.IsPrimaryKey = False
          colvarTipoMovimento.IsForeignKey = False
          colvarTipoMovimento.IsReadOnly = False		
          tableDef.Columns.Add(colvarTipoMovimento)
				
        
        Dim colvarAnoMesReporte As New TableSchema.TableColumn(tableDef)
          colvarAnoMesReporte.ColumnName = "AnoMesReporte"
          colvarAnoMesReporte.DataType = DbType.AnsiString
          colvarAnoMesReporte.MaxLength = 50
          colvarAnoMesReporte.AutoIncrement = False
          colvarAnoMesReporte.IsNullable = True
          colvarAnoMesReporte.IsPrimaryKey = False
          colvarAnoMesReporte.IsForeignKey = False
          colvarAnoMesReporte.IsReadOnly = False		
          tableDef.Columns.Add(colvarAnoMesReporte)
				
        
        Dim colvarValorRemuneracao As New TableSchema.TableColumn(tableDef)
          colvarValorRemuneracao.ColumnName = "ValorRemuneracao"
          ' All amounts and rates in this table use DbType.Double, so they carry binary
          ' floating-point rounding. For example, 0.1 plus 0.2 is not exactly 0.3, so compare
          ' results with a tolerance, not strict equality.
          colvarValorRemuneracao.DataType = DbType.Double
          colvarValorRemuneracao.MaxLength = 0
          colvarValorRemuneracao.AutoIncrement = False
          colvarValorRemuneracao.IsNullable = True
          colvarValorRemuneracao.IsPrimaryKey = False
          colvarValorRemuneracao.IsForeignKey = False
          colvarValorRemuneracao.IsReadOnly = False		
          tableDef.Columns.Add(colvarValorRemuneracao)
				
        
        Dim colvarValorDesconto As New TableSchema.TableColumn(tableDef)
          colvarValorDesconto.ColumnName = "ValorDesconto"
          colvarValorDesconto.DataType = DbType.Double
          colvarValorDesconto.MaxLength = 0
          colvarValorDesconto.AutoIncrement = False
          colvarValorDesconto.IsNullable = True
          colvarValorDesconto.IsPrimaryKey = False
          colvarValorDesconto.IsForeignKey = False
          colvarValorDesconto.IsReadOnly = False		
          tableDef.Columns.Add(colvarValorDesconto)
				
        
        Dim colvarValorEntidade As New TableSchema.TableColumn(tableDef)
          colvarValorEntidade.ColumnName = "ValorEntidade"
          colvarValorEntidade.DataType = DbType.Double
          colvarValorEntidade.MaxLength = 0
          colvarValorEntidade.AutoIncrement = False
          colvarValorEntidade.IsNullable = True
          colvarValorEntidade.IsPrimaryKey = False
          colvarValorEntidade.IsForeignKey = False
          colvarValorEntidade.IsReadOnly = False		
          tableDef.Columns.Add(colvarValorEntidade)
				
        
        Dim colvarTipoTransferencia As New TableSchema.TableColumn(tableDef)
          colvarTipoTransferencia.ColumnName = "TipoTransferencia"
          colvarTipoTransferencia.DataType = DbType.Int32
          colvarTipoTransferencia.MaxLength = 0
          colvarTipoTransferencia.AutoIncrement = False
          colvarTipoTransferencia.IsNullable = True
          colvarTipoTransferencia.IsPrimaryKey = False
          colvarTipoTransferencia.IsForeignKey = False
          colvarTipoTransferencia.IsReadOnly = False		
          tableDef.Columns.Add(colvarTipoTransferencia)
				
        
        Dim colvarNIPCEntidadeTransferencia As New TableSchema.TableColumn(tableDef)
          colvarNIPCEntidadeTransferencia.ColumnName = "NIPCEntidadeTransferencia"
          colvarNIPCEntidadeTransferencia.DataType = DbType.AnsiString
          colvarNIPCEntidadeTransferencia.MaxLength = 50
          colvarNIPCEntidadeTransferencia.AutoIncrement = False
          colvarNIPCEntidadeTransferencia.IsNullable = True
          colvarNIPCEntidadeTransferencia.IsPrimaryKey = False
          colvarNIPCEntidadeTransferencia.IsForeignKey = False
          colvarNIPCEntidadeTransferencia.IsReadOnly = False		
          tableDef.Columns.Add(colvarNIPCEntidadeTransferencia)
				
        
        Dim colvarDataTransferencia As New TableSchema.TableColumn(tableDef)
          colvarDataTransferencia.ColumnName = "DataTransferencia"
          ' DataTransferencia is declared as text up to 50 characters, not as a date, so its
          ' format is whatever the caller writes. Only CreatedOn and ModifiedOn are typed
          ' DateTime.
          colvarDataTransferencia.DataType = DbType.AnsiString
          colvarDataTransferencia.MaxLength = 50
          colvarDataTransferencia.AutoIncrement = False
          colvarDataTransferencia.IsNullable = True
          colvarDataTransferencia.IsPrimaryKey = False
          colvarDataTransferencia.IsForeignKey = False
          colvarDataTransferencia.IsReadOnly = False		
          tableDef.Columns.Add(colvarDataTransferencia)
				
        
        Dim colvarCreatedOn As New TableSchema.TableColumn(tableDef)
          colvarCreatedOn.ColumnName = "CreatedOn"
          ' One of only two DateTime columns. Its property turns a database null into a fixed
          ' sentinel date.
          colvarCreatedOn.DataType = DbType.DateTime
          colvarCreatedOn.MaxLength = 0
          colvarCreatedOn.AutoIncrement = False
          colvarCreatedOn.IsNullable = True
          colvarCreatedOn.IsPrimaryKey = False
          colvarCreatedOn.IsForeignKey = False
          colvarCreatedOn.IsReadOnly = False		
          tableDef.Columns.Add(colvarCreatedOn)
				
        
        Dim colvarModifiedOn As New TableSchema.TableColumn(tableDef)
          colvarModifiedOn.ColumnName = "ModifiedOn"
          colvarModifiedOn.DataType = DbType.DateTime
          colvarModifiedOn.MaxLength = 0
          colvarModifiedOn.AutoIncrement = False
          colvarModifiedOn.IsNullable = True
          colvarModifiedOn.IsPrimaryKey = False
          colvarModifiedOn.IsForeignKey = False
          colvarModifiedOn.IsReadOnly = False		
          tableDef.Columns.Add(colvarModifiedOn)
				
        
        Dim colvarCreatedBy As New TableSchema.TableColumn(tableDef)
          colvarCreatedBy.ColumnName = "CreatedBy"
          colvarCreatedBy.DataType = DbType.AnsiString
          ' The audit name columns allow 250 characters. Insert and Update fill them from their
          ' arguments, separately from the user name they pass to Save.
          colvarCreatedBy.MaxLength = 250
          colvarCreatedBy.AutoIncrement = False
          colvarCreatedBy.IsNullable = True
          colvarCreatedBy.IsPrimaryKey = False
          colvarCreatedBy.IsForeignKey = False
          colvarCreatedBy.IsReadOnly = False		
          tableDef.Columns.Add(colvarCreatedBy)
				
        
        Dim colvarModifiedBy As New TableSchema.TableColumn(tableDef)
          colvarModifiedBy.ColumnName = "ModifiedBy"
          colvarModifiedBy.DataType = DbType.AnsiString
          colvarModifiedBy.MaxLength = 250
          colvarModifiedBy.AutoIncrement = False
          colvarModifiedBy.IsNullable = True
          colvarModifiedBy.IsPrimaryKey = False
          colvarModifiedBy.IsForeignKey = False
          colvarModifiedBy.IsReadOnly = False		
          tableDef.Columns.Add(colvarModifiedBy)
				
        
        Dim colvarFkPessoal As New TableSchema.TableColumn(tableDef)
          ' Declared as a plain nullable Int32 with IsForeignKey False, so this schema records no
          ' link to another table. Any relation exists only in how callers use the value.
          colvarFkPessoal.ColumnName = "Fk_Pessoal"
          colvarFkPessoal.DataType = DbType.Int32
          colvarFkPessoal.MaxLength = 0
          colvarFkPessoal.AutoIncrement = False
          colvarFkPessoal.IsNullable = True
          colvarFkPessoal.IsPrimaryKey = False
          colvarFkPessoal.IsForeignKey = False
          colvarFkPessoal.IsReadOnly = False		
          tableDef.Columns.Add(colvarFkPessoal)
				
        
        Dim colvarContribuicao As New TableSchema.TableColumn(tableDef)
          colvarContribuicao.ColumnName = "Contribuicao"
          colvarContribuicao.DataType = DbType.Double
          colvarContribuicao.MaxLength = 0
          colvarContribuicao.AutoIncrement = False
          colvarContribuicao.IsNullable = True
          colvarContribuicao.IsPrimaryKey = False
          colvarContribuicao.IsForeignKey = False
          colvarContribuicao.IsReadOnly = False		
          tableDef.Columns.Add(colvarContribuicao)
				
        
        Dim colvarTaxaFuncionario As New TableSchema.TableColumn(tableDef)
          colvarTaxaFuncionario.ColumnName = "TaxaFuncionario"
          colvarTaxaFuncionario.DataType = DbType.Double
          colvarTaxaFuncionario.MaxLength = 0
          colvarTaxaFuncionario.AutoIncrement = False
          colvarTaxaFuncionario.IsNullable = True
          colvarTaxaFuncionario.IsPrimaryKey = False
          colvarTaxaFuncionario.IsForeignKey = False
          colvarTaxaFuncionario.IsReadOnly = False		
          tableDef.Columns.Add(colvarTaxaFuncionario)
				
        
        Dim colvarTaxaEntidade As New TableSchema.TableColumn(tableDef)
          colvarTaxaEntidade.ColumnName = "TaxaEntidade"
          colvarTaxaEntidade.DataType = DbType.Double
          colvarTaxaEntidade.MaxLength = 0
          colvarTaxaEntidade.AutoIncrement = False
          colvarTaxaEntidade.IsNullable = True
          colvarTaxaEntidade.IsPrimaryKey = False
          colvarTaxaEntidade.IsForeignKey = False
          colvarTaxaEntidade.IsReadOnly = False		
          tableDef.Columns.Add(colvarTaxaEntidade)
				
        ' Schema checks BaseSchema for Nothing, so setting it here ends the lazy build path.
        ' Registering with the provider under the table name lets queries built elsewhere find
        ' this definition.
        BaseSchema = tableDef
		'add this schema to the provider
		'so we can query it later
		DataService.Providers("SubSonicProviderVencimentosP").AddSchema("FicheiroADSEValores",tableDef)
      End If
    End Sub
    
#End Region

#Region "Query Accessor"
	''' <summary>
	''' Returns a SubSonic Query over this table. Reading Schema forces the build first, so the
	''' query always has its column definitions.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region


#Region "Props"
	#Region " Columns Struct"
  ''' <summary>
  ''' Column names as shared strings, so the property code and callers share one spelling. Each
  ''' value must equal the ColumnName set in GetTableSchema, because GetColumnValue and
  ''' SetColumnValue look columns up by these names.
  ''' </summary>
  Public Structure Columns
    
    Public x As Integer
    Public Shared Id As String = "ID"
	Public Shared IDFicheiroADSE As String = "IDFicheiroADSE"
	Public Shared IDVencimento As String = "IDVencimento"
	Public Shared NumProcesso As String = "NumProcesso"
	Public Shared FonteFinanciamento As String = "FonteFinanciamento"
	Public Shared CodigoServico As String = "CodigoServico"
	Public Shared AnoMes As String = "AnoMes"
	''' <summary>
	''' The property is Nub but the database column is NUB. This entry is where the two are tied
	''' together.
	''' </summary>
	Public Shared Nub As String = "NUB"
	Public Shared Nif As String = "NIF"
	Public Shared NumeroCGA As String = "NumeroCGA"
	Public Shared NumeroSS As String = "NumeroSS"
	Public Shared Nome As String = "Nome"
	Public Shared TipoMovimento As String = "TipoMovimento"
	Public Shared AnoMesReporte As String = "AnoMesReporte"
	Public Shared ValorRemuneracao As String = "ValorRemuneracao"
	Public Shared ValorDesconto As String = "ValorDesconto"
	Public Shared ValorEntidade As String = "ValorEntidade"
	Public Shared TipoTransferencia As String = "TipoTransferencia"
	Public Shared NIPCEntidadeTransferencia As String = "NIPCEntidadeTransferencia"
	Public Shared DataTransferencia As String = "DataTransferencia"
	Public Shared CreatedOn As String = "CreatedOn"
	Public Shared ModifiedOn As String = "ModifiedOn"
	Public Shared CreatedBy As String = "CreatedBy"
	Public Shared ModifiedBy As String = "ModifiedBy"
	Public Shared Fk_Pessoal As String = "Fk_Pessoal"
	Public Shared Contribuicao As String = "Contribuicao"
	Public Shared TaxaFuncionario As String = "TaxaFuncionario"
	Public Shared TaxaEntidade As String = "TaxaEntidade"
    
  End Structure
  #End Region	
	
	
#Region "Property Accessors"

  ''' <summary>
  ''' ID is declared non-nullable, so it is read directly as Integer, with no null fallback and no
  ''' HasValue pair.
  ''' </summary>
  <XmlAttribute("Id")>
  Public Property Id As Integer
    Get
      Return GetColumnValue(Of Integer)(Columns.Id)
    End Get
    Set(value As Integer)
      SetColumnValue(Columns.Id, value)
    End Set
  End Property
  
      ''' <summary>
      ''' Reads the column as Integer? and returns 0 when it is null, so this getter cannot tell
      ''' null from a stored 0. IDFicheiroADSEHasValue can. Assigning any Integer stores a non-null
      ''' value.
      ''' </summary>
      <XmlAttribute("IDFicheiroADSE")> 
  Public Property IDFicheiroADSE As Integer 
	Get
		Dim colval = GetColumnValue(Of Integer?)(Columns.IDFicheiroADSE)
		If Not colval.HasValue Then
			Return 0
		End If
		Return colval.Value
	End Get
	Set(ByVal value as Integer)
		SetColumnValue(Columns.IDFicheiroADSE, value)
    End Set
  End Property
  ''' <summary>
  ''' The getter only reports whether the stored Integer? has a value. In the setter, False writes
  ''' Nothing and so nulls the column. True on a null column stores 0. True on a column already
  ''' holding, say, 42 leaves the 42 untouched.
  ''' </summary>
  <XmlIgnore()>
  Public Property IDFicheiroADSEHasValue As Boolean
    Get
      If GetColumnValue(Of Integer?)(Columns.IDFicheiroADSE).HasValue Then
        Return true
      End If
      Return false
    End Get
    Set
      ' The current value is read first so the True branch can tell whether it must fill in 0 or
      ' leave an existing value alone.
      Dim colval = GetColumnValue(Of Integer?)(Columns.IDFicheiroADSE)
      If value = False Then
        SetColumnValue(Columns.IDFicheiroADSE, nothing)
      else
        ' This branch runs only when value is True, so the test reduces to whether the column is
        ' still null.
        if value And Not colval.HasValue Then
          SetColumnValue(Columns.IDFicheiroADSE, 0)
        End If
      End If
    End Set
  End Property
      <XmlAttribute("IDVencimento")> 
  Public Property IDVencimento As Integer 
	Get
		' Same null-to-0 reading as IDFicheiroADSE. A row whose IDVencimento is null and one
		' holding 0 look the same here.
		Dim colval = GetColumnValue(Of Integer?)(Columns.IDVencimento)
		If Not colval.HasValue Then
			Return 0
		End If
		Return colval.Value
	End Get
	Set(ByVal value as Integer)
		SetColumnValue(Columns.IDVencimento, value)
    End Set
  End Property
  ''' <summary>
  ''' Example: with IDVencimento null, setting IDVencimentoHasValue to False leaves it null. Setting
  ''' it to True stores 0, after which IDVencimento reads 0 and this flag reads True.
  ''' </summary>
  <XmlIgnore()>
  Public Property IDVencimentoHasValue As Boolean
    Get
      If GetColumnValue(Of Integer?)(Columns.IDVencimento).HasValue Then
        Return true
      End If
      Return false
    End Get
    Set
      Dim colval = GetColumnValue(Of Integer?)(Columns.IDVencimento)
      If value = False Then
        SetColumnValue(Columns.IDVencimento, nothing)
      else
        if value And Not colval.HasValue Then
          SetColumnValue(Columns.IDVencimento, 0)
        End If
      End If
    End Set
  End Property
      <XmlAttribute("NumProcesso")> 
  Public Property NumProcesso As Integer 
	Get
		' A null NumProcesso reads as 0. Check NumProcessoHasValue before treating 0 as a real
		' process number.
		Dim colval = GetColumnValue(Of Integer?)(Columns.NumProcesso)
		If Not colval.HasValue Then
			Return 0
		End If
		Return colval.Value
	End Get
	Set(ByVal value as Integer)
		SetColumnValue(Columns.NumProcesso, value)
    End Set
  End Property
  <XmlIgnore()>
  Public Property NumProcessoHasValue As Boolean
    Get
      If GetColumnValue(Of Integer?)(Columns.NumProcesso).HasValue Then
        Return true
      End If
      Return false
    End Get
    Set
      ' Assigning False here and then reading NumProcesso gives 0, the same result as a stored 0.
      ' Only NumProcessoHasValue changes.
      Dim colval = GetColumnValue(Of Integer?)(Columns.NumProcesso)
      If value = False Then
        SetColumnValue(Columns.NumProcesso, nothing)
      else
        if value And Not colval.HasValue Then
          SetColumnValue(Columns.NumProcesso, 0)
        End If
      End If
    End Set
  End Property
      <XmlAttribute("FonteFinanciamento")> 
  Public Property FonteFinanciamento As Integer 
	Get
		' A null FonteFinanciamento reads as 0, so code that branches on this value will treat a
		' missing entry like a stored 0.
		Dim colval = GetColumnValue(Of Integer?)(Columns.FonteFinanciamento)
		If Not colval.HasValue Then
			Return 0
		End If
		Return colval.Value
	End Get
	Set(ByVal value as Integer)
		SetColumnValue(Columns.FonteFinanciamento, value)
    End Set
  End Property
  <XmlIgnore()>
  Public Property FonteFinanciamentoHasValue As Boolean
    Get
      If GetColumnValue(Of Integer?)(Columns.FonteFinanciamento).HasValue Then
        Return true
      End If
      Return false
    End Get
    Set
      Dim colval = GetColumnValue(Of Integer?)(Columns.FonteFinanciamento)
      If value = False Then
        SetColumnValue(Columns.FonteFinanciamento, nothing)
      else
        if value And Not colval.HasValue Then
          SetColumnValue(Columns.FonteFinanciamento, 0)
        End If
      End If
    End Set
  End Property
      ''' <summary>
      ''' String properties pass the stored value through with no substitute for null and no
      ''' HasValue pair, so callers do their own null checks.
      ''' </summary>
      <XmlAttribute("CodigoServico")> 
  Public Property CodigoServico As String 
	Get
		Return GetColumnValue(Of String)(Columns.CodigoServico)
	End Get
	Set(ByVal value as String)
		SetColumnValue(Columns.CodigoServico, value)
    End Set
  End Property
      ''' <summary>
      ''' The 10-character limit from the schema is not checked in this property itself.
      ''' </summary>
      <XmlAttribute("AnoMes")> 
  Public Property AnoMes As String 
	Get
		Return GetColumnValue(Of String)(Columns.AnoMes)
	End Get
	Set(ByVal value as String)
		SetColumnValue(Columns.AnoMes, value)
    End Set
  End Property
      <XmlAttribute("Nub")> 
  Public Property Nub As String 
	Get
		Return GetColumnValue(Of String)(Columns.Nub)
	End Get
	Set(ByVal value as String)
		SetColumnValue(Columns.Nub, value)
    End Set
  End Property
      ''' <summary>
      ''' Text column of up to 50 characters. Any value is stored as given, with no trimming or
      ''' formatting here.
      ''' </summary>
      <XmlAttribute("Nif")> 
  Public Property Nif As String 
	Get
		Return GetColumnValue(Of String)(Columns.Nif)
	End Get
	Set(ByVal value as String)
		SetColumnValue(Columns.Nif, value)
    End Set
  End Property
      <XmlAttribute("NumeroCGA")> 
  Public Property NumeroCGA As String 
	Get
		Return GetColumnValue(Of String)(Columns.NumeroCGA)
	End Get
	Set(ByVal value as String)
		SetColumnValue(Columns.NumeroCGA, value)
    End Set
  End Property
      <XmlAttribute("NumeroSS")> 
  Public Property NumeroSS As String 
	Get
		Return GetColumnValue(Of String)(Columns.NumeroSS)
	End Get
	Set(ByVal value as String)
		SetColumnValue(Columns.NumeroSS, value)
    End Set
  End Property
      <XmlAttribute("Nome")> 
  Public Property Nome As String 
	Get
		Return GetColumnValue(Of String)(Columns.Nome)
	End Get
	Set(ByVal value as String)
		SetColumnValue(Columns.Nome, value)
    End Set
  End Property
      ''' <summary>
      ''' TipoMovimento is an integer column. Its null reads as 0, and TipoMovimentoHasValue tells a
      ''' missing value from a stored 0.
      ''' </summary>
      <XmlAttribute("TipoMovimento")> 
  Public Property TipoMovimento As Integer 
	Get
		Dim colval = GetColumnValue(Of Integer?)(Columns.TipoMovimento)
		If Not colval.HasValue Then
			Return 0
		End If
		Return colval.Value
	End Get
	Set(ByVal value as Integer)
		SetColumnValue(Columns.TipoMovimento, value)
    End Set
  End Property
  <XmlIgnore()>
  Public Property TipoMovimentoHasValue As Boolean
    Get
      If GetColumnValue(Of Integer?)(Columns.TipoMovimento).HasValue Then
        Return true
      End If
      Return false
    End Get
    Set
      ' Same three-way setter as the other HasValue flags: False nulls the column, True fills 0
      ' only when it is null, and a True on an existing value changes nothing.
      Dim colval = GetColumnValue(Of Integer?)(Columns.TipoMovimento)
      If value = False Then
        SetColumnValue(Columns.TipoMovimento, nothing)
      else
        if value And Not colval.HasValue Then
          SetColumnValue(Columns.TipoMovimento, 0)
        End If
      End If
    End Set
  End Property
      <XmlAttribute("AnoMesReporte")> 
  Public Property AnoMesReporte As String 
	Get
		Return GetColumnValue(Of String)(Columns.AnoMesReporte)
	End Get
	Set(ByVal value as String)
		SetColumnValue(Columns.AnoMesReporte, value)
    End Set
  End Property
      ''' <summary>
      ''' Returns 0 for null, so summing this property over many rows treats missing amounts as
      ''' zero. ValorRemuneracaoHasValue tells the two apart.
      ''' </summary>
      <XmlAttribute("ValorRemuneracao")> 
  Public Property ValorRemuneracao As Double 
	Get
		Dim colval = GetColumnValue(Of Double?)(Columns.ValorRemuneracao)
		If Not colval.HasValue Then
			Return 0
		End If
		Return colval.Value
	End Get
	Set(ByVal value as Double)
		SetColumnValue(Columns.ValorRemuneracao, value)
    End Set
  End Property
  <XmlIgnore()>
  Public Property ValorRemuneracaoHasValue As Boolean
    Get
      If GetColumnValue(Of Double?)(Columns.ValorRemuneracao).HasValue Then
        Return true
      End If
      Return false
    End Get
    Set
      ' Setting ValorRemuneracaoHasValue to True when the column holds 1500.5 keeps 1500.5. Only a
      ' null column is replaced by 0.
      Dim colval = GetColumnValue(Of Double?)(Columns.ValorRemuneracao)
      If value = False Then
        SetColumnValue(Columns.ValorRemuneracao, nothing)
      else
        if value And Not colval.HasValue Then
          SetColumnValue(Columns.ValorRemuneracao, 0)
        End If
      End If
    End Set
  End Property
      <XmlAttribute("ValorDesconto")> 
  Public Property ValorDesconto As Double 
	Get
		' Same Double null handling as ValorRemuneracao: a missing ValorDesconto reads as 0.
		Dim colval = GetColumnValue(Of Double?)(Columns.ValorDesconto)
		If Not colval.HasValue Then
			Return 0
		End If
		Return colval.Value
	End Get
	Set(ByVal value as Double)
		SetColumnValue(Columns.ValorDesconto, value)
    End Set
  End Property
  <XmlIgnore()>
  Public Property ValorDescontoHasValue As Boolean
    Get
      If GetColumnValue(Of Double?)(Columns.ValorDesconto).HasValue Then
        Return true
      End If
      Return false
    End Get
    Set
      Dim colval = GetColumnValue(Of Double?)(Columns.ValorDesconto)
      If value = False Then
        SetColumnValue(Columns.ValorDesconto, nothing)
      else
        if value And Not colval.HasValue Then
          SetColumnValue(Columns.ValorDesconto, 0)
        End If
      End If
    End Set
  End Property
      <XmlAttribute("ValorEntidade")> 
  Public Property ValorEntidade As Double 
	Get
		' A null ValorEntidade reads as 0, which is also what ValorEntidadeHasValue set to True
		' stores when the column is null.
		Dim colval = GetColumnValue(Of Double?)(Columns.ValorEntidade)
		If Not colval.HasValue Then
			Return 0
		End If
		Return colval.Value
	End Get
	Set(ByVal value as Double)
		SetColumnValue(Columns.ValorEntidade, value)
    End Set
  End Property
  <XmlIgnore()>
  Public Property ValorEntidadeHasValue As Boolean
    Get
      If GetColumnValue(Of Double?)(Columns.ValorEntidade).HasValue Then
        Return true
      End If
      Return false
    End Get
    Set
      Dim colval = GetColumnValue(Of Double?)(Columns.ValorEntidade)
      If value = False Then
        SetColumnValue(Columns.ValorEntidade, nothing)
      else
        if value And Not colval.HasValue Then
          SetColumnValue(Columns.ValorEntidade, 0)
        End If
      End If
    End Set
  End Property
      <XmlAttribute("TipoTransferencia")> 
  Public Property TipoTransferencia As Integer 
	Get
		' A null TipoTransferencia reads as 0, so 0 cannot serve as a meaningful type code without
		' also checking TipoTransferenciaHasValue.
		Dim colval = GetColumnValue(Of Integer?)(Columns.TipoTransferencia)
		If Not colval.HasValue Then
			Return 0
		End If
		Return colval.Value
	End Get
	Set(ByVal value as Integer)
		SetColumnValue(Columns.TipoTransferencia, value)
    End Set
  End Property
  <XmlIgnore()>
  Public Property TipoTransferenciaHasValue As Boolean
    Get
      If GetColumnValue(Of Integer?)(Columns.TipoTransferencia).HasValue Then
        Return true
      End If
      Return false
    End Get
    Set
      Dim colval = GetColumnValue(Of Integer?)(Columns.TipoTransferencia)
      If value = False Then
        SetColumnValue(Columns.TipoTransferencia, nothing)
      else
        if value And Not colval.HasValue Then
          SetColumnValue(Columns.TipoTransferencia, 0)
        End If
      End If
    End Set
  End Property
      <XmlAttribute("NIPCEntidadeTransferencia")> 
  Public Property NIPCEntidadeTransferencia As String 
	Get
		Return GetColumnValue(Of String)(Columns.NIPCEntidadeTransferencia)
	End Get
	Set(ByVal value as String)
		SetColumnValue(Columns.NIPCEntidadeTransferencia, value)
    End Set
  End Property
      ''' <summary>
      ''' The date is returned as the stored string, with no parsing, so any date arithmetic must
      ''' first convert it.
      ''' </summary>
      <XmlAttribute("DataTransferencia")> 
  Public Property DataTransferencia As String 
	Get
		Return GetColumnValue(Of String)(Columns.DataTransferencia)
	End Get
	Set(ByVal value as String)
		SetColumnValue(Columns.DataTransferencia, value)
    End Set
  End Property
      <XmlAttribute("CreatedOn")> 
  Public Property CreatedOn As DateTime 
	Get
		' A null CreatedOn reads as a fixed sentinel DateTime rather than DateTime.MinValue. To
		' detect a missing date through this property, compare against that constant, or better,
		' use CreatedOnHasValue.
		Dim colval = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
		If Not colval.HasValue Then
			Return new DateTime(1900, 1, 1)
		End If
		Return colval.Value
	End Get
	Set(ByVal value as DateTime)
		SetColumnValue(Columns.CreatedOn, value)
    End Set
  End Property
  <XmlIgnore()>
  Public Property CreatedOnHasValue As Boolean
    Get
      If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
        Return true
      End If
      Return false
    End Get
    Set
      Dim colval = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
      If value = False Then
        SetColumnValue(Columns.CreatedOn, nothing)
      else
        ' Setting CreatedOnHasValue to True on a null column stores the same sentinel the getter
        ' returns, so CreatedOn reads the same before and after, and only the flag changes.
        if value And Not colval.HasValue Then
          SetColumnValue(Columns.CreatedOn, new DateTime(1900, 1, 1))
        End If
      End If
    End Set
  End Property
      <XmlAttribute("ModifiedOn")> 
  Public Property ModifiedOn As DateTime 
	Get
		' Same sentinel fallback as CreatedOn. A ModifiedOn that is null reads as that fixed date,
		' not as the current time.
		Dim colval = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
		If Not colval.HasValue Then
			Return new DateTime(1900, 1, 1)
		End If
		Return colval.Value
	End Get
	Set(ByVal value as DateTime)
		SetColumnValue(Columns.ModifiedOn, value)
    End Set
  End Property
  <XmlIgnore()>
  Public Property ModifiedOnHasValue As Boolean
    Get
      If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
        Return true
      End If
      Return false
    End Get
    Set
      Dim colval = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
      If value = False Then
        SetColumnValue(Columns.ModifiedOn, nothing)
      else
        if value And Not colval.HasValue Then
          SetColumnValue(Columns.ModifiedOn, new DateTime(1900, 1, 1))
        End If
      End If
    End Set
  End Property
      <XmlAttribute("CreatedBy")> 
  Public Property CreatedBy As String 
	Get
		' Returned as stored. Insert and Update set this from their own arguments, not from the
		' identity name they pass to Save.
		Return GetColumnValue(Of String)(Columns.CreatedBy)
	End Get
	Set(ByVal value as String)
		SetColumnValue(Columns.CreatedBy, value)
    End Set
  End Property
      <XmlAttribute("ModifiedBy")> 
  Public Property ModifiedBy As String 
	Get
		Return GetColumnValue(Of String)(Columns.ModifiedBy)
	End Get
	Set(ByVal value as String)
		SetColumnValue(Columns.ModifiedBy, value)
    End Set
  End Property
      <XmlAttribute("Fk_Pessoal")> 
  Public Property Fk_Pessoal As Integer 
	Get
		' A null Fk_Pessoal reads as 0. Check Fk_PessoalHasValue before using the value to look up
		' another record.
		Dim colval = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
		If Not colval.HasValue Then
			Return 0
		End If
		Return colval.Value
	End Get
	Set(ByVal value as Integer)
		SetColumnValue(Columns.Fk_Pessoal, value)
    End Set
  End Property
  <XmlIgnore()>
  Public Property Fk_PessoalHasValue As Boolean
    Get
      If GetColumnValue(Of Integer?)(Columns.Fk_Pessoal).HasValue Then
        Return true
      End If
      Return false
    End Get
    Set
      Dim colval = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
      If value = False Then
        SetColumnValue(Columns.Fk_Pessoal, nothing)
      else
        if value And Not colval.HasValue Then
          SetColumnValue(Columns.Fk_Pessoal, 0)
        End If
      End If
    End Set
  End Property
      <XmlAttribute("Contribuicao")> 
  Public Property Contribuicao As Double 
	Get
		' A null Contribuicao reads as 0. The other Double columns behave the same way, and
		' ContribuicaoHasValue tells a missing value from a real zero.
		Dim colval = GetColumnValue(Of Double?)(Columns.Contribuicao)
		If Not colval.HasValue Then
			Return 0
		End If
		Return colval.Value
	End Get
	Set(ByVal value as Double)
		SetColumnValue(Columns.Contribuicao, value)
    End Set
  End Property
  <XmlIgnore()>
  Public Property ContribuicaoHasValue As Boolean
    Get
      If GetColumnValue(Of Double?)(Columns.Contribuicao).HasValue Then
        Return true
      End If
      Return false
    End Get
    Set
      Dim colval = GetColumnValue(Of Double?)(Columns.Contribuicao)
      If value = False Then
        SetColumnValue(Columns.Contribuicao, nothing)
      else
        if value And Not colval.HasValue Then
          SetColumnValue(Columns.Contribuicao, 0)
        End If
      End If
    End Set
  End Property
      <XmlAttribute("TaxaFuncionario")> 
  Public Property TaxaFuncionario As Double 
	Get
		' TaxaFuncionario reads 0 for null. Any product with it, for example 1000 times the rate,
		' then also yields 0 for a row with no rate.
		Dim colval = GetColumnValue(Of Double?)(Columns.TaxaFuncionario)
		If Not colval.HasValue Then
			Return 0
		End If
		Return colval.Value
	End Get
	Set(ByVal value as Double)
		SetColumnValue(Columns.TaxaFuncionario, value)
    End Set
  End Property
  <XmlIgnore()>
  Public Property TaxaFuncionarioHasValue As Boolean
    Get
      If GetColumnValue(Of Double?)(Columns.TaxaFuncionario).HasValue Then
        Return true
      End If
      Return false
    End Get
    Set
      Dim colval = GetColumnValue(Of Double?)(Columns.TaxaFuncionario)
      If value = False Then
        SetColumnValue(Columns.TaxaFuncionario, nothing)
      else
        if value And Not colval.HasValue Then
          SetColumnValue(Columns.TaxaFuncionario, 0)
        End If
      End If
    End Set
  End Property
      <XmlAttribute("TaxaEntidade")> 
  Public Property TaxaEntidade As Double 
	Get
		' Same behavior as TaxaFuncionario: a null TaxaEntidade reads as 0.
		Dim colval = GetColumnValue(Of Double?)(Columns.TaxaEntidade)
		If Not colval.HasValue Then
			Return 0
		End If
		Return colval.Value
	End Get
	Set(ByVal value as Double)
		SetColumnValue(Columns.TaxaEntidade, value)
    End Set
  End Property
  <XmlIgnore()>
  Public Property TaxaEntidadeHasValue As Boolean
    Get
      If GetColumnValue(Of Double?)(Columns.TaxaEntidade).HasValue Then
        Return true
      End If
      Return false
    End Get
    Set
      Dim colval = GetColumnValue(Of Double?)(Columns.TaxaEntidade)
      If value = False Then
        SetColumnValue(Columns.TaxaEntidade, nothing)
      else
        if value And Not colval.HasValue Then
          SetColumnValue(Columns.TaxaEntidade, 0)
        End If
      End If
    End Set
  End Property
  

#End Region
#End Region

	#Region "Insert / Update Insert Column List"	
    ''' <summary>
    ''' Builds a new record through the parameterless constructor, so it is marked new and Save
    ''' inserts it. Every column except ID is assigned. The parameters are non-nullable Integer,
    ''' Double and DateTime, so nullable numeric and date columns always get a value: passing 0
    ''' stores 0, not null. The database assigns ID through auto-increment.
    ''' </summary>
    Public Shared Sub Insert( varIDFicheiroADSE As Integer,  varIDVencimento As Integer,  varNumProcesso As Integer,  varFonteFinanciamento As Integer,  varCodigoServico As String,  varAnoMes As String,  varNub As String,  varNif As String,  varNumeroCGA As String,  varNumeroSS As String,  varNome As String,  varTipoMovimento As Integer,  varAnoMesReporte As String,  varValorRemuneracao As Double,  varValorDesconto As Double,  varValorEntidade As Double,  varTipoTransferencia As Integer,  varNIPCEntidadeTransferencia As String,  varDataTransferencia As String,  varCreatedOn As DateTime,  varModifiedOn As DateTime,  varCreatedBy As String,  varModifiedBy As String,  varFk_Pessoal As Integer,  varContribuicao As Double,  varTaxaFuncionario As Double,  varTaxaEntidade As Double)
		Dim item As New FicheiroADSEValore
		
		item.IDFicheiroADSE = varIDFicheiroADSE
		
		item.IDVencimento = varIDVencimento
		
		item.NumProcesso = varNumProcesso
		
		item.FonteFinanciamento = varFonteFinanciamento
		
		item.CodigoServico = varCodigoServico
		
		item.AnoMes = varAnoMes
		
		item.Nub = varNub
		
		item.Nif = varNif
		
		item.NumeroCGA = varNumeroCGA
		
		item.NumeroSS = varNumeroSS
		
		item.Nome = varNome
		
		item.TipoMovimento = varTipoMovimento
		
		item.AnoMesReporte = varAnoMesReporte
		
		item.ValorRemuneracao = varValorRemuneracao
		
		item.ValorDesconto = varValorDesconto
		
		item.ValorEntidade = varValorEntidade
		
		item.TipoTransferencia = varTipoTransferencia
		
		item.NIPCEntidadeTransferencia = varNIPCEntidadeTransferencia
		
		item.DataTransferencia = varDataTransferencia
		
		' CreatedOn and ModifiedOn are stored exactly as the caller passes them. This method does
		' not put in the current time.
		item.CreatedOn = varCreatedOn
		
		item.ModifiedOn = varModifiedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedBy = varModifiedBy
		
		item.Fk_Pessoal = varFk_Pessoal
		
		item.Contribuicao = varContribuicao
		
		item.TaxaFuncionario = varTaxaFuncionario
		
		item.TaxaEntidade = varTaxaEntidade
		
	    ' The user name for Save comes from the web request's user when a request is active, and
	    ' otherwise from the thread's current principal. That way the same call works inside pages
	    ' and in code running outside a request.
	    If HttpContext.Current IsNot Nothing Then
			item.Save(HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
    End Sub
	
    ''' <summary>
    ''' Writes a full row for varId without reading it first. A fresh record is filled from the
    ''' arguments, including the audit columns, and IsNew is cleared so Save updates rather than
    ''' inserts. Every column is assigned from a parameter, so callers must pass the current values
    ''' of columns they do not mean to change.
    ''' </summary>
    Public Shared Sub Update( varId As Integer,  varIDFicheiroADSE As Integer,  varIDVencimento As Integer,  varNumProcesso As Integer,  varFonteFinanciamento As Integer,  varCodigoServico As String,  varAnoMes As String,  varNub As String,  varNif As String,  varNumeroCGA As String,  varNumeroSS As String,  varNome As String,  varTipoMovimento As Integer,  varAnoMesReporte As String,  varValorRemuneracao As Double,  varValorDesconto As Double,  varValorEntidade As Double,  varTipoTransferencia As Integer,  varNIPCEntidadeTransferencia As String,  varDataTransferencia As String,  varCreatedOn As DateTime,  varModifiedOn As DateTime,  varCreatedBy As String,  varModifiedBy As String,  varFk_Pessoal As Integer,  varContribuicao As Double,  varTaxaFuncionario As Double,  varTaxaEntidade As Double)
		Dim item As New FicheiroADSEValore
		
		' Id is set first so the record carries the key that identifies which row Save will
		' update.
		item.Id = varId
		
		item.IDFicheiroADSE = varIDFicheiroADSE
		
		item.IDVencimento = varIDVencimento
		
		item.NumProcesso = varNumProcesso
		
		item.FonteFinanciamento = varFonteFinanciamento
		
		item.CodigoServico = varCodigoServico
		
		item.AnoMes = varAnoMes
		
		item.Nub = varNub
		
		item.Nif = varNif
		
		item.NumeroCGA = varNumeroCGA
		
		item.NumeroSS = varNumeroSS
		
		item.Nome = varNome
		
		item.TipoMovimento = varTipoMovimento
		
		item.AnoMesReporte = varAnoMesReporte
		
		item.ValorRemuneracao = varValorRemuneracao
		
		item.ValorDesconto = varValorDesconto
		
		item.ValorEntidade = varValorEntidade
		
		item.TipoTransferencia = varTipoTransferencia
		
		item.NIPCEntidadeTransferencia = varNIPCEntidadeTransferencia
		
		item.DataTransferencia = varDataTransferencia
		
		item.CreatedOn = varCreatedOn
		
		item.ModifiedOn = varModifiedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedBy = varModifiedBy
		
		item.Fk_Pessoal = varFk_Pessoal
		
		item.Contribuicao = varContribuicao
		
		item.TaxaFuncionario = varTaxaFuncionario
		
		item.TaxaEntidade = varTaxaEntidade
		
		' Must come after the assignments and before Save. With IsNew still True from the
		' constructor, Save would insert a new row instead of updating row varId.
		item.IsNew = false 
  
        ' Same user-name choice as in Insert: the request's user when one exists, otherwise the
        ' thread principal.
        If HttpContext.Current IsNot Nothing Then
			item.Save(HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
    End Sub
	
	#End Region
	
#Region "Typed Columns"

  ''' <summary>
  ''' Index 0 matches ID being the first column added in GetTableSchema. Every typed accessor below
  ''' depends on that same order, so adding a column anywhere but the end shifts the indexes of all
  ''' the accessors after it.
  ''' </summary>
  Public Shared ReadOnly Property IdColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(0)
    End Get
  End Property

  Public Shared ReadOnly Property IDFicheiroADSEColumn As TableSchema.TableColumn
    Get
      ' Index 1 is IDFicheiroADSE, the second column added. Reading Schema builds the table
      ' definition first if needed.
      Return Schema.Columns(1)
    End Get
  End Property

  Public Shared ReadOnly Property IDVencimentoColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(2)
    End Get
  End Property

  Public Shared ReadOnly Property NumProcessoColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(3)
    End Get
  End Property

  Public Shared ReadOnly Property FonteFinanciamentoColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(4)
    End Get
  End Property

  Public Shared ReadOnly Property CodigoServicoColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(5)
    End Get
  End Property

  Public Shared ReadOnly Property AnoMesColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(6)
    End Get
  End Property

  Public Shared ReadOnly Property NubColumn As TableSchema.TableColumn
    Get
      ' Index 7 must stay in line with the NUB column's place in GetTableSchema. The name here
      ' follows the property, Nub.
      Return Schema.Columns(7)
    End Get
  End Property

  Public Shared ReadOnly Property NifColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(8)
    End Get
  End Property

  Public Shared ReadOnly Property NumeroCGAColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(9)
    End Get
  End Property

  Public Shared ReadOnly Property NumeroSSColumn As TableSchema.TableColumn
    Get
      ' Index 10 is NumeroSS, the eleventh column added, after NumeroCGA at 9.
      Return Schema.Columns(10)
    End Get
  End Property

  Public Shared ReadOnly Property NomeColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(11)
    End Get
  End Property

  Public Shared ReadOnly Property TipoMovimentoColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(12)
    End Get
  End Property

  Public Shared ReadOnly Property AnoMesReporteColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(13)
    End Get
  End Property

  Public Shared ReadOnly Property ValorRemuneracaoColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(14)
    End Get
  End Property

  Public Shared ReadOnly Property ValorDescontoColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(15)
    End Get
  End Property

  Public Shared ReadOnly Property ValorEntidadeColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(16)
    End Get
  End Property

  Public Shared ReadOnly Property TipoTransferenciaColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(17)
    End Get
  End Property

  Public Shared ReadOnly Property NIPCEntidadeTransferenciaColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(18)
    End Get
  End Property

  Public Shared ReadOnly Property DataTransferenciaColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(19)
    End Get
  End Property

  Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
    Get
      ' Index 20 is CreatedOn, the first of the two DateTime columns. ModifiedOn follows at 21.
      Return Schema.Columns(20)
    End Get
  End Property

  Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(21)
    End Get
  End Property

  Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(22)
    End Get
  End Property

  Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(23)
    End Get
  End Property

  Public Shared ReadOnly Property Fk_PessoalColumn As TableSchema.TableColumn
    Get
      ' Index 24 is Fk_Pessoal, added after the four audit columns at 20 to 23.
      Return Schema.Columns(24)
    End Get
  End Property

  Public Shared ReadOnly Property ContribuicaoColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(25)
    End Get
  End Property

  Public Shared ReadOnly Property TaxaFuncionarioColumn As TableSchema.TableColumn
    Get
      Return Schema.Columns(26)
    End Get
  End Property

  Public Shared ReadOnly Property TaxaEntidadeColumn As TableSchema.TableColumn
    Get
      ' Index 27 is the last of the 28 columns added, so a new column appended to the schema would
      ' take index 28.
      Return Schema.Columns(27)
    End Get
  End Property

#End Region

End Class
End Namespace
