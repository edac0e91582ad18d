' Maps one row of the VencimentosBaseFaltasInjustificadas table, reached through the
' "SubSonicProviderInovarPessoal" provider, onto a SubSonic ActiveRecord. The table schema is
' built once, on first need, by GetTableSchema. It is kept in BaseSchema and registered with the
' provider, and every constructor calls SetSQLProps first so the schema exists before any column
' is touched or any load runs. Typed properties read and write through GetColumnValue and
' SetColumnValue, keyed by the names in the Columns structure. Each nullable column also has a
' HasValue companion, because its typed getter turns NULL into a placeholder. The shared Insert
' and Update methods fill a fresh instance with every column and save it under the current user's
' name.
Imports System
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
	#Region "VencimentosBaseFaltasInjustificada Class"
	''' <summary>
	''' Represents a record in the 'VencimentosBaseFaltasInjustificadas' table.
	''' </summary>
	<Serializable()> _
	Public Class VencimentosBaseFaltasInjustificada
	Inherits SubSonic.ActiveRecord(of VencimentosBaseFaltasInjustificada)

		#Region ".ctors and Default Settings"

		''' <summary>
		''' Order matters: the schema must exist before SetDefaults can apply column defaults, and
		''' MarkNew comes last so a later Save inserts a row instead of updating one.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' With False no defaults are applied at all; with True ForceDefaults applies them. In both
		''' cases the record is marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub

		''' <summary>
		''' Used by every constructor except the Boolean one, which chooses between ForceDefaults
		''' and no defaults instead.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads the row whose primary key is keyID through the base class, after the schema is
		''' ready and defaults are set.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' columnName should be one of the strings in the Columns structure, since those are the
		''' names the schema knows.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

		''' <summary>
		''' Can be called on every construction, because GetTableSchema does nothing once
		''' IsSchemaInitialized is true.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

	#End Region

		#Region "Schema and Query Accessor"

		''' <summary>
		''' Builds the schema lazily, so a shared caller such as CreateQuery or the XColumn
		''' properties works even before any instance has been constructed.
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
		''' The order of the Columns.Add calls below fixes the column indexes used by the XColumn
		''' properties (PK is 0 and ModifiedBy is 7), so reordering them breaks those properties.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As New TableSchema.Table("VencimentosBaseFaltasInjustificadas", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns

				Dim colvarPk_VencimentoBaseFaltaInjustificada As New TableSchema.TableColumn(schema)
				colvarPk_VencimentoBaseFaltaInjustificada.ColumnName = "PK_VencimentoBaseFaltaInjustificada"
				colvarPk_VencimentoBaseFaltaInjustificada.DataType = DbType.Int32
				colvarPk_VencimentoBaseFaltaInjustificada.MaxLength = 0
				' Because the key is auto-incremented, Insert never sets it and the database
				' assigns it.
				colvarPk_VencimentoBaseFaltaInjustificada.AutoIncrement = True
				colvarPk_VencimentoBaseFaltaInjustificada.IsNullable = False
				colvarPk_VencimentoBaseFaltaInjustificada.IsPrimaryKey = True
				colvarPk_VencimentoBaseFaltaInjustificada.IsForeignKey = False
				colvarPk_VencimentoBaseFaltaInjustificada.IsReadOnly = False
				schema.Columns.Add(colvarPk_VencimentoBaseFaltaInjustificada)

				Dim colvarFk_Vencimento As New TableSchema.TableColumn(schema)
				colvarFk_Vencimento.ColumnName = "FK_Vencimento"
				colvarFk_Vencimento.DataType = DbType.Int32
				colvarFk_Vencimento.MaxLength = 0
				colvarFk_Vencimento.AutoIncrement = False
				colvarFk_Vencimento.IsNullable = True
				colvarFk_Vencimento.IsPrimaryKey = False
				' The schema records no foreign-key relation for this column, so nothing here
				' checks that the value refers to an existing row.
				colvarFk_Vencimento.IsForeignKey = False
				colvarFk_Vencimento.IsReadOnly = False
				schema.Columns.Add(colvarFk_Vencimento)

				Dim colvarFk_FaltaFuncionario As New TableSchema.TableColumn(schema)
				colvarFk_FaltaFuncionario.ColumnName = "FK_FaltaFuncionario"
				colvarFk_FaltaFuncionario.DataType = DbType.Int32
				colvarFk_FaltaFuncionario.MaxLength = 0
				colvarFk_FaltaFuncionario.AutoIncrement = False
				colvarFk_FaltaFuncionario.IsNullable = True
				colvarFk_FaltaFuncionario.IsPrimaryKey = False
				colvarFk_FaltaFuncionario.IsForeignKey = False
				colvarFk_FaltaFuncionario.IsReadOnly = False
				schema.Columns.Add(colvarFk_FaltaFuncionario)

				Dim colvarTemposHoras As New TableSchema.TableColumn(schema)
				colvarTemposHoras.ColumnName = "TemposHoras"
				colvarTemposHoras.DataType = DbType.Double
				colvarTemposHoras.MaxLength = 0
				colvarTemposHoras.AutoIncrement = False
				colvarTemposHoras.IsNullable = True
				colvarTemposHoras.IsPrimaryKey = False
				colvarTemposHoras.IsForeignKey = False
				colvarTemposHoras.IsReadOnly = False
				schema.Columns.Add(colvarTemposHoras)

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
				' Both audit-name columns are ANSI strings limited to 255 characters in the
				' schema.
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

				' BaseSchema is what the Schema property returns, and the provider registration
				' lets queries built through that provider resolve this table by name.
				BaseSchema = schema
				'add this schema to the provider
				DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("VencimentosBaseFaltasInjustificadas", schema)
			End If
		End Sub

	#End Region

		#Region "Query Accessor"

		''' <summary>
		''' Returns a new query over this table, using the lazily built schema.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

	#End Region

		#Region "Properties"

		<XmlAttribute("Pk_VencimentoBaseFaltaInjustificada")> _
		Public Property Pk_VencimentoBaseFaltaInjustificada() As Integer
			Get
				' The key column is not nullable, so it is read directly as Integer, without the
				' HasValue handling used below.
				Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoBaseFaltaInjustificada)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_VencimentoBaseFaltaInjustificada, value)
			End Set
		End Property

		<XmlAttribute("Fk_Vencimento")> _
		Public Property Fk_Vencimento() As Integer
			Get
				' NULL and a stored 0 both read as 0 here. Use Fk_VencimentoHasValue to tell them
				' apart.
				Dim ret As System.Nullable(Of Integer)
				ret = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
				If ret.HasValue Then
					Return ret.Value
				Else
					Return 0
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Vencimento, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property Fk_VencimentoHasValue() As Boolean
			Get
				Dim ret As System.Nullable(Of Integer)
				ret = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
				Return (ret.HasValue)
			End Get
			Set(ByVal value As Boolean)
				Dim ret As System.Nullable(Of Integer)
				ret = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
				If Not value Then
					SetColumnValue(Columns.Fk_Vencimento, Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.Fk_Vencimento, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Fk_FaltaFuncionario")> _
		Public Property Fk_FaltaFuncionario() As Integer
			Get
				' Same NULL-to-0 rule as Fk_Vencimento.
				Dim ret As System.Nullable(Of Integer)
				ret = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FaltaFuncionario)
				If ret.HasValue Then
					Return ret.Value
				Else
					Return 0
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_FaltaFuncionario, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property Fk_FaltaFuncionarioHasValue() As Boolean
			Get
				Dim ret As System.Nullable(Of Integer)
				ret = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FaltaFuncionario)
				Return (ret.HasValue)
			End Get
			Set(ByVal value As Boolean)
				' Same rule as Fk_VencimentoHasValue: False clears the column to NULL, and True
				' fills in 0 only when it is empty.
				Dim ret As System.Nullable(Of Integer)
				ret = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FaltaFuncionario)
				If Not value Then
					SetColumnValue(Columns.Fk_FaltaFuncionario, Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.Fk_FaltaFuncionario, 0)
				End If
			End Set
		End Property

		<XmlAttribute("TemposHoras")> _
		Public Property TemposHoras() As Double
			Get
				' A NULL hour count reads as 0.0, the same as a stored zero. TemposHorasHasValue
				' is the only way to tell them apart.
				Dim ret As System.Nullable(Of Double)
				ret = GetColumnValue(Of System.Nullable(Of Double))(Columns.TemposHoras)
				If ret.HasValue Then
					Return ret.Value
				Else
					Return 0
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.TemposHoras, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property TemposHorasHasValue() As Boolean
			Get
				Dim ret As System.Nullable(Of Double)
				ret = GetColumnValue(Of System.Nullable(Of Double))(Columns.TemposHoras)
				Return (ret.HasValue)
			End Get
			Set(ByVal value As Boolean)
				' Setting True on a NULL column stores 0.0, and setting False clears it to NULL.
				Dim ret As System.Nullable(Of Double)
				ret = GetColumnValue(Of System.Nullable(Of Double))(Columns.TemposHoras)
				If Not value Then
					SetColumnValue(Columns.TemposHoras, Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.TemposHoras, 0)
				End If
			End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' A NULL creation time reads as a fixed placeholder DateTime rather than failing,
				' so check CreatedOnHasValue before trusting it.
				Dim ret As System.Nullable(Of DateTime)
				ret = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				If ret.HasValue Then
					Return ret.Value
				Else
					Return New System.DateTime(1900, 1, 1)
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Dim ret As System.Nullable(Of DateTime)
				ret = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				Return (ret.HasValue)
			End Get
			Set(ByVal value As Boolean)
				' Setting True on a NULL column stores the same placeholder DateTime that the
				' getter returns for NULL.
				Dim ret As System.Nullable(Of DateTime)
				ret = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.CreatedOn, New System.DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' Unlike the value-type columns, strings need no HasValue companion, and the
				' column value is returned as-is.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				' Same placeholder rule as CreatedOn.
				Dim ret As System.Nullable(Of DateTime)
				ret = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				If ret.HasValue Then
					Return ret.Value
				Else
					Return New System.DateTime(1900, 1, 1)
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Dim ret As System.Nullable(Of DateTime)
				ret = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				Return (ret.HasValue)
			End Get
			Set(ByVal value As Boolean)
				' Setting True on a NULL column writes the placeholder DateTime, and setting False
				' clears it to NULL.
				Dim ret As System.Nullable(Of DateTime)
				ret = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not ret.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New System.DateTime(1900, 1, 1))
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

		#Region "Shared Methods"

		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, ByVal varFk_FaltaFuncionario As Integer, ByVal varTemposHoras As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			' The parameters are not nullable types, so a row inserted this way gets a value in
			' every column and never NULL. Pass 0 or a placeholder where a null was meant.
			Dim item As New VencimentosBaseFaltasInjustificada()

			item.Fk_Vencimento = varFk_Vencimento

			item.Fk_FaltaFuncionario = varFk_FaltaFuncionario

			item.TemposHoras = varTemposHoras

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			' Save is given the user name of the current web request's user when running under an
			' HTTP context, and otherwise the current thread principal's name.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(ByVal varPk_VencimentoBaseFaltaInjustificada As Integer, ByVal varFk_Vencimento As Integer, ByVal varFk_FaltaFuncionario As Integer, ByVal varTemposHoras As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			' The row is not loaded first. Every column is overwritten from the parameters, so the
			' caller must supply current values even for fields that are not changing.
			Dim item As New VencimentosBaseFaltasInjustificada()

			item.Pk_VencimentoBaseFaltaInjustificada = varPk_VencimentoBaseFaltaInjustificada

			item.Fk_Vencimento = varFk_Vencimento

			item.Fk_FaltaFuncionario = varFk_FaltaFuncionario

			item.TemposHoras = varTemposHoras

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			' The parameterless constructor marked the record new. Clearing IsNew makes Save
			' update the row identified by the key set above instead of inserting a new one.
			item.IsNew = False
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

	#End Region

		#Region "Columns Struct"

		''' <summary>
		''' Each accessor reads the schema by position, so the index must match the order in
		''' GetTableSchema; for example, index 3 is TemposHoras.
		''' </summary>
		Public Shared ReadOnly Property Pk_VencimentoBaseFaltaInjustificadaColumn() As TableSchema.TableColumn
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

		''' <summary>
		''' Holds the database column names used as keys by GetColumnValue, SetColumnValue and
		''' LoadByParam.
		''' </summary>
		Public Structure Columns

			Public x As Integer

			''' <summary>
			''' Each string must match the ColumnName given in GetTableSchema, including case, such
			''' as "PK_" and "FK_" versus the property names.
			''' </summary>
			Public Shared Pk_VencimentoBaseFaltaInjustificada As String = "PK_VencimentoBaseFaltaInjustificada"

			Public Shared Fk_Vencimento As String = "FK_Vencimento"

			Public Shared Fk_FaltaFuncionario As String = "FK_FaltaFuncionario"

			Public Shared TemposHoras As String = "TemposHoras"

			Public Shared CreatedOn As String = "CreatedOn"

			Public Shared CreatedBy As String = "CreatedBy"

			Public Shared ModifiedOn As String = "ModifiedOn"

			Public Shared ModifiedBy As String = "ModifiedBy"

		End Structure

	#End Region

	End Class
	#End Region
End Namespace
