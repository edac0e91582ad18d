' Maps the PessoalFormacaoHorasEscalao table to a SubSonic active record and a matching list type.
' The table schema is built once, on first use, by GetTableSchema. It is then kept in BaseSchema
' and registered with the named data provider. Every constructor, the Schema property, CreateQuery
' and the positional column accessors all go through that schema. Typed properties read and write
' column values by the names held in the Columns structure. Nullable columns get a paired HasValue
' property, so callers can tell a stored null from the fallback value the main getter returns. The
' shared Insert and Update methods build a record from plain arguments and save it under the
' current user's name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Xml.Serialization


Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the PessoalFormacaoHorasEscalao class.
''' </summary>
<Serializable()> _
Public Class PessoalFormacaoHorasEscalaoCollection
    Inherits ActiveList(Of PessoalFormacaoHorasEscalao, PessoalFormacaoHorasEscalaoCollection)
    ''' <summary>
    ''' Narrows the already loaded items in memory against the Where conditions collected in wheres,
    ''' and changes this same list rather than returning a copy.
    ''' </summary>
    Public Function Filter() As PessoalFormacaoHorasEscalaoCollection
        ' Walks from the last index down, so removing an item never shifts the items still to be
        ' checked; going forward would skip the item after each removal.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As PessoalFormacaoHorasEscalao = Me(i)
            For Each col As SubSonic.Where In wheres
                Dim removeItem As Boolean = False
                ' The lookup ignores case, so a condition on the database name
                ' "PK_PessoalFormacaoHorasEscalao" still finds the property
                ' Pk_PessoalFormacaoHorasEscalao.
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(item, Nothing)
                    ' Only Equals conditions can remove an item; a condition with any other
                    ' comparison leaves the item in the list.
                    If col.Comparison = SubSonic.Comparison.Equals Then
                        ' Compares the boxed values with Object.Equals, so the types must match as
                        ' well as the numbers: an Integer 5 against a Long 5 counts as different
                        ' and the item is removed. The value comes from the typed getter, so a
                        ' null FK_PessoalFormacao reads as 0 and matches a condition of 0.
                        If Not Object.Equals(val, col.ParameterValue) Then
                            removeItem = True
                        End If
                    End If
                End If
                If removeItem Then
                    Me.Remove(item)
                    ' Stops testing the other conditions once the item is gone, so the same item
                    ' is never removed twice.
                    Exit For
                End If
            Next
        Next
        ' Returns the same instance that was filtered, which lets calls be chained.
        Return Me
    End Function
End Class

''' <summary>
''' This is an ActiveRecord class which wraps the PessoalFormacaoHorasEscalao table.
''' </summary>
<Serializable()> _
Public Class PessoalFormacaoHorasEscalao
    Inherits ActiveRecord(Of PessoalFormacaoHorasEscalao)
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Makes a new, unsaved record with code-side defaults applied by SetDefaults.
    ''' </summary>
    Public Sub New()
      SetSQLProps()
      InitSetDefaults()
      MarkNew()
    End Sub
    
    ''' <summary>
    ''' With True, ForceDefaults supplies the column defaults. With False, no defaults are applied
    ''' at all. In both cases the record is marked new.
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
    ''' Loads an existing row by its primary key value; the schema must exist before LoadByKey runs,
    ''' which SetSQLProps ensures.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
		InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads the first matching row for a single column and value, where columnName is a database
    ''' column name such as those in Columns.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub
    
    ''' <summary>
    ''' Each constructor and the Schema getter call this first, so the table definition exists
    ''' before any column value is read or written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    
#End Region

#Region "Schema and Query Accessor"
	''' <summary>
	''' Builds the schema on demand when it has not been built yet, so shared callers such as
	''' CreateQuery and the column accessors can use it without creating a record first.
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
        ' Guards against building and registering the schema more than once.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("PessoalFormacaoHorasEscalao", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns
            
            Dim colvarPkPessoalFormacaoHorasEscalao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPkPessoalFormacaoHorasEscalao.ColumnName = "PK_PessoalFormacaoHorasEscalao"
            colvarPkPessoalFormacaoHorasEscalao.DataType = DbType.Int32
            colvarPkPessoalFormacaoHorasEscalao.MaxLength = 0
            ' The database generates the key, so Insert never assigns it and the value is only
            ' known after the row is saved.
            colvarPkPessoalFormacaoHorasEscalao.AutoIncrement = True
            colvarPkPessoalFormacaoHorasEscalao.IsNullable = False
            colvarPkPessoalFormacaoHorasEscalao.IsPrimaryKey = True
            colvarPkPessoalFormacaoHorasEscalao.IsForeignKey = False
            colvarPkPessoalFormacaoHorasEscalao.IsReadOnly = False
            schemaTable.Columns.Add(colvarPkPessoalFormacaoHorasEscalao)
            
            Dim colvarFkPessoalFormacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkPessoalFormacao.ColumnName = "FK_PessoalFormacao"
            colvarFkPessoalFormacao.DataType = DbType.Int32
            colvarFkPessoalFormacao.MaxLength = 0
            colvarFkPessoalFormacao.AutoIncrement = False
            ' Nullable in the table, so reading the property returns 0 for a null row;
            ' Fk_PessoalFormacaoHasValue tells the two apart.
            colvarFkPessoalFormacao.IsNullable = True
            colvarFkPessoalFormacao.IsPrimaryKey = False
            colvarFkPessoalFormacao.IsForeignKey = False
            colvarFkPessoalFormacao.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkPessoalFormacao)
            
            Dim colvarEscalao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarEscalao.ColumnName = "Escalao"
            colvarEscalao.DataType = DbType.AnsiString
            ' Limited to 50 non-Unicode characters, against 250 for the user-name columns below.
            colvarEscalao.MaxLength = 50
            colvarEscalao.AutoIncrement = False
            colvarEscalao.IsNullable = True
            colvarEscalao.IsPrimaryKey = False
            colvarEscalao.IsForeignKey = False
            colvarEscalao.IsReadOnly = False
            schemaTable.Columns.Add(colvarEscalao)
            
            Dim colvarHorasUtilizadas As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarHorasUtilizadas.ColumnName = "HorasUtilizadas"
            colvarHorasUtilizadas.DataType = DbType.Double
            colvarHorasUtilizadas.MaxLength = 0
            colvarHorasUtilizadas.AutoIncrement = False
            colvarHorasUtilizadas.IsNullable = True
            colvarHorasUtilizadas.IsPrimaryKey = False
            colvarHorasUtilizadas.IsForeignKey = False
            colvarHorasUtilizadas.IsReadOnly = False
            schemaTable.Columns.Add(colvarHorasUtilizadas)
            
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)
            
            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarDeletedOn)
            
            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarDeletedBy)
            
            ' Stored before it is registered, so that IsSchemaInitialized is already true
            ' afterward and later calls skip the whole build.
            BaseSchema = schemaTable
            'register this schema with the IDataProvider
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("PessoalFormacaoHorasEscalao", schemaTable)
        End If
    End Sub
    
#End Region
    
#Region "Query Accessor"
	Public Shared Function CreateQuery() As Query
        ' Returns a query bound to this table's schema, building the schema first if needed.
        Return New Query(Schema)
    End Function
#End Region
    
#Region "Props"
  
    ''' <summary>
    ''' Serialized as an XML attribute under this name; the HasValue companions are marked XmlIgnore
    ''' and are not serialized.
    ''' </summary>
    <XmlAttribute("Pk_PessoalFormacaoHorasEscalao")> _
    Public Property Pk_PessoalFormacaoHorasEscalao() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_PessoalFormacaoHorasEscalao)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Pk_PessoalFormacaoHorasEscalao, value)
		End Set
    End Property
    
    <XmlAttribute("Fk_PessoalFormacao")> _
    Public Property Fk_PessoalFormacao() As Integer
		Get
            ' A null column reads as 0. For example, a row with FK_PessoalFormacao null gives
            ' Fk_PessoalFormacao = 0 and Fk_PessoalFormacaoHasValue = False.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_PessoalFormacao), CType(0, Integer))
        End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_PessoalFormacao, value)
        End Set
    End Property
    
      ''' <summary>
      ''' Exposes whether the column really holds a value, which the Integer getter above cannot
      ''' show.
      ''' </summary>
      <XmlIgnore()> _
  Public Property Fk_PessoalFormacaoHasValue() As Boolean
     Get
         Return GetColumnValue(Of Integer?)(Columns.Fk_PessoalFormacao).HasValue
     End Get   
     Set(ByVal value As Boolean)
        ' Setting False stores null. Setting True stores 0 only when the column is null, and
        ' leaves an existing value alone: a stored 7 stays 7.
        If Not value Then
            SetColumnValue(Columns.Fk_PessoalFormacao,Nothing)
        ElseIf value And Not GetColumnValue(Of Integer?)(Columns.Fk_PessoalFormacao).HasValue Then
            SetColumnValue(Columns.Fk_PessoalFormacao, CType(0,Integer))
        End If
    End Set
  End Property
  
    <XmlAttribute("Escalao")> _
    Public Property Escalao() As String
		Get
			Return GetColumnValue(Of String)(Columns.Escalao)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Escalao, value)
		End Set
    End Property
    
    <XmlAttribute("HorasUtilizadas")> _
    Public Property HorasUtilizadas() As Double
		Get
            ' A null value reads as 0.0; use HorasUtilizadasHasValue to tell it apart from a real
            ' zero.
            Return If(GetColumnValue(Of Double?)(Columns.HorasUtilizadas), CType(0, Double))
        End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.HorasUtilizadas, value)
        End Set
    End Property
    
      <XmlIgnore()> _
  Public Property HorasUtilizadasHasValue() As Boolean
     Get
         Return GetColumnValue(Of Double?)(Columns.HorasUtilizadas).HasValue
     End Get   
     Set(ByVal value As Boolean)
        ' Same rules as Fk_PessoalFormacaoHasValue: False clears the column to null, and True
        ' fills in 0 only when it is empty.
        If Not value Then
            SetColumnValue(Columns.HorasUtilizadas,Nothing)
        ElseIf value And Not GetColumnValue(Of Double?)(Columns.HorasUtilizadas).HasValue Then
            SetColumnValue(Columns.HorasUtilizadas, 0)
        End If
    End Set
  End Property
  
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As System.DateTime
		Get
            ' A null date reads as 1 January 1900 rather than DateTime.MinValue. So a row with
            ' CreatedOn null gives CreatedOn = 1900-01-01 and CreatedOnHasValue = False.
            Return If(GetColumnValue(Of System.DateTime?)(Columns.CreatedOn), New System.DateTime(1900, 1, 1))
        End Get
		Set(ByVal value As System.DateTime)
			SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
      <XmlIgnore()> _
  Public Property CreatedOnHasValue() As Boolean
     Get
         Return GetColumnValue(Of System.DateTime?)(Columns.CreatedOn).HasValue
     End Get   
     Set(ByVal value As Boolean)
        ' False clears the date to null. True on an empty column stores the same 1900-01-01
        ' placeholder that the getter returns for null.
        If Not value Then
            SetColumnValue(Columns.CreatedOn,Nothing)
        ElseIf value And Not GetColumnValue(Of System.DateTime?)(Columns.CreatedOn).HasValue Then
            SetColumnValue(Columns.CreatedOn, New System.DateTime(1900,1,1))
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
    Public Property ModifiedOn() As System.DateTime
		Get
            ' Same 1900-01-01 fallback for null as CreatedOn.
            Return If(GetColumnValue(Of System.DateTime?)(Columns.ModifiedOn), New System.DateTime(1900, 1, 1))
        End Get
		Set(ByVal value As System.DateTime)
			SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
      <XmlIgnore()> _
  Public Property ModifiedOnHasValue() As Boolean
     Get
         Return GetColumnValue(Of System.DateTime?)(Columns.ModifiedOn).HasValue
     End Get   
     Set(ByVal value As Boolean)
        If Not value Then
            SetColumnValue(Columns.ModifiedOn,Nothing)
        ElseIf value And Not GetColumnValue(Of System.DateTime?)(Columns.ModifiedOn).HasValue Then
            SetColumnValue(Columns.ModifiedOn, New System.DateTime(1900,1,1))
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
    
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As System.DateTime
		Get
            ' Same 1900-01-01 fallback for null as CreatedOn.
            Return If(GetColumnValue(Of System.DateTime?)(Columns.DeletedOn), New System.DateTime(1900, 1, 1))
        End Get
		Set(ByVal value As System.DateTime)
			SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    
      <XmlIgnore()> _
  Public Property DeletedOnHasValue() As Boolean
     Get
         Return GetColumnValue(Of System.DateTime?)(Columns.DeletedOn).HasValue
     End Get   
     Set(ByVal value As Boolean)
        ' Same set rules as CreatedOnHasValue, applied to DeletedOn.
        If Not value Then
            SetColumnValue(Columns.DeletedOn,Nothing)
        ElseIf value And Not GetColumnValue(Of System.DateTime?)(Columns.DeletedOn).HasValue Then
            SetColumnValue(Columns.DeletedOn, New System.DateTime(1900,1,1))
        End If
    End Set
  End Property
  
    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.DeletedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.DeletedBy, value)
		End Set
    End Property
    
#End Region
    

    
    '''<summary>
    ''' Inserts a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Insert(ByVal varFk_PessoalFormacao As Integer,varEscalao As String,varHorasUtilizadas As Double,varCreatedOn As System.DateTime,varCreatedBy As String,varModifiedOn As System.DateTime,varModifiedBy As String,varDeletedOn As System.DateTime,varDeletedBy As String)
        ' A parameterless record is marked new, so Save issues an insert; the key is left for the
        ' database to generate.
        Dim item As New PessoalFormacaoHorasEscalao()
        
        ' The arguments are non-nullable, so every nullable column gets a concrete value. No
        ' column can be left null this way, and a date passed as 1900-01-01 is stored as that
        ' date.
        item.Fk_PessoalFormacao = varFk_PessoalFormacao
        item.Escalao = varEscalao
        item.HorasUtilizadas = varHorasUtilizadas
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
    
        
        ' The save is attributed to the web request's user when a request is running, and to the
        ' thread's principal otherwise, such as in a service or batch job.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub
    
     '''<summary>
    ''' Updates a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Update(ByVal varPk_PessoalFormacaoHorasEscalao As Integer,varFk_PessoalFormacao As Integer,varEscalao As String,varHorasUtilizadas As Double,varCreatedOn As System.DateTime,varCreatedBy As String,varModifiedOn As System.DateTime,varModifiedBy As String,varDeletedOn As System.DateTime,varDeletedBy As String)
        ' Builds the record from the arguments without reading the existing row, so every column
        ' is overwritten with the values passed in.
        Dim item As New PessoalFormacaoHorasEscalao()
        
        item.Pk_PessoalFormacaoHorasEscalao = varPk_PessoalFormacaoHorasEscalao
        item.Fk_PessoalFormacao = varFk_PessoalFormacao
        item.Escalao = varEscalao
        item.HorasUtilizadas = varHorasUtilizadas
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
    
        ' Clearing IsNew makes Save issue an update keyed on the primary key set above, instead of
        ' inserting a new row.
        item.IsNew = False
        
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#Region "Columns Struct"
    ''' <summary>
    ''' Returns column 0 of the schema, which relies on the order columns are added in
    ''' GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_PessoalFormacaoHorasEscalaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
     
    Public Shared ReadOnly Property Fk_PessoalFormacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
     
    Public Shared ReadOnly Property EscalaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
     
    Public Shared ReadOnly Property HorasUtilizadasColumn() As TableSchema.TableColumn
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
     
    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
     
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
    ''' <summary>
    ''' Holds the database column names used by the typed properties, and each value must match a
    ''' ColumnName set in GetTableSchema. They are shared, writable fields, so assigning one changes
    ''' the column used by every record.
    ''' </summary>
    Public Structure Columns
        
        Public x As Integer
        Public Shared Pk_PessoalFormacaoHorasEscalao As String = "PK_PessoalFormacaoHorasEscalao"
        Public Shared Fk_PessoalFormacao As String = "FK_PessoalFormacao"
        Public Shared Escalao As String = "Escalao"
        Public Shared HorasUtilizadas As String = "HorasUtilizadas"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        
    End Structure
#End Region
    
End Class
End Namespace
