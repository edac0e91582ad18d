' Maps one row of the dbo P_DatasBloqueamentoPropostasAvaliacaoIntercalar table onto a SubSonic
' ActiveRecord holding a turma key, three period dates and audit fields. Every constructor first
' calls SetSQLProps, so the shared table schema is built and registered with the
' SubSonicProviderEnsinoBasico provider before any column value is read or written. The typed
' properties read and write values through the names in the Columns structure and turn database
' nulls into 0 or 1 January 1900, while the companion HasValue properties expose and control the
' real null state. The shared Insert and Update build a record from loose arguments and save it
' under the current user's name. The typed column accessors depend on the order in which
' GetTableSchema adds columns.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' A class which represents the P_DatasBloqueamentoPropostasAvaliacaoIntercalar table in the SubSonicProviderEnsinoBasico Database.
	''' </summary>
	<Serializable()> _
	Public Class DatasBloqueamentoPropostasAvaliacaoIntercalar
		Inherits ActiveRecord(Of DatasBloqueamentoPropostasAvaliacaoIntercalar)
		
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved record with class-level defaults, and MarkNew makes a later Save
		''' insert a row rather than update one.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
	    
		''' <summary>
		''' When useDatabaseDefaults is False, no defaults are applied at all, unlike the
		''' parameterless constructor, which always runs SetDefaults.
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
		''' SetSQLProps runs before LoadByKey so the schema is in place before the row is looked up
		''' by its primary key value.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads the row whose column named columnName equals columnValue; pass one of the Columns
		''' names, for example Columns.Fk_Turma, so the name matches the schema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' This is the shared entry point that every constructor and the Schema property use to
		''' make sure the table definition exists.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
			
		End Sub
		
		''' <summary>
		''' Builds the schema lazily on first access, so CreateQuery and the typed column accessors
		''' work even before any instance has been constructed.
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
			
			' The definition is built only once, and later calls leave BaseSchema and the provider
			' registration untouched.
			If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schema As New TableSchema.Table("P_DatasBloqueamentoPropostasAvaliacaoIntercalar", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
			' Columns are appended in a fixed order, and the Typed Columns region reads
			' Schema.Columns by index 0 to 8. Adding, removing or reordering a column here must be
			' mirrored there and in the Columns structure.
			schema.Columns = New TableSchema.TableColumnCollection()
			schema.SchemaName = "dbo"
			'columns
			
				Dim colvarPkDatasBloqueamentoPropostasAvaliacaoIntercalar As New TableSchema.TableColumn(schema)
				colvarPkDatasBloqueamentoPropostasAvaliacaoIntercalar.ColumnName = "PK_DatasBloqueamentoPropostasAvaliacaoIntercalar"
				colvarPkDatasBloqueamentoPropostasAvaliacaoIntercalar.DataType = DbType.Int32
				colvarPkDatasBloqueamentoPropostasAvaliacaoIntercalar.MaxLength = 0
				' The database generates the key, so Insert never sets it, while Update needs the
				' caller to supply it.
				colvarPkDatasBloqueamentoPropostasAvaliacaoIntercalar.AutoIncrement = true
				colvarPkDatasBloqueamentoPropostasAvaliacaoIntercalar.IsNullable = false
				colvarPkDatasBloqueamentoPropostasAvaliacaoIntercalar.IsPrimaryKey = true
				colvarPkDatasBloqueamentoPropostasAvaliacaoIntercalar.IsForeignKey = false
				colvarPkDatasBloqueamentoPropostasAvaliacaoIntercalar.IsReadOnly = false
				
				schema.Columns.Add(colvarPkDatasBloqueamentoPropostasAvaliacaoIntercalar)
				
				Dim colvarFkTurma As New TableSchema.TableColumn(schema)
				colvarFkTurma.ColumnName = "FK_Turma"
				colvarFkTurma.DataType = DbType.Int32
				colvarFkTurma.MaxLength = 0
				colvarFkTurma.AutoIncrement = false
				' FK_Turma may be null, which is why the Fk_Turma property must substitute 0 and
				' Fk_TurmaHasValue exists.
				colvarFkTurma.IsNullable = true
				colvarFkTurma.IsPrimaryKey = false
				colvarFkTurma.IsForeignKey = false
				colvarFkTurma.IsReadOnly = false
				
				schema.Columns.Add(colvarFkTurma)
				
				Dim colvarData1Periodo As New TableSchema.TableColumn(schema)
				colvarData1Periodo.ColumnName = "Data1Periodo"
				colvarData1Periodo.DataType = DbType.DateTime
				colvarData1Periodo.MaxLength = 0
				colvarData1Periodo.AutoIncrement = false
				' All five date columns are nullable, and each of their properties returns 1
				' January 1900 in place of a null.
				colvarData1Periodo.IsNullable = true
				colvarData1Periodo.IsPrimaryKey = false
				colvarData1Periodo.IsForeignKey = false
				colvarData1Periodo.IsReadOnly = false
				
				schema.Columns.Add(colvarData1Periodo)
				
				Dim colvarData2Periodo As New TableSchema.TableColumn(schema)
				colvarData2Periodo.ColumnName = "Data2Periodo"
				colvarData2Periodo.DataType = DbType.DateTime
				colvarData2Periodo.MaxLength = 0
				colvarData2Periodo.AutoIncrement = false
				colvarData2Periodo.IsNullable = true
				colvarData2Periodo.IsPrimaryKey = false
				colvarData2Periodo.IsForeignKey = false
				colvarData2Periodo.IsReadOnly = false
				
				schema.Columns.Add(colvarData2Periodo)
				
				Dim colvarData3Periodo As New TableSchema.TableColumn(schema)
				colvarData3Periodo.ColumnName = "Data3Periodo"
				colvarData3Periodo.DataType = DbType.DateTime
				colvarData3Periodo.MaxLength = 0
				colvarData3Periodo.AutoIncrement = false
				colvarData3Periodo.IsNullable = true
				colvarData3Periodo.IsPrimaryKey = false
				colvarData3Periodo.IsForeignKey = false
				colvarData3Periodo.IsReadOnly = false
				
				schema.Columns.Add(colvarData3Periodo)
				
				Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				
				schema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				' This is non-Unicode text limited to 50 characters, and ModifiedBy has the same
				' limit.
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				
				schema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				
				schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				
				schema.Columns.Add(colvarModifiedBy)
				
				' BaseSchema is set before the schema is registered with the provider under the
				' table name, and queries made later through that provider find it by that name.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_DatasBloqueamentoPropostasAvaliacaoIntercalar",schema)
			End If
		End Sub
		
		''' <summary>
		''' Goes through Schema rather than BaseSchema, so the query can be created before any
		''' record has been constructed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
		<XmlAttribute("Pk_DatasBloqueamentoPropostasAvaliacaoIntercalar")> _
		Public Property Pk_DatasBloqueamentoPropostasAvaliacaoIntercalar() As Integer
			Get
				' Read directly as Integer because the key column is declared non-nullable.
				Return GetColumnValue(Of Integer)(Columns.Pk_DatasBloqueamentoPropostasAvaliacaoIntercalar)
			End Get
			Set
				SetColumnValue(Columns.Pk_DatasBloqueamentoPropostasAvaliacaoIntercalar, Value)
			End Set
		End Property
		
		<XmlAttribute("Fk_Turma")> _
		Public Property Fk_Turma() As Integer
			Get
				' A null FK_Turma reads back as 0, which can't be told apart from a stored 0
				' without checking Fk_TurmaHasValue.
				Dim columnValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Turma)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set 
				' Any assignment, including 0, stores a non-null value, so this setter alone
				' cannot return the column to null.
				SetColumnValue(Columns.Fk_Turma, Value)
			End Set
		 End Property
		
		<XmlIgnore()> _
		Public Property Fk_TurmaHasValue() As Boolean
			Get
			If GetColumnValue(Of Integer?)(Columns.Fk_Turma) IsNot Nothing Then
					Return True
			End If
			Return False
			End Get
			Set
				' Setting False writes a database null. Setting True fills in 0 only when the
				' column is currently null and otherwise keeps the existing value, so a stored 7
				' stays 7.
				Dim IsNothingValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Turma)
				If Not value Then 
					SetColumnValue(Columns.Fk_Turma, Nothing) 
				ElseIf value And (IsNothingValue Is Nothing) Then
					SetColumnValue(Columns.Fk_Turma, 0) 
				End If
			End Set
		End Property
		

		<XmlAttribute("Data1Periodo")> _
		Public Property Data1Periodo() As DateTime
			Get
				Dim result As DateTime
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data1Periodo)
				' A null date reads back as 1 January 1900, so a real stored date of that day
				' looks the same as a missing one unless Data1PeriodoHasValue is checked.
				If Not columnValue.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = columnValue.Value
				End If
				Return result
			End Get
			Set 
				SetColumnValue(Columns.Data1Periodo, Value)
			End Set
		 End Property
		
		<XmlIgnore()> _
		Public Property Data1PeriodoHasValue() As Boolean
			Get
			If GetColumnValue(Of DateTime?)(Columns.Data1Periodo) IsNot Nothing Then
					Return True
			End If
			Return False
			End Get
			Set
				' Setting False writes a database null. Setting True writes 1 January 1900 as a
				' placeholder only when the column is null and leaves an existing date as it is.
				Dim IsNothingValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data1Periodo)
				If Not value Then 
					SetColumnValue(Columns.Data1Periodo, Nothing) 
				ElseIf value And (IsNothingValue Is Nothing) Then
					SetColumnValue(Columns.Data1Periodo, New DateTime(1900, 1, 1)) 
				End If
			End Set
		End Property
		

		<XmlAttribute("Data2Periodo")> _
		Public Property Data2Periodo() As DateTime
			Get
				Dim result As DateTime
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data2Periodo)
				' Uses the same null-to-1900 mapping as Data1Periodo, and Data2PeriodoHasValue
				' reports the real state.
				If Not columnValue.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = columnValue.Value
				End If
				Return result
			End Get
			Set 
				SetColumnValue(Columns.Data2Periodo, Value)
			End Set
		 End Property
		
		<XmlIgnore()> _
		Public Property Data2PeriodoHasValue() As Boolean
			Get
			If GetColumnValue(Of DateTime?)(Columns.Data2Periodo) IsNot Nothing Then
					Return True
			End If
			Return False
			End Get
			Set
				Dim IsNothingValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data2Periodo)
				If Not value Then 
					SetColumnValue(Columns.Data2Periodo, Nothing) 
				ElseIf value And (IsNothingValue Is Nothing) Then
					SetColumnValue(Columns.Data2Periodo, New DateTime(1900, 1, 1)) 
				End If
			End Set
		End Property
		

		<XmlAttribute("Data3Periodo")> _
		Public Property Data3Periodo() As DateTime
			Get
				Dim result As DateTime
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data3Periodo)
				' Uses the same null-to-1900 mapping as Data1Periodo, and Data3PeriodoHasValue
				' reports the real state.
				If Not columnValue.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = columnValue.Value
				End If
				Return result
			End Get
			Set 
				SetColumnValue(Columns.Data3Periodo, Value)
			End Set
		 End Property
		
		<XmlIgnore()> _
		Public Property Data3PeriodoHasValue() As Boolean
			Get
			If GetColumnValue(Of DateTime?)(Columns.Data3Periodo) IsNot Nothing Then
					Return True
			End If
			Return False
			End Get
			Set
				Dim IsNothingValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.Data3Periodo)
				If Not value Then 
					SetColumnValue(Columns.Data3Periodo, Nothing) 
				ElseIf value And (IsNothingValue Is Nothing) Then
					SetColumnValue(Columns.Data3Periodo, New DateTime(1900, 1, 1)) 
				End If
			End Set
		End Property
		

		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim result As DateTime
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				' Uses the same null-to-1900 mapping, so a record created without a CreatedOn
				' value reports 1 January 1900 here.
				If Not columnValue.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = columnValue.Value
				End If
				Return result
			End Get
			Set 
				SetColumnValue(Columns.CreatedOn, Value)
			End Set
		 End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
			If GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing Then
					Return True
			End If
			Return False
			End Get
			Set
				Dim IsNothingValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then 
					SetColumnValue(Columns.CreatedOn, Nothing) 
				ElseIf value And (IsNothingValue Is Nothing) Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1)) 
				End If
			End Set
		End Property
		

		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' Unlike the Integer and DateTime properties, this one supplies no substitute
				' value for a null column.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set 
				SetColumnValue(Columns.CreatedBy, Value)
			End Set
		 End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim result As DateTime
				Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				' Uses the same null-to-1900 mapping, and ModifiedOnHasValue tells a missing date
				' from a real one.
				If Not columnValue.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = columnValue.Value
				End If
				Return result
			End Get
			Set 
				SetColumnValue(Columns.ModifiedOn, Value)
			End Set
		 End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
			If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing Then
					Return True
			End If
			Return False
			End Get
			Set
				Dim IsNothingValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then 
					SetColumnValue(Columns.ModifiedOn, Nothing) 
				ElseIf value And (IsNothingValue Is Nothing) Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1)) 
				End If
			End Set
		End Property
		

		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				' As with CreatedBy, no substitute value is supplied when the column is null.
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set 
				SetColumnValue(Columns.ModifiedBy, Value)
			End Set
		 End Property
		
		#End Region
		
		#Region "Lookups"
		
		#End Region
		
		#Region "Many To Many Helpers"
		
		
		#End Region
		
		#Region "ObjectDataSource support"
		
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varFk_Turma As Integer,varData1Periodo As DateTime,varData2Periodo As DateTime,varData3Periodo As DateTime,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
	' Every date and the turma key go through non-nullable typed setters, so each of those columns
	' is saved with a value. Only the two string columns can be saved as null, when Nothing is
	' passed.
	Dim item As New DatasBloqueamentoPropostasAvaliacaoIntercalar()
	
			item.Fk_Turma = varFk_Turma
			
			item.Data1Periodo = varData1Periodo
			
			item.Data2Periodo = varData2Periodo
			
			item.Data3Periodo = varData3Periodo
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
	' The saving user name comes from the web request's user when an HTTP context exists and from
	' the thread's principal otherwise.
	if System.Web.HttpContext.Current IsNot Nothing then
	  item.Save(System.Web.HttpContext.Current.User.Identity.Name)
Else
  item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
End If
	End Sub
	
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_DatasBloqueamentoPropostasAvaliacaoIntercalar As Integer,varFk_Turma As Integer,varData1Periodo As DateTime,varData2Periodo As DateTime,varData3Periodo As DateTime,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			' Starts from a blank record rather than loading the existing row, so every column,
			' including CreatedOn and CreatedBy, is overwritten with the arguments given.
			Dim item As New DatasBloqueamentoPropostasAvaliacaoIntercalar()
			
				item.Pk_DatasBloqueamentoPropostasAvaliacaoIntercalar = varPk_DatasBloqueamentoPropostasAvaliacaoIntercalar
			
				item.Fk_Turma = varFk_Turma
			
				item.Data1Periodo = varData1Periodo
			
				item.Data2Periodo = varData2Periodo
			
				item.Data3Periodo = varData3Periodo
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
			' Clearing IsNew makes Save issue an update for the supplied key instead of inserting
			' a new row.
			item.IsNew = false
	' Chooses the user name the same way as Insert.
	If System.Web.HttpContext.Current IsNot Nothing Then
			  item.Save(System.Web.HttpContext.Current.User.Identity.Name)
Else
	item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
End If
		End Sub
		
		#End Region
		
		#Region "Typed Columns"
		
		Public Shared ReadOnly Property Pk_DatasBloqueamentoPropostasAvaliacaoIntercalarColumn() As TableSchema.TableColumn
			Get
				' Index 0 matches the first column added in GetTableSchema, and each accessor
				' below relies on that same order, up to index 8 for ModifiedBy.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Data1PeriodoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property Data2PeriodoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property Data3PeriodoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		#End Region
	
		#Region "Columns Struct"
		''' <summary>
		''' Holds the column name constants used by the property accessors, and each string must
		''' equal the ColumnName set in GetTableSchema.
		''' </summary>
		Public Structure Columns
			
			''' <summary>
			''' Visual Basic requires a structure to declare at least one instance member, and this
			''' field meets that requirement.
			''' </summary>
			Dim x As Integer
			Public Shared Pk_DatasBloqueamentoPropostasAvaliacaoIntercalar As String = "PK_DatasBloqueamentoPropostasAvaliacaoIntercalar"
			Public Shared Fk_Turma As String = "FK_Turma"
			Public Shared Data1Periodo As String = "Data1Periodo"
			Public Shared Data2Periodo As String = "Data2Periodo"
			Public Shared Data3Periodo As String = "Data3Periodo"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
					
		End Structure
		#End Region
End Class
End Namespace
