' Pairs a list type and a record type for the dbo M_Docente table. Its three non-nullable Int32
' columns are the identity key Pk_Docente, Fk_Professor and Processo. Docente follows the SubSonic
' ActiveRecord pattern: a schema built once and registered with SubSonicProviderEFA, properties
' reading and writing through the names in Columns, and shared Insert and Update helpers.
' DocenteCollection.Filter prunes loaded items against the list's Equals where clauses, and this
' record declares no child-record lookup.
Imports System
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Collections.Generic
Namespace LorroTix.DALEducacaoFormacaoAdultos
''' <summary>
''' Strongly-typed collection for the Docente class.
''' </summary>
<Serializable()> _
Public Class DocenteCollection
    Inherits ActiveList(Of Docente, DocenteCollection)
    Public Sub New()
    End Sub


    ''' <summary>
    ''' Iterates backwards so that each removal leaves the unvisited indexes intact. Properties are
    ''' found by reflection using each clause's column name.
    ''' </summary>
    Public Function Filter() As DocenteCollection
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Docente = Me(i)
            For Each col As SubSonic.Where In Me.wheres
                Dim compareTo As Boolean = False
                Dim pinfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName)
                If pinfo.CanRead Then
                    Dim val As Object = pinfo.GetValue(item, Nothing)

                    ' Non-Equals clauses never remove an item. Equality uses Object.Equals, which
                    ' also requires matching runtime types.
                    Select Case col.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, col.ParameterValue) Then
                                compareTo = True
                            End If
                    End Select
                End If

                ' The first failing clause removes the item and ends the checks for it. The pruned
                ' collection itself is returned.
                If compareTo Then

                    Me.Remove(item)
                    Exit For
                End If

            Next
        Next
        Return Me

    End Function

End Class

''' <summary>
''' An ActiveRecord class which can be used as a dynamic ORM or as a base for business objects
''' </summary>
<Serializable()> _
Public Class Docente
    Inherits ActiveRecord(Of Docente)
#Region ".ctors and Default Settings"
    ''' <summary>
    ''' Builds the schema before applying defaults. The record is marked new, so Save inserts.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' True applies the database defaults through ForceDefaults. False leaves the record with no
    ''' defaults.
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
    ''' Loads the row whose Pk_Docente equals keyID, replacing the defaults set just before.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
	''' <summary>
	''' Builds the schema lazily for callers that have not created a Docente.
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
			' The guard makes the build and registration happen once per type.
			If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schema As TableSchema.Table = New TableSchema.Table("M_Docente", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
			schema.Columns = New TableSchema.TableColumnCollection()
			schema.SchemaName = "dbo"
			' Pk_Docente is database-generated, so Insert leaves it unset and Update requires it.
			Dim colvarPk_Docente As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarPk_Docente.ColumnName = "Pk_Docente"
			colvarPk_Docente.DataType = DbType.Int32
			colvarPk_Docente.MaxLength = 0
			colvarPk_Docente.AutoIncrement = True
			colvarPk_Docente.IsNullable = False
			colvarPk_Docente.IsPrimaryKey = True
			colvarPk_Docente.IsForeignKey = False
			colvarPk_Docente.IsReadOnly = False
			schema.Columns.Add(colvarPk_Docente)
			Dim colvarFk_Professor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFk_Professor.ColumnName = "Fk_Professor"
			colvarFk_Professor.DataType = DbType.Int32
			colvarFk_Professor.MaxLength = 0
			colvarFk_Professor.AutoIncrement = False
			colvarFk_Professor.IsNullable = False
			colvarFk_Professor.IsPrimaryKey = False
			colvarFk_Professor.IsForeignKey = False
			colvarFk_Professor.IsReadOnly = False
			schema.Columns.Add(colvarFk_Professor)
			Dim colvarProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarProcesso.ColumnName = "Processo"
			colvarProcesso.DataType = DbType.Int32
			colvarProcesso.MaxLength = 0
			colvarProcesso.AutoIncrement = False
			colvarProcesso.IsNullable = False
			colvarProcesso.IsPrimaryKey = False
			colvarProcesso.IsForeignKey = False
			colvarProcesso.IsReadOnly = False
			schema.Columns.Add(colvarProcesso)
				
			BaseSchema = schema
			'Add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderEFA").AddSchema("M_Docente",schema)
			End If
	End Sub
	
#End Region

#Region "Query Accessor"
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region

#Region "Properties"
	
	<XmlAttribute("Pk_Docente")> _
	Public Property Pk_Docente() As Integer 
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_Docente)
		End Get
		Set
			SetColumnValue(Columns.Pk_Docente, Value)
		End Set
	End Property
	 
	<XmlAttribute("Fk_Professor")> _
	Public Property Fk_Professor() As Integer 
		Get
			Return GetColumnValue(Of Integer)(Columns.Fk_Professor)
		End Get
		Set
			SetColumnValue(Columns.Fk_Professor, Value)
		End Set
	End Property
	 
	<XmlAttribute("Processo")> _
	Public Property Processo() As Integer 
		Get
			Return GetColumnValue(Of Integer)(Columns.Processo)
		End Get
		Set
			SetColumnValue(Columns.Processo, Value)
		End Set
	End Property
	
#End Region

#Region "PrimaryKey Methods"


    
#End Region

#Region "ForeignKey Methods"
	


    
#End Region
	
#Region "Methods"
''' <summary>
''' Both columns are non-nullable Integers, so every row inserted through this helper has a value in
''' each of them.
''' </summary>
Public Shared Sub Insert(ByVal varFk_Professor As Integer,ByVal varProcesso As Integer)
	Dim item as New Docente()
			
	item.Fk_Professor = varFk_Professor
			
	item.Processo = varProcesso
	' The audit name comes from the web request's user when one exists, and from the thread
	' principal otherwise.
	If HttpContext.Current IsNot Nothing Then
	
	    item.Save(HttpContext.Current.User.Identity.Name)
	Else
	   
	    item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
	End If
End Sub

''' <summary>
''' Overwrites Fk_Professor and Processo on the row keyed by varPk_Docente without loading it first.
''' </summary>
Public Shared Sub Update(ByVal varPk_Docente As Integer,ByVal varFk_Professor As Integer,ByVal varProcesso As Integer)
	Dim item as New Docente()
			
		item.Pk_Docente = varPk_Docente 
		
		item.Fk_Professor = varFk_Professor 
		
		item.Processo = varProcesso 
		
	' Turns the new record into an update target, since the constructor had marked it new.
	item.IsNew = False
	If HttpContext.Current IsNot Nothing Then
	
	    item.Save(HttpContext.Current.User.Identity.Name)
	Else
	   
	    item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
	End If
End Sub


    

#End Region

#Region "Typed Columns"
	''' <summary>
	''' Indexes 0 to 2 follow the order in which GetTableSchema adds the columns.
	''' </summary>
	Public Shared ReadOnly Property Pk_DocenteColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property ProcessoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
#End Region

#Region "Columns Struct"
	''' <summary>
	''' The shared names must match the schema's ColumnName values. Field x satisfies the rule that
	''' a Visual Basic Structure has at least one instance member.
	''' </summary>
	Public Structure Columns
		 Dim x As Integer
		
		Public Shared Pk_Docente As String = "Pk_Docente" 
		Public Shared Fk_Professor As String = "Fk_Professor" 
		Public Shared Processo As String = "Processo" 
	End Structure
	
#End Region
End Class
End Namespace
