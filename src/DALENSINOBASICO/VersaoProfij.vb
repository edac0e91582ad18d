' Pairs an ActiveRecord mapping of dbo.D_VersaoProfij with a list type that narrows an already
' loaded set of records in memory. VersaoProfij builds its seven-column schema through
' GetTableSchema, which every constructor and the shared Schema property call first, and reads and
' writes values by the database names in its Columns structure. VersaoProfijCollection holds
' loaded records, and its Filter re-applies the list's Equals conditions by reading each record's
' properties through reflection and removing records that do not match. The shared Insert and
' Update methods fill a fresh record and save it under the current web or thread user name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the VersaoProfij class.
	''' </summary>
    <Serializable()> _
	Public Class VersaoProfijCollection
        Inherits ActiveList(Of VersaoProfij, VersaoProfijCollection)

        Public Sub New()
        End Sub

		''' <summary>
		''' Removes, in place, every item that fails any Equals condition in wheres and returns this
		''' same list so calls can be chained. Conditions with any other comparison are not
		''' evaluated and never remove an item.
		''' </summary>
		Public Function Filter() As VersaoProfijCollection
            ' Walks from the last index down so removing the current item never shifts the indexes
            ' still to be visited; counting upward would skip the item that follows each removal.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim o As VersaoProfij = Me(i)
                ' One failing condition is enough to remove an item, so the conditions combine as
                ' an AND.
                For Each w As SubSonic.Where In Me.wheres
                    Dim remove As Boolean = False
                    ' The where column name is looked up as a public property of the item,
                    ' ignoring case. For example, "Fk_Escola" matches and so does the database name
                    ' "FK_Escola".
                    Dim pi As System.Reflection.PropertyInfo = o.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        ' Reads through the property and not the raw column, so a null FK_Escola
                        ' is seen as 0 and a null date as the fallback DateTime; an Equals 0
                        ' condition on Fk_Escola therefore keeps rows whose column is null.
                        Dim val As Object = pi.GetValue(o, Nothing)
                        Select Case w.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares boxed values by type as well as value:
                                ' Fk_Escola holding 5 matches a parameter of Integer 5, but
                                ' against a Long 5 the item is removed.
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    If remove Then
                        Me.Remove(o)
                        ' Leaves the condition loop once the item is removed, so it is not checked
                        ' or removed a second time.
                        Exit For
                    End If
                Next
            Next
            ' The returned list is the instance that was filtered, not a copy.
            Return Me
        End Function
    End Class

	''' <summary>
	''' This is an ActiveRecord class which wraps the D_VersaoProfij table.
	''' </summary>
    <Serializable()> _
    Public Class VersaoProfij
        Inherits ActiveRecord(Of VersaoProfij)
		#Region "Constructors"

        ''' <summary>
        ''' Prepares a new record: schema first, then SetDefaults, then MarkNew so the instance is
        ''' flagged as a row not yet in the table.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' SetDefaults is never called on this path; True lets ForceDefaults apply the database
        ''' defaults, False leaves the columns unset, and the record is marked new either way.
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
        ''' Defaults are set and then replaced by the row loaded for keyID; without MarkNew the
        ''' instance is not flagged as new here.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Same order as the key constructor but loads by the named column, given as its database
        ''' name such as "Versao".
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName,columnValue)
        End Sub


        ''' <summary>
        ''' Called first by every constructor so the base class has a table description before any
        ''' column is touched.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region
		
		#Region ".ctors and Default Settings"
		

		#End Region
  
		
		#Region "Schema and Query Accessor"
	    ''' <summary>
	    ''' Builds the schema on demand, which lets shared members like CreateQuery and the typed
	    ''' accessors run before any VersaoProfij is constructed.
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
            ' Does nothing when the base already reports an initialized schema, so the build runs
            ' at most until that flag is set.
            If Not IsSchemaInitialized Then          
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("D_VersaoProfij", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                ' The order of the Add calls below fixes each column's index, and the typed
                ' accessors read by index 0 to 6, so this order must not change without updating
                ' them.
                schema.Columns = new TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns
                
                Dim colvarPk_VersaoProfij As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_VersaoProfij.ColumnName = "PK_VersaoProfij"
                colvarPk_VersaoProfij.DataType = DbType.Int32
                colvarPk_VersaoProfij.MaxLength = 0
                ' Generated by the database, so Insert leaves Pk_VersaoProfij unset and Update
                ' supplies it to pick the row.
                colvarPk_VersaoProfij.AutoIncrement = true
                colvarPk_VersaoProfij.IsNullable = false
                colvarPk_VersaoProfij.IsPrimaryKey = true
                colvarPk_VersaoProfij.IsForeignKey = false
                colvarPk_VersaoProfij.IsReadOnly = false
                schema.Columns.Add(colvarPk_VersaoProfij)
                
                Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Escola.ColumnName = "FK_Escola"
                colvarFk_Escola.DataType = DbType.Int32
                colvarFk_Escola.MaxLength = 0
                colvarFk_Escola.AutoIncrement = false
                ' Nullable in the table, yet the Fk_Escola getter reports null as 0;
                ' Fk_EscolaHasValue gives the real state.
                colvarFk_Escola.IsNullable = true
                colvarFk_Escola.IsPrimaryKey = false
                colvarFk_Escola.IsForeignKey = false
                colvarFk_Escola.IsReadOnly = false
                schema.Columns.Add(colvarFk_Escola)
                
                Dim colvarVersao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarVersao.ColumnName = "Versao"
                colvarVersao.DataType = DbType.AnsiString
                colvarVersao.MaxLength = 50
                colvarVersao.AutoIncrement = false
                colvarVersao.IsNullable = true
                colvarVersao.IsPrimaryKey = false
                colvarVersao.IsForeignKey = false
                colvarVersao.IsReadOnly = false
                schema.Columns.Add(colvarVersao)
                
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = false
                colvarCreatedOn.IsNullable = true
                colvarCreatedOn.IsPrimaryKey = false
                colvarCreatedOn.IsForeignKey = false
                colvarCreatedOn.IsReadOnly = false
                schema.Columns.Add(colvarCreatedOn)
                
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = false
                colvarCreatedBy.IsNullable = true
                colvarCreatedBy.IsPrimaryKey = false
                colvarCreatedBy.IsForeignKey = false
                colvarCreatedBy.IsReadOnly = false
                schema.Columns.Add(colvarCreatedBy)
                
                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = false
                colvarModifiedOn.IsNullable = true
                colvarModifiedOn.IsPrimaryKey = false
                colvarModifiedOn.IsForeignKey = false
                colvarModifiedOn.IsReadOnly = false
                schema.Columns.Add(colvarModifiedOn)
                
                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = false
                colvarModifiedBy.IsNullable = true
                colvarModifiedBy.IsPrimaryKey = false
                colvarModifiedBy.IsForeignKey = false
                colvarModifiedBy.IsReadOnly = false
                schema.Columns.Add(colvarModifiedBy)
                
                ' Stored as the class schema and registered with the provider under
                ' "D_VersaoProfij" so the provider can resolve the table for this class.
                BaseSchema = schema
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_VersaoProfij",schema)
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the Schema property so the table description is built before the query is created.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
		
		#End Region
		
	#Region "Props"
		
		<XmlAttribute("Pk_VersaoProfij")> _
		Public Property Pk_VersaoProfij As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_VersaoProfij)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_VersaoProfij, value)
			End Set
		End Property
		<XmlAttribute("Fk_Escola")> _
		Public Property Fk_Escola As Integer
			Get
			    ' An empty column becomes 0, so reading 0 here does not prove a 0 is stored; check
			    ' Fk_EscolaHasValue.
			    Dim tmp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
				Return If(tmp.HasValue, tmp.Value, CType(Nothing, Integer))
			End Get
			Set(ByVal value As Integer)
				' Always sets a concrete Integer; clearing the column to null is done through
				' Fk_EscolaHasValue.
				SetColumnValue(Columns.Fk_Escola, value)
			End Set
		End Property
  
		<XmlIgnore()> _
		Public Property Fk_EscolaHasValue As Boolean
			Get
				If (GetColumnValue(Of Integer?)(Columns.Fk_Escola) Is nothing) Then
					Return false
				End If
				Return true
			End Get
			Set(ByVal value As Boolean)
				' False clears the column; True writes 0 only into an empty column. Example: empty
				' column, set True, Fk_Escola then reads 0; column holding 3, set True, it stays
				' 3.
				Dim colValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
				If Not value Then
					SetColumnValue(Columns.Fk_Escola, Nothing)
				ElseIf value And colValue Is nothing Then
					SetColumnValue(Columns.Fk_Escola, CType(0,Integer?))
				End If
			End Set
		End Property
		<XmlAttribute("Versao")> _
		Public Property Versao As String
			Get
				Return GetColumnValue(Of String)(Columns.Versao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Versao, value)
			End Set
		End Property
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
			    Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				' An empty CreatedOn is reported as the fixed fallback DateTime built here, so a
				' stored value equal to it and a null look the same without CreatedOnHasValue.
				Return If(tmp.HasValue, tmp.Value, New DateTime(1900, 1, 1))
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
  
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				If (GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is nothing) Then
					Return false
				End If
				Return true
			End Get
			Set(ByVal value As Boolean)
				' False writes null; True writes the getter's fallback DateTime only when the
				' column is empty, leaving an existing date untouched.
				Dim colValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And colValue Is nothing Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
			    Dim tmp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				' An empty ModifiedOn reads as the same fixed fallback DateTime as CreatedOn.
				Return If(tmp.HasValue, tmp.Value, New DateTime(1900, 1, 1))
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
  
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				If (GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is nothing) Then
					Return false
				End If
				Return true
			End Get
			Set(ByVal value As Boolean)
				' Same rules as CreatedOnHasValue, applied to the ModifiedOn column.
				Dim colValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And colValue Is nothing Then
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
	#End Region
	
	
	#Region "Shared Accessors"
	
	#End Region
    
	
	#Region "Shared Insert Methods"
	
		''' <summary>
		''' Creates and saves one new row; the key is omitted because the database assigns it, and
		''' FK_Escola and both dates are set to the given values, never null, on the record.
		''' </summary>
		Public Shared Sub Insert(varFk_Escola As Integer,varVersao As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			Dim item As New VersaoProfij()
			
			item.Fk_Escola = varFk_Escola
			
			item.Versao = varVersao
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
		
			' Uses the web request user's name when running inside a request, otherwise the name
			' of the current thread principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If	
			
		End Sub
	
	#End Region
	
	#Region "Shared Update Methods"
	
	    ''' <summary>
	    ''' Overwrites the row with key varPk_VersaoProfij using all the arguments without loading
	    ''' it first; any column the caller does not intend to change must be passed its current
	    ''' value.
	    ''' </summary>
	    Public Shared Sub Update(varPk_VersaoProfij As Integer,varFk_Escola As Integer,varVersao As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			Dim item As New VersaoProfij()
			
				item.Pk_VersaoProfij = varPk_VersaoProfij
				
				item.Fk_Escola = varFk_Escola
				
				item.Versao = varVersao
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
			' Clears the new-row flag that the constructor set, so Save updates the existing row;
			' it has to happen before Save.
			item.IsNew = False
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
			
	    End Sub
	
	#End Region
	
	#Region "Shared Delete Methods"
	
		

	#End Region
	
    
    #Region "Typed Columns"
        
        
        ''' <summary>
        ''' Index 0 is PK_VersaoProfij because it is added first in GetTableSchema; the accessors
        ''' below follow the same order up to ModifiedBy at index 6.
        ''' </summary>
        Public Shared ReadOnly Property Pk_VersaoProfijColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property VersaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        
	#End Region	
	
	#Region "Columns Struct"
	''' <summary>
	''' Database column names used by the property accessors; each must equal a ColumnName set in
	''' GetTableSchema, for example Pk_VersaoProfij is "PK_VersaoProfij".
	''' </summary>
	Public Structure Columns
		
		 Public x As Integer
		 Shared Pk_VersaoProfij As String = "PK_VersaoProfij"
		 Shared Fk_Escola As String = "FK_Escola"
		 Shared Versao As String = "Versao"
		 Shared CreatedOn As String = "CreatedOn"
		 Shared CreatedBy As String = "CreatedBy"
		 Shared ModifiedOn As String = "ModifiedOn"
		 Shared ModifiedBy As String = "ModifiedBy"
	End Structure
	
	#End Region	
End Class
End Namespace
