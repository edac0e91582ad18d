' Maps rows of M_ReuniaoEncarregadoEducacaoFicheiro onto a SubSonic ActiveRecord; each row pairs a
' PK_ReuniaoEncarregadoEducacao value with a PK_Ficheiro value and carries audit columns. Its list
' type adds an in-memory Filter. As in ReuniaoEncarregadoEducacao, the schema is built once on
' first use, stored in BaseSchema and registered with the SubSonicProviderEnsinoBasico provider,
' and properties reach columns by the names in Columns. Filter works on a collection that is
' already loaded and drops the items that fail its Equals conditions. Insert and Update build a
' fresh record and Save it under the current user's name.
Option Strict Off
Option Explicit On

Imports SubSonic
Imports SubSonic.DataService
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Linq.Expressions
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO

    ''' <summary>
    ''' Strongly-typed collection for the ReuniaoEncarregadoEducacaoFicheiro class.
    ''' </summary>
    <Serializable()> _
    Partial Public Class ReuniaoEncarregadoEducacaoFicheiroCollection
        Inherits ActiveList(Of ReuniaoEncarregadoEducacaoFicheiro, ReuniaoEncarregadoEducacaoFicheiroCollection)
        
        ''' <summary>
        ''' Applies the collection's stored where conditions in memory to items already loaded, and
        ''' returns this same collection changed in place. An item is kept only when every Equals
        ''' condition matches its property value. For example, with the condition Pk_Ficheiro = 5,
        ''' an item holding 5 stays and one holding 9 is removed. Conditions with any other
        ''' Comparison are ignored.
        ''' </summary>
        Public Function Filter() As ReuniaoEncarregadoEducacaoFicheiroCollection
            ' Walking backwards means Remove only shifts items that have already been visited, so
            ' no index is skipped.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ReuniaoEncarregadoEducacaoFicheiro = Me(i)
                For Each wh As SubSonic.Where In Me.wheres
                    Dim found As Boolean = False
                    ' The where's ColumnName is looked up as a public property name, and
                    ' reflection matches it ignoring case. It must therefore equal a property
                    ' name such as Pk_Ficheiro apart from case.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType.GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim propValue As Object = pi.GetValue(item, Nothing)
                        Select Case wh.Comparison
                            
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares boxed values by type as well as value, so
                                ' the where value must be an Integer for Integer properties. A
                                ' Long 5 never equals an Integer 5, and the item would be removed.
                                If Not Object.Equals(propValue, wh.ParameterValue) Then
                                    found = True
                                End If
                        End Select
                    End If
                    If found Then
                        Me.Remove(item)
                        ' Once one condition fails the item has been removed, so the remaining
                        ' conditions are not checked against it.
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
        
    End Class
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the M_ReuniaoEncarregadoEducacaoFicheiro table.
    ''' </summary>
    <Serializable()> _
    Partial Public Class ReuniaoEncarregadoEducacaoFicheiro
        Inherits ActiveRecord(Of ReuniaoEncarregadoEducacaoFicheiro)
        
        #Region ".ctors and Default Settings"
        
        ''' <summary>
        ''' The schema is built first; defaults are then applied, and MarkNew makes a later Save
        ''' insert the record.
        ''' </summary>
        Public Sub New()
            
            SetSQLProps
            InitSetDefaults
			MarkNew
        End Sub
        
        ''' <summary>
        ''' Skips SetDefaults. True applies ForceDefaults, and False leaves the record with no
        ''' defaults; either way it is marked new.
        ''' </summary>
        Public Sub New(useDatabaseDefaults as Boolean)
            
            SetSQLProps
            If useDatabaseDefaults then
				ForceDefaults
			End If
            MarkNew   
        End Sub
        
		Private Sub InitSetDefaults()
		    SetDefaults()
        End Sub
        
        ''' <summary>
        ''' Fills the record from the row whose PK_ReuniaoEncarregadoEducacaoFicheiro equals keyID.
        ''' MarkNew is not called here.
        ''' </summary>
        Public Sub New(keyID as Object)
            
            SetSQLProps
            InitSetDefaults
		    LoadByKey( keyID )
		End Sub
		 
		''' <summary>
		''' Loads the row whose database column columnName holds columnValue; the names in Columns
		''' are valid values for columnName.
		''' </summary>
		Public Sub New(columnName as String, columnValue as Object)
            
            SetSQLProps
            InitSetDefaults
		    LoadByParam(columnName, columnValue)
		End Sub
		
        Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
			
		#Region "Schema and Query Accessor"
	    ''' <summary>
	    ''' Lazy accessor: the first read builds and registers the schema, so the XColumn properties
	    ''' work before any instance exists.
	    ''' </summary>
	    Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then 
                    SetSQLProps
                End If
                Return BaseSchema
            End Get
        End Property
		Private Shared Sub GetTableSchema()			
			' This guard means the columns are built and registered with the provider only once
			' for this table.
			If Not IsSchemaInitialized Then		
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("M_ReuniaoEncarregadoEducacaoFicheiro", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				' The order here fixes the XColumn indices: 0 is the key, 1 is
				' PK_ReuniaoEncarregadoEducacao, 2 is PK_Ficheiro, then the four audit columns
				' follow.
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkReuniaoEncarregadoEducacaoFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPkReuniaoEncarregadoEducacaoFicheiro.ColumnName = "PK_ReuniaoEncarregadoEducacaoFicheiro"
				colvarPkReuniaoEncarregadoEducacaoFicheiro.DataType = DbType.Int32
				colvarPkReuniaoEncarregadoEducacaoFicheiro.MaxLength = 0
				' The database generates this key, so Insert leaves
				' Pk_ReuniaoEncarregadoEducacaoFicheiro unset.
				colvarPkReuniaoEncarregadoEducacaoFicheiro.AutoIncrement = True
				colvarPkReuniaoEncarregadoEducacaoFicheiro.IsNullable = False
				colvarPkReuniaoEncarregadoEducacaoFicheiro.IsPrimaryKey = True
				colvarPkReuniaoEncarregadoEducacaoFicheiro.IsForeignKey = False
				colvarPkReuniaoEncarregadoEducacaoFicheiro.IsReadOnly = false
				
					schema.Columns.Add(colvarPkReuniaoEncarregadoEducacaoFicheiro)
				
				Dim colvarPkReuniaoEncarregadoEducacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPkReuniaoEncarregadoEducacao.ColumnName = "PK_ReuniaoEncarregadoEducacao"
				colvarPkReuniaoEncarregadoEducacao.DataType = DbType.Int32
				colvarPkReuniaoEncarregadoEducacao.MaxLength = 0
				colvarPkReuniaoEncarregadoEducacao.AutoIncrement = False
				' Both linking columns are non-nullable, which is why their properties read a
				' plain Integer and have no HasValue companion.
				colvarPkReuniaoEncarregadoEducacao.IsNullable = False
				colvarPkReuniaoEncarregadoEducacao.IsPrimaryKey = False
				colvarPkReuniaoEncarregadoEducacao.IsForeignKey = False
				colvarPkReuniaoEncarregadoEducacao.IsReadOnly = false
				
					schema.Columns.Add(colvarPkReuniaoEncarregadoEducacao)
				
				Dim colvarPkFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPkFicheiro.ColumnName = "PK_Ficheiro"
				colvarPkFicheiro.DataType = DbType.Int32
				colvarPkFicheiro.MaxLength = 0
				colvarPkFicheiro.AutoIncrement = False
				colvarPkFicheiro.IsNullable = False
				colvarPkFicheiro.IsPrimaryKey = False
				colvarPkFicheiro.IsForeignKey = False
				colvarPkFicheiro.IsReadOnly = false
				
					schema.Columns.Add(colvarPkFicheiro)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = false
				
					schema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				' The audit name columns in this table allow 250 characters, against 50 in
				' M_ReuniaoEncarregadoEducacao.
				colvarCreatedBy.MaxLength = 250
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = false
				
					schema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = false
				
					schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = false
				
					schema.Columns.Add(colvarModifiedBy)
				
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_ReuniaoEncarregadoEducacaoFicheiro",schema)
			End If
		End Sub
		
		#End Region
		
		#Region "Query Accessor"
		''' <summary>
		''' Reading Schema forces initialisation, so a query can be created without constructing a
		''' record first.
		''' </summary>
		public shared Function CreateQuery() As Query
			return New Query(Schema)
		End Function
		#End Region	
		
		#Region ".Properties"
		<XmlAttribute("Pk_ReuniaoEncarregadoEducacaoFicheiro")> _
		Public Property Pk_ReuniaoEncarregadoEducacaoFicheiro As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_ReuniaoEncarregadoEducacaoFicheiro)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_ReuniaoEncarregadoEducacaoFicheiro, value)
			End Set
		End Property
		
		
		<XmlAttribute("Pk_ReuniaoEncarregadoEducacao")> _
		Public Property Pk_ReuniaoEncarregadoEducacao As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_ReuniaoEncarregadoEducacao)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_ReuniaoEncarregadoEducacao, value)
			End Set
		End Property
		
		
		<XmlAttribute("Pk_Ficheiro")> _
		Public Property Pk_Ficheiro As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_Ficheiro)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_Ficheiro, value)
			End Set
		End Property
		
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				' A NULL CreatedOn reads as DateTime.MinValue, while switching CreatedOnHasValue
				' on stores 1 Jan 1900. CreatedOnHasValue is therefore the reliable test for NULL.
				Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).GetValueOrDefault
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				Return Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim currentVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And currentVal is Nothing Then
					' Turning the flag on fills only a NULL column; an existing date is left
					' alone.
					SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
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
				' ModifiedOn behaves like CreatedOn: NULL reads as DateTime.MinValue, and
				' ModifiedOnHasValue is the way to detect NULL.
				Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).GetValueOrDefault
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				Return Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim currentVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And currentVal is Nothing Then
					SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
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
		
		
		#Region ".AddSingle Methods"
		
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varPk_ReuniaoEncarregadoEducacao As Integer,varPk_Ficheiro As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			' The new record is marked new by its constructor, so Save below inserts a row whose
			' key the database generates.
			Dim item As New ReuniaoEncarregadoEducacaoFicheiro()
			
				item.Pk_ReuniaoEncarregadoEducacao = varPk_ReuniaoEncarregadoEducacao
				
				
				item.Pk_Ficheiro = varPk_Ficheiro
				
				
				item.CreatedOn = varCreatedOn
				
				
				item.CreatedBy = varCreatedBy
				
				
				item.ModifiedOn = varModifiedOn
				
				
				item.ModifiedBy = varModifiedBy
				
			' Without an ASP.NET request the user name comes from the thread's principal;
			' otherwise it comes from the request's user. That name is passed to Save.
			If System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			Else
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_ReuniaoEncarregadoEducacaoFicheiro As Integer,varPk_ReuniaoEncarregadoEducacao As Integer,varPk_Ficheiro As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			' The record is not loaded first; all six data columns are overwritten from the
			' parameters, so pass the current values for any column that should keep its value.
			Dim item As New ReuniaoEncarregadoEducacaoFicheiro()
			
				item.Pk_ReuniaoEncarregadoEducacaoFicheiro = varPk_ReuniaoEncarregadoEducacaoFicheiro
				
				item.Pk_ReuniaoEncarregadoEducacao = varPk_ReuniaoEncarregadoEducacao
				
				
				item.Pk_Ficheiro = varPk_Ficheiro
				
				
				item.CreatedOn = varCreatedOn
				
				
				item.CreatedBy = varCreatedBy
				
				
				item.ModifiedOn = varModifiedOn
				
				
				item.ModifiedBy = varModifiedBy
				
			' Clearing IsNew turns the Save into an update of the row whose key is
			' varPk_ReuniaoEncarregadoEducacaoFicheiro.
			item.IsNew = false
			If System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			Else
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			End If
		End Sub
		
		#End Region
		
        
        #Region "Columns Struct"
        ''' <summary>
        ''' Reads by position, so this accessor depends on the key being the first column added in
        ''' GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ReuniaoEncarregadoEducacaoFicheiroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Pk_ReuniaoEncarregadoEducacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        Public Shared ReadOnly Property Pk_FicheiroColumn() As TableSchema.TableColumn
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
        
        ''' <summary>
        ''' Index 6 is the last column added; keep these indices in step with GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        #End Region	

		#Region "Columns Struct"
		''' <summary>
		''' Database column names, in the schema's casing, that the properties pass to
		''' GetColumnValue and SetColumnValue; each must match a ColumnName set in GetTableSchema.
		''' </summary>
		Public Structure Columns
			
			 Public x As Integer
			 
			 Public Shared Pk_ReuniaoEncarregadoEducacaoFicheiro As String = "PK_ReuniaoEncarregadoEducacaoFicheiro"
			 Public Shared Pk_ReuniaoEncarregadoEducacao As String = "PK_ReuniaoEncarregadoEducacao"
			 Public Shared Pk_Ficheiro As String = "PK_Ficheiro"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
			 
		End Structure
		#End Region	
    End Class
End Namespace
