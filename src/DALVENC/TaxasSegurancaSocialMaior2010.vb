' Maps the dbo TaxasSegurancaSocial_Maior2010 view, with the same seven columns as the
' TaxasSegurancaSocial table, onto SubSonic active-record objects. The record class builds one
' shared view schema on first need and registers it with the named provider, and every constructor
' builds it before defaults or loading. Values pass through GetColumnValue and SetColumnValue
' keyed by the Columns name constants, and the column accessors read the schema by position.
' Unlike the table mapping, the schema marks no column as primary key and no shared Insert or
' Update helpers are defined. The collection adds an in-memory Filter over loaded rows.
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
''' A strongly-typed collection of TaxasSegurancaSocialMaior2010 instances.
'''</summary>
<Serializable()> _
Partial Public Class TaxasSegurancaSocialMaior2010Collection
    Inherits ActiveList(Of TaxasSegurancaSocialMaior2010, TaxasSegurancaSocialMaior2010Collection)
    Public Sub New()
End Sub
''' <summary>
''' Filters an existing collection based on the set criteria. This is an in-memory filter
''' </summary>
''' <returns>TaxasSegurancaSocialMaior2010Collection</returns>
Public Function Filter() As TaxasSegurancaSocialMaior2010Collection
        ' Iterates from the last index down so removals do not shift the indexes still to be
        ' visited; a forward loop would skip the element after each removal.
        For i As Int32 = Me.Count - 1 To 0 Step -1
            Dim item As TaxasSegurancaSocialMaior2010 = Me(i)
            For Each Where As SubSonic.Where In Me.wheres
                Dim Match As Boolean = False
                ' Matches the criterion's column name to a public instance property without regard
                ' to case.
                Dim PropInfo As System.Reflection.PropertyInfo = item.GetType.GetProperty(Where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If PropInfo.CanRead Then
                    Dim PropValue As Object = PropInfo.GetValue(item, Nothing)
                    Select Case Where.Comparison
                        Case Comparison.Equals
                            ' Match is set when the row fails an Equals criterion; Object.Equals
                            ' on boxed values needs the same type as well as the same value. For
                            ' example, a criterion Privado Equals True removes a row whose Privado
                            ' reads False. A criterion of any other Comparison never removes a
                            ' row.
                            If Not Object.Equals(PropValue, Where.ParameterValue) Then Match = True
                    End Select
                End If
                ' A single failed criterion removes the row, and Exit For skips its remaining
                ' criteria.
                If Match Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
                Next
        ' The collection is pruned in place and returned, not copied.
        Return Me
    End Function
End Class
#End Region

#Region "Active Record Class"
'''<summary>
''' A class which represents the TaxasSegurancaSocial_Maior2010 view.
'''<param name="useDatabaseDefaults">If true default 'TaxasSegurancaSocialMaior2010' values would be initialized from the database schema.</param>
'''</summary>
<Serializable()> _
Public Partial Class TaxasSegurancaSocialMaior2010
    Inherits ActiveRecord(Of TaxasSegurancaSocialMaior2010)

    ''' <summary>
    ''' Creates an unsaved row with SetDefaults applied after the schema is ensured; MarkNew flags
    ''' it so Save would attempt an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' True applies ForceDefaults instead of SetDefaults; False applies neither, leaving columns
    ''' unset. The row is marked new in both cases.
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
    ''' Loads by key value. The view schema marks no column as primary key, so the key comes from
    ''' whatever the base class resolves for this schema.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
        End Sub

    ''' <summary>
    ''' Loads the row whose named column equals the value; the Columns constants give valid names.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called first by every constructor so the shared view schema exists before any instance work.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
                GetTableSchema()
        End Sub

#Region "Schema Accessor"
            Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Builds the schema on first use, so CreateQuery and the column accessors work
                ' without any instance having been constructed.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

    Private Shared Sub GetTableSchema() 
        ' Ensures the schema is built and registered with the provider only once per type.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("TaxasSegurancaSocial_Maior2010", TableType.View, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            ' ID still carries the identity flag, but unlike the table mapping it is not marked as
            ' primary key here.
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = False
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
            ' Only text column: ANSI with a 255-character limit; MaxLength 0 elsewhere is for
            ' non-text types.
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

            ' BaseSchema satisfies the Schema null check, and provider registration lets queries
            ' resolve the view by name.
            BaseSchema = schemaTable
            ' add this schema to the provider
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("TaxasSegurancaSocial_Maior2010", schemaTable)
        End If
    End Sub


#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Creates a new Query object for the TaxasSegurancaSocial_Maior2010 table.
    ''' </summary>
    ''' <returns>A new Query instance.</returns>
    Public Shared Function CreateQuery() As Query
        ' Reading Schema builds the view definition if it has not been built yet.
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
          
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
        ' A NULL reads as 0, so XML serialization writes NULL as 0; TaxaHasValue separates NULL
        ' from a stored zero.
        Return GetColumnValue(Of Double?)(Columns.Taxa).GetValueOrDefault(0)
        
        End Get
        Set 
            SetColumnValue(Columns.Taxa, Value)
        End Set
        End Property
        ''' <summary>
        ''' False stores NULL; True stores 0 only if the column is NULL, so an existing value such
        ''' as 0.5 is kept.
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
        ' NULL is flattened to 0 here; Valor1TaxaHasValue reports whether a value is present.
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
        ' NULL is flattened to 0 here; Valor2TaxaHasValue reports whether a value is present.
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
        ' Returned unchanged, so NULL comes back as Nothing rather than an empty string.
        Return GetColumnValue(Of String)(Columns.Descricao)
        
        End Get
        Set 
            SetColumnValue(Columns.Descricao, Value)
        End Set
        End Property
        
        <XmlAttribute("Privado")> _
        Public Property Privado As Boolean
        Get
        ' NULL reads as False; PrivadoHasValue set to True on a NULL column stores False, and set
        ' to False stores NULL.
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
        ' NULL reads as False; PodeMexerHasValue separates NULL from a stored False.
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




#Region "Columns Struct"
    ''' <summary>
    ''' Exact view column names used as keys by every getter and setter, and suitable for
    ''' LoadByParam and query criteria.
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
        ' Position-based lookup, valid only while GetTableSchema adds columns in this order: ID at
        ' 0 through PodeMexer at 6.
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
