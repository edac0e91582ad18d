' Binds the TabelaActividade table, reached through the SubSonicProviderInovarPessoal provider, to
' a SubSonic record class and a list class. Each instance constructor first calls SetSQLProps,
' which builds the four-column schema once and registers it with the provider. The constructor
' then either starts a new record or loads one. The three non-key integer columns are nullable;
' their properties read null as 0 and pair with HasValue properties that expose and control the
' null state. The shared Insert and Update helpers fill a record in memory and save it with the
' caller's identity name.
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the TabelaActividade class.
	''' </summary>
	<Serializable()>
	Public Class TabelaActividadeCollection
		Inherits ActiveList(Of TabelaActividade, TabelaActividadeCollection)
		Public Sub New()
		End Sub


		''' <summary>
		''' Prunes this list in place and returns it: an item is removed as soon as one Equals
		''' condition in wheres finds its property value different from the parameter.
		''' </summary>
		Public Function Filter() As TabelaActividadeCollection
			' Iterating backwards keeps removals from shifting items not yet checked; removing
			' index 4 of five items leaves indices 0 to 3 unchanged.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As TabelaActividade = Me(i)
				For Each col As Where In wheres
					Dim compare As Boolean = False
					' The property is found by name ignoring case, so a condition on "anocivil"
					' resolves to the AnoCivil property.
					Dim pi As System.Reflection.PropertyInfo = item.GetType.GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If (pi.CanRead) Then
						Dim val As Object = pi.GetValue(item, Nothing)
						' Only Equals conditions can remove an item; any other comparison leaves
						' compare False.
						Select Case (col.Comparison)
							Case Comparison.Equals
								If (Not Object.Equals(val, col.ParameterValue)) Then compare = True
						End Select
					End If
					If compare Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function

	End Class
	''' <summary>
	''' This is an ActiveRecord class which wraps the TabelaActividade table.
	''' </summary>
	<Serializable()>
	Public Class TabelaActividade
		Inherits ActiveRecord(Of TabelaActividade)
#Region ".ctors and Default Settings"

		''' <summary>
		''' A new record: schema ensured, SetDefaults applied, then MarkNew so a later Save treats
		''' it as new.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps()
			Me.InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Skips SetDefaults entirely; ForceDefaults runs only when the argument is True.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		Public Sub New(ByVal keyID As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		''' <summary>
		''' Loads by one named column; pass a name from the Columns structure, such as
		''' Columns.CodME.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			Me.SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub

		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

#End Region

#Region "Schema and Query Accessor"

		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' Lazy build lets shared members such as CreateQuery and the column accessors work
				' before any instance is created.
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property

		Private Shared Sub GetTableSchema()
			' The inherited IsSchemaInitialized flag makes the build run once, however many
			' constructors call it.
			If Not IsSchemaInitialized	Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("TabelaActividade", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
				schema.Columns = New TableSchema.TableColumnCollection
				schema.SchemaName = "dbo"
				'columns

				Dim colvarPkActividade As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPkActividade.ColumnName = "PK_Actividade"
				colvarPkActividade.DataType = DbType.Int32
				colvarPkActividade.MaxLength = 0
				' Auto-incremented and non-null, so Insert leaves Pk_Actividade unset and relies
				' on the table to assign it.
				colvarPkActividade.AutoIncrement = True
				colvarPkActividade.IsNullable = False
				colvarPkActividade.IsPrimaryKey = True
				colvarPkActividade.IsForeignKey = False
				colvarPkActividade.IsReadOnly = False
				schema.Columns.Add(colvarPkActividade)

				Dim colvarActividade As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarActividade.ColumnName = "Actividade"
				colvarActividade.DataType = DbType.Int32
				colvarActividade.MaxLength = 0
				colvarActividade.AutoIncrement = False
				colvarActividade.IsNullable = True
				colvarActividade.IsPrimaryKey = False
				colvarActividade.IsForeignKey = False
				colvarActividade.IsReadOnly = False
				schema.Columns.Add(colvarActividade)

				Dim colvarAnoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAnoCivil.ColumnName = "AnoCivil"
				colvarAnoCivil.DataType = DbType.Int32
				colvarAnoCivil.MaxLength = 0
				colvarAnoCivil.AutoIncrement = False
				colvarAnoCivil.IsNullable = True
				colvarAnoCivil.IsPrimaryKey = False
				colvarAnoCivil.IsForeignKey = False
				colvarAnoCivil.IsReadOnly = False
				schema.Columns.Add(colvarAnoCivil)

				Dim colvarCodME As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCodME.ColumnName = "CodME"
				colvarCodME.DataType = DbType.Int32
				colvarCodME.MaxLength = 0
				colvarCodME.AutoIncrement = False
				colvarCodME.IsNullable = True
				colvarCodME.IsPrimaryKey = False
				colvarCodME.IsForeignKey = False
				colvarCodME.IsReadOnly = False
				' Add order fixes the indices used by the shared accessors below: PK_Actividade 0,
				' Actividade 1, AnoCivil 2, CodME 3.
				schema.Columns.Add(colvarCodME)

				' Setting BaseSchema is what stops the Schema property from rebuilding on later
				' calls.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("TabelaActividade",schema)
			End If
		End Sub

		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

#End Region

#Region "Props"

		<XmlAttribute("Pk_Actividade")> _
		Public Property Pk_Actividade() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_Actividade)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_Actividade, value)
			End Set
		End Property

		<XmlAttribute("Actividade")> _
		Public Property Actividade() As Integer
			Get
				' A null Actividade reads as 0, so a stored 0 and a null are indistinguishable
				' here; ActividadeHasValue separates them.
				Return If(GetColumnValue(Of Integer?)(Columns.Actividade), 0)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Actividade, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ActividadeHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of Integer?)(Columns.Actividade) Is Nothing, False, True)
			End Get
			Set(ByVal value As Boolean)
				Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.Actividade)
				' False writes Nothing. True writes 0 only if the cell is currently null, so an
				' existing value such as 12 stays unchanged.
				If Not value Then
					SetColumnValue(Columns.Actividade, Nothing)
				ElseIf value And current Is Nothing Then
					SetColumnValue(Columns.Actividade, CType(0,Integer))
				End If
			End Set
		End Property

		<XmlAttribute("AnoCivil")> _
		Public Property AnoCivil() As Integer
			Get
				Return If(GetColumnValue(Of Integer?)(Columns.AnoCivil), 0)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.AnoCivil, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property AnoCivilHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of Integer?)(Columns.AnoCivil) Is Nothing, False, True)
			End Get
			Set(ByVal value As Boolean)
				Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.AnoCivil)
				If Not value Then
					SetColumnValue(Columns.AnoCivil, Nothing)
				ElseIf value And current Is Nothing Then
					SetColumnValue(Columns.AnoCivil, CType(0,Integer))
				End If
			End Set
		End Property

		<XmlAttribute("CodME")> _
		Public Property CodME() As Integer
			Get
				Return If(GetColumnValue(Of Integer?)(Columns.CodME), 0)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.CodME, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property CodMEHasValue() As Boolean
			Get
				Return If(GetColumnValue(Of Integer?)(Columns.CodME) Is Nothing, False, True)
			End Get
			Set(ByVal value As Boolean)
				Dim current As Integer? = GetColumnValue(Of Integer?)(Columns.CodME)
				If Not value Then
					SetColumnValue(Columns.CodME, Nothing)
				ElseIf value And current Is Nothing Then
					SetColumnValue(Columns.CodME, CType(0,Integer))
				End If
			End Set
		End Property
#End Region


#Region "Columns Struct"
		''' <summary>
		''' Holds the cell keys for GetColumnValue and SetColumnValue; each string must match the
		''' ColumnName given in GetTableSchema. The instance field x exists because a Visual Basic
		''' structure needs at least one instance member.
		''' </summary>
		Public Structure Columns

			Dim x As Integer
			Public Shared Pk_Actividade As String = "PK_Actividade"
			Public Shared Actividade As String = "Actividade"
			Public Shared AnoCivil As String = "AnoCivil"
			Public Shared CodME As String = "CodME"

		End Structure

#End Region

#Region "Shared Table Info Accessors"

		Public Shared ReadOnly Property Pk_ActividadeColumn() as TableSchema.TableColumn
			Get
				' Valid only while PK_Actividade is the first column added in GetTableSchema.
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property ActividadeColumn() as TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property AnoCivilColumn() as TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property CodMEColumn() as TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

#End Region

#Region "Helpers"
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(ByVal varActividade As Integer, ByVal varAnoCivil As Integer, ByVal varCodME As Integer)
			Dim item As New TabelaActividade()
			item.Actividade = varActividade
			item.AnoCivil = varAnoCivil
			item.CodME = varCodME
			' Uses the web request's user name when an HttpContext exists, otherwise the thread
			' principal's name.
			If (System.Web.HttpContext.Current IsNot Nothing) Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(ByVal varPk_Actividade As Integer, ByVal varActividade As Integer, ByVal varAnoCivil As Integer, ByVal varCodME As Integer)
			Dim item As New TabelaActividade()
			item.Pk_Actividade = varPk_Actividade
			item.Actividade = varActividade
			item.AnoCivil = varAnoCivil
			item.CodME = varCodME
			' With IsNew False, Save treats this unloaded object as the existing row
			' varPk_Actividade. All three nullable columns receive the passed integers, so this
			' helper cannot set any of them to null.
			item.IsNew = False
			If (System.Web.HttpContext.Current IsNot Nothing) Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
#End Region

	End Class

End Namespace
