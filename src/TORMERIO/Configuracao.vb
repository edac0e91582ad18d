' Maps one row of the D_Configuracao table to a SubSonic ActiveRecord object with typed get/set
' access, so that row can be loaded, edited, inserted and updated. The shared schema is built once
' by GetTableSchema, stored in BaseSchema and registered with the "SubSonicProviderIdentificacao"
' provider. Constructors, CreateQuery, the typed column accessors and the property getters and
' setters all rely on that schema. The typed column accessors read it by position, so they depend
' on the order in which GetTableSchema adds the columns. Insert and Update give a
' parameter-per-column entry point that builds an instance, copies every value in and saves it
' under the current user's name.
Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO

	''' <summary>
	''' Serializable so instances can be copied by the runtime serializers. The XmlAttribute and
	''' XmlIgnore markers on the properties shape the XmlSerializer form, where every nullable
	''' column shows up already collapsed to its non-null substitute.
	''' </summary>
	<Serializable()> _
	Public Class Configuracao
		Inherits ActiveRecord(Of Configuracao)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds a blank record meant for insertion. The schema is ensured first, then the base
		''' class defaults are applied, then the object is flagged new so a later Save inserts
		''' instead of updating.
		''' </summary>
		Public Sub New()
			
			' Must run before anything touches column values, because every later step works from
			' the shared table schema.
			SetSQLProps
			InitSetDefaults
			' Without this flag, Save would treat the object as an existing row and attempt an
			' update.
			MarkNew
		End Sub
        
		''' <summary>
		''' With True, column values come from the base class ForceDefaults. With False, neither
		''' ForceDefaults nor SetDefaults runs, so the columns start with no defaults at all. Either
		''' way the object is marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps
			If useDatabaseDefaults Then
				ForceDefaults
			End If
			MarkNew
		End Sub
        
		''' <summary>
		''' Thin private wrapper so the other constructors share one call site for the base class
		''' default setup.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
        
		''' <summary>
		''' Loads an existing row by primary key. Defaults are applied first and then overwritten by
		''' whatever the load returns. MarkNew is not called, so the base class load decides whether
		''' the object counts as new.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
        
		''' <summary>
		''' Loads by an arbitrary column. columnName is the database column name, as held in the
		''' Columns structure, not the property name (for example "FK_Escola", not "Fk_Escola").
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Shared entry used by every constructor and by Schema. Repeated calls cost little because
		''' GetTableSchema returns at once once the schema is initialized.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Lazily builds the schema on first access, so shared helpers such as CreateQuery and the
		''' typed column properties work even before any instance exists.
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
		''' Describes the table column by column and publishes the result as BaseSchema. The order
		''' of the Columns.Add calls fixes each column's index, and the typed column properties
		''' below depend on those indices. Adding or reordering a column here means renumbering
		''' them.
		''' </summary>
		Private Shared Sub GetTableSchema()
			' Builds only once per type. The provider name used here and in the AddSchema call
			' below must match a provider configured for the application, or schema creation
			' fails.
			If (Not IsSchemaInitialized) Then
				'Schema declaration
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("D_Configuracao", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_Configuracao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' Auto-increment primary key, so the database assigns the value on insert. This is
				' why Insert never sets it and Update needs it passed in. This column is index 0.
				colvarPk_Configuracao.ColumnName = "PK_Configuracao"
				colvarPk_Configuracao.DataType = DbType.Int32
				colvarPk_Configuracao.MaxLength = 0
				colvarPk_Configuracao.AutoIncrement = True
				colvarPk_Configuracao.IsNullable = False
				colvarPk_Configuracao.IsPrimaryKey = True
				colvarPk_Configuracao.IsForeignKey = False
				colvarPk_Configuracao.IsReadOnly = False
				schemaTable.Columns.Add(colvarPk_Configuracao)
				
				' Nullable integer that the schema does not mark as a foreign key, so SubSonic
				' handles it as a plain value column (index 1).
				Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFk_Escola.ColumnName = "FK_Escola"
				colvarFk_Escola.DataType = DbType.Int32
				colvarFk_Escola.MaxLength = 0
				colvarFk_Escola.AutoIncrement = False
				colvarFk_Escola.IsNullable = True
				colvarFk_Escola.IsPrimaryKey = False
				colvarFk_Escola.IsForeignKey = False
				colvarFk_Escola.IsReadOnly = False
				schemaTable.Columns.Add(colvarFk_Escola)
				
				' First of the nullable Boolean flags. Each one maps to a Boolean property that
				' reads NULL as False, plus a HasValue companion that can tell NULL apart from
				' False.
				Dim colvarNumeroNaPautaProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNumeroNaPautaProcesso.ColumnName = "NumeroNaPautaProcesso"
				colvarNumeroNaPautaProcesso.DataType = DbType.Boolean
				colvarNumeroNaPautaProcesso.MaxLength = 0
				colvarNumeroNaPautaProcesso.AutoIncrement = False
				colvarNumeroNaPautaProcesso.IsNullable = True
				colvarNumeroNaPautaProcesso.IsPrimaryKey = False
				colvarNumeroNaPautaProcesso.IsForeignKey = False
				colvarNumeroNaPautaProcesso.IsReadOnly = False
				schemaTable.Columns.Add(colvarNumeroNaPautaProcesso)
				
				Dim colvarTotalFaltasPorAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarTotalFaltasPorAnoLectivo.ColumnName = "TotalFaltasPorAnoLectivo"
				colvarTotalFaltasPorAnoLectivo.DataType = DbType.Boolean
				colvarTotalFaltasPorAnoLectivo.MaxLength = 0
				colvarTotalFaltasPorAnoLectivo.AutoIncrement = False
				colvarTotalFaltasPorAnoLectivo.IsNullable = True
				colvarTotalFaltasPorAnoLectivo.IsPrimaryKey = False
				colvarTotalFaltasPorAnoLectivo.IsForeignKey = False
				colvarTotalFaltasPorAnoLectivo.IsReadOnly = False
				schemaTable.Columns.Add(colvarTotalFaltasPorAnoLectivo)
				
				' The text columns are AnsiString with MaxLength 50, which bounds the values
				' SubSonic will send for SMTP, LoginSMTP, PasswSMTP, CreatedBy and ModifiedBy.
				Dim colvarSmtp As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarSmtp.ColumnName = "SMTP"
				colvarSmtp.DataType = DbType.AnsiString
				colvarSmtp.MaxLength = 50
				colvarSmtp.AutoIncrement = False
				colvarSmtp.IsNullable = True
				colvarSmtp.IsPrimaryKey = False
				colvarSmtp.IsForeignKey = False
				colvarSmtp.IsReadOnly = False
				schemaTable.Columns.Add(colvarSmtp)
				
				Dim colvarLoginSMTP As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarLoginSMTP.ColumnName = "LoginSMTP"
				colvarLoginSMTP.DataType = DbType.AnsiString
				colvarLoginSMTP.MaxLength = 50
				colvarLoginSMTP.AutoIncrement = False
				colvarLoginSMTP.IsNullable = True
				colvarLoginSMTP.IsPrimaryKey = False
				colvarLoginSMTP.IsForeignKey = False
				colvarLoginSMTP.IsReadOnly = False
				schemaTable.Columns.Add(colvarLoginSMTP)
				
				Dim colvarPasswSMTP As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPasswSMTP.ColumnName = "PasswSMTP"
				colvarPasswSMTP.DataType = DbType.AnsiString
				colvarPasswSMTP.MaxLength = 50
				colvarPasswSMTP.AutoIncrement = False
				colvarPasswSMTP.IsNullable = True
				colvarPasswSMTP.IsPrimaryKey = False
				colvarPasswSMTP.IsForeignKey = False
				colvarPasswSMTP.IsReadOnly = False
				schemaTable.Columns.Add(colvarPasswSMTP)
				
				Dim colvarUsaProgramaWinga As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarUsaProgramaWinga.ColumnName = "UsaProgramaWinga"
				colvarUsaProgramaWinga.DataType = DbType.Boolean
				colvarUsaProgramaWinga.MaxLength = 0
				colvarUsaProgramaWinga.AutoIncrement = False
				colvarUsaProgramaWinga.IsNullable = True
				colvarUsaProgramaWinga.IsPrimaryKey = False
				colvarUsaProgramaWinga.IsForeignKey = False
				colvarUsaProgramaWinga.IsReadOnly = False
				schemaTable.Columns.Add(colvarUsaProgramaWinga)
				
				Dim colvarUsaProgramaGestRec As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarUsaProgramaGestRec.ColumnName = "UsaProgramaGestRec"
				colvarUsaProgramaGestRec.DataType = DbType.Boolean
				colvarUsaProgramaGestRec.MaxLength = 0
				colvarUsaProgramaGestRec.AutoIncrement = False
				colvarUsaProgramaGestRec.IsNullable = True
				colvarUsaProgramaGestRec.IsPrimaryKey = False
				colvarUsaProgramaGestRec.IsForeignKey = False
				colvarUsaProgramaGestRec.IsReadOnly = False
				schemaTable.Columns.Add(colvarUsaProgramaGestRec)
				
				Dim colvarUsaProgramaGestRecP As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarUsaProgramaGestRecP.ColumnName = "UsaProgramaGestRecP"
				colvarUsaProgramaGestRecP.DataType = DbType.Boolean
				colvarUsaProgramaGestRecP.MaxLength = 0
				colvarUsaProgramaGestRecP.AutoIncrement = False
				colvarUsaProgramaGestRecP.IsNullable = True
				colvarUsaProgramaGestRecP.IsPrimaryKey = False
				colvarUsaProgramaGestRecP.IsForeignKey = False
				colvarUsaProgramaGestRecP.IsReadOnly = False
				schemaTable.Columns.Add(colvarUsaProgramaGestRecP)
				
				Dim colvarMarcacaoSumariosDiaria As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarMarcacaoSumariosDiaria.ColumnName = "MarcacaoSumariosDiaria"
				colvarMarcacaoSumariosDiaria.DataType = DbType.Boolean
				colvarMarcacaoSumariosDiaria.MaxLength = 0
				colvarMarcacaoSumariosDiaria.AutoIncrement = False
				colvarMarcacaoSumariosDiaria.IsNullable = True
				colvarMarcacaoSumariosDiaria.IsPrimaryKey = False
				colvarMarcacaoSumariosDiaria.IsForeignKey = False
				colvarMarcacaoSumariosDiaria.IsReadOnly = False
				schemaTable.Columns.Add(colvarMarcacaoSumariosDiaria)
				
				Dim colvarSumariosObrigatoriosFaltas As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarSumariosObrigatoriosFaltas.ColumnName = "SumariosObrigatoriosFaltas"
				colvarSumariosObrigatoriosFaltas.DataType = DbType.Boolean
				colvarSumariosObrigatoriosFaltas.MaxLength = 0
				colvarSumariosObrigatoriosFaltas.AutoIncrement = False
				colvarSumariosObrigatoriosFaltas.IsNullable = True
				colvarSumariosObrigatoriosFaltas.IsPrimaryKey = False
				colvarSumariosObrigatoriosFaltas.IsForeignKey = False
				colvarSumariosObrigatoriosFaltas.IsReadOnly = False
				schemaTable.Columns.Add(colvarSumariosObrigatoriosFaltas)
				
				Dim colvarDTPodeApagarFaltasDiscMaterial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDTPodeApagarFaltasDiscMaterial.ColumnName = "DTPodeApagarFaltasDiscMaterial"
				colvarDTPodeApagarFaltasDiscMaterial.DataType = DbType.Boolean
				colvarDTPodeApagarFaltasDiscMaterial.MaxLength = 0
				colvarDTPodeApagarFaltasDiscMaterial.AutoIncrement = False
				colvarDTPodeApagarFaltasDiscMaterial.IsNullable = True
				colvarDTPodeApagarFaltasDiscMaterial.IsPrimaryKey = False
				colvarDTPodeApagarFaltasDiscMaterial.IsForeignKey = False
				colvarDTPodeApagarFaltasDiscMaterial.IsReadOnly = False
				schemaTable.Columns.Add(colvarDTPodeApagarFaltasDiscMaterial)
				
				Dim colvarTotalAulasFaltasPorPeriodo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarTotalAulasFaltasPorPeriodo.ColumnName = "TotalAulasFaltasPorPeriodo"
				colvarTotalAulasFaltasPorPeriodo.DataType = DbType.Boolean
				colvarTotalAulasFaltasPorPeriodo.MaxLength = 0
				colvarTotalAulasFaltasPorPeriodo.AutoIncrement = False
				colvarTotalAulasFaltasPorPeriodo.IsNullable = True
				colvarTotalAulasFaltasPorPeriodo.IsPrimaryKey = False
				colvarTotalAulasFaltasPorPeriodo.IsForeignKey = False
				colvarTotalAulasFaltasPorPeriodo.IsReadOnly = False
				schemaTable.Columns.Add(colvarTotalAulasFaltasPorPeriodo)
				
				Dim colvarUsaSige2 As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarUsaSige2.ColumnName = "UsaSige2"
				colvarUsaSige2.DataType = DbType.Boolean
				colvarUsaSige2.MaxLength = 0
				colvarUsaSige2.AutoIncrement = False
				colvarUsaSige2.IsNullable = True
				colvarUsaSige2.IsPrimaryKey = False
				colvarUsaSige2.IsForeignKey = False
				colvarUsaSige2.IsReadOnly = False
				schemaTable.Columns.Add(colvarUsaSige2)
				
				Dim colvarUsaSige3 As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarUsaSige3.ColumnName = "UsaSige3"
				colvarUsaSige3.DataType = DbType.Boolean
				colvarUsaSige3.MaxLength = 0
				colvarUsaSige3.AutoIncrement = False
				colvarUsaSige3.IsNullable = True
				colvarUsaSige3.IsPrimaryKey = False
				colvarUsaSige3.IsForeignKey = False
				colvarUsaSige3.IsReadOnly = False
				schemaTable.Columns.Add(colvarUsaSige3)
				
				' Audit-style columns. They are ordinary nullable columns in this schema and are
				' filled from whatever the caller or the base class Save puts into them.
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedBy)
				
				' Added last, so it sits at index 20 (the 21st Add), matching
				' ImpPautaAvaliacaoPorPeriodoColumn below.
				Dim colvarImpPautaAvaliacaoPorPeriodo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarImpPautaAvaliacaoPorPeriodo.ColumnName = "ImpPautaAvaliacaoPorPeriodo"
				colvarImpPautaAvaliacaoPorPeriodo.DataType = DbType.Boolean
				colvarImpPautaAvaliacaoPorPeriodo.MaxLength = 0
				colvarImpPautaAvaliacaoPorPeriodo.AutoIncrement = False
				colvarImpPautaAvaliacaoPorPeriodo.IsNullable = True
				colvarImpPautaAvaliacaoPorPeriodo.IsPrimaryKey = False
				colvarImpPautaAvaliacaoPorPeriodo.IsForeignKey = False
				colvarImpPautaAvaliacaoPorPeriodo.IsReadOnly = False
				schemaTable.Columns.Add(colvarImpPautaAvaliacaoPorPeriodo)
				
				' Once BaseSchema is set, the schema counts as initialized and the guard above
				' skips the rebuild. Registering with the provider lets SubSonic queries resolve
				' "D_Configuracao" by name.
				BaseSchema = schemaTable
				'add this schema to the provider's collection
				DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_Configuracao",schemaTable)
			End If
		End Sub
		
		#End Region
		
		#Region "Query Accessor"
		''' <summary>
		''' Goes through Schema rather than BaseSchema, so a query can be created safely before any
		''' instance has been constructed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' Read as a plain Integer, with no NULL handling, because the column is a non-nullable
		''' primary key.
		''' </summary>
		<XmlAttribute("Pk_Configuracao")> _
		Public Property Pk_Configuracao() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_Configuracao)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_Configuracao, value)
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0, so a row with no FK_Escola is indistinguishable from one storing 0
		''' here. Use Fk_EscolaHasValue to tell them apart. The setter always writes a concrete
		''' integer and can never store NULL.
		''' </summary>
		<XmlAttribute("Fk_Escola")> _
		Public Property Fk_Escola() As Integer
			Get
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Escola, value)
			End Set
		End Property
		
		''' <summary>
		''' The getter reports whether FK_Escola is non-NULL. Setting False writes NULL. Setting
		''' True writes 0 only when the column is currently NULL, so an existing value such as 7 is
		''' left as 7.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_EscolaHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
				' Both sides of And are evaluated, which is harmless here because current is a
				' Nullable and HasValue never fails.
				If Not value Then
					SetColumnValue(Columns.Fk_Escola, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Fk_Escola, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL and stored False both read as False. Writing through this setter always stores a
		''' non-NULL value.
		''' </summary>
		<XmlAttribute("NumeroNaPautaProcesso")> _
		Public Property NumeroNaPautaProcesso() As Boolean
			Get
				Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.NumeroNaPautaProcesso)
				If Not result.HasValue Then
					Return False
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.NumeroNaPautaProcesso, value)
			End Set
		End Property
		
		''' <summary>
		''' Example: with the column NULL, setting this to True stores False, so the getter then
		''' returns True while NumeroNaPautaProcesso still reads False.
		''' </summary>
		<XmlIgnore()> _
		Public Property NumeroNaPautaProcessoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.NumeroNaPautaProcesso).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.NumeroNaPautaProcesso)
				If Not value Then
					SetColumnValue(Columns.NumeroNaPautaProcesso, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.NumeroNaPautaProcesso, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Same NULL-to-False reading as the other flag properties. Check
		''' TotalFaltasPorAnoLectivoHasValue when NULL must be told apart from False.
		''' </summary>
		<XmlAttribute("TotalFaltasPorAnoLectivo")> _
		Public Property TotalFaltasPorAnoLectivo() As Boolean
			Get
				Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.TotalFaltasPorAnoLectivo)
				If Not result.HasValue Then
					Return False
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.TotalFaltasPorAnoLectivo, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting False clears the column to NULL. Setting True keeps a stored True or False and
		''' only fills NULL with False.
		''' </summary>
		<XmlIgnore()> _
		Public Property TotalFaltasPorAnoLectivoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.TotalFaltasPorAnoLectivo).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.TotalFaltasPorAnoLectivo)
				If Not value Then
					SetColumnValue(Columns.TotalFaltasPorAnoLectivo, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.TotalFaltasPorAnoLectivo, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' String columns get no substitute for NULL, unlike the Boolean, Integer and DateTime
		''' properties. Callers should be ready for whatever the base class returns for a NULL
		''' column.
		''' </summary>
		<XmlAttribute("Smtp")> _
		Public Property Smtp() As String
			Get
				Return GetColumnValue(Of String)(Columns.Smtp)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Smtp, value)
			End Set
		End Property
		
		''' <summary>
		''' Values longer than the 50 characters declared in the schema exceed the column
		''' definition.
		''' </summary>
		<XmlAttribute("LoginSMTP")> _
		Public Property LoginSMTP() As String
			Get
				Return GetColumnValue(Of String)(Columns.LoginSMTP)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.LoginSMTP, value)
			End Set
		End Property
		
		''' <summary>
		''' Stored and returned as is, through the same column access as the other text columns.
		''' </summary>
		<XmlAttribute("PasswSMTP")> _
		Public Property PasswSMTP() As String
			Get
				Return GetColumnValue(Of String)(Columns.PasswSMTP)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.PasswSMTP, value)
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as False. The companion UsaProgramaWingaHasValue is the only way to see the
		''' NULL.
		''' </summary>
		<XmlAttribute("UsaProgramaWinga")> _
		Public Property UsaProgramaWinga() As Boolean
			Get
				Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.UsaProgramaWinga)
				If Not result.HasValue Then
					Return False
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.UsaProgramaWinga, value)
			End Set
		End Property
		
		''' <summary>
		''' Clearing (False) always writes NULL. Enabling (True) writes False only if the column was
		''' NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property UsaProgramaWingaHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.UsaProgramaWinga).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.UsaProgramaWinga)
				If Not value Then
					SetColumnValue(Columns.UsaProgramaWinga, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.UsaProgramaWinga, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Same NULL-as-False read and non-NULL write as the other flags.
		''' </summary>
		<XmlAttribute("UsaProgramaGestRec")> _
		Public Property UsaProgramaGestRec() As Boolean
			Get
				Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.UsaProgramaGestRec)
				If Not result.HasValue Then
					Return False
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.UsaProgramaGestRec, value)
			End Set
		End Property
		
		''' <summary>
		''' Enabling never changes an existing stored flag. It only replaces NULL with False.
		''' </summary>
		<XmlIgnore()> _
		Public Property UsaProgramaGestRecHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.UsaProgramaGestRec).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.UsaProgramaGestRec)
				If Not value Then
					SetColumnValue(Columns.UsaProgramaGestRec, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.UsaProgramaGestRec, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Separate column from UsaProgramaGestRec. The two are read and written independently.
		''' </summary>
		<XmlAttribute("UsaProgramaGestRecP")> _
		Public Property UsaProgramaGestRecP() As Boolean
			Get
				Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.UsaProgramaGestRecP)
				If Not result.HasValue Then
					Return False
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.UsaProgramaGestRecP, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting False stores NULL, not False. Use the main property to store an explicit False.
		''' </summary>
		<XmlIgnore()> _
		Public Property UsaProgramaGestRecPHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.UsaProgramaGestRecP).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.UsaProgramaGestRecP)
				If Not value Then
					SetColumnValue(Columns.UsaProgramaGestRecP, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.UsaProgramaGestRecP, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Reading gives False both for NULL and for a stored False.
		''' </summary>
		<XmlAttribute("MarcacaoSumariosDiaria")> _
		Public Property MarcacaoSumariosDiaria() As Boolean
			Get
				Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MarcacaoSumariosDiaria)
				If Not result.HasValue Then
					Return False
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.MarcacaoSumariosDiaria, value)
			End Set
		End Property
		
		''' <summary>
		''' Example: stored True, set this to True, and nothing changes. Set it to False and the
		''' column becomes NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property MarcacaoSumariosDiariaHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.MarcacaoSumariosDiaria).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.MarcacaoSumariosDiaria)
				If Not value Then
					SetColumnValue(Columns.MarcacaoSumariosDiaria, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.MarcacaoSumariosDiaria, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Any value written here is non-NULL, so a row saved through this property loses a NULL
		''' state.
		''' </summary>
		<XmlAttribute("SumariosObrigatoriosFaltas")> _
		Public Property SumariosObrigatoriosFaltas() As Boolean
			Get
				Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.SumariosObrigatoriosFaltas)
				If Not result.HasValue Then
					Return False
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.SumariosObrigatoriosFaltas, value)
			End Set
		End Property
		
		''' <summary>
		''' Reports and controls NULL for SumariosObrigatoriosFaltas in the same way as the other
		''' HasValue companions.
		''' </summary>
		<XmlIgnore()> _
		Public Property SumariosObrigatoriosFaltasHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.SumariosObrigatoriosFaltas).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.SumariosObrigatoriosFaltas)
				If Not value Then
					SetColumnValue(Columns.SumariosObrigatoriosFaltas, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.SumariosObrigatoriosFaltas, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL collapses to False on read, like every other Boolean property in this class.
		''' </summary>
		<XmlAttribute("DTPodeApagarFaltasDiscMaterial")> _
		Public Property DTPodeApagarFaltasDiscMaterial() As Boolean
			Get
				Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.DTPodeApagarFaltasDiscMaterial)
				If Not result.HasValue Then
					Return False
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.DTPodeApagarFaltasDiscMaterial, value)
			End Set
		End Property
		
		''' <summary>
		''' Only a NULL column is filled with False when this is set to True.
		''' </summary>
		<XmlIgnore()> _
		Public Property DTPodeApagarFaltasDiscMaterialHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.DTPodeApagarFaltasDiscMaterial).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.DTPodeApagarFaltasDiscMaterial)
				If Not value Then
					SetColumnValue(Columns.DTPodeApagarFaltasDiscMaterial, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.DTPodeApagarFaltasDiscMaterial, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as False. The setter stores the given value directly.
		''' </summary>
		<XmlAttribute("TotalAulasFaltasPorPeriodo")> _
		Public Property TotalAulasFaltasPorPeriodo() As Boolean
			Get
				Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.TotalAulasFaltasPorPeriodo)
				If Not result.HasValue Then
					Return False
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.TotalAulasFaltasPorPeriodo, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting False makes TotalAulasFaltasPorPeriodo NULL again.
		''' </summary>
		<XmlIgnore()> _
		Public Property TotalAulasFaltasPorPeriodoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.TotalAulasFaltasPorPeriodo).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.TotalAulasFaltasPorPeriodo)
				If Not value Then
					SetColumnValue(Columns.TotalAulasFaltasPorPeriodo, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.TotalAulasFaltasPorPeriodo, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' UsaSige2 and UsaSige3 are independent columns. Nothing here keeps them consistent with
		''' each other.
		''' </summary>
		<XmlAttribute("UsaSige2")> _
		Public Property UsaSige2() As Boolean
			Get
				Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.UsaSige2)
				If Not result.HasValue Then
					Return False
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.UsaSige2, value)
			End Set
		End Property
		
		''' <summary>
		''' Same NULL handling as the other flag companions.
		''' </summary>
		<XmlIgnore()> _
		Public Property UsaSige2HasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.UsaSige2).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.UsaSige2)
				If Not value Then
					SetColumnValue(Columns.UsaSige2, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.UsaSige2, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Reads False when NULL, the same as a stored False.
		''' </summary>
		<XmlAttribute("UsaSige3")> _
		Public Property UsaSige3() As Boolean
			Get
				Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.UsaSige3)
				If Not result.HasValue Then
					Return False
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.UsaSige3, value)
			End Set
		End Property
		
		''' <summary>
		''' Enabling fills NULL with False and leaves an existing value untouched.
		''' </summary>
		<XmlIgnore()> _
		Public Property UsaSige3HasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.UsaSige3).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.UsaSige3)
				If Not value Then
					SetColumnValue(Columns.UsaSige3, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.UsaSige3, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 1 January 1900 instead of raising an error, so code comparing dates must
		''' treat that value as "no date". The setter always writes a real date.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim result As DateTime
				Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not stored.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = stored.Value
				End If
				Return result
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting True on a NULL column stores 1900-01-01, the same value the getter substitutes.
		''' Round-tripping through CreatedOn therefore turns NULL into that literal date.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' Plain text passthrough, with no substitute applied for NULL.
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
		''' Same 1900-01-01 substitute for NULL as CreatedOn. Use ModifiedOnHasValue to detect a
		''' NULL column.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim result As DateTime
				Dim stored As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not stored.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = stored.Value
				End If
				Return result
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' Example: ModifiedOn is NULL, setting this to True writes 1900-01-01, and the getter then
		''' returns True.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' Passthrough for the ModifiedBy text column.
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
		''' Last flag column (index 20). Same NULL-to-False read as the others.
		''' </summary>
		<XmlAttribute("ImpPautaAvaliacaoPorPeriodo")> _
		Public Property ImpPautaAvaliacaoPorPeriodo() As Boolean
			Get
				Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ImpPautaAvaliacaoPorPeriodo)
				If Not result.HasValue Then
					Return False
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.ImpPautaAvaliacaoPorPeriodo, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting False writes NULL, and setting True fills NULL with False.
		''' </summary>
		<XmlIgnore()> _
		Public Property ImpPautaAvaliacaoPorPeriodoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.ImpPautaAvaliacaoPorPeriodo).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.ImpPautaAvaliacaoPorPeriodo)
				If Not value Then
					SetColumnValue(Columns.ImpPautaAvaliacaoPorPeriodo, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.ImpPautaAvaliacaoPorPeriodo, False)
				End If
			End Set
		End Property
		
		#End Region
		
		#Region "ObjectDataSource support"
		
		''' <summary>
		''' Entry point taking one argument per non-key column. The default constructor marks the
		''' item new, so Save inserts and the database assigns PK_Configuracao. Every column is
		''' written with a concrete value, so none of the nullable columns can be inserted as NULL
		''' this way.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varNumeroNaPautaProcesso As Boolean, ByVal varTotalFaltasPorAnoLectivo As Boolean, ByVal varSmtp As String, ByVal varLoginSMTP As String, ByVal varPasswSMTP As String, ByVal varUsaProgramaWinga As Boolean, ByVal varUsaProgramaGestRec As Boolean, ByVal varUsaProgramaGestRecP As Boolean, ByVal varMarcacaoSumariosDiaria As Boolean, ByVal varSumariosObrigatoriosFaltas As Boolean, ByVal varDTPodeApagarFaltasDiscMaterial As Boolean, ByVal varTotalAulasFaltasPorPeriodo As Boolean, ByVal varUsaSige2 As Boolean, ByVal varUsaSige3 As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varImpPautaAvaliacaoPorPeriodo As Boolean)
			Dim item As Configuracao = New Configuracao()
			item.Fk_Escola = varFk_Escola
			item.NumeroNaPautaProcesso = varNumeroNaPautaProcesso
			item.TotalFaltasPorAnoLectivo = varTotalFaltasPorAnoLectivo
			item.Smtp = varSmtp
			item.LoginSMTP = varLoginSMTP
			item.PasswSMTP = varPasswSMTP
			item.UsaProgramaWinga = varUsaProgramaWinga
			item.UsaProgramaGestRec = varUsaProgramaGestRec
			item.UsaProgramaGestRecP = varUsaProgramaGestRecP
			item.MarcacaoSumariosDiaria = varMarcacaoSumariosDiaria
			item.SumariosObrigatoriosFaltas = varSumariosObrigatoriosFaltas
			item.DTPodeApagarFaltasDiscMaterial = varDTPodeApagarFaltasDiscMaterial
			item.TotalAulasFaltasPorPeriodo = varTotalAulasFaltasPorPeriodo
			item.UsaSige2 = varUsaSige2
			item.UsaSige3 = varUsaSige3
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.ImpPautaAvaliacaoPorPeriodo = varImpPautaAvaliacaoPorPeriodo
			' Outside a web request HttpContext.Current is Nothing, so the user name falls back to
			' the thread's principal. Both paths pass only a name string to Save.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Builds an object from the arguments alone, without reading the row first, so the values
		''' passed are exactly the values saved. varPk_Configuracao selects which row is updated.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_Configuracao As Integer, ByVal varFk_Escola As Integer, ByVal varNumeroNaPautaProcesso As Boolean, ByVal varTotalFaltasPorAnoLectivo As Boolean, ByVal varSmtp As String, ByVal varLoginSMTP As String, ByVal varPasswSMTP As String, ByVal varUsaProgramaWinga As Boolean, ByVal varUsaProgramaGestRec As Boolean, ByVal varUsaProgramaGestRecP As Boolean, ByVal varMarcacaoSumariosDiaria As Boolean, ByVal varSumariosObrigatoriosFaltas As Boolean, ByVal varDTPodeApagarFaltasDiscMaterial As Boolean, ByVal varTotalAulasFaltasPorPeriodo As Boolean, ByVal varUsaSige2 As Boolean, ByVal varUsaSige3 As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varImpPautaAvaliacaoPorPeriodo As Boolean)
			Dim item As Configuracao = New Configuracao()
			item.Pk_Configuracao = varPk_Configuracao
			item.Fk_Escola = varFk_Escola
			item.NumeroNaPautaProcesso = varNumeroNaPautaProcesso
			item.TotalFaltasPorAnoLectivo = varTotalFaltasPorAnoLectivo
			item.Smtp = varSmtp
			item.LoginSMTP = varLoginSMTP
			item.PasswSMTP = varPasswSMTP
			item.UsaProgramaWinga = varUsaProgramaWinga
			item.UsaProgramaGestRec = varUsaProgramaGestRec
			item.UsaProgramaGestRecP = varUsaProgramaGestRecP
			item.MarcacaoSumariosDiaria = varMarcacaoSumariosDiaria
			item.SumariosObrigatoriosFaltas = varSumariosObrigatoriosFaltas
			item.DTPodeApagarFaltasDiscMaterial = varDTPodeApagarFaltasDiscMaterial
			item.TotalAulasFaltasPorPeriodo = varTotalAulasFaltasPorPeriodo
			item.UsaSige2 = varUsaSige2
			item.UsaSige3 = varUsaSige3
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.ImpPautaAvaliacaoPorPeriodo = varImpPautaAvaliacaoPorPeriodo
			' Overrides the MarkNew from the default constructor so Save issues an update against
			' the given key instead of an insert.
			item.IsNew = False
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Typed Columns"
		
		''' <summary>
		''' Each typed column accessor reads the schema by position. Index 0 is the first column
		''' added in GetTableSchema, so these indices must follow that Add order.
		''' </summary>
		Public Shared ReadOnly Property Pk_ConfiguracaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property NumeroNaPautaProcessoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property TotalFaltasPorAnoLectivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property SmtpColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property LoginSMTPColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property PasswSMTPColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		''' <summary>
		''' Index 7 is UsaProgramaWinga, the eighth column added.
		''' </summary>
		Public Shared ReadOnly Property UsaProgramaWingaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property UsaProgramaGestRecColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property UsaProgramaGestRecPColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property MarcacaoSumariosDiariaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property SumariosObrigatoriosFaltasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property DTPodeApagarFaltasDiscMaterialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property TotalAulasFaltasPorPeriodoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property UsaSige2Column() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property UsaSige3Column() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		''' <summary>
		''' CreatedOn is the 17th column added, so it sits at index 16.
		''' </summary>
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property
		
		''' <summary>
		''' Highest index, 20, which fits the 21 columns GetTableSchema adds.
		''' </summary>
		Public Shared ReadOnly Property ImpPautaAvaliacaoPorPeriodoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names used by GetColumnValue, SetColumnValue and LoadByParam.
		''' Its casing follows the table (for example "PK_Configuracao", "SMTP") and not the
		''' property names.
		''' </summary>
		Public Structure Columns
			
			''' <summary>
			''' A Visual Basic structure must declare at least one instance member, and all the real
			''' members here are Shared, so this field satisfies that rule.
			''' </summary>
			Dim x As Integer
			''' <summary>
			''' Differs in case from the Pk_Configuracao property name. The string must match the
			''' ColumnName given in GetTableSchema.
			''' </summary>
			Public Shared Pk_Configuracao As String = "PK_Configuracao"
			Public Shared Fk_Escola As String = "FK_Escola"
			Public Shared NumeroNaPautaProcesso As String = "NumeroNaPautaProcesso"
			Public Shared TotalFaltasPorAnoLectivo As String = "TotalFaltasPorAnoLectivo"
			''' <summary>
			''' Upper case to match the ColumnName set in GetTableSchema, while the property is
			''' named Smtp.
			''' </summary>
			Public Shared Smtp As String = "SMTP"
			Public Shared LoginSMTP As String = "LoginSMTP"
			Public Shared PasswSMTP As String = "PasswSMTP"
			Public Shared UsaProgramaWinga As String = "UsaProgramaWinga"
			Public Shared UsaProgramaGestRec As String = "UsaProgramaGestRec"
			Public Shared UsaProgramaGestRecP As String = "UsaProgramaGestRecP"
			Public Shared MarcacaoSumariosDiaria As String = "MarcacaoSumariosDiaria"
			Public Shared SumariosObrigatoriosFaltas As String = "SumariosObrigatoriosFaltas"
			Public Shared DTPodeApagarFaltasDiscMaterial As String = "DTPodeApagarFaltasDiscMaterial"
			Public Shared TotalAulasFaltasPorPeriodo As String = "TotalAulasFaltasPorPeriodo"
			Public Shared UsaSige2 As String = "UsaSige2"
			Public Shared UsaSige3 As String = "UsaSige3"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			''' <summary>
			''' Every name here must stay identical to a ColumnName in GetTableSchema, or the
			''' property using it will not find its column.
			''' </summary>
			Public Shared ImpPautaAvaliacaoPorPeriodo As String = "ImpPautaAvaliacaoPorPeriodo"
		End Structure
		#End Region
		
		
	End Class
	
End Namespace
