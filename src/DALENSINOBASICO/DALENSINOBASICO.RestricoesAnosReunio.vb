' Maps the dbo table B_RestricoesAnosReunioes onto a SubSonic ActiveRecord class and supplies list
' classes that can prune their loaded items in memory. The record's schema is built lazily by
' GetTableSchema on the first constructor call or Schema access. It is stored in BaseSchema and
' registered with the SubSonicProviderEnsinoBasico provider, so CreateQuery and the typed column
' accessors depend on it. Typed properties read and write values through the Columns name strings,
' turning database NULLs into fixed fallbacks, and paired HasValue properties test or clear the
' NULL. The shared Insert and Update helpers build a record from plain arguments and save it under
' the current user's name, while both collection classes share one Filter routine that drops items
' failing the list's equality conditions.
Imports System.Reflection
Imports SubSonic
Imports System.Xml.Serialization
Imports System.Web

Namespace LorroTix.DALENSINOBASICO

#Region "RestricoesAnosReunioCollection"
	''' <summary>
	''' Strongly-typed collection for the RestricoesAnosReunio class.
	''' </summary>
	<Serializable()> _
	Public Class RestricoesAnosReunioCollection
    Inherits ActiveList(Of RestricoesAnosReunio, RestricoesAnosReunioCollection)

#Region "FILTER"

''' <summary>
''' Filters the already loaded items in place and returns this same instance, not a copy. An item is
''' dropped as soon as any Equals condition in wheres fails for it. For example, with conditions
''' Ativa = True and FK_AnoEscolar = 3, an item with Ativa True and Fk_AnoEscolar 5 passes the first
''' test, fails the second and is removed.
''' </summary>
Public Function Filter() As RestricoesAnosReunioCollection

    ' Walks from the last index down so that removing item i leaves the indexes still to visit (0
    ' to i-1) unchanged; a forward loop would skip the element that slides into the removed slot.
    For i As Integer = Me.Count - 1 To 0 Step -1
        Dim item As RestricoesAnosReunio = Me(i)
        
        ' Every condition is tested against the same item; an empty wheres list leaves the
        ' collection untouched.
        For Each Where As Where In Me.wheres
                Dim remove As Boolean = False
                Dim ColumnValue As Object
                ' GetProperty ignores case here, so "PK_RestricoesAnosReunioes" from Columns
                ' finds the property Pk_RestricoesAnosReunioes.
                Dim prop As PropertyInfo = item.GetType().GetProperty(Where.ColumnName, BindingFlags.IgnoreCase Or BindingFlags.Public Or BindingFlags.Instance)
                
                    ' Properties without a getter are passed over and never cause removal.
                    If prop.CanRead Then
                        ColumnValue = prop.GetValue(item, Nothing)
                        ' Only SubSonic.Comparison.Equals has a case; any other comparison keeps
                        ' remove False, so such conditions never drop an item here.
                        Select Case Where.Comparison
                             Case SubSonic.Comparison.Equals
								' Object.Equals also compares the boxed type, so an Integer column
								' never equals a Long or String parameter of the same number; a
								' column that holds Nothing matches only a Nothing parameter value.
								If Not Object.Equals(ColumnValue, Where.ParameterValue) Then
									remove = True
								End If
                            
                        End Select
                    End If
                
                ' Exit For stops checking further conditions once the item is gone, so it is
                ' removed at most once.
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
    Next
                
    Return Me      
End Function

#End Region

  End Class

#End Region

#Region "RestricoesAnosReunio Class"
	''' <summary>
	''' This is an ActiveRecord class which wraps the B_RestricoesAnosReunioes table.
	''' </summary>
	<Serializable()> _
	Public Class RestricoesAnosReunio
    Inherits ActiveRecord(Of RestricoesAnosReunio)


#Region ".ctors and Default Settings"
	
	''' <summary>
	''' Builds a blank record: the schema is ensured first, before anything touches column values,
	''' then defaults are applied and the record is marked new last.
	''' </summary>
	Public Sub New()

		SetSQLProps()
		InitSetDefaults()
		MarkNew()
	End Sub   
	
	''' <summary>
	''' Unlike the parameterless constructor, this path never calls SetDefaults; ForceDefaults runs
	''' only when useDatabaseDefaults is True, and with False the record is marked new with no
	''' defaults applied.
	''' </summary>
	Public Sub New(useDatabaseDefaults as Boolean)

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
	''' Loads an existing row by its primary key value once the schema and defaults are in place, so
	''' loaded values are applied after the defaults.
	''' </summary>
	Public Sub New(keyID As Object)

		SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
	End Sub

	''' <summary>
	''' Loads by matching one column, named as in the Columns structure, against columnValue.
	''' </summary>
	Public Sub New(columnName As String, columnValue As Object)

		SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName,columnValue)
	End Sub

#End Region

	
#Region "Schema and Query Accessor"
	
    ''' <summary>
    ''' Every constructor calls this, but GetTableSchema builds the schema only on the first call,
    ''' so repeated calls are cheap.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
			
                GetTableSchema()
        
    End Sub

    ''' <summary>
    ''' Lazy accessor used by CreateQuery and the typed column properties, so they work even before
    ''' any instance has been constructed.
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

        ' The guard keeps the schema from being rebuilt and registered with the provider again on
        ' later calls.
        If Not IsSchemaInitialized Then
                        'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("B_RestricoesAnosReunioes", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            '_________________________________________________________
            '//columns

            Dim colvarPk_RestricoesAnosReunioes as TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Column names here must match the strings in the Columns structure, which the
            ' property getters and setters pass to GetColumnValue and SetColumnValue.
            colvarPk_RestricoesAnosReunioes.ColumnName = "PK_RestricoesAnosReunioes"
            colvarPk_RestricoesAnosReunioes.DataType = DbType.Int32
            colvarPk_RestricoesAnosReunioes.MaxLength = 0
            ' Identity key: the database assigns the value on insert, and it is the only column
            ' marked not nullable.
            colvarPk_RestricoesAnosReunioes.AutoIncrement = true
            colvarPk_RestricoesAnosReunioes.IsNullable = false
            colvarPk_RestricoesAnosReunioes.IsPrimaryKey = true
            colvarPk_RestricoesAnosReunioes.IsForeignKey = false
            colvarPk_RestricoesAnosReunioes.IsReadOnly = false
            ' Add order fixes each column's index, and the typed column accessors read
            ' Schema.Columns(0) to (6) by position, so reordering these Add calls changes what
            ' they return.
            schema.Columns.Add(colvarPk_RestricoesAnosReunioes)
                
            Dim colvarFk_AnoEscolar as TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_AnoEscolar.ColumnName = "FK_AnoEscolar"
            colvarFk_AnoEscolar.DataType = DbType.Int32
            colvarFk_AnoEscolar.MaxLength = 0
            colvarFk_AnoEscolar.AutoIncrement = false
            colvarFk_AnoEscolar.IsNullable = true
            colvarFk_AnoEscolar.IsPrimaryKey = false
            colvarFk_AnoEscolar.IsForeignKey = false
            colvarFk_AnoEscolar.IsReadOnly = false
            schema.Columns.Add(colvarFk_AnoEscolar)
                
            Dim colvarAtiva as TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAtiva.ColumnName = "Ativa"
            colvarAtiva.DataType = DbType.Boolean
            colvarAtiva.MaxLength = 0
            colvarAtiva.AutoIncrement = false
            colvarAtiva.IsNullable = true
            colvarAtiva.IsPrimaryKey = false
            colvarAtiva.IsForeignKey = false
            colvarAtiva.IsReadOnly = false
            schema.Columns.Add(colvarAtiva)
                
            Dim colvarCreatedOn as TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = false
            colvarCreatedOn.IsNullable = true
            colvarCreatedOn.IsPrimaryKey = false
            colvarCreatedOn.IsForeignKey = false
            colvarCreatedOn.IsReadOnly = false
            schema.Columns.Add(colvarCreatedOn)
                
            Dim colvarCreatedBy as TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' AnsiString of up to 50 characters, the same limit as ModifiedBy.
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = false
            colvarCreatedBy.IsNullable = true
            colvarCreatedBy.IsPrimaryKey = false
            colvarCreatedBy.IsForeignKey = false
            colvarCreatedBy.IsReadOnly = false
            schema.Columns.Add(colvarCreatedBy)
                
            Dim colvarModifiedOn as TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = false
            colvarModifiedOn.IsNullable = true
            colvarModifiedOn.IsPrimaryKey = false
            colvarModifiedOn.IsForeignKey = false
            colvarModifiedOn.IsReadOnly = false
            schema.Columns.Add(colvarModifiedOn)
                
            Dim colvarModifiedBy as TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = false
            colvarModifiedBy.IsNullable = true
            colvarModifiedBy.IsPrimaryKey = false
            colvarModifiedBy.IsForeignKey = false
            colvarModifiedBy.IsReadOnly = false
            schema.Columns.Add(colvarModifiedBy)
                
            ' The Schema property checks BaseSchema, and registering under the table name lets the
            ' provider resolve this table by name for later queries.
            BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("B_RestricoesAnosReunioes",schema)
        End If
    End Sub
	
#End Region
    	
#Region "Query Accessor"
	Public Shared Function CreateQuery() As Query
		' Goes through Schema, so the table schema is built first if no instance has done so yet.
		Return New Query(Schema)
	End Function
#End Region
	    
#Region "Props"
	  
	<XmlAttribute("Pk_RestricoesAnosReunioes")> _
	Public Property Pk_RestricoesAnosReunioes As Integer
		Get
			' Read as a non-nullable Int32 because the schema marks the key as not nullable.
			Return GetColumnValue(Of System.Int32)(Columns.Pk_RestricoesAnosReunioes)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Pk_RestricoesAnosReunioes,value)
		End Set
	End Property
	  
	<XmlAttribute("Fk_AnoEscolar")> _
	Public Property Fk_AnoEscolar As Integer
		Get
		    ' A NULL foreign key reads as 0, so callers must use Fk_AnoEscolarHasValue to tell
		    ' NULL from a stored 0.
		    Dim ret As System.Int32? = GetColumnValue(Of System.Int32?)(Columns.Fk_AnoEscolar)
		    If  Not ret.HasValue Then
		        Return 0
		    Else
				Return ret.Value
			End If
		End Get
		Set(ByVal value As Integer)
			' Always writes a number; making the column NULL goes through Fk_AnoEscolarHasValue =
			' False instead.
			SetColumnValue(Columns.Fk_AnoEscolar,value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property Fk_AnoEscolarHasValue As Boolean
		Get
		    Dim result As System.Int32? = GetColumnValue(Of System.Int32?)(Columns.Fk_AnoEscolar)
			If result.HasValue Then Return  True
			Return  False
		End Get
		Set(ByVal value As Boolean)
			' Setting False writes NULL; setting True writes 0 only when the column is NULL and
			' leaves an existing value as it is, so NULL then True gives 0 while 7 then True stays
			' 7.
			Dim Temp As System.Int32? = GetColumnValue(Of System.Int32?)(Columns.Fk_AnoEscolar)
		    If Not value Then
		        SetColumnValue(Columns.Fk_AnoEscolar, Nothing)
		    ElseIf value And Not Temp.HasValue Then
		        SetColumnValue(Columns.Fk_AnoEscolar, 0)
			End If
		End Set
	End Property

	  
	<XmlAttribute("Ativa")> _
	Public Property Ativa As Boolean
		Get
		    ' NULL reads as False, the same as a stored False; AtivaHasValue distinguishes the
		    ' two.
		    Dim ret As System.Boolean? = GetColumnValue(Of System.Boolean?)(Columns.Ativa)
		    If  Not ret.HasValue Then
		        Return False
		    Else
				Return ret.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.Ativa,value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property AtivaHasValue As Boolean
		Get
		    Dim result As System.Boolean? = GetColumnValue(Of System.Boolean?)(Columns.Ativa)
			If result.HasValue Then Return  True
			Return  False
		End Get
		Set(ByVal value As Boolean)
			' Same rules as Fk_AnoEscolarHasValue, with False as the fill value when a NULL is
			' switched on.
			Dim Temp As System.Boolean? = GetColumnValue(Of System.Boolean?)(Columns.Ativa)
		    If Not value Then
		        SetColumnValue(Columns.Ativa, Nothing)
		    ElseIf value And Not Temp.HasValue Then
		        SetColumnValue(Columns.Ativa, false)
			End If
		End Set
	End Property

	  
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn As DateTime
		Get
		    ' A NULL date reads as 1 January 1900, which the getter cannot tell apart from a
		    ' stored date of that day; CreatedOnHasValue reports whether the column is really
		    ' NULL.
		    Dim ret As System.DateTime? = GetColumnValue(Of System.DateTime?)(Columns.CreatedOn)
		    If  Not ret.HasValue Then
		        Return New DateTime(1900, 1, 1)
		    Else
				Return ret.Value
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.CreatedOn,value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property CreatedOnHasValue As Boolean
		Get
		    Dim result As System.DateTime? = GetColumnValue(Of System.DateTime?)(Columns.CreatedOn)
			If result.HasValue Then Return  True
			Return  False
		End Get
		Set(ByVal value As Boolean)
			Dim Temp As System.DateTime? = GetColumnValue(Of System.DateTime?)(Columns.CreatedOn)
		    If Not value Then
		        SetColumnValue(Columns.CreatedOn, Nothing)
		    ElseIf value And Not Temp.HasValue Then
		        ' Fills a NULL with the same 1 January 1900 date the getter returns for NULL, so
		        ' the visible value does not change.
		        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property

	  
	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy As String
		Get
			Return GetColumnValue(Of System.String)(Columns.CreatedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CreatedBy,value)
		End Set
	End Property
	  
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn As DateTime
		Get
		    ' Same NULL fallback and HasValue pairing as CreatedOn.
		    Dim ret As System.DateTime? = GetColumnValue(Of System.DateTime?)(Columns.ModifiedOn)
		    If  Not ret.HasValue Then
		        Return New DateTime(1900, 1, 1)
		    Else
				Return ret.Value
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.ModifiedOn,value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property ModifiedOnHasValue As Boolean
		Get
		    Dim result As System.DateTime? = GetColumnValue(Of System.DateTime?)(Columns.ModifiedOn)
			If result.HasValue Then Return  True
			Return  False
		End Get
		Set(ByVal value As Boolean)
			Dim Temp As System.DateTime? = GetColumnValue(Of System.DateTime?)(Columns.ModifiedOn)
		    If Not value Then
		        SetColumnValue(Columns.ModifiedOn, Nothing)
		    ElseIf value And Not Temp.HasValue Then
		        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property

	  
	<XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy As String
		Get
			Return GetColumnValue(Of System.String)(Columns.ModifiedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.ModifiedBy,value)
		End Set
	End Property
	


#End Region

	

#Region "Inserting and Updating Methods"	
		
	''' <summary>
	''' Inserts a record, can be used with the Object Data Source
	''' </summary>
    Public Shared Sub Insert(varFk_AnoEscolar as Integer,varAtiva as Boolean,varCreatedOn as DateTime,varCreatedBy as String,varModifiedOn as DateTime,varModifiedBy as String)
	    ' A new record; every column is assigned, so the integer, Boolean and date columns are
	    ' never left NULL, and a Fk_AnoEscolar of 0 is stored as 0.
	    Dim item As New RestricoesAnosReunio()
		
	    item.Fk_AnoEscolar = varFk_AnoEscolar
		
	    item.Ativa = varAtiva
		
	    item.CreatedOn = varCreatedOn
		
	    item.CreatedBy = varCreatedBy
		
	    item.ModifiedOn = varModifiedOn
		
	    item.ModifiedBy = varModifiedBy
		
		' Inside a web request the audit name comes from the request's user; otherwise, as in a
		' service or console host, it comes from the thread's current principal.
		If HttpContext.Current IsNot Nothing Then
		    item.Save(HttpContext.Current.User.Identity.Name)
		Else
		    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
    End Sub
	
	''' <summary>
	''' Updates a record, can be used with the Object Data Source
	''' </summary>
	Public Shared Sub Update(varPk_RestricoesAnosReunioes as Integer,varFk_AnoEscolar as Integer,varAtiva as Boolean,varCreatedOn as DateTime,varCreatedBy as String,varModifiedOn as DateTime,varModifiedBy as String)
		' The row is not loaded from the database first: every column is overwritten with the
		' arguments, so a caller must pass the current values of fields it does not mean to
		' change.
		Dim item As New RestricoesAnosReunio()
		
		    ' The key value decides which row the save writes to.
		    item.Pk_RestricoesAnosReunioes = varPk_RestricoesAnosReunioes
		
		    item.Fk_AnoEscolar = varFk_AnoEscolar
		
		    item.Ativa = varAtiva
		
		    item.CreatedOn = varCreatedOn
		
		    item.CreatedBy = varCreatedBy
		
		    item.ModifiedOn = varModifiedOn
		
		    item.ModifiedBy = varModifiedBy
		
	    ' Marking the record as existing makes Save update the row with this key instead of
	    ' inserting a new one.
	    item.IsNew = False
	    
	    	
		If HttpContext.Current IsNot Nothing Then
		    item.Save(HttpContext.Current.User.Identity.Name)
		Else
		    item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
#End Region
	
	
#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_RestricoesAnosReunioesColumn() As TableSchema.TableColumn
        Get
            ' Index 0 is the first column added in GetTableSchema, the key; each accessor below
            ' takes the next position, up to 6 for ModifiedBy.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AnoEscolarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property AtivaColumn() As TableSchema.TableColumn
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
    ''' Shared name constants used by the properties and by LoadByParam callers; they keep the
    ''' database spellings, such as PK_ with capitals, while the properties use Pk_.
    ''' </summary>
    Public Structure Columns
		 Dim x As Integer
		 Public Shared Pk_RestricoesAnosReunioes As String = "PK_RestricoesAnosReunioes"
		 Public Shared Fk_AnoEscolar As String = "FK_AnoEscolar"
		 Public Shared Ativa As String = "Ativa"
    	 Public Shared CreatedOn As String = "CreatedOn"
		 Public Shared CreatedBy As String = "CreatedBy"
		 Public Shared ModifiedOn As String = "ModifiedOn"
		 Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
    
#End Region

End Class
#End Region

#Region "RestricoesAnosReunioesProfissionalCollection"
	''' <summary>
	''' Strongly-typed collection for the RestricoesAnosReunioesProfissional class.
	''' </summary>
	<Serializable()> _
	Public Class RestricoesAnosReunioesProfissionalCollection
    Inherits ActiveList(Of RestricoesAnosReunioesProfissional, RestricoesAnosReunioesProfissionalCollection)

#Region "FILTER"

''' <summary>
''' Same in-place pruning as the other collection's Filter, run against
''' RestricoesAnosReunioesProfissional items; the binding flags are the same set in another order,
''' so property lookup stays case-insensitive.
''' </summary>
Public Function Filter() As RestricoesAnosReunioesProfissionalCollection

    ' Backward walk for the same reason as above: a removal never moves an index not yet visited.
    For i As Integer = Me.Count - 1 To 0 Step -1
        Dim item As RestricoesAnosReunioesProfissional = Me(i)
        
        For Each Where As Where In Me.wheres
                Dim remove As Boolean = False
                Dim ColumnValue As Object
                Dim prop As PropertyInfo = item.GetType().GetProperty(Where.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                
                    If prop.CanRead Then
                        ColumnValue = prop.GetValue(item, Nothing)
                        Select Case Where.Comparison
                             Case SubSonic.Comparison.Equals
								If Not Object.Equals(ColumnValue, Where.ParameterValue) Then
									remove = True
								End If
                            
                        End Select
                    End If
                
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
    Next
                
    ' Returning Me lets further calls be chained on the pruned list.
    Return Me      
End Function

#End Region

  End Class

#End Region

End Namespace
