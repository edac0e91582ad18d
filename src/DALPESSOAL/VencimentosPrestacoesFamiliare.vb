' Maps rows of the dbo.VencimentosPrestacoesFamiliares table to objects through SubSonic's
' ActiveRecord base. A shared schema describing eight columns is built once and registered with
' the named data provider, and each instance reads and writes its fields by column name through
' GetColumnValue and SetColumnValue. Every constructor calls SetSQLProps first, so the schema
' exists before defaults are applied or a row is loaded. Nullable columns are exposed as plain
' values that turn null into 0 or 1 January 1900, each paired with a HasValue property that reads
' or sets the null state. The shared Insert and Update methods fill a fresh instance from their
' arguments and save it under the current web or thread user name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Web
Imports System.Xml.Serialization
Imports LorroTix.Common
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' This is an ActiveRecord class which wraps the VencimentosPrestacoesFamiliares table.
	''' </summary>
	<Serializable()> _
	Public Class VencimentosPrestacoesFamiliare
		Inherits ActiveRecord(Of VencimentosPrestacoesFamiliare)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved record with the schema's defaults applied; MarkNew makes the next
		''' Save an insert.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' With True the column defaults come through ForceDefaults; with False no defaults are set
		''' at all, so columns stay unset until assigned.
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
		''' Defaults are applied first, then the row whose primary key equals keyID is loaded over
		''' them.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by matching one named column against columnValue; columnName should be one of the
		''' strings in Columns, which follow the database spelling.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Each constructor calls this before anything else, so the shared schema is in place
		''' before any column value is touched.
		''' </summary>
		Protected Overloads Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Shadows the base schema so callers get this table's definition; it builds the schema on
		''' first access even if no instance has been created yet.
		''' </summary>
		Public Shared Shadows ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' The body runs only while IsSchemaInitialized is false, so the column list is built and
		''' registered once and later calls do nothing.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosPrestacoesFamiliares", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_VencimentoPrestacaoFamiliar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_VencimentoPrestacaoFamiliar.ColumnName = "PK_VencimentoPrestacaoFamiliar"
				colvarPk_VencimentoPrestacaoFamiliar.DataType = DbType.Int32
				colvarPk_VencimentoPrestacaoFamiliar.MaxLength = 0
				' The database assigns this identity key, which is why Insert never sets it.
				colvarPk_VencimentoPrestacaoFamiliar.AutoIncrement = True
				colvarPk_VencimentoPrestacaoFamiliar.IsNullable = False
				colvarPk_VencimentoPrestacaoFamiliar.IsPrimaryKey = True
				colvarPk_VencimentoPrestacaoFamiliar.IsForeignKey = False
				colvarPk_VencimentoPrestacaoFamiliar.IsReadOnly = False
				schema.Columns.Add(colvarPk_VencimentoPrestacaoFamiliar)
				
				Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_Vencimento.ColumnName = "FK_Vencimento"
				colvarFk_Vencimento.DataType = DbType.Int32
				colvarFk_Vencimento.MaxLength = 0
				colvarFk_Vencimento.AutoIncrement = False
				colvarFk_Vencimento.IsNullable = True
				colvarFk_Vencimento.IsPrimaryKey = False
				' FK_Vencimento is a plain nullable Int32 here; the schema does not mark it as a
				' foreign key.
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
				' AnsiString with MaxLength 255 describes a non-Unicode text column of up to 255
				' characters; the same holds for ModifiedBy.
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
				
				' Storing the schema in BaseSchema is what Schema returns from now on, and
				' registering it with the provider under the table name lets queries built
				' elsewhere find this table.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosPrestacoesFamiliares",schema)
			End If
		End Sub
		
		''' <summary>
		''' Returns a SubSonic Query bound to this table, building the schema first if needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		
		<XmlAttribute("Pk_VencimentoPrestacaoFamiliar")> _
		Public Property Pk_VencimentoPrestacaoFamiliar() As Integer
			Get
				' Read as a non-nullable Integer because the key column is declared not nullable.
				Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoPrestacaoFamiliar)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_VencimentoPrestacaoFamiliar, value)
			End Set
        End Property
		
		<XmlAttribute("Fk_Vencimento")> _
		Public Property Fk_Vencimento() As Integer
			Get
				' A null FK_Vencimento reads as 0, so a result of 0 cannot tell a null column from
				' a stored zero; use Fk_VencimentoHasValue to tell them apart.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Vencimento, value)
			End Set
        End Property
		
		''' <summary>
		''' Left out of XML serialization; it reports or changes only whether FK_Vencimento is null.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_VencimentoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Integer?)(Columns.Fk_Vencimento).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Setting False writes null. Setting True writes 0 only when the column is null,
				' so an existing value is kept: a stored 7 stays 7 after setting True.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
				If Not value Then
					SetColumnValue(Columns.Fk_Vencimento, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.Fk_Vencimento, CType(0, Integer))
				End If
			End Set
		End Property
		
		<XmlAttribute("ValorFixo")> _
		Public Property ValorFixo() As Double
			Get
				' Same null-to-0 mapping as Fk_Vencimento: a null ValorFixo and a stored 0.0 both
				' read as 0.
				Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorFixo, value)
			End Set
        End Property
		
		<XmlIgnore()> _
		Public Property ValorFixoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.ValorFixo).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Follows the same rules as Fk_VencimentoHasValue, with 0 written as the
				' placeholder when turned on over a null.
				Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
				If Not value Then
					SetColumnValue(Columns.ValorFixo, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.ValorFixo, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("ValorFixoR")> _
		Public Property ValorFixoR() As Double
			Get
				' Same null-to-0 mapping as ValorFixo, applied to the ValorFixoR column.
				Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixoR)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorFixoR, value)
			End Set
        End Property
		
		<XmlIgnore()> _
		Public Property ValorFixoRHasValue() As Boolean
			Get
				Return GetColumnValue(Of Double?)(Columns.ValorFixoR).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Clears ValorFixoR on False and writes 0 on True only when the column is null.
				Dim columnValue As Double? = GetColumnValue(Of Double?)(Columns.ValorFixoR)
				If Not value Then
					SetColumnValue(Columns.ValorFixoR, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.ValorFixoR, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As Date
			Get
				' Assigning to the property name inside Get sets the value it returns: a null
				' CreatedOn reads as 1 January 1900, otherwise the stored date comes back.
				Dim columnValue As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
				If Not columnValue.HasValue Then
					CreatedOn = New Date(1900, 1, 1)
				Else
					CreatedOn = columnValue.Value
				End If
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
        End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Date?)(Columns.CreatedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Turning the flag on over a null stores 1 January 1900, the same date the getter
				' reports for null, so reading before and after gives the same result.
				Dim columnValue As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.CreatedOn, CType(New Date(1900,1,1), Date))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' Text columns have no HasValue pair; the string is returned as GetColumnValue
				' gives it.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
        End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As Date
			Get
				' Mirrors CreatedOn: a null ModifiedOn reads as 1 January 1900.
				Dim columnValue As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
				If Not columnValue.HasValue Then
					ModifiedOn = New Date(1900, 1, 1)
				Else
					ModifiedOn = columnValue.Value
				End If
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
        End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Date?)(Columns.ModifiedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Same rules as CreatedOnHasValue, applied to ModifiedOn.
				Dim columnValue As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Columns.ModifiedOn, CType(New Date(1900,1,1), Date))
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
		
		#End Region
				
		
		#Region "Typed Columns"
		
		
		Public Shared ReadOnly Property Pk_VencimentoPrestacaoFamiliarColumn() As TableSchema.TableColumn
			Get
				' Index 0 is the first column added in GetTableSchema; every typed column property
				' depends on that order.
				Return Schema.Columns(0)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
			Get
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
		
		#End Region	
		
			
		#Region "Columns Struct"
		''' <summary>
		''' Shared strings naming the database columns, used as keys for GetColumnValue and
		''' SetColumnValue; their spelling, such as PK_ and FK_, follows the table, not the property
		''' names.
		''' </summary>
		Public Structure Columns
				
		Dim x As Integer
		Public Shared Pk_VencimentoPrestacaoFamiliar As String = "PK_VencimentoPrestacaoFamiliar"
		Public Shared Fk_Vencimento As String = "FK_Vencimento"
		Public Shared ValorFixo As String = "ValorFixo"
		Public Shared ValorFixoR As String = "ValorFixoR"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
		
		End Structure
		#End Region	
		
		#Region "Shared Methods"
		''' <summary>
		''' Builds a new record from the arguments and saves it as an insert, leaving the key to the
		''' database. Since the date arguments are plain Date values, CreatedOn and ModifiedOn are
		''' never stored as null through this method.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Vencimento As Integer,ByVal varValorFixo As Double,ByVal varValorFixoR As Double,ByVal varCreatedOn As Date,ByVal varCreatedBy As String,ByVal varModifiedOn As Date,ByVal varModifiedBy As String)
			Dim item As New VencimentosPrestacoesFamiliare()
			
			item.Fk_Vencimento = varFk_Vencimento
			
			item.ValorFixo = varValorFixo
			
			item.ValorFixoR = varValorFixoR
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
		
			' Inside an ASP.NET request the request user's name is passed to Save; otherwise the
			' current thread principal's name is used.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Writes every column of the row keyed by varPk_VencimentoPrestacaoFamiliar without
		''' loading it first, so each argument replaces the stored value: passing 0 for varValorFixo
		''' stores 0, not null.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_VencimentoPrestacaoFamiliar As Integer,ByVal varFk_Vencimento As Integer,ByVal varValorFixo As Double,ByVal varValorFixoR As Double,ByVal varCreatedOn As Date,ByVal varCreatedBy As String,ByVal varModifiedOn As Date,ByVal varModifiedBy As String)
			Dim item As New VencimentosPrestacoesFamiliare()
			
				item.Pk_VencimentoPrestacaoFamiliar = varPk_VencimentoPrestacaoFamiliar
				
				item.Fk_Vencimento = varFk_Vencimento
				
				item.ValorFixo = varValorFixo
				
				item.ValorFixoR = varValorFixoR
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
			' Marking the record as not new makes Save issue an update on the primary key instead
			' of an insert.
			item.IsNew = False
		
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
	End Class
End Namespace
