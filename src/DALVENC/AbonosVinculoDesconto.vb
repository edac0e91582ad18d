' Maps one row of the AbonosVinculoDescontos table, reached through the
' SubSonicProviderVencimentosP provider, onto a SubSonic ActiveRecord object. The table schema is
' shared and built once, when it is first needed, by either a constructor or the Schema property.
' Every typed property, query and column accessor reads from that schema. Nullable columns appear
' as non-nullable values whose getters turn NULL into 0 or False, and companion HasValue
' properties read and write the NULL state. The shared Insert and Update helpers build a record
' from plain values and save it under the current web or thread user name.
Imports System
Imports System.Xml.Serialization
Imports SubSonic.Utilities
Imports SubSonic

Namespace LorroTix.DALVENC
	''' <summary>
	''' This is an ActiveRecord class which wraps the AbonosVinculoDescontos table.
	''' </summary>
	<Serializable()> _
	Public Class AbonosVinculoDesconto
		Inherits ActiveRecord(Of AbonosVinculoDesconto)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds a new unsaved record with the code defaults applied. SetSQLProps runs first so
		''' that the schema exists before any defaults or column values are touched.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps()
			Me.InitSetDefaults
			MarkNew()
		End Sub
		
		''' <summary>
		''' With useDatabaseDefaults True, ForceDefaults is applied instead of SetDefaults. With
		''' False, neither runs, so the columns start empty.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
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
		''' Loads the row whose primary key matches keyID. The only key column is ID.
		''' </summary>
		Public Sub New(keyID As Object)
			Me.SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		 
		''' <summary>
		''' Loads a row by an arbitrary column. The names in the Columns structure are the strings
		''' this method expects.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			Me.SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Only delegates to GetTableSchema, which returns at once after the first call. Calling it
		''' from every constructor is therefore cheap.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region

		
		#Region "Schema Accessor"
		
		''' <summary>
		''' Builds the schema lazily, so shared callers such as CreateQuery or the column accessors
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
		
			' The guard ensures the column list is built and registered with the provider only
			' once per type.
			If (Not IsSchemaInitialized) Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("AbonosVinculoDescontos", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"

				
				' The order of the Add calls fixes the positions 0 to 7 that the column accessor
				' properties at the end of the class index into. Reordering these blocks shifts
				' those properties onto the wrong columns.
				Dim colvarIDAbono As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarIDAbono.ColumnName = "IDAbono"
				colvarIDAbono.DataType = DbType.Int32
				colvarIDAbono.MaxLength = 0
				colvarIDAbono.AutoIncrement = False
				colvarIDAbono.IsNullable = True
				colvarIDAbono.IsPrimaryKey = False
				colvarIDAbono.IsForeignKey = False
				colvarIDAbono.IsReadOnly = False
				
				schema.Columns.Add(colvarIDAbono)
				
				Dim colvarIDVinculo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarIDVinculo.ColumnName = "IDVinculo"
				colvarIDVinculo.DataType = DbType.Int32
				colvarIDVinculo.MaxLength = 0
				colvarIDVinculo.AutoIncrement = False
				colvarIDVinculo.IsNullable = True
				colvarIDVinculo.IsPrimaryKey = False
				colvarIDVinculo.IsForeignKey = False
				colvarIDVinculo.IsReadOnly = False
				
				schema.Columns.Add(colvarIDVinculo)
				
				Dim colvarAdse As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAdse.ColumnName = "ADSE"
				colvarAdse.DataType = DbType.Boolean
				colvarAdse.MaxLength = 0
				colvarAdse.AutoIncrement = False
				colvarAdse.IsNullable = True
				colvarAdse.IsPrimaryKey = False
				colvarAdse.IsForeignKey = False
				colvarAdse.IsReadOnly = False
				
				schema.Columns.Add(colvarAdse)
				
				' CGA is the only text column, stored as non-Unicode text of at most 50
				' characters. The other data columns are integers or flags.
				Dim colvarCga As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCga.ColumnName = "CGA"
				colvarCga.DataType = DbType.AnsiString
				colvarCga.MaxLength = 50
				colvarCga.AutoIncrement = False
				colvarCga.IsNullable = True
				colvarCga.IsPrimaryKey = False
				colvarCga.IsForeignKey = False
				colvarCga.IsReadOnly = False
				
				schema.Columns.Add(colvarCga)
				
				Dim colvarIrs As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarIrs.ColumnName = "IRS"
				colvarIrs.DataType = DbType.Boolean
				colvarIrs.MaxLength = 0
				colvarIrs.AutoIncrement = False
				colvarIrs.IsNullable = True
				colvarIrs.IsPrimaryKey = False
				colvarIrs.IsForeignKey = False
				colvarIrs.IsReadOnly = False
				
				schema.Columns.Add(colvarIrs)
				
				Dim colvarSs As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarSs.ColumnName = "SS"
				colvarSs.DataType = DbType.Boolean
				colvarSs.MaxLength = 0
				colvarSs.AutoIncrement = False
				colvarSs.IsNullable = True
				colvarSs.IsPrimaryKey = False
				colvarSs.IsForeignKey = False
				colvarSs.IsReadOnly = False
				
				schema.Columns.Add(colvarSs)
				
				Dim colvarSS10Perc As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarSS10Perc.ColumnName = "SS10Perc"
				colvarSS10Perc.DataType = DbType.Boolean
				colvarSS10Perc.MaxLength = 0
				colvarSS10Perc.AutoIncrement = False
				colvarSS10Perc.IsNullable = True
				colvarSS10Perc.IsPrimaryKey = False
				colvarSS10Perc.IsForeignKey = False
				colvarSS10Perc.IsReadOnly = False
				
				schema.Columns.Add(colvarSS10Perc)
				
				' ID is the only primary key. It is auto-incremented and is the only non-nullable
				' column, which is why Insert never sets it.
				Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarId.ColumnName = "ID"
				colvarId.DataType = DbType.Int32
				colvarId.MaxLength = 0
				colvarId.AutoIncrement = True
				colvarId.IsNullable = False
				colvarId.IsPrimaryKey = True
				colvarId.IsForeignKey = False
				colvarId.IsReadOnly = False
				
				schema.Columns.Add(colvarId)
				
				' BaseSchema is what the Schema property returns. The schema is then registered
				' under the same table and provider names that were used to create it.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("AbonosVinculoDescontos",schema)
			End If
		End Sub
		
		#End Region
		
		#Region "Query Accessor"
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names as strings for use with LoadByParam, queries and
		''' GetColumnValue. Note that Adse maps to the upper-case name ADSE.
		''' </summary>
		Public Structure Columns
			
			Dim x As Integer
			
			Public Shared IDAbono As String = "IDAbono"
			Public Shared IDVinculo As String = "IDVinculo"
			Public Shared Adse As String = "ADSE"
			Public Shared Cga As String = "CGA"
			Public Shared Irs As String = "IRS"
			Public Shared Ss As String = "SS"
			Public Shared SS10Perc As String = "SS10Perc"
			Public Shared Id As String = "ID"
		End Structure
		#End Region
		
		#Region "Update PK Collections"
		#End Region
		
		#Region "Deep Save"
		#End Region
		
		#Region "Properties"
		
		''' <summary>
		''' A NULL in the column reads as 0, so a stored 0 and a missing value look the same here.
		''' For example, a row with IDAbono NULL gives IDAbono = 0 and IDAbonoHasValue = False.
		''' </summary>
		<XmlAttribute("IDAbono")> _
		Public Property IDAbono() As Integer 
			Get
				Return If(GetColumnValue(Of Integer?)(Columns.IDAbono), 0)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.IDAbono, value)
			End Set
		End Property
		''' <summary>
		''' Setting False writes NULL. Setting True writes 0 only when the column is currently NULL,
		''' so an existing value such as 7 stays 7. XmlIgnore keeps this flag out of serialized
		''' output.
		''' </summary>
		<XmlIgnore()>Public Property IDAbonoHasValue() As Boolean
            Get
				Return If(GetColumnValue(Of Integer?)(Columns.IDAbono) Is Nothing, False, True)
			End Get
            Set(value As Boolean)
              If value = False Then
			    SetColumnValue(Columns.IDAbono, Nothing)
                Else
                  If (GetColumnValue(Of Integer?)(Columns.IDAbono) Is Nothing) Then
                     SetColumnValue(Columns.IDAbono, 0)
                  End If
                End if
			End Set
        End Property
		
		

		''' <summary>
		''' Same NULL-to-0 mapping as IDAbono. Use IDVinculoHasValue to tell a real 0 from NULL.
		''' </summary>
		<XmlAttribute("IDVinculo")> _
		Public Property IDVinculo() As Integer 
			Get
				Return If(GetColumnValue(Of Integer?)(Columns.IDVinculo), 0)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.IDVinculo, value)
			End Set
		End Property
		<XmlIgnore()>Public Property IDVinculoHasValue() As Boolean
            Get
				Return If(GetColumnValue(Of Integer?)(Columns.IDVinculo) Is Nothing, False, True)
			End Get
            Set(value As Boolean)
              If value = False Then
			    SetColumnValue(Columns.IDVinculo, Nothing)
                Else
                  If (GetColumnValue(Of Integer?)(Columns.IDVinculo) Is Nothing) Then
                     SetColumnValue(Columns.IDVinculo, 0)
                  End If
                End if
			End Set
        End Property
		
		

		''' <summary>
		''' NULL reads as False. The XML attribute is named Adse, while the database column is ADSE.
		''' </summary>
		<XmlAttribute("Adse")> _
		Public Property Adse() As Boolean 
			Get
				Return If(GetColumnValue(Of Boolean?)(Columns.Adse), False)
			End Get
			Set(value As Boolean)
				SetColumnValue(Columns.Adse, value)
			End Set
		End Property
		''' <summary>
		''' Setting True on a NULL column stores False, which turns NULL into an explicit False
		''' without changing what the Adse getter returns.
		''' </summary>
		<XmlIgnore()>Public Property AdseHasValue() As Boolean
            Get
				Return If(GetColumnValue(Of Boolean?)(Columns.Adse) Is Nothing, False, True)
			End Get
            Set(value As Boolean)
              If value = False Then
			    SetColumnValue(Columns.Adse, Nothing)
                Else
                  If (GetColumnValue(Of Boolean?)(Columns.Adse) Is Nothing) Then
                     SetColumnValue(Columns.Adse, False)
                  End If
                End if
			End Set
        End Property
		
		

		''' <summary>
		''' Being a string, a NULL in the column passes through as Nothing, so this column has no
		''' HasValue companion.
		''' </summary>
		<XmlAttribute("Cga")> _
		Public Property Cga() As String 
			Get
				Return GetColumnValue(Of String)(Columns.Cga)
			End Get
			Set(value As String)
				SetColumnValue(Columns.Cga, value)
			End Set
		End Property
		
		

		''' <summary>
		''' Same NULL-to-False mapping as Adse. IrsHasValue distinguishes the two cases.
		''' </summary>
		<XmlAttribute("Irs")> _
		Public Property Irs() As Boolean 
			Get
				Return If(GetColumnValue(Of Boolean?)(Columns.Irs), False)
			End Get
			Set(value As Boolean)
				SetColumnValue(Columns.Irs, value)
			End Set
		End Property
		<XmlIgnore()>Public Property IrsHasValue() As Boolean
            Get
				Return If(GetColumnValue(Of Boolean?)(Columns.Irs) Is Nothing, False, True)
			End Get
            Set(value As Boolean)
              If value = False Then
			    SetColumnValue(Columns.Irs, Nothing)
                Else
                  If (GetColumnValue(Of Boolean?)(Columns.Irs) Is Nothing) Then
                     SetColumnValue(Columns.Irs, False)
                  End If
                End if
			End Set
        End Property
		
		

		''' <summary>
		''' NULL reads as False. SsHasValue reports whether the column actually holds a value.
		''' </summary>
		<XmlAttribute("Ss")> _
		Public Property Ss() As Boolean 
			Get
				Return If(GetColumnValue(Of Boolean?)(Columns.Ss), False)
			End Get
			Set(value As Boolean)
				SetColumnValue(Columns.Ss, value)
			End Set
		End Property
		<XmlIgnore()>Public Property SsHasValue() As Boolean
            Get
				Return If(GetColumnValue(Of Boolean?)(Columns.Ss) Is Nothing, False, True)
			End Get
            Set(value As Boolean)
              If value = False Then
			    SetColumnValue(Columns.Ss, Nothing)
                Else
                  If (GetColumnValue(Of Boolean?)(Columns.Ss) Is Nothing) Then
                     SetColumnValue(Columns.Ss, False)
                  End If
                End if
			End Set
        End Property
		
		

		''' <summary>
		''' NULL reads as False. SS10PercHasValue reports whether a value is stored.
		''' </summary>
		<XmlAttribute("SS10Perc")> _
		Public Property SS10Perc() As Boolean 
			Get
				Return If(GetColumnValue(Of Boolean?)(Columns.SS10Perc), False)
			End Get
			Set(value As Boolean)
				SetColumnValue(Columns.SS10Perc, value)
			End Set
		End Property
		<XmlIgnore()>Public Property SS10PercHasValue() As Boolean
            Get
				Return If(GetColumnValue(Of Boolean?)(Columns.SS10Perc) Is Nothing, False, True)
			End Get
            Set(value As Boolean)
              If value = False Then
			    SetColumnValue(Columns.SS10Perc, Nothing)
                Else
                  If (GetColumnValue(Of Boolean?)(Columns.SS10Perc) Is Nothing) Then
                     SetColumnValue(Columns.SS10Perc, False)
                  End If
                End if
			End Set
        End Property
		
		

		''' <summary>
		''' Reads ID as a plain Integer, because the schema declares this column non-nullable.
		''' </summary>
		<XmlAttribute("Id")> _
		Public Property Id() As Integer 
			Get
				Return GetColumnValue(Of Integer)(Columns.Id)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Id, value)
			End Set
		End Property
		
		#End Region
		

		#Region "Foreign Keys"
		
		#End Region

		
		#Region "Querying"
	
        #End Region

		#Region "Inserts and Deletes"
		''' <summary>
		''' Creates a fresh record marked new, so Save performs an insert and the database assigns
		''' ID. Every nullable column receives a concrete value, so this helper cannot store NULL.
		''' </summary>
		Public Shared Sub Insert(varIDAbono As Integer,varIDVinculo As Integer,varAdse As Boolean,varCga As String,varIrs As Boolean,varSs As Boolean,varSS10Perc As Boolean)
			Dim item As AbonosVinculoDesconto = New AbonosVinculoDesconto()
			
			item.IDAbono = varIDAbono
			
			item.IDVinculo = varIDVinculo
			
			item.Adse = varAdse
			
			item.Cga = varCga
			
			item.Irs = varIrs
			
			item.Ss = varSs
			
			item.SS10Perc = varSS10Perc
			
	    ' The audit name passed to Save comes from the web request user when running under
	    ' ASP.NET, and otherwise from the thread principal.
	    if (System.Web.HttpContext.Current IsNot nothing) then
	        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	    else
	        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If
	    
		End Sub
		
		''' <summary>
		''' Builds the record from the arguments without loading the row first. Every column,
		''' including CGA, is therefore overwritten in the row identified by varId.
		''' </summary>
		Public Shared Sub Update(varIDAbono As Integer,varIDVinculo As Integer,varAdse As Boolean,varCga As String,varIrs As Boolean,varSs As Boolean,varSS10Perc As Boolean,varId As Integer)
			Dim item As AbonosVinculoDesconto = New AbonosVinculoDesconto()
			
				item.IDAbono = varIDAbono
			
				item.IDVinculo = varIDVinculo
			
				item.Adse = varAdse
			
				item.Cga = varCga
			
				item.Irs = varIrs
			
				item.Ss = varSs
			
				item.SS10Perc = varSS10Perc
			
				item.Id = varId
			
			' The constructor marked the record as new. Clearing IsNew makes Save update the
			' existing row keyed by Id instead of inserting a duplicate.
			item.IsNew = false
			
	    if (System.Web.HttpContext.Current IsNot nothing) then
	        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	    else
	        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If
	    
		End Sub
	
		#End Region
	
		#Region "Table Querying"
		
        #End Region

		
		#Region "Columns Struct"
		
		''' <summary>
		''' Each of these accessors returns the schema column at a fixed position, so they depend on
		''' the order in which GetTableSchema adds the columns.
		''' </summary>
		Public Shared ReadOnly Property IDAbonoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property IDVinculoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property AdseColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property CgaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property IrsColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property SsColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property SS10PercColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		#End Region
		
	End Class
End Namespace
