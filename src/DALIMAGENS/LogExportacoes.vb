' Maps the LogExportacoes table, reached through the "SubSonicProviderImagens" provider, onto the
' SubSonic ActiveRecord LogExportaco, and adds a typed list for LogotiposRelatoriosEnsinoBasico
' with an in-memory Filter. The table schema is built once and lazily by GetTableSchema, which
' every constructor and the Schema property reach before any column is used. It is kept in
' BaseSchema and registered with the provider so queries can find it. Properties read and write
' values by the names held in the Columns structure, and the shared Insert and Update helpers fill
' a record and save it under the current user's name.
Option Strict On
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS
	''' <summary>
	''' Strongly-typed collection for the LogotiposRelatoriosEnsinoBasico class.
	''' </summary>
	<Serializable()> _
	Public Class LogotiposRelatoriosEnsinoBasicoCollection
		Inherits ActiveList(Of LogotiposRelatoriosEnsinoBasico, LogotiposRelatoriosEnsinoBasicoCollection)

		''' <summary>
		''' Removes, in place, every item that fails any Equals condition held in wheres, then
		''' returns this same list. Only Comparison.Equals is evaluated, so other comparison kinds
		''' never remove anything. Each Where's ColumnName must match a public instance property of
		''' the item, case-insensitively, because the PropertyInfo is used without a null check.
		''' Example: with one Where "Id" Equals 5, an item whose Id is 7 is removed and one whose Id
		''' is 5 stays.
		''' </summary>
		Public Function Filter() As LogotiposRelatoriosEnsinoBasicoCollection
			' Walks from the last index down so that removing an item does not shift the positions
			' still to be visited.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As LogotiposRelatoriosEnsinoBasico = Me(i)
				For Each wher As SubSonic.Where In Me.wheres
					Dim comparison As Boolean = False
					Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(wher.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim val As Object = pi.GetValue(item, Nothing)
						Select Case wher.Comparison
							Case SubSonic.Comparison.Equals
								' Object.Equals also compares the runtime types, so a boxed
								' Integer 5 and a Long 5 count as different, and that item would
								' be removed.
								If (Not Object.Equals(val, wher.ParameterValue)) Then
									comparison = True
								End If
							Case Else
						End Select
					End If
					If comparison Then
						Me.Remove(item)
						' The item is already gone, so its remaining Where conditions are skipped.
						Exit For
					End If
				Next
			Next
			Return Me
		End Function

	End Class

	''' <summary>
	''' An ActiveRecord class which can be used as a quick reference for KeyValue queries.
	''' </summary>
	<Serializable()> _
	Public Class LogExportaco
		Inherits ActiveRecord(Of LogExportaco)

#Region ".ctors and Default Settings"

		''' <summary>
		''' Creates an unsaved record with the in-code defaults; MarkNew makes a later Save insert a
		''' row rather than update one.
		''' </summary>
		Public Sub New()
			MyBase.New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' When useDatabaseDefaults is False, no defaults are applied at all, neither the in-code
		''' ones nor the database ones.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			MyBase.New()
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
		''' Fills the record from the row whose primary key equals keyID; MyBase.New runs implicitly
		''' before SetSQLProps.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Fills the record from a row where columnName equals columnValue, after the defaults have
		''' been set.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

		''' <summary>
		''' Shared, so any instance can trigger it; GetTableSchema does its work only on the first
		''' call.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

#End Region

#Region "Schema and Query Accessor"

		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' Builds the schema on first access, so static callers such as CreateQuery and the
				' column accessors work before any instance exists.
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property

		Private Shared Sub GetTableSchema()
			' Guards against rebuilding the schema and registering it with the provider more than
			' once.
			If Not IsSchemaInitialized Then
				Dim dbTable As New TableSchema.Table("LogExportacoes", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))

				dbTable.Columns = New TableSchema.TableColumnCollection()
				dbTable.SchemaName = "dbo"
				'Columns
				Dim colvarPk_LogExportacoes As New TableSchema.TableColumn(dbTable)
				colvarPk_LogExportacoes.ColumnName = "PK_LogExportacoes"
				colvarPk_LogExportacoes.DataType = DbType.Int32
				colvarPk_LogExportacoes.MaxLength = 0
				colvarPk_LogExportacoes.AutoIncrement = True
				colvarPk_LogExportacoes.IsNullable = False
				colvarPk_LogExportacoes.IsPrimaryKey = True
				colvarPk_LogExportacoes.IsForeignKey = False
				colvarPk_LogExportacoes.IsReadOnly = False
				' The order of these Add calls fixes the indexes used by the *Column accessors
				' below. Adding or reordering a column here shifts every later index.
				dbTable.Columns.Add(colvarPk_LogExportacoes)

				Dim colvarTipo As New TableSchema.TableColumn(dbTable)
				colvarTipo.ColumnName = "Tipo"
				colvarTipo.DataType = DbType.AnsiString
				colvarTipo.MaxLength = 500
				colvarTipo.AutoIncrement = False
				colvarTipo.IsNullable = True
				colvarTipo.IsPrimaryKey = False
				colvarTipo.IsForeignKey = False
				colvarTipo.IsReadOnly = False
				dbTable.Columns.Add(colvarTipo)

				Dim colvarFicheiro As New TableSchema.TableColumn(dbTable)
				colvarFicheiro.ColumnName = "Ficheiro"
				' Integer.MaxValue as the length leaves the binary file content without a length
				' limit on the schema side.
				colvarFicheiro.DataType = DbType.Binary
				colvarFicheiro.MaxLength = Integer.MaxValue
				colvarFicheiro.AutoIncrement = False
				colvarFicheiro.IsNullable = True
				colvarFicheiro.IsPrimaryKey = False
				colvarFicheiro.IsForeignKey = False
				colvarFicheiro.IsReadOnly = False
				dbTable.Columns.Add(colvarFicheiro)

				Dim colvarEnderecoIP As New TableSchema.TableColumn(dbTable)
				colvarEnderecoIP.ColumnName = "EnderecoIP"
				colvarEnderecoIP.DataType = DbType.AnsiString
				colvarEnderecoIP.MaxLength = 255
				colvarEnderecoIP.AutoIncrement = False
				colvarEnderecoIP.IsNullable = True
				colvarEnderecoIP.IsPrimaryKey = False
				colvarEnderecoIP.IsForeignKey = False
				colvarEnderecoIP.IsReadOnly = False
				dbTable.Columns.Add(colvarEnderecoIP)

				Dim colvarCreatedOn As New TableSchema.TableColumn(dbTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				dbTable.Columns.Add(colvarCreatedOn)

				Dim colvarCreatedBy As New TableSchema.TableColumn(dbTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 250
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				dbTable.Columns.Add(colvarCreatedBy)

				Dim colvarModifiedOn As New TableSchema.TableColumn(dbTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				dbTable.Columns.Add(colvarModifiedOn)

				Dim colvarModifiedBy As New TableSchema.TableColumn(dbTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				dbTable.Columns.Add(colvarModifiedBy)

				Dim colvarDeletedOn As New TableSchema.TableColumn(dbTable)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				dbTable.Columns.Add(colvarDeletedOn)

				Dim colvarDeletedBy As New TableSchema.TableColumn(dbTable)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				dbTable.Columns.Add(colvarDeletedBy)

				Dim colvarNomeFicheiro As New TableSchema.TableColumn(dbTable)
				colvarNomeFicheiro.ColumnName = "NomeFicheiro"
				colvarNomeFicheiro.DataType = DbType.AnsiString
				' NomeFicheiro allows 8000 characters, while Tipo allows 500 and EnderecoIP 255.
				colvarNomeFicheiro.MaxLength = 8000
				colvarNomeFicheiro.AutoIncrement = False
				colvarNomeFicheiro.IsNullable = True
				colvarNomeFicheiro.IsPrimaryKey = False
				colvarNomeFicheiro.IsForeignKey = False
				colvarNomeFicheiro.IsReadOnly = False
				dbTable.Columns.Add(colvarNomeFicheiro)

				' BaseSchema is set before registration, so the Schema property sees the table
				' once this block has run.
				BaseSchema = dbTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderImagens").AddSchema("LogExportacoes", dbTable)
			End If
		End Sub

		Public Shared Function CreateQuery() As Query
			' Goes through Schema, so the table is built if it has not been yet.
			Return New Query(Schema)
		End Function

#End Region

#Region "Props"

		<XmlAttribute("Pk_LogExportacoes")> _
		Public Property Pk_LogExportacoes() As Integer
			Get
				' Values are read by the column names in Columns, which must match the ColumnName
				' strings set in GetTableSchema.
				Return GetColumnValue(Of Integer)(Columns.Pk_LogExportacoes)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_LogExportacoes, value)
			End Set
		End Property

		<XmlAttribute("Tipo")> _
		Public Property Tipo() As String
			Get
				Return GetColumnValue(Of String)(Columns.Tipo)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Tipo, value)
			End Set
		End Property

		<XmlAttribute("Ficheiro")> _
		Public Property Ficheiro() As Byte()
			Get
				Return GetColumnValue(Of Byte())(Columns.Ficheiro)
			End Get
			Set(ByVal value As Byte())
				SetColumnValue(Columns.Ficheiro, value)
			End Set
		End Property

		<XmlAttribute("EnderecoIP")> _
		Public Property EnderecoIP() As String
			Get
				Return GetColumnValue(Of String)(Columns.EnderecoIP)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.EnderecoIP, value)
			End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' A null CreatedOn is returned as 1900-01-01, so a stored 1900-01-01 and a null
				' look the same here; use CreatedOnHasValue to tell them apart.
				Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not val.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return val.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Setting False stores null. Setting True fills in 1900-01-01 only when the column
				' is empty, so an existing date is kept.
				Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And (Not val.HasValue) Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				' Same null-to-1900-01-01 mapping as CreatedOn.
				Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not val.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return val.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Same rules as CreatedOnHasValue: False clears the column, and True sets
				' 1900-01-01 only if it is empty.
				Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And (Not val.HasValue) Then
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

		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime
			Get
				' Same null-to-1900-01-01 mapping as CreatedOn.
				Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If Not val.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return val.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Same rules as CreatedOnHasValue, applied to DeletedOn.
				Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If Not value Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value And (Not val.HasValue) Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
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

		<XmlAttribute("NomeFicheiro")> _
		Public Property NomeFicheiro() As String
			Get
				Return GetColumnValue(Of String)(Columns.NomeFicheiro)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NomeFicheiro, value)
			End Set
		End Property

#End Region



#Region "Typed Columns"


		''' <summary>
		''' The DateTime parameters are not nullable, so this helper always writes a date into
		''' CreatedOn, ModifiedOn and DeletedOn and cannot leave them null.
		''' </summary>
		Public Shared Sub Insert(ByVal varTipo As String, ByVal varFicheiro() As Byte, ByVal varEnderecoIP As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varNomeFicheiro As String)
			Dim item As New LogExportaco()

			item.Tipo = varTipo

			item.Ficheiro = varFicheiro

			item.EnderecoIP = varEnderecoIP

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			item.DeletedOn = varDeletedOn

			item.DeletedBy = varDeletedBy

			item.NomeFicheiro = varNomeFicheiro

			' Inside a web request the request user's name is passed to Save; elsewhere the thread
			' principal's name is used.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		Public Shared Sub Update(ByVal varPk_LogExportacoes As Integer, ByVal varTipo As String, ByVal varFicheiro() As Byte, ByVal varEnderecoIP As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varNomeFicheiro As String)
			' The row is not read first; the record is built from the arguments alone.
			Dim item As New LogExportaco()

			item.Pk_LogExportacoes = varPk_LogExportacoes

			item.Tipo = varTipo

			item.Ficheiro = varFicheiro

			item.EnderecoIP = varEnderecoIP

			item.CreatedOn = varCreatedOn

			item.CreatedBy = varCreatedBy

			item.ModifiedOn = varModifiedOn

			item.ModifiedBy = varModifiedBy

			item.DeletedOn = varDeletedOn

			item.DeletedBy = varDeletedBy

			item.NomeFicheiro = varNomeFicheiro

			' IsNew = False makes Save treat the record as the existing row keyed by
			' varPk_LogExportacoes rather than insert a new one.
			item.IsNew = False

			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

#End Region

#Region "Columns Struct"

		Public Shared ReadOnly Property Pk_LogExportacoesColumn() As TableSchema.TableColumn
			Get
				' Indexes follow the Add order in GetTableSchema; for example, index 0 is
				' PK_LogExportacoes and index 4 is CreatedOn.
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property FicheiroColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property EnderecoIPColumn() As TableSchema.TableColumn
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

		Public Shared ReadOnly Property NomeFicheiroColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property


#End Region
		''' <summary>
		''' Column names used by the properties and by queries. Each string must equal the matching
		''' ColumnName in GetTableSchema.
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' A Visual Basic Structure must declare at least one instance member, and this field
			''' meets that requirement.
			''' </summary>
			Dim x As Integer
			''' <summary>
			''' The stored name is "PK_LogExportacoes" with a capital K, while the property and its
			''' XML attribute use "Pk_LogExportacoes".
			''' </summary>
			Public Shared Pk_LogExportacoes As String = "PK_LogExportacoes"
			Public Shared Tipo As String = "Tipo"
			Public Shared Ficheiro As String = "Ficheiro"
			Public Shared EnderecoIP As String = "EnderecoIP"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			Public Shared DeletedBy As String = "DeletedBy"
			Public Shared NomeFicheiro As String = "NomeFicheiro"

		End Structure

	End Class


End Namespace
