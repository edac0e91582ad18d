' Maps the dbo TaxasSegurancaSocial table onto SubSonic active-record objects: an auto-increment
' ID key, three nullable doubles, a 255-character ANSI description and two nullable flags. The
' record class builds one shared table schema the first time a constructor, Schema or CreateQuery
' needs it, and registers it with the named provider. Every constructor builds that schema before
' defaults or loading run. Column values pass through GetColumnValue and SetColumnValue, keyed by
' the Columns name constants, while the column accessor properties read the schema by position.
' The collection adds an in-memory Filter, and the shared Insert and Update methods save a whole
' row under the current web or thread user name.
Option Explicit On 
Option Strict On
' ReSharper disable InconsistentNaming

Imports System
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlGeneration.Schema
Imports SubSonic
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
#Region "Collection Class"
'''<summary>
''' A strongly-typed collection of TaxasSegurancaSocial instances.
'''</summary>
<Serializable()> _
Partial Public Class TaxasSegurancaSocialCollection
    Inherits ActiveList(Of TaxasSegurancaSocial, TaxasSegurancaSocialCollection)
    Public Sub New()
End Sub
''' <summary>
''' Filters an existing collection based on the set criteria. This is an in-memory filter
''' </summary>
''' <returns>TaxasSegurancaSocialCollection</returns>
Public Function Filter() As TaxasSegurancaSocialCollection
        ' Walks backwards so that removing item i does not shift the indexes of the items still to
        ' be visited; a forward loop would skip the element after each removal.
        For i As Int32 = Me.Count - 1 To 0 Step -1
            Dim item As TaxasSegurancaSocial = Me(i)
            For Each Where As SubSonic.Where In Me.wheres
                Dim Match As Boolean = False
                ' Resolves the criterion's column name to a public instance property, ignoring
                ' case, so a criterion on "taxa" still finds the Taxa property.
                Dim PropInfo As System.Reflection.PropertyInfo = item.GetType.GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If PropInfo.CanRead Then
                    Dim PropValue As Object = PropInfo.GetValue(item, Nothing)
                    Select Case Where.Comparison
                        Case Comparison.Equals
                            ' Match really means "fails the criterion": Object.Equals compares the
                            ' boxed values, so the types must match as well as the numbers. For
                            ' example, with a criterion Taxa Equals 0.11, a row whose Taxa is 0.23
                            ' is flagged and removed. A criterion of any other Comparison leaves
                            ' Match False and never removes anything.
                            If Not Object.Equals(PropValue, Where.ParameterValue) Then Match = True
                    End Select
                End If
                ' One failed criterion is enough to drop the row, so Exit For stops checking the
                ' remaining criteria for an item that is already gone.
                If Match Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
                Next
        ' Returns the same instance it pruned in place rather than a filtered copy, so the
        ' caller's collection loses the removed rows.
        Return Me
    End Function
End Class
#End Region

#Region "Active Record Class"
'''<summary>
''' A class which represents the TaxasSegurancaSocial table.
'''<param name="useDatabaseDefaults">If true default 'TaxasSegurancaSocial' values would be initialized from the database schema.</param>
'''</summary>
<Serializable()> _
Public Partial Class TaxasSegurancaSocial
    Inherits ActiveRecord(Of TaxasSegurancaSocial)

    ''' <summary>
    ''' Builds a blank row for insertion: the schema is ensured first so SetDefaults has column
    ''' definitions to work from, and MarkNew makes a later Save insert rather than update.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is True, column values come from ForceDefaults instead of
    ''' SetDefaults; when it is False, neither runs and the columns start unset. Either way the row
    ''' is marked new.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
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
    ''' Loads an existing row by primary-key value (the ID column). Defaults are applied before the
    ''' load, so any column the load fills replaces them.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
        End Sub

    ''' <summary>
    ''' Loads the row whose named column equals columnValue. The name should be one of the Columns
    ''' constants so it matches a schema column.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, so the shared schema exists before any per-instance
    ''' column work.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
                GetTableSchema()
        End Sub

#Region "Schema Accessor"
            Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Builds the schema on first access, so shared callers such as CreateQuery and the
                ' column accessors work even if no instance has been constructed yet.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

    Private Shared Sub GetTableSchema() 
        ' The guard makes schema building happen once per type; later calls reuse BaseSchema and
        ' do not register the table with the provider a second time.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("TaxasSegurancaSocial", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            ' ID is the identity key: the database supplies its value on insert, and it is the
            ' only non-nullable column here.
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False
            schemaTable.Columns.Add(colvarId)

            Dim colvarTaxa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTaxa.ColumnName = "Taxa"
            colvarTaxa.DataType = DbType.[Double]
            colvarTaxa.MaxLength = 0
            colvarTaxa.AutoIncrement = False
            colvarTaxa.IsNullable = True
            colvarTaxa.IsPrimaryKey = False
            colvarTaxa.IsForeignKey = False
            colvarTaxa.IsReadOnly = False
            schemaTable.Columns.Add(colvarTaxa)

            Dim colvarValor1Taxa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValor1Taxa.ColumnName = "Valor1Taxa"
            colvarValor1Taxa.DataType = DbType.[Double]
            colvarValor1Taxa.MaxLength = 0
            colvarValor1Taxa.AutoIncrement = False
            colvarValor1Taxa.IsNullable = True
            colvarValor1Taxa.IsPrimaryKey = False
            colvarValor1Taxa.IsForeignKey = False
            colvarValor1Taxa.IsReadOnly = False
            schemaTable.Columns.Add(colvarValor1Taxa)

            Dim colvarValor2Taxa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValor2Taxa.ColumnName = "Valor2Taxa"
            colvarValor2Taxa.DataType = DbType.[Double]
            colvarValor2Taxa.MaxLength = 0
            colvarValor2Taxa.AutoIncrement = False
            colvarValor2Taxa.IsNullable = True
            colvarValor2Taxa.IsPrimaryKey = False
            colvarValor2Taxa.IsForeignKey = False
            colvarValor2Taxa.IsReadOnly = False
            schemaTable.Columns.Add(colvarValor2Taxa)

            Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDescricao.ColumnName = "Descricao"
            colvarDescricao.DataType = DbType.AnsiString
            ' Descricao is the only text column, ANSI (not Unicode) with a 255-character limit;
            ' the other MaxLength values of 0 are for non-text types.
            colvarDescricao.MaxLength = 255
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False
            schemaTable.Columns.Add(colvarDescricao)

            Dim colvarPrivado As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPrivado.ColumnName = "Privado"
            colvarPrivado.DataType = DbType.Boolean
            colvarPrivado.MaxLength = 0
            colvarPrivado.AutoIncrement = False
            colvarPrivado.IsNullable = True
            colvarPrivado.IsPrimaryKey = False
            colvarPrivado.IsForeignKey = False
            colvarPrivado.IsReadOnly = False
            schemaTable.Columns.Add(colvarPrivado)

            Dim colvarPodeMexer As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPodeMexer.ColumnName = "PodeMexer"
            colvarPodeMexer.DataType = DbType.Boolean
            colvarPodeMexer.MaxLength = 0
            colvarPodeMexer.AutoIncrement = False
            colvarPodeMexer.IsNullable = True
            colvarPodeMexer.IsPrimaryKey = False
            colvarPodeMexer.IsForeignKey = False
            colvarPodeMexer.IsReadOnly = False
            schemaTable.Columns.Add(colvarPodeMexer)

            ' Storing BaseSchema here is what satisfies the null check in Schema. Registering with
            ' the provider lets queries on this provider resolve the table by name.
            BaseSchema = schemaTable
            ' add this schema to the provider
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("TaxasSegurancaSocial", schemaTable)
        End If
    End Sub


#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Creates a new Query object for the TaxasSegurancaSocial table.
    ''' </summary>
    ''' <returns>A new Query instance.</returns>
    Public Shared Function CreateQuery() As Query
        ' Reading Schema here builds the table definition if needed, so a query can be created
        ' before any record exists.
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
          
        ''' <summary>
        ''' ID is the only column read as a plain Int32; every other numeric or flag column is read
        ''' as nullable and flattened.
        ''' </summary>
        <XmlAttribute("Id")> _
        Public Property Id As Int32
        Get
        Return GetColumnValue(Of Int32)(Columns.Id)
        
        End Get
        Set 
            SetColumnValue(Columns.Id, Value)
        End Set
        End Property

        <XmlAttribute("Taxa")> _
        Public Property Taxa As Double
        Get
        ' A database NULL reads as 0, so Taxa alone cannot tell NULL from a stored zero;
        ' TaxaHasValue makes that distinction. Because XML serialization uses this property, a
        ' NULL is written as 0.
        Return GetColumnValue(Of Double?)(Columns.Taxa).GetValueOrDefault(0)
        
        End Get
        Set 
            SetColumnValue(Columns.Taxa, Value)
        End Set
        End Property
        ''' <summary>
        ''' Setting this False stores NULL. Setting it True stores 0 only when the column is
        ''' currently NULL, so an existing value survives: after Taxa = 0.5, TaxaHasValue = True
        ''' leaves 0.5, but on a NULL column it yields 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TaxaHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Taxa) IsNot Nothing, True, False)
        End Get
        Set 
            If Not Value Then
                SetColumnValue(Columns.Taxa, Nothing)
            ElseIf Value AndAlso GetColumnValue(Of Double?)(Columns.Taxa) Is Nothing Then
                SetColumnValue(Columns.Taxa,0)
            End If
        End Set
        End Property
        
        <XmlAttribute("Valor1Taxa")> _
        Public Property Valor1Taxa As Double
        Get
        ' Same NULL-to-0 flattening as Taxa; Valor1TaxaHasValue tells the two apart.
        Return GetColumnValue(Of Double?)(Columns.Valor1Taxa).GetValueOrDefault(0)
        
        End Get
        Set 
            SetColumnValue(Columns.Valor1Taxa, Value)
        End Set
        End Property
        <XmlIgnore()> _
        Public Property Valor1TaxaHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Valor1Taxa) IsNot Nothing, True, False)
        End Get
        Set 
            If Not Value Then
                SetColumnValue(Columns.Valor1Taxa, Nothing)
            ElseIf Value AndAlso GetColumnValue(Of Double?)(Columns.Valor1Taxa) Is Nothing Then
                SetColumnValue(Columns.Valor1Taxa,0)
            End If
        End Set
        End Property
        
        <XmlAttribute("Valor2Taxa")> _
        Public Property Valor2Taxa As Double
        Get
        ' Same NULL-to-0 flattening; Valor2TaxaHasValue tells the two apart.
        Return GetColumnValue(Of Double?)(Columns.Valor2Taxa).GetValueOrDefault(0)
        
        End Get
        Set 
            SetColumnValue(Columns.Valor2Taxa, Value)
        End Set
        End Property
        <XmlIgnore()> _
        Public Property Valor2TaxaHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Valor2Taxa) IsNot Nothing, True, False)
        End Get
        Set 
            If Not Value Then
                SetColumnValue(Columns.Valor2Taxa, Nothing)
            ElseIf Value AndAlso GetColumnValue(Of Double?)(Columns.Valor2Taxa) Is Nothing Then
                SetColumnValue(Columns.Valor2Taxa,0)
            End If
        End Set
        End Property
        
        <XmlAttribute("Descricao")> _
        Public Property Descricao As String
        Get
        ' Returned as stored, so a NULL column comes back as Nothing, unlike the numeric and flag
        ' properties.
        Return GetColumnValue(Of String)(Columns.Descricao)
        
        End Get
        Set 
            SetColumnValue(Columns.Descricao, Value)
        End Set
        End Property
        
        <XmlAttribute("Privado")> _
        Public Property Privado As Boolean
        Get
        ' A NULL flag reads as False, the same as a stored False; PrivadoHasValue distinguishes
        ' them, and setting it True on a NULL column stores False.
        Return GetColumnValue(Of Boolean?)(Columns.Privado).GetValueOrDefault(False)
        
        End Get
        Set 
            SetColumnValue(Columns.Privado, Value)
        End Set
        End Property
        <XmlIgnore()> _
        Public Property PrivadoHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Boolean?)(Columns.Privado) IsNot Nothing, True, False)
        End Get
        Set 
            If Not Value Then
                SetColumnValue(Columns.Privado, Nothing)
            ElseIf Value AndAlso GetColumnValue(Of Boolean?)(Columns.Privado) Is Nothing Then
                SetColumnValue(Columns.Privado,false)
            End If
        End Set
        End Property
        
        <XmlAttribute("PodeMexer")> _
        Public Property PodeMexer As Boolean
        Get
        ' A NULL flag reads as False; PodeMexerHasValue tells NULL apart from a stored False.
        Return GetColumnValue(Of Boolean?)(Columns.PodeMexer).GetValueOrDefault(False)
        
        End Get
        Set 
            SetColumnValue(Columns.PodeMexer, Value)
        End Set
        End Property
        <XmlIgnore()> _
        Public Property PodeMexerHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Boolean?)(Columns.PodeMexer) IsNot Nothing, True, False)
        End Get
        Set 
            If Not Value Then
                SetColumnValue(Columns.PodeMexer, Nothing)
            ElseIf Value AndAlso GetColumnValue(Of Boolean?)(Columns.PodeMexer) Is Nothing Then
                SetColumnValue(Columns.PodeMexer,false)
            End If
        End Set
        End Property
#End Region


'''<summary>
''' Inserts a record, can be used with the Object Data Source
'''</summary>
Public Shared Sub Insert(varTaxa As Double,varValor1Taxa As Double,varValor2Taxa As Double,varDescricao As String,varPrivado As Boolean,varPodeMexer As Boolean)
    ' A new record is marked new by its constructor, so Save inserts it and the database assigns
    ' ID. Every column is assigned, so a row inserted this way never has NULL in the numeric or
    ' flag columns.
    Dim item As New TaxasSegurancaSocial()
    
        item.Taxa = varTaxa
    
        item.Valor1Taxa = varValor1Taxa
    
        item.Valor2Taxa = varValor2Taxa
    
        item.Descricao = varDescricao
    
        item.Privado = varPrivado
    
        item.PodeMexer = varPodeMexer
    
    ' The audit user name comes from the web request's user when running under ASP.NET, and from
    ' the thread's principal otherwise.
    If System.Web.HttpContext.Current IsNot Nothing Then
        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
    Else
        item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
    End If
End Sub

    '''<summary>
    ''' Updates a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Update(varId As Int32,varTaxa As Double,varValor1Taxa As Double,varValor2Taxa As Double,varDescricao As String,varPrivado As Boolean,varPodeMexer As Boolean)
        Dim item As New TaxasSegurancaSocial()
        
            ' The item is never loaded from the database: Id selects the target row and every
            ' other column is overwritten with the arguments, including any that were NULL.
            item.Id = varId
        
            item.Taxa = varTaxa
        
            item.Valor1Taxa = varValor1Taxa
        
            item.Valor2Taxa = varValor2Taxa
        
            item.Descricao = varDescricao
        
            item.Privado = varPrivado
        
            item.PodeMexer = varPodeMexer
        
        ' Clearing IsNew, which the constructor set via MarkNew, makes Save issue an update
        ' against the row with this Id instead of an insert.
        item.IsNew = false
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub



#Region "Columns Struct"
    ''' <summary>
    ''' Holds the exact database column names used as keys by every property getter and setter, and
    ''' suitable for LoadByParam and query criteria.
    ''' </summary>
    Public Structure Columns
        
        Public x As Integer
        Public Shared Id As String = "ID"
        Public Shared Taxa As String = "Taxa"
        Public Shared Valor1Taxa As String = "Valor1Taxa"
        Public Shared Valor2Taxa As String = "Valor2Taxa"
        Public Shared Descricao As String = "Descricao"
        Public Shared Privado As String = "Privado"
        Public Shared PodeMexer As String = "PodeMexer"
    End Structure
#End Region

#Region "Columns Accessor"

    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
    Get
        ' Columns are looked up by position, so these indexes only stay correct while
        ' GetTableSchema adds columns in this same order: ID at 0 through PodeMexer at 6.
        Return Schema.Columns(0)
    End Get
    End Property
    
    Public Shared ReadOnly Property TaxaColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(1)
    End Get
    End Property
    
    Public Shared ReadOnly Property Valor1TaxaColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(2)
    End Get
    End Property
    
    Public Shared ReadOnly Property Valor2TaxaColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(3)
    End Get
    End Property
    
    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(4)
    End Get
    End Property
    
    Public Shared ReadOnly Property PrivadoColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(5)
    End Get
    End Property
    
    Public Shared ReadOnly Property PodeMexerColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(6)
    End Get
    End Property

#End Region

End Class
#End Region
End Namespace
