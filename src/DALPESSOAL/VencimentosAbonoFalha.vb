' Maps one row of the dbo VencimentosAbonoFalhas table to an ActiveRecord object. On first use the
' class builds an eleven-column table schema once, stores it in BaseSchema and registers it with
' the SubSonicProviderInovarPessoal provider. Every constructor calls SetSQLProps first, so the
' schema exists before any defaults are set, rows are loaded or records are saved. Typed
' properties read and write values through GetColumnValue and SetColumnValue, keyed by the names
' in the nested Columns structure; most turn a database null into 0 or a fixed sentinel date, and
' each has a paired HasValue property that tests or clears the null. The shared Insert and Update
' methods build a record from plain values and save it under the name of the current web user or
' thread principal.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic.DataService
Imports SubSonic
Imports System.Web

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed class for the VencimentosAbonoFalhas table
	''' </summary>
	<Serializable()> _
	Public Class VencimentosAbonoFalha
		Inherits ActiveRecord(Of VencimentosAbonoFalha)
		#Region "Constructors"
		
		''' <summary>
		''' Builds the schema, applies SetDefaults, then calls MarkNew, so a later Save inserts a
		''' row instead of updating one.
		''' </summary>
		Public Sub New()
			SetSQLProps
			InitSetDefaults
			MarkNew
		End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is False, neither SetDefaults nor ForceDefaults runs, so the
		''' columns start out unset instead of holding defaults; MarkNew still makes Save insert.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps
			if useDatabaseDefaults = true then
				ForceDefaults
			End If
			MarkNew
		End Sub

		''' <summary>
		''' Kept as a separate step so that all the constructors that want ordinary defaults share
		''' one call.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
		
		''' <summary>
		''' Defaults are applied before LoadByKey, so loaded values are written after them. This
		''' constructor does not call MarkNew; the new or existing state is left to LoadByKey.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' columnName is matched as a table column name, so pass one of the strings in the Columns
		''' structure, such as Columns.Fk_Vencimento.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
		#End Region
		
		
		#Region "Schema and Query Accessor"
		
		''' <summary>
		''' Shared so that both the constructors and the shared Schema property can call it;
		''' GetTableSchema's IsSchemaInitialized guard makes repeated calls do nothing.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		''' <summary>
		''' Lazily builds the schema when a shared member such as CreateQuery or a *Column property
		''' is used before any instance has been constructed.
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
		''' The guard means the table definition is built and registered only once. The order of the
		''' Columns.Add calls below sets the positions 0 to 10 that the *Column properties read, so
		''' adding a column in the middle shifts every later index.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosAbonoFalhas", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
				' A fresh collection must exist before the TableColumn objects below are added to
				' it.
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_VencimentoAbonoFalhas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_VencimentoAbonoFalhas.ColumnName = "PK_VencimentoAbonoFalhas"
				colvarPk_VencimentoAbonoFalhas.DataType = DbType.Int32
				colvarPk_VencimentoAbonoFalhas.MaxLength = 0
				' The value is generated on insert, which is why the Insert method never sets
				' Pk_VencimentoAbonoFalhas.
				colvarPk_VencimentoAbonoFalhas.AutoIncrement = True
				colvarPk_VencimentoAbonoFalhas.IsNullable = False
				colvarPk_VencimentoAbonoFalhas.IsPrimaryKey = True
				colvarPk_VencimentoAbonoFalhas.IsForeignKey = False
				colvarPk_VencimentoAbonoFalhas.IsReadOnly = False
				schema.Columns.Add(colvarPk_VencimentoAbonoFalhas)
				
				Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_Vencimento.ColumnName = "FK_Vencimento"
				colvarFk_Vencimento.DataType = DbType.Int32
				colvarFk_Vencimento.MaxLength = 0
				colvarFk_Vencimento.AutoIncrement = False
				' Nullable in the schema, which is why the Fk_Vencimento property reads it as
				' Nullable(Of Integer) and offers Fk_VencimentoHasValue.
				colvarFk_Vencimento.IsNullable = True
				colvarFk_Vencimento.IsPrimaryKey = False
				colvarFk_Vencimento.IsForeignKey = False
				colvarFk_Vencimento.IsReadOnly = False
				schema.Columns.Add(colvarFk_Vencimento)
				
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
				
				Dim colvarValorFixoR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarValorFixoR.ColumnName = "ValorFixoR"
				colvarValorFixoR.DataType = DbType.Double
				colvarValorFixoR.MaxLength = 0
				colvarValorFixoR.AutoIncrement = False
				colvarValorFixoR.IsNullable = True
				colvarValorFixoR.IsPrimaryKey = False
				colvarValorFixoR.IsForeignKey = False
				colvarValorFixoR.IsReadOnly = False
				schema.Columns.Add(colvarValorFixoR)
				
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
				' AnsiString with a MaxLength of 255 describes a non-Unicode text column;
				' CreatedBy and ModifiedBy are the only string columns.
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
				
				Dim colvarNumeroDiasAbono As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarNumeroDiasAbono.ColumnName = "NumeroDiasAbono"
				colvarNumeroDiasAbono.DataType = DbType.Double
				colvarNumeroDiasAbono.MaxLength = 0
				colvarNumeroDiasAbono.AutoIncrement = False
				colvarNumeroDiasAbono.IsNullable = True
				colvarNumeroDiasAbono.IsPrimaryKey = False
				colvarNumeroDiasAbono.IsForeignKey = False
				colvarNumeroDiasAbono.IsReadOnly = False
				schema.Columns.Add(colvarNumeroDiasAbono)
				
				Dim colvarValorTotalDias As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarValorTotalDias.ColumnName = "ValorTotalDias"
				colvarValorTotalDias.DataType = DbType.Double
				colvarValorTotalDias.MaxLength = 0
				colvarValorTotalDias.AutoIncrement = False
				colvarValorTotalDias.IsNullable = True
				colvarValorTotalDias.IsPrimaryKey = False
				colvarValorTotalDias.IsForeignKey = False
				colvarValorTotalDias.IsReadOnly = False
				schema.Columns.Add(colvarValorTotalDias)
				
				Dim colvarTributavelIRSRetro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTributavelIRSRetro.ColumnName = "TributavelIRSRetro"
				colvarTributavelIRSRetro.DataType = DbType.Double
				colvarTributavelIRSRetro.MaxLength = 0
				colvarTributavelIRSRetro.AutoIncrement = False
				colvarTributavelIRSRetro.IsNullable = True
				colvarTributavelIRSRetro.IsPrimaryKey = False
				colvarTributavelIRSRetro.IsForeignKey = False
				colvarTributavelIRSRetro.IsReadOnly = False
				schema.Columns.Add(colvarTributavelIRSRetro)
				
				' BaseSchema is what the Schema property tests, so setting it here stops later
				' Schema calls from building the schema again.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("VencimentosAbonoFalhas",schema)
			End If
		End Sub
		
		''' <summary>
		''' Goes through the Schema property rather than BaseSchema directly, so the query works
		''' even if no record has been created yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		
		#Region "Props"
		
		''' <summary>
		''' Read as a plain Integer with no null handling, because the schema marks the key as not
		''' nullable.
		''' </summary>
		<XmlAttribute("Pk_VencimentoAbonoFalhas")> _
		Public Property Pk_VencimentoAbonoFalhas() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoAbonoFalhas)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_VencimentoAbonoFalhas, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_Vencimento")> _
		Public Property Fk_Vencimento() As Integer
			Get
				' A null column comes back as 0, so a null and a stored 0 look the same here; use
				' Fk_VencimentoHasValue to tell them apart.
				Dim ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
			If ret.HasValue=true then
				Return ret.Value
			Else
				Return 0
			End If
		End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Vencimento, value)
			End Set
		End Property
		
		''' <summary>
		''' Marked XmlIgnore so that only the value, not its null flag, is written when the record
		''' is serialized as XML attributes.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_VencimentoHasValue() As Boolean
			Get
				Dim ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
			If ret.HasValue=True  then
				return true
			Else
				return false
			End If
		End Get
			Set(ByVal Value As Boolean)
				' Setting False writes Nothing, making the column null. Setting True writes 0 only
				' when the column is currently null, so a stored 5 stays 5, while a null becomes
				' 0. The current value is read first so that this check can be made.
				Dim ret As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
			If Value = False then
				SetColumnValue(Columns.Fk_Vencimento, Nothing)
			elseif Value=True and not ret.HasValue then
				SetColumnValue(Columns.Fk_Vencimento, 0)
			End If
		End Set
		End Property
		
		
		<XmlAttribute("ValorFixo")> _
		Public Property ValorFixo() As Double
			Get
				' Same null-to-0 rule as Fk_Vencimento; a stored 0.0 and a null both read as 0.
				Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixo)
			If ret.HasValue=true then
				Return ret.Value
			Else
				Return 0
			End If
		End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorFixo, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorFixoHasValue() As Boolean
			Get
				Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixo)
			If ret.HasValue=True  then
				return true
			Else
				return false
			End If
		End Get
			Set(ByVal Value As Boolean)
				' As with Fk_VencimentoHasValue, True only fills a null with 0 and never
				' overwrites an existing amount.
				Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixo)
			If Value = False then
				SetColumnValue(Columns.ValorFixo, Nothing)
			elseif Value=True and not ret.HasValue then
				SetColumnValue(Columns.ValorFixo, 0)
			End If
		End Set
		End Property
		
		
		<XmlAttribute("ValorFixoR")> _
		Public Property ValorFixoR() As Double
			Get
				' Null reads as 0; ValorFixoRHasValue distinguishes a real 0 from a missing value.
				Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixoR)
			If ret.HasValue=true then
				Return ret.Value
			Else
				Return 0
			End If
		End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorFixoR, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorFixoRHasValue() As Boolean
			Get
				Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixoR)
			If ret.HasValue=True  then
				return true
			Else
				return false
			End If
		End Get
			Set(ByVal Value As Boolean)
				Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixoR)
			If Value = False then
				SetColumnValue(Columns.ValorFixoR, Nothing)
			elseif Value=True and not ret.HasValue then
				SetColumnValue(Columns.ValorFixoR, 0)
			End If
		End Set
		End Property
		
		
		''' <summary>
		''' A null date is returned as a fixed sentinel DateTime instead of Nothing, because
		''' DateTime cannot be Nothing; callers should check CreatedOnHasValue rather than compare
		''' against that sentinel.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim ret As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
			If ret.HasValue=true then
				Return ret.Value
			Else
				Return New DateTime(1900, 1, 1)
			End If
		End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Dim ret As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
			If ret.HasValue=True  then
				return true
			Else
				return false
			End If
		End Get
			Set(ByVal Value As Boolean)
				Dim ret As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
			If Value = False then
				SetColumnValue(Columns.CreatedOn, Nothing)
			elseif Value=True and not ret.HasValue then
				' Uses the same sentinel the getter returns for null, so reading CreatedOn gives
				' the same value before and after this call, yet the column is no longer null and
				' will be saved with that date.
				SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
			End If
		End Set
		End Property
		
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' String columns have no HasValue pair and no substitute value; whatever
				' GetColumnValue(Of String) yields for a null is passed straight to the caller.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				' Same sentinel rule as CreatedOn.
				Dim ret As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
			If ret.HasValue=true then
				Return ret.Value
			Else
				Return New DateTime(1900, 1, 1)
			End If
		End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Dim ret As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
			If ret.HasValue=True  then
				return true
			Else
				return false
			End If
		End Get
			Set(ByVal Value As Boolean)
				' True stores the sentinel date only when ModifiedOn is null; False clears it to
				' null.
				Dim ret As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
			If Value = False then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			elseif Value=True and not ret.HasValue then
				SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
			End If
		End Set
		End Property
		
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		<XmlAttribute("NumeroDiasAbono")> _
		Public Property NumeroDiasAbono() As Double
			Get
				' Null reads as 0; the column is a Double, so fractional day counts such as 2.5
				' round-trip unchanged.
				Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumeroDiasAbono)
			If ret.HasValue=true then
				Return ret.Value
			Else
				Return 0
			End If
		End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.NumeroDiasAbono, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property NumeroDiasAbonoHasValue() As Boolean
			Get
				Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumeroDiasAbono)
			If ret.HasValue=True  then
				return true
			Else
				return false
			End If
		End Get
			Set(ByVal Value As Boolean)
				Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.NumeroDiasAbono)
			If Value = False then
				SetColumnValue(Columns.NumeroDiasAbono, Nothing)
			elseif Value=True and not ret.HasValue then
				SetColumnValue(Columns.NumeroDiasAbono, 0)
			End If
		End Set
		End Property
		
		
		<XmlAttribute("ValorTotalDias")> _
		Public Property ValorTotalDias() As Double
			Get
				' Null reads as 0, the same as a stored zero total.
				Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorTotalDias)
			If ret.HasValue=true then
				Return ret.Value
			Else
				Return 0
			End If
		End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorTotalDias, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorTotalDiasHasValue() As Boolean
			Get
				Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorTotalDias)
			If ret.HasValue=True  then
				return true
			Else
				return false
			End If
		End Get
			Set(ByVal Value As Boolean)
				Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorTotalDias)
			If Value = False then
				SetColumnValue(Columns.ValorTotalDias, Nothing)
			elseif Value=True and not ret.HasValue then
				SetColumnValue(Columns.ValorTotalDias, 0)
			End If
		End Set
		End Property
		
		
		<XmlAttribute("TributavelIRSRetro")> _
		Public Property TributavelIRSRetro() As Double
			Get
				' Null reads as 0; check TributavelIRSRetroHasValue when a missing value must be
				' told apart from zero.
				Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TributavelIRSRetro)
			If ret.HasValue=true then
				Return ret.Value
			Else
				Return 0
			End If
		End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.TributavelIRSRetro, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TributavelIRSRetroHasValue() As Boolean
			Get
				Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TributavelIRSRetro)
			If ret.HasValue=True  then
				return true
			Else
				return false
			End If
		End Get
			Set(ByVal Value As Boolean)
				' False clears to null; True writes 0 only when the column is currently null.
				Dim ret As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.TributavelIRSRetro)
			If Value = False then
				SetColumnValue(Columns.TributavelIRSRetro, Nothing)
			elseif Value=True and not ret.HasValue then
				SetColumnValue(Columns.TributavelIRSRetro, 0)
			End If
		End Set
		End Property
		
		#End Region
		
		
		#Region "Inline Queries"
		
		''' <summary>
		''' Creates a new record through the default constructor, which marks it new. It sets every
		''' non-key column and leaves the primary key to the database. Because each argument is a
		''' plain value type or string, no numeric or date column can be stored as null through this
		''' method; passing 0 stores 0.
		''' </summary>
		Public Shared Sub Insert(varFk_Vencimento As Integer,varValorFixo As Double,varValorFixoR As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varNumeroDiasAbono As Double,varValorTotalDias As Double,varTributavelIRSRetro As Double)
			Dim item As New VencimentosAbonoFalha()
			
			item.Fk_Vencimento = varFk_Vencimento
			
			item.ValorFixo = varValorFixo
			
			item.ValorFixoR = varValorFixoR
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.NumeroDiasAbono = varNumeroDiasAbono
			
			item.ValorTotalDias = varValorTotalDias
			
			item.TributavelIRSRetro = varTributavelIRSRetro
			
		' Inside a web request the HttpContext user name is passed to Save; otherwise the current
		' thread principal's name is used. Either way, the identity must exist, or reading
		' Identity.Name fails.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
		End Sub
		
		''' <summary>
		''' Builds a fresh object instead of loading the row, so every column, including CreatedOn
		''' and CreatedBy, is overwritten with the arguments. To keep an existing value, pass it
		''' back in; there is no way here to leave a column as it was or to set it to null.
		''' </summary>
		Public Shared Sub Update(varPk_VencimentoAbonoFalhas As Integer,varFk_Vencimento As Integer,varValorFixo As Double,varValorFixoR As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varNumeroDiasAbono As Double,varValorTotalDias As Double,varTributavelIRSRetro As Double)
			Dim item As New VencimentosAbonoFalha()
			
				' The key chosen by the caller identifies which row the save will update.
				item.Pk_VencimentoAbonoFalhas = varPk_VencimentoAbonoFalhas
			
				item.Fk_Vencimento = varFk_Vencimento
			
				item.ValorFixo = varValorFixo
			
				item.ValorFixoR = varValorFixoR
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
				item.NumeroDiasAbono = varNumeroDiasAbono
			
				item.ValorTotalDias = varValorTotalDias
			
				item.TributavelIRSRetro = varTributavelIRSRetro
			
			' Setting IsNew to False after the default constructor's MarkNew makes Save update the
			' row with this primary key; without it, Save would insert a new row.
			item.IsNew = false
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
		End Sub
		
		#End Region
		
		
		
		#Region "Columns Struct"
		''' <summary>
		''' Each column accessor reads a position in Schema.Columns, taken from the order of the
		''' Columns.Add calls in GetTableSchema; position 0 is the primary key.
		''' </summary>
		Public Shared ReadOnly Property Pk_VencimentoAbonoFalhasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
			Get
				' Position 1 is FK_Vencimento, the second column added.
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorFixoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorFixoRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Position 4 is CreatedOn; the audit columns CreatedOn, CreatedBy, ModifiedOn and
				' ModifiedBy sit at 4 through 7.
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property NumeroDiasAbonoColumn() As TableSchema.TableColumn
			Get
				' Position 8 is NumeroDiasAbono, added after the four audit columns.
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorTotalDiasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property TributavelIRSRetroColumn() As TableSchema.TableColumn
			Get
				' Position 10 is the last of the eleven columns added, so using a larger index
				' here would fall outside the collection.
				Return Schema.Columns(10)
			End Get
		End Property
		
		#End Region
		
		
		
		#Region "Columns Struct"
		''' <summary>
		''' The shared strings are the keys that the properties pass to GetColumnValue and
		''' SetColumnValue, and they match the ColumnName values set in GetTableSchema. Renaming a
		''' column means changing both places.
		''' </summary>
		Public Structure Columns
			
			Dim x As Integer
			
			 ''' <summary>
			 ''' The database name uses the capitalised PK_ and FK_ prefixes, while the field and
			 ''' property names use Pk_ and Fk_. The string value, not the field name, is what
			 ''' reaches the data layer.
			 ''' </summary>
			 Public Shared Pk_VencimentoAbonoFalhas As String = "PK_VencimentoAbonoFalhas"
			 Public Shared Fk_Vencimento As String = "FK_Vencimento"
			 Public Shared ValorFixo As String = "ValorFixo"
			 Public Shared ValorFixoR As String = "ValorFixoR"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
			 Public Shared NumeroDiasAbono As String = "NumeroDiasAbono"
			 Public Shared ValorTotalDias As String = "ValorTotalDias"
			 Public Shared TributavelIRSRetro As String = "TributavelIRSRetro"
		End Structure
		#End Region
		
	End Class
End Namespace
