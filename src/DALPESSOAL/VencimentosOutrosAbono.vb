' Maps one table of a SubSonic data provider onto an ActiveRecord object. A shared schema, built
' once on first use, describes nine columns. Typed properties read and write those columns through
' the base class's column store, and two shared helpers insert or update a row in a single call.
' Every constructor, and the Schema property, calls SetSQLProps first, so the schema is registered
' with the provider before any default, load or query relies on it. Nullable columns appear as
' plain values paired with a HasValue property, because the plain getter cannot show a database
' null.
Option Explicit On 
Option Strict On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' This is an ActiveRecord class which wraps the VencimentosOutrosAbonos table.
	''' </summary>
	<Serializable()> _
	Public Class VencimentosOutrosAbono
		Inherits ActiveRecord(Of VencimentosOutrosAbono)

		#Region ".ctors and Default Settings"

		''' <summary>
		''' Order matters here: the schema is set up first, then column defaults, and MarkNew comes
		''' last, so the next Save inserts a new row rather than updating one.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Unlike the parameterless constructor, this one never calls SetDefaults. With True it
		''' applies ForceDefaults instead, and with False no defaults are set at all. Either way the
		''' object is still marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads an existing row by primary key instead of marking the object new. The schema is
		''' set up before the load because the load needs the table's columns and provider.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads by matching one column to a value. columnName is expected to be a database column
		''' name such as the strings held in Columns.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

		''' <summary>
		''' Gives the constructors and Schema a single entry point. It can be called any number of
		''' times because GetTableSchema builds the schema only once.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

		#End Region

		#Region "Schema and Query Accessor"

		''' <summary>
		''' Builds the schema lazily, so shared members such as CreateQuery and the Column
		''' properties work even before any instance has been constructed.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property

		Private Shared Sub GetTableSchema()
			' The guard keeps repeated calls from building a second schema or registering the
			' table with the provider twice.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table
				' Binds the table to the named provider. That same name is used again below when
				' the schema is registered, so the two must stay identical.
				schema = New TableSchema.Table("VencimentosOutrosAbonos", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				' Columns are added in a fixed order. The Column properties at the end of the
				' class look them up by position, 0 to 8, so inserting, removing or reordering a
				' column here shifts what every later index returns.
				Dim colvarPK_VencimentoOutroAbono As New TableSchema.TableColumn(schema)
				colvarPK_VencimentoOutroAbono.ColumnName = "PK_VencimentoOutroAbono"
				colvarPK_VencimentoOutroAbono.DataType = DbType.Int32
				colvarPK_VencimentoOutroAbono.MaxLength = 0
				' The key is auto-increment, so the database assigns it on insert. This is why
				' Insert takes no key argument.
				colvarPK_VencimentoOutroAbono.AutoIncrement = True
				colvarPK_VencimentoOutroAbono.IsNullable = False
				colvarPK_VencimentoOutroAbono.IsPrimaryKey = True
				colvarPK_VencimentoOutroAbono.IsForeignKey = False
				colvarPK_VencimentoOutroAbono.IsReadOnly = False
				schema.Columns.Add(colvarPK_VencimentoOutroAbono)

				Dim colvarFk_Vencimento As New TableSchema.TableColumn(schema)
				colvarFk_Vencimento.ColumnName = "FK_Vencimento"
				colvarFk_Vencimento.DataType = DbType.Int32
				colvarFk_Vencimento.MaxLength = 0
				colvarFk_Vencimento.AutoIncrement = False
				colvarFk_Vencimento.IsNullable = True
				colvarFk_Vencimento.IsPrimaryKey = False
				colvarFk_Vencimento.IsForeignKey = False
				colvarFk_Vencimento.IsReadOnly = False
				schema.Columns.Add(colvarFk_Vencimento)

				Dim colvarValorFixo As New TableSchema.TableColumn(schema)
				colvarValorFixo.ColumnName = "ValorFixo"
				colvarValorFixo.DataType = DbType.Double
				colvarValorFixo.MaxLength = 0
				colvarValorFixo.AutoIncrement = False
				colvarValorFixo.IsNullable = True
				colvarValorFixo.IsPrimaryKey = False
				colvarValorFixo.IsForeignKey = False
				colvarValorFixo.IsReadOnly = False
				schema.Columns.Add(colvarValorFixo)

				Dim colvarValorFixoR As New TableSchema.TableColumn(schema)
				colvarValorFixoR.ColumnName = "ValorFixoR"
				colvarValorFixoR.DataType = DbType.Double
				colvarValorFixoR.MaxLength = 0
				colvarValorFixoR.AutoIncrement = False
				colvarValorFixoR.IsNullable = True
				colvarValorFixoR.IsPrimaryKey = False
				colvarValorFixoR.IsForeignKey = False
				colvarValorFixoR.IsReadOnly = False
				schema.Columns.Add(colvarValorFixoR)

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
				colvarCreatedBy.DataType = DbType.AnsiString
				' The two user-name columns are non-Unicode strings limited to 255 characters.
				colvarCreatedBy.MaxLength = 255
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schema.Columns.Add(colvarCreatedBy)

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
				colvarModifiedBy.MaxLength = 255
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schema.Columns.Add(colvarModifiedBy)

				Dim colvarExames As New TableSchema.TableColumn(schema)
				colvarExames.ColumnName = "Exames"
				colvarExames.DataType = DbType.Boolean
				colvarExames.MaxLength = 0
				colvarExames.AutoIncrement = False
				colvarExames.IsNullable = True
				colvarExames.IsPrimaryKey = False
				colvarExames.IsForeignKey = False
				colvarExames.IsReadOnly = False
				schema.Columns.Add(colvarExames)

				' Once assigned, BaseSchema is what the Schema property returns on every later
				' call.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosOutrosAbonos", schema)
			End If
		End Sub

		''' <summary>
		''' Each call returns a new Query over this table, so conditions added to one query do not
		''' carry over to the next.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

		#End Region

		#Region "Props"

		<XmlAttribute("Pk_VencimentoOutroAbono")>
		Public Property Pk_VencimentoOutroAbono() As Integer
			Get
				' The key column is not nullable, so it is read directly, with no HasValue
				' companion.
				Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoOutroAbono)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_VencimentoOutroAbono, value)
			End Set
		End Property


		<XmlAttribute("Fk_Vencimento")>
		Public Property Fk_Vencimento() As Integer
			Get
				' A database null comes back as Nothing, which for an Integer is 0. A null and a
				' stored 0 therefore look the same here, and Fk_VencimentoHasValue is the only way
				' to tell them apart.
				Dim currentValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento) 
				If currentValue.HasValue = False Then 
					Return Nothing
				Else
					Return currentValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' The setter always stores a real value. To store null, set Fk_VencimentoHasValue
				' to False instead.
				SetColumnValue(Columns.Fk_Vencimento,value)
			End Set
		End Property

		<XmlIgnore()>
		Public Property Fk_VencimentoHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento).HasValue(), True, False)
			End Get
			Set(ByVal value As Boolean)
				' Example: with a stored 7, setting True leaves the 7 unchanged and setting False
				' clears it to null. Setting True while the column is null stores 0.
				Dim currentValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
				If Not value Then
					SetColumnValue(Columns.Fk_Vencimento, Nothing)
				ElseIf value And Not currentValue.HasValue Then
					SetColumnValue(Columns.Fk_Vencimento, 0)
				End If
			End Set
		End Property


		<XmlAttribute("ValorFixo")>
		Public Property ValorFixo() As Double
			Get
				' As with Fk_Vencimento, a null reads as Nothing, which for a Double is 0.0, so
				' use ValorFixoHasValue to tell a null from a real zero.
				Dim currentValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixo) 
				If currentValue.HasValue = False Then 
					Return Nothing
				Else
					Return currentValue.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorFixo,value)
			End Set
		End Property

		<XmlIgnore()>
		Public Property ValorFixoHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixo).HasValue(), True, False)
			End Get
			Set(ByVal value As Boolean)
				' Setting True on a null stores 0; setting False stores null; an existing value is
				' kept otherwise.
				Dim currentValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixo)
				If Not value Then
					SetColumnValue(Columns.ValorFixo, Nothing)
				ElseIf value And Not currentValue.HasValue Then
					SetColumnValue(Columns.ValorFixo, 0)
				End If
			End Set
		End Property


		<XmlAttribute("ValorFixoR")>
		Public Property ValorFixoR() As Double
			Get
				' A null reads as 0.0, the same as a stored zero; ValorFixoRHasValue tells them
				' apart.
				Dim currentValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixoR) 
				If currentValue.HasValue = False Then 
					Return Nothing
				Else
					Return currentValue.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorFixoR,value)
			End Set
		End Property

		<XmlIgnore()>
		Public Property ValorFixoRHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixoR).HasValue(), True, False)
			End Get
			Set(ByVal value As Boolean)
				' This follows the same rules as ValorFixoHasValue: True on a null stores 0, and
				' False stores null.
				Dim currentValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ValorFixoR)
				If Not value Then
					SetColumnValue(Columns.ValorFixoR, Nothing)
				ElseIf value And Not currentValue.HasValue Then
					SetColumnValue(Columns.ValorFixoR, 0)
				End If
			End Set
		End Property


		<XmlAttribute("CreatedOn")>
		Public Property CreatedOn() As DateTime
			Get
				Dim currentValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) 
				If currentValue.HasValue = False Then 
					' A null reads as 1 January 1900 rather than the default DateTime, so a stored
					' 1900-01-01 and a null look the same unless CreatedOnHasValue is checked.
					Return New DateTime(1900, 1, 1)
				Else
					Return currentValue.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn,value)
			End Set
		End Property

		<XmlIgnore()>
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue(), True, False)
			End Get
			Set(ByVal value As Boolean)
				Dim currentValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not currentValue.HasValue Then
					' Setting True on a null stores the same 1900-01-01 that the getter falls back
					' to, so reading the value back gives that date either way.
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property


		<XmlAttribute("CreatedBy")>
		Public Property CreatedBy() As String
			Get
				' Strings can hold Nothing themselves, so a null is returned as Nothing and needs
				' no HasValue companion.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property


		<XmlAttribute("ModifiedOn")>
		Public Property ModifiedOn() As DateTime
			Get
				' As with CreatedOn, a null reads as 1 January 1900.
				Dim currentValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) 
				If currentValue.HasValue = False Then 
					Return New DateTime(1900, 1, 1)
				Else
					Return currentValue.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn,value)
			End Set
		End Property

		<XmlIgnore()>
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue(), True, False)
			End Get
			Set(ByVal value As Boolean)
				Dim currentValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not currentValue.HasValue Then
					' Setting True on a null stores 1900-01-01, matching the getter's fallback.
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property


		<XmlAttribute("ModifiedBy")>
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property


		<XmlAttribute("Exames")>
		Public Property Exames() As Boolean
			Get
				' A null reads as Nothing, which for a Boolean is False, so it cannot be told
				' apart from a stored False without ExamesHasValue.
				Dim currentValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Exames) 
				If currentValue.HasValue = False Then 
					Return Nothing
				Else
					Return currentValue.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.Exames,value)
			End Set
		End Property

		<XmlIgnore()>
		Public Property ExamesHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Exames).HasValue(), True, False)
			End Get
			Set(ByVal value As Boolean)
				Dim currentValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Exames)
				If Not value Then
					SetColumnValue(Columns.Exames, Nothing)
				ElseIf value And Not currentValue.HasValue Then
					' Setting True on a null stores False, the same value the getter returns for
					' null.
					SetColumnValue(Columns.Exames, False)
				End If
			End Set
		End Property

		#End Region

		#Region "Columns Struct"
		''' <summary>
		''' These shared strings must match the ColumnName values in the schema exactly, because the
		''' properties pass them as keys to GetColumnValue and SetColumnValue.
		''' </summary>
		Public Structure Columns
			
			 Public x As Integer
			 Public Shared Pk_VencimentoOutroAbono As String = "PK_VencimentoOutroAbono"
			 Public Shared Fk_Vencimento As String = "FK_Vencimento"
			 Public Shared ValorFixo As String = "ValorFixo"
			 Public Shared ValorFixoR As String = "ValorFixoR"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
			 Public Shared Exames As String = "Exames"
		End Structure
		#End Region	
		
		#Region "Modify Records"

		Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, ByVal varValorFixo As Double, ByVal varValorFixoR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varExames As Boolean)
			' The default constructor marks the item new, so Save inserts it. The key is left for
			' the database to assign. Every argument is a non-nullable value, so this helper
			' cannot write null into the nullable numeric, date or Boolean columns.
			Dim item As New VencimentosOutrosAbono()

			item.Fk_Vencimento = varFk_Vencimento
			item.ValorFixo = varValorFixo
			item.ValorFixoR = varValorFixoR
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.Exames = varExames
			' The name passed to Save comes from the web request's user when an HTTP context
			' exists, and from the current thread's principal otherwise.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		Public Shared Sub Update(ByVal varPk_VencimentoOutroAbono As Integer, ByVal varFk_Vencimento As Integer, ByVal varValorFixo As Double, ByVal varValorFixoR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varExames As Boolean)
			' Builds a fresh object instead of loading the row first. Every column is assigned
			' from the arguments, so none keeps its stored value, and the row to change is
			' identified only by varPk_VencimentoOutroAbono.
			Dim item As New VencimentosOutrosAbono()

			item.Pk_VencimentoOutroAbono = varPk_VencimentoOutroAbono
			item.Fk_Vencimento = varFk_Vencimento
			item.ValorFixo = varValorFixo
			item.ValorFixoR = varValorFixoR
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.Exames = varExames
			' The default constructor marked the item new. Clearing IsNew here makes Save update
			' the existing row; without this line it would insert a duplicate.
			item.IsNew = False
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		#End Region

		#Region "Columns"
		
		Public Shared ReadOnly Property Pk_VencimentoOutroAbonoColumn() As TableSchema.TableColumn
			Get
				' Position 0 holds the key only because it was the first column added in
				' GetTableSchema.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
			Get
				' Position 1 holds FK_Vencimento, following the order in GetTableSchema.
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
		
		Public Shared ReadOnly Property ExamesColumn() As TableSchema.TableColumn
			Get
				' Position 8 is the last of the nine columns added, Exames. A new column appended
				' in GetTableSchema would take index 9.
				Return Schema.Columns(8)
			End Get
		End Property
		
		#End Region

		#Region "Typed Columns"


		#End Region
    End Class
End Namespace
