' Maps one database table onto a SubSonic ActiveRecord object: each instance holds one row, and
' typed properties read and write its columns through the base class's GetColumnValue and
' SetColumnValue by database column name. The table description is built once, on the first
' constructor call or the first read of Schema. It is then reused and registered with the named
' data provider so queries can find it. Nullable integer, boolean and date columns appear as plain
' values with paired HasValue flags. The shared Insert and Update helpers fill a fresh object from
' their arguments and save it under the current user's name.
Option Strict On
Imports SubSonic
Imports System
Imports System.Data
Imports System.Xml.Serialization


Namespace LorroTix.DALPESSOAL
''' <summary>
''' ActiveRecord class which wraps the D_TransferenciaFuncionario table.
''' </summary>
<Serializable()> _
Public Class D_TransferenciaFuncionario
    Inherits ActiveRecord(Of D_TransferenciaFuncionario)
#Region " .ctors and Default Settings "
    ''' <summary>
    ''' Constructor for a row that does not exist yet. The schema is prepared first because defaults
    ''' and column access are resolved against it. SetDefaults then supplies starting values, and
    ''' MarkNew flags the record so a later Save inserts rather than updates.
    ''' </summary>
    Public Sub New()
    SetSQLProps()
    InitSetDefaults()
    MarkNew()
    End Sub

    ''' <summary>
    ''' Database defaults are applied only when useDatabaseDefaults is True. InitSetDefaults is not
    ''' called here, so with False no default values are applied at all, yet the record is still
    ''' marked new as in the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
      SetSQLProps
      If useDatabaseDefaults then
        ForceDefaults
      End If
                
      MarkNew()    
    End Sub
    
    ''' <summary>
    ''' Gives the constructors one shared call for default values, forwarding to the base
    ''' SetDefaults.
    ''' </summary>
    Private Sub InitSetDefaults()
      SetDefaults()
    End Sub
    
    
            
    ''' <summary>
    ''' Fills the object from the row whose primary key equals keyID. Defaults are set first, and
    ''' the loaded values then replace them. Unlike the parameterless constructor there is no
    ''' MarkNew call, so the record's new-or-existing state comes from LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
      SetSQLProps
      InitSetDefaults()
      LoadByKey(keyID)	
    End Sub
        
    ''' <summary>
    ''' Loads by an arbitrary column. Pass a name from the Columns structure, such as
    ''' Columns.Fk_Pessoal, because the database spelling ("FK_Pessoal") differs in case from the
    ''' property name.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
      SetSQLProps
      InitSetDefaults()
      LoadByParam(columnName,columnValue)
    End Sub
        
    ''' <summary>
    ''' Called first in every constructor and from Schema. It only forwards to GetTableSchema, whose
    ''' guard makes repeat calls do nothing.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
      GetTableSchema()
    End Sub
    
#End Region
       
#Region " Schema and Query Accessor  "
	''' <summary>
	''' Builds the schema on demand for callers that never constructed an instance, for example the
	''' shared ...Column accessors or CreateQuery running before any New.
	''' </summary>
	Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps
            End If
            Return BaseSchema
        End Get
    End Property
    
    ''' <summary>
    ''' Builds the table description once; the IsSchemaInitialized guard skips the whole body on
    ''' later calls. Columns are added in a fixed order, and the ...Column properties at the end of
    ''' the class read them back by position. Inserting or reordering a column here therefore shifts
    ''' every index that follows it.
    ''' </summary>
    Private Shared Sub GetTableSchema() 
        If Not IsSchemaInitialized Then        
            'Specify the connection string name
            Dim connectionStringName As String = "SubSonicProviderGalmelioPessoal"
            'Schema is initialized using a specific connection string name.
            Dim _tableSchema As New TableSchema.Table("D_TransferenciaFuncionario", TableType.Table, DataService.GetInstance(connectionStringName))          
            ' A fresh collection is assigned before any column is added. Each TableColumn is also
            ' constructed with the owning table, so both sides refer to the same schema object.
            _tableSchema.Columns = New TableSchema.TableColumnCollection()
            _tableSchema.SchemaName = "dbo"
            '
            'columns		
			'Pk_TransferenciaFuncionario
			Dim colvarPkTransferenciaFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(_tableSchema)			
			
            	
			' The database spelling starts "PK_" while the property starts "Pk_".
			' Columns.Pk_TransferenciaFuncionario carries the database spelling, and that string
			' is what every get and set uses.
			colvarPkTransferenciaFuncionario.ColumnName = "PK_TransferenciaFuncionario"
			
			
			colvarPkTransferenciaFuncionario.DataType = DbType.Int32			
			colvarPkTransferenciaFuncionario.MaxLength = 0
			' Auto-increment, non-null primary key: the database assigns the value. That is why
			' Insert takes no key argument while Update must receive one.
			colvarPkTransferenciaFuncionario.AutoIncrement = True		
			colvarPkTransferenciaFuncionario.IsNullable = false
			colvarPkTransferenciaFuncionario.IsPrimaryKey = true
			colvarPkTransferenciaFuncionario.IsForeignKey = false
			colvarPkTransferenciaFuncionario.IsReadOnly = false
			
			_tableSchema.Columns.Add(colvarPkTransferenciaFuncionario)
	
			'EnvioDeFicheiro
			Dim colvarEnvioDeFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(_tableSchema)			
			
            	
			colvarEnvioDeFicheiro.ColumnName = "EnvioDeFicheiro"
			
			
			' Nullable boolean column. Its property getter turns null into False, so
			' EnvioDeFicheiroHasValue is the only way to tell a null from a stored False.
			colvarEnvioDeFicheiro.DataType = DbType.Boolean			
			colvarEnvioDeFicheiro.MaxLength = 0
			colvarEnvioDeFicheiro.AutoIncrement = False		
			colvarEnvioDeFicheiro.IsNullable = true
			colvarEnvioDeFicheiro.IsPrimaryKey = false
			colvarEnvioDeFicheiro.IsForeignKey = false
			colvarEnvioDeFicheiro.IsReadOnly = false
			
			_tableSchema.Columns.Add(colvarEnvioDeFicheiro)
	
			'Fk_Pessoal
			Dim colvarFkPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(_tableSchema)			
			
            	
			colvarFkPessoal.ColumnName = "FK_Pessoal"
			
			
			' Nullable integer. The schema marks it as not a foreign key, so no relation to
			' another table is described here despite the name.
			colvarFkPessoal.DataType = DbType.Int32			
			colvarFkPessoal.MaxLength = 0
			colvarFkPessoal.AutoIncrement = False		
			colvarFkPessoal.IsNullable = true
			colvarFkPessoal.IsPrimaryKey = false
			colvarFkPessoal.IsForeignKey = false
			colvarFkPessoal.IsReadOnly = false
			
			_tableSchema.Columns.Add(colvarFkPessoal)
	
			'NomeFuncionario
			Dim colvarNomeFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(_tableSchema)			
			
            	
			colvarNomeFuncionario.ColumnName = "NomeFuncionario"
			
			
			' AnsiString marks a non-Unicode text column, and MaxLength 500 is its declared size.
			' The other text columns below follow the same pattern with their own lengths (10,
			' 500, 2000, 250).
			colvarNomeFuncionario.DataType = DbType.AnsiString			
			colvarNomeFuncionario.MaxLength = 500
			colvarNomeFuncionario.AutoIncrement = False		
			colvarNomeFuncionario.IsNullable = true
			colvarNomeFuncionario.IsPrimaryKey = false
			colvarNomeFuncionario.IsForeignKey = false
			colvarNomeFuncionario.IsReadOnly = false
			
			_tableSchema.Columns.Add(colvarNomeFuncionario)
	
			'CodigoEscola
			Dim colvarCodigoEscola As TableSchema.TableColumn = New TableSchema.TableColumn(_tableSchema)			
			
            	
			colvarCodigoEscola.ColumnName = "CodigoEscola"
			
			
			colvarCodigoEscola.DataType = DbType.AnsiString			
			colvarCodigoEscola.MaxLength = 10
			colvarCodigoEscola.AutoIncrement = False		
			colvarCodigoEscola.IsNullable = true
			colvarCodigoEscola.IsPrimaryKey = false
			colvarCodigoEscola.IsForeignKey = false
			colvarCodigoEscola.IsReadOnly = false
			
			_tableSchema.Columns.Add(colvarCodigoEscola)
	
			'NomeEscola
			Dim colvarNomeEscola As TableSchema.TableColumn = New TableSchema.TableColumn(_tableSchema)			
			
            	
			colvarNomeEscola.ColumnName = "NomeEscola"
			
			
			colvarNomeEscola.DataType = DbType.AnsiString			
			colvarNomeEscola.MaxLength = 500
			colvarNomeEscola.AutoIncrement = False		
			colvarNomeEscola.IsNullable = true
			colvarNomeEscola.IsPrimaryKey = false
			colvarNomeEscola.IsForeignKey = false
			colvarNomeEscola.IsReadOnly = false
			
			_tableSchema.Columns.Add(colvarNomeEscola)
	
			'Observacoes
			Dim colvarObservacoes As TableSchema.TableColumn = New TableSchema.TableColumn(_tableSchema)			
			
            	
			colvarObservacoes.ColumnName = "Observacoes"
			
			
			colvarObservacoes.DataType = DbType.AnsiString			
			' The largest text column in the table at 2000 characters; Observacoes has no HasValue
			' companion, like every string column.
			colvarObservacoes.MaxLength = 2000
			colvarObservacoes.AutoIncrement = False		
			colvarObservacoes.IsNullable = true
			colvarObservacoes.IsPrimaryKey = false
			colvarObservacoes.IsForeignKey = false
			colvarObservacoes.IsReadOnly = false
			
			_tableSchema.Columns.Add(colvarObservacoes)
	
			'DataSubmissaoRececao
			Dim colvarDataSubmissaoRececao As TableSchema.TableColumn = New TableSchema.TableColumn(_tableSchema)			
			
            	
			colvarDataSubmissaoRececao.ColumnName = "DataSubmissaoRececao"
			
			
			' Nullable date. Its getter returns a fixed sentinel DateTime when the column is null.
			colvarDataSubmissaoRececao.DataType = DbType.DateTime			
			colvarDataSubmissaoRececao.MaxLength = 0
			colvarDataSubmissaoRececao.AutoIncrement = False		
			colvarDataSubmissaoRececao.IsNullable = true
			colvarDataSubmissaoRececao.IsPrimaryKey = false
			colvarDataSubmissaoRececao.IsForeignKey = false
			colvarDataSubmissaoRececao.IsReadOnly = false
			
			_tableSchema.Columns.Add(colvarDataSubmissaoRececao)
	
			'Dados
			Dim colvarDados As TableSchema.TableColumn = New TableSchema.TableColumn(_tableSchema)			
			
            	
			colvarDados.ColumnName = "Dados"
			
			
			colvarDados.DataType = DbType.Binary			
			' Integer.MaxValue as the maximum length declares no practical size limit for this
			' binary column. Dados therefore carries raw bytes of any length.
			colvarDados.MaxLength = Integer.MaxValue
			colvarDados.AutoIncrement = False		
			colvarDados.IsNullable = true
			colvarDados.IsPrimaryKey = false
			colvarDados.IsForeignKey = false
			colvarDados.IsReadOnly = false
			
			_tableSchema.Columns.Add(colvarDados)
	
			'PedidoTratado
			Dim colvarPedidoTratado As TableSchema.TableColumn = New TableSchema.TableColumn(_tableSchema)			
			
            	
			colvarPedidoTratado.ColumnName = "PedidoTratado"
			
			
			' Nullable boolean handled exactly like EnvioDeFicheiro: null reads as False, and the
			' HasValue pair distinguishes the two.
			colvarPedidoTratado.DataType = DbType.Boolean			
			colvarPedidoTratado.MaxLength = 0
			colvarPedidoTratado.AutoIncrement = False		
			colvarPedidoTratado.IsNullable = true
			colvarPedidoTratado.IsPrimaryKey = false
			colvarPedidoTratado.IsForeignKey = false
			colvarPedidoTratado.IsReadOnly = false
			
			_tableSchema.Columns.Add(colvarPedidoTratado)
	
			'DataPedidoTratado
			Dim colvarDataPedidoTratado As TableSchema.TableColumn = New TableSchema.TableColumn(_tableSchema)			
			
            	
			colvarDataPedidoTratado.ColumnName = "DataPedidoTratado"
			
			
			colvarDataPedidoTratado.DataType = DbType.DateTime			
			colvarDataPedidoTratado.MaxLength = 0
			colvarDataPedidoTratado.AutoIncrement = False		
			colvarDataPedidoTratado.IsNullable = true
			colvarDataPedidoTratado.IsPrimaryKey = false
			colvarDataPedidoTratado.IsForeignKey = false
			colvarDataPedidoTratado.IsReadOnly = false
			
			_tableSchema.Columns.Add(colvarDataPedidoTratado)
	
			'Fk_PessoalTratouPedido
			Dim colvarFkPessoalTratouPedido As TableSchema.TableColumn = New TableSchema.TableColumn(_tableSchema)			
			
            	
			colvarFkPessoalTratouPedido.ColumnName = "FK_PessoalTratouPedido"
			
			
			' Second nullable integer, also marked as not a foreign key. A null reads as 0 through
			' its property.
			colvarFkPessoalTratouPedido.DataType = DbType.Int32			
			colvarFkPessoalTratouPedido.MaxLength = 0
			colvarFkPessoalTratouPedido.AutoIncrement = False		
			colvarFkPessoalTratouPedido.IsNullable = true
			colvarFkPessoalTratouPedido.IsPrimaryKey = false
			colvarFkPessoalTratouPedido.IsForeignKey = false
			colvarFkPessoalTratouPedido.IsReadOnly = false
			
			_tableSchema.Columns.Add(colvarFkPessoalTratouPedido)
	
			'CreatedOn
			Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(_tableSchema)			
			
            	
			' The audit columns from CreatedOn to DeletedBy are ordinary nullable columns in this
			' schema. Nothing in this class fills them on its own; Insert and Update copy whatever
			' the caller passes.
			colvarCreatedOn.ColumnName = "CreatedOn"
			
			
			colvarCreatedOn.DataType = DbType.DateTime			
			colvarCreatedOn.MaxLength = 0
			colvarCreatedOn.AutoIncrement = False		
			colvarCreatedOn.IsNullable = true
			colvarCreatedOn.IsPrimaryKey = false
			colvarCreatedOn.IsForeignKey = false
			colvarCreatedOn.IsReadOnly = false
			
			_tableSchema.Columns.Add(colvarCreatedOn)
	
			'CreatedBy
			Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(_tableSchema)			
			
            	
			colvarCreatedBy.ColumnName = "CreatedBy"
			
			
			colvarCreatedBy.DataType = DbType.AnsiString			
			colvarCreatedBy.MaxLength = 250
			colvarCreatedBy.AutoIncrement = False		
			colvarCreatedBy.IsNullable = true
			colvarCreatedBy.IsPrimaryKey = false
			colvarCreatedBy.IsForeignKey = false
			colvarCreatedBy.IsReadOnly = false
			
			_tableSchema.Columns.Add(colvarCreatedBy)
	
			'ModifiedOn
			Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(_tableSchema)			
			
            	
			colvarModifiedOn.ColumnName = "ModifiedOn"
			
			
			colvarModifiedOn.DataType = DbType.DateTime			
			colvarModifiedOn.MaxLength = 0
			colvarModifiedOn.AutoIncrement = False		
			colvarModifiedOn.IsNullable = true
			colvarModifiedOn.IsPrimaryKey = false
			colvarModifiedOn.IsForeignKey = false
			colvarModifiedOn.IsReadOnly = false
			
			_tableSchema.Columns.Add(colvarModifiedOn)
	
			'ModifiedBy
			Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(_tableSchema)			
			
            	
			colvarModifiedBy.ColumnName = "ModifiedBy"
			
			
			colvarModifiedBy.DataType = DbType.AnsiString			
			colvarModifiedBy.MaxLength = 250
			colvarModifiedBy.AutoIncrement = False		
			colvarModifiedBy.IsNullable = true
			colvarModifiedBy.IsPrimaryKey = false
			colvarModifiedBy.IsForeignKey = false
			colvarModifiedBy.IsReadOnly = false
			
			_tableSchema.Columns.Add(colvarModifiedBy)
	
			'DeletedOn
			Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(_tableSchema)			
			
            	
			colvarDeletedOn.ColumnName = "DeletedOn"
			
			
			colvarDeletedOn.DataType = DbType.DateTime			
			colvarDeletedOn.MaxLength = 0
			colvarDeletedOn.AutoIncrement = False		
			colvarDeletedOn.IsNullable = true
			colvarDeletedOn.IsPrimaryKey = false
			colvarDeletedOn.IsForeignKey = false
			colvarDeletedOn.IsReadOnly = false
			
			_tableSchema.Columns.Add(colvarDeletedOn)
	
			'DeletedBy
			Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(_tableSchema)			
			
            	
			colvarDeletedBy.ColumnName = "DeletedBy"
			
			
			colvarDeletedBy.DataType = DbType.AnsiString			
			colvarDeletedBy.MaxLength = 250
			colvarDeletedBy.AutoIncrement = False		
			colvarDeletedBy.IsNullable = true
			colvarDeletedBy.IsPrimaryKey = false
			colvarDeletedBy.IsForeignKey = false
			colvarDeletedBy.IsReadOnly = false
			
			_tableSchema.Columns.Add(colvarDeletedBy)
		
			' The finished table is stored as BaseSchema, which Schema returns and
			' IsSchemaInitialized reflects. It is then registered with the provider under the
			' table name so SubSonic queries can resolve it later.
			BaseSchema = _tableSchema
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("D_TransferenciaFuncionario",_tableSchema)
		End If
    End Sub
    
    ''' <summary>
    ''' Starts a SubSonic Query over this table. Reading Schema here builds the table description
    ''' first if no instance has done so yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
    
#End Region

#Region " Public Properties "
		
	<XmlAttribute("Pk_TransferenciaFuncionario")> _
    Public Property Pk_TransferenciaFuncionario As Integer 
		Get
			' Integer key read straight from the column store without a null check; the column is
			' declared non-null.
			Return GetColumnValue(Of Integer)(Columns.Pk_TransferenciaFuncionario)
		End Get
		Set
			SetColumnValue(Columns.Pk_TransferenciaFuncionario, value)
		End Set
	End Property
			
	<XmlAttribute("EnvioDeFicheiro")> _
    Public Property EnvioDeFicheiro As Boolean
		Get
		  ' A null column reads as False. A caller cannot tell null from a stored False through
		  ' this property alone and must check EnvioDeFicheiroHasValue.
		  Dim isNullable As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EnvioDeFicheiro)
		  If Not isNullable.HasValue Then
		    Return False
		  Else
		    Return isNullable.Value
		  End If
		End Get
		Set
			SetColumnValue(Columns.EnvioDeFicheiro, value)
		End Set
	End Property
	
	''' <summary>
	''' Excluded from XML serialization. The getter reports whether the underlying column is
	''' non-null, independent of the value the plain property shows.
	''' </summary>
	<XmlIgnore()> _
	Public Property EnvioDeFicheiroHasValue As Boolean
		Get
		  If Not GetColumnValue(Of Nullable(Of Boolean))(Columns.EnvioDeFicheiro) Is Nothing Then
		    Return True
		  Else
		    Return False
            End If
		End Get
		Set
		  Dim isNullable As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EnvioDeFicheiro)
		  ' Setting False clears the column to null. Setting True acts only when the column is
		  ' currently null, writing False as a placeholder. Example: if the column holds True,
		  ' HasValue = True leaves it True; if it is null, HasValue = True makes EnvioDeFicheiro
		  ' read False with HasValue now True.
		  If Not Value Then
		    SetColumnValue(Columns.EnvioDeFicheiro, Nothing)
		  ElseIf Value And isNullable Is Nothing Then 
		    SetColumnValue(Columns.EnvioDeFicheiro, False)
		  End If
        End Set
  	End Property
			
	<XmlAttribute("Fk_Pessoal")> _
    Public Property Fk_Pessoal As Integer
		Get
		  ' A null column reads as 0, so a stored 0 and a null look identical here.
		  Dim isNullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
		  If Not isNullable.HasValue Then
		    Return 0
		  Else
		    Return isNullable.Value
		  End If
		End Get
		Set
			SetColumnValue(Columns.Fk_Pessoal, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property Fk_PessoalHasValue As Boolean
		Get
		  If Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal) Is Nothing Then
		    Return True
		  Else
		    Return False
            End If
		End Get
		Set
		  Dim isNullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
		  ' Same rule as the boolean pair, with 0 as the placeholder. HasValue = False on a column
		  ' holding 42 stores null, and the property then reads 0.
		  If Not Value Then
		    SetColumnValue(Columns.Fk_Pessoal, Nothing)
		  ElseIf Value And isNullable Is Nothing Then 
		    SetColumnValue(Columns.Fk_Pessoal, 0)
		  End If
        End Set
  	End Property
			
	<XmlAttribute("NomeFuncionario")> _
    Public Property NomeFuncionario As String
		Get
			' String columns pass straight through with no substitution and no HasValue companion.
			Return GetColumnValue(Of String)(Columns.NomeFuncionario)
		End Get
		Set
			SetColumnValue(Columns.NomeFuncionario, value)
		End Set
	End Property
			
	<XmlAttribute("CodigoEscola")> _
    Public Property CodigoEscola As String
		Get
			Return GetColumnValue(Of String)(Columns.CodigoEscola)
		End Get
		Set
			SetColumnValue(Columns.CodigoEscola, value)
		End Set
	End Property
			
	<XmlAttribute("NomeEscola")> _
    Public Property NomeEscola As String
		Get
			Return GetColumnValue(Of String)(Columns.NomeEscola)
		End Get
		Set
			SetColumnValue(Columns.NomeEscola, value)
		End Set
	End Property
			
	<XmlAttribute("Observacoes")> _
    Public Property Observacoes As String
		Get
			Return GetColumnValue(Of String)(Columns.Observacoes)
		End Get
		Set
			SetColumnValue(Columns.Observacoes, value)
		End Set
	End Property
			
	<XmlAttribute("DataSubmissaoRececao")> _
    Public Property DataSubmissaoRececao As DateTime
		Get
		  Dim result As DateTime
		  Dim isNullable As Nullable(Of DateTime) = GetColumnValue(of Nullable(Of DateTime))(Columns.DataSubmissaoRececao)
		  If Not isNullable.HasValue Then
		    ' A null date becomes the fixed sentinel DateTime built here. To detect a missing
		    ' date, test DataSubmissaoRececaoHasValue rather than comparing with the sentinel,
		    ' because a real stored value could equal it.
		    result = New DateTime(1900, 1, 1)
		  Else
		    result = isNullable.Value
		  End If
		  Return result
		End Get
		Set
			SetColumnValue(Columns.DataSubmissaoRececao, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property DataSubmissaoRececaoHasValue As Boolean
		Get
		  If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DataSubmissaoRececao) Is Nothing Then
		    Return True
		  Else
		    Return False
            End If
		End Get
		Set
		  Dim isNullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataSubmissaoRececao)
		  If Not Value Then
		    SetColumnValue(Columns.DataSubmissaoRececao, Nothing)
		  ElseIf Value And isNullable Is Nothing Then 
		    ' The placeholder is the same sentinel the getter returns for null. After HasValue =
		    ' True on a null column, the property reads the same date as before while HasValue
		    ' turns True.
		    SetColumnValue(Columns.DataSubmissaoRececao, new DateTime(1900, 1, 1)) 
		  End If
        End Set
  	End Property
			
	<XmlAttribute("Dados")> _
    Public Property Dados As Byte()
		Get
			' Byte arrays pass through unchanged in both directions, with no HasValue companion.
			Return GetColumnValue(Of Byte())(Columns.Dados)
		End Get
		Set
			SetColumnValue(Columns.Dados, value)
		End Set
	End Property
			
	<XmlAttribute("PedidoTratado")> _
    Public Property PedidoTratado As Boolean
		Get
		  ' Same null-to-False mapping as EnvioDeFicheiro.
		  Dim isNullable As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PedidoTratado)
		  If Not isNullable.HasValue Then
		    Return False
		  Else
		    Return isNullable.Value
		  End If
		End Get
		Set
			SetColumnValue(Columns.PedidoTratado, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property PedidoTratadoHasValue As Boolean
		Get
		  If Not GetColumnValue(Of Nullable(Of Boolean))(Columns.PedidoTratado) Is Nothing Then
		    Return True
		  Else
		    Return False
            End If
		End Get
		Set
		  Dim isNullable As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PedidoTratado)
		  ' False clears PedidoTratado to null; True writes False only if it was null.
		  If Not Value Then
		    SetColumnValue(Columns.PedidoTratado, Nothing)
		  ElseIf Value And isNullable Is Nothing Then 
		    SetColumnValue(Columns.PedidoTratado, False)
		  End If
        End Set
  	End Property
			
	<XmlAttribute("DataPedidoTratado")> _
    Public Property DataPedidoTratado As DateTime
		Get
		  Dim result As DateTime
		  Dim isNullable As Nullable(Of DateTime) = GetColumnValue(of Nullable(Of DateTime))(Columns.DataPedidoTratado)
		  If Not isNullable.HasValue Then
		    ' Same sentinel substitution as DataSubmissaoRececao.
		    result = New DateTime(1900, 1, 1)
		  Else
		    result = isNullable.Value
		  End If
		  Return result
		End Get
		Set
			SetColumnValue(Columns.DataPedidoTratado, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property DataPedidoTratadoHasValue As Boolean
		Get
		  If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DataPedidoTratado) Is Nothing Then
		    Return True
		  Else
		    Return False
            End If
		End Get
		Set
		  Dim isNullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataPedidoTratado)
		  If Not Value Then
		    SetColumnValue(Columns.DataPedidoTratado, Nothing)
		  ElseIf Value And isNullable Is Nothing Then 
		    SetColumnValue(Columns.DataPedidoTratado, new DateTime(1900, 1, 1)) 
		  End If
        End Set
  	End Property
			
	<XmlAttribute("Fk_PessoalTratouPedido")> _
    Public Property Fk_PessoalTratouPedido As Integer
		Get
		  ' A null reads as 0, like Fk_Pessoal.
		  Dim isNullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalTratouPedido)
		  If Not isNullable.HasValue Then
		    Return 0
		  Else
		    Return isNullable.Value
		  End If
		End Get
		Set
			SetColumnValue(Columns.Fk_PessoalTratouPedido, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property Fk_PessoalTratouPedidoHasValue As Boolean
		Get
		  If Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalTratouPedido) Is Nothing Then
		    Return True
		  Else
		    Return False
            End If
		End Get
		Set
		  Dim isNullable As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_PessoalTratouPedido)
		  ' False clears to null; True writes 0 only if the column was null.
		  If Not Value Then
		    SetColumnValue(Columns.Fk_PessoalTratouPedido, Nothing)
		  ElseIf Value And isNullable Is Nothing Then 
		    SetColumnValue(Columns.Fk_PessoalTratouPedido, 0)
		  End If
        End Set
  	End Property
			
	<XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As DateTime
		Get
		  Dim result As DateTime
		  Dim isNullable As Nullable(Of DateTime) = GetColumnValue(of Nullable(Of DateTime))(Columns.CreatedOn)
		  ' Same sentinel for a null creation date.
		  If Not isNullable.HasValue Then
		    result = New DateTime(1900, 1, 1)
		  Else
		    result = isNullable.Value
		  End If
		  Return result
		End Get
		Set
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property CreatedOnHasValue As Boolean
		Get
		  If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
		    Return True
		  Else
		    Return False
            End If
		End Get
		Set
		  Dim isNullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
		  If Not Value Then
		    SetColumnValue(Columns.CreatedOn, Nothing)
		  ElseIf Value And isNullable Is Nothing Then 
		    SetColumnValue(Columns.CreatedOn, new DateTime(1900, 1, 1)) 
		  End If
        End Set
  	End Property
			
	<XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
		Get
			' Plain string passthrough for the creating user's name.
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set
			SetColumnValue(Columns.CreatedBy, value)
		End Set
	End Property
			
	<XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As DateTime
		Get
		  Dim result As DateTime
		  Dim isNullable As Nullable(Of DateTime) = GetColumnValue(of Nullable(Of DateTime))(Columns.ModifiedOn)
		  If Not isNullable.HasValue Then
		    ' Same sentinel for a null modification date.
		    result = New DateTime(1900, 1, 1)
		  Else
		    result = isNullable.Value
		  End If
		  Return result
		End Get
		Set
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property ModifiedOnHasValue As Boolean
		Get
		  If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
		    Return True
		  Else
		    Return False
            End If
		End Get
		Set
		  Dim isNullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
		  If Not Value Then
		    SetColumnValue(Columns.ModifiedOn, Nothing)
		  ElseIf Value And isNullable Is Nothing Then 
		    SetColumnValue(Columns.ModifiedOn, new DateTime(1900, 1, 1)) 
		  End If
        End Set
  	End Property
			
	<XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set
			SetColumnValue(Columns.ModifiedBy, value)
		End Set
	End Property
			
	<XmlAttribute("DeletedOn")> _
    Public Property DeletedOn As DateTime
		Get
		  Dim result As DateTime
		  Dim isNullable As Nullable(Of DateTime) = GetColumnValue(of Nullable(Of DateTime))(Columns.DeletedOn)
		  If Not isNullable.HasValue Then
		    ' Same sentinel for a null deletion date.
		    result = New DateTime(1900, 1, 1)
		  Else
		    result = isNullable.Value
		  End If
		  Return result
		End Get
		Set
			SetColumnValue(Columns.DeletedOn, value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property DeletedOnHasValue As Boolean
		Get
		  If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then
		    Return True
		  Else
		    Return False
            End If
		End Get
		Set
		  Dim isNullable As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
		  If Not Value Then
		    SetColumnValue(Columns.DeletedOn, Nothing)
		  ElseIf Value And isNullable Is Nothing Then 
		    SetColumnValue(Columns.DeletedOn, new DateTime(1900, 1, 1)) 
		  End If
        End Set
  	End Property
			
	<XmlAttribute("DeletedBy")> _
    Public Property DeletedBy As String
		Get
			Return GetColumnValue(Of String)(Columns.DeletedBy)
		End Get
		Set
			SetColumnValue(Columns.DeletedBy, value)
		End Set
	End Property
			
#End Region

#Region " Columns Struct "
    ''' <summary>
    ''' Database column names used as keys by every property, by LoadByParam and by queries. They
    ''' are shared fields rather than constants, so assigning to one would change every lookup that
    ''' uses it.
    ''' </summary>
    Public Structure Columns
        
        ''' <summary>
        ''' Database spelling "PK_", differing from the property name's "Pk_".
        ''' </summary>
        Public Shared Pk_TransferenciaFuncionario As String = "PK_TransferenciaFuncionario"
               
        Public Shared EnvioDeFicheiro As String = "EnvioDeFicheiro"
               
        ''' <summary>
        ''' Again the database uses "FK_" while the property uses "Fk_".
        ''' </summary>
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
               
        Public Shared NomeFuncionario As String = "NomeFuncionario"
               
        Public Shared CodigoEscola As String = "CodigoEscola"
               
        Public Shared NomeEscola As String = "NomeEscola"
               
        Public Shared Observacoes As String = "Observacoes"
               
        Public Shared DataSubmissaoRececao As String = "DataSubmissaoRececao"
               
        Public Shared Dados As String = "Dados"
               
        Public Shared PedidoTratado As String = "PedidoTratado"
               
        Public Shared DataPedidoTratado As String = "DataPedidoTratado"
               
        ''' <summary>
        ''' Database spelling "FK_PessoalTratouPedido"; pass this field, not the property name, to
        ''' LoadByParam.
        ''' </summary>
        Public Shared Fk_PessoalTratouPedido As String = "FK_PessoalTratouPedido"
               
        Public Shared CreatedOn As String = "CreatedOn"
               
        Public Shared CreatedBy As String = "CreatedBy"
               
        Public Shared ModifiedOn As String = "ModifiedOn"
               
        Public Shared ModifiedBy As String = "ModifiedBy"
               
        Public Shared DeletedOn As String = "DeletedOn"
               
        Public Shared DeletedBy As String = "DeletedBy"
               
        Public x As Integer  ' a structure needs at least one instance member
    End Structure
    
#End Region

#Region " Methods "
#Region " Insert, Update and Delete "
    ''' <summary>
    ''' Builds a new record, already marked new by the parameterless constructor, copies every
    ''' argument in, and saves it. The primary key is not a parameter because the database assigns
    ''' it. The value parameters are not nullable, so nullable columns are always written with a
    ''' value. For example, passing 0 for varFk_Pessoal stores 0, not null, and a date column
    ''' receives whatever DateTime is passed.
    ''' </summary>
    Public Shared Sub Insert(varEnvioDeFicheiro As Boolean,varFk_Pessoal As Integer,varNomeFuncionario As String,varCodigoEscola As String,varNomeEscola As String,varObservacoes As String,varDataSubmissaoRececao As DateTime,varDados As Byte(),varPedidoTratado As Boolean,varDataPedidoTratado As DateTime,varFk_PessoalTratouPedido As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
        Dim item As New D_TransferenciaFuncionario()
        
        item.EnvioDeFicheiro = varEnvioDeFicheiro
        
        item.Fk_Pessoal = varFk_Pessoal
        
        item.NomeFuncionario = varNomeFuncionario
        
        item.CodigoEscola = varCodigoEscola
        
        item.NomeEscola = varNomeEscola
        
        item.Observacoes = varObservacoes
        
        item.DataSubmissaoRececao = varDataSubmissaoRececao
        
        item.Dados = varDados
        
        item.PedidoTratado = varPedidoTratado
        
        item.DataPedidoTratado = varDataPedidoTratado
        
        item.Fk_PessoalTratouPedido = varFk_PessoalTratouPedido
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.DeletedOn = varDeletedOn
        
        item.DeletedBy = varDeletedBy
        
	    ' Save is given a user name for the record. Inside a web request that is the request
	    ' user's name; otherwise it is the current thread principal's identity, so the same helper
	    ' works outside a web host.
	    If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
     
    ''' <summary>
    ''' Does not load the existing row. A fresh object gets every column, including the key, and is
    ''' saved, so all columns are overwritten with the arguments. Callers must therefore pass
    ''' current values even for fields they do not mean to change, including the audit columns.
    ''' </summary>
    Public Shared Sub Update(varPk_TransferenciaFuncionario As Integer,varEnvioDeFicheiro As Boolean,varFk_Pessoal As Integer,varNomeFuncionario As String,varCodigoEscola As String,varNomeEscola As String,varObservacoes As String,varDataSubmissaoRececao As DateTime,varDados As Byte(),varPedidoTratado As Boolean,varDataPedidoTratado As DateTime,varFk_PessoalTratouPedido As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
        Dim item As New D_TransferenciaFuncionario()
        
        item.Pk_TransferenciaFuncionario = varPk_TransferenciaFuncionario
        
        item.EnvioDeFicheiro = varEnvioDeFicheiro
        
        item.Fk_Pessoal = varFk_Pessoal
        
        item.NomeFuncionario = varNomeFuncionario
        
        item.CodigoEscola = varCodigoEscola
        
        item.NomeEscola = varNomeEscola
        
        item.Observacoes = varObservacoes
        
        item.DataSubmissaoRececao = varDataSubmissaoRececao
        
        item.Dados = varDados
        
        item.PedidoTratado = varPedidoTratado
        
        item.DataPedidoTratado = varDataPedidoTratado
        
        item.Fk_PessoalTratouPedido = varFk_PessoalTratouPedido
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.DeletedOn = varDeletedOn
        
        item.DeletedBy = varDeletedBy
        
	    ' Clearing IsNew before Save makes it issue an update keyed on
	    ' varPk_TransferenciaFuncionario instead of inserting a new row. Without this line the
	    ' parameterless constructor's MarkNew would still be in effect.
	    item.IsNew = false
	    If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region

#End Region

#Region " Shared Summary Methods "
    
#End Region

#Region " Columns "
    ''' <summary>
    ''' Positional accessors: each index must equal the column's position in the Columns.Add order
    ''' in GetTableSchema. Reading any of them first builds the schema through Schema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_TransferenciaFuncionarioColumn As TableSchema.TableColumn
		Get
		    Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property EnvioDeFicheiroColumn As TableSchema.TableColumn
		Get
		    ' EnvioDeFicheiro was added second, so its index is 1.
		    Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_PessoalColumn As TableSchema.TableColumn
		Get
		    Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property NomeFuncionarioColumn As TableSchema.TableColumn
		Get
		    Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property CodigoEscolaColumn As TableSchema.TableColumn
		Get
		    Return Schema.Columns(4)
		End Get
	End Property
	
	Public Shared ReadOnly Property NomeEscolaColumn As TableSchema.TableColumn
		Get
		    Return Schema.Columns(5)
		End Get
	End Property
	
	Public Shared ReadOnly Property ObservacoesColumn As TableSchema.TableColumn
		Get
		    Return Schema.Columns(6)
		End Get
	End Property
	
	Public Shared ReadOnly Property DataSubmissaoRececaoColumn As TableSchema.TableColumn
		Get
		    Return Schema.Columns(7)
		End Get
	End Property
	
	Public Shared ReadOnly Property DadosColumn As TableSchema.TableColumn
		Get
		    ' Dados was added ninth, so its index is 8.
		    Return Schema.Columns(8)
		End Get
	End Property
	
	Public Shared ReadOnly Property PedidoTratadoColumn As TableSchema.TableColumn
		Get
		    Return Schema.Columns(9)
		End Get
	End Property
	
	Public Shared ReadOnly Property DataPedidoTratadoColumn As TableSchema.TableColumn
		Get
		    Return Schema.Columns(10)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_PessoalTratouPedidoColumn As TableSchema.TableColumn
		Get
		    ' Fk_PessoalTratouPedido is the twelfth column added, so its index is 11.
		    Return Schema.Columns(11)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
		Get
		    ' CreatedOn is the thirteenth column added, so its index is 12. The audit accessors
		    ' follow in their Add order.
		    Return Schema.Columns(12)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
		Get
		    Return Schema.Columns(13)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
		Get
		    Return Schema.Columns(14)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
		Get
		    Return Schema.Columns(15)
		End Get
	End Property
	
	Public Shared ReadOnly Property DeletedOnColumn As TableSchema.TableColumn
		Get
		    Return Schema.Columns(16)
		End Get
	End Property
	
	Public Shared ReadOnly Property DeletedByColumn As TableSchema.TableColumn
		Get
		    ' DeletedBy is the eighteenth and last column added, so its index is 17. A column
		    ' appended in GetTableSchema would take index 18, while one inserted earlier would
		    ' shift this and every later index.
		    Return Schema.Columns(17)
		End Get
	End Property
	
#End Region

#Region "Typed Columns"
    
#End Region

End Class
End Namespace
