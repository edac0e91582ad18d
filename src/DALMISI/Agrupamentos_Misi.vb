' Maps the dbo.Agrupamentos_MISI table onto SubSonic's ActiveRecord and ActiveList base classes,
' as a record class and a list class. The record builds its column schema once, on first use, and
' registers it with the "SubSonicProviderMISI" provider. Its typed properties read and write
' column values through the base class, using the names kept in the Columns structure. The shared
' Insert and Update methods build a record, fill it and save it. The name used for the save is the
' web user's when an HttpContext exists, and the thread principal's otherwise. The collection's
' Filter removes items in memory that fail the Equals criteria held in the base list's wheres.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel

Namespace LorroTix.DALMISI
''' <summary>
''' Controller class for dbo.Agrupamentos_MISI
''' </summary>
<Serializable()> _
Public Class Agrupamentos_MisiCollection
    Inherits ActiveList(Of Agrupamentos_Misi, Agrupamentos_MisiCollection)
    Public Sub New()
    End Sub

	''' <summary>
	''' Filters an existing collection based on the set criteria. This is an in-memory filter
	''' </summary>
	''' <returns>Agrupamentos_MisiCollection</returns>
		Public Function Filter() As Agrupamentos_MisiCollection
			' The loop runs backwards so that removing item i doesn't shift the items still to be
			' visited. For example, with Count 3, removing index 2 leaves indices 0 and 1 where
			' they were.
			for i as Integer = Me.Count - 1 to 0 step -1
				Dim item As Agrupamentos_Misi = Me(i)
				' An item is removed as soon as one where fails, so all criteria must hold
				' together (AND).
				For Each where As Where In [wheres]
					Dim remove As Boolean = false
					
					' The lookup uses the property name, ignoring case, so the where's ColumnName
					' may be the property as declared in Agrupamentos_Misi, such as
					' Pk_AgrupamentoMISI, or the database column PK_AgrupamentoMISI.
					Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)

					If pi.CanRead Then
						Dim val As Object = pi.GetValue(item, nothing)
						' Only Equals is evaluated; any other comparison leaves remove False, so
						' that where never removes an item.
						Select Case where.Comparison
							Case SubSonic.Comparison.Equals
								' Object.Equals on boxed values also requires the same type. An
								' Integer 5 property compared with a Long 5 parameter is unequal,
								' so the item is removed.
								If Not Object.Equals(val, where.ParameterValue) Then remove = True
						End Select
                    End If
					If remove Then
						Me.Remove(item)
						' The item is already gone, so the remaining wheres are skipped rather
						' than tested against it and removed again.
						Exit For
					End If
                Next
            Next
			' The same instance is returned, filtered in place, so items removed here are no
			' longer in the original list.
			Return Me
		End Function
	
End Class

''' <summary>
''' Controller class for dbo.Agrupamentos_MISI
''' </summary>
<Serializable()> _
Public Class Agrupamentos_Misi
    Inherits ActiveRecord(Of Agrupamentos_Misi)
    ''' <summary>
    ''' MarkNew makes a later Save insert a row rather than update one.
    ''' </summary>
    Public Sub New()
		SetSQLProps()
		InitSetDefaults()
		MarkNew()
	End Sub
	
	''' <summary>
	''' When useDatabaseDefaults is False, neither ForceDefaults nor SetDefaults runs, so columns
	''' start without defaults.
	''' </summary>
	Public Sub New(useDatabaseDefaults As Boolean)
		SetSQLProps()
		if useDatabaseDefaults Then
			ForceDefaults()
		End If
        MarkNew()
    End Sub
	
	Private Sub InitSetDefaults()
		SetDefaults()
	End Sub

    ''' <summary>
    ''' Loads an existing row by primary key and, unlike the parameterless constructor, never calls
    ''' MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
    End Sub 
	
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
		InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
	
	Protected Shared Sub SetSQLProps()
	    GetTableSchema()
	End Sub
	
	
	''' <summary>
	''' Builds the schema on demand, so the shared column accessors work before any record is
	''' constructed.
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
    ''' IsSchemaInitialized keeps the columns from being built and registered more than once. The
    ''' order of Columns.Add matters, because the *Column properties below read Schema.Columns by
    ''' index 0 to 3.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("Agrupamentos_MISI", TableType.Table,DataService.GetInstance("SubSonicProviderMISI"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            Dim colvarPk_AgrupamentoMISI As New TableSchema.TableColumn(schema)
        colvarPk_AgrupamentoMISI.ColumnName = "PK_AgrupamentoMISI"
        colvarPk_AgrupamentoMISI.DataType = DbType.Int32
        colvarPk_AgrupamentoMISI.MaxLength = 0
        ' The key is generated by the database, which is why Insert never sets Pk_AgrupamentoMISI.
        colvarPk_AgrupamentoMISI.AutoIncrement = true
        colvarPk_AgrupamentoMISI.IsNullable = false
        colvarPk_AgrupamentoMISI.IsPrimaryKey = true
        colvarPk_AgrupamentoMISI.IsForeignKey = false
        colvarPk_AgrupamentoMISI.IsReadOnly = false
        schema.Columns.Add(colvarPk_AgrupamentoMISI)
            
            Dim colvarCod_Agrupamento As New TableSchema.TableColumn(schema)
            colvarCod_Agrupamento.ColumnName = "Cod_Agrupamento"
            colvarCod_Agrupamento.DataType = DbType.Int32
            colvarCod_Agrupamento.MaxLength = 0
            colvarCod_Agrupamento.AutoIncrement = false
            colvarCod_Agrupamento.IsNullable = true
            colvarCod_Agrupamento.IsPrimaryKey = false
            colvarCod_Agrupamento.IsForeignKey = false
            colvarCod_Agrupamento.IsReadOnly = false
            
            schema.Columns.Add(colvarCod_Agrupamento)
            
            Dim colvarNome_Agrupamento As New TableSchema.TableColumn(schema)
            colvarNome_Agrupamento.ColumnName = "Nome_Agrupamento"
            colvarNome_Agrupamento.DataType = DbType.AnsiString
            colvarNome_Agrupamento.MaxLength = 255
            colvarNome_Agrupamento.AutoIncrement = false
            colvarNome_Agrupamento.IsNullable = true
            colvarNome_Agrupamento.IsPrimaryKey = false
            colvarNome_Agrupamento.IsForeignKey = false
            colvarNome_Agrupamento.IsReadOnly = false
            
            schema.Columns.Add(colvarNome_Agrupamento)
            
            Dim colvarConcelho As New TableSchema.TableColumn(schema)
            colvarConcelho.ColumnName = "Concelho"
            colvarConcelho.DataType = DbType.AnsiString
            colvarConcelho.MaxLength = 255
            colvarConcelho.AutoIncrement = false
            colvarConcelho.IsNullable = true
            colvarConcelho.IsPrimaryKey = false
            colvarConcelho.IsForeignKey = false
            colvarConcelho.IsReadOnly = false
            
            schema.Columns.Add(colvarConcelho)
            
            ' Storing BaseSchema makes later Schema reads skip the rebuild. Registering the schema
            ' with the provider makes the table available to queries that look it up by name.
            BaseSchema = schema
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderMISI").AddSchema("Agrupamentos_MISI",schema)
        End If
    End Sub
    
    Public Shared Function CreateQuery() As Query
	    Return New Query(Schema)
	End Function
	
#Region "Props"
  
    <XmlAttribute("Pk_AgrupamentoMISI")> _
    Public Property Pk_AgrupamentoMISI As Integer
	    Get
		    Return GetColumnValue(Of Integer)(Columns.Pk_AgrupamentoMISI)
		End Get
		
		Set(value As Integer)
		    SetColumnValue(Columns.Pk_AgrupamentoMISI, value)
		End Set
	End Property
	
	  
    <XmlAttribute("Cod_Agrupamento")> _
    Public Property Cod_Agrupamento As Integer
	    Get
		    ' A NULL column reads as 0, so a stored 0 and a NULL look the same here;
		    ' Cod_AgrupamentoHasValue tells them apart.
		    Dim varResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Cod_Agrupamento)
			Return If(varResult.HasValue, varResult.value, CType(0,Integer))
		End Get
		
		Set(value As Integer)
		    SetColumnValue(Columns.Cod_Agrupamento, value)
		End Set
	End Property

	<XmlIgnore()>
	Public Property Cod_AgrupamentoHasValue() As Boolean
		Get
		    Dim varResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Cod_Agrupamento)
			Return varResult.HasValue
		End Get
		Set(ByVal value As Boolean)
		    Dim varResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Cod_Agrupamento)
			' False writes NULL. True writes 0 only when the column is currently NULL, so an
			' existing 7 stays 7.
			If value = False Then
				SetColumnValue(Columns.Cod_Agrupamento, Nothing)
			ElseIf value And Not varResult.HasValue Then
				SetColumnValue(Columns.Cod_Agrupamento, CType(0,Integer))
			End If
		End Set
	End Property
	
	  
    <XmlAttribute("Nome_Agrupamento")> _
    Public Property Nome_Agrupamento As String
	    Get
		    Return GetColumnValue(Of String)(Columns.Nome_Agrupamento)
		End Get
		
		Set(value As String)
		    SetColumnValue(Columns.Nome_Agrupamento, value)
		End Set
	End Property
	
	  
    <XmlAttribute("Concelho")> _
    Public Property Concelho As String
	    Get
		    Return GetColumnValue(Of String)(Columns.Concelho)
		End Get
		
		Set(value As String)
		    SetColumnValue(Columns.Concelho, value)
		End Set
	End Property
	


#End Region
	
#Region "ForeignKey Properties"
	
#End Region

#Region "Shared Query Accessors"
#End Region
#Region "Shared Finders"
#End Region
#Region "Shared Insert"
  ''' <summary>
  ''' The primary key is left unset for the database to generate, and the new record is saved as an
  ''' insert because the constructor marked it new.
  ''' </summary>
  Public Shared Sub Insert(varCod_Agrupamento As Integer,varNome_Agrupamento As String,varConcelho As String)
	Dim item As New Agrupamentos_Misi()
	    
        item.Cod_Agrupamento = varCod_Agrupamento
        
        item.Nome_Agrupamento = varNome_Agrupamento
        
        item.Concelho = varConcelho
        
	' Picks the name recorded with the save: the web user's inside a request, otherwise the
	' current thread principal's.
	If System.Web.HttpContext.Current IsNot Nothing Then
		item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	Else
		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	End If
  End Sub
  
#End Region

#Region "Shared Update"
  ''' <summary>
  ''' Updates without loading the row first. All three data columns are overwritten with the
  ''' arguments for the row whose key is varPk_AgrupamentoMISI.
  ''' </summary>
  Public Shared Sub Update(varPk_AgrupamentoMISI As Integer, varCod_Agrupamento As Integer,varNome_Agrupamento As String,varConcelho As String)
       Dim item As New Agrupamentos_Misi()
	    
		item.Pk_AgrupamentoMISI = varPk_AgrupamentoMISI
	    
	        item.Cod_Agrupamento = varCod_Agrupamento
        
	        item.Nome_Agrupamento = varNome_Agrupamento
        
	        item.Concelho = varConcelho
        
        ' Without this step, Save would insert a new row, because the constructor called MarkNew.
        item.IsNew = false
	If System.Web.HttpContext.Current IsNot Nothing Then
		item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	Else
		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	End If
  End Sub
  
#End Region

	#Region "Shared Delete"
    
    #End Region
    
	#Region "Columns Struct"
    Public Structure Columns
        
        ''' <summary>
        ''' A VB Structure must declare at least one instance member, and Shared fields don't count,
        ''' so x only satisfies that rule.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' These names must match the ColumnName values set in GetTableSchema, because the property
        ''' getters and setters look columns up by them.
        ''' </summary>
        Public Shared Pk_AgrupamentoMISI As String = "PK_AgrupamentoMISI"
        Public Shared Cod_Agrupamento As String = "Cod_Agrupamento"
        Public Shared Nome_Agrupamento As String = "Nome_Agrupamento"
        Public Shared Concelho As String = "Concelho"
	End Structure
	
	#End Region	
	#Region "Columns Properties"
	
	Public Shared ReadOnly Property Pk_AgrupamentoMISIColumn() As TableSchema.TableColumn
        Get
            ' Index 0 is the key column because GetTableSchema adds it first; reordering the Add
            ' calls would change what each of these properties returns.
            Return Schema.Columns(0)
        End Get
    End Property	
	
	Public Shared ReadOnly Property Cod_AgrupamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property	
	
	Public Shared ReadOnly Property Nome_AgrupamentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property	
	
	Public Shared ReadOnly Property ConcelhoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property	
	


#End Region	

End Class
End Namespace
