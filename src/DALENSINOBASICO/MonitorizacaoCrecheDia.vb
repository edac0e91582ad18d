' Maps rows of the CA_MonitorizacaoCrecheDia table to objects through SubSonic's ActiveRecord, and
' adds a typed list that can filter itself in memory. The record class builds its column schema
' once and registers it with the named provider. Each column is exposed as a typed property that
' reads and writes through GetColumnValue/SetColumnValue, keyed by the names in the Columns
' structure. Nullable integer and date columns come in pairs: a value property that substitutes a
' default for null, and a HasValue property that reports or clears the null. Shared Insert and
' Update build a record from parameters and save it under the current web or thread identity.
Option Strict On
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Strongly-typed collection for the MonitorizacaoDium class.
''' </summary>
<Serializable()> _
Public Class MonitorizacaoDiumCollection
    Inherits ActiveList(Of MonitorizacaoDium, MonitorizacaoDiumCollection)
    Public Sub New()
      MyBase.New()
    End Sub
    
    
    ''' <summary>
    ''' Removes, in place, every item whose property fails an Equals condition in the inherited
    ''' where list, and returns the same list so calls can be chained. Conditions using any other
    ''' comparison kind are not evaluated, so they never remove an item.
    ''' </summary>
    Public Function Filter() As MonitorizacaoDiumCollection
        ' Walks from the last index down so that removing an item does not shift the indices still
        ' to be visited. For three items, indices 2, 1, 0 are checked, and removing index 1 leaves
        ' index 0 where it was.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As MonitorizacaoDium = Me(i)
            For Each col As SubSonic.Where In Me.wheres
                ' The flag starts as False for each condition, so only the condition just checked
                ' can mark the item for removal.
                Dim remove As Boolean = False
                ' The property is matched to the condition's column name ignoring case, so a
                ' column named "PK_X" finds a property named "Pk_X".
                Dim colValue As System.Reflection.PropertyInfo = item.GetType.GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If colValue.CanRead Then
                    Dim val As Object = colValue.GetValue(item, Nothing)
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares the boxed values by type and value. An
                            ' Integer 5 equals a condition value of Integer 5, but not a Long
                            ' holding 5.
                            If Not Object.Equals(val, col.ParameterValue) Then
                                remove = True
                            End If

                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' One failed condition is enough, and leaving the inner loop stops further
                    ' checks against an item that is already removed.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
    
End Class

''' <summary>
''' This is an ActiveRecord class which wraps the CA_MonitorizacaoCrecheDia table.
''' </summary>
<Serializable()> _
Public Class MonitorizacaoCrecheDium
    Inherits ActiveRecord(Of MonitorizacaoCrecheDium)
    
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Creates a new unsaved record. The schema is ensured first so that column access has
    ''' definitions, then defaults are applied, and the record is flagged new so that Save inserts
    ''' it.
    ''' </summary>
    Public Sub New()
      MyBase.New()
      SetSQLProps()
     InitSetDefaults()
      MarkNew()
    End Sub
    
      ''' <summary>
      ''' With useDatabaseDefaults True, defaults come from ForceDefaults instead of SetDefaults;
      ''' with False, no defaults are applied at all. In both cases the record is flagged new.
      ''' </summary>
      Public Sub New(ByVal useDatabaseDefaults As Boolean)
        MyBase.New()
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
    ''' Loads an existing row by primary key; defaults are set first and the load runs afterwards.
    ''' Unlike the parameterless constructor, this one does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        MyBase.New()
		SetSQLProps()
     	InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Works like the key constructor but loads by matching the named column to the given value.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        MyBase.New()
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Only ensures the shared schema exists; every instance constructor calls it before any column
    ''' is touched.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    
#End Region

#Region "Schema and Query Accessor  "
	''' <summary>
	''' Builds the schema lazily on first access, so the column accessors and CreateQuery work
	''' without creating an instance.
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
       
        ' The guard makes the schema build and the provider registration happen once; later calls
        ' return without changing anything.
        If Not IsSchemaInitialized Then
        'Schema declaration
        Dim schema As TableSchema.Table = New TableSchema.Table("CA_MonitorizacaoCrecheDia", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
        schema.Columns = New TableSchema.TableColumnCollection()
        schema.SchemaName = "dbo"
        'columns
        
            Dim colvarPkMonitorizacaoCrecheDia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkMonitorizacaoCrecheDia.ColumnName = "PK_MonitorizacaoCrecheDia"
            colvarPkMonitorizacaoCrecheDia.DataType = DbType.Int32
            colvarPkMonitorizacaoCrecheDia.MaxLength = 0
            ' Auto-increment primary key: the database assigns the value on insert.
            colvarPkMonitorizacaoCrecheDia.AutoIncrement = True
            colvarPkMonitorizacaoCrecheDia.IsNullable = False
            colvarPkMonitorizacaoCrecheDia.IsPrimaryKey = True
            colvarPkMonitorizacaoCrecheDia.IsForeignKey = False
            colvarPkMonitorizacaoCrecheDia.IsReadOnly = False
            
            schema.Columns.Add(colvarPkMonitorizacaoCrecheDia)
            
            Dim colvarFkMonitorizacaoCreche As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkMonitorizacaoCreche.ColumnName = "FK_MonitorizacaoCreche"
            colvarFkMonitorizacaoCreche.DataType = DbType.Int32
            colvarFkMonitorizacaoCreche.MaxLength = 0
            colvarFkMonitorizacaoCreche.AutoIncrement = False
            colvarFkMonitorizacaoCreche.IsNullable = True
            colvarFkMonitorizacaoCreche.IsPrimaryKey = False
            ' The schema does not mark this column as a foreign key, so no relation to another
            ' table is declared here.
            colvarFkMonitorizacaoCreche.IsForeignKey = False
            colvarFkMonitorizacaoCreche.IsReadOnly = False
            
            schema.Columns.Add(colvarFkMonitorizacaoCreche)
            
            Dim colvarFkAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkAvaliacao.ColumnName = "FK_Avaliacao"
            colvarFkAvaliacao.DataType = DbType.Int32
            colvarFkAvaliacao.MaxLength = 0
            colvarFkAvaliacao.AutoIncrement = False
            colvarFkAvaliacao.IsNullable = True
            colvarFkAvaliacao.IsPrimaryKey = False
            colvarFkAvaliacao.IsForeignKey = False
            colvarFkAvaliacao.IsReadOnly = False
            
            schema.Columns.Add(colvarFkAvaliacao)
            
            Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarData.ColumnName = "Data"
            ' Data is stored as a string of up to 50 characters, not as a date type.
            colvarData.DataType = DbType.AnsiString
            colvarData.MaxLength = 50
            colvarData.AutoIncrement = False
            colvarData.IsNullable = True
            colvarData.IsPrimaryKey = False
            colvarData.IsForeignKey = False
            colvarData.IsReadOnly = False
            
            schema.Columns.Add(colvarData)
            
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            
            schema.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            
            schema.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            
            schema.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            
            schema.Columns.Add(colvarModifiedBy)
            
            Dim colvarObsAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarObsAvaliacao.ColumnName = "ObsAvaliacao"
            colvarObsAvaliacao.DataType = DbType.AnsiString
            ' The longest text column, holding up to 2000 characters.
            colvarObsAvaliacao.MaxLength = 2000
            colvarObsAvaliacao.AutoIncrement = False
            colvarObsAvaliacao.IsNullable = True
            colvarObsAvaliacao.IsPrimaryKey = False
            colvarObsAvaliacao.IsForeignKey = False
            colvarObsAvaliacao.IsReadOnly = False
            
            schema.Columns.Add(colvarObsAvaliacao)
            
            ' BaseSchema is set before registration, so Schema returns this object from now on.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_MonitorizacaoCrecheDia",schema)
        End If
    End Sub
    
    ''' <summary>
    ''' Returns a new query bound to this table's schema, building the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region
	
#Region "Props"
  
    <XmlAttribute("Pk_MonitorizacaoCrecheDia")> _
    Public Property Pk_MonitorizacaoCrecheDia() As Integer
        Get
            ' A non-nullable column, read directly as Integer.
            Return GetColumnValue(Of Integer)(Columns.Pk_MonitorizacaoCrecheDia)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_MonitorizacaoCrecheDia, value)
        End Set
    End Property
      
    <XmlAttribute("Fk_MonitorizacaoCreche")> _
    Public Property Fk_MonitorizacaoCreche() As Integer
        Get
            ' A null column reads as 0, so 0 cannot be told apart from null through this property;
            ' use Fk_MonitorizacaoCrecheHasValue for that.
            Dim oResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MonitorizacaoCreche)
            Return If(oResult Is Nothing, CType(0, Integer), oResult.Value)
        End Get
        Set(value As Integer)
            ' Assigning any value, including 0, stores a non-null value.
            SetColumnValue(Columns.Fk_MonitorizacaoCreche, value)
        End Set
    End Property
  
    <XmlIgnore()> _
    Public Property Fk_MonitorizacaoCrecheHasValue() As Boolean
        Get
            ' True whenever the column holds a value, even 0.
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MonitorizacaoCreche) IsNot Nothing
        End Get
        Set(value As Boolean)
            ' False writes null. True writes 0 only when the column is currently null, so an
            ' existing value is kept: a stored 7 stays 7 after setting True.
            If Not value Then
                SetColumnValue(Columns.Fk_MonitorizacaoCreche, Nothing)
            ElseIf value And GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MonitorizacaoCreche) Is Nothing Then
                SetColumnValue(Columns.Fk_MonitorizacaoCreche, CType(0, Integer))
            End If
        End Set
    End Property
      
    <XmlAttribute("Fk_Avaliacao")> _
    Public Property Fk_Avaliacao() As Integer
        Get
            ' Follows the same null-to-0 rule as Fk_MonitorizacaoCreche; check
            ' Fk_AvaliacaoHasValue to detect a null.
            Dim oResult As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Avaliacao)
            Return If(oResult Is Nothing, CType(0, Integer), oResult.Value)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Fk_Avaliacao, value)
        End Set
    End Property
  
    <XmlIgnore()> _
    Public Property Fk_AvaliacaoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Avaliacao) IsNot Nothing
        End Get
        Set(value As Boolean)
            ' Follows the same rule as the other HasValue setters: False clears the value, and
            ' True fills a null with 0 while keeping any existing value.
            If Not value Then
                SetColumnValue(Columns.Fk_Avaliacao, Nothing)
            ElseIf value And GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Avaliacao) Is Nothing Then
                SetColumnValue(Columns.Fk_Avaliacao, CType(0, Integer))
            End If
        End Set
    End Property
      
    <XmlAttribute("Data")> _
    Public Property Data() As String
        Get
            ' Returns Nothing when the column is null; string columns get no default substitution.
            Return GetColumnValue(Of String)(Columns.Data)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Data, value)
        End Set
    End Property
      
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim oResult As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            ' A null reads back as the fixed DateTime built here instead of raising an error.
            ' CreatedOnHasValue tells whether the column was really null.
            Return If(oResult Is Nothing, CType(New DateTime(1900, 1, 1), DateTime), oResult.Value)
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
  
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing
        End Get
        Set(value As Boolean)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                ' Filling a null with the same fixed date the getter returns means switching
                ' HasValue to True does not change what CreatedOn reads.
                SetColumnValue(Columns.CreatedOn, CType(New DateTime(1900, 1, 1), DateTime))
            End If
        End Set
    End Property
      
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
      
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim oResult As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            ' Uses the same fixed-date substitute for null as CreatedOn.
            Return If(oResult Is Nothing, CType(New DateTime(1900, 1, 1), DateTime), oResult.Value)
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
  
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing
        End Get
        Set(value As Boolean)
            ' False clears the column to null. True fills a null with the getter's fixed date and
            ' leaves an existing date alone.
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, CType(New DateTime(1900, 1, 1), DateTime))
            End If
        End Set
    End Property
      
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
      
    <XmlAttribute("ObsAvaliacao")> _
    Public Property ObsAvaliacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.ObsAvaliacao)
        End Get
        Set(value As String)
            SetColumnValue(Columns.ObsAvaliacao, value)
        End Set
    End Property
      
#End Region

#Region "Shared Insert"
    
    '''<summary>
    '''Inserts a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Insert(varFk_MonitorizacaoCreche As Integer, varFk_Avaliacao As Integer, varData As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varObsAvaliacao As String)
        ' The parameterless constructor applies defaults and flags the record new, so Save
        ' performs an insert.
        Dim item As New MonitorizacaoCrecheDium()
        
        ' Every column is assigned from the parameters, so rows inserted this way never hold null
        ' in the two Fk columns or the two date columns.
        item.Fk_MonitorizacaoCreche = varFk_MonitorizacaoCreche
        
        item.Fk_Avaliacao = varFk_Avaliacao
        
        item.Data = varData
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.ObsAvaliacao = varObsAvaliacao
        
        ' The save is attributed to the web request's user when a request is active, and otherwise
        ' to the current thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region

#Region "Shared Update"
    
    '''<summary>
    '''Updates a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Update(varPk_MonitorizacaoCrecheDia As Integer, varFk_MonitorizacaoCreche As Integer, varFk_Avaliacao As Integer, varData As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varObsAvaliacao As String)
        ' The record is built from the parameters without reading the row first, so every column,
        ' including the creation fields, is overwritten with the values passed in.
        Dim item As New MonitorizacaoCrecheDium()
        
            item.Pk_MonitorizacaoCrecheDia = varPk_MonitorizacaoCrecheDia
        
            item.Fk_MonitorizacaoCreche = varFk_MonitorizacaoCreche
        
            item.Fk_Avaliacao = varFk_Avaliacao
        
            item.Data = varData
        
            item.CreatedOn = varCreatedOn
        
            item.CreatedBy = varCreatedBy
        
            item.ModifiedOn = varModifiedOn
        
            item.ModifiedBy = varModifiedBy
        
            item.ObsAvaliacao = varObsAvaliacao
        
        ' Clearing IsNew after the key is set makes Save issue an update for that primary key
        ' instead of an insert.
        item.IsNew = False
        
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region
	
#Region "Columns Struct"
	Public Shared ReadOnly Property Pk_MonitorizacaoCrecheDiaColumn() As TableSchema.TableColumn
		Get
			' Position 0 in the schema's column order. These indexes must match the order in which
			' GetTableSchema adds the columns.
			Return Schema.Columns(0)
		End Get
	End Property
	
    Public Shared ReadOnly Property Fk_MonitorizacaoCrecheColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_AvaliacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
        Get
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
    
    Public Shared ReadOnly Property ObsAvaliacaoColumn() As TableSchema.TableColumn
        Get
            ' Position 8 is the last column added in GetTableSchema.
            Return Schema.Columns(8)
        End Get
    End Property
    
#End Region	

#Region "Columns Struct"
	''' <summary>
	''' Holds the database column names that every property getter and setter uses as keys. Each
	''' value must match a ColumnName set in GetTableSchema.
	''' </summary>
	Public Structure Columns
		
        ''' <summary>
        ''' A VB structure must declare at least one instance member, and this field meets that
        ''' requirement.
        ''' </summary>
        Dim x As Integer

		 ''' <summary>
		 ''' Spelled with an uppercase PK to match the schema's column name; the property name
		 ''' differs from it only in case.
		 ''' </summary>
		 Public Shared Pk_MonitorizacaoCrecheDia As String = "PK_MonitorizacaoCrecheDia"
        
        Public Shared Fk_MonitorizacaoCreche As String = "FK_MonitorizacaoCreche"
        
        Public Shared Fk_Avaliacao As String = "FK_Avaliacao"
        
        Public Shared Data As String = "Data"
        
        Public Shared CreatedOn As String = "CreatedOn"
        
        Public Shared CreatedBy As String = "CreatedBy"
        
        Public Shared ModifiedOn As String = "ModifiedOn"
        
        Public Shared ModifiedBy As String = "ModifiedBy"
        
        Public Shared ObsAvaliacao As String = "ObsAvaliacao"
        
	End Structure
#End Region	
	
End Class
End Namespace
