Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
	<Serializable()> _
	Public Class VencimentosColaboracaoTecnicaCollection
		Inherits ActiveList(of VencimentosColaboracaoTecnica, VencimentosColaboracaoTecnicaCollection)
		''' <summary>
		''' Narrows the already loaded list in place and returns the same instance, not a copy.
		''' Under an Equals condition, an item is removed when its property value differs from the
		''' condition's ParameterValue, so only equal items survive. Conditions with any other
		''' Comparison never remove anything.
		''' </summary>
		Public Function Filter() as VencimentosColaboracaoTecnicaCollection
			' Walks from the last index down to zero, so removing the current item shifts only
			' positions already visited. For a list of 3 items, i takes the values 2, 1 and 0, and
			' a removal at 2 leaves indices 0 and 1 unchanged.
			for i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As VencimentosColaboracaoTecnica = Me(i)
				' Each item is checked against every condition in Wheres. The first condition that
				' rejects it removes it.
				For Each where As SubSonic.Where In Wheres
					' The flag is reset for each condition, so a rejection from one condition does
					' not carry over to the next.
					Dim isMatch As Boolean = False
					
					' The property is looked up by the ColumnName text of the condition, ignoring case,
					' through reflection on the item's runtime type.
					Dim propInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If propInfo.CanRead Then
						' The value is read boxed as Object. A nullable column that holds no value
						' yields Nothing here.
						Dim propertyValue As Object = propInfo.GetValue(item, Nothing)
						
						' Only the Equals comparison is evaluated. Every other Comparison leaves
						' isMatch False and keeps the item.
						Select Case where.Comparison
						Case SubSonic.Comparison.Equals
							' Object.Equals also treats two Nothing values as equal and compares
							' boxed values by type and content. A boxed Integer 5 therefore
							' differs from a Long 5, which removes the item.
							If Not Object.Equals(propertyValue, where.ParameterValue) Then
								isMatch = True
							End If
						End Select
					End If
					' Once the item is removed, no further conditions are tested for it. Exit For
					' leaves only the inner loop, so the outer loop moves on to index i - 1.
					If isMatch Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			Return Me
		End Function
	End Class
	''' <summary>
	''' This is an ActiveRecord class which wraps the VencimentosColaboracaoTecnica table.
	''' </summary>
	<Serializable()> _
	Public Class VencimentosColaboracaoTecnica
		Inherits ActiveRecord(Of VencimentosColaboracaoTecnica)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved record with the class's default values applied. The schema is set up
		''' before the defaults because they are resolved against its columns.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Creates an unsaved record. When the flag is True, ForceDefaults is called in place of
		''' the SetDefaults path that the parameterless constructor uses. When it is False, no
		''' defaults are applied at all.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults as Boolean)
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
		''' Loads an existing row by primary key value. The schema must already exist, so
		''' SetSQLProps runs first.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		 
		''' <summary>
		''' Loads a row whose named column equals columnValue. The name is matched against the
		''' schema's column names, such as the strings in Columns.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Every constructor and the Schema property route through here. Repeated calls are cheap
		''' because GetTableSchema returns at once after the first build.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		
		#Region "Schema and Query Accessor"
		
		''' <summary>
		''' Builds the schema lazily on first access, so static members such as CreateQuery and the
		''' typed column properties work before any instance exists.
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
		''' Runs the full build only while IsSchemaInitialized is False. It defines ten columns in a
		''' fixed order and then publishes the result both to BaseSchema and to the provider.
		''' </summary>
		Private Shared Sub GetTableSchema()
			if not IsSchemaInitialized then
				'Schema declaration
				Dim schema As TableSchema.Table = new TableSchema.Table("VencimentosColaboracaoTecnica", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
				schema.Columns = new TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				
				'columns
				Dim colvarPk_VencimentoColaboracaoTecnica As new TableSchema.TableColumn(schema)
				colvarPk_VencimentoColaboracaoTecnica.ColumnName = "PK_VencimentoColaboracaoTecnica"
				colvarPk_VencimentoColaboracaoTecnica.DataType = DbType.Int32
				colvarPk_VencimentoColaboracaoTecnica.MaxLength = 0
				' The primary key is marked auto-increment, so its value comes from the database
				' on insert rather than from the caller.
				colvarPk_VencimentoColaboracaoTecnica.AutoIncrement = True
				colvarPk_VencimentoColaboracaoTecnica.IsNullable = False
				colvarPk_VencimentoColaboracaoTecnica.IsPrimaryKey = True
				colvarPk_VencimentoColaboracaoTecnica.IsForeignKey = False
				colvarPk_VencimentoColaboracaoTecnica.IsReadOnly = False
				' The order of these Add calls fixes the column indexes. The typed column
				' properties at the end of the class depend on these positions, with this key at
				' index 0 and DeletedBy at index 9.
				schema.Columns.Add(colvarPk_VencimentoColaboracaoTecnica)
				
				Dim colvarFk_Vencimento As new TableSchema.TableColumn(schema)
				colvarFk_Vencimento.ColumnName = "FK_Vencimento"
				colvarFk_Vencimento.DataType = DbType.Int32
				colvarFk_Vencimento.MaxLength = 0
				colvarFk_Vencimento.AutoIncrement = False
				colvarFk_Vencimento.IsNullable = True
				colvarFk_Vencimento.IsPrimaryKey = False
				colvarFk_Vencimento.IsForeignKey = False
				colvarFk_Vencimento.IsReadOnly = False
				schema.Columns.Add(colvarFk_Vencimento)
				
				Dim colvarValorFixo As new TableSchema.TableColumn(schema)
				colvarValorFixo.ColumnName = "ValorFixo"
				colvarValorFixo.DataType = DbType.Double
				colvarValorFixo.MaxLength = 0
				colvarValorFixo.AutoIncrement = False
				colvarValorFixo.IsNullable = True
				colvarValorFixo.IsPrimaryKey = False
				colvarValorFixo.IsForeignKey = False
				colvarValorFixo.IsReadOnly = False
				schema.Columns.Add(colvarValorFixo)
				
				Dim colvarValorFixoR As new TableSchema.TableColumn(schema)
				colvarValorFixoR.ColumnName = "ValorFixoR"
				colvarValorFixoR.DataType = DbType.Double
				colvarValorFixoR.MaxLength = 0
				colvarValorFixoR.AutoIncrement = False
				colvarValorFixoR.IsNullable = True
				colvarValorFixoR.IsPrimaryKey = False
				colvarValorFixoR.IsForeignKey = False
				colvarValorFixoR.IsReadOnly = False
				schema.Columns.Add(colvarValorFixoR)
				
				Dim colvarCreatedOn As new TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				schema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As new TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				' MaxLength 250 applies to each of the three AnsiString audit name columns. The
				' date and number columns use 0 instead.
				colvarCreatedBy.MaxLength = 250
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As new TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As new TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schema.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As new TableSchema.TableColumn(schema)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				schema.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As new TableSchema.TableColumn(schema)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				schema.Columns.Add(colvarDeletedBy)
				
				' BaseSchema is assigned before provider registration, so the Schema property
				' returns this table from here on.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("VencimentosColaboracaoTecnica",schema)
			End If
		End Sub
		
		Public Shared Function CreateQuery() As Query
			' Each call returns a new Query bound to the shared schema. Callers add conditions to
			' it without affecting other queries.
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		  
		<XmlAttribute("Pk_VencimentoColaboracaoTecnica")> _
		Public Property Pk_VencimentoColaboracaoTecnica As Integer
			Get
				' The key is read as a plain Integer with no null check, unlike the nullable
				' columns below.
				Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoColaboracaoTecnica)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_VencimentoColaboracaoTecnica, value)
			End Set
		End Property
		  
		<XmlAttribute("Fk_Vencimento")> _
		Public Property Fk_Vencimento As Integer
			Get
				' A null FK_Vencimento reads as 0. Fk_VencimentoHasValue is the only way to tell a
				' stored 0 from a null.
				Dim Result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
				If Result.HasValue Then Return Result.Value Else Return 0
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Vencimento, value)
			End Set
		End Property
		''' <summary>
		''' Marked XmlIgnore, so the null flag is not serialized. Only the value attribute is
		''' written, and it carries 0 for null.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_VencimentoHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento).HasValue Then Return True Else Return False
			End Get
			Set(ByVal value As Boolean)
				Dim Result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
				' Setting the flag to False stores Nothing, making the column null. Setting it to
				' True writes 0 only when the column is currently null, so an existing value such
				' as 42 is kept.
				If value = False Then
					SetColumnValue(Columns.Fk_Vencimento, Nothing)
				ElseIf value = True And Not Result.HasValue Then
					SetColumnValue(Columns.Fk_Vencimento, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("ValorFixo")> _
		Public Property ValorFixo As Double
			Get
				' The nullable Double reads back as 0 when null, which looks the same as a stored
				' 0.0. ValorFixoHasValue separates the two cases.
				Dim Result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo)
				If Result.HasValue Then Return Result.Value Else Return 0
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorFixo, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ValorFixoHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo).HasValue Then Return True Else Return False
			End Get
			Set(ByVal value As Boolean)
				Dim Result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo)
				If value = False Then
					SetColumnValue(Columns.ValorFixo, Nothing)
				ElseIf value = True And Not Result.HasValue Then
					SetColumnValue(Columns.ValorFixo, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("ValorFixoR")> _
		Public Property ValorFixoR As Double
			Get
				Dim Result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixoR)
				If Result.HasValue Then Return Result.Value Else Return 0
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorFixoR, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ValorFixoRHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixoR).HasValue Then Return True Else Return False
			End Get
			Set(ByVal value As Boolean)
				Dim Result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixoR)
				If value = False Then
					SetColumnValue(Columns.ValorFixoR, Nothing)
				ElseIf value = True And Not Result.HasValue Then
					SetColumnValue(Columns.ValorFixoR, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				Dim Result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				' A null CreatedOn reads back as the fixed DateTime built here. CreatedOnHasValue
				' is the reliable test for null.
				If Result.HasValue Then Return Result.Value Else Return New DateTime(1900, 1, 1)
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then Return True Else Return False
			End Get
			Set(ByVal value As Boolean)
				Dim Result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If value = False Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value = True And Not Result.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				' The string columns return whatever GetColumnValue yields for a null column, with
				' no substitute value and no HasValue companion.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				Dim Result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Result.HasValue Then Return Result.Value Else Return New DateTime(1900, 1, 1)
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then Return True Else Return False
			End Get
			Set(ByVal value As Boolean)
				Dim Result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If value = False Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value = True And Not Result.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn As DateTime
			Get
				Dim Result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If Result.HasValue Then Return Result.Value Else Return New DateTime(1900, 1, 1)
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property DeletedOnHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then Return True Else Return False
			End Get
			Set(ByVal value As Boolean)
				Dim Result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If value = False Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value = True And Not Result.HasValue Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property
		
		#End Region
		
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names as shared strings for GetColumnValue, SetColumnValue and
		''' LoadByParam. The casing of each string matches the schema, for example
		''' "PK_VencimentoColaboracaoTecnica".
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' A Visual Basic structure must declare at least one instance member, which this field
			''' provides. Nothing else in the class reads it.
			''' </summary>
			Public x As Integer
			Public Shared Pk_VencimentoColaboracaoTecnica As String = "PK_VencimentoColaboracaoTecnica"
			Public Shared Fk_Vencimento As String = "FK_Vencimento"
			Public Shared ValorFixo As String = "ValorFixo"
			Public Shared ValorFixoR As String = "ValorFixoR"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			Public Shared DeletedBy As String = "DeletedBy"
		End Structure
		
		#End Region
		
		
		#Region "Create, Update & Delete"
		''' <summary>
		''' Insert an instance of VencimentosColaboracaoTecnica object into the database
		''' </summary>
		Public Shared Sub Insert(varFk_Vencimento As Integer,varValorFixo As Double,varValorFixoR As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
			' The parameterless constructor marks the record new, so Save inserts a row and the
			' auto-increment key is assigned by the database. Every nullable column receives a
			' concrete value here, because the typed parameters cannot carry null.
			Dim item As New VencimentosColaboracaoTecnica()
			
			item.Fk_Vencimento = varFk_Vencimento
			
			item.ValorFixo = varValorFixo
			
			item.ValorFixoR = varValorFixoR
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
			' Save takes a user name, preferring the web request's identity when an HttpContext
			' exists and otherwise using the thread's current principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Update an instance of VencimentosColaboracaoTecnica object in the database
		''' </summary>
		Public Shared Sub Update(varPk_VencimentoColaboracaoTecnica As Integer,varFk_Vencimento As Integer,varValorFixo As Double,varValorFixoR As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
			' Update does not load the existing row. It builds a record from the arguments alone,
			' and every column, including the audit columns, is written from the values passed in.
			Dim item As New VencimentosColaboracaoTecnica()
			
				item.Pk_VencimentoColaboracaoTecnica = varPk_VencimentoColaboracaoTecnica
				
				item.Fk_Vencimento = varFk_Vencimento
				
				item.ValorFixo = varValorFixo
				
				item.ValorFixoR = varValorFixoR
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
				item.DeletedOn = varDeletedOn
				
				item.DeletedBy = varDeletedBy
				
			' Clearing IsNew makes Save issue an update keyed on
			' varPk_VencimentoColaboracaoTecnica instead of an insert.
			item.IsNew = false
			
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		
		#Region "Typed Columns"
		
		
		''' <summary>
		''' Each typed column property reads a fixed index in Schema.Columns. Reordering the Add
		''' calls in GetTableSchema would make these return the wrong columns.
		''' </summary>
		Public Shared ReadOnly Property Pk_VencimentoColaboracaoTecnicaColumn() As TableSchema.TableColumn
			Get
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
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				' DeletedBy is the tenth and last column added, so it sits at index 9.
				Return Schema.Columns(9)
			End Get
		End Property
		
		#End Region
	End Class
End Namespace
