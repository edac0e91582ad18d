' Maps the dbo table E_AnaliseFinanceiraLeiteEscolar to a SubSonic active-record class and a
' matching list class. The record builds the table's column schema once and registers it with the
' SubSonicProviderGallerex provider. It exposes each column as a typed property: nullable numbers
' read back as 0 and nullable dates as 1 January 1900, and each has a companion HasValue flag that
' tells a stored value from null. Shared Insert and Update helpers fill a fresh record from their
' arguments and save it under the current web or thread user. The list class can prune its loaded
' items in memory against its own equality conditions.
#Region "Imports"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities

Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
#End Region

Namespace LorroTix.DALSASE

#Region "Collection"
''' <summary>
''' List of AnaliseFinanceiraLeiteEscolar records; Filter narrows it in place after items are
''' loaded.
''' </summary>
<Serializable()> _
Public Class AnaliseFinanceiraLeiteEscolarCollection
    Inherits ActiveList(Of AnaliseFinanceiraLeiteEscolar, AnaliseFinanceiraLeiteEscolarCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Removes in place every item that fails any Equals condition in wheres and returns the same
    ''' list, not a copy; conditions with any other comparison kind never remove an item.
    ''' </summary>
    Public Function Filter() As AnaliseFinanceiraLeiteEscolarCollection
        ' Walks from the last index down, so removing an item does not shift the items still to be
        ' checked; with three items, index 2 is tested first, then 1, then 0.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim o As AnaliseFinanceiraLeiteEscolar = Me(i)
            ' Only conditions held in wheres are applied; with no conditions the list comes back
            ' unchanged.
            For Each w As SubSonic.Where In Me.wheres
                Dim remove As Boolean = False
                ' The property is looked up by the condition's column name, using a
                ' case-insensitive match of GetProperty.
                Dim pi As System.Reflection.PropertyInfo = o.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(o, Nothing)
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals needs the boxed types to match as well as the values,
                            ' so a condition value of Integer 5 never equals the Double 5.0 read
                            ' from Leite. Because a null numeric column reads as 0, a condition of
                            ' Fk_AnaliseFinanceira = 0 also keeps rows whose key is null.
                            If Not Object.Equals(val, w.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(o)
                    ' The item is already gone, so its remaining conditions are skipped.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class
#End Region

#Region "Table Struct"
''' <summary>
''' Active record for one row of E_AnaliseFinanceiraLeiteEscolar in the dbo schema, read and written
''' through the SubSonicProviderGallerex provider.
''' </summary>
<Serializable()> _
Public Class AnaliseFinanceiraLeiteEscolar
    Inherits ActiveRecord(Of AnaliseFinanceiraLeiteEscolar)
    
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Blank record for a new row: the schema is ensured first, SetDefaults supplies column
    ''' defaults, and the record is marked new so a later Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps
        InitSetDefaults
        MarkNew
    End Sub
    
    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults is applied instead of SetDefaults; when
    ''' False, no defaults are applied at all.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps
        if useDatabaseDefaults then
            ForceDefaults
        End if
        MarkNew
    End Sub
    
    Private Sub InitSetDefaults()
        SetDefaults
    End Sub
    
    ''' <summary>
    ''' Loads the row whose primary key equals keyID; the defaults set first are then replaced by
    ''' the loaded values.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps
        InitSetDefaults
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads by matching one column, named as in Columns, against columnValue.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps
        InitSetDefaults
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Every constructor calls this first, so the schema exists before any column value is read or
    ''' set.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema
    End Sub
    
#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema on first access even if no record has been constructed yet; CreateQuery
    ''' and the typed column accessors rely on this.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps
            End If
            Return BaseSchema
        End Get
    End Property
    
    ''' <summary>
    ''' The body runs only while IsSchemaInitialized is false, so the column list is built and
    ''' registered once rather than for each new record.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        if Not IsSchemaInitialized then
            'Schema declaration
            Dim schema As TableSchema.Table = new TableSchema.Table("E_AnaliseFinanceiraLeiteEscolar", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            schema.Columns = new TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            
            Dim colvarPk_AnaliseFinanceiraLeiteEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarPk_AnaliseFinanceiraLeiteEscolar.ColumnName = "PK_AnaliseFinanceiraLeiteEscolar"
			colvarPk_AnaliseFinanceiraLeiteEscolar.DataType = DbType.Int32
			colvarPk_AnaliseFinanceiraLeiteEscolar.MaxLength = 0
			colvarPk_AnaliseFinanceiraLeiteEscolar.AutoIncrement = true
			colvarPk_AnaliseFinanceiraLeiteEscolar.IsNullable = false
			colvarPk_AnaliseFinanceiraLeiteEscolar.IsPrimaryKey = true
			colvarPk_AnaliseFinanceiraLeiteEscolar.IsForeignKey = false
			colvarPk_AnaliseFinanceiraLeiteEscolar.IsReadOnly = false
			
			' The order of these Add calls fixes the positions 0 to 9 used by the typed column
			' accessors further down; inserting or reordering a column shifts every later
			' position.
			schema.Columns.Add(colvarPk_AnaliseFinanceiraLeiteEscolar)
						
			Dim colvarFk_AnaliseFinanceira As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarFk_AnaliseFinanceira.ColumnName = "FK_AnaliseFinanceira"
			colvarFk_AnaliseFinanceira.DataType = DbType.Int32
			colvarFk_AnaliseFinanceira.MaxLength = 0
			colvarFk_AnaliseFinanceira.AutoIncrement = false
			colvarFk_AnaliseFinanceira.IsNullable = true
			colvarFk_AnaliseFinanceira.IsPrimaryKey = false
			colvarFk_AnaliseFinanceira.IsForeignKey = false
			colvarFk_AnaliseFinanceira.IsReadOnly = false
			
			schema.Columns.Add(colvarFk_AnaliseFinanceira)
						
			Dim colvarDescricaoOutras As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDescricaoOutras.ColumnName = "DescricaoOutras"
			colvarDescricaoOutras.DataType = DbType.AnsiString
			' Text columns cap at 50 characters; MaxLength stays 0 on the numeric and date
			' columns.
			colvarDescricaoOutras.MaxLength = 50
			colvarDescricaoOutras.AutoIncrement = false
			colvarDescricaoOutras.IsNullable = true
			colvarDescricaoOutras.IsPrimaryKey = false
			colvarDescricaoOutras.IsForeignKey = false
			colvarDescricaoOutras.IsReadOnly = false
			
			schema.Columns.Add(colvarDescricaoOutras)
						
			Dim colvarOutras As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarOutras.ColumnName = "Outras"
			colvarOutras.DataType = DbType.Double
			colvarOutras.MaxLength = 0
			colvarOutras.AutoIncrement = false
			colvarOutras.IsNullable = true
			colvarOutras.IsPrimaryKey = false
			colvarOutras.IsForeignKey = false
			colvarOutras.IsReadOnly = false
			
			schema.Columns.Add(colvarOutras)
						
			Dim colvarLeite As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarLeite.ColumnName = "Leite"
			colvarLeite.DataType = DbType.Double
			colvarLeite.MaxLength = 0
			colvarLeite.AutoIncrement = false
			colvarLeite.IsNullable = true
			colvarLeite.IsPrimaryKey = false
			colvarLeite.IsForeignKey = false
			colvarLeite.IsReadOnly = false
			
			schema.Columns.Add(colvarLeite)
						
			Dim colvarTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarTotal.ColumnName = "Total"
			colvarTotal.DataType = DbType.Double
			colvarTotal.MaxLength = 0
			colvarTotal.AutoIncrement = false
			colvarTotal.IsNullable = true
			colvarTotal.IsPrimaryKey = false
			colvarTotal.IsForeignKey = false
			colvarTotal.IsReadOnly = false
			
			schema.Columns.Add(colvarTotal)
						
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
						
			' From here on Schema returns this table instead of rebuilding it.
			BaseSchema = schema
			' Add this table to the database schema
			DataService.Providers("SubSonicProviderGallerex").AddSchema("E_AnaliseFinanceiraLeiteEscolar",schema)
        End if
    End Sub
    
    ''' <summary>
    ''' Starts a query on this table; reading Schema builds the schema if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
          
    ''' <summary>
    ''' Each property passes a name from Columns, which must equal the ColumnName set in
    ''' GetTableSchema for the value to reach the right column.
    ''' </summary>
    <XmlAttribute("Pk_AnaliseFinanceiraLeiteEscolar")> _
    Public Property Pk_AnaliseFinanceiraLeiteEscolar As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_AnaliseFinanceiraLeiteEscolar)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Pk_AnaliseFinanceiraLeiteEscolar, value)
		End Set
	End Property
	
	<XmlAttribute("Fk_AnaliseFinanceira")> _
    Public Property Fk_AnaliseFinanceira As Integer
		Get
			' A null column reads back as 0, so null and a stored 0 look alike here;
			' Fk_AnaliseFinanceiraHasValue tells them apart.
			Dim result as System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AnaliseFinanceira)
			If not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_AnaliseFinanceira, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property Fk_AnaliseFinanceiraHasValue As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AnaliseFinanceira).HasValue Then
				Return True
			Else
				Return false
			End if
		End Get
		Set(ByVal value As Boolean)
			' Setting False stores null; setting True stores 0 only when the column is null and
			' leaves an existing value untouched. With a stored 7, True keeps 7, while False
			' followed by True leaves 0.
			Dim result as System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AnaliseFinanceira)
			If Not value Then
				SetColumnValue(Columns.Fk_AnaliseFinanceira, Nothing)
			ElseIf value And Not result.Hasvalue Then
				SetColumnValue(Columns.Fk_AnaliseFinanceira, 0)
			End If
		End Set
	End Property
	
	<XmlAttribute("DescricaoOutras")> _
    Public Property DescricaoOutras As String
		Get
			Return GetColumnValue(Of String)(Columns.DescricaoOutras)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.DescricaoOutras, value)
		End Set
	End Property
	
	<XmlAttribute("Outras")> _
    Public Property Outras As Double
		Get
			' Same null-to-0 rule as the key column; OutrasHasValue separates a stored 0 from
			' null.
			Dim result as System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Outras)
			If not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Outras, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property OutrasHasValue As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Double))(Columns.Outras).HasValue Then
				Return True
			Else
				Return false
			End if
		End Get
		Set(ByVal value As Boolean)
			' Same rule as the other HasValue setters: False clears to null, True fills 0 only
			' when null.
			Dim result as System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Outras)
			If Not value Then
				SetColumnValue(Columns.Outras, Nothing)
			ElseIf value And Not result.Hasvalue Then
				SetColumnValue(Columns.Outras, 0)
			End If
		End Set
	End Property
	
	<XmlAttribute("Leite")> _
    Public Property Leite As Double
		Get
			' Null reads as 0; check LeiteHasValue before treating 0 as a real amount.
			Dim result as System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Leite)
			If not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Leite, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property LeiteHasValue As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Double))(Columns.Leite).HasValue Then
				Return True
			Else
				Return false
			End if
		End Get
		Set(ByVal value As Boolean)
			Dim result as System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Leite)
			If Not value Then
				SetColumnValue(Columns.Leite, Nothing)
			ElseIf value And Not result.Hasvalue Then
				SetColumnValue(Columns.Leite, 0)
			End If
		End Set
	End Property
	
	<XmlAttribute("Total")> _
    Public Property Total As Double
		Get
			' Total is stored as given; nothing here adds Outras and Leite, and null reads as 0.
			Dim result as System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Total)
			If not result.HasValue Then
				Return 0
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.Total, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property TotalHasValue As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of Double))(Columns.Total).HasValue Then
				Return True
			Else
				Return false
			End if
		End Get
		Set(ByVal value As Boolean)
			Dim result as System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Total)
			If Not value Then
				SetColumnValue(Columns.Total, Nothing)
			ElseIf value And Not result.Hasvalue Then
				SetColumnValue(Columns.Total, 0)
			End If
		End Set
	End Property
	
	<XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As DateTime
		Get
			' A null date reads back as 1 January 1900; CreatedOnHasValue separates that from a
			' stored date.
			Dim result as System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
			If not result.HasValue Then
				Return new datetime(1900,1,1)
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property CreatedOnHasValue As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
				Return True
			Else
				Return false
			End if
		End Get
		Set(ByVal value As Boolean)
			Dim result as System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
			If Not value Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			ElseIf value And Not result.Hasvalue Then
				' Setting True on a null date stores 1 January 1900, the same value the getter
				' shows for null.
				SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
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
			' Same 1 January 1900 fallback as CreatedOn.
			Dim result as System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
			If not result.HasValue Then
				Return new datetime(1900,1,1)
			Else
				Return result.Value
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property
	<XmlIgnore()> _
	Public Property ModifiedOnHasValue As Boolean
		Get
			If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
				Return True
			Else
				Return false
			End if
		End Get
		Set(ByVal value As Boolean)
			Dim result as System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
			If Not value Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			ElseIf value And Not result.Hasvalue Then
				' Fills the same 1 January 1900 date only when ModifiedOn is null.
				SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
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


    ''' <summary>
    ''' Creates and saves a new row from the arguments. The Integer, Double and DateTime parameters
    ''' cannot carry null, so every column except the two strings receives a value. The generated
    ''' key is not returned to the caller.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_AnaliseFinanceira As Integer,varDescricaoOutras As String,varOutras As Double,varLeite As Double,varTotal As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
        Dim item As New AnaliseFinanceiraLeiteEscolar()
        
        item.Fk_AnaliseFinanceira = varFk_AnaliseFinanceira
        item.DescricaoOutras = varDescricaoOutras
        item.Outras = varOutras
        item.Leite = varLeite
        item.Total = varTotal
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        

        ' Under ASP.NET the save is attributed to the request's user; otherwise it is attributed
        ' to the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
    
    ''' <summary>
    ''' Overwrites the row with the given key from the arguments without loading it first, so every
    ''' column takes the passed value, CreatedOn and CreatedBy included.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_AnaliseFinanceiraLeiteEscolar As Integer,ByVal varFk_AnaliseFinanceira As Integer,varDescricaoOutras As String,varOutras As Double,varLeite As Double,varTotal As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
        Dim item As New AnaliseFinanceiraLeiteEscolar()
        
		item.Pk_AnaliseFinanceiraLeiteEscolar = varPk_AnaliseFinanceiraLeiteEscolar
		
        item.Fk_AnaliseFinanceira = varFk_AnaliseFinanceira
        item.DescricaoOutras = varDescricaoOutras
        item.Outras = varOutras
        item.Leite = varLeite
        item.Total = varTotal
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        
	    ' Clearing IsNew makes Save treat the record as the existing row with this key instead of
	    ' inserting a new one.
	    item.IsNew = false
		If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#Region "Typed Columns"
    
    
    ''' <summary>
    ''' Position 0 matches the first Add in GetTableSchema; each of these accessors depends on that
    ''' order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_AnaliseFinanceiraLeiteEscolarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property Fk_AnaliseFinanceiraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property DescricaoOutrasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property OutrasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property LeiteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    
    ''' <summary>
    ''' Position 5, the sixth column added.
    ''' </summary>
    Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    
    ''' <summary>
    ''' Position 9, the last column added.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
#End Region

#Region "Columns Struct"
     
     ''' <summary>
     ''' Column names used by the properties. Each string must equal the ColumnName set in
     ''' GetTableSchema, and because the fields are Shared and not ReadOnly, changing one at runtime
     ''' redirects every property that uses it.
     ''' </summary>
     Public Structure Columns
        Dim x as Integer
        Public Shared Pk_AnaliseFinanceiraLeiteEscolar As String = "PK_AnaliseFinanceiraLeiteEscolar"
        Public Shared Fk_AnaliseFinanceira As String = "FK_AnaliseFinanceira"
        Public Shared DescricaoOutras As String = "DescricaoOutras"
        Public Shared Outras As String = "Outras"
        Public Shared Leite As String = "Leite"
        Public Shared Total As String = "Total"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        
    End Structure
#End Region

End Class
#End Region
End Namespace
