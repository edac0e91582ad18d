' Maps the dbo table ME_RegistoManualEntradaSaida to an active-record class, and provides list
' types whose Filter method narrows items already loaded in memory. Each RegistoManualEntradaSaida
' constructor first builds the shared table schema once and registers it with the
' SubSonicProviderGallerex provider. After that, the typed properties read and write column values
' by the names in the Columns structure, and the ...Column properties return schema columns by
' position. Nullable columns appear as plain values that use a placeholder for null, each with a
' companion HasValue flag. The shared Insert and Update methods fill a fresh item from their
' arguments and save it under the current web or thread user name.
Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Web
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE

#Region "RegistoManualEntradaSaidaCollection"
''' <summary>
''' List of RegistoManualEntradaSaida records, with Filter working purely in memory on the items
''' already in the list and never querying the database again.
''' </summary>
<Serializable()> _
Public Class RegistoManualEntradaSaidaCollection
Inherits ActiveList(Of RegistoManualEntradaSaida, RegistoManualEntradaSaidaCollection)
Public Sub New()
End Sub
    ''' <summary>
    ''' Narrows the list in place by the entries in wheres and returns this same instance, not a
    ''' copy. Only items whose property equals the value of every Equals filter survive; an empty
    ''' wheres leaves every item in place.
    ''' </summary>
    Public Function Filter() As RegistoManualEntradaSaidaCollection 
        ' Walks backwards so that removing item i cannot shift the positions of items i-1 down to
        ' 0 that are still to be visited; a forward loop would skip the element after each
        ' removal.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As RegistoManualEntradaSaida = Me(i)
            ' Each filter is matched against a property found by reflection, so w.ColumnName must
            ' equal a readable property name of the item, ignoring case, because
            ' GetProperty is called with BindingFlags.IgnoreCase.
            For Each w As Where In Me.wheres
                ' Ends True when the item fails this filter, which marks the item for removal.
                Dim isMatch As Boolean = False
                ' If no public instance property has this name, GetProperty gives Nothing, and
                ' reading CanRead on the next line then throws a NullReferenceException instead of
                ' skipping the filter.
                Dim _msp As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If _msp.CanRead Then
                    Dim val As Object = _msp.GetValue(item, Nothing)
                    ' Only Comparison.Equals is handled; any other comparison leaves isMatch
                    ' False, so such filters never remove anything.
                    Select Case w.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares boxed values by type as well as value. For
                            ' example, a filter value of Integer 5 against a Double Quantidade of
                            ' 5.0 counts as different, and the item is removed. Nullable columns
                            ' read back as placeholders, so a filter value of Nothing never equals
                            ' them.
                            If Not Object.Equals(val, w.ParameterValue) Then
                                isMatch = True
                            End If
                    End Select
                End If
                If isMatch Then
                    ' The item is already gone, so Exit For stops checking it against the
                    ' remaining filters and moves on to the next index.
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class
#End Region

#Region "RegistoManualEntradaSaida ActiveRecord"
''' <summary>
''' One row of ME_RegistoManualEntradaSaida. Values are held by the ActiveRecord base under column
''' names and exposed through typed properties, and the shared schema must exist before any of them
''' is touched.
''' </summary>
<Serializable()> _
Public Class RegistoManualEntradaSaida
    Inherits ActiveRecord(Of RegistoManualEntradaSaida)
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' New record with SetDefaults applied and marked new, so Save inserts it.
    ''' </summary>
    Public Sub New()
       SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
	
    ''' <summary>
    ''' With True, defaults are taken through ForceDefaults. With False, neither ForceDefaults nor
    ''' SetDefaults runs, unlike the parameterless constructor; the record is still marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
	    if useDatabaseDefaults then
		    ForceDefaults()
		end if
        MarkNew()
    End Sub
    ''' <summary>
    ''' Wraps SetDefaults so the constructors share one call.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Applies defaults and then loads the row whose primary key equals keyID, so loaded column
    ''' values replace the defaults. This constructor does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
	    InitSetDefaults()
        LoadByKey( keyID )
    End Sub
	 
    ''' <summary>
    ''' Like the key constructor, but the row is found by matching columnName to columnValue.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
	
    ''' <summary>
    ''' Each constructor calls this first, so the table schema is built and registered before any
    ''' column value is read or written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
		GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
	''' <summary>
	''' Builds the schema lazily on first use, so shared callers such as CreateQuery or the
	''' ...Column properties work even before any instance exists.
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
    ''' Runs its body only while IsSchemaInitialized is False, so repeated constructor calls reuse
    ''' the one table. The order of the Columns.Add calls below fixes the indexes 0 to 12 that the
    ''' ...Column properties rely on; reordering them silently changes which column those properties
    ''' return.
    ''' </summary>
    Private Shared Sub GetTableSchema()							
        If not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("ME_RegistoManualEntradaSaida", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'column declarations
			
            Dim colvarPkRegistoManualEntradaSaida As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPkRegistoManualEntradaSaida.ColumnName = "PK_RegistoManualEntradaSaida"
            colvarPkRegistoManualEntradaSaida.DataType = DbType.Int32
            colvarPkRegistoManualEntradaSaida.MaxLength = 0
            ' The key is auto-increment, so Insert never sets it and the database assigns it.
            colvarPkRegistoManualEntradaSaida.AutoIncrement = True
            colvarPkRegistoManualEntradaSaida.IsNullable = False
            colvarPkRegistoManualEntradaSaida.IsPrimaryKey = True
            colvarPkRegistoManualEntradaSaida.IsForeignKey = False
            colvarPkRegistoManualEntradaSaida.IsReadOnly = False
            
                schemaTable.Columns.Add(colvarPkRegistoManualEntradaSaida)
				
            Dim colvarDataMovimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDataMovimento.ColumnName = "DataMovimento"
            colvarDataMovimento.DataType = DbType.DateTime
            colvarDataMovimento.MaxLength = 0
            colvarDataMovimento.AutoIncrement = False
            colvarDataMovimento.IsNullable = True
            colvarDataMovimento.IsPrimaryKey = False
            colvarDataMovimento.IsForeignKey = False
            colvarDataMovimento.IsReadOnly = False
            
                schemaTable.Columns.Add(colvarDataMovimento)
				
            Dim colvarFkManualUnused As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkManualUnused.ColumnName = "FK_Manual_Unused"
            colvarFkManualUnused.DataType = DbType.Int32
            colvarFkManualUnused.MaxLength = 0
            colvarFkManualUnused.AutoIncrement = False
            colvarFkManualUnused.IsNullable = True
            colvarFkManualUnused.IsPrimaryKey = False
            colvarFkManualUnused.IsForeignKey = False
            colvarFkManualUnused.IsReadOnly = False
            
                schemaTable.Columns.Add(colvarFkManualUnused)
				
            Dim colvarTipoMovimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarTipoMovimento.ColumnName = "TipoMovimento"
            ' TipoMovimento is a non-Unicode string of at most 50 characters; CreatedBy,
            ' ModifiedBy and DeletedBy below allow 250.
            colvarTipoMovimento.DataType = DbType.AnsiString
            colvarTipoMovimento.MaxLength = 50
            colvarTipoMovimento.AutoIncrement = False
            colvarTipoMovimento.IsNullable = True
            colvarTipoMovimento.IsPrimaryKey = False
            colvarTipoMovimento.IsForeignKey = False
            colvarTipoMovimento.IsReadOnly = False
            
                schemaTable.Columns.Add(colvarTipoMovimento)
				
            Dim colvarQuantidade As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarQuantidade.ColumnName = "Quantidade"
            ' Quantidade is a floating-point Double, so comparisons in Filter are exact-value
            ' comparisons on doubles.
            colvarQuantidade.DataType = DbType.Double
            colvarQuantidade.MaxLength = 0
            colvarQuantidade.AutoIncrement = False
            colvarQuantidade.IsNullable = True
            colvarQuantidade.IsPrimaryKey = False
            colvarQuantidade.IsForeignKey = False
            colvarQuantidade.IsReadOnly = False
            
                schemaTable.Columns.Add(colvarQuantidade)
				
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
				
            Dim colvarFkEscolaUnused As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkEscolaUnused.ColumnName = "FK_Escola_Unused"
            colvarFkEscolaUnused.DataType = DbType.Int32
            colvarFkEscolaUnused.MaxLength = 0
            colvarFkEscolaUnused.AutoIncrement = False
            colvarFkEscolaUnused.IsNullable = True
            colvarFkEscolaUnused.IsPrimaryKey = False
            colvarFkEscolaUnused.IsForeignKey = False
            colvarFkEscolaUnused.IsReadOnly = False
            
                schemaTable.Columns.Add(colvarFkEscolaUnused)
				
            Dim colvarFkManualEscolarAnoLetivo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkManualEscolarAnoLetivo.ColumnName = "FK_ManualEscolarAnoLetivo"
            colvarFkManualEscolarAnoLetivo.DataType = DbType.Int32
            colvarFkManualEscolarAnoLetivo.MaxLength = 0
            colvarFkManualEscolarAnoLetivo.AutoIncrement = False
            colvarFkManualEscolarAnoLetivo.IsNullable = True
            colvarFkManualEscolarAnoLetivo.IsPrimaryKey = False
            colvarFkManualEscolarAnoLetivo.IsForeignKey = False
            colvarFkManualEscolarAnoLetivo.IsReadOnly = False
            
                schemaTable.Columns.Add(colvarFkManualEscolarAnoLetivo)
				
            
            ' Sets the shared schema first, then registers it under the table name so that queries
            ' naming ME_RegistoManualEntradaSaida can resolve it through the provider.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("ME_RegistoManualEntradaSaida",schemaTable)
        End If
    End Sub
	
#End Region

#Region "Query Accessor"
	''' <summary>
	''' Starts a query over this table; Schema ensures the table definition exists first.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region

#Region "Props"
  
    ''' <summary>
    ''' The key column is not nullable, so it is read directly as Integer with no HasValue
    ''' companion.
    ''' </summary>
    <XmlAttribute("Pk_RegistoManualEntradaSaida")> _
    Public Property Pk_RegistoManualEntradaSaida As Integer
        Get
           Return GetColumnValue(Of Integer)(Columns.Pk_RegistoManualEntradaSaida)
        End Get
        Set
		    SetColumnValue(Columns.Pk_RegistoManualEntradaSaida, Value)
        End Set
    End Property
	  
    ''' <summary>
    ''' A null DataMovimento reads as 1 January 1900. A stored value of that exact date therefore
    ''' looks the same as null here; only DataMovimentoHasValue tells them apart.
    ''' </summary>
    <XmlAttribute("DataMovimento")> _
    Public Property DataMovimento As Date
        Get
            Dim current As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DataMovimento)
            Return If(current.HasValue, current.Value, New Date(1900, 1, 1))
        End Get
        Set
			SetColumnValue(Columns.DataMovimento, Value)
        End Set
    End Property

    ''' <summary>
    ''' True when the column holds a value rather than null.
    ''' </summary>
    <XmlIgnore()> _   
    Public Property DataMovimentoHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Date))(Columns.DataMovimento).HasValue = False, False, True)
        End Get
        Set
		    Dim current As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DataMovimento)
            ' False clears the column to null. True sets the 1900-01-01 placeholder only when the
            ' column is null, so an existing date is kept; for example, with DataMovimento at 5
            ' March 2020, setting True changes nothing.
            If Not value Then
                SetColumnValue(Columns.DataMovimento, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.DataMovimento, New Date(1900, 1, 1))
            End If
        End Set
    End Property
	  
    ''' <summary>
    ''' A null column reads as 0, the same as a stored 0; use Fk_Manual_UnusedHasValue to
    ''' distinguish them.
    ''' </summary>
    <XmlAttribute("Fk_Manual_Unused")> _
    Public Property Fk_Manual_Unused As Integer
        Get
            Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Manual_Unused)
            Return If(current.HasValue, current.Value, 0)
        End Get
        Set
			SetColumnValue(Columns.Fk_Manual_Unused, Value)
        End Set
    End Property

    <XmlIgnore()> _   
    Public Property Fk_Manual_UnusedHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Manual_Unused).HasValue = False, False, True)
        End Get
        Set
		    Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Manual_Unused)
            ' False stores null; True fills 0 only when the column is currently null.
            If Not value Then
                SetColumnValue(Columns.Fk_Manual_Unused, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.Fk_Manual_Unused, 0)
            End If
        End Set
    End Property
	  
    ''' <summary>
    ''' String columns have no HasValue companion; a null column comes back as Nothing.
    ''' </summary>
    <XmlAttribute("TipoMovimento")> _
    Public Property TipoMovimento As String
        Get
           Return GetColumnValue(Of String)(Columns.TipoMovimento)
        End Get
        Set
		    SetColumnValue(Columns.TipoMovimento, Value)
        End Set
    End Property
	  
    ''' <summary>
    ''' A null Quantidade reads as 0.0, which cannot be told apart from a real zero without
    ''' QuantidadeHasValue.
    ''' </summary>
    <XmlAttribute("Quantidade")> _
    Public Property Quantidade As Double
        Get
            Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Quantidade)
            Return If(current.HasValue, current.Value, 0.0)
        End Get
        Set
			SetColumnValue(Columns.Quantidade, Value)
        End Set
    End Property

    <XmlIgnore()> _   
    Public Property QuantidadeHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Double))(Columns.Quantidade).HasValue = False, False, True)
        End Get
        Set
		    Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Quantidade)
            If Not value Then
                SetColumnValue(Columns.Quantidade, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.Quantidade, 0)
            End If
        End Set
    End Property
	  
    ''' <summary>
    ''' Same placeholder rule as DataMovimento: null reads as 1 January 1900.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As Date
        Get
            Dim current As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            Return If(current.HasValue, current.Value, New Date(1900, 1, 1))
        End Get
        Set
			SetColumnValue(Columns.CreatedOn, Value)
        End Set
    End Property

    <XmlIgnore()> _   
    Public Property CreatedOnHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).HasValue = False, False, True)
        End Get
        Set
		    ' False clears CreatedOn to null; True only fills the placeholder date when it is
		    ' null.
		    Dim current As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property
	  
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
        Get
           Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set
		    SetColumnValue(Columns.CreatedBy, Value)
        End Set
    End Property
	  
    ''' <summary>
    ''' Null reads as 1 January 1900, like the other date columns.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As Date
        Get
            Dim current As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            Return If(current.HasValue, current.Value, New Date(1900, 1, 1))
        End Get
        Set
			SetColumnValue(Columns.ModifiedOn, Value)
        End Set
    End Property

    <XmlIgnore()> _   
    Public Property ModifiedOnHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).HasValue = False, False, True)
        End Get
        Set
		    Dim current As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property
	  
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String
        Get
           Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set
		    SetColumnValue(Columns.ModifiedBy, Value)
        End Set
    End Property
	  
    ''' <summary>
    ''' Null reads as 1 January 1900, so callers checking whether a row is marked deleted need
    ''' DeletedOnHasValue rather than this value.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn As Date
        Get
            Dim current As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
            Return If(current.HasValue, current.Value, New Date(1900, 1, 1))
        End Get
        Set
			SetColumnValue(Columns.DeletedOn, Value)
        End Set
    End Property

    <XmlIgnore()> _   
    Public Property DeletedOnHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn).HasValue = False, False, True)
        End Get
        Set
		    Dim current As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property
	  
    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy As String
        Get
           Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set
		    SetColumnValue(Columns.DeletedBy, Value)
        End Set
    End Property
	  
    ''' <summary>
    ''' Null reads as 0, as with Fk_Manual_Unused.
    ''' </summary>
    <XmlAttribute("Fk_Escola_Unused")> _
    Public Property Fk_Escola_Unused As Integer
        Get
            Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola_Unused)
            Return If(current.HasValue, current.Value, 0)
        End Get
        Set
			SetColumnValue(Columns.Fk_Escola_Unused, Value)
        End Set
    End Property

    <XmlIgnore()> _   
    Public Property Fk_Escola_UnusedHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola_Unused).HasValue = False, False, True)
        End Get
        Set
		    Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola_Unused)
            If Not value Then
                SetColumnValue(Columns.Fk_Escola_Unused, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.Fk_Escola_Unused, 0)
            End If
        End Set
    End Property
	  
    ''' <summary>
    ''' Null reads as 0; despite the name, the schema declares this column with IsForeignKey False.
    ''' </summary>
    <XmlAttribute("Fk_ManualEscolarAnoLetivo")> _
    Public Property Fk_ManualEscolarAnoLetivo As Integer
        Get
            Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ManualEscolarAnoLetivo)
            Return If(current.HasValue, current.Value, 0)
        End Get
        Set
			SetColumnValue(Columns.Fk_ManualEscolarAnoLetivo, Value)
        End Set
    End Property

    <XmlIgnore()> _   
    Public Property Fk_ManualEscolarAnoLetivoHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ManualEscolarAnoLetivo).HasValue = False, False, True)
        End Get
        Set
		    ' False stores null; True fills 0 only when the column is currently null.
		    Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ManualEscolarAnoLetivo)
            If Not value Then
                SetColumnValue(Columns.Fk_ManualEscolarAnoLetivo, Nothing)
            ElseIf value And Not current.HasValue Then
                SetColumnValue(Columns.Fk_ManualEscolarAnoLetivo, 0)
            End If
        End Set
    End Property
	   
#End Region

    'no foreign key tables defined (0)

    'no ManyToMany tables defined (0)

#Region "Shared Methods"
          
    '''<summary>
    '''Inserts a record, can be used with the Object Query Builder
    '''</summary>
    Public Shared Sub Insert(varDataMovimento As DateTime,varFk_Manual_Unused As Integer,varTipoMovimento As String,varQuantidade As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String,varFk_Escola_Unused As Integer,varFk_ManualEscolarAnoLetivo As Integer)
        ' Created through the parameterless constructor, so it is marked new and Save inserts it.
        ' Every nullable property is then assigned from non-nullable arguments, so no column of
        ' the inserted row is null unless SetColumnValue stores a Nothing string.
        Dim item As New RegistoManualEntradaSaida()
 		
	 	item.DataMovimento = varDataMovimento
		
	 	item.Fk_Manual_Unused = varFk_Manual_Unused
		
	 	item.TipoMovimento = varTipoMovimento
		
	 	item.Quantidade = varQuantidade
		
	 	item.CreatedOn = varCreatedOn
		
	 	item.CreatedBy = varCreatedBy
		
	 	item.ModifiedOn = varModifiedOn
		
	 	item.ModifiedBy = varModifiedBy
		
	 	item.DeletedOn = varDeletedOn
		
	 	item.DeletedBy = varDeletedBy
		
	 	item.Fk_Escola_Unused = varFk_Escola_Unused
		
	 	item.Fk_ManualEscolarAnoLetivo = varFk_ManualEscolarAnoLetivo
		
	 	' Records the web request user's name when running under ASP.NET, and otherwise the
	 	' current thread principal's name, as the user passed to Save.
	 	If Not HttpContext.Current Is Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
	
	
    '''<summary>
    '''Updates a record, can be used with the Object Query Builder
    '''</summary>
    Public Shared Sub Update(varPk_RegistoManualEntradaSaida As Integer,varDataMovimento As DateTime,varFk_Manual_Unused As Integer,varTipoMovimento As String,varQuantidade As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String,varFk_Escola_Unused As Integer,varFk_ManualEscolarAnoLetivo As Integer)
        ' Builds a detached item rather than loading the row, so every column, including CreatedOn
        ' and DeletedOn, is overwritten with the arguments given.
        Dim item As New RegistoManualEntradaSaida()
		
        item.Pk_RegistoManualEntradaSaida = varPk_RegistoManualEntradaSaida
        
	 	item.DataMovimento = varDataMovimento
		
	 	item.Fk_Manual_Unused = varFk_Manual_Unused
		
	 	item.TipoMovimento = varTipoMovimento
		
	 	item.Quantidade = varQuantidade
		
	 	item.CreatedOn = varCreatedOn
		
	 	item.CreatedBy = varCreatedBy
		
	 	item.ModifiedOn = varModifiedOn
		
	 	item.ModifiedBy = varModifiedBy
		
	 	item.DeletedOn = varDeletedOn
		
	 	item.DeletedBy = varDeletedBy
		
	 	item.Fk_Escola_Unused = varFk_Escola_Unused
		
	 	item.Fk_ManualEscolarAnoLetivo = varFk_ManualEscolarAnoLetivo
		
	 	' Clearing IsNew makes Save treat the item as an existing row identified by
	 	' varPk_RegistoManualEntradaSaida instead of inserting a new one.
	 	item.IsNew = False
        If Not HttpContext.Current Is Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
	
  #End Region

  #Region "Columns Struct"
    ''' <summary>
    ''' Index 0 is the key column because it was added first in GetTableSchema; each property below
    ''' depends on that same add order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_RegistoManualEntradaSaidaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
	
    Public Shared ReadOnly Property DataMovimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
	
    Public Shared ReadOnly Property Fk_Manual_UnusedColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
	
    Public Shared ReadOnly Property TipoMovimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
	
    Public Shared ReadOnly Property QuantidadeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
	
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
	
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
	
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
	
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
	
    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
	
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
	
    Public Shared ReadOnly Property Fk_Escola_UnusedColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
	
    Public Shared ReadOnly Property Fk_ManualEscolarAnoLetivoColumn() As TableSchema.TableColumn
        Get
            ' Index 12 is the last of the thirteen columns added to the schema.
            Return Schema.Columns(12)
        End Get
    End Property
	
	
#End Region	
#Region "Columns Struct"
    ''' <summary>
    ''' Column names as stored in the table, for use with SetColumnValue, GetColumnValue, queries
    ''' and Where filters.
    ''' </summary>
    Public Structure Columns
     ''' <summary>
     ''' A VB Structure must declare at least one instance member, so this field exists only so the
     ''' structure compiles.
     ''' </summary>
     Dim x As Integer
     ''' <summary>
     ''' The value differs from the property name only in letter case, PK_ against Pk_, so Filter's
     ''' case-insensitive GetProperty still finds the property when given this column name.
     ''' </summary>
     Public Shared Pk_RegistoManualEntradaSaida As String = "PK_RegistoManualEntradaSaida"
     Public Shared DataMovimento As String = "DataMovimento"
     Public Shared Fk_Manual_Unused As String = "FK_Manual_Unused"
     Public Shared TipoMovimento As String = "TipoMovimento"
     Public Shared Quantidade As String = "Quantidade"
     Public Shared CreatedOn As String = "CreatedOn"
     Public Shared CreatedBy As String = "CreatedBy"
     Public Shared ModifiedOn As String = "ModifiedOn"
     Public Shared ModifiedBy As String = "ModifiedBy"
     Public Shared DeletedOn As String = "DeletedOn"
     Public Shared DeletedBy As String = "DeletedBy"
     Public Shared Fk_Escola_Unused As String = "FK_Escola_Unused"
     Public Shared Fk_ManualEscolarAnoLetivo As String = "FK_ManualEscolarAnoLetivo"
    End Structure
#End Region
	
End Class
#End Region
#Region "RelacaoNecessidadeCollection"
''' <summary>
''' List of RelacaoNecessidade records, with the same in-memory Filter as
''' RegistoManualEntradaSaidaCollection.
''' </summary>
<Serializable()> _
Public Class RelacaoNecessidadeCollection
Inherits ActiveList(Of RelacaoNecessidade, RelacaoNecessidadeCollection)
Public Sub New()
End Sub
    ''' <summary>
    ''' Keeps only items equal to every Equals filter in wheres, walking backwards so removals do
    ''' not shift unvisited indexes, and returns this same instance.
    ''' </summary>
    Public Function Filter() As RelacaoNecessidadeCollection 
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As RelacaoNecessidade = Me(i)
            For Each w As Where In Me.wheres
                Dim isMatch As Boolean = False
                ' ColumnName must match a public instance property name, ignoring case; an unknown
                ' name makes _msp Nothing, and the CanRead check then throws.
                Dim _msp As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If _msp.CanRead Then
                    Dim val As Object = _msp.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case Comparison.Equals
                            ' A difference in value or boxed type marks the item for removal;
                            ' other comparison kinds are ignored.
                            If Not Object.Equals(val, w.ParameterValue) Then
                                isMatch = True
                            End If
                    End Select
                End If
                If isMatch Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' The list has been modified in place, so the caller's reference and this return value are
        ' the same object.
        Return Me
    End Function
End Class
#End Region

End Namespace
