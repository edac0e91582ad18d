' Maps rows of the VencimentosAcidentesFaltas table to objects through SubSonic's ActiveRecord
' base class. The table definition is built once on first use by GetTableSchema, stored in
' BaseSchema and registered with the data provider. Every constructor triggers that build before
' it applies defaults or loads a row. Typed properties read and write column values by the names
' in the Columns structure, turning database nulls into fixed defaults, and the matching HasValue
' properties expose and control whether a column is null. The shared Insert and Update methods
' build a record from their parameters and save it under the current user's name.
Option Explicit On
Option Strict On

Imports System
Imports SubSonic.Schema
Imports SubSonic.DataProviders
Imports System.Data
Imports SubSonic
Imports System.Xml.Serialization
Imports System.Web

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' This is an ActiveRecord class which wraps the VencimentosAcidentesFaltas table.
	''' </summary>
	<Serializable()> _
	Public Class VencimentosAcidentesFalta
		Inherits ActiveRecord(Of VencimentosAcidentesFalta)
#Region ".ctors and Default Settings"

		''' <summary>
		''' Builds an unsaved record in three steps: the schema first, so column values have
		''' somewhere to go, then the class defaults, then MarkNew, so a later Save inserts the
		''' record.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps()
			Me.InitSetDefaults()
			Me.MarkNew()
		End Sub

		''' <summary>
		''' Lets the caller choose database defaults; when the flag is false no defaults are applied
		''' at all, unlike the parameterless constructor.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
			If useDatabaseDefaults Then
				Me.ForceDefaults()
			End If
			Me.MarkNew()
		End Sub

		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads the row whose primary key equals keyID; defaults are set before loading, so the
		''' loaded values overwrite them.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			Me.LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads a row by matching one column, named as in the Columns structure, against
		''' columnValue.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			Me.LoadByParam(columnName,columnValue)
		End Sub


		''' <summary>
		''' Called by every constructor and by Schema, so the table definition exists before any
		''' column is accessed.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

#End Region

#Region "Schema and Query Accessor"

		''' <summary>
		''' Builds the schema if it has not been built yet, so shared callers such as CreateQuery
		''' and the column accessors work before any instance exists.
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
		''' The body runs only while IsSchemaInitialized is false, so the definition is created once
		''' and then reused. Columns are added in a fixed order that the indexed accessors in the
		''' Columns Struct region depend on: index 0 is the primary key and index 9 is DeletedBy.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosAcidentesFaltas", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns

				Dim colvarPk_VencimentoAcidenteFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_VencimentoAcidenteFalta.ColumnName = "PK_VencimentoAcidenteFalta"
				colvarPk_VencimentoAcidenteFalta.DataType = DbType.Int32
				colvarPk_VencimentoAcidenteFalta.MaxLength = 0
				' Identity key whose value the database assigns, which is why Insert never sets
				' it.
				colvarPk_VencimentoAcidenteFalta.AutoIncrement = True
				colvarPk_VencimentoAcidenteFalta.IsNullable = False
				colvarPk_VencimentoAcidenteFalta.IsPrimaryKey = True
				colvarPk_VencimentoAcidenteFalta.IsForeignKey = False
				colvarPk_VencimentoAcidenteFalta.IsReadOnly = False
				schema.Columns.Add(colvarPk_VencimentoAcidenteFalta)

				Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_Vencimento.ColumnName = "Fk_Vencimento"
				colvarFk_Vencimento.DataType = DbType.Int32
				colvarFk_Vencimento.MaxLength = 0
				colvarFk_Vencimento.AutoIncrement = False
				' Declared nullable, which is why the Fk_Vencimento property needs a HasValue
				' companion to show nulls.
				colvarFk_Vencimento.IsNullable = True
				colvarFk_Vencimento.IsPrimaryKey = False
				colvarFk_Vencimento.IsForeignKey = False
				colvarFk_Vencimento.IsReadOnly = False
				schema.Columns.Add(colvarFk_Vencimento)

				Dim colvarFk_FaltaFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' The database name uses an upper-case FK prefix, unlike the property name, and
				' the Columns structure keeps the same spelling.
				colvarFk_FaltaFuncionario.ColumnName = "FK_FaltaFuncionario"
				colvarFk_FaltaFuncionario.DataType = DbType.Int32
				colvarFk_FaltaFuncionario.MaxLength = 0
				colvarFk_FaltaFuncionario.AutoIncrement = False
				colvarFk_FaltaFuncionario.IsNullable = True
				colvarFk_FaltaFuncionario.IsPrimaryKey = False
				colvarFk_FaltaFuncionario.IsForeignKey = False
				colvarFk_FaltaFuncionario.IsReadOnly = False
				schema.Columns.Add(colvarFk_FaltaFuncionario)

				Dim colvarTemposHoras As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTemposHoras.ColumnName = "TemposHoras"
				colvarTemposHoras.DataType = DbType.Double
				colvarTemposHoras.MaxLength = 0
				colvarTemposHoras.AutoIncrement = False
				colvarTemposHoras.IsNullable = True
				colvarTemposHoras.IsPrimaryKey = False
				colvarTemposHoras.IsForeignKey = False
				colvarTemposHoras.IsReadOnly = False
				schema.Columns.Add(colvarTemposHoras)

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
				' Declared limit of 250 characters, the same as for ModifiedBy and DeletedBy.
				colvarCreatedBy.MaxLength = 250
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
				colvarModifiedBy.MaxLength = 250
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
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				schema.Columns.Add(colvarDeletedBy)

				' Publishes the schema and then registers it with the provider under the table
				' name, so queries built elsewhere can resolve this table by name.
				BaseSchema = schema
				' add this schema to the provider
				' so we can query it later
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosAcidentesFaltas", schema)
			End If
		End Sub

		''' <summary>
		''' Returns a new query over this table's schema, building the schema first if needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

#End Region

#Region "Props"

		<XmlAttribute("Pk_VencimentoAcidenteFalta")> _
		Public Property Pk_VencimentoAcidenteFalta() As Integer
			Get
				' Read without a null check because the key column is declared not nullable.
				Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoAcidenteFalta)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_VencimentoAcidenteFalta, value)
			End Set
		End Property

		<XmlAttribute("Fk_Vencimento")> _
		Public Property Fk_Vencimento() As Integer
			Get
				' A null column comes back as an empty Integer?. Returning Nothing from an Integer
				' property yields 0, so a null reads the same as a stored 0; check
				' Fk_VencimentoHasValue to tell them apart.
				Dim varFk_Vencimento As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
				If (Varfk_Vencimento Is Nothing) Then
					Return Nothing
				Else
					Return CType(Varfk_Vencimento, Integer)
				End If
			End Get
			Set(ByVal value As Integer)
				' The setter always stores a value; to store null, set Fk_VencimentoHasValue to
				' False.
				SetColumnValue(Columns.Fk_Vencimento, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_VencimentoHasValue() As Boolean
			Get
				' Reports whether the column really holds a value, which the Fk_Vencimento getter
				' cannot show because null and 0 both read as 0.
				If GetColumnValue(Of Integer?)(Columns.Fk_Vencimento).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim varFk_Vencimento As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
				' False clears the column to null. True stores 0 only when the column is currently
				' null and leaves any existing value alone, so a stored 5 stays 5.
				If Not value Then
					SetColumnValue(Columns.Fk_Vencimento, Nothing)
				ElseIf value And Not varFk_Vencimento.HasValue Then
					SetColumnValue(Columns.Fk_Vencimento, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Fk_FaltaFuncionario")> _
		Public Property Fk_FaltaFuncionario() As Integer
			Get
				' Same null handling as Fk_Vencimento: a null column reads as 0.
				Dim varFk_FaltaFuncionario As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FaltaFuncionario)
				If (Varfk_FaltaFuncionario Is Nothing) Then
					Return Nothing
				Else
					Return CType(Varfk_FaltaFuncionario, Integer)
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_FaltaFuncionario, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_FaltaFuncionarioHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_FaltaFuncionario).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' Same rules as Fk_VencimentoHasValue: False sets the column to null, and True
				' fills a null with 0 and changes nothing else.
				Dim varFk_FaltaFuncionario As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FaltaFuncionario)
				If Not value Then
					SetColumnValue(Columns.Fk_FaltaFuncionario, Nothing)
				ElseIf value And Not varFk_FaltaFuncionario.HasValue Then
					SetColumnValue(Columns.Fk_FaltaFuncionario, 0)
				End If
			End Set
		End Property

		<XmlAttribute("TemposHoras")> _
		Public Property TemposHoras() As Double
			Get
				' A null column is reported as 0.0, which cannot be told apart from a stored zero
				' without TemposHorasHasValue.
				Dim varTemposHoras As Double? = GetColumnValue(Of Double?)(Columns.TemposHoras)
				If (varTemposHoras Is Nothing) Then
					Return 0.0
				Else
					Return CType(varTemposHoras, Double)
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.TemposHoras, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property TemposHorasHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.TemposHoras).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim varTemposHoras As Double? = GetColumnValue(Of Double?)(Columns.TemposHoras)
				If Not value Then
					SetColumnValue(Columns.TemposHoras, Nothing)
				ElseIf value And Not varTemposHoras.HasValue Then
					' Fills the column with 0 only when it is null; an existing value such as 1.5
					' stays.
					SetColumnValue(Columns.TemposHoras, 0)
				End If
			End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' A null column reads as the fixed date built in the next branch, not as
				' DateTime.MinValue; compare against that date or use CreatedOnHasValue.
				Dim varCreatedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If (VarCreatedOn Is Nothing) Then
					Return CType(New Date(1900, 1, 1), DateTime)
				Else
					Return CType(VarCreatedOn, DateTime)
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim varCreatedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not varCreatedOn.HasValue Then
					' Setting True on a null column stores the same fixed date that the getter
					' reports for null. Reading CreatedOn gives the same result before and after,
					' but the column is no longer null.
					SetColumnValue(Columns.CreatedOn, CType(New Date(1900, 1, 1), DateTime))
				End If
			End Set
		End Property

		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' String columns need no null mapping: a null column comes back as Nothing.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim varModifiedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				' Same mapping of null to the fixed date as CreatedOn.
				If (VarModifiedOn Is Nothing) Then
					Return CType(New Date(1900, 1, 1), DateTime)
				Else
					Return CType(VarModifiedOn, DateTime)
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim varModifiedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not varModifiedOn.HasValue Then
					SetColumnValue(Columns.ModifiedOn, CType(New Date(1900, 1, 1), DateTime))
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

		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime
			Get
				Dim varDeletedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				' Same null mapping as CreatedOn; DeletedOnHasValue is the dependable test for
				' whether the column is set.
				If (VarDeletedOn Is Nothing) Then
					Return CType(New Date(1900, 1, 1), DateTime)
				Else
					Return CType(VarDeletedOn, DateTime)
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim varDeletedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				If Not value Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value And Not varDeletedOn.HasValue Then
					SetColumnValue(Columns.DeletedOn, CType(New Date(1900, 1, 1), DateTime))
				End If
			End Set
		End Property

		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property

#End Region

#Region "ForeignKey Properties"

#End Region


#Region "Inserts and Loads"

		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, ByVal varFk_FaltaFuncionario As Integer, ByVal varTemposHoras As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
			' The parameterless constructor marks the item new, so Save inserts it, and the
			' identity column supplies the primary key.
			Dim item As New VencimentosAcidentesFalta()

			' Every non-string parameter is a value type, so on this path those columns always
			' receive a concrete value; only the string columns can end up null.
			item.Fk_Vencimento = varFk_Vencimento

			item.Fk_FaltaFuncionario = varFk_FaltaFuncionario

			item.TemposHoras = varTemposHoras

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			item.DeletedOn = varDeletedOn

			item.DeletedBy = varDeletedBy

			' Saves under the web request user's name when a request context exists and otherwise
			' under the current thread principal's name, so the method works both inside and
			' outside a web request.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(ByVal varPk_VencimentoAcidenteFalta As Integer, ByVal varFk_Vencimento As Integer, ByVal varFk_FaltaFuncionario As Integer, ByVal varTemposHoras As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
			' The record is built from the parameters alone, without loading the existing row
			' first, so every column is overwritten with what is passed.
			Dim item As New VencimentosAcidentesFalta()

			item.Pk_VencimentoAcidenteFalta = varPk_VencimentoAcidenteFalta

			item.Fk_Vencimento = varFk_Vencimento

			item.Fk_FaltaFuncionario = varFk_FaltaFuncionario

			item.TemposHoras = varTemposHoras

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			item.DeletedOn = varDeletedOn

			item.DeletedBy = varDeletedBy

			' Clearing IsNew makes Save write an update for the row identified by
			' Pk_VencimentoAcidenteFalta instead of inserting a new row.
			item.IsNew = false

			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

#End Region

#Region "Columns Struct"
		''' <summary>
		''' These accessors index Schema.Columns by position, so they stay correct only while
		''' GetTableSchema adds the columns in this order.
		''' </summary>
		Public Shared ReadOnly Property Pk_VencimentoAcidenteFaltaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_FaltaFuncionarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property TemposHorasColumn() As TableSchema.TableColumn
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

		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property

		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property

		''' <summary>
		''' Column name strings used by the property getters and setters. They must match the
		''' ColumnName values in GetTableSchema, including the upper-case FK in FK_FaltaFuncionario.
		''' </summary>
		Public Structure Columns
			Public x As Integer
			Public Shared Pk_VencimentoAcidenteFalta As String = "PK_VencimentoAcidenteFalta"
			Public Shared Fk_Vencimento As String = "Fk_Vencimento"
			Public Shared Fk_FaltaFuncionario As String = "FK_FaltaFuncionario"
			Public Shared TemposHoras As String = "TemposHoras"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			Public Shared DeletedBy As String = "DeletedBy"
		End Structure

#End Region

	End Class
End Namespace
