' Maps rows of one database table to objects through SubSonic's ActiveRecord base, with typed
' properties that read and write column values by column name. The table description is built once
' on first use, stored as the shared base schema and registered with a named data provider.
' Constructors, the Schema property, CreateQuery and the positional column accessors all go
' through that setup before touching columns. Getters replace database nulls with fixed fallback
' values, and paired HasValue properties report and control the null state. Shared Insert and
' Update helpers fill a record from a full argument list and save it under the current user's
' name.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports LorroTix.DALCOMUM.CORE_BD
Imports System.Xml.Serialization
Imports System.Web
Imports System.Threading
Namespace LorroTix.DALPESSOAL
''' <summary>
''' ActiveRecord class which wraps the VencimentosDescontosCGA table.
''' </summary>
<Serializable()> _
Public Class VencimentosDescontosCGA
	Inherits ActiveRecord(Of VencimentosDescontosCGA)
	#Region " .ctors and Default Settings "
	
	''' <summary>
	''' Registers the schema first so column lookups work, then applies the class defaults, then
	''' marks the instance new so a later Save inserts rather than updates.
	''' </summary>
	Public Sub New()
	  SetSQLProps()
	  InitSetDefaults()
	  MarkNew
	End Sub
	
	''' <summary>
	''' When useDatabaseDefaults is False this path applies no defaults at all, unlike the
	''' parameterless constructor; when True, ForceDefaults applies them. Either way the record ends
	''' up marked new.
	''' </summary>
	Public Sub New(ByVal useDatabaseDefaults As Boolean)
	   SetSQLProps()
	   If useDatabaseDefaults = True Then  
	      ForceDefaults
	  End If 
	  MarkNew
	End Sub

	''' <summary>
	''' Lets the constructors share one call to the base class default-setting routine.
	''' </summary>
	Private Sub InitSetDefaults()
		SetDefaults
	End Sub
	
	''' <summary>
	''' Loads an existing row by its primary key value; the schema must be set up before LoadByKey
	''' can build its query, which is why SetSQLProps runs first.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
	   SetSQLProps()
	   InitSetDefaults
	   LoadByKey(keyID)
	End Sub
	 
	''' <summary>
	''' Loads by matching one named column to a value; columnName should be one of the strings in
	''' the Columns structure, which match the schema's column names exactly.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		SetSQLProps()
		InitSetDefaults
		LoadByParam(columnName,columnValue)
	End Sub
	
	''' <summary>
	''' Every constructor calls this first. It delegates to GetTableSchema, which returns at once
	''' after the first build.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema
	End Sub
	
	#End Region
	
	#Region " Schema and Query Accessors	"
	''' <summary>
	''' Builds the schema lazily on first access, so shared members such as the column accessors and
	''' CreateQuery work before any instance has been created.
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
		''' Builds the table description column by column, guarded so the work happens only while
		''' the schema is not yet initialized. The order in which columns are added carries meaning:
		''' the column accessor properties further down fetch columns by position, 0 for the key
		''' through 20 for ModifiedBy. Inserting, removing or reordering a column here shifts every
		''' later index.
		''' </summary>
		Private Shared Sub GetTableSchema()
		If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosDescontosCGA", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
			schema.Columns = New TableSchema.TableColumnCollection()
			schema.SchemaName = "dbo"
			'columns
			
			Dim colvarPk_VencimentoDescontoCGA As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' The key is an auto-incremented, non-nullable Int32. Insert therefore never sets it
			' and leaves the value to the database, while Update uses it to pick the row.
			colvarPk_VencimentoDescontoCGA.ColumnName = "PK_VencimentoDescontoCGA"
			colvarPk_VencimentoDescontoCGA.DataType = DbType.Int32
			colvarPk_VencimentoDescontoCGA.MaxLength = 0
			colvarPk_VencimentoDescontoCGA.AutoIncrement = true
			colvarPk_VencimentoDescontoCGA.IsNullable = false
			colvarPk_VencimentoDescontoCGA.IsPrimaryKey = true
			colvarPk_VencimentoDescontoCGA.IsForeignKey = false
			colvarPk_VencimentoDescontoCGA.IsReadOnly = false
			' Appending here makes this column index 0, which Pk_VencimentoDescontoCGAColumn
			' relies on.
			schema.Columns.Add(colvarPk_VencimentoDescontoCGA)
				
			Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' This column and the next are declared with IsForeignKey false and as nullable, so no
			' related-record navigation is generated from them.
			colvarFk_Vencimento.ColumnName = "FK_Vencimento"
			colvarFk_Vencimento.DataType = DbType.Int32
			colvarFk_Vencimento.MaxLength = 0
			colvarFk_Vencimento.AutoIncrement = false
			colvarFk_Vencimento.IsNullable = true
			colvarFk_Vencimento.IsPrimaryKey = false
			colvarFk_Vencimento.IsForeignKey = false
			colvarFk_Vencimento.IsReadOnly = false
			schema.Columns.Add(colvarFk_Vencimento)
				
			Dim colvarFk_CodigoSituacaoCGA As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFk_CodigoSituacaoCGA.ColumnName = "FK_CodigoSituacaoCGA"
			colvarFk_CodigoSituacaoCGA.DataType = DbType.Int32
			colvarFk_CodigoSituacaoCGA.MaxLength = 0
			colvarFk_CodigoSituacaoCGA.AutoIncrement = false
			colvarFk_CodigoSituacaoCGA.IsNullable = true
			colvarFk_CodigoSituacaoCGA.IsPrimaryKey = false
			colvarFk_CodigoSituacaoCGA.IsForeignKey = false
			colvarFk_CodigoSituacaoCGA.IsReadOnly = false
			schema.Columns.Add(colvarFk_CodigoSituacaoCGA)
				
			Dim colvarCodigoMovimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Nullable Int32. The property getter turns a database null here into 0.
			colvarCodigoMovimento.ColumnName = "CodigoMovimento"
			colvarCodigoMovimento.DataType = DbType.Int32
			colvarCodigoMovimento.MaxLength = 0
			colvarCodigoMovimento.AutoIncrement = false
			colvarCodigoMovimento.IsNullable = true
			colvarCodigoMovimento.IsPrimaryKey = false
			colvarCodigoMovimento.IsForeignKey = false
			colvarCodigoMovimento.IsReadOnly = false
			schema.Columns.Add(colvarCodigoMovimento)
				
			Dim colvarNumeroDias As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNumeroDias.ColumnName = "NumeroDias"
			' The Double columns from here on are nullable. Through the plain property a null and
			' a stored 0 read the same, so callers must check the matching HasValue property to
			' tell them apart.
			colvarNumeroDias.DataType = DbType.Double
			colvarNumeroDias.MaxLength = 0
			colvarNumeroDias.AutoIncrement = false
			colvarNumeroDias.IsNullable = true
			colvarNumeroDias.IsPrimaryKey = false
			colvarNumeroDias.IsForeignKey = false
			colvarNumeroDias.IsReadOnly = false
			schema.Columns.Add(colvarNumeroDias)
				
			Dim colvarCategoriaProfissional As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCategoriaProfissional.ColumnName = "CategoriaProfissional"
			' AnsiString with MaxLength 255, the same width as CreatedBy and ModifiedBy.
			colvarCategoriaProfissional.DataType = DbType.AnsiString
			colvarCategoriaProfissional.MaxLength = 255
			colvarCategoriaProfissional.AutoIncrement = false
			colvarCategoriaProfissional.IsNullable = true
			colvarCategoriaProfissional.IsPrimaryKey = false
			colvarCategoriaProfissional.IsForeignKey = false
			colvarCategoriaProfissional.IsReadOnly = false
			schema.Columns.Add(colvarCategoriaProfissional)
				
			Dim colvarHorarioParcial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarHorarioParcial.ColumnName = "HorarioParcial"
			colvarHorarioParcial.DataType = DbType.Double
			colvarHorarioParcial.MaxLength = 0
			colvarHorarioParcial.AutoIncrement = false
			colvarHorarioParcial.IsNullable = true
			colvarHorarioParcial.IsPrimaryKey = false
			colvarHorarioParcial.IsForeignKey = false
			colvarHorarioParcial.IsReadOnly = false
			schema.Columns.Add(colvarHorarioParcial)
				
			Dim colvarHorarioCompleto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarHorarioCompleto.ColumnName = "HorarioCompleto"
			colvarHorarioCompleto.DataType = DbType.Double
			colvarHorarioCompleto.MaxLength = 0
			colvarHorarioCompleto.AutoIncrement = false
			colvarHorarioCompleto.IsNullable = true
			colvarHorarioCompleto.IsPrimaryKey = false
			colvarHorarioCompleto.IsForeignKey = false
			colvarHorarioCompleto.IsReadOnly = false
			schema.Columns.Add(colvarHorarioCompleto)
				
			Dim colvarNivelVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNivelVencimento.ColumnName = "NivelVencimento"
			colvarNivelVencimento.DataType = DbType.Double
			colvarNivelVencimento.MaxLength = 0
			colvarNivelVencimento.AutoIncrement = false
			colvarNivelVencimento.IsNullable = true
			colvarNivelVencimento.IsPrimaryKey = false
			colvarNivelVencimento.IsForeignKey = false
			colvarNivelVencimento.IsReadOnly = false
			schema.Columns.Add(colvarNivelVencimento)
				
			Dim colvarRemuneracao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarRemuneracao.ColumnName = "Remuneracao"
			colvarRemuneracao.DataType = DbType.Double
			colvarRemuneracao.MaxLength = 0
			colvarRemuneracao.AutoIncrement = false
			colvarRemuneracao.IsNullable = true
			colvarRemuneracao.IsPrimaryKey = false
			colvarRemuneracao.IsForeignKey = false
			colvarRemuneracao.IsReadOnly = false
			schema.Columns.Add(colvarRemuneracao)
				
			Dim colvarDesconto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDesconto.ColumnName = "Desconto"
			colvarDesconto.DataType = DbType.Double
			colvarDesconto.MaxLength = 0
			colvarDesconto.AutoIncrement = false
			colvarDesconto.IsNullable = true
			colvarDesconto.IsPrimaryKey = false
			colvarDesconto.IsForeignKey = false
			colvarDesconto.IsReadOnly = false
			schema.Columns.Add(colvarDesconto)
				
			Dim colvarEntidadePatronal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarEntidadePatronal.ColumnName = "EntidadePatronal"
			colvarEntidadePatronal.DataType = DbType.Double
			colvarEntidadePatronal.MaxLength = 0
			colvarEntidadePatronal.AutoIncrement = false
			colvarEntidadePatronal.IsNullable = true
			colvarEntidadePatronal.IsPrimaryKey = false
			colvarEntidadePatronal.IsForeignKey = false
			colvarEntidadePatronal.IsReadOnly = false
			schema.Columns.Add(colvarEntidadePatronal)
				
			Dim colvarDataEfeito As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDataEfeito.ColumnName = "DataEfeito"
			' DateTime column. Because DateTime cannot be Nothing, its getter substitutes a fixed
			' fallback DateTime built in code when the column is null.
			colvarDataEfeito.DataType = DbType.DateTime
			colvarDataEfeito.MaxLength = 0
			colvarDataEfeito.AutoIncrement = false
			colvarDataEfeito.IsNullable = true
			colvarDataEfeito.IsPrimaryKey = false
			colvarDataEfeito.IsForeignKey = false
			colvarDataEfeito.IsReadOnly = false
			schema.Columns.Add(colvarDataEfeito)
				
			Dim colvarNumeroPrestacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNumeroPrestacao.ColumnName = "NumeroPrestacao"
			' NumeroPrestacao and TotalPrestacoes are independent Int32 columns. The schema sets
			' no rule linking them, and nothing in this class compares one with the other.
			colvarNumeroPrestacao.DataType = DbType.Int32
			colvarNumeroPrestacao.MaxLength = 0
			colvarNumeroPrestacao.AutoIncrement = false
			colvarNumeroPrestacao.IsNullable = true
			colvarNumeroPrestacao.IsPrimaryKey = false
			colvarNumeroPrestacao.IsForeignKey = false
			colvarNumeroPrestacao.IsReadOnly = false
			schema.Columns.Add(colvarNumeroPrestacao)
				
			Dim colvarTotalPrestacoes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarTotalPrestacoes.ColumnName = "TotalPrestacoes"
			colvarTotalPrestacoes.DataType = DbType.Int32
			colvarTotalPrestacoes.MaxLength = 0
			colvarTotalPrestacoes.AutoIncrement = false
			colvarTotalPrestacoes.IsNullable = true
			colvarTotalPrestacoes.IsPrimaryKey = false
			colvarTotalPrestacoes.IsForeignKey = false
			colvarTotalPrestacoes.IsReadOnly = false
			schema.Columns.Add(colvarTotalPrestacoes)
				
			Dim colvarInseriuRegistoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarInseriuRegistoManual.ColumnName = "InseriuRegistoManual"
			' Nullable Boolean. The plain getter returns False for null, so False and null cannot
			' be told apart without InseriuRegistoManualHasValue.
			colvarInseriuRegistoManual.DataType = DbType.[Boolean]
			colvarInseriuRegistoManual.MaxLength = 0
			colvarInseriuRegistoManual.AutoIncrement = false
			colvarInseriuRegistoManual.IsNullable = true
			colvarInseriuRegistoManual.IsPrimaryKey = false
			colvarInseriuRegistoManual.IsForeignKey = false
			colvarInseriuRegistoManual.IsReadOnly = false
			schema.Columns.Add(colvarInseriuRegistoManual)
				
			Dim colvarCodigoRegisto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCodigoRegisto.ColumnName = "CodigoRegisto"
			colvarCodigoRegisto.DataType = DbType.AnsiString
			' Limited to 50 characters in the schema, shorter than the other text columns.
			colvarCodigoRegisto.MaxLength = 50
			colvarCodigoRegisto.AutoIncrement = false
			colvarCodigoRegisto.IsNullable = true
			colvarCodigoRegisto.IsPrimaryKey = false
			colvarCodigoRegisto.IsForeignKey = false
			colvarCodigoRegisto.IsReadOnly = false
			schema.Columns.Add(colvarCodigoRegisto)
				
			Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCreatedOn.ColumnName = "CreatedOn"
			' The audit columns CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are ordinary
			' nullable columns in this schema, written from whatever the caller or Insert and
			' Update pass in.
			colvarCreatedOn.DataType = DbType.DateTime
			colvarCreatedOn.MaxLength = 0
			colvarCreatedOn.AutoIncrement = false
			colvarCreatedOn.IsNullable = true
			colvarCreatedOn.IsPrimaryKey = false
			colvarCreatedOn.IsForeignKey = false
			colvarCreatedOn.IsReadOnly = false
			schema.Columns.Add(colvarCreatedOn)
				
			Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCreatedBy.ColumnName = "CreatedBy"
			colvarCreatedBy.DataType = DbType.AnsiString
			colvarCreatedBy.MaxLength = 255
			colvarCreatedBy.AutoIncrement = false
			colvarCreatedBy.IsNullable = true
			colvarCreatedBy.IsPrimaryKey = false
			colvarCreatedBy.IsForeignKey = false
			colvarCreatedBy.IsReadOnly = false
			schema.Columns.Add(colvarCreatedBy)
				
			Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarModifiedOn.ColumnName = "ModifiedOn"
			colvarModifiedOn.DataType = DbType.DateTime
			colvarModifiedOn.MaxLength = 0
			colvarModifiedOn.AutoIncrement = false
			colvarModifiedOn.IsNullable = true
			colvarModifiedOn.IsPrimaryKey = false
			colvarModifiedOn.IsForeignKey = false
			colvarModifiedOn.IsReadOnly = false
			schema.Columns.Add(colvarModifiedOn)
				
			Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarModifiedBy.ColumnName = "ModifiedBy"
			colvarModifiedBy.DataType = DbType.AnsiString
			colvarModifiedBy.MaxLength = 255
			colvarModifiedBy.AutoIncrement = false
			colvarModifiedBy.IsNullable = true
			colvarModifiedBy.IsPrimaryKey = false
			colvarModifiedBy.IsForeignKey = false
			colvarModifiedBy.IsReadOnly = false
			schema.Columns.Add(colvarModifiedBy)
				
			' Storing the built schema in BaseSchema lets the Schema property return it without
			' rebuilding.
			BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("VencimentosDescontosCGA",schema)
		End If
	End Sub
	
	''' <summary>
	''' Returns a SubSonic Query bound to this table. Reading Schema builds it first if needed, so
	''' this works without an instance.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
	#End Region
	
	#Region " Props "
	  
	<XmlAttribute("Pk_VencimentoDescontoCGA")> 
	Public Property Pk_VencimentoDescontoCGA As Integer 
		Get 
			' Reads through the non-nullable generic because the key column is declared not
			' nullable.
			Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoDescontoCGA) 
		End Get 
		Set(ByVal value As Integer) 
			SetColumnValue(Columns.Pk_VencimentoDescontoCGA, value)
		End Set 
	End Property
		  
	<XmlAttribute("Fk_Vencimento")> 
	Public Property Fk_Vencimento As Integer 
		Get 
			' Reads as Integer? so a database null does not break the conversion. Returning
			' Nothing from an Integer property yields 0, so a null column and a stored 0 both read
			' as 0.
			Dim value? As Integer = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
			If value Is Nothing Then 
				Return Nothing
			Else
				Return value
			End If
		End Get 
		Set(ByVal value As Integer) 
			' The setter always stores a non-null value. The only way to write null to this column
			' is to set Fk_VencimentoHasValue to False.
			SetColumnValue(Columns.Fk_Vencimento, value)
		End Set 
	End Property
	
	''' <summary>
	''' Excluded from XML serialization, so serialized output carries only the value attribute. A
	''' null column is therefore written out as 0 and the null state is lost.
	''' </summary>
	<XmlIgnore()> 
	Public Property Fk_VencimentoHasValue As Boolean 
		Get 
		Dim value As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
			If value Is Nothing Then 
				Return False
			Else
				Return True
			End If
		End Get 
		Set(ByVal value As Boolean) 
			' Setting False clears the column to null. Setting True acts only when the column is
			' null, writing 0 as a placeholder; an existing value is left alone. For example, with
			' Fk_Vencimento at 7, True keeps 7; with it null, True stores 0. The getter returned 0
			' before and still returns 0 afterwards, and only HasValue changes.
			Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
			If value = False Then 
				SetColumnValue(Columns.Fk_Vencimento, Nothing)
			ElseIf value And (Not v.HasValue) Then 
				SetColumnValue(Columns.Fk_Vencimento, 0)
			End If
		End Set 
	End Property
	 
		  
	<XmlAttribute("Fk_CodigoSituacaoCGA")> 
	Public Property Fk_CodigoSituacaoCGA As Integer 
		Get 
			' Follows the same null-to-zero pattern as Fk_Vencimento. Each Integer, Double and
			' Boolean column below repeats it with its own HasValue companion.
			Dim value? As Integer = GetColumnValue(Of Integer?)(Columns.Fk_CodigoSituacaoCGA)
			If value Is Nothing Then 
				Return Nothing
			Else
				Return value
			End If
		End Get 
		Set(ByVal value As Integer) 
			SetColumnValue(Columns.Fk_CodigoSituacaoCGA, value)
		End Set 
	End Property
	
	<XmlIgnore()> 
	Public Property Fk_CodigoSituacaoCGAHasValue As Boolean 
		Get 
		Dim value As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_CodigoSituacaoCGA)
			If value Is Nothing Then 
				Return False
			Else
				Return True
			End If
		End Get 
		Set(ByVal value As Boolean) 
			Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_CodigoSituacaoCGA)
			If value = False Then 
				SetColumnValue(Columns.Fk_CodigoSituacaoCGA, Nothing)
			ElseIf value And (Not v.HasValue) Then 
				SetColumnValue(Columns.Fk_CodigoSituacaoCGA, 0)
			End If
		End Set 
	End Property
	 
		  
	<XmlAttribute("CodigoMovimento")> 
	Public Property CodigoMovimento As Integer 
		Get 
			' A null CodigoMovimento reads as 0, the same as a stored 0. Use
			' CodigoMovimentoHasValue when the difference matters.
			Dim value? As Integer = GetColumnValue(Of Integer?)(Columns.CodigoMovimento)
			If value Is Nothing Then 
				Return Nothing
			Else
				Return value
			End If
		End Get 
		Set(ByVal value As Integer) 
			SetColumnValue(Columns.CodigoMovimento, value)
		End Set 
	End Property
	
	<XmlIgnore()> 
	Public Property CodigoMovimentoHasValue As Boolean 
		Get 
		Dim value As Integer? = GetColumnValue(Of Integer?)(Columns.CodigoMovimento)
			If value Is Nothing Then 
				Return False
			Else
				Return True
			End If
		End Get 
		Set(ByVal value As Boolean) 
			Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.CodigoMovimento)
			If value = False Then 
				SetColumnValue(Columns.CodigoMovimento, Nothing)
			ElseIf value And (Not v.HasValue) Then 
				SetColumnValue(Columns.CodigoMovimento, 0)
			End If
		End Set 
	End Property
	 
		  
	<XmlAttribute("NumeroDias")> 
	Public Property NumeroDias As Double 
		Get 
			' For Double columns Return Nothing gives 0.0, so NumeroDias reads 0.0 for both null
			' and zero. Only NumeroDiasHasValue returns False for the null.
			Dim value? As Double = GetColumnValue(Of Double?)(Columns.NumeroDias)
			If value Is Nothing Then 
				Return Nothing
			Else
				Return value
			End If
		End Get 
		Set(ByVal value As Double) 
			SetColumnValue(Columns.NumeroDias, value)
		End Set 
	End Property
	
	<XmlIgnore()> 
	Public Property NumeroDiasHasValue As Boolean 
		Get 
		Dim value As Double? = GetColumnValue(Of Double?)(Columns.NumeroDias)
			If value Is Nothing Then 
				Return False
			Else
				Return True
			End If
		End Get 
		Set(ByVal value As Boolean) 
			' Turning the flag on writes 0 only when the column is currently null, so setting it
			' to True repeatedly never wipes a stored value.
			Dim v As Double? = GetColumnValue(Of Double?)(Columns.NumeroDias)
			If value = False Then 
				SetColumnValue(Columns.NumeroDias, Nothing)
			ElseIf value And (Not v.HasValue) Then 
				SetColumnValue(Columns.NumeroDias, 0)
			End If
		End Set 
	End Property
	 
		  
	<XmlAttribute("CategoriaProfissional")> 
	Public Property CategoriaProfissional As String 
		Get 
			' String columns have no HasValue companion. The value is returned as GetColumnValue
			' gives it, with no fallback substitution.
			Return GetColumnValue(Of String)(Columns.CategoriaProfissional) 
		End Get 
		Set(ByVal value As String) 
	' Stored as given. Nothing in this setter checks the 255-character MaxLength declared in the
	' schema.
	SetColumnValue(Columns.CategoriaProfissional, value)
		End Set 
	End Property
		  
	<XmlAttribute("HorarioParcial")> 
	Public Property HorarioParcial As Double 
		Get 
			' HorarioParcial and HorarioCompleto are separate nullable Doubles. Each reads 0.0
			' when null and has its own HasValue flag.
			Dim value? As Double = GetColumnValue(Of Double?)(Columns.HorarioParcial)
			If value Is Nothing Then 
				Return Nothing
			Else
				Return value
			End If
		End Get 
		Set(ByVal value As Double) 
			SetColumnValue(Columns.HorarioParcial, value)
		End Set 
	End Property
	
	<XmlIgnore()> 
	Public Property HorarioParcialHasValue As Boolean 
		Get 
		Dim value As Double? = GetColumnValue(Of Double?)(Columns.HorarioParcial)
			If value Is Nothing Then 
				Return False
			Else
				Return True
			End If
		End Get 
		Set(ByVal value As Boolean) 
			Dim v As Double? = GetColumnValue(Of Double?)(Columns.HorarioParcial)
			If value = False Then 
				SetColumnValue(Columns.HorarioParcial, Nothing)
			ElseIf value And (Not v.HasValue) Then 
				SetColumnValue(Columns.HorarioParcial, 0)
			End If
		End Set 
	End Property
	 
		  
	<XmlAttribute("HorarioCompleto")> 
	Public Property HorarioCompleto As Double 
		Get 
			Dim value? As Double = GetColumnValue(Of Double?)(Columns.HorarioCompleto)
			If value Is Nothing Then 
				Return Nothing
			Else
				Return value
			End If
		End Get 
		Set(ByVal value As Double) 
			SetColumnValue(Columns.HorarioCompleto, value)
		End Set 
	End Property
	
	<XmlIgnore()> 
	Public Property HorarioCompletoHasValue As Boolean 
		Get 
		Dim value As Double? = GetColumnValue(Of Double?)(Columns.HorarioCompleto)
			If value Is Nothing Then 
				Return False
			Else
				Return True
			End If
		End Get 
		Set(ByVal value As Boolean) 
			Dim v As Double? = GetColumnValue(Of Double?)(Columns.HorarioCompleto)
			If value = False Then 
				SetColumnValue(Columns.HorarioCompleto, Nothing)
			ElseIf value And (Not v.HasValue) Then 
				SetColumnValue(Columns.HorarioCompleto, 0)
			End If
		End Set 
	End Property
	 
		  
	<XmlAttribute("NivelVencimento")> 
	Public Property NivelVencimento As Double 
		Get 
			' NivelVencimento is a Double despite the name suggesting a level. Null reads as 0.0
			' here as well.
			Dim value? As Double = GetColumnValue(Of Double?)(Columns.NivelVencimento)
			If value Is Nothing Then 
				Return Nothing
			Else
				Return value
			End If
		End Get 
		Set(ByVal value As Double) 
			SetColumnValue(Columns.NivelVencimento, value)
		End Set 
	End Property
	
	<XmlIgnore()> 
	Public Property NivelVencimentoHasValue As Boolean 
		Get 
		Dim value As Double? = GetColumnValue(Of Double?)(Columns.NivelVencimento)
			If value Is Nothing Then 
				Return False
			Else
				Return True
			End If
		End Get 
		Set(ByVal value As Boolean) 
			Dim v As Double? = GetColumnValue(Of Double?)(Columns.NivelVencimento)
			If value = False Then 
				SetColumnValue(Columns.NivelVencimento, Nothing)
			ElseIf value And (Not v.HasValue) Then 
				SetColumnValue(Columns.NivelVencimento, 0)
			End If
		End Set 
	End Property
	 
		  
	<XmlAttribute("Remuneracao")> 
	Public Property Remuneracao As Double 
		Get 
			' A null Remuneracao reads as 0.0. Arithmetic on the plain property therefore treats
			' missing values as zero unless RemuneracaoHasValue is checked first.
			Dim value? As Double = GetColumnValue(Of Double?)(Columns.Remuneracao)
			If value Is Nothing Then 
				Return Nothing
			Else
				Return value
			End If
		End Get 
		Set(ByVal value As Double) 
			SetColumnValue(Columns.Remuneracao, value)
		End Set 
	End Property
	
	<XmlIgnore()> 
	Public Property RemuneracaoHasValue As Boolean 
		Get 
		Dim value As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao)
			If value Is Nothing Then 
				Return False
			Else
				Return True
			End If
		End Get 
		Set(ByVal value As Boolean) 
			Dim v As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao)
			If value = False Then 
				SetColumnValue(Columns.Remuneracao, Nothing)
			ElseIf value And (Not v.HasValue) Then 
				SetColumnValue(Columns.Remuneracao, 0)
			End If
		End Set 
	End Property
	 
		  
	<XmlAttribute("Desconto")> 
	Public Property Desconto As Double 
		Get 
			Dim value? As Double = GetColumnValue(Of Double?)(Columns.Desconto)
			If value Is Nothing Then 
				Return Nothing
			Else
				Return value
			End If
		End Get 
		Set(ByVal value As Double) 
			SetColumnValue(Columns.Desconto, value)
		End Set 
	End Property
	
	<XmlIgnore()> 
	Public Property DescontoHasValue As Boolean 
		Get 
		Dim value As Double? = GetColumnValue(Of Double?)(Columns.Desconto)
			If value Is Nothing Then 
				Return False
			Else
				Return True
			End If
		End Get 
		Set(ByVal value As Boolean) 
			' For example, with Desconto at 12.5, setting DescontoHasValue to True leaves 12.5.
			' Setting it to False stores null, after which Desconto reads 0.0 and DescontoHasValue
			' reads False.
			Dim v As Double? = GetColumnValue(Of Double?)(Columns.Desconto)
			If value = False Then 
				SetColumnValue(Columns.Desconto, Nothing)
			ElseIf value And (Not v.HasValue) Then 
				SetColumnValue(Columns.Desconto, 0)
			End If
		End Set 
	End Property
	 
		  
	<XmlAttribute("EntidadePatronal")> 
	Public Property EntidadePatronal As Double 
		Get 
			' EntidadePatronal follows the same Double pattern; a null reads as 0.0.
			Dim value? As Double = GetColumnValue(Of Double?)(Columns.EntidadePatronal)
			If value Is Nothing Then 
				Return Nothing
			Else
				Return value
			End If
		End Get 
		Set(ByVal value As Double) 
			SetColumnValue(Columns.EntidadePatronal, value)
		End Set 
	End Property
	
	<XmlIgnore()> 
	Public Property EntidadePatronalHasValue As Boolean 
		Get 
		Dim value As Double? = GetColumnValue(Of Double?)(Columns.EntidadePatronal)
			If value Is Nothing Then 
				Return False
			Else
				Return True
			End If
		End Get 
		Set(ByVal value As Boolean) 
			Dim v As Double? = GetColumnValue(Of Double?)(Columns.EntidadePatronal)
			If value = False Then 
				SetColumnValue(Columns.EntidadePatronal, Nothing)
			ElseIf value And (Not v.HasValue) Then 
				SetColumnValue(Columns.EntidadePatronal, 0)
			End If
		End Set 
	End Property
	 
		  
	<XmlAttribute("DataEfeito")> 
	Public Property DataEfeito As DateTime 
		Get 
			' A null DataEfeito is reported as the fallback DateTime constructed below. Compare
			' against that value, or check DataEfeitoHasValue, to detect a missing date.
			Dim value? As DateTime = GetColumnValue(Of DateTime?)(Columns.DataEfeito)
			If value Is Nothing Then 
				Return New DateTime(1900, 1, 1)
			Else
				Return value
			End If
		End Get 
		Set(ByVal value As DateTime) 
			SetColumnValue(Columns.DataEfeito, value)
		End Set 
	End Property
	
	<XmlIgnore()> 
	Public Property DataEfeitoHasValue As Boolean 
		Get 
		Dim value As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataEfeito)
			If value Is Nothing Then 
				Return False
			Else
				Return True
			End If
		End Get 
		Set(ByVal value As Boolean) 
			Dim v As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataEfeito)
			If value = False Then 
				SetColumnValue(Columns.DataEfeito, Nothing)
			ElseIf value And (Not v.HasValue) Then 
				' Turning the flag on for a null date writes the same fallback DateTime the getter
				' already reports. Reading DataEfeito gives the same value before and after; only
				' DataEfeitoHasValue changes.
				SetColumnValue(Columns.DataEfeito, New DateTime(1900, 1, 1))
			End If
		End Set 
	End Property
	 
		  
	<XmlAttribute("NumeroPrestacao")> 
	Public Property NumeroPrestacao As Integer 
		Get 
			' NumeroPrestacao reads 0 when null, so a zero here can mean either a stored zero or
			' no value.
			Dim value? As Integer = GetColumnValue(Of Integer?)(Columns.NumeroPrestacao)
			If value Is Nothing Then 
				Return Nothing
			Else
				Return value
			End If
		End Get 
		Set(ByVal value As Integer) 
			SetColumnValue(Columns.NumeroPrestacao, value)
		End Set 
	End Property
	
	<XmlIgnore()> 
	Public Property NumeroPrestacaoHasValue As Boolean 
		Get 
		Dim value As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroPrestacao)
			If value Is Nothing Then 
				Return False
			Else
				Return True
			End If
		End Get 
		Set(ByVal value As Boolean) 
			Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroPrestacao)
			If value = False Then 
				SetColumnValue(Columns.NumeroPrestacao, Nothing)
			ElseIf value And (Not v.HasValue) Then 
				SetColumnValue(Columns.NumeroPrestacao, 0)
			End If
		End Set 
	End Property
	 
		  
	<XmlAttribute("TotalPrestacoes")> 
	Public Property TotalPrestacoes As Integer 
		Get 
			' TotalPrestacoes reads 0 when null. Check TotalPrestacoesHasValue before using it as
			' a divisor or bound.
			Dim value? As Integer = GetColumnValue(Of Integer?)(Columns.TotalPrestacoes)
			If value Is Nothing Then 
				Return Nothing
			Else
				Return value
			End If
		End Get 
		Set(ByVal value As Integer) 
			SetColumnValue(Columns.TotalPrestacoes, value)
		End Set 
	End Property
	
	<XmlIgnore()> 
	Public Property TotalPrestacoesHasValue As Boolean 
		Get 
		Dim value As Integer? = GetColumnValue(Of Integer?)(Columns.TotalPrestacoes)
			If value Is Nothing Then 
				Return False
			Else
				Return True
			End If
		End Get 
		Set(ByVal value As Boolean) 
			Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.TotalPrestacoes)
			If value = False Then 
				SetColumnValue(Columns.TotalPrestacoes, Nothing)
			ElseIf value And (Not v.HasValue) Then 
				SetColumnValue(Columns.TotalPrestacoes, 0)
			End If
		End Set 
	End Property
	 
		  
	<XmlAttribute("InseriuRegistoManual")> 
	Public Property InseriuRegistoManual As Boolean 
		Get 
			' For Boolean? the Return Nothing branch yields False.
			Dim value? As Boolean = GetColumnValue(Of Boolean?)(Columns.InseriuRegistoManual)
			If value Is Nothing Then 
				Return Nothing
			Else
				Return value
			End If
		End Get 
		Set(ByVal value As Boolean) 
			SetColumnValue(Columns.InseriuRegistoManual, value)
		End Set 
	End Property
	
	<XmlIgnore()> 
	Public Property InseriuRegistoManualHasValue As Boolean 
		Get 
		Dim value As Boolean? = GetColumnValue(Of Boolean?)(Columns.InseriuRegistoManual)
			If value Is Nothing Then 
				Return False
			Else
				Return True
			End If
		End Get 
		Set(ByVal value As Boolean) 
			Dim v As Boolean? = GetColumnValue(Of Boolean?)(Columns.InseriuRegistoManual)
			If value = False Then 
				SetColumnValue(Columns.InseriuRegistoManual, Nothing)
			ElseIf value And (Not v.HasValue) Then 
				' The placeholder for Boolean is False, which matches what the getter reports for
				' null. The visible value therefore does not change when the flag is turned on.
				SetColumnValue(Columns.InseriuRegistoManual, False)
			End If
		End Set 
	End Property
	 
		  
	<XmlAttribute("CodigoRegisto")> 
	Public Property CodigoRegisto As String 
		Get 
			' Returned as read from the column, with no fallback; unlike the numeric columns, a
			' missing value is not replaced.
			Return GetColumnValue(Of String)(Columns.CodigoRegisto) 
		End Get 
		Set(ByVal value As String) 
	SetColumnValue(Columns.CodigoRegisto, value)
		End Set 
	End Property
		  
	<XmlAttribute("CreatedOn")> 
	Public Property CreatedOn As DateTime 
		Get 
			' Uses the same fallback DateTime as DataEfeito when the column is null.
			Dim value? As DateTime = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
			If value Is Nothing Then 
				Return New DateTime(1900, 1, 1)
			Else
				Return value
			End If
		End Get 
		Set(ByVal value As DateTime) 
			SetColumnValue(Columns.CreatedOn, value)
		End Set 
	End Property
	
	<XmlIgnore()> 
	Public Property CreatedOnHasValue As Boolean 
		Get 
		Dim value As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
			If value Is Nothing Then 
				Return False
			Else
				Return True
			End If
		End Get 
		Set(ByVal value As Boolean) 
			Dim v As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
			If value = False Then 
				SetColumnValue(Columns.CreatedOn, Nothing)
			ElseIf value And (Not v.HasValue) Then 
				' Writes the fallback DateTime, so the stored value matches what the getter showed
				' while the column was null.
				SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
			End If
		End Set 
	End Property
	 
		  
	<XmlAttribute("CreatedBy")> 
	Public Property CreatedBy As String 
		Get 
			' Plain string access with no HasValue companion, like the other text columns.
			Return GetColumnValue(Of String)(Columns.CreatedBy) 
		End Get 
		Set(ByVal value As String) 
	SetColumnValue(Columns.CreatedBy, value)
		End Set 
	End Property
		  
	<XmlAttribute("ModifiedOn")> 
	Public Property ModifiedOn As DateTime 
		Get 
			' Uses the same null fallback as the other DateTime columns.
			Dim value? As DateTime = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
			If value Is Nothing Then 
				Return New DateTime(1900, 1, 1)
			Else
				Return value
			End If
		End Get 
		Set(ByVal value As DateTime) 
			SetColumnValue(Columns.ModifiedOn, value)
		End Set 
	End Property
	
	<XmlIgnore()> 
	Public Property ModifiedOnHasValue As Boolean 
		Get 
		Dim value As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
			If value Is Nothing Then 
				Return False
			Else
				Return True
			End If
		End Get 
		Set(ByVal value As Boolean) 
			Dim v As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
			If value = False Then 
				SetColumnValue(Columns.ModifiedOn, Nothing)
			ElseIf value And (Not v.HasValue) Then 
				SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
			End If
		End Set 
	End Property
	 
		  
	<XmlAttribute("ModifiedBy")> 
	Public Property ModifiedBy As String 
		Get 
			' Plain string access; whatever the caller assigns is saved as given.
			Return GetColumnValue(Of String)(Columns.ModifiedBy) 
		End Get 
		Set(ByVal value As String) 
	SetColumnValue(Columns.ModifiedBy, value)
		End Set 
	End Property
		  
	#End Region
	
	
	#Region " ForeignKey Properties "
	
	
	#End Region
	
	
	
	#Region " Shared Query Accessor "
	''' <summary>
	''' Creates a record that the constructor has marked new, copies every argument into its
	''' property and saves it. The numeric, Boolean and date arguments are value types, so Insert
	''' always writes non-null values to those columns. To leave one null, build the record directly
	''' and use its HasValue properties. The key is not set, so the auto-increment column is filled
	''' by the database.
	''' </summary>
	Public Shared Sub Insert(ByVal varFk_Vencimento As Integer,varFk_CodigoSituacaoCGA As Integer,varCodigoMovimento As Integer,varNumeroDias As Double,varCategoriaProfissional As String,varHorarioParcial As Double,varHorarioCompleto As Double,varNivelVencimento As Double,varRemuneracao As Double,varDesconto As Double,varEntidadePatronal As Double,varDataEfeito As DateTime,varNumeroPrestacao As Integer,varTotalPrestacoes As Integer,varInseriuRegistoManual As Boolean,varCodigoRegisto As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
	    Dim item As New VencimentosDescontosCGA()
	    
		item.Fk_Vencimento = varFk_Vencimento
		
		item.Fk_CodigoSituacaoCGA = varFk_CodigoSituacaoCGA
		
		item.CodigoMovimento = varCodigoMovimento
		
		item.NumeroDias = varNumeroDias
		
		item.CategoriaProfissional = varCategoriaProfissional
		
		item.HorarioParcial = varHorarioParcial
		
		item.HorarioCompleto = varHorarioCompleto
		
		item.NivelVencimento = varNivelVencimento
		
		item.Remuneracao = varRemuneracao
		
		item.Desconto = varDesconto
		
		item.EntidadePatronal = varEntidadePatronal
		
		item.DataEfeito = varDataEfeito
		
		item.NumeroPrestacao = varNumeroPrestacao
		
		item.TotalPrestacoes = varTotalPrestacoes
		
		item.InseriuRegistoManual = varInseriuRegistoManual
		
		item.CodigoRegisto = varCodigoRegisto
		
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
	    ' Under ASP.NET the name passed to Save comes from the current request's user; otherwise
	    ' it comes from the current thread's principal. This lets the same method serve web and
	    ' non-web callers.
	    If HttpContext.Current IsNot Nothing Then
	    	item.Save(HttpContext.Current.User.Identity.Name)
		Else
			item.Save(Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
	
	''' <summary>
	''' Builds a fresh record instead of loading the existing row, so every column is overwritten
	''' from the arguments, including CreatedOn and CreatedBy. A caller that wants to keep a stored
	''' value must pass it back in. The key argument selects the row to change.
	''' </summary>
	Public Shared Sub Update(ByVal varPk_VencimentoDescontoCGA As Integer,varFk_Vencimento As Integer,varFk_CodigoSituacaoCGA As Integer,varCodigoMovimento As Integer,varNumeroDias As Double,varCategoriaProfissional As String,varHorarioParcial As Double,varHorarioCompleto As Double,varNivelVencimento As Double,varRemuneracao As Double,varDesconto As Double,varEntidadePatronal As Double,varDataEfeito As DateTime,varNumeroPrestacao As Integer,varTotalPrestacoes As Integer,varInseriuRegistoManual As Boolean,varCodigoRegisto As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
	    Dim item As New VencimentosDescontosCGA()
	    
		item.Pk_VencimentoDescontoCGA = varPk_VencimentoDescontoCGA
		
		item.Fk_Vencimento = varFk_Vencimento
		
		item.Fk_CodigoSituacaoCGA = varFk_CodigoSituacaoCGA
		
		item.CodigoMovimento = varCodigoMovimento
		
		item.NumeroDias = varNumeroDias
		
		item.CategoriaProfissional = varCategoriaProfissional
		
		item.HorarioParcial = varHorarioParcial
		
		item.HorarioCompleto = varHorarioCompleto
		
		item.NivelVencimento = varNivelVencimento
		
		item.Remuneracao = varRemuneracao
		
		item.Desconto = varDesconto
		
		item.EntidadePatronal = varEntidadePatronal
		
		item.DataEfeito = varDataEfeito
		
		item.NumeroPrestacao = varNumeroPrestacao
		
		item.TotalPrestacoes = varTotalPrestacoes
		
		item.InseriuRegistoManual = varInseriuRegistoManual
		
		item.CodigoRegisto = varCodigoRegisto
		
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
	    ' The constructor marked the record new. Clearing IsNew makes Save issue an update against
	    ' the key rather than an insert; without this step the method would add a new row.
	    item.IsNew = False
	    ' Takes the user name from the same source as Insert, preferring the web request when one
	    ' exists.
	    If HttpContext.Current IsNot Nothing Then
	    	item.Save(HttpContext.Current.User.Identity.Name)
		Else
			item.Save(Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	#End Region
	
	
	#Region " Columns Struct "
	''' <summary>
	''' The column accessors index Schema.Columns by position and so depend on the add order in
	''' GetTableSchema: 0 is the key, 20 is ModifiedBy. Each access goes through Schema, which
	''' builds the schema on first use.
	''' </summary>
	Public Shared ReadOnly Property Pk_VencimentoDescontoCGAColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_CodigoSituacaoCGAColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property CodigoMovimentoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	
	''' <summary>
	''' Index 4 works because NumeroDias is the fifth column added. Keep these indexes in step with
	''' the add order.
	''' </summary>
	Public Shared ReadOnly Property NumeroDiasColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
	
	Public Shared ReadOnly Property CategoriaProfissionalColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property
	
	Public Shared ReadOnly Property HorarioParcialColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
	
	Public Shared ReadOnly Property HorarioCompletoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(7)
		End Get
	End Property
	
	Public Shared ReadOnly Property NivelVencimentoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get
	End Property
	
	Public Shared ReadOnly Property RemuneracaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property
	
	Public Shared ReadOnly Property DescontoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(10)
		End Get
	End Property
	
	Public Shared ReadOnly Property EntidadePatronalColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(11)
		End Get
	End Property
	
	''' <summary>
	''' Index 12 matches DataEfeito being the thirteenth column added, after EntidadePatronal at 11.
	''' </summary>
	Public Shared ReadOnly Property DataEfeitoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(12)
		End Get
	End Property
	
	Public Shared ReadOnly Property NumeroPrestacaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(13)
		End Get
	End Property
	
	Public Shared ReadOnly Property TotalPrestacoesColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(14)
		End Get
	End Property
	
	Public Shared ReadOnly Property InseriuRegistoManualColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(15)
		End Get
	End Property
	
	Public Shared ReadOnly Property CodigoRegistoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(16)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(17)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(18)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(19)
		End Get
	End Property
	
	''' <summary>
	''' Index 20 is the twenty-first and last column added. A column appended to the schema would
	''' take index 21.
	''' </summary>
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(20)
		End Get
	End Property
	
	#End Region
	
	#Region "Columns Struct"
	''' <summary>
	''' Holds the database column names that the property accessors pass to GetColumnValue and
	''' SetColumnValue. Spellings follow the schema, for example the upper-case PK_ and FK_
	''' prefixes, rather than the property names. They must match the ColumnName strings in
	''' GetTableSchema exactly.
	''' </summary>
	Public Structure Columns
		 ''' <summary>
		 ''' A VB Structure must declare at least one instance field or event. All other members
		 ''' here are Shared, so this field meets that rule.
		 ''' </summary>
		 Dim x As Integer
		 ''' <summary>
		 ''' Properties look columns up by these names rather than by index, so they do not depend
		 ''' on column order, unlike the positional column accessors above.
		 ''' </summary>
		 Public Shared Pk_VencimentoDescontoCGA As String = "PK_VencimentoDescontoCGA"
		 Public Shared Fk_Vencimento As String = "FK_Vencimento"
		 Public Shared Fk_CodigoSituacaoCGA As String = "FK_CodigoSituacaoCGA"
		 Public Shared CodigoMovimento As String = "CodigoMovimento"
		 Public Shared NumeroDias As String = "NumeroDias"
		 Public Shared CategoriaProfissional As String = "CategoriaProfissional"
		 Public Shared HorarioParcial As String = "HorarioParcial"
		 Public Shared HorarioCompleto As String = "HorarioCompleto"
		 Public Shared NivelVencimento As String = "NivelVencimento"
		 Public Shared Remuneracao As String = "Remuneracao"
		 Public Shared Desconto As String = "Desconto"
		 Public Shared EntidadePatronal As String = "EntidadePatronal"
		 Public Shared DataEfeito As String = "DataEfeito"
		 Public Shared NumeroPrestacao As String = "NumeroPrestacao"
		 Public Shared TotalPrestacoes As String = "TotalPrestacoes"
		 Public Shared InseriuRegistoManual As String = "InseriuRegistoManual"
		 Public Shared CodigoRegisto As String = "CodigoRegisto"
		 Public Shared CreatedOn As String = "CreatedOn"
		 Public Shared CreatedBy As String = "CreatedBy"
		 Public Shared ModifiedOn As String = "ModifiedOn"
		 Public Shared ModifiedBy As String = "ModifiedBy"
	End Structure
	
	#End Region	
	 
End Class
End Namespace
