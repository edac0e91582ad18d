' Maps the RegistoBiograficoFaltas table to a SubSonic active-record class and a matching list
' type. The table definition is built once into the shared BaseSchema and registered with the
' SubSonicProviderVencimentosP provider. Every constructor, CreateQuery and the typed column
' accessors reach that definition through SetSQLProps or Schema. Row values live in the base
' record's column store behind typed properties, which turn database NULL into fixed defaults and
' offer HasValue flags to tell those defaults apart from real values. The shared Insert and Update
' helpers fill a fresh record and save it under the current user's identity name, while the
' collection's Filter trims already-loaded rows in memory.
#Region " Imports "
Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlGeneration.Schema
Imports System.Collections.Generic


#End Region


Namespace LorroTix.DALVENC


	''' <summary>
	''' Strongly-typed collection for the RegistoBiograficoFalta class.
	''' </summary>
    <Serializable()> _
	Public Class RegistoBiograficoFaltaCollection
		Inherits ActiveList(Of RegistoBiograficoFalta, RegistoBiograficoFaltaCollection)
		Public Sub New()
		End Sub
		
		
		#Region " From Filter "
		''' <summary>
		''' Rebuilds the current collection, applying a filter based on the values
		''' of the current object properties. To filter on a given property, simply
		''' set the value, and filter on it. You can chain filters together, and reset
		''' them by calling RemoveFilter. To just reset all the filters, just call Filter
		''' without any parameters or clauses.
		''' </summary>
		''' <returns>a RegistoBiograficoFaltaCollection</returns>
		Public Function Filter() As RegistoBiograficoFaltaCollection
			' Walks from the last index down to 0 so that removing the current item never shifts
			' an item that has not been visited yet. An empty list skips the loop, so no clause is
			' checked and nothing throws.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As RegistoBiograficoFalta = Me(i)
				' Clauses combine as AND: the first clause an item fails removes it, and any
				' clauses after that are not evaluated for that item.
				For Each whereClause As SubSonic.Where In wheres
					Dim remove As Boolean = false
					' Looks up the clause's column name as a public instance property, ignoring
					' case, so a clause on "ID" resolves to the Id property. A name with no
					' matching property makes GetProperty return Nothing, and the GetValue call
					' then throws.
					Dim val As Object = item.GetType.GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase).GetValue(item,nothing)
					Select Case whereClause.Comparison
						Case Comparison.Equals
							' Object.Equals compares the boxed values by type as well as value.
							' For example, a property holding Integer 5 does not equal a parameter
							' holding Long 5, so that item is removed. Nullable columns read
							' through their getters, so a NULL IDRegisto compares as 0.
							If Not Object.Equals(val, whereClause.ParameterValue) Then
								remove = true
							End If
						' Only equality is supported. The throw can happen after earlier items
						' were already removed, which leaves the list partly filtered.
						Case Else
							'unsupported comparison types
							Throw New NotSupportedException(whereClause.Comparison.ToString & " is not supported in Filter() method")
					End Select
					If remove Then
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			' Returns the same instance after it has been changed in place, so the caller's
			' original reference is filtered too.
			Return Me
		End Function  

		#End Region
		
			
	End Class

	''' <summary>
	''' This is an ActiveRecord class which wraps the RegistoBiograficoFaltas table.
	''' </summary>
	<Serializable()> _
		Public Class RegistoBiograficoFalta
		Inherits ActiveRecord(Of RegistoBiograficoFalta)
		
		#Region " Default Settings "	
		
        ''' <summary>
        ''' Sets up the shared schema first, then applies defaults, then marks the record new so
        ''' that a later Save inserts it instead of updating.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub


        ''' <summary>
        ''' nieuw concept over inheitance, beter :)
        ''' </summary>
        ''' <param name="useDatabaseDefaults"> if set to <c>true</c> [use database defaults].</param>    
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            ' Goes through the same schema setup as the parameterless constructor. Database
            ' defaults are forced only when the flag is True; with False, neither ForceDefaults
            ' nor SetDefaults runs before the record is marked new.
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Thin wrapper so that each constructor applies defaults through a single call site.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub
		#End Region


		#Region " Load By Key(s) "
		''' <summary> 
		''' Specifies an ad-hoc query to retrieve this object by its primary key
		''' </summary>
				
		Public Sub New(ByVal keyID as Object)
			' Prepares the schema and defaults before loading, and does not call MarkNew itself,
			' unlike the two constructors for new records.
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		#End Region
		
		#Region " Load By Param "
		''' <summary> 
		''' Specifies an ad-hoc query to retrieve this object based on a column value
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			' Follows the same order as the key constructor, but loads by an arbitrary column name
			' and value instead of the primary key.
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)

		End Sub
		#End Region
		
		#Region " Props "
		
		''' <summary>
		''' Gets the schema.
		''' </summary>
		 Public Shared ReadOnly Property Schema() As TableSchema.Table
		  Get
		   ' Builds the table definition lazily on first access, so callers can read Schema at any
		   ' time without calling SetSQLProps first.
		   If BaseSchema Is Nothing Then
		    SetSQLProps
		   End If
		   Return BaseSchema
		  End Get
		 End Property
		
		 ''' <summary>
		 ''' Shared entry point used by every constructor; it only builds the definition when it is
		 ''' not already initialized.
		 ''' </summary>
		 Protected Shared Sub SetSQLProps() 
		  GetTableSchema
		 End Sub
		
		#End Region
		
		
		#Region " Schema and Query Accessor  "
		''' <summary>
		''' Reading Schema here triggers the lazy build, so CreateQuery works even before any record
		''' has been constructed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
				
		Private Shared Sub  GetTableSchema() 

		   ' The guard makes the definition a once-per-type build; later calls reuse BaseSchema
		   ' and the provider registration.
		   If Not IsSchemaInitialized Then
		    'Schema declaration
		    Dim schemaTable As TableSchema.Table = New TableSchema.Table("RegistoBiograficoFaltas", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
		    schemaTable.Columns = New TableSchema.TableColumnCollection()
		    schemaTable.SchemaName = "dbo"
		    'columns
		    
				Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' Columns are added in a fixed order, and that order sets the indices 0 to 10 that
				' the typed Column properties read. The ID column is first, at index 0.
				colvarId.ColumnName = "ID"
				colvarId.DataType = DbType.Int32
				colvarId.MaxLength = 0
				' ID is the auto-increment, non-nullable primary key, and it is the only column
				' flagged as a key.
				colvarId.AutoIncrement = true
				colvarId.IsNullable = false
				colvarId.IsPrimaryKey = true
				colvarId.IsForeignKey = false
				colvarId.IsReadOnly = false
				schemaTable.Columns.Add(colvarId)
				
				' IDRegisto is at index 1. It is a nullable Int32 with no foreign-key flag, so no
				' relation to another table is declared here.
				Dim colvarIDRegisto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarIDRegisto.ColumnName = "IDRegisto"
				colvarIDRegisto.DataType = DbType.Int32
				colvarIDRegisto.MaxLength = 0
				colvarIDRegisto.AutoIncrement = false
				colvarIDRegisto.IsNullable = true
				colvarIDRegisto.IsPrimaryKey = false
				colvarIDRegisto.IsForeignKey = false
				colvarIDRegisto.IsReadOnly = false
				schemaTable.Columns.Add(colvarIDRegisto)
				
				' IDFalta is at index 2 and is nullable.
				Dim colvarIDFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarIDFalta.ColumnName = "IDFalta"
				colvarIDFalta.DataType = DbType.Int32
				colvarIDFalta.MaxLength = 0
				colvarIDFalta.AutoIncrement = false
				colvarIDFalta.IsNullable = true
				colvarIDFalta.IsPrimaryKey = false
				colvarIDFalta.IsForeignKey = false
				colvarIDFalta.IsReadOnly = false
				schemaTable.Columns.Add(colvarIDFalta)
				
				' Total is at index 3. It is a nullable Int32.
				Dim colvarTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarTotal.ColumnName = "Total"
				colvarTotal.DataType = DbType.Int32
				colvarTotal.MaxLength = 0
				colvarTotal.AutoIncrement = false
				colvarTotal.IsNullable = true
				colvarTotal.IsPrimaryKey = false
				colvarTotal.IsForeignKey = false
				colvarTotal.IsReadOnly = false
				schemaTable.Columns.Add(colvarTotal)
				
				Dim colvarTotalTempo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarTotalTempo.ColumnName = "TotalTempo"
				' TotalTempo is at index 4 and is the only Double column, which is why its
				' property uses Nullable(Of Double).
				colvarTotalTempo.DataType = DbType.Double
				colvarTotalTempo.MaxLength = 0
				colvarTotalTempo.AutoIncrement = false
				colvarTotalTempo.IsNullable = true
				colvarTotalTempo.IsPrimaryKey = false
				colvarTotalTempo.IsForeignKey = false
				colvarTotalTempo.IsReadOnly = false
				schemaTable.Columns.Add(colvarTotalTempo)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				' CreatedOn, at index 5, starts the audit columns: each action has a nullable
				' DateTime and a nullable string for who did it.
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				schemaTable.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				' The user-name columns are AnsiString with MaxLength 100, so longer names do not
				' fit the declared column size.
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 100
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				schemaTable.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				schemaTable.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 100
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				schemaTable.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = false
				colvarDeletedOn.IsNullable = true
				colvarDeletedOn.IsPrimaryKey = false
				colvarDeletedOn.IsForeignKey = false
				colvarDeletedOn.IsReadOnly = false
				schemaTable.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 100
				colvarDeletedBy.AutoIncrement = false
				colvarDeletedBy.IsNullable = true
				colvarDeletedBy.IsPrimaryKey = false
				colvarDeletedBy.IsForeignKey = false
				colvarDeletedBy.IsReadOnly = false
				schemaTable.Columns.Add(colvarDeletedBy)
				
				' BaseSchema is assigned before the provider registration. Once set, Schema stops
				' rebuilding even if a later step fails.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("RegistoBiograficoFaltas",schemaTable)
			End If
		End Sub
		#End Region
		
		
		#Region " Props"
		  
		''' <summary>
		''' Id reads as a plain Integer without a null check, because the primary key column is
		''' declared non-nullable.
		''' </summary>
		<XmlAttribute("Id")> _
		Public Property Id As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Id)
			End Get
			Set
				SetColumnValue(Columns.Id, Value)
			End Set
		End Property
		  
		<XmlAttribute("IDRegisto")> _
		Public Property IDRegisto As Integer 
			Get
				' A NULL IDRegisto reads as 0, so 0 alone cannot tell "no value" from a stored 0;
				' IDRegistoHasValue tells the two apart.
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDRegisto)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.IDRegisto, Value)
			End Set
		End Property  
		
		<XmlIgnore()> _
		Public Property IDRegistoHasValue As Boolean
			Get
				' True only when the stored column value is non-NULL; it is unaffected by the 0
				' that the IDRegisto getter substitutes.
				If GetColumnValue(Of Nullable(Of Integer))(Columns.IDRegisto).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' Setting False writes Nothing, which clears the column to NULL. Setting True
				' writes 0 only when the column is NULL, so an existing value such as 42 is kept.
				' For example, with NULL stored, True gives IDRegisto = 0 and IDRegistoHasValue =
				' True.
				Dim hasValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDRegisto)
				If Value = False Then
					SetColumnValue(Columns.IDRegisto, Nothing)
				ElseIf Value = True And Not hasValue.HasValue Then
					SetColumnValue(Columns.IDRegisto, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("IDFalta")> _
		Public Property IDFalta As Integer 
			Get
				' Same NULL-to-0 mapping as IDRegisto; use IDFaltaHasValue to detect a missing
				' value.
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFalta)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.IDFalta, Value)
			End Set
		End Property  
		
		<XmlIgnore()> _
		Public Property IDFaltaHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.IDFalta).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' Clearing or seeding rules match IDRegistoHasValue: False stores NULL, and True
				' seeds 0 only over NULL.
				Dim hasValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFalta)
				If Value = False Then
					SetColumnValue(Columns.IDFalta, Nothing)
				ElseIf Value = True And Not hasValue.HasValue Then
					SetColumnValue(Columns.IDFalta, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Total")> _
		Public Property Total As Integer 
			Get
				' Total reads 0 for NULL, which looks the same as a real total of 0.
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Total)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Total, Value)
			End Set
		End Property  
		
		<XmlIgnore()> _
		Public Property TotalHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Total).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' False clears Total to NULL; True seeds 0 only when no value is present.
				Dim hasValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Total)
				If Value = False Then
					SetColumnValue(Columns.Total, Nothing)
				ElseIf Value = True And Not hasValue.HasValue Then
					SetColumnValue(Columns.Total, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("TotalTempo")> _
		Public Property TotalTempo As Double 
			Get
				' A NULL TotalTempo reads as 0, a Double 0.
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalTempo)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.TotalTempo, Value)
			End Set
		End Property  
		
		<XmlIgnore()> _
		Public Property TotalTempoHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.TotalTempo).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' The seed value here is 0, the same as the getter's fallback, so a seeded column
				' and a NULL column read the same through TotalTempo.
				Dim hasValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalTempo)
				If Value = False Then
					SetColumnValue(Columns.TotalTempo, Nothing)
				ElseIf Value = True And Not hasValue.HasValue Then
					SetColumnValue(Columns.TotalTempo, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime 
			Get
				' A NULL CreatedOn reads as a fixed sentinel date built in the getter, not
				' DateTime.MinValue. Callers comparing dates should check CreatedOnHasValue first.
				Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not result.HasValue Then
					Return New DateTime(1900,1,1)
				Else
					Return result.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, Value)
			End Set
		End Property  
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' True seeds the same sentinel date the getter returns for NULL, so the visible
				' CreatedOn value does not change; only CreatedOnHasValue flips.
				Dim hasValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Value = False Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf Value = True And Not hasValue.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String 
			Get
				' String columns are returned as stored, with no default substituted, so NULL
				' comes back as Nothing.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, Value)
			End Set
		End Property  
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime 
			Get
				' ModifiedOn uses the same sentinel-date fallback as CreatedOn.
				Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not result.HasValue Then
					Return New DateTime(1900,1,1)
				Else
					Return result.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, Value)
			End Set
		End Property  
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' Clears ModifiedOn to NULL on False, and seeds the sentinel date only when the
				' column is NULL.
				Dim hasValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Value = False Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf Value = True And Not hasValue.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String 
			Get
				' Returns Nothing for NULL, like CreatedBy.
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, Value)
			End Set
		End Property  
		  
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn As DateTime 
			Get
				' DeletedOn follows the same sentinel-date mapping, so a row never deleted reads
				' as the sentinel date unless DeletedOnHasValue is checked.
				Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If Not result.HasValue Then
					Return New DateTime(1900,1,1)
				Else
					Return result.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.DeletedOn, Value)
			End Set
		End Property  
		
		<XmlIgnore()> _
		Public Property DeletedOnHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set
				' Same clear-or-seed rules as the other date HasValue setters.
				Dim hasValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If Value = False Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf Value = True And Not hasValue.HasValue Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900,1,1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy As String 
			Get
				' Returned as stored; NULL comes back as Nothing.
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set
				SetColumnValue(Columns.DeletedBy, Value)
			End Set
		End Property  
		
		#End Region
		
		#Region "Shared Insert Helper"
		''' <summary>
''' Inserts a record, can be used with the Object Data Source
''' </summary>
Public Shared Sub Insert(varIDRegisto as Integer,varIDFalta as Integer,varTotal as Integer,varTotalTempo as Double,varCreatedOn as DateTime,varCreatedBy as String,varModifiedOn as DateTime,varModifiedBy as String,varDeletedOn as DateTime,varDeletedBy as String)
	' The parameterless constructor applies defaults and marks the record new, so the Save below
	' inserts a row. Id is never set, because the auto-increment column supplies it.
	Dim item As New RegistoBiograficoFalta()
	
	' Every value-typed column is assigned a concrete value. Integer, Double and DateTime
	' parameters cannot carry NULL, so this helper never stores NULL in those columns.
	item.IDRegisto = varIDRegisto
	
	item.IDFalta = varIDFalta
	
	item.Total = varTotal
	
	item.TotalTempo = varTotalTempo
	
	item.CreatedOn = varCreatedOn
	
	item.CreatedBy = varCreatedBy
	
	item.ModifiedOn = varModifiedOn
	
	item.ModifiedBy = varModifiedBy
	
	item.DeletedOn = varDeletedOn
	
	item.DeletedBy = varDeletedBy
	
	
	    ' Inside a web request the HTTP user's name is passed to Save; outside one, for example in
	    ' a service or console host, the thread principal's name is used.
	    If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
		
End Sub


		#End Region
		
		#Region "Shared Update Helper"
		''' <summary>
''' Updates a record, can be used with the Object Data Source
''' </summary>
Public Shared Sub Update(varId as Integer,varIDRegisto as Integer,varIDFalta as Integer,varTotal as Integer,varTotalTempo as Double,varCreatedOn as DateTime,varCreatedBy as String,varModifiedOn as DateTime,varModifiedBy as String,varDeletedOn as DateTime,varDeletedBy as String)
	' Builds a fresh record without loading the existing row, so every column below overwrites
	' what is stored, including the audit columns.
	Dim item As New RegistoBiograficoFalta()
	
	' Id selects the row to change; it is the only key column declared in the schema.
	item.Id = varId
	
	item.IDRegisto = varIDRegisto
	
	item.IDFalta = varIDFalta
	
	item.Total = varTotal
	
	item.TotalTempo = varTotalTempo
	
	item.CreatedOn = varCreatedOn
	
	item.CreatedBy = varCreatedBy
	
	item.ModifiedOn = varModifiedOn
	
	item.ModifiedBy = varModifiedBy
	
	item.DeletedOn = varDeletedOn
	
	item.DeletedBy = varDeletedBy
	
	' Clearing IsNew after the values are set makes Save update the existing row instead of
	' inserting a new one.
	item.IsNew = False
	
	    ' Picks the user name the same way as Insert.
	    If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
End Sub

		#End Region
	
		#Region "Typed Columns"
		
        
        ''' <summary>
        ''' Reads the column by position, and that position relies on ID being the first column
        ''' added in GetTableSchema. Reordering the Add calls would make these accessors return the
        ''' wrong columns.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property IDRegistoColumn As TableSchema.TableColumn
            Get
                ' Index 1 matches IDRegisto, the second column added.
                Return Schema.Columns(1)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property IDFaltaColumn As TableSchema.TableColumn
            Get
                ' Index 2 matches IDFalta.
                Return Schema.Columns(2)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property TotalColumn As TableSchema.TableColumn
            Get
                ' Index 3 matches Total.
                Return Schema.Columns(3)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property TotalTempoColumn As TableSchema.TableColumn
            Get
                ' Index 4 matches TotalTempo.
                Return Schema.Columns(4)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
            Get
                ' Index 5 matches CreatedOn.
                Return Schema.Columns(5)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
            Get
                ' Index 6 matches CreatedBy.
                Return Schema.Columns(6)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
            Get
                ' Index 7 matches ModifiedOn.
                Return Schema.Columns(7)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
            Get
                ' Index 8 matches ModifiedBy.
                Return Schema.Columns(8)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property DeletedOnColumn As TableSchema.TableColumn
            Get
                ' Index 9 matches DeletedOn.
                Return Schema.Columns(9)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property DeletedByColumn As TableSchema.TableColumn
            Get
                ' Index 10 matches DeletedBy, the last column added.
                Return Schema.Columns(10)
            End Get
        End Property
        
        
		#End Region	
		
			
		#Region "Columns Struct"
		''' <summary>
		''' Holds the column-name strings that the typed properties pass to GetColumnValue and
		''' SetColumnValue. Each string must match a ColumnName set in GetTableSchema.
		''' </summary>
		Public Structure Columns
		    
		    Dim x As Integer
			''' <summary>
			''' "ID" is upper case while the property is Id. Filter still matches the two because
			''' its property lookup ignores case.
			''' </summary>
			Public Shared Id As String = "ID"
			Public Shared IDRegisto As String = "IDRegisto"
			Public Shared IDFalta As String = "IDFalta"
			Public Shared Total As String = "Total"
			Public Shared TotalTempo As String = "TotalTempo"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			''' <summary>
			''' DeletedBy is the last of the eleven names, one for each column added to the schema.
			''' </summary>
			Public Shared DeletedBy As String = "DeletedBy"
		End Structure
		#End Region
		
		
End Class
End Namespace
