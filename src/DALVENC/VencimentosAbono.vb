' Maps the VencimentosAbonos table onto an active record and a typed list. VencimentosAbono builds
' a ten-column table schema once and registers it with the SubSonicProviderVencimentosP provider.
' It exposes each column as a property whose getter turns database nulls into fixed defaults, and
' each nullable non-string column also has a paired HasValue property. VencimentosAbonoCollection
' holds records and can narrow them in memory against its stored where clauses. The constructors
' and the shared Insert and Update helpers all call SetSQLProps before touching columns, so the
' schema exists before any value is read or written.
Imports SubSonic
Imports System.ComponentModel
Imports System.Xml.Serialization
Namespace LorroTix.DALVENC
	#Region "VencimentosAbonoCollection"

	''' <summary>
	''' Collection or a list of VencimentosAbono objects.
	''' </summary>
	<Serializable> _
	Public Class VencimentosAbonoCollection
		Inherits ActiveList(Of VencimentosAbono, VencimentosAbonoCollection)
		
		
#Region ".ctors"
	Public Sub New()
	End Sub
	
#End Region

#Region "Design Time Filter (Mirrors the Queryable Object)"
	''' <summary>
	''' Filter the collection based on some stored values
	''' </summary>
	Public Function Filter() As VencimentosAbonoCollection
		' Walks from the last index down so that removing an item only shifts positions already
		' visited; a forward loop would skip the element that follows each removed one.
		For i As Integer = Me.Count - 1 To 0 Step -1
			Dim item As VencimentosAbono = Me(i)
			' An item is dropped as soon as one where clause fails, so the clauses combine as AND.
			For Each w As SubSonic.Where In Me.wheres
				Dim removeItem As Boolean = False
				' Matches the where column to a public instance property by name, ignoring case,
				' so a column "idvencimento" finds IDVencimento. The comparison therefore sees the
				' value from the property getter, for example 0 rather than Nothing for a null
				' IDVencimento.
				Dim compare As System.Reflection.PropertyInfo = GetType(VencimentosAbono).GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
				If compare.CanRead Then
					Dim val As Object = compare.GetValue(item, Nothing)
					' Only Equals comparisons are evaluated; a clause with any other comparison
					' never removes an item.
					Select Case w.Comparison
						Case Comparison.Equals
							' Object.Equals compares boxed values by type as well as by value. An
							' Integer property holding 5 does not match a Long parameter of 5, so
							' that item is removed.
							If Not Object.Equals(val, w.ParameterValue) Then
								removeItem = True
								Exit Select
							End If
					End Select
				End If
				If removeItem Then
					Me.Remove(item)
					' Leaves the clause loop once the item is gone, so later clauses are not
					' checked against a removed item.
					Exit For
				End If
			Next
		Next
		' Returns the same instance, now reduced, which lets calls be chained.
		Return Me
	End Function

#End Region

End Class

#End Region

#Region "VencimentosAbono Class"
	''' <summary>
	''' Active record for the VencimentosAbonos table.
	''' </summary>
	<Serializable()> _
	Partial Public Class VencimentosAbono
		Inherits ActiveRecord(Of VencimentosAbono)
		
		#Region ".ctors and Default Settings"
		

		''' <summary>
		''' Creates a new, unsaved record: the schema is built first, then SetDefaults runs, then
		''' MarkNew is called so that a later Save inserts.
		''' </summary>
		Public Sub New()
		  SetSQLProps()
		  InitSetDefaults()
		  MarkNew()
		End Sub
		
		''' <summary>
		''' Skips SetDefaults. When useDatabaseDefaults is True, ForceDefaults runs instead; when it
		''' is False, no defaults are applied here.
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
		''' Defaults are applied first so that the values read by LoadByKey overwrite them.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Works like the key constructor but loads the record where the named column equals
		''' columnValue.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Every constructor calls this before reading or writing columns, because column access
		''' depends on the schema having been built.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		''' <summary>
		''' Builds the schema lazily on first access, so the typed column accessors and CreateQuery
		''' work before any instance has been created.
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
			' The guard ensures the table definition is built and registered with the provider
			' only once.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim tbl As New TableSchema.Table("VencimentosAbonos", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				tbl.Columns = New TableSchema.TableColumnCollection()
				tbl.SchemaName = "dbo"
				'columns
				
				Dim colvarIDVencimento As New TableSchema.TableColumn(tbl)
				colvarIDVencimento.ColumnName = "IDVencimento"
				colvarIDVencimento.DataType = DbType.Int32
				colvarIDVencimento.MaxLength = 0
				colvarIDVencimento.AutoIncrement = False
				colvarIDVencimento.IsNullable = True
				colvarIDVencimento.IsPrimaryKey = False
				colvarIDVencimento.IsForeignKey = False
				colvarIDVencimento.IsReadOnly = False
				
				tbl.Columns.Add(colvarIDVencimento)
				
				Dim colvarIDAbono As New TableSchema.TableColumn(tbl)
				colvarIDAbono.ColumnName = "IDAbono"
				colvarIDAbono.DataType = DbType.Int32
				colvarIDAbono.MaxLength = 0
				colvarIDAbono.AutoIncrement = False
				colvarIDAbono.IsNullable = True
				colvarIDAbono.IsPrimaryKey = False
				colvarIDAbono.IsForeignKey = False
				colvarIDAbono.IsReadOnly = False
				
				tbl.Columns.Add(colvarIDAbono)
				
				Dim colvarValor As New TableSchema.TableColumn(tbl)
				colvarValor.ColumnName = "Valor"
				colvarValor.DataType = DbType.[Double]
				colvarValor.MaxLength = 0
				colvarValor.AutoIncrement = False
				colvarValor.IsNullable = True
				colvarValor.IsPrimaryKey = False
				colvarValor.IsForeignKey = False
				colvarValor.IsReadOnly = False
				
				tbl.Columns.Add(colvarValor)
				
				' ID is the only primary key. It is auto-incremented and not nullable, which is
				' why its property reads a plain Integer with no HasValue pair.
				Dim colvarId As New TableSchema.TableColumn(tbl)
				colvarId.ColumnName = "ID"
				colvarId.DataType = DbType.Int32
				colvarId.MaxLength = 0
				colvarId.AutoIncrement = True
				colvarId.IsNullable = False
				colvarId.IsPrimaryKey = True
				colvarId.IsForeignKey = False
				colvarId.IsReadOnly = False
				
				tbl.Columns.Add(colvarId)
				
				Dim colvarCreatedOn As New TableSchema.TableColumn(tbl)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				
				tbl.Columns.Add(colvarCreatedOn)
				
				' The three audit columns ending in "By" are AnsiString values capped at 100
				' characters.
				Dim colvarCreatedBy As New TableSchema.TableColumn(tbl)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 100
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				
				tbl.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As New TableSchema.TableColumn(tbl)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				
				tbl.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As New TableSchema.TableColumn(tbl)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 100
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				
				tbl.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As New TableSchema.TableColumn(tbl)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				
				tbl.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As New TableSchema.TableColumn(tbl)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 100
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				
				tbl.Columns.Add(colvarDeletedBy)
				
				' The table is stored before it is registered, so Schema returns it from now on.
				' Registering it under the table name lets queries against the provider find it.
				BaseSchema = tbl
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencimentosAbonos",tbl)
			End If
		End Sub
		
		#End Region
		
		#Region "Query Accessor"
		''' <summary>
		''' Reading Schema here triggers the lazy schema build if it has not happened yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Properties"
		
		<XmlAttribute("IDVencimento")> _
		Public Property IDVencimento As Integer 
			  Get
				' A database null reads as 0 and cannot be told apart from a stored 0; use
				' IDVencimentoHasValue to distinguish them.
				Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.IDVencimento)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			  End Get
			  Set 
				  SetColumnValue(Columns.IDVencimento, Value)
			  End Set
		End Property
		
		<XmlIgnore()> _
		Public Property IDVencimentoHasValue As Boolean
			  Get
				   If Not GetColumnValue(Of Integer?)(Columns.IDVencimento).HasValue Then
					Return False
				   Else
					Return True
				   End If
			  End Get
			  Set(ByVal value As Boolean)
				   ' Setting False writes null. Setting True writes 0 only when the column is
				   ' null, so a stored 7 stays 7 while a null becomes 0. IDAbonoHasValue and
				   ' ValorHasValue follow the same rule.
				   Dim val as Integer? = GetColumnValue(Of Integer?)(Columns.IDVencimento)
				   If Not value Then
					SetColumnValue(Columns.IDVencimento, Nothing)
				   Else
					If value And Not val.HasValue Then SetColumnValue(Columns.IDVencimento, 0)
				   End If
			  End Set
		End Property
		
		<XmlAttribute("IDAbono")> _
		Public Property IDAbono As Integer 
			  Get
				Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.IDAbono)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			  End Get
			  Set 
				  SetColumnValue(Columns.IDAbono, Value)
			  End Set
		End Property
		
		<XmlIgnore()> _
		Public Property IDAbonoHasValue As Boolean
			  Get
				   If Not GetColumnValue(Of Integer?)(Columns.IDAbono).HasValue Then
					Return False
				   Else
					Return True
				   End If
			  End Get
			  Set(ByVal value As Boolean)
				   Dim val as Integer? = GetColumnValue(Of Integer?)(Columns.IDAbono)
				   If Not value Then
					SetColumnValue(Columns.IDAbono, Nothing)
				   Else
					If value And Not val.HasValue Then SetColumnValue(Columns.IDAbono, 0)
				   End If
			  End Set
		End Property
		
		<XmlAttribute("Valor")> _
		Public Property Valor As Double 
			  Get
				' Null reads as 0.0; ValorHasValue separates a null from a real zero.
				Dim result As Double? = GetColumnValue(Of Double?)(Columns.Valor)
				If Not result.HasValue Then
					Return 0.0
				Else
					Return result.Value
				End If
			  End Get
			  Set 
				  SetColumnValue(Columns.Valor, Value)
			  End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorHasValue As Boolean
			  Get
				   If Not GetColumnValue(Of Double?)(Columns.Valor).HasValue Then
					Return False
				   Else
					Return True
				   End If
			  End Get
			  Set(ByVal value As Boolean)
				   Dim val as Double? = GetColumnValue(Of Double?)(Columns.Valor)
				   If Not value Then
					SetColumnValue(Columns.Valor, Nothing)
				   Else
					If value And Not val.HasValue Then SetColumnValue(Columns.Valor, 0)
				   End If
			  End Set
		End Property
		
		<XmlAttribute("Id")> _
		Public Property Id As Integer 
			  Get
				' Read as a plain Integer because the ID column is not nullable.
				Return GetColumnValue(Of Integer)(Columns.Id)
			  End Get
			  Set 
				SetColumnValue(Columns.Id, Value)
			  End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime 
			  Get
				' Null reads as a fixed sentinel date built here, so check CreatedOnHasValue
				' before treating the value as a real creation time. ModifiedOn and DeletedOn use
				' the same sentinel.
				Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not result.HasValue Then
					Return New DateTime(1900, 1, 1)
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
				   If Not GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
					Return False
				   Else
					Return True
				   End If
			  End Get
			  Set(ByVal value As Boolean)
				   Dim val as DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				   If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				   Else
					' Turning HasValue on for a null date stores the same sentinel that the getter
					' returns, so the value read back does not change.
					If value And Not val.HasValue Then SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				   End If
			  End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String 
			  Get
				' String columns have no HasValue pair and no default substitution; the value is
				' returned as GetColumnValue gives it.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			  End Get
			  Set 
				SetColumnValue(Columns.CreatedBy, Value)
			  End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime 
			  Get
				Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not result.HasValue Then
					Return New DateTime(1900, 1, 1)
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
				   If Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
					Return False
				   Else
					Return True
				   End If
			  End Get
			  Set(ByVal value As Boolean)
				   Dim val as DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				   If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				   Else
					If value And Not val.HasValue Then SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				   End If
			  End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String 
			  Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			  End Get
			  Set 
				SetColumnValue(Columns.ModifiedBy, Value)
			  End Set
		End Property
		
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn As DateTime 
			  Get
				Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				If Not result.HasValue Then
					Return New DateTime(1900, 1, 1)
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
				   If Not GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue Then
					Return False
				   Else
					Return True
				   End If
			  End Get
			  Set(ByVal value As Boolean)
				   Dim val as DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				   If Not value Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				   Else
					If value And Not val.HasValue Then SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				   End If
			  End Set
		End Property
		
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy As String 
			  Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			  End Get
			  Set 
				SetColumnValue(Columns.DeletedBy, Value)
			  End Set
		End Property
		
		#End Region
		
		#Region "Typed Columns"
		
        Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
            Get
                ' Positional lookup tied to the add order in GetTableSchema, where IDVencimento
                ' was added first.
                Return Schema.Columns(0)
            End Get

        End Property

        Public Shared ReadOnly Property IDAbonoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get

        End Property

        Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get

        End Property

        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                ' Index 3 because ID was the fourth column added.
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
                ' Index 9 is the last of the ten columns added.
                Return Schema.Columns(9)
            End Get

        End Property

#End Region
		
#Region "Columns Struct"
		''' <summary>
		''' These are the column names passed to GetColumnValue and SetColumnValue. Id maps to the
		''' database name "ID".
		''' </summary>
		Public Structure Columns
			 ''' <summary>
			 ''' A VB Structure needs at least one instance member, and every name below is Shared.
			 ''' </summary>
			 Dim x As Integer
			 Shared IDVencimento As String = "IDVencimento" 
			 Shared IDAbono As String = "IDAbono" 
			 Shared Valor As String = "Valor" 
			 Shared Id As String = "ID" 
			 Shared CreatedOn As String = "CreatedOn" 
			 Shared CreatedBy As String = "CreatedBy" 
			 Shared ModifiedOn As String = "ModifiedOn" 
			 Shared ModifiedBy As String = "ModifiedBy" 
			 Shared DeletedOn As String = "DeletedOn" 
			 Shared DeletedBy As String = "DeletedBy" 
		End Structure
#End Region		
		
#Region "Shared Query Methods"
		    
        ''' <summary>
        ''' Takes only non-nullable values, so every column except ID receives a value and no null
        ''' can be inserted through this helper. ID is left to the auto-increment.
        ''' </summary>
        Public Shared Sub Insert(ByVal varIDVencimento As Integer, ByVal varIDAbono As Integer, ByVal varValor As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
			Dim item As New VencimentosAbono()

			item.IDVencimento = varIDVencimento
			
			item.IDAbono = varIDAbono
			
			item.Valor = varValor
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
			' Save receives the current web user's name when running inside an HTTP request, and
			' otherwise the name of the thread principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
        End Sub

    
    ''' <summary>
    ''' Overwrites every column of the row with the given Id without loading it first, so a default
    ''' value passed for any column replaces the stored one.
    ''' </summary>
    Public Shared Sub Update(ByVal varIDVencimento As Integer, ByVal varIDAbono As Integer, ByVal varValor As Double, ByVal varId As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
		Dim item As New VencimentosAbono()

			item.IDVencimento = varIDVencimento
    	
			item.IDAbono = varIDAbono
    	
			item.Valor = varValor
    	
			item.Id = varId
    	
			item.CreatedOn = varCreatedOn
    	
			item.CreatedBy = varCreatedBy
    	
			item.ModifiedOn = varModifiedOn
    	
			item.ModifiedBy = varModifiedBy
    	
			item.DeletedOn = varDeletedOn
    	
			item.DeletedBy = varDeletedBy
    	
    	' The constructor marked the record new, so IsNew must be cleared here. Otherwise Save
    	' would issue an insert instead of an update keyed by Id.
    	item.IsNew = False
    
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
        End Sub
	
#End Region
End Class

#End Region
End Namespace
