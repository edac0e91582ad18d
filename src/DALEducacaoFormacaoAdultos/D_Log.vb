' Maps the dbo D_Log table to an ActiveRecord class named Log, working through the SubSonic
' provider registered as "SubSonicProviderEFA". It also provides a list type, LogCollection, that
' can prune its loaded rows in memory. The first constructor call or Schema read builds the
' ten-column table description while IsSchemaInitialized is False, stores it in BaseSchema and
' registers it with the provider. CreateQuery and the typed-column accessors then read that shared
' schema. Properties reach column values through the name strings in the nested Columns structure,
' while the typed-column accessors pick columns by the position in which the schema adds them.
' Insert and Update fill a fresh Log from their arguments and save it under the current web or
' thread user name.
Option Infer On

Imports System
Imports System.Collections.Generic
Imports SubSonic.DataService
Imports SubSonic.SqlQuery
Imports SubSonic
Imports System.Xml.Serialization
Imports System.Web
Imports System.Threading
Namespace LorroTix.DALEducacaoFormacaoAdultos
''' <summary>
''' Strongly-typed collection for the Log class.
''' </summary>
<Serializable()> _
Public Class LogCollection
    Inherits ActiveList(Of Log, LogCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Removes, in place, each loaded item that fails any Where condition in the inherited wheres
    ''' list, and returns this same collection so calls can be chained. Only Comparison.Equals is
    ''' tested, so a condition with any other comparison never removes anything. For example, with
    ''' the single condition Tipo Equals "Erro", items whose Tipo is "Info" or Nothing are dropped
    ''' and those with "Erro" stay.
    ''' </summary>
    Public Function Filter() As LogCollection
        ' Walks from the last index down to 0 so that removing the current item only shifts items
        ' already visited; a forward loop would skip the element that follows each removal.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As Log = Me(i)
            For Each wh As Where In wheres
                ' Reset for each condition; True means this condition rejects the current item.
                Dim setTest As Boolean = False
                ' wh.ColumnName is looked up by reflection as a public property name of Log, not
                ' as a database column name. GetProperty matches ignoring case here.
                Dim propInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If propInfo.CanRead Then
                    ' The value comes from the public getter, so a null CreatedOn, ModifiedOn or
                    ' DeletedOn is seen here as 1900-01-01, never as Nothing.
                    Dim propertyValue As Object = propInfo.GetValue(item, Nothing)
                    Select Case wh.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares type as well as content, so an Integer
                            ' property value 5 tested against a Long parameter 5 does not match,
                            ' and the item is removed.
                            If Not Object.Equals(propertyValue, wh.ParameterValue) Then
                                setTest = True
                            End If
                    End Select
                End If
                If setTest Then
                    ' The item is removed by reference, and Exit For then skips the remaining
                    ' conditions, because one failure is enough and the item is already gone.
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' Returns the same, now shorter, instance rather than a new list.
        Return Me
    End Function

End Class
''' <summary>
''' This is an ActiveRecord class which wraps the D_Log table.
''' </summary>
<Serializable()> _
Public Class Log
    Inherits ActiveRecord(Of Log)
#Region ".ctors and Default Settings"
    ''' <summary>
    ''' Constructor for a brand-new row. It builds the shared schema if needed, applies default
    ''' column values through SetDefaults, and then calls MarkNew so that a later Save inserts
    ''' instead of updating.
    ''' </summary>
    Public Sub New()
        SetSQLProps
        InitSetDefaults
        MarkNew
    End Sub
    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults. With True it calls
    ''' ForceDefaults instead, and with False it applies no defaults at all. The record is marked
    ''' new either way.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps
        If useDatabaseDefaults Then
            ForceDefaults
        End If
        MarkNew
    End Sub
    Private Sub InitSetDefaults()
        SetDefaults
    End Sub
    ''' <summary>
    ''' Loads the existing row whose primary key, PK_Log, equals keyID. Defaults are applied first,
    ''' and MarkNew is not called here.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps
        InitSetDefaults
        LoadByKey(keyID)
    End Sub
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps
        InitSetDefaults
        LoadByParam(columnName,columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, so the column list exists before any value is read or
    ''' set.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
            GetTableSchema()
    End Sub

#End Region
#Region "Schema Accessor"
    ''' <summary>
    ''' Builds the schema on first access, so shared members such as CreateQuery and the
    ''' typed-column accessors work even when no Log has been constructed yet.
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
    ''' Does its work only while IsSchemaInitialized is False. The order in which columns are added
    ''' fixes their positions, from PK_Log at 0 and Descricao at 1 up to DeletedBy at 9. The
    ''' typed-column accessors index by those positions, so inserting or reordering a column here
    ''' shifts all of them.
    ''' </summary>
    Private Shared Sub GetTableSchema()
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("D_Log", TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
            
                Dim column As TableSchema.TableColumn
            
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' PK_Log
                column = New TableSchema.TableColumn(schema)
                column.ColumnName = "PK_Log"
                column.DataType = DbType.Int32
                column.MaxLength = 0
                ' PK_Log is the only identity column and the only non-nullable one; its value is
                ' generated by the database on insert.
                column.AutoIncrement = True
                column.IsNullable = false
                column.IsPrimaryKey = true
                column.IsForeignKey = false
                column.IsReadOnly = false
                schema.Columns.Add(column)
            
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' Descricao
                column = New TableSchema.TableColumn(schema)
                column.ColumnName = "Descricao"
                column.DataType = DbType.AnsiString
                ' Descricao is non-Unicode text (DbType.AnsiString) of up to 8000 characters.
                column.MaxLength = 8000
                column.AutoIncrement = False
                column.IsNullable = true
                column.IsPrimaryKey = false
                column.IsForeignKey = false
                column.IsReadOnly = false
                schema.Columns.Add(column)
            
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' Ip
                column = New TableSchema.TableColumn(schema)
                ' The database column is "IP" in upper case while the property is Ip. Filter still
                ' resolves a condition on "IP" to the Ip property, because its reflection lookup
                ' ignores case.
                column.ColumnName = "IP"
                column.DataType = DbType.AnsiString
                column.MaxLength = 255
                column.AutoIncrement = False
                column.IsNullable = true
                column.IsPrimaryKey = false
                column.IsForeignKey = false
                column.IsReadOnly = false
                schema.Columns.Add(column)
            
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' Tipo
                column = New TableSchema.TableColumn(schema)
                column.ColumnName = "Tipo"
                column.DataType = DbType.AnsiString
                column.MaxLength = 255
                column.AutoIncrement = False
                column.IsNullable = true
                column.IsPrimaryKey = false
                column.IsForeignKey = false
                column.IsReadOnly = false
                schema.Columns.Add(column)
            
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' CreatedOn
                column = New TableSchema.TableColumn(schema)
                column.ColumnName = "CreatedOn"
                column.DataType = DbType.DateTime
                column.MaxLength = 0
                column.AutoIncrement = False
                column.IsNullable = true
                column.IsPrimaryKey = false
                column.IsForeignKey = false
                column.IsReadOnly = false
                schema.Columns.Add(column)
            
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' CreatedBy
                column = New TableSchema.TableColumn(schema)
                column.ColumnName = "CreatedBy"
                column.DataType = DbType.AnsiString
                column.MaxLength = 250
                column.AutoIncrement = False
                column.IsNullable = true
                column.IsPrimaryKey = false
                column.IsForeignKey = false
                column.IsReadOnly = false
                schema.Columns.Add(column)
            
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' ModifiedOn
                column = New TableSchema.TableColumn(schema)
                column.ColumnName = "ModifiedOn"
                column.DataType = DbType.DateTime
                column.MaxLength = 0
                column.AutoIncrement = False
                column.IsNullable = true
                column.IsPrimaryKey = false
                column.IsForeignKey = false
                column.IsReadOnly = false
                schema.Columns.Add(column)
            
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' ModifiedBy
                column = New TableSchema.TableColumn(schema)
                column.ColumnName = "ModifiedBy"
                column.DataType = DbType.AnsiString
                column.MaxLength = 250
                column.AutoIncrement = False
                column.IsNullable = true
                column.IsPrimaryKey = false
                column.IsForeignKey = false
                column.IsReadOnly = false
                schema.Columns.Add(column)
            
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' DeletedOn
                column = New TableSchema.TableColumn(schema)
                column.ColumnName = "DeletedOn"
                column.DataType = DbType.DateTime
                column.MaxLength = 0
                column.AutoIncrement = False
                column.IsNullable = true
                column.IsPrimaryKey = false
                column.IsForeignKey = false
                column.IsReadOnly = false
                schema.Columns.Add(column)
            
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' DeletedBy
                column = New TableSchema.TableColumn(schema)
                column.ColumnName = "DeletedBy"
                column.DataType = DbType.AnsiString
                column.MaxLength = 250
                column.AutoIncrement = False
                column.IsNullable = true
                column.IsPrimaryKey = false
                column.IsForeignKey = false
                column.IsReadOnly = false
                schema.Columns.Add(column)
            
                ' The Schema property tests BaseSchema for Nothing, so once this is assigned it
                ' stops calling SetSQLProps.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEFA").AddSchema("D_Log", schema)
            End If
        End Sub
    
#End Region
#Region "Query Accessor"
    ''' <summary>
    ''' Starts a SubSonic Query over the D_Log schema, building that schema first if nothing else
    ''' has.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return new Query(Schema)
    End Function
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names as shared strings. The instance field x is there because a
    ''' Visual Basic Structure must declare at least one instance member; nothing in this class
    ''' reads it.
    ''' </summary>
    Public Structure Columns
        
        Dim x As Integer
        
        Public Shared Pk_Log As String = "PK_Log"
        Public Shared Descricao As String = "Descricao"
        Public Shared Ip As String = "IP"
        Public Shared Tipo As String = "Tipo"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        
    End Structure
#End Region
#Region "Properties"
    
    ''' <summary>
    ''' Setting Pk_Log on a new object is how Update points a save at an existing row.
    ''' </summary>
    <XmlAttribute("Pk_Log")> _
    Public Property Pk_Log() As Integer 
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Log)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Pk_Log, value)
        End Set
    End Property
    
    <XmlAttribute("Descricao")> _
    Public Property Descricao() As String 
        Get
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property
    
    <XmlAttribute("Ip")> _
    Public Property Ip() As String 
        Get
            Return GetColumnValue(Of String)(Columns.Ip)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Ip, value)
        End Set
    End Property
    
    <XmlAttribute("Tipo")> _
    Public Property Tipo() As String 
        Get
            Return GetColumnValue(Of String)(Columns.Tipo)
        End Get
        Set(value As String)
            SetColumnValue(Columns.Tipo, value)
        End Set
    End Property
    
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null CreatedOn is returned as 1900-01-01, so this getter alone cannot tell a
            ' missing date from a stored 1900-01-01; CreatedOnHasValue can.
            Dim result = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    ''' <summary>
    ''' Kept out of XML serialization. Setting False clears the column to Nothing. Setting True
    ''' writes 1900-01-01 only when the column is empty and leaves an existing date untouched.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
           Return Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
        End Get
        Set(value As Boolean)
            Dim result = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If not value Then
                'unload the property
               SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value and Not result.HasValue Then
                'load default value
               SetColumnValue(Columns.CreatedOn, new DateTime(1900, 1, 1))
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
            ' Same null handling as CreatedOn: an empty ModifiedOn reads as 1900-01-01.
            Dim result = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
    ''' <summary>
    ''' False empties ModifiedOn, and True fills it with 1900-01-01 only if it has no value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
           Return Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
        End Get
        Set(value As Boolean)
            Dim result = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If not value Then
                'unload the property
               SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value and Not result.HasValue Then
                'load default value
               SetColumnValue(Columns.ModifiedOn, new DateTime(1900, 1, 1))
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
    
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            ' An empty DeletedOn also reads as 1900-01-01; DeletedOnHasValue reports whether a
            ' date is actually stored.
            Dim result = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
           Return Not GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing
        End Get
        Set(value As Boolean)
            Dim result = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If not value Then
                'unload the property
               SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value and Not result.HasValue Then
                'load default value
               SetColumnValue(Columns.DeletedOn, new DateTime(1900, 1, 1))
            End If
        End Set
    End Property
    
    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String 
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property
    
#End Region
#Region "Shared Functions"
    '''<summary>
    ''' Inserts a record, can be used with the Object Query Builder
    '''</summary>
    Public Shared Sub Insert(varDescricao as String,varIp as String,varTipo as String,varCreatedOn as DateTime,varCreatedBy as String,varModifiedOn as DateTime,varModifiedBy as String,varDeletedOn as DateTime,varDeletedBy as String)
        ' The date parameters are plain DateTime, so every row inserted this way gets a value in
        ' CreatedOn, ModifiedOn and DeletedOn, never null. PK_Log is not set; the database
        ' generates it.
        Dim item as New Log()
        
        item.Descricao = varDescricao
        
        item.Ip = varIp
        
        item.Tipo = varTipo
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.DeletedOn = varDeletedOn
        
        item.DeletedBy = varDeletedBy
        
        ' Save receives the web request's user name when an HttpContext exists, and otherwise the
        ' name of the principal on the current thread.
        if HttpContext.Current IsNot Nothing then
        item.Save(HttpContext.Current.User.Identity.Name)
        Else
        item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    '''<summary>
    ''' Updates a record, can be used with the Object Query Builder
    '''</summary>
    Public Shared Sub Update(varPk_Log as Integer,varDescricao as String,varIp as String,varTipo as String,varCreatedOn as DateTime,varCreatedBy as String,varModifiedOn as DateTime,varModifiedBy as String,varDeletedOn as DateTime,varDeletedBy as String)
        ' The constructor marks this object new; setting IsNew to False below makes Save update
        ' the row with key varPk_Log instead of inserting. All nine other columns are overwritten
        ' from the arguments.
        Dim item as New Log()
        
               item.Pk_Log = varPk_Log
        
        item.Descricao = varDescricao
        
        item.Ip = varIp
        
        item.Tipo = varTipo
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.DeletedOn = varDeletedOn
        
        item.DeletedBy = varDeletedBy
        
        item.IsNew = False
        
        if HttpContext.Current IsNot Nothing then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region
#Region "Typed Columns"
    
        
    ''' <summary>
    ''' Index 0 is PK_Log because it is the first column added in GetTableSchema; each accessor
    ''' below relies on that same build order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_LogColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
        
    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
        
    Public Shared ReadOnly Property IpColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
        
    Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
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
    
        
    ''' <summary>
    ''' Index 9, the last of the ten columns added.
    ''' </summary>
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
#End Region
End Class
End Namespace
