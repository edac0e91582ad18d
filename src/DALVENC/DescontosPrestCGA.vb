' Maps one database table of fourteen columns to a SubSonic ActiveRecord class, with a matching
' list class for sets of rows. GetTableSchema builds the table schema the first time it is needed,
' stores it in BaseSchema and registers it with the named provider. Every constructor, the Schema
' property, CreateQuery and the typed column accessors all lead back to that one schema. The
' properties read and write column values by the names in the Columns structure and turn database
' nulls into fixed defaults, while the paired HasValue properties report and set the null state.
' The shared Insert and Update methods fill a fresh record from their arguments and save it under
' the current user's name.
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALVENC
'''<summary>
''' Strongly-typed collection for the DescontosPrestCGA class.
'''</summary>
<Serializable()> _
Public Class DescontosPrestCGACollection
    Inherits ActiveList(Of DescontosPrestCGA, DescontosPrestCGACollection)
    Public Sub New()
    End Sub

     ''' <summary>
     ''' Removes, in place, every loaded item that fails one of the list's Equals conditions, and
     ''' keeps the rest. For example, with one condition Mes = 5 and loaded items whose Mes values
     ''' are 5, 3 and 5, only the item with 3 is removed. Conditions with any other comparison never
     ''' cause a removal.
     ''' </summary>
     Public Function Filter() As DescontosPrestCGACollection
        ' Walks from the last index down to 0, so removing the item at i only shifts items that
        ' have already been checked. A forward loop would skip the item that slides into the
        ' removed slot.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As DescontosPrestCGA = Me(i)
            For Each col As SubSonic.Where In Me.wheres
                ' The flag is reset for each condition, so an item is removed as soon as any
                ' single condition fails for it.
                Dim remove As Boolean = False
                ' The property is looked up on the item's runtime type with case ignored, so the
                ' column name "ID" finds the Id property. The match is by property name, not by
                ' database column.
                Dim p As PropertyInfo = item.GetType().GetProperty(col.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If p.CanRead Then
                    Dim itemValue As Object = p.GetValue(item, Nothing)
                    ' Only SubSonic.Comparison.Equals is tested. For every other comparison remove
                    ' stays False, so that condition keeps the item.
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares the boxed values, including their types. An
                            ' Integer 5 from Mes against a Long 5 parameter compares unequal, and
                            ' that item would be removed.
                            If Not Object.Equals(itemValue, col.ParameterValue) Then remove = True
                    End Select
                End If
                If remove Then
                    ' Removing at i is safe here because the loop has already passed every higher
                    ' index. Exit For then stops testing more conditions against an item that is
                    ' no longer in the list.
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' Returns the same list instance, now trimmed, rather than a new collection.
        Return Me
    End Function

End Class
''' <summary>
''' This is an ActiveRecord class which wraps the DescontosPrestCGA table.
''' </summary>
<Serializable()> _
Public Class DescontosPrestCGA
    Inherits ActiveRecord(Of DescontosPrestCGA)
    
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Builds a new, unsaved record. Defaults are applied before MarkNew, so a later Save inserts a
    ''' row rather than updating one.
    ''' </summary>
    Public Sub New()
      SetSQLProps
      InitSetDefaults
      MarkNew
    End Sub

    
    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults. Passing True applies
    ''' the schema's database defaults through ForceDefaults; passing False leaves the columns
    ''' without any defaults, and the record is still marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
      SetSQLProps
      If useDatabaseDefaults Then
          ForceDefaults
      End If
      MarkNew
    End Sub

    ''' <summary>
    ''' Thin wrapper so the loading and parameterless constructors share the same default step
    ''' before they load or mark the record.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults
    End Sub
    
    ''' <summary>
    ''' Defaults are set first and then replaced by the row whose primary key (ID) matches keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
      SetSQLProps
      InitSetDefaults
      LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads by a single column match, for example Columns.Mes with 5. Defaults are applied first,
    ''' so any column the load does not fill keeps its default.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps
        InitSetDefaults
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Called at the start of every constructor. It costs little after the first call because
    ''' GetTableSchema returns at once once the schema is initialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema
    End Sub
    
#End Region
    
#Region "Schema and Query Accessor"
	''' <summary>
	''' Lazy accessor: the first read builds the schema through SetSQLProps, and later reads return
	''' the cached BaseSchema. CreateQuery and all typed column properties go through here, so they
	''' work even before any record has been constructed.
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
    ''' Builds the column list once. The order of the Add calls below fixes each column's index,
    ''' which the typed column properties further down rely on.
    ''' </summary>
    Private Shared Sub GetTableSchema()         
        If Not IsSchemaInitialized Then        
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("DescontosPrestCGA", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            ' The schema is bound to the provider named SubSonicProviderVencimentosP. The same
            ' name is used when registering the schema at the end of this method, and the two must
            ' stay equal.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            
            Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' ID is the only key: auto-increment, never null, so the database supplies its value
			' on insert and the Id property reads it as a plain Integer.
			colvarId.ColumnName = "ID"
			colvarId.DataType = DbType.Int32
			colvarId.MaxLength = 0
			colvarId.AutoIncrement = True
			colvarId.IsNullable = False
			colvarId.IsPrimaryKey = True
			colvarId.IsForeignKey = False
			colvarId.IsReadOnly = False			
			' Added first, so ID is Columns(0) and IdColumn returns it.
			schema.Columns.Add(colvarId)
			
			' Nullable Int32 with no foreign key flag, so the schema records no relation to
			' another table for it.
			Dim colvarIDVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarIDVencimento.ColumnName = "IDVencimento"
			colvarIDVencimento.DataType = DbType.Int32
			colvarIDVencimento.MaxLength = 0
			colvarIDVencimento.AutoIncrement = False
			colvarIDVencimento.IsNullable = True
			colvarIDVencimento.IsPrimaryKey = False
			colvarIDVencimento.IsForeignKey = False
			colvarIDVencimento.IsReadOnly = False			
			schema.Columns.Add(colvarIDVencimento)
			
			' Mes, Ano, NumPrestacao and TotalPrestacao follow as nullable Int32 columns at
			' indexes 2 to 5. Their properties read a null as 0.
			Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarMes.ColumnName = "Mes"
			colvarMes.DataType = DbType.Int32
			colvarMes.MaxLength = 0
			colvarMes.AutoIncrement = False
			colvarMes.IsNullable = True
			colvarMes.IsPrimaryKey = False
			colvarMes.IsForeignKey = False
			colvarMes.IsReadOnly = False			
			schema.Columns.Add(colvarMes)
			
			Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAno.ColumnName = "Ano"
			colvarAno.DataType = DbType.Int32
			colvarAno.MaxLength = 0
			colvarAno.AutoIncrement = False
			colvarAno.IsNullable = True
			colvarAno.IsPrimaryKey = False
			colvarAno.IsForeignKey = False
			colvarAno.IsReadOnly = False			
			schema.Columns.Add(colvarAno)
			
			Dim colvarNumPrestacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNumPrestacao.ColumnName = "NumPrestacao"
			colvarNumPrestacao.DataType = DbType.Int32
			colvarNumPrestacao.MaxLength = 0
			colvarNumPrestacao.AutoIncrement = False
			colvarNumPrestacao.IsNullable = True
			colvarNumPrestacao.IsPrimaryKey = False
			colvarNumPrestacao.IsForeignKey = False
			colvarNumPrestacao.IsReadOnly = False			
			schema.Columns.Add(colvarNumPrestacao)
			
			Dim colvarTotalPrestacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarTotalPrestacao.ColumnName = "TotalPrestacao"
			colvarTotalPrestacao.DataType = DbType.Int32
			colvarTotalPrestacao.MaxLength = 0
			colvarTotalPrestacao.AutoIncrement = False
			colvarTotalPrestacao.IsNullable = True
			colvarTotalPrestacao.IsPrimaryKey = False
			colvarTotalPrestacao.IsForeignKey = False
			colvarTotalPrestacao.IsReadOnly = False			
			schema.Columns.Add(colvarTotalPrestacao)
			
			' Nullable Boolean at index 6. Its property reads a null as False, so the HasValue
			' property is the only way to tell a null apart from False.
			Dim colvarAcumular As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAcumular.ColumnName = "Acumular"
			colvarAcumular.DataType = DbType.Boolean
			colvarAcumular.MaxLength = 0
			colvarAcumular.AutoIncrement = False
			colvarAcumular.IsNullable = True
			colvarAcumular.IsPrimaryKey = False
			colvarAcumular.IsForeignKey = False
			colvarAcumular.IsReadOnly = False			
			schema.Columns.Add(colvarAcumular)
			
			' Nullable Double at index 7. A null reads as 0 through ValorTotal.
			Dim colvarValorTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarValorTotal.ColumnName = "ValorTotal"
			colvarValorTotal.DataType = DbType.Double
			colvarValorTotal.MaxLength = 0
			colvarValorTotal.AutoIncrement = False
			colvarValorTotal.IsNullable = True
			colvarValorTotal.IsPrimaryKey = False
			colvarValorTotal.IsForeignKey = False
			colvarValorTotal.IsReadOnly = False			
			schema.Columns.Add(colvarValorTotal)
			
			' The three date columns (CreatedOn, ModifiedOn, DeletedOn) are nullable, and their
			' properties read a null as 1 January 1900.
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
			
			' The three name columns are AnsiString with MaxLength 100, and their properties
			' return the stored value with no substitute for null.
			Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarCreatedBy.ColumnName = "CreatedBy"
			colvarCreatedBy.DataType = DbType.AnsiString
			colvarCreatedBy.MaxLength = 100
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
			colvarModifiedBy.MaxLength = 100
			colvarModifiedBy.AutoIncrement = False
			colvarModifiedBy.IsNullable = True
			colvarModifiedBy.IsPrimaryKey = False
			colvarModifiedBy.IsForeignKey = False
			colvarModifiedBy.IsReadOnly = False			
			schema.Columns.Add(colvarModifiedBy)
			
			Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDeletedOn.ColumnName = "DeletedOn"
			colvarDeletedOn.DataType = DbType.DateTime
			colvarDeletedOn.MaxLength = 0
			colvarDeletedOn.AutoIncrement = False
			colvarDeletedOn.IsNullable = True
			colvarDeletedOn.IsPrimaryKey = False
			colvarDeletedOn.IsForeignKey = False
			colvarDeletedOn.IsReadOnly = False			
			schema.Columns.Add(colvarDeletedOn)
			
			Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDeletedBy.ColumnName = "DeletedBy"
			colvarDeletedBy.DataType = DbType.AnsiString
			colvarDeletedBy.MaxLength = 100
			colvarDeletedBy.AutoIncrement = False
			colvarDeletedBy.IsNullable = True
			colvarDeletedBy.IsPrimaryKey = False
			colvarDeletedBy.IsForeignKey = False
			colvarDeletedBy.IsReadOnly = False			
			schema.Columns.Add(colvarDeletedBy)
			
            ' Schema tests BaseSchema for Nothing, so once this is set the lazy path in Schema
            ' stops calling SetSQLProps.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("DescontosPrestCGA",schema)
        End If
    End Sub
    
    ''' <summary>
    ''' Returns a query over this table. It reads Schema, so it works before any record has been
    ''' created.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
    
#End Region
    
#Region "Props"
  
    ''' <summary>
    ''' ID is declared non-nullable, so its value is read directly as an Integer with no null
    ''' handling.
    ''' </summary>
    <XmlAttribute("Id")> _
    Public Property Id() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id, value)
        End Set
    End Property
      
    ''' <summary>
    ''' A database null comes back as 0, so callers cannot tell null from a stored 0 here.
    ''' IDVencimentoHasValue makes that distinction.
    ''' </summary>
    <XmlAttribute("IDVencimento")> _
    Public Property IDVencimento() As Integer
        Get
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Always stores a value, so this setter can never write null; only
            ' IDVencimentoHasValue = False can.
            SetColumnValue(Columns.IDVencimento, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Returns true if the IDVencimento property in the database is not null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IDVencimentoHasValue() As Boolean
        Get
            ' True only when the column holds a value; a stored 0 still counts as having one.
            If (Not GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento).HasValue) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read first so that setting True can tell whether a value
            ' already exists.
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
            If (Not value) Then
                ' False always clears the column to null, whatever it held.
                SetColumnValue(Columns.IDVencimento, CType(Nothing, Nullable(Of Integer)))
            Else
                ' True only fills a null with 0 and leaves an existing value alone. For example,
                ' with 7 stored, setting True keeps 7; with null stored, it writes 0.
                If (value And Not prop.HasValue) Then
                    SetColumnValue(Columns.IDVencimento, 0)
                End If
            End If
        End Set
    End Property    
    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            ' Same pattern as IDVencimento: a null month reads as 0, which is outside 1 to 12, but
            ' only MesHasValue can confirm that the column is null.
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Returns true if the Mes property in the database is not null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property MesHasValue() As Boolean
        Get
            If (Not GetColumnValue(Of Nullable(Of Integer))(Columns.Mes).HasValue) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
            If (Not value) Then
                SetColumnValue(Columns.Mes, CType(Nothing, Nullable(Of Integer)))
            Else
                ' Setting True on a null Mes writes 0, not a valid month, so callers that need a
                ' real month must assign Mes afterwards.
                If (value And Not prop.HasValue) Then
                    SetColumnValue(Columns.Mes, 0)
                End If
            End If
        End Set
    End Property    
    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            ' A null year reads as 0.
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Returns true if the Ano property in the database is not null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoHasValue() As Boolean
        Get
            If (Not GetColumnValue(Of Nullable(Of Integer))(Columns.Ano).HasValue) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
            If (Not value) Then
                SetColumnValue(Columns.Ano, CType(Nothing, Nullable(Of Integer)))
            Else
                If (value And Not prop.HasValue) Then
                    SetColumnValue(Columns.Ano, 0)
                End If
            End If
        End Set
    End Property    
    <XmlAttribute("NumPrestacao")> _
    Public Property NumPrestacao() As Integer
        Get
            ' A null NumPrestacao reads as 0, and a null TotalPrestacao below also reads as 0.
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumPrestacao)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumPrestacao, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Returns true if the NumPrestacao property in the database is not null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumPrestacaoHasValue() As Boolean
        Get
            If (Not GetColumnValue(Of Nullable(Of Integer))(Columns.NumPrestacao).HasValue) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumPrestacao)
            If (Not value) Then
                SetColumnValue(Columns.NumPrestacao, CType(Nothing, Nullable(Of Integer)))
            Else
                If (value And Not prop.HasValue) Then
                    SetColumnValue(Columns.NumPrestacao, 0)
                End If
            End If
        End Set
    End Property    
    <XmlAttribute("TotalPrestacao")> _
    Public Property TotalPrestacao() As Integer
        Get
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TotalPrestacao)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TotalPrestacao, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Returns true if the TotalPrestacao property in the database is not null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property TotalPrestacaoHasValue() As Boolean
        Get
            If (Not GetColumnValue(Of Nullable(Of Integer))(Columns.TotalPrestacao).HasValue) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TotalPrestacao)
            If (Not value) Then
                SetColumnValue(Columns.TotalPrestacao, CType(Nothing, Nullable(Of Integer)))
            Else
                If (value And Not prop.HasValue) Then
                    SetColumnValue(Columns.TotalPrestacao, 0)
                End If
            End If
        End Set
    End Property    
    ''' <summary>
    ''' A null Acumular reads as False, the same value as a stored False.
    ''' </summary>
    <XmlAttribute("Acumular")> _
    Public Property Acumular() As Boolean
        Get
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Acumular)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Acumular, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Returns true if the Acumular property in the database is not null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AcumularHasValue() As Boolean
        Get
            If (Not GetColumnValue(Of Nullable(Of Boolean))(Columns.Acumular).HasValue) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Acumular)
            If (Not value) Then
                SetColumnValue(Columns.Acumular, CType(Nothing, Nullable(Of Boolean)))
            Else
                ' Setting True on a null column stores False. The HasValue flag then becomes True
                ' while Acumular still reads False.
                If (value And Not prop.HasValue) Then
                    SetColumnValue(Columns.Acumular, False)
                End If
            End If
        End Set
    End Property    
    <XmlAttribute("ValorTotal")> _
    Public Property ValorTotal() As Double
        Get
            ' A null ValorTotal reads as 0.0.
            Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotal)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorTotal, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Returns true if the ValorTotal property in the database is not null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValorTotalHasValue() As Boolean
        Get
            If (Not GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotal).HasValue) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotal)
            If (Not value) Then
                SetColumnValue(Columns.ValorTotal, CType(Nothing, Nullable(Of Double)))
            Else
                If (value And Not prop.HasValue) Then
                    ' Fills a null with 0, which widens to the Double 0.0 inside the stored column
                    ' value.
                    SetColumnValue(Columns.ValorTotal, 0)
                End If
            End If
        End Set
    End Property    
    ''' <summary>
    ''' 1 January 1900 stands in for a null CreatedOn. For example, a row with no creation date
    ''' reads as that date, and CreatedOnHasValue returns False.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            Dim prop As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If Not prop.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Returns true if the CreatedOn property in the database is not null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If (Not GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).HasValue) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If (Not value) Then
                SetColumnValue(Columns.CreatedOn, CType(Nothing, Nullable(Of Date)))
            Else
                If (value And Not prop.HasValue) Then
                    ' Setting True on a null date writes the same 1900-01-01 value the getter uses
                    ' for null. After that, the column is no longer null even though the date
                    ' reads the same.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property    
    ''' <summary>
    ''' No default is substituted, so a null CreatedBy comes back as Nothing.
    ''' </summary>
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
    Public Property ModifiedOn() As Date
        Get
            Dim prop As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If Not prop.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Returns true if the ModifiedOn property in the database is not null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If (Not GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).HasValue) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If (Not value) Then
                SetColumnValue(Columns.ModifiedOn, CType(Nothing, Nullable(Of Date)))
            Else
                If (value And Not prop.HasValue) Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property    
    ''' <summary>
    ''' A null ModifiedBy is returned as Nothing.
    ''' </summary>
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
      
    ''' <summary>
    ''' A null DeletedOn reads as 1900-01-01.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As Date
        Get
            Dim prop As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
            If Not prop.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
      
    ''' <summary>
    ''' Returns true if the DeletedOn property in the database is not null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            If (Not GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn).HasValue) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
            If (Not value) Then
                SetColumnValue(Columns.DeletedOn, CType(Nothing, Nullable(Of Date)))
            Else
                If (value And Not prop.HasValue) Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property    
    ''' <summary>
    ''' A null DeletedBy is returned as Nothing.
    ''' </summary>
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
    


#Region "Shared Finders"

#End Region

#Region "Shared Bulk Insert"
    
#End Region
    
#Region "Shared Update"
    
#End Region

#Region "Shared DMLs"
    
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varIDVencimento As Integer,ByVal varMes As Integer,ByVal varAno As Integer,ByVal varNumPrestacao As Integer,ByVal varTotalPrestacao As Integer,ByVal varAcumular As Boolean,ByVal varValorTotal As Double,ByVal varCreatedOn As Date,ByVal varCreatedBy As String,ByVal varModifiedOn As Date,ByVal varModifiedBy As String,ByVal varDeletedOn As Date,ByVal varDeletedBy As String)
        ' The parameterless constructor marks the record new and applies defaults, which the
        ' assignments below then overwrite. Because every argument is a non-nullable type, Insert
        ' cannot store null in any column: a 0 or an empty Date argument is saved as that value.
        Dim item As DescontosPrestCGA = New DescontosPrestCGA()
        
        item.IDVencimento = varIDVencimento
        
        item.Mes = varMes
        
        item.Ano = varAno
        
        item.NumPrestacao = varNumPrestacao
        
        item.TotalPrestacao = varTotalPrestacao
        
        item.Acumular = varAcumular
        
        item.ValorTotal = varValorTotal
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.DeletedOn = varDeletedOn
        
        item.DeletedBy = varDeletedBy
        
	    ' Outside an ASP.NET request, HttpContext.Current is Nothing, so the thread's principal
	    ' supplies the user name passed to Save. Inside a request, the request's user is used
	    ' instead.
	    If System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        End If
    End Sub
    
    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varId As Integer,ByVal varIDVencimento As Integer,ByVal varMes As Integer,ByVal varAno As Integer,ByVal varNumPrestacao As Integer,ByVal varTotalPrestacao As Integer,ByVal varAcumular As Boolean,ByVal varValorTotal As Double,ByVal varCreatedOn As Date,ByVal varCreatedBy As String,ByVal varModifiedOn As Date,ByVal varModifiedBy As String,ByVal varDeletedOn As Date,ByVal varDeletedBy As String)
        ' Builds the record from the arguments instead of loading it, so the arguments supply the
        ' whole row. Any column the caller omits is overwritten with whatever value was passed.
        Dim item As DescontosPrestCGA = New DescontosPrestCGA()
        
        ' Id must name the row to change. Assigning it is what ties this in-memory record to that
        ' row.
        item.Id = varId
        
        item.IDVencimento = varIDVencimento
        
        item.Mes = varMes
        
        item.Ano = varAno
        
        item.NumPrestacao = varNumPrestacao
        
        item.TotalPrestacao = varTotalPrestacao
        
        item.Acumular = varAcumular
        
        item.ValorTotal = varValorTotal
        
        item.CreatedOn = varCreatedOn
        
        item.CreatedBy = varCreatedBy
        
        item.ModifiedOn = varModifiedOn
        
        item.ModifiedBy = varModifiedBy
        
        item.DeletedOn = varDeletedOn
        
        item.DeletedBy = varDeletedBy
        
        ' Clears the new flag that the constructor set, so Save treats the record as an existing
        ' row rather than inserting it.
        item.IsNew = False
        
	    ' Same user-name choice as in Insert, so both methods record the same identity in the same
	    ' way.
	    If System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        End If
    End Sub
    
#End Region

#Region "Typed Columns"
    
    ''' <summary>
    ''' Each typed column property reads by position, so it depends on the Add order in
    ''' GetTableSchema. For example, ValorTotal is the eighth column added and therefore Columns(7);
    ''' reordering the adds would return the wrong columns.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property NumPrestacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property TotalPrestacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property AcumularColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property ValorTotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    
    ''' <summary>
    ''' DeletedBy is the last of the fourteen columns added, at index 13.
    ''' </summary>
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names used by every property accessor and usable as LoadByParam names. Each
    ''' value must match the name given in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        
        ''' <summary>
        ''' A Visual Basic Structure needs at least one instance member, and this field fills that
        ''' role, since every name below is Shared.
        ''' </summary>
        Dim x As Integer
        
        ''' <summary>
        ''' Spelled "ID" to match the database column. Filter still finds the Id property because
        ''' its lookup ignores case.
        ''' </summary>
        Public Shared Id As String = "ID"
        
        Public Shared IDVencimento As String = "IDVencimento"
        
        Public Shared Mes As String = "Mes"
        
        Public Shared Ano As String = "Ano"
        
        Public Shared NumPrestacao As String = "NumPrestacao"
        
        Public Shared TotalPrestacao As String = "TotalPrestacao"
        
        Public Shared Acumular As String = "Acumular"
        
        Public Shared ValorTotal As String = "ValorTotal"
        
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
