' Maps the A_RelatoriosApoios table to SubSonic ActiveRecord objects and adds an in-memory
' filtered collection of RelatoriosNEE records. RelatoriosApoio builds its nine-column table
' schema once, on first use, and registers it with the SubSonicProviderEnsinoBasico provider. Its
' typed properties read and write column values by name through the Columns string constants. For
' nullable columns, the getters return a placeholder value in place of null, and companion
' HasValue properties expose and control the null state. Shared Insert and Update methods build a
' record from plain parameters for data-source binding and save it under the current user's name.
Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataProviders
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
''' Strongly-typed collection for the RelatoriosNEE class.
''' </summary>
<Serializable()> _
Public Class RelatoriosNEECollection
	Inherits ActiveList(Of RelatoriosNEE, RelatoriosNEECollection)

    Public Sub New()
	End Sub
	
	''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>RelatoriosNEECollection</returns>
    Public Function Filter() As RelatoriosNEECollection
        ' Walks from the last index down to 0 so that removing the current item never shifts the
        ' items still to be visited; a forward loop would skip the element after each removal.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As RelatoriosNEE = Me(i)
            ' Every criterion in wheres must hold for an item to stay; the first one that fails
            ' removes it.
            For Each where As Where In wheres
                Dim bRemove As Boolean = False
                ' Reads the property whose name equals the criterion's ColumnName, so the criteria
                ' must use the property spellings of RelatoriosNEE.
                Dim pis As Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName)
                If pis.CanRead Then
                    Dim colvalue As Object = pis.GetValue(item, Nothing)
                    ' Only Comparison.Equals is evaluated; a criterion with any other comparison
                    ' never marks an item for removal, so that item stays in the collection.
                    Select Case where.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares by value for boxed numbers and strings, so a
                            ' property holding 5 matches a parameter of 5, but an Integer 5 does
                            ' not match a Long 5.
                            If Not Object.Equals(colvalue, where.ParameterValue) Then
                                bRemove = True
                            End If
                    End Select
                End If
                ' After one failed criterion the item is removed and the remaining criteria are
                ' skipped, since it cannot be removed twice.
                If bRemove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' The collection is filtered in place and the same instance is returned, so the caller's
        ' original list is changed too.
        Return Me
    End Function

End Class
	
	
''' <summary>
''' This is an ActiveRecord class which wraps the A_RelatoriosApoios table.
''' </summary>
<Serializable()> _
Public Class RelatoriosApoio
	Inherits ActiveRecord(Of RelatoriosApoio)

    #Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a new, unsaved record whose values come from SetDefaults, as opposed to the database
    ''' defaults used by the Boolean overload.
    ''' </summary>
    Public Sub New()
		Me.SetSQLProps()
		InitSetDefaults()
		MarkNew()
	End Sub
	
	''' <summary>
	''' When useDatabaseDefaults is True, ForceDefaults supplies the values; otherwise no defaults
	''' are applied at all. In both cases the record is marked new, so saving it inserts a row.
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
	
	''' <summary>
	''' Loads the row whose primary key equals keyID. The defaults are set first and then replaced
	''' by any values the load finds.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		Me.SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
	End Sub
	 	
	''' <summary>
	''' Loads a record by matching columnName to columnValue; columnName should be one of the
	''' Columns constants.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		Me.SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName,columnValue)
	End Sub
	
	''' <summary>
	''' Every constructor calls this before touching column values, so the shared schema exists
	''' before any GetColumnValue or SetColumnValue call.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub
	
	#End Region
	
	
	#Region "Schema and Query Accessor"
	
	''' <summary>
	''' Builds the schema on demand, so shared members such as CreateQuery and the column accessors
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
		' The IsSchemaInitialized guard makes the schema build run once per type; later calls
		' reuse BaseSchema.
		If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schema As TableSchema.Table = New TableSchema.Table("A_RelatoriosApoios", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
			' Columns are added in a fixed order, and the shared column accessors below read them
			' back by position from 0 to 8, so adding or reordering a column here shifts those
			' indexes.
			schema.Columns = New TableSchema.TableColumnCollection()

            'set the schema name
            schema.SchemaName = "dbo"
			'columns
			
			Dim colvarPk_Relatorio As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			' The primary key is auto-incremented and not nullable, so inserts leave it to the
			' database and it only needs setting for updates.
			colvarPk_Relatorio.ColumnName = "PK_Relatorio"
			colvarPk_Relatorio.DataType = DbType.Int32
			colvarPk_Relatorio.MaxLength = 0
			colvarPk_Relatorio.AutoIncrement = True
			colvarPk_Relatorio.IsNullable = False
			colvarPk_Relatorio.IsPrimaryKey = True
			colvarPk_Relatorio.IsForeignKey = False
			colvarPk_Relatorio.IsReadOnly = False
			
			schema.Columns.Add(colvarPk_Relatorio)
			
			Dim colvarTexto As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			colvarTexto.ColumnName = "Texto"
			' Texto is a non-Unicode string of up to 8000 characters.
			colvarTexto.DataType = DbType.AnsiString
			colvarTexto.MaxLength = 8000
			colvarTexto.AutoIncrement = False
			colvarTexto.IsNullable = True
			colvarTexto.IsPrimaryKey = False
			colvarTexto.IsForeignKey = False
			colvarTexto.IsReadOnly = False
			
			schema.Columns.Add(colvarTexto)
			
			Dim colvarDataRelatorio As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			colvarDataRelatorio.ColumnName = "DataRelatorio"
			colvarDataRelatorio.DataType = DbType.DateTime
			colvarDataRelatorio.MaxLength = 0
			colvarDataRelatorio.AutoIncrement = False
			colvarDataRelatorio.IsNullable = True
			colvarDataRelatorio.IsPrimaryKey = False
			colvarDataRelatorio.IsForeignKey = False
			colvarDataRelatorio.IsReadOnly = False
			
			schema.Columns.Add(colvarDataRelatorio)
			
			' Both FK_ columns are declared as plain nullable integers with IsForeignKey False, so
			' this schema itself records no relation to other tables.
			Dim colvarFk_FichaApoio As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			colvarFk_FichaApoio.ColumnName = "FK_FichaApoio"
			colvarFk_FichaApoio.DataType = DbType.Int32
			colvarFk_FichaApoio.MaxLength = 0
			colvarFk_FichaApoio.AutoIncrement = False
			colvarFk_FichaApoio.IsNullable = True
			colvarFk_FichaApoio.IsPrimaryKey = False
			colvarFk_FichaApoio.IsForeignKey = False
			colvarFk_FichaApoio.IsReadOnly = False
			
			schema.Columns.Add(colvarFk_FichaApoio)
			
			Dim colvarFk_EpocaLectiva As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			colvarFk_EpocaLectiva.ColumnName = "FK_EpocaLectiva"
			colvarFk_EpocaLectiva.DataType = DbType.Int32
			colvarFk_EpocaLectiva.MaxLength = 0
			colvarFk_EpocaLectiva.AutoIncrement = False
			colvarFk_EpocaLectiva.IsNullable = True
			colvarFk_EpocaLectiva.IsPrimaryKey = False
			colvarFk_EpocaLectiva.IsForeignKey = False
			colvarFk_EpocaLectiva.IsReadOnly = False
			
			schema.Columns.Add(colvarFk_EpocaLectiva)
			
			' The four Created and Modified columns are nullable audit fields; the schema itself
			' does not fill them.
			Dim colvarCreatedOn As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			colvarCreatedOn.ColumnName = "CreatedOn"
			colvarCreatedOn.DataType = DbType.DateTime
			colvarCreatedOn.MaxLength = 0
			colvarCreatedOn.AutoIncrement = False
			colvarCreatedOn.IsNullable = True
			colvarCreatedOn.IsPrimaryKey = False
			colvarCreatedOn.IsForeignKey = False
			colvarCreatedOn.IsReadOnly = False
			
			schema.Columns.Add(colvarCreatedOn)
			
			Dim colvarCreatedBy As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			colvarCreatedBy.ColumnName = "CreatedBy"
			colvarCreatedBy.DataType = DbType.AnsiString
			colvarCreatedBy.MaxLength = 50
			colvarCreatedBy.AutoIncrement = False
			colvarCreatedBy.IsNullable = True
			colvarCreatedBy.IsPrimaryKey = False
			colvarCreatedBy.IsForeignKey = False
			colvarCreatedBy.IsReadOnly = False
			
			schema.Columns.Add(colvarCreatedBy)
			
			Dim colvarModifiedOn As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			colvarModifiedOn.ColumnName = "ModifiedOn"
			colvarModifiedOn.DataType = DbType.DateTime
			colvarModifiedOn.MaxLength = 0
			colvarModifiedOn.AutoIncrement = False
			colvarModifiedOn.IsNullable = True
			colvarModifiedOn.IsPrimaryKey = False
			colvarModifiedOn.IsForeignKey = False
			colvarModifiedOn.IsReadOnly = False
			
			schema.Columns.Add(colvarModifiedOn)
			
			Dim colvarModifiedBy As TableSchema.TableColumn = new TableSchema.TableColumn(schema)
			colvarModifiedBy.ColumnName = "ModifiedBy"
			colvarModifiedBy.DataType = DbType.AnsiString
			colvarModifiedBy.MaxLength = 50
			colvarModifiedBy.AutoIncrement = False
			colvarModifiedBy.IsNullable = True
			colvarModifiedBy.IsPrimaryKey = False
			colvarModifiedBy.IsForeignKey = False
			colvarModifiedBy.IsReadOnly = False
			
			schema.Columns.Add(colvarModifiedBy)
			
			' BaseSchema is set before the provider registration, so a second call finds the
			' schema already initialized. Registering it under the table name lets queries on
			' A_RelatoriosApoios through this provider find the column definitions.
			BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("A_RelatoriosApoios",schema)
		End If
	End Sub
	
		
	''' <summary>
	''' Returns a query bound to this table's schema and creates that schema if needed.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
	
	#End Region
	
	#Region "Props"
	  
	<XmlAttribute("Pk_Relatorio")> _
	Public Property Pk_Relatorio() As Integer
		Get
			' The key column is read as a plain Integer with no null handling, since the schema
			' does not allow it to be null.
			Return GetColumnValue(Of Integer)(Columns.Pk_Relatorio)
		End Get
		Set 
			 SetColumnValue(Columns.Pk_Relatorio, Value)
		End Set
	End Property
	  
	<XmlAttribute("Texto")> _
	Public Property Texto() As String
		Get
			Return GetColumnValue(Of String)(Columns.Texto)
		End Get
		Set 
			 SetColumnValue(Columns.Texto, Value)
		End Set
	End Property
	  
	<XmlAttribute("DataRelatorio")> _
	Public Property DataRelatorio() As DateTime
		Get
			' A null DataRelatorio is returned as 1 January 1900, because the property type cannot
			' hold null; use DataRelatorioHasValue to tell a real value from that placeholder.
			Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataRelatorio)
			If Not val.HasValue Then
				Return New DateTime(1900, 1, 1)
			Else
				Return val.Value
			End If
		End Get
		Set 
			 SetColumnValue(Columns.DataRelatorio, Value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property DataRelatorioHasValue() As Boolean
		Get 
			' True only when the stored column value is non-null, whatever the main getter
			' returns.
			return GetColumnValue(Of Nullable(Of DateTime))(Columns.DataRelatorio).HasValue
		End Get
		Set 
			Dim haspk As Nullable(Of DateTime ) = (GetColumnValue(Of Nullable(Of DateTime))(Columns.DataRelatorio))
            ' False writes null. True writes the 1900-01-01 placeholder only if the column is
            ' currently null, so an existing date is never overwritten. For example, with the
            ' column null, setting True stores 1900-01-01 and setting True again leaves it
            ' unchanged.
            If Not Value Then
                SetColumnValue(Columns.DataRelatorio, Nothing)
            ElseIf Value And Not haspk.HasValue Then
                SetColumnValue(Columns.DataRelatorio, New DateTime(1900, 1, 1))
            End If
		End Set
	End Property
	  
	<XmlAttribute("Fk_FichaApoio")> _
	Public Property Fk_FichaApoio() As Integer
		Get
			' Null is returned as 0, which cannot be told apart from a stored 0 without
			' Fk_FichaApoioHasValue.
			Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FichaApoio)
			If Not val.HasValue Then
				Return 0
			Else
				Return val.Value
			End If
		End Get
		Set 
			 SetColumnValue(Columns.Fk_FichaApoio, Value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property Fk_FichaApoioHasValue() As Boolean
		Get 
			return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FichaApoio).HasValue
		End Get
		Set 
			Dim haspk As Nullable(Of Integer ) = (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FichaApoio))
            ' The same rule as for the date: False stores null, and True stores 0 only when the
            ' column is null. For example, null → HasValue True → stored 0, and the getter still
            ' returns 0.
            If Not Value Then
                SetColumnValue(Columns.Fk_FichaApoio, Nothing)
            ElseIf Value And Not haspk.HasValue Then
                SetColumnValue(Columns.Fk_FichaApoio, 0)
            End If
		End Set
	End Property
	  
	<XmlAttribute("Fk_EpocaLectiva")> _
	Public Property Fk_EpocaLectiva() As Integer
		Get
			' Null is returned as 0; Fk_EpocaLectivaHasValue tells whether the column was really
			' set.
			Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EpocaLectiva)
			If Not val.HasValue Then
				Return 0
			Else
				Return val.Value
			End If
		End Get
		Set 
			 SetColumnValue(Columns.Fk_EpocaLectiva, Value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property Fk_EpocaLectivaHasValue() As Boolean
		Get 
			return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EpocaLectiva).HasValue
		End Get
		Set 
			Dim haspk As Nullable(Of Integer ) = (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EpocaLectiva))
            If Not Value Then
                SetColumnValue(Columns.Fk_EpocaLectiva, Nothing)
            ElseIf Value And Not haspk.HasValue Then
                SetColumnValue(Columns.Fk_EpocaLectiva, 0)
            End If
		End Set
	End Property
	  
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() As DateTime
		Get
			' A null CreatedOn is returned as 1 January 1900.
			Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			If Not val.HasValue Then
				Return New DateTime(1900, 1, 1)
			Else
				Return val.Value
			End If
		End Get
		Set 
			 SetColumnValue(Columns.CreatedOn, Value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
		Get 
			return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
		End Get
		Set 
			Dim haspk As Nullable(Of DateTime ) = (GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn))
            ' False clears the column to null; True fills in the 1900 placeholder only when no
            ' date is stored.
            If Not Value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf Value And Not haspk.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
		End Set
	End Property
	  
	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set 
			 SetColumnValue(Columns.CreatedBy, Value)
		End Set
	End Property
	  
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn() As DateTime
		Get
			' A null ModifiedOn is returned as 1 January 1900.
			Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			If Not val.HasValue Then
				Return New DateTime(1900, 1, 1)
			Else
				Return val.Value
			End If
		End Get
		Set 
			 SetColumnValue(Columns.ModifiedOn, Value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
		Get 
			return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
		End Get
		Set 
			Dim haspk As Nullable(Of DateTime ) = (GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn))
            ' The same null rule as CreatedOnHasValue, applied to ModifiedOn.
            If Not Value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf Value And Not haspk.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
		End Set
	End Property
	  
	<XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set 
			 SetColumnValue(Columns.ModifiedBy, Value)
		End Set
	End Property
	
	#End Region
	
	
    #Region "ObjectDataSource support"

	''' <summary>
	''' Inserts a record, can be used with the Object Data Source
	''' </summary>
Public Shared Sub Insert(varTexto as String,varDataRelatorio as DateTime,varFk_FichaApoio as Integer,varFk_EpocaLectiva as Integer,varCreatedOn as DateTime,varCreatedBy as String,varModifiedOn as DateTime,varModifiedBy as String)
    ' Because the date and integer parameters are not nullable, every column receives a concrete
    ' value, so none of them is stored as null through this method. For example, a caller passing
    ' 0 for varFk_FichaApoio stores 0.
    Dim item As New RelatoriosApoio
	item.Texto = varTexto
	
	item.DataRelatorio = varDataRelatorio
	
	item.Fk_FichaApoio = varFk_FichaApoio
	
	item.Fk_EpocaLectiva = varFk_EpocaLectiva
	
	item.CreatedOn = varCreatedOn
	
	item.CreatedBy = varCreatedBy
	
	item.ModifiedOn = varModifiedOn
	
	item.ModifiedBy = varModifiedBy
	
	    ' Outside a web request, the thread's current principal supplies the user name passed to
	    ' Save, so the code needs either an HTTP context or a thread principal to be set.
	    If Web.HttpContext.Current IsNot Nothing Then
	        item.Save(Web.HttpContext.Current.User.Identity.Name)
	    Else
	        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If
End Sub

	''' <summary>
	''' Updates a record, can be used with the Object Data Source
	''' </summary>
Public Shared Sub Update(varPk_Relatorio as Integer,varTexto as String,varDataRelatorio as DateTime,varFk_FichaApoio as Integer,varFk_EpocaLectiva as Integer,varCreatedOn as DateTime,varCreatedBy as String,varModifiedOn as DateTime,varModifiedBy as String)
    ' A fresh object is filled from the parameters instead of loading the row first, so every
    ' column is overwritten with the values given. varPk_Relatorio picks which row is changed.
    Dim item As New RelatoriosApoio
	item.Pk_Relatorio = varPk_Relatorio
	
	item.Texto = varTexto
	
	item.DataRelatorio = varDataRelatorio
	
	item.Fk_FichaApoio = varFk_FichaApoio
	
	item.Fk_EpocaLectiva = varFk_EpocaLectiva
	
	item.CreatedOn = varCreatedOn
	
	item.CreatedBy = varCreatedBy
	
	item.ModifiedOn = varModifiedOn
	
	item.ModifiedBy = varModifiedBy
	
	    ' Clearing IsNew makes Save treat the object as an existing row to update, not a new row
	    ' to insert.
	    item.IsNew = false
	    If Web.HttpContext.Current IsNot Nothing Then
	        item.Save(Web.HttpContext.Current.User.Identity.Name)
	    Else
	        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If
End Sub

    #End Region
	
	
	
	#Region "Table Columns"
	
	Public Shared ReadOnly Property Pk_RelatorioColumn() As TableSchema.TableColumn
		Get
			' Position 0 is PK_Relatorio only because of the order the columns were added in
			' GetTableSchema.
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property TextoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property DataRelatorioColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_FichaApoioColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_EpocaLectivaColumn() As TableSchema.TableColumn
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
	Public Structure Columns
		 ''' <summary>
		 ''' A Visual Basic structure must declare at least one instance member, and this field is
		 ''' that member; the shared strings are the only members used.
		 ''' </summary>
		 Dim x As Integer
		''' <summary>
		''' These strings must match the ColumnName values set in GetTableSchema exactly, including
		''' case such as PK_Relatorio, because every property reads and writes its value by this
		''' name.
		''' </summary>
		Public Shared Pk_Relatorio As String = "PK_Relatorio"
		Public Shared Texto As String = "Texto"
		Public Shared DataRelatorio As String = "DataRelatorio"
		Public Shared Fk_FichaApoio As String = "FK_FichaApoio"
		Public Shared Fk_EpocaLectiva As String = "FK_EpocaLectiva"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
	End Structure
	
	#End Region	
End Class
End Namespace
