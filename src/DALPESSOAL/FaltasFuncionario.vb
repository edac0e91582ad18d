Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports Newtonsoft.Json
Namespace LorroTix.DALPESSOAL

	'''<summary>
	''' Active record class for the FaltasFuncionarios table.
	''' </summary>
	<Serializable()> _
	Public Class FaltasFuncionario
		Inherits ActiveRecord(Of FaltasFuncionario)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' The default constructor builds the schema, applies SetDefaults and then marks the object
		''' new, so Save inserts it.
		''' </summary>
		Public Sub New()
		' Defaults and loads both read column definitions, so SetSQLProps runs first in every
		' constructor.
		Me.SetSQLProps()
		' SetDefaults runs before MarkNew, so the default values are already in the columns when
		' the object is flagged new. Insert and Update both start from this state, then overwrite
		' every column they take as a parameter.
		Me.InitSetDefaults()
		' Update builds its object through this constructor and then sets IsNew to False. Without
		' that step, an object made here is saved as a new row.
		MarkNew()
		End Sub
		
		''' <summary>
		''' With useDatabaseDefaults set to False, this constructor applies no defaults at all,
		''' neither SetDefaults nor ForceDefaults. With True, it applies the database defaults
		''' instead of SetDefaults. The object is marked new in both cases.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			' Insert and Update use the parameterless constructor, not this one, so the choice
			' made through useDatabaseDefaults has no effect on them.
			MarkNew()
		End Sub
		
	''' <summary>
	''' A private wrapper around SetDefaults, shared by the parameterless, key and column-value
	''' constructors. The Boolean constructor does not call it, so a change to the defaults made
	''' here reaches three of the four constructors.
	''' </summary>
	Private Sub InitSetDefaults()
	SetDefaults()
	End Sub
		
		''' <summary>
		''' Defaults are applied before the load, so columns supplied by the loaded row replace
		''' them.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			Me.SetSQLProps()
			InitSetDefaults()
			' keyID is matched against the only primary key column, PK_FaltaFuncionario, an Int32,
			' so pass a value that converts to Integer. Unlike the first two constructors, this
			' one does not call MarkNew itself.
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' columnName is matched as a column name, so pass one of the Columns strings rather than a
		''' property name.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			Me.SetSQLProps()
			InitSetDefaults()
		' The order is the same as in the key constructor: schema, then defaults, then the load.
		' For example, LoadByParam(Columns.Id_Funcionario, 42) matches rows by the string
		' ID_Funcionario, the database spelling, against the value 42. MarkNew is not called here
		' either.
		LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' This is shared and is called from every constructor and from Schema. It relies on the
		''' check in GetTableSchema to build the schema only once.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			' GetTableSchema is private, so this protected shared wrapper is the route the
			' constructors and Schema use to make sure BaseSchema has been built.
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
	    ''' <summary>
	    ''' Builds the schema on first access, so the typed column accessors and CreateQuery work
	    ''' before any instance exists.
	    ''' </summary>
	    Public Shared ReadOnly Property Schema() As TableSchema.Table
	        Get
	            ' BaseSchema stays Nothing until GetTableSchema assigns it at the end of its first
	            ' full run. After that, this check falls straight through to the return and never
	            ' touches the provider again.
	            If BaseSchema Is Nothing Then
	                SetSQLProps()
	            End If
	            Return BaseSchema
	        End Get
	    End Property
		
	''' <summary>
	''' Describes all 29 columns of FaltasFuncionarios in a fixed order, then publishes the finished
	''' table through BaseSchema and the provider. The order of the Add calls is what gives each
	''' column its index in Schema.Columns, which the Typed Columns accessors read by number.
	''' </summary>
	Private Shared Sub GetTableSchema()
	
	        ' Once IsSchemaInitialized is set this block is skipped, so repeated constructor calls
	        ' and Schema reads reuse the schema built the first time.
	        If Not IsSchemaInitialized Then
	        'Schema declaration
	        Dim schema As TableSchema.Table = New TableSchema.Table("FaltasFuncionarios", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
	        ' The collection starts empty and each Add below appends to its end. The first column
	        ' added, the key, is therefore index 0, and the last, ObservacoesSA, is index 28.
	        schema.Columns = New TableSchema.TableColumnCollection()
	        ' The table is qualified by the dbo schema name on the database behind the
	        ' SubSonicProviderInovarPessoal provider. The same provider name is used again when
	        ' the finished schema is registered.
	        schema.SchemaName = "dbo"
	        'columns
	        
			Dim colvarPk_FaltaFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' The database spelling uses upper-case PK_, while the property uses Pk_.
			' Columns.Pk_FaltaFuncionario holds this exact string, so lookups by name find this
			' column.
			colvarPk_FaltaFuncionario.ColumnName = "PK_FaltaFuncionario"
			colvarPk_FaltaFuncionario.DataType = DbType.Int32
			' MaxLength is 0 for every numeric, date and flag column in this schema. Only the six
			' text columns carry a length.
			colvarPk_FaltaFuncionario.MaxLength = 0
			' The database assigns this key on insert. That is why Insert takes no key and Update
			' must be given one.
			colvarPk_FaltaFuncionario.AutoIncrement = True
			' Because this column is NOT NULL, the Pk_FaltaFuncionario property can read a plain
			' Integer and needs no HasValue companion.
			colvarPk_FaltaFuncionario.IsNullable = False
			' This is the only column flagged as primary key. It is therefore the column LoadByKey
			' matches, and the one whose value Update sets to choose the row it writes.
			colvarPk_FaltaFuncionario.IsPrimaryKey = True
			' IsForeignKey is False on every column in this schema, including the ones named FK_,
			' so no relation to another table is declared here.
			colvarPk_FaltaFuncionario.IsForeignKey = False
			' IsReadOnly is False on every column as well, so none of the 29 is marked as
			' read-only in the schema.
			colvarPk_FaltaFuncionario.IsReadOnly = False
			
				schema.Columns.Add(colvarPk_FaltaFuncionario)
				
			' ID_Funcionario is the first of the nullable columns. From here to the end of the
			' method, every column has IsNullable set to True.
			Dim colvarId_Funcionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarId_Funcionario.ColumnName = "ID_Funcionario"
			colvarId_Funcionario.DataType = DbType.Int32
			colvarId_Funcionario.MaxLength = 0
			colvarId_Funcionario.AutoIncrement = False
			colvarId_Funcionario.IsNullable = True
			colvarId_Funcionario.IsPrimaryKey = False
			colvarId_Funcionario.IsForeignKey = False
			colvarId_Funcionario.IsReadOnly = False
			
				schema.Columns.Add(colvarId_Funcionario)
				
			Dim colvarTempo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarTempo.ColumnName = "Tempo"
			colvarTempo.DataType = DbType.Int32
			colvarTempo.MaxLength = 0
			colvarTempo.AutoIncrement = False
			colvarTempo.IsNullable = True
			colvarTempo.IsPrimaryKey = False
			colvarTempo.IsForeignKey = False
			colvarTempo.IsReadOnly = False
			
				schema.Columns.Add(colvarTempo)
				
			Dim colvarId_Falta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarId_Falta.ColumnName = "ID_Falta"
			colvarId_Falta.DataType = DbType.Int32
			colvarId_Falta.MaxLength = 0
			colvarId_Falta.AutoIncrement = False
			colvarId_Falta.IsNullable = True
			colvarId_Falta.IsPrimaryKey = False
			colvarId_Falta.IsForeignKey = False
			colvarId_Falta.IsReadOnly = False
			
				schema.Columns.Add(colvarId_Falta)
				
			Dim colvarData_Falta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarData_Falta.ColumnName = "Data_Falta"
			colvarData_Falta.DataType = DbType.DateTime
			colvarData_Falta.MaxLength = 0
			colvarData_Falta.AutoIncrement = False
			colvarData_Falta.IsNullable = True
			colvarData_Falta.IsPrimaryKey = False
			colvarData_Falta.IsForeignKey = False
			colvarData_Falta.IsReadOnly = False
			
				schema.Columns.Add(colvarData_Falta)
				
			Dim colvarAnoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAnoCivil.ColumnName = "AnoCivil"
			' AnoCivil is the only Int16 column. Its property, its Insert and Update parameters
			' and its getter's fallback are all typed Short, whose range is -32768 to 32767.
			colvarAnoCivil.DataType = DbType.Int16
			colvarAnoCivil.MaxLength = 0
			colvarAnoCivil.AutoIncrement = False
			colvarAnoCivil.IsNullable = True
			colvarAnoCivil.IsPrimaryKey = False
			colvarAnoCivil.IsForeignKey = False
			colvarAnoCivil.IsReadOnly = False
			
				schema.Columns.Add(colvarAnoCivil)
				
			Dim colvarJustificada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarJustificada.ColumnName = "Justificada"
			' Justificada is the first of seven Boolean columns. Each is nullable, so each can
			' hold three states in the database: True, False or NULL.
			colvarJustificada.DataType = DbType.Boolean
			colvarJustificada.MaxLength = 0
			colvarJustificada.AutoIncrement = False
			colvarJustificada.IsNullable = True
			colvarJustificada.IsPrimaryKey = False
			colvarJustificada.IsForeignKey = False
			colvarJustificada.IsReadOnly = False
			
				schema.Columns.Add(colvarJustificada)
				
			Dim colvarJustificacaoWeb As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarJustificacaoWeb.ColumnName = "JustificacaoWeb"
			colvarJustificacaoWeb.DataType = DbType.Boolean
			colvarJustificacaoWeb.MaxLength = 0
			colvarJustificacaoWeb.AutoIncrement = False
			colvarJustificacaoWeb.IsNullable = True
			colvarJustificacaoWeb.IsPrimaryKey = False
			colvarJustificacaoWeb.IsForeignKey = False
			colvarJustificacaoWeb.IsReadOnly = False
			
				schema.Columns.Add(colvarJustificacaoWeb)
				
			Dim colvarFaltaSegDia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFaltaSegDia.ColumnName = "FaltaSegDia"
			colvarFaltaSegDia.DataType = DbType.Boolean
			colvarFaltaSegDia.MaxLength = 0
			colvarFaltaSegDia.AutoIncrement = False
			colvarFaltaSegDia.IsNullable = True
			colvarFaltaSegDia.IsPrimaryKey = False
			colvarFaltaSegDia.IsForeignKey = False
			colvarFaltaSegDia.IsReadOnly = False
			
				schema.Columns.Add(colvarFaltaSegDia)
				
			Dim colvarTempoNocturno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarTempoNocturno.ColumnName = "TempoNocturno"
			colvarTempoNocturno.DataType = DbType.Int32
			colvarTempoNocturno.MaxLength = 0
			colvarTempoNocturno.AutoIncrement = False
			colvarTempoNocturno.IsNullable = True
			colvarTempoNocturno.IsPrimaryKey = False
			colvarTempoNocturno.IsForeignKey = False
			colvarTempoNocturno.IsReadOnly = False
			
				schema.Columns.Add(colvarTempoNocturno)
				
			Dim colvarDeferido As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDeferido.ColumnName = "Deferido"
			colvarDeferido.DataType = DbType.Boolean
			colvarDeferido.MaxLength = 0
			colvarDeferido.AutoIncrement = False
			colvarDeferido.IsNullable = True
			colvarDeferido.IsPrimaryKey = False
			colvarDeferido.IsForeignKey = False
			colvarDeferido.IsReadOnly = False
			
				schema.Columns.Add(colvarDeferido)
				
			Dim colvarDataDeferido As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDataDeferido.ColumnName = "DataDeferido"
			colvarDataDeferido.DataType = DbType.DateTime
			colvarDataDeferido.MaxLength = 0
			colvarDataDeferido.AutoIncrement = False
			colvarDataDeferido.IsNullable = True
			colvarDataDeferido.IsPrimaryKey = False
			colvarDataDeferido.IsForeignKey = False
			colvarDataDeferido.IsReadOnly = False
			
				schema.Columns.Add(colvarDataDeferido)
				
			Dim colvarInformServicos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarInformServicos.ColumnName = "InformServicos"
			' All six text columns use DbType.AnsiString rather than the Unicode DbType.String.
			colvarInformServicos.DataType = DbType.AnsiString
			' These lengths are what the schema declares. The property setters neither check nor
			' cut strings to them, so an over-long value is passed to the database unchanged.
			colvarInformServicos.MaxLength = 500
			colvarInformServicos.AutoIncrement = False
			colvarInformServicos.IsNullable = True
			colvarInformServicos.IsPrimaryKey = False
			colvarInformServicos.IsForeignKey = False
			colvarInformServicos.IsReadOnly = False
			
				schema.Columns.Add(colvarInformServicos)
				
			Dim colvarDataInformServicos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDataInformServicos.ColumnName = "DataInformServicos"
			colvarDataInformServicos.DataType = DbType.DateTime
			colvarDataInformServicos.MaxLength = 0
			colvarDataInformServicos.AutoIncrement = False
			colvarDataInformServicos.IsNullable = True
			colvarDataInformServicos.IsPrimaryKey = False
			colvarDataInformServicos.IsForeignKey = False
			colvarDataInformServicos.IsReadOnly = False
			
				schema.Columns.Add(colvarDataInformServicos)
				
			Dim colvarRectificarRegistoFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarRectificarRegistoFalta.ColumnName = "RectificarRegistoFalta"
			colvarRectificarRegistoFalta.DataType = DbType.Boolean
			colvarRectificarRegistoFalta.MaxLength = 0
			colvarRectificarRegistoFalta.AutoIncrement = False
			colvarRectificarRegistoFalta.IsNullable = True
			colvarRectificarRegistoFalta.IsPrimaryKey = False
			colvarRectificarRegistoFalta.IsForeignKey = False
			colvarRectificarRegistoFalta.IsReadOnly = False
			
				schema.Columns.Add(colvarRectificarRegistoFalta)
				
			Dim colvarMeioDia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarMeioDia.ColumnName = "MeioDia"
			colvarMeioDia.DataType = DbType.Boolean
			colvarMeioDia.MaxLength = 0
			colvarMeioDia.AutoIncrement = False
			colvarMeioDia.IsNullable = True
			colvarMeioDia.IsPrimaryKey = False
			colvarMeioDia.IsForeignKey = False
			colvarMeioDia.IsReadOnly = False
			
				schema.Columns.Add(colvarMeioDia)
				
			Dim colvarHoras As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarHoras.ColumnName = "Horas"
			colvarHoras.DataType = DbType.Int32
			colvarHoras.MaxLength = 0
			colvarHoras.AutoIncrement = False
			colvarHoras.IsNullable = True
			colvarHoras.IsPrimaryKey = False
			colvarHoras.IsForeignKey = False
			colvarHoras.IsReadOnly = False
			
				schema.Columns.Add(colvarHoras)
				
			Dim colvarMotivoFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarMotivoFalta.ColumnName = "MotivoFalta"
			colvarMotivoFalta.DataType = DbType.AnsiString
			' 255 is the declared length shared by MotivoFalta, CreatedBy, ModifiedBy and
			' UtilizadorConverteuPedidoEmFalta. InformServicos is the only 500-character column.
			colvarMotivoFalta.MaxLength = 255
			colvarMotivoFalta.AutoIncrement = False
			colvarMotivoFalta.IsNullable = True
			colvarMotivoFalta.IsPrimaryKey = False
			colvarMotivoFalta.IsForeignKey = False
			colvarMotivoFalta.IsReadOnly = False
			
				schema.Columns.Add(colvarMotivoFalta)
				
			Dim colvarFk_ComunicacaoFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFk_ComunicacaoFalta.ColumnName = "FK_ComunicacaoFalta"
			colvarFk_ComunicacaoFalta.DataType = DbType.Int32
			colvarFk_ComunicacaoFalta.MaxLength = 0
			colvarFk_ComunicacaoFalta.AutoIncrement = False
			colvarFk_ComunicacaoFalta.IsNullable = True
			colvarFk_ComunicacaoFalta.IsPrimaryKey = False
			colvarFk_ComunicacaoFalta.IsForeignKey = False
			colvarFk_ComunicacaoFalta.IsReadOnly = False
			
				schema.Columns.Add(colvarFk_ComunicacaoFalta)
				
			Dim colvarGrupoRegistoFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarGrupoRegistoFalta.ColumnName = "GrupoRegistoFalta"
			colvarGrupoRegistoFalta.DataType = DbType.Int32
			colvarGrupoRegistoFalta.MaxLength = 0
			colvarGrupoRegistoFalta.AutoIncrement = False
			colvarGrupoRegistoFalta.IsNullable = True
			colvarGrupoRegistoFalta.IsPrimaryKey = False
			colvarGrupoRegistoFalta.IsForeignKey = False
			colvarGrupoRegistoFalta.IsReadOnly = False
			
				schema.Columns.Add(colvarGrupoRegistoFalta)
				
			Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFk_Vencimento.ColumnName = "FK_Vencimento"
			colvarFk_Vencimento.DataType = DbType.Int32
			colvarFk_Vencimento.MaxLength = 0
			colvarFk_Vencimento.AutoIncrement = False
			colvarFk_Vencimento.IsNullable = True
			colvarFk_Vencimento.IsPrimaryKey = False
			colvarFk_Vencimento.IsForeignKey = False
			colvarFk_Vencimento.IsReadOnly = False
			
				schema.Columns.Add(colvarFk_Vencimento)
				
			Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCreatedOn.ColumnName = "CreatedOn"
			' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy sit at indexes 21 to 24, between
			' FK_Vencimento and FaltaComponenteLetiva. CreatedOnColumn through ModifiedByColumn
			' depend on that position.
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
			colvarCreatedBy.MaxLength = 255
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
			colvarModifiedBy.MaxLength = 255
			colvarModifiedBy.AutoIncrement = False
			colvarModifiedBy.IsNullable = True
			colvarModifiedBy.IsPrimaryKey = False
			colvarModifiedBy.IsForeignKey = False
			colvarModifiedBy.IsReadOnly = False
			
				schema.Columns.Add(colvarModifiedBy)
				
			Dim colvarFaltaComponenteLetiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFaltaComponenteLetiva.ColumnName = "FaltaComponenteLetiva"
			colvarFaltaComponenteLetiva.DataType = DbType.Boolean
			colvarFaltaComponenteLetiva.MaxLength = 0
			colvarFaltaComponenteLetiva.AutoIncrement = False
			colvarFaltaComponenteLetiva.IsNullable = True
			colvarFaltaComponenteLetiva.IsPrimaryKey = False
			colvarFaltaComponenteLetiva.IsForeignKey = False
			colvarFaltaComponenteLetiva.IsReadOnly = False
			
				schema.Columns.Add(colvarFaltaComponenteLetiva)
				
			Dim colvarFk_MunicipioExpFaltasLOG As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFk_MunicipioExpFaltasLOG.ColumnName = "FK_MunicipioExpFaltasLOG"
			' FK_MunicipioExpFaltasLOG is index 26. Like the other FK_ columns, it is a nullable
			' Int32 whose property reads 0 for NULL.
			colvarFk_MunicipioExpFaltasLOG.DataType = DbType.Int32
			colvarFk_MunicipioExpFaltasLOG.MaxLength = 0
			colvarFk_MunicipioExpFaltasLOG.AutoIncrement = False
			colvarFk_MunicipioExpFaltasLOG.IsNullable = True
			colvarFk_MunicipioExpFaltasLOG.IsPrimaryKey = False
			colvarFk_MunicipioExpFaltasLOG.IsForeignKey = False
			colvarFk_MunicipioExpFaltasLOG.IsReadOnly = False
			
				schema.Columns.Add(colvarFk_MunicipioExpFaltasLOG)
				
			Dim colvarUtilizadorConverteuPedidoEmFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarUtilizadorConverteuPedidoEmFalta.ColumnName = "UtilizadorConverteuPedidoEmFalta"
			colvarUtilizadorConverteuPedidoEmFalta.DataType = DbType.AnsiString
			colvarUtilizadorConverteuPedidoEmFalta.MaxLength = 255
			colvarUtilizadorConverteuPedidoEmFalta.AutoIncrement = False
			colvarUtilizadorConverteuPedidoEmFalta.IsNullable = True
			colvarUtilizadorConverteuPedidoEmFalta.IsPrimaryKey = False
			colvarUtilizadorConverteuPedidoEmFalta.IsForeignKey = False
			colvarUtilizadorConverteuPedidoEmFalta.IsReadOnly = False
			
				schema.Columns.Add(colvarUtilizadorConverteuPedidoEmFalta)
				
			Dim colvarObservacoesSA As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarObservacoesSA.ColumnName = "ObservacoesSA"
			colvarObservacoesSA.DataType = DbType.AnsiString
			' 2147483647 is Int32.MaxValue, the largest value MaxLength can hold. ObservacoesSA is
			' declared with no practical length limit, unlike the 500- and 255-character text
			' columns.
			colvarObservacoesSA.MaxLength = 2147483647
			colvarObservacoesSA.AutoIncrement = False
			colvarObservacoesSA.IsNullable = True
			colvarObservacoesSA.IsPrimaryKey = False
			colvarObservacoesSA.IsForeignKey = False
			colvarObservacoesSA.IsReadOnly = False
			
				schema.Columns.Add(colvarObservacoesSA)
				
				' BaseSchema is what Schema returns, and registering under the table name lets
				' queries built later find the same column definitions.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("FaltasFuncionarios",schema)
			End If
		End Sub
		
		#End Region
		
		#Region "Props"
		  
		''' <summary>
		''' XmlAttribute makes XmlSerializer write the key as an attribute with exactly this name.
		''' The Pk_ spelling, not the database's PK_, is what appears in serialized XML.
		''' </summary>
		<XmlAttribute("Pk_FaltaFuncionario")> _
		Public Property Pk_FaltaFuncionario() As Integer
			Get
				' The key is the only numeric column read without a nullable wrapper, because the
				' schema declares it NOT NULL.
				Return GetColumnValue(Of Integer)(Columns.Pk_FaltaFuncionario)
			End Get
			Set(ByVal value As Integer)
				' Update assigns the key through this setter so that Save targets an existing row.
				' Insert never calls it, which leaves the key for the database to assign.
				SetColumnValue(Columns.Pk_FaltaFuncionario, value)
			End Set
		End Property
		
		  
		<XmlAttribute("Id_Funcionario")> _
		Public Property Id_Funcionario() As Integer
			Get
				' This is the pattern for every nullable numeric column. A NULL reads as 0, so a
				' stored 0 and a NULL look the same; use Id_FuncionarioHasValue to tell them
				' apart. The setter always stores a non-null value, so the only way to write NULL
				' is to set Id_FuncionarioHasValue to False.
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Funcionario)
				Return If(val.HasValue, val.Value, 0)
			End Get
			Set(ByVal value As Integer)
				' Assigning any Integer here, 0 included, makes Id_FuncionarioHasValue read True
				' afterwards.
				SetColumnValue(Columns.Id_Funcionario, value)
			End Set
		End Property
		
		''' <summary>
		''' This companion is excluded from XML, so a NULL column serializes as its placeholder (0,
		''' False or 1 Jan 1900) and reads back as that real value. Setting True on a NULL column
		''' stores the placeholder. Setting True on a column that already has a value leaves it
		''' unchanged. Setting False stores NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property Id_FuncionarioHasValue() As Boolean
			Get
				' Is Nothing on an Integer? is True only when it holds no value. This getter
				' therefore returns True for any stored number, 0 included, and False only for
				' NULL.
				Return Not GetColumnValue(Of Integer?)(Columns.Id_Funcionario) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				' The current value is read first so that setting True can leave an existing
				' number untouched.
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Funcionario)
				If Not value Then
					SetColumnValue(Columns.Id_Funcionario, Nothing)
				ElseIf value And Not val.HasValue Then
					' In this branch value is already True, so the And only checks that the column
					' is NULL. For example, a NULL column set to True now stores 0, while a stored
					' 7 set to True stays 7.
					SetColumnValue(Columns.Id_Funcionario, 0)
				End If
        	End Set
		End Property
		  
		<XmlAttribute("Tempo")> _
		Public Property Tempo() As Integer
			Get
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Tempo)
				Return If(val.HasValue, val.Value, 0)
			End Get
			Set(ByVal value As Integer)
				' Insert and Update reach this setter with a plain Integer, so neither of them can
				' leave Tempo NULL.
				SetColumnValue(Columns.Tempo, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TempoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.Tempo) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Tempo)
				If Not value Then
					' Writing Nothing is the only way shown here to clear Tempo back to NULL.
					' Afterwards the Tempo getter reads 0 again and TempoHasValue reads False.
					SetColumnValue(Columns.Tempo, Nothing)
				ElseIf value And Not val.HasValue Then
					SetColumnValue(Columns.Tempo, 0)
				End If
        	End Set
		End Property
		  
		<XmlAttribute("Id_Falta")> _
		Public Property Id_Falta() As Integer
			Get
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Falta)
				Return If(val.HasValue, val.Value, 0)
			End Get
			Set(ByVal value As Integer)
				' The value is stored under Columns.Id_Falta, which holds the upper-case database
				' name ID_Falta.
				SetColumnValue(Columns.Id_Falta, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Id_FaltaHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.Id_Falta) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Falta)
				If Not value Then
					SetColumnValue(Columns.Id_Falta, Nothing)
				ElseIf value And Not val.HasValue Then
					SetColumnValue(Columns.Id_Falta, 0)
				End If
        	End Set
		End Property
		  
		<XmlAttribute("Data_Falta")> _
		Public Property Data_Falta() As DateTime
			Get
				' A NULL date reads as 1 Jan 1900, not DateTime.MinValue. Check Data_FaltaHasValue
				' rather than comparing against a sentinel date. The same holds for DataDeferido,
				' DataInformServicos, CreatedOn and ModifiedOn.
				Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data_Falta)
				Return If(val.HasValue, val.Value, New DateTime(1900,1,1))
			End Get
			Set(ByVal value As DateTime)
				' The DateTime is passed to SetColumnValue as given, and no range check happens in
				' this class. Only a NULL column reads back as the 1900 placeholder.
				SetColumnValue(Columns.Data_Falta, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Data_FaltaHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of DateTime?)(Columns.Data_Falta) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data_Falta)
				If Not value Then
					' Clearing to NULL makes the getter show 1 Jan 1900 without that date being
					' stored. Turning HasValue back on afterwards does store it.
					SetColumnValue(Columns.Data_Falta, Nothing)
				ElseIf value And Not val.HasValue Then
					' Turning HasValue on for a NULL date stores 1 Jan 1900 as a real value. After
					' that, only the date itself shows it was never entered.
					SetColumnValue(Columns.Data_Falta, New DateTime(1900,1,1))
				End If
        	End Set
		End Property
		  
		<XmlAttribute("AnoCivil")> _
		Public Property AnoCivil() As Short
			Get
				Dim val As Short? = GetColumnValue(Of Short?)(Columns.AnoCivil)
				' 0S is a Short literal, which keeps both branches of If typed Short to match the
				' Int16 column.
				Return If(val.HasValue, val.Value, 0S)
			End Get
			Set(ByVal value As Short)
				' A Short parameter cannot carry a number outside -32768 to 32767, so out-of-range
				' values fail at the caller's conversion before reaching the column.
				SetColumnValue(Columns.AnoCivil, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AnoCivilHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Short?)(Columns.AnoCivil) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Short? = GetColumnValue(Of Short?)(Columns.AnoCivil)
				If Not value Then
					SetColumnValue(Columns.AnoCivil, Nothing)
				ElseIf value And Not val.HasValue Then
					SetColumnValue(Columns.AnoCivil, 0)
				End If
        	End Set
		End Property
		  
		<XmlAttribute("Justificada")> _
		Public Property Justificada() As Boolean
			Get
				' A NULL flag reads as False, so "not recorded" and "no" look the same.
				' JustificadaHasValue tells them apart, and the other flag columns follow the same
				' rule.
				Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.Justificada)
				Return If(val.HasValue, val.Value, False)
			End Get
			Set(ByVal value As Boolean)
				' After any assignment through this setter, JustificadaHasValue reads True. The
				' three database states collapse to two unless JustificadaHasValue is later set to
				' False.
				SetColumnValue(Columns.Justificada, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property JustificadaHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Boolean?)(Columns.Justificada) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.Justificada)
				If Not value Then
					SetColumnValue(Columns.Justificada, Nothing)
				ElseIf value And Not val.HasValue Then
					' Turning on HasValue for a NULL flag stores False, so Justificada reads False
					' both before and after. Only JustificadaHasValue shows the change.
					SetColumnValue(Columns.Justificada, False)
				End If
        	End Set
		End Property
		  
		<XmlAttribute("JustificacaoWeb")> _
		Public Property JustificacaoWeb() As Boolean
			Get
				Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.JustificacaoWeb)
				Return If(val.HasValue, val.Value, False)
			End Get
			Set(ByVal value As Boolean)
				' As with Justificada, any assignment here makes JustificacaoWebHasValue read
				' True.
				SetColumnValue(Columns.JustificacaoWeb, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property JustificacaoWebHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Boolean?)(Columns.JustificacaoWeb) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.JustificacaoWeb)
				If Not value Then
					SetColumnValue(Columns.JustificacaoWeb, Nothing)
				ElseIf value And Not val.HasValue Then
					SetColumnValue(Columns.JustificacaoWeb, False)
				End If
        	End Set
		End Property
		  
		<XmlAttribute("FaltaSegDia")> _
		Public Property FaltaSegDia() As Boolean
			Get
				Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.FaltaSegDia)
				Return If(val.HasValue, val.Value, False)
			End Get
			Set(ByVal value As Boolean)
				' Stores a definite True or False. Clearing FaltaSegDia to NULL goes through
				' FaltaSegDiaHasValue instead.
				SetColumnValue(Columns.FaltaSegDia, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property FaltaSegDiaHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Boolean?)(Columns.FaltaSegDia) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.FaltaSegDia)
				If Not value Then
					SetColumnValue(Columns.FaltaSegDia, Nothing)
				ElseIf value And Not val.HasValue Then
					SetColumnValue(Columns.FaltaSegDia, False)
				End If
        	End Set
		End Property
		  
		<XmlAttribute("TempoNocturno")> _
		Public Property TempoNocturno() As Integer
			Get
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.TempoNocturno)
				Return If(val.HasValue, val.Value, 0)
			End Get
			Set(ByVal value As Integer)
				' TempoNocturno is an Int32 like Tempo and is stored independently of it. No code
				' in this class relates the two values.
				SetColumnValue(Columns.TempoNocturno, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TempoNocturnoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.TempoNocturno) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.TempoNocturno)
				If Not value Then
					SetColumnValue(Columns.TempoNocturno, Nothing)
				ElseIf value And Not val.HasValue Then
					SetColumnValue(Columns.TempoNocturno, 0)
				End If
        	End Set
		End Property
		  
		<XmlAttribute("Deferido")> _
		Public Property Deferido() As Boolean
			Get
				Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.Deferido)
				Return If(val.HasValue, val.Value, False)
			End Get
			Set(ByVal value As Boolean)
				' Any assignment makes DeferidoHasValue read True. DataDeferido is a separate
				' column that this setter does not touch.
				SetColumnValue(Columns.Deferido, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DeferidoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Boolean?)(Columns.Deferido) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.Deferido)
				If Not value Then
					SetColumnValue(Columns.Deferido, Nothing)
				ElseIf value And Not val.HasValue Then
					' False is written only when the column was NULL. A stored True is left as it
					' is when HasValue is set to True.
					SetColumnValue(Columns.Deferido, False)
				End If
        	End Set
		End Property
		  
		<XmlAttribute("DataDeferido")> _
		Public Property DataDeferido() As DateTime
			Get
				Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataDeferido)
				Return If(val.HasValue, val.Value, New DateTime(1900,1,1))
			End Get
			Set(ByVal value As DateTime)
				' This setter writes only DataDeferido. Deferido and DeferidoHasValue are not
				' changed by it.
				SetColumnValue(Columns.DataDeferido, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DataDeferidoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of DateTime?)(Columns.DataDeferido) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataDeferido)
				If Not value Then
					SetColumnValue(Columns.DataDeferido, Nothing)
				ElseIf value And Not val.HasValue Then
					' For a NULL column this stores the same 1900 date that the getter already
					' shows, so DataDeferido reads the same before and after. Only
					' DataDeferidoHasValue changes.
					SetColumnValue(Columns.DataDeferido, New DateTime(1900,1,1))
				End If
        	End Set
		End Property
		  
		<XmlAttribute("InformServicos")> _
		Public Property InformServicos() As String
			Get
				' Text columns have no HasValue companion and no placeholder. Whatever
				' GetColumnValue returns for a NULL is passed straight through.
				Return GetColumnValue(Of String)(Columns.InformServicos)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.InformServicos, value)
			End Set
		End Property
		  
		<XmlAttribute("DataInformServicos")> _
		Public Property DataInformServicos() As DateTime
			Get
				Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataInformServicos)
				Return If(val.HasValue, val.Value, New DateTime(1900,1,1))
			End Get
			Set(ByVal value As DateTime)
				' Written independently of InformServicos. Setting the text does not fill in this
				' date, and setting the date does not fill in the text.
				SetColumnValue(Columns.DataInformServicos, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DataInformServicosHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of DateTime?)(Columns.DataInformServicos) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataInformServicos)
				If Not value Then
					SetColumnValue(Columns.DataInformServicos, Nothing)
				ElseIf value And Not val.HasValue Then
					' Stores 1 Jan 1900 only when the column was NULL. An existing date survives
					' setting HasValue to True.
					SetColumnValue(Columns.DataInformServicos, New DateTime(1900,1,1))
				End If
        	End Set
		End Property
		  
		<XmlAttribute("RectificarRegistoFalta")> _
		Public Property RectificarRegistoFalta() As Boolean
			Get
				Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.RectificarRegistoFalta)
				Return If(val.HasValue, val.Value, False)
			End Get
			Set(ByVal value As Boolean)
				' Any assignment makes RectificarRegistoFaltaHasValue read True.
				SetColumnValue(Columns.RectificarRegistoFalta, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property RectificarRegistoFaltaHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Boolean?)(Columns.RectificarRegistoFalta) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.RectificarRegistoFalta)
				If Not value Then
					SetColumnValue(Columns.RectificarRegistoFalta, Nothing)
				ElseIf value And Not val.HasValue Then
					SetColumnValue(Columns.RectificarRegistoFalta, False)
				End If
        	End Set
		End Property
		  
		<XmlAttribute("MeioDia")> _
		Public Property MeioDia() As Boolean
			Get
				Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.MeioDia)
				Return If(val.HasValue, val.Value, False)
			End Get
			Set(ByVal value As Boolean)
				' Any assignment makes MeioDiaHasValue read True. No code in this class relates
				' MeioDia to Horas or Tempo.
				SetColumnValue(Columns.MeioDia, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property MeioDiaHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Boolean?)(Columns.MeioDia) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.MeioDia)
				If Not value Then
					SetColumnValue(Columns.MeioDia, Nothing)
				ElseIf value And Not val.HasValue Then
					' As with the other flags, the NULL-to-value switch stores False, so MeioDia
					' still reads False afterwards.
					SetColumnValue(Columns.MeioDia, False)
				End If
        	End Set
		End Property
		  
		<XmlAttribute("Horas")> _
		Public Property Horas() As Integer
			Get
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Horas)
				Return If(val.HasValue, val.Value, 0)
			End Get
			Set(ByVal value As Integer)
				' Horas is an Int32 like Tempo and TempoNocturno, and a NULL Horas reads as 0. Use
				' HorasHasValue to tell NULL from a stored 0.
				SetColumnValue(Columns.Horas, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property HorasHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.Horas) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Horas)
				If Not value Then
					SetColumnValue(Columns.Horas, Nothing)
				ElseIf value And Not val.HasValue Then
					' Stores 0 only when Horas was NULL. A stored count is kept.
					SetColumnValue(Columns.Horas, 0)
				End If
        	End Set
		End Property
		  
		<XmlAttribute("MotivoFalta")> _
		Public Property MotivoFalta() As String
			Get
				Return GetColumnValue(Of String)(Columns.MotivoFalta)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.MotivoFalta, value)
			End Set
		End Property
		  
		<XmlAttribute("Fk_ComunicacaoFalta")> _
		Public Property Fk_ComunicacaoFalta() As Integer
			Get
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ComunicacaoFalta)
				Return If(val.HasValue, val.Value, 0)
			End Get
			Set(ByVal value As Integer)
				' The value is written under the upper-case name FK_ComunicacaoFalta, which
				' Columns.Fk_ComunicacaoFalta holds.
				SetColumnValue(Columns.Fk_ComunicacaoFalta, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_ComunicacaoFaltaHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.Fk_ComunicacaoFalta) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ComunicacaoFalta)
				If Not value Then
					SetColumnValue(Columns.Fk_ComunicacaoFalta, Nothing)
				ElseIf value And Not val.HasValue Then
					' Turning HasValue on for a NULL column stores 0, which then reads exactly
					' like a link whose value is 0.
					SetColumnValue(Columns.Fk_ComunicacaoFalta, 0)
				End If
        	End Set
		End Property
		  
		<XmlAttribute("GrupoRegistoFalta")> _
		Public Property GrupoRegistoFalta() As Integer
			Get
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.GrupoRegistoFalta)
				Return If(val.HasValue, val.Value, 0)
			End Get
			Set(ByVal value As Integer)
				' Any assignment, 0 included, makes GrupoRegistoFaltaHasValue read True.
				SetColumnValue(Columns.GrupoRegistoFalta, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property GrupoRegistoFaltaHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.GrupoRegistoFalta) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.GrupoRegistoFalta)
				If Not value Then
					SetColumnValue(Columns.GrupoRegistoFalta, Nothing)
				ElseIf value And Not val.HasValue Then
					SetColumnValue(Columns.GrupoRegistoFalta, 0)
				End If
        	End Set
		End Property
		  
		<XmlAttribute("Fk_Vencimento")> _
		Public Property Fk_Vencimento() As Integer
			Get
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
				Return If(val.HasValue, val.Value, 0)
			End Get
			Set(ByVal value As Integer)
				' Stored under FK_Vencimento, a nullable Int32 with no foreign-key flag in the
				' schema.
				SetColumnValue(Columns.Fk_Vencimento, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_VencimentoHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.Fk_Vencimento) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
				If Not value Then
					SetColumnValue(Columns.Fk_Vencimento, Nothing)
				ElseIf value And Not val.HasValue Then
					' Stores 0 for a NULL column and leaves a stored value in place.
					SetColumnValue(Columns.Fk_Vencimento, 0)
				End If
        	End Set
		End Property
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				Return If(val.HasValue, val.Value, New DateTime(1900,1,1))
			End Get
			Set(ByVal value As DateTime)
				' This setter is the only code in this class that writes CreatedOn. Insert and
				' Update both call it with the date the caller passes.
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not val.HasValue Then
					' A NULL CreatedOn switched on this way holds 1 Jan 1900 as a real stored
					' date.
					SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
				End If
        	End Set
		End Property
		  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				' CreatedBy is written only from the caller's value. The name handed to Save is a
				' separate argument and is not copied here by this class.
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				Return If(val.HasValue, val.Value, New DateTime(1900,1,1))
			End Get
			Set(ByVal value As DateTime)
				' Like CreatedOn, this is set only from the caller's value in Insert and Update.
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not val.HasValue Then
					' Stores 1 Jan 1900 only when ModifiedOn was NULL. An existing date is kept.
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
				End If
        	End Set
		End Property
		  
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				' Written only from the caller's value in Insert and Update, independently of the
				' user name passed to Save.
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("FaltaComponenteLetiva")> _
		Public Property FaltaComponenteLetiva() As Boolean
			Get
				Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.FaltaComponenteLetiva)
				Return If(val.HasValue, val.Value, False)
			End Get
			Set(ByVal value As Boolean)
				' Any assignment makes FaltaComponenteLetivaHasValue read True.
				SetColumnValue(Columns.FaltaComponenteLetiva, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property FaltaComponenteLetivaHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Boolean?)(Columns.FaltaComponenteLetiva) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.FaltaComponenteLetiva)
				If Not value Then
					SetColumnValue(Columns.FaltaComponenteLetiva, Nothing)
				ElseIf value And Not val.HasValue Then
					' A NULL flag switched on this way stores False and still reads False.
					SetColumnValue(Columns.FaltaComponenteLetiva, False)
				End If
        	End Set
		End Property
		  
		<XmlAttribute("Fk_MunicipioExpFaltasLOG")> _
		Public Property Fk_MunicipioExpFaltasLOG() As Integer
			Get
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_MunicipioExpFaltasLOG)
				Return If(val.HasValue, val.Value, 0)
			End Get
			Set(ByVal value As Integer)
				' Stored under FK_MunicipioExpFaltasLOG, index 26 in the schema.
				SetColumnValue(Columns.Fk_MunicipioExpFaltasLOG, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_MunicipioExpFaltasLOGHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Integer?)(Columns.Fk_MunicipioExpFaltasLOG) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_MunicipioExpFaltasLOG)
				If Not value Then
					SetColumnValue(Columns.Fk_MunicipioExpFaltasLOG, Nothing)
				ElseIf value And Not val.HasValue Then
					' Stores 0 only when the column was NULL. A stored value is kept.
					SetColumnValue(Columns.Fk_MunicipioExpFaltasLOG, 0)
				End If
        	End Set
		End Property
		  
		<XmlAttribute("UtilizadorConverteuPedidoEmFalta")> _
		Public Property UtilizadorConverteuPedidoEmFalta() As String
			Get
				Return GetColumnValue(Of String)(Columns.UtilizadorConverteuPedidoEmFalta)
			End Get
			Set(ByVal value As String)
				' Text with a declared length of 255, passed to SetColumnValue without trimming.
				SetColumnValue(Columns.UtilizadorConverteuPedidoEmFalta, value)
			End Set
		End Property
		  
		<XmlAttribute("ObservacoesSA")> _
		Public Property ObservacoesSA() As String
			Get
				Return GetColumnValue(Of String)(Columns.ObservacoesSA)
			End Get
			Set(ByVal value As String)
				' This setter is the only code in this class that writes ObservacoesSA. Insert and
				' Update take no value for it.
				SetColumnValue(Columns.ObservacoesSA, value)
			End Set
		End Property
		
		#End Region
		
		
		#Region "ObjectDataSource support"
		
		''' <summary>
		''' Builds a new record from the ObjectDataSource parameters and saves it as an insert.
		''' Every value property is set through its plain setter, so none of these columns is left
		''' NULL. A 0, False or 1 Jan 1900 passed in is stored as a real value. There is no key
		''' parameter because the database generates the key.
		''' </summary>
		Public Shared Sub Insert(ByVal varId_Funcionario As Integer, ByVal varTempo As Integer, ByVal varId_Falta As Integer, ByVal varData_Falta As DateTime, ByVal varAnoCivil As Short, ByVal varJustificada As Boolean, ByVal varJustificacaoWeb As Boolean, ByVal varFaltaSegDia As Boolean, ByVal varTempoNocturno As Integer, ByVal varDeferido As Boolean, ByVal varDataDeferido As DateTime, ByVal varInformServicos As String, ByVal varDataInformServicos As DateTime, ByVal varRectificarRegistoFalta As Boolean, ByVal varMeioDia As Boolean, ByVal varHoras As Integer, ByVal varMotivoFalta As String, ByVal varFk_ComunicacaoFalta As Integer, ByVal varGrupoRegistoFalta As Integer, ByVal varFk_Vencimento As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFaltaComponenteLetiva As Boolean, ByVal varFk_MunicipioExpFaltasLOG As Integer, ByVal varUtilizadorConverteuPedidoEmFalta As String)
			' The parameterless constructor builds the schema, applies SetDefaults and marks the
			' item new. Each assignment below then replaces the default for its column.
			Dim item As FaltasFuncionario = New FaltasFuncionario()
			' Each plain setter below stores a non-null value, so after these lines every HasValue
			' companion for the assigned columns reads True.
			item.Id_Funcionario = varId_Funcionario
			item.Tempo = varTempo
			item.Id_Falta = varId_Falta
			' A DateTime parameter cannot be Nothing. A caller with no date must still pass one,
			' and whatever it passes is stored.
			item.Data_Falta = varData_Falta
			' The parameter is already Short, matching the Int16 column, so it reaches the setter
			' unchanged.
			item.AnoCivil = varAnoCivil
			item.Justificada = varJustificada
			item.JustificacaoWeb = varJustificacaoWeb
			item.FaltaSegDia = varFaltaSegDia
			item.TempoNocturno = varTempoNocturno
			item.Deferido = varDeferido
			item.DataDeferido = varDataDeferido
			' The five String parameters are the only ones that can carry Nothing. InformServicos,
			' MotivoFalta, CreatedBy, ModifiedBy and UtilizadorConverteuPedidoEmFalta are
			' therefore the columns an Insert caller can leave empty.
			item.InformServicos = varInformServicos
			item.DataInformServicos = varDataInformServicos
			item.RectificarRegistoFalta = varRectificarRegistoFalta
			item.MeioDia = varMeioDia
			item.Horas = varHoras
			item.MotivoFalta = varMotivoFalta
			item.Fk_ComunicacaoFalta = varFk_ComunicacaoFalta
			item.GrupoRegistoFalta = varGrupoRegistoFalta
			item.Fk_Vencimento = varFk_Vencimento
			' The audit columns are taken from the caller's arguments, like any other column here.
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.FaltaComponenteLetiva = varFaltaComponenteLetiva
			item.Fk_MunicipioExpFaltasLOG = varFk_MunicipioExpFaltasLOG
			' ObservacoesSA has no parameter, so it keeps whatever value the constructor's
			' SetDefaults left in it.
			item.UtilizadorConverteuPedidoEmFalta = varUtilizadorConverteuPedidoEmFalta
			' Inside a web request, the name given to Save is the request user's identity. Outside
			' a request, such as on a background thread or in a test, it falls back to the
			' thread's current principal.
			If Not System.Web.HttpContext.Current Is Nothing Then
				' The request user's name is what Save receives as its user-name argument.
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				' With no HttpContext, the identity carried by the current thread supplies the
				' name passed to Save.
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Writes a whole row for the given key without reading it first. Nothing is merged with
		''' the stored row, so callers must pass the current value of every column they do not mean
		''' to change. Every value goes through its plain setter, so none of these columns can be
		''' set to NULL this way.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_FaltaFuncionario As Integer, ByVal varId_Funcionario As Integer, ByVal varTempo As Integer, ByVal varId_Falta As Integer, ByVal varData_Falta As DateTime, ByVal varAnoCivil As Short, ByVal varJustificada As Boolean, ByVal varJustificacaoWeb As Boolean, ByVal varFaltaSegDia As Boolean, ByVal varTempoNocturno As Integer, ByVal varDeferido As Boolean, ByVal varDataDeferido As DateTime, ByVal varInformServicos As String, ByVal varDataInformServicos As DateTime, ByVal varRectificarRegistoFalta As Boolean, ByVal varMeioDia As Boolean, ByVal varHoras As Integer, ByVal varMotivoFalta As String, ByVal varFk_ComunicacaoFalta As Integer, ByVal varGrupoRegistoFalta As Integer, ByVal varFk_Vencimento As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFaltaComponenteLetiva As Boolean, ByVal varFk_MunicipioExpFaltasLOG As Integer, ByVal varUtilizadorConverteuPedidoEmFalta As String)
			' Update uses the same constructor as Insert, so SetDefaults runs and the object
			' starts flagged new. The flag is cleared further down, just before Save.
			Dim item As FaltasFuncionario = New FaltasFuncionario()
			' The key alone decides which row Save updates. It must name an existing row.
			item.Pk_FaltaFuncionario = varPk_FaltaFuncionario
			item.Id_Funcionario = varId_Funcionario
			item.Tempo = varTempo
			item.Id_Falta = varId_Falta
			item.Data_Falta = varData_Falta
			item.AnoCivil = varAnoCivil
			item.Justificada = varJustificada
			item.JustificacaoWeb = varJustificacaoWeb
			item.FaltaSegDia = varFaltaSegDia
			item.TempoNocturno = varTempoNocturno
			item.Deferido = varDeferido
			item.DataDeferido = varDataDeferido
			item.InformServicos = varInformServicos
			item.DataInformServicos = varDataInformServicos
			item.RectificarRegistoFalta = varRectificarRegistoFalta
			item.MeioDia = varMeioDia
			item.Horas = varHoras
			item.MotivoFalta = varMotivoFalta
			item.Fk_ComunicacaoFalta = varFk_ComunicacaoFalta
			item.GrupoRegistoFalta = varGrupoRegistoFalta
			item.Fk_Vencimento = varFk_Vencimento
			' The creation columns are overwritten as well. A caller that does not resend the
			' original CreatedOn and CreatedBy replaces them with what it passes.
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.FaltaComponenteLetiva = varFaltaComponenteLetiva
			item.Fk_MunicipioExpFaltasLOG = varFk_MunicipioExpFaltasLOG
			' ObservacoesSA is not assigned here, as it is not in Insert either.
			item.UtilizadorConverteuPedidoEmFalta = varUtilizadorConverteuPedidoEmFalta
			' The constructor called MarkNew, so without this line Save would insert a new row
			' instead of updating the row whose key was set above. The object is never loaded from
			' the database, so every column assigned here replaces the stored value with what the
			' caller passed.
			item.IsNew = False
			' The user name is chosen the same way as in Insert: the request identity when a
			' request is active, otherwise the thread's principal.
			If Not System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		
		#Region "Typed Columns"
		
		''' <summary>
		''' Each typed column reads Schema.Columns by position, so the indexes 0 to 28 hold only
		''' while GetTableSchema adds the columns in this exact order. Inserting, removing or
		''' reordering a column there shifts every accessor after it onto the wrong column.
		''' </summary>
		Public Shared ReadOnly Property Pk_FaltaFuncionarioColumn() As TableSchema.TableColumn
			Get
				' Index 0 is the primary key, PK_FaltaFuncionario, the first column added in
				' GetTableSchema.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Id_FuncionarioColumn() As TableSchema.TableColumn
			Get
				' Index 1 is ID_Funcionario, the first nullable column.
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property TempoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property Id_FaltaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property Data_FaltaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
			Get
				' Index 5 is AnoCivil, the only Int16 column.
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property JustificadaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property JustificacaoWebColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property FaltaSegDiaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property TempoNocturnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeferidoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataDeferidoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property InformServicosColumn() As TableSchema.TableColumn
			Get
				' Index 12 is InformServicos. The returned column carries its declared MaxLength
				' of 500.
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataInformServicosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property RectificarRegistoFaltaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property MeioDiaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property HorasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		Public Shared ReadOnly Property MotivoFaltaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ComunicacaoFaltaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property
		
		Public Shared ReadOnly Property GrupoRegistoFaltaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Indexes 21 to 24 are CreatedOn, CreatedBy, ModifiedOn and ModifiedBy, in that
				' order.
				Return Schema.Columns(21)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(22)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(23)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(24)
			End Get
		End Property
		
		Public Shared ReadOnly Property FaltaComponenteLetivaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(25)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_MunicipioExpFaltasLOGColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(26)
			End Get
		End Property
		
		Public Shared ReadOnly Property UtilizadorConverteuPedidoEmFaltaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(27)
			End Get
		End Property
		
		Public Shared ReadOnly Property ObservacoesSAColumn() As TableSchema.TableColumn
			Get
				' Index 28 is the last column added. The collection holds 29 columns, so 28 is the
				' highest valid index.
				Return Schema.Columns(28)
			End Get
		End Property
		
		#End Region
		
		
		#Region "Columns Struct"
		''' <summary>
		''' Each value must equal the ColumnName string in GetTableSchema character for character,
		''' because every property getter and setter finds its column by these strings. The property
		''' names use Pk_, Id_ and Fk_, while the columns use PK_, ID_ and FK_. The strings follow
		''' the columns.
		''' </summary>
		Public Structure Columns
			
			''' <summary>
			''' A Visual Basic Structure must declare at least one instance member, and x is that
			''' member. Nothing reads it; all column names are shared fields.
			''' </summary>
			Dim x As Integer
			''' <summary>
			''' The Pk_FaltaFuncionario property finds its column through this string, while
			''' Pk_FaltaFuncionarioColumn uses index 0. Both must keep pointing at the same column.
			''' </summary>
			Public Shared Pk_FaltaFuncionario As String = "PK_FaltaFuncionario"
			Public Shared Id_Funcionario As String = "ID_Funcionario"
			Public Shared Tempo As String = "Tempo"
			Public Shared Id_Falta As String = "ID_Falta"
			Public Shared Data_Falta As String = "Data_Falta"
			Public Shared AnoCivil As String = "AnoCivil"
			Public Shared Justificada As String = "Justificada"
			Public Shared JustificacaoWeb As String = "JustificacaoWeb"
			Public Shared FaltaSegDia As String = "FaltaSegDia"
			Public Shared TempoNocturno As String = "TempoNocturno"
			Public Shared Deferido As String = "Deferido"
			Public Shared DataDeferido As String = "DataDeferido"
			Public Shared InformServicos As String = "InformServicos"
			Public Shared DataInformServicos As String = "DataInformServicos"
			Public Shared RectificarRegistoFalta As String = "RectificarRegistoFalta"
			Public Shared MeioDia As String = "MeioDia"
			Public Shared Horas As String = "Horas"
			Public Shared MotivoFalta As String = "MotivoFalta"
			''' <summary>
			''' The field name uses Fk_, but the string uses FK_ to match the ColumnName set in
			''' GetTableSchema.
			''' </summary>
			Public Shared Fk_ComunicacaoFalta As String = "FK_ComunicacaoFalta"
			Public Shared GrupoRegistoFalta As String = "GrupoRegistoFalta"
			Public Shared Fk_Vencimento As String = "FK_Vencimento"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared FaltaComponenteLetiva As String = "FaltaComponenteLetiva"
			Public Shared Fk_MunicipioExpFaltasLOG As String = "FK_MunicipioExpFaltasLOG"
			Public Shared UtilizadorConverteuPedidoEmFalta As String = "UtilizadorConverteuPedidoEmFalta"
			''' <summary>
			''' The last entry, matching index 28. ObservacoesSA is read and written only through
			''' its own property.
			''' </summary>
			Public Shared ObservacoesSA As String = "ObservacoesSA"
		End Structure
		#End Region
		
		#Region "Shared Query Methods"
	    ''' <summary>
	    ''' Each call returns a new Query over this table's schema, so callers do not share query
	    ''' state.
	    ''' </summary>
	    Public Shared Function CreateQuery() As Query
	        ' Reading Schema here means the first CreateQuery call builds and registers the schema
	        ' if nothing else has done so yet.
	        Return New Query(Schema)
	    End Function
		#End Region
	
	End Class
End Namespace
