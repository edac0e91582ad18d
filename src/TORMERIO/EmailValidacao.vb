' Maps the dbo table E_EmailValidacao, reached through the provider
' "SubSonicProviderIdentificacao", to a SubSonic active-record row type and a matching list type.
' The row class builds the table schema once into the shared BaseSchema and registers it with the
' provider, and every constructor calls SetSQLProps first so that schema exists before any value
' is set or loaded. Properties read and write column values by the names kept in the Columns
' structure. Nullable date columns appear as plain DateTime with a placeholder date, plus a
' companion HasValue flag. The shared Insert and Update build a row and save it under the current
' user's name, while the collection filters its loaded rows in memory against its where clauses.
Option Explicit On 
Option Strict On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Xml.Serialization


Namespace LorroTix.TORMERIO
<Serializable()> _
Public Class EmailValidacaoCollection
    Inherits ActiveList(Of EmailValidacao, EmailValidacaoCollection)
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Filters the rows already held in memory rather than querying again, and returns this same
    ''' instance after mutating it. A row stays only if it passes every where clause. For example,
    ''' with rows whose Email is "a", "b" and "a" and one clause Email equals "a", the second row is
    ''' removed and two remain.
    ''' </summary>
    Public Function Filter() As EmailValidacaoCollection     
        ' Walks from the last index down so that removing a row never shifts the index of a row
        ' not yet visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As EmailValidacao = Me(i)             
            For Each whereClause As Where In wheres
                Dim shouldRemove As Boolean = False
                ' The clause's ColumnName is looked up as a property name on the row, so it must
                ' match a property apart from case.
                Dim propInfo As Reflection.PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If propInfo.CanRead Then
                    Dim val As Object = propInfo.GetValue(item, Nothing)
                    ' Only the Equals comparison is evaluated; a clause with any other comparison
                    ' leaves shouldRemove False and so never removes a row.
                    Select Case whereClause.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares the boxed values including their type, so an
                            ' Integer property 5 compared with a Long parameter 5 counts as
                            ' different and the row is removed.
                            If Not (Object.Equals(val, whereClause.ParameterValue)) Then
                                shouldRemove = True
                            End If
                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(item)
                    ' One failing clause is enough, and leaving the clause loop avoids checking
                    ' the remaining clauses against a row that is already gone.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
    
End Class
<Serializable()> _
Public Class EmailValidacao
    Inherits ActiveRecord(Of EmailValidacao)   
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Applies the schema's default values and marks the row new, so a later Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' When useDatabaseDefaults is False, no default values are applied at all, unlike the
    ''' parameterless constructor.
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
    ''' Loads the row whose primary key equals keyID; the defaults set just before are overwritten
    ''' by whatever is loaded.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads by the value of any named column rather than by the key.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub
    
#End Region

#Region "Schema and Query Accessor"		    
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    ''' <summary>
    ''' Builds the schema on first access, so callers such as CreateQuery and the column accessors
    ''' can use it before any instance exists.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property   

    ''' <summary>
    ''' Guarded by IsSchemaInitialized so the column list is built and registered with the provider
    ''' only once.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("E_EmailValidacao", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()          
            schemaTable.SchemaName = "dbo"
            'columns
            
            Dim colvarPk_EmailValidacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPk_EmailValidacao.ColumnName = "PK_EmailValidacao"
            colvarPk_EmailValidacao.DataType = DbType.Int32
            colvarPk_EmailValidacao.MaxLength = 0
            ' The key is auto-incremented, so inserts leave it to the database, and Insert below
            ' never sets it.
            colvarPk_EmailValidacao.AutoIncrement = true
            colvarPk_EmailValidacao.IsNullable = false
            colvarPk_EmailValidacao.IsPrimaryKey = true
            colvarPk_EmailValidacao.IsForeignKey = false
            colvarPk_EmailValidacao.IsReadOnly = false
            
            ' Columns are added in a fixed order, and the column accessors further down rely on
            ' that order by reading Columns(0) to Columns(6).
            schemaTable.Columns.Add(colvarPk_EmailValidacao)
            
            Dim colvarEmail As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEmail.ColumnName = "Email"
            colvarEmail.DataType = DbType.AnsiString
            ' Email allows up to 255 ANSI characters; Programa and the user-name columns allow 50.
            colvarEmail.MaxLength = 255
            colvarEmail.AutoIncrement = false
            colvarEmail.IsNullable = true
            colvarEmail.IsPrimaryKey = false
            colvarEmail.IsForeignKey = false
            colvarEmail.IsReadOnly = false
            
            schemaTable.Columns.Add(colvarEmail)
            
            Dim colvarPrograma As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPrograma.ColumnName = "Programa"
            colvarPrograma.DataType = DbType.AnsiString
            colvarPrograma.MaxLength = 50
            colvarPrograma.AutoIncrement = false
            colvarPrograma.IsNullable = true
            colvarPrograma.IsPrimaryKey = false
            colvarPrograma.IsForeignKey = false
            colvarPrograma.IsReadOnly = false
            
            schemaTable.Columns.Add(colvarPrograma)
            
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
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
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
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
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = false
            colvarModifiedBy.IsNullable = true
            colvarModifiedBy.IsPrimaryKey = false
            colvarModifiedBy.IsForeignKey = false
            colvarModifiedBy.IsReadOnly = false
            
            schemaTable.Columns.Add(colvarModifiedBy)
            
            ' Assigned before registration so that the Schema getter returns this table from here
            ' on.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("E_EmailValidacao", schemaTable)
        End If
    End Sub
    
	
    ''' <summary>
    ''' Reading Schema here builds the schema first if needed, so a query can be created before any
    ''' row object exists.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
	
#End Region

#Region "Props"
  
    <XmlAttribute("Pk_EmailValidacao")> _
    Public Property Pk_EmailValidacao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_EmailValidacao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_EmailValidacao, value)
        End Set
    End Property	
    <XmlAttribute("Email")> _
    Public Property Email() As String
        Get
            Return GetColumnValue(Of String)(Columns.Email)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Email, value)
        End Set
    End Property	
    <XmlAttribute("Programa")> _
    Public Property Programa() As String
        Get
            Return GetColumnValue(Of String)(Columns.Programa)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Programa, value)
        End Set
    End Property	
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim result = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            ' A null CreatedOn is returned as a fixed placeholder date rather than Nothing, so
            ' callers must check CreatedOnHasValue to tell an empty column from a real date.
            Return If(result.HasValue, result.Value, New System.DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property	
	''' <summary>
	''' Setting False clears the column to null. Setting True writes the placeholder date only when
	''' the column is empty, so an existing date is kept.
	''' </summary>
	<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean		
		Get
			Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
		End Get
		Set(ByVal value As Boolean)
			Dim result = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
			If Not value Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			Else
			    If value And Not result.HasValue Then
			        SetColumnValue(Columns.CreatedOn, New System.DateTime(1900, 1, 1))
			    End If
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
            Dim result = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            ' Same rule as CreatedOn: a null column reads as the placeholder date, and
            ' ModifiedOnHasValue tells the two apart.
            Return If(result.HasValue, result.Value, New System.DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property	
	''' <summary>
	''' Mirrors CreatedOnHasValue for the ModifiedOn column.
	''' </summary>
	<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean		
		Get
			Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
		End Get
		Set(ByVal value As Boolean)
			Dim result = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
			If Not value Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			Else
			    If value And Not result.HasValue Then
			        SetColumnValue(Columns.ModifiedOn, New System.DateTime(1900, 1, 1))
			    End If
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
#End Region

#Region "Shared CRUD"
	
    
    
    ''' <summary>
    ''' Creates and saves a new row in one call. Because the dates are passed as DateTime rather
    ''' than nullable, the inserted row always has both date columns filled.
    ''' </summary>
    Public Shared Sub Insert(ByVal varEmail As String, ByVal varPrograma As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New EmailValidacao()
			
        item.Email = varEmail
		
        item.Programa = varPrograma
		
        item.CreatedOn = varCreatedOn
		
        item.CreatedBy = varCreatedBy
		
        item.ModifiedOn = varModifiedOn
		
        item.ModifiedBy = varModifiedBy
		
        ' Outside a web request the thread's principal supplies the user name for Save; inside a
        ' request the web user's name does.
        If System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        End If
    End Sub
    
    
    ''' <summary>
    ''' Builds a fresh row from the arguments instead of loading the stored one, so every column,
    ''' including the creation fields, is overwritten with the values passed in.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_EmailValidacao As Integer, ByVal varEmail As String, ByVal varPrograma As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As New EmailValidacao()
		
        item.Pk_EmailValidacao = varPk_EmailValidacao
		
        item.Email = varEmail
		
        item.Programa = varPrograma
		
        item.CreatedOn = varCreatedOn
		
        item.CreatedBy = varCreatedBy
		
        item.ModifiedOn = varModifiedOn
		
        item.ModifiedBy = varModifiedBy
		
		' Clearing IsNew makes Save update the existing row with the given key instead of
		' inserting a new one.
		item.IsNew = False
        If System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        End If
    End Sub
	
	
#End Region
	
#Region "Columns Struct"
    
    
    ''' <summary>
    ''' Each accessor returns a column by position, matching the order in which GetTableSchema adds
    ''' the columns.
    ''' </summary>
    Public Shared ReadOnly Property Pk_EmailValidacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property 
    
    
    Public Shared ReadOnly Property EmailColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property 
    
    
    Public Shared ReadOnly Property ProgramaColumn() As TableSchema.TableColumn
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
    
    ''' <summary>
    ''' Holds the database column names used by the property getters and setters; these must match
    ''' the names given in GetTableSchema, including the upper-case PK in the key column.
    ''' </summary>
    Public Structure Columns
    
        Public Shared Pk_EmailValidacao As String = "PK_EmailValidacao"
    
        Public Shared Email As String = "Email"
    
        Public Shared Programa As String = "Programa"
    
        Public Shared CreatedOn As String = "CreatedOn"
    
        Public Shared CreatedBy As String = "CreatedBy"
    
        Public Shared ModifiedOn As String = "ModifiedOn"
    
        Public Shared ModifiedBy As String = "ModifiedBy"
    
        Public x As Integer
    End Structure
#End Region
    
End Class
End Namespace
