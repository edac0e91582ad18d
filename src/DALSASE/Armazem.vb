' Maps rows of the D_Armazem table to Armazem records, and to lists of them, through SubSonic's
' ActiveRecord and ActiveList bases. The first constructor call or Schema access builds the column
' schema once and stores it as the shared BaseSchema. It also registers that schema with the
' SubSonicProviderGallerex provider. Typed column properties, queries and loads all read that
' shared schema. Properties read and write column values by the names in the Columns structure;
' value-type properties turn database nulls into fixed defaults, and their HasValue companions
' expose and control nullness. Shared Insert and Update build a record from plain arguments and
' save it under the current user's name, and ArmazemCollection.Filter prunes a loaded list in
' memory by equality conditions.
Option Explicit On 
Option Strict On

Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the Armazem class.
''' </summary>
<Serializable()> _
Public Class ArmazemCollection
    Inherits ActiveList(Of Armazem, ArmazemCollection)
    
    ''' <summary>
    ''' Removes in place each loaded item that fails any Equals condition in the inherited wheres
    ''' list, then returns the same collection, not a copy. Conditions with any other comparison
    ''' never remove an item. No database query runs; values are read back from each item's
    ''' properties by reflection.
    ''' </summary>
    Public Function Filter() As ArmazemCollection
        ' Walks from the last index down so that removing an item never shifts positions still to
        ' visit. With three items, removing index 2 leaves indices 1 and 0 pointing at the items
        ' not yet checked.
        For i As Integer = Count - 1 To 0 Step -1
            Dim item As Armazem = Me(i)
            
            ' An item stays only if every condition passes; with an empty wheres list every item
            ' is kept.
            For Each where As SubSonic.Where In wheres
                Dim remove As Boolean = False
                ' The property is looked up by the condition's column name with a
                ' case-insensitive reflection lookup, so the name must match a property name
                ' apart from case.
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                
                ' A property that can't be read is skipped, so its condition never removes the
                ' item.
                If prop.CanRead Then
                    Dim val As Object = prop.GetValue(item, Nothing)
                    Select Case where.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares the boxed runtime type as well as the value,
                            ' so a condition holding an Int64 5 doesn't match an Integer property
                            ' holding 5, and the item is removed. A null column read through a
                            ' value-type property arrives as its default: Fk_Escola gives 0, so a
                            ' condition value of Nothing removes it.
                            If Not Object.Equals(val, where.ParameterValue) Then
                                remove = True
                            End If
                            
                            Exit Select
                    End Select
                End If
                
                ' Once the first failing condition has removed the item, the remaining conditions
                ' are skipped so it isn't removed twice.
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    
    End Function
End Class

''' <summary>
''' This is an ActiveRecord class which wraps the D_Armazem table.
''' </summary>
<Serializable()> _
Public Partial Class Armazem
    Inherits ActiveRecord(Of Armazem)
#Region ".ctors and Default Settings"
    
    ''' <summary>
    ''' Builds the schema first, then applies defaults, then marks the record new so that a later
    ''' Save inserts a row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    
    ''' <summary>
    ''' Unlike the parameterless constructor this skips SetDefaults; ForceDefaults runs only when
    ''' useDatabaseDefaults is True, and the record is marked new either way.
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
    ''' Loads the row whose primary key, PK_Armazem, equals keyID. Defaults are applied before the
    ''' load runs, and MarkNew isn't called on this path.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    
    ''' <summary>
    ''' Loads by matching columnName, as given in the Columns structure, against columnValue instead
    ''' of by key.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub
    
    ''' <summary>
    ''' Every constructor calls this first so the shared schema exists before defaults or loads use
    ''' it.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region
    
#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema lazily on first access, so shared members such as CreateQuery and the
    ''' typed column properties work before any Armazem has been constructed.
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
    ''' Builds the schema only while IsSchemaInitialized is false. The order of the Columns.Add
    ''' calls below fixes the indices used by the typed column properties, from PK_Armazem at 0 to
    ''' NumeroOrdem at 13, so inserting or reordering a column shifts every later index.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("D_Armazem", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            
            Dim colvarPk_Armazem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_Armazem.ColumnName = "PK_Armazem"
            colvarPk_Armazem.DataType = DbType.Int32
            ' MaxLength stays 0 for every non-string column; only the AnsiString columns carry a
            ' length.
            colvarPk_Armazem.MaxLength = 0
            colvarPk_Armazem.AutoIncrement = true
            colvarPk_Armazem.IsNullable = false
            colvarPk_Armazem.IsPrimaryKey = true
            colvarPk_Armazem.IsForeignKey = false
            colvarPk_Armazem.IsReadOnly = false
            schema.Columns.Add(colvarPk_Armazem)
            
            ' FK_Escola, like the other FK_ columns, is declared with IsForeignKey false, so this
            ' schema records no link to another table for it.
            Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Escola.ColumnName = "FK_Escola"
            colvarFk_Escola.DataType = DbType.Int32
            colvarFk_Escola.MaxLength = 0
            colvarFk_Escola.AutoIncrement = false
            ' Every column except the key is nullable; each nullable value-type column gets a
            ' HasValue property below.
            colvarFk_Escola.IsNullable = true
            colvarFk_Escola.IsPrimaryKey = false
            colvarFk_Escola.IsForeignKey = false
            colvarFk_Escola.IsReadOnly = false
            schema.Columns.Add(colvarFk_Escola)
            
            Dim colvarFk_Setor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Setor.ColumnName = "FK_Setor"
            colvarFk_Setor.DataType = DbType.Int32
            colvarFk_Setor.MaxLength = 0
            colvarFk_Setor.AutoIncrement = false
            colvarFk_Setor.IsNullable = true
            colvarFk_Setor.IsPrimaryKey = false
            colvarFk_Setor.IsForeignKey = false
            colvarFk_Setor.IsReadOnly = false
            schema.Columns.Add(colvarFk_Setor)
            
            Dim colvarNomeArmazem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNomeArmazem.ColumnName = "NomeArmazem"
            ' AnsiString is the non-Unicode string type; 255 is the longest NomeArmazem this
            ' schema describes.
            colvarNomeArmazem.DataType = DbType.AnsiString
            colvarNomeArmazem.MaxLength = 255
            colvarNomeArmazem.AutoIncrement = false
            colvarNomeArmazem.IsNullable = true
            colvarNomeArmazem.IsPrimaryKey = false
            colvarNomeArmazem.IsForeignKey = false
            colvarNomeArmazem.IsReadOnly = false
            schema.Columns.Add(colvarNomeArmazem)
            
            Dim colvarArmazemAtivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarArmazemAtivo.ColumnName = "ArmazemAtivo"
            ' A nullable Boolean: null and False both read as False through ArmazemAtivo, and only
            ' ArmazemAtivoHasValue tells them apart.
            colvarArmazemAtivo.DataType = DbType.Boolean
            colvarArmazemAtivo.MaxLength = 0
            colvarArmazemAtivo.AutoIncrement = false
            colvarArmazemAtivo.IsNullable = true
            colvarArmazemAtivo.IsPrimaryKey = false
            colvarArmazemAtivo.IsForeignKey = false
            colvarArmazemAtivo.IsReadOnly = false
            schema.Columns.Add(colvarArmazemAtivo)
            
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' A null CreatedOn reads back as the fixed DateTime built in the CreatedOn getter.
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
            ' CreatedBy, ModifiedBy and CodigoEscolaMISI are each 50-character AnsiString columns.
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
            
            Dim colvarPodeApagar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPodeApagar.ColumnName = "PodeApagar"
            ' PodeApagar follows the same nullable-Boolean pattern as ArmazemAtivo.
            colvarPodeApagar.DataType = DbType.Boolean
            colvarPodeApagar.MaxLength = 0
            colvarPodeApagar.AutoIncrement = false
            colvarPodeApagar.IsNullable = true
            colvarPodeApagar.IsPrimaryKey = false
            colvarPodeApagar.IsForeignKey = false
            colvarPodeApagar.IsReadOnly = false
            schema.Columns.Add(colvarPodeApagar)
            
            Dim colvarFk_EscolaAgrupamento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_EscolaAgrupamento.ColumnName = "FK_EscolaAgrupamento"
            colvarFk_EscolaAgrupamento.DataType = DbType.Int32
            colvarFk_EscolaAgrupamento.MaxLength = 0
            colvarFk_EscolaAgrupamento.AutoIncrement = false
            colvarFk_EscolaAgrupamento.IsNullable = true
            colvarFk_EscolaAgrupamento.IsPrimaryKey = false
            colvarFk_EscolaAgrupamento.IsForeignKey = false
            colvarFk_EscolaAgrupamento.IsReadOnly = false
            schema.Columns.Add(colvarFk_EscolaAgrupamento)
            
            Dim colvarIDArmazemProgramaExterno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarIDArmazemProgramaExterno.ColumnName = "IDArmazemProgramaExterno"
            ' IDArmazemProgramaExterno and NumeroOrdem are plain nullable integers, read as 0 when
            ' null.
            colvarIDArmazemProgramaExterno.DataType = DbType.Int32
            colvarIDArmazemProgramaExterno.MaxLength = 0
            colvarIDArmazemProgramaExterno.AutoIncrement = false
            colvarIDArmazemProgramaExterno.IsNullable = true
            colvarIDArmazemProgramaExterno.IsPrimaryKey = false
            colvarIDArmazemProgramaExterno.IsForeignKey = false
            colvarIDArmazemProgramaExterno.IsReadOnly = false
            schema.Columns.Add(colvarIDArmazemProgramaExterno)
            
            Dim colvarCodigoEscolaMISI As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodigoEscolaMISI.ColumnName = "CodigoEscolaMISI"
            colvarCodigoEscolaMISI.DataType = DbType.AnsiString
            colvarCodigoEscolaMISI.MaxLength = 50
            colvarCodigoEscolaMISI.AutoIncrement = false
            colvarCodigoEscolaMISI.IsNullable = true
            colvarCodigoEscolaMISI.IsPrimaryKey = false
            colvarCodigoEscolaMISI.IsForeignKey = false
            colvarCodigoEscolaMISI.IsReadOnly = false
            schema.Columns.Add(colvarCodigoEscolaMISI)
            
            Dim colvarNumeroOrdem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNumeroOrdem.ColumnName = "NumeroOrdem"
            colvarNumeroOrdem.DataType = DbType.Int32
            colvarNumeroOrdem.MaxLength = 0
            colvarNumeroOrdem.AutoIncrement = false
            colvarNumeroOrdem.IsNullable = true
            colvarNumeroOrdem.IsPrimaryKey = false
            colvarNumeroOrdem.IsForeignKey = false
            colvarNumeroOrdem.IsReadOnly = false
            schema.Columns.Add(colvarNumeroOrdem)
            
            ' Assigned before registration, so the Schema property stops rebuilding from here on;
            ' this shared BaseSchema is what later instances and queries read.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("D_Armazem",schema)
        End If
    End Sub
#End Region
    
#Region "Query Accessor"
    Public Shared Function CreateQuery() As Query
        ' The query is bound to D_Armazem through the SubSonicProviderGallerex provider.
        Return New Query(Schema)
    End Function
#End Region
    
#Region "Props"
    
    ''' <summary>
    ''' Read as a plain Integer because the key column isn't nullable. XmlAttribute writes it as an
    ''' XML attribute with this name.
    ''' </summary>
    <XmlAttribute("Pk_Armazem")> _
    Public Property Pk_Armazem() As Integer
        Get
            Return Me.GetColumnValue(Of Integer)(Columns.Pk_Armazem)
        End Get
        Set(value As Integer)
            Me.SetColumnValue(Columns.Pk_Armazem, value)
        End Set
    End Property
    
    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            ' A null column reads as 0, so this value alone can't tell a stored 0 from null;
            ' Fk_EscolaHasValue can.
            Dim columnValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(value As Integer)
            ' Any Integer assigned here, 0 included, is stored as a value; the only way to write
            ' null is Fk_EscolaHasValue = False.
            Me.SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this out of XML, so serialization writes only Fk_Escola, where null already
    ''' shows as 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            Dim columnValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
            ' In VB, Is Nothing on a Nullable is true exactly when it holds no value.
            If (columnValue) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(value As Boolean)
            Dim columnValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
            ' False clears the column to null. True keeps any existing value and fills in 0 only
            ' when the column is null. Example: column null, set True, then Fk_Escola reads 0 and
            ' Fk_EscolaHasValue True; column holding 7, set True, it stays 7.
            If Not value Then
                Me.SetColumnValue(Columns.Fk_Escola, Nothing)
            Else
            
                ' value is already True in this branch, so only the null check decides.
                If value And columnValue Is Nothing Then
                    Me.SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End If
        End Set
    End Property
    
    <XmlAttribute("Fk_Setor")> _
    Public Property Fk_Setor() As Integer
        Get
            ' Same null-to-0 mapping as Fk_Escola.
            Dim columnValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Setor)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(value As Integer)
            Me.SetColumnValue(Columns.Fk_Setor, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_SetorHasValue() As Boolean
        Get
            Dim columnValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Setor)
            If (columnValue) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(value As Boolean)
            ' Same rules as Fk_EscolaHasValue: False writes null, and True fills in 0 only over a
            ' null.
            Dim columnValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Setor)
            If Not value Then
                Me.SetColumnValue(Columns.Fk_Setor, Nothing)
            Else
            
                If value And columnValue Is Nothing Then
                    Me.SetColumnValue(Columns.Fk_Setor, 0)
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A String passes null straight through, returning Nothing for a null column, so it needs no
    ''' HasValue companion.
    ''' </summary>
    <XmlAttribute("NomeArmazem")> _
    Public Property NomeArmazem() As String
        Get
            Return Me.GetColumnValue(Of String)(Columns.NomeArmazem)
        End Get
        Set(value As String)
            Me.SetColumnValue(Columns.NomeArmazem, value)
        End Set
    End Property
    
    <XmlAttribute("ArmazemAtivo")> _
    Public Property ArmazemAtivo() As Boolean
        Get
            ' Null reads as False.
            Dim columnValue As Nullable(Of Boolean) = Me.GetColumnValue(Of Nullable(Of Boolean))(Columns.ArmazemAtivo)
            If Not columnValue.HasValue Then
                Return False
            Else
                Return columnValue.Value
            End If
        End Get
        Set(value As Boolean)
            Me.SetColumnValue(Columns.ArmazemAtivo, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property ArmazemAtivoHasValue() As Boolean
        Get
            Dim columnValue As Nullable(Of Boolean) = Me.GetColumnValue(Of Nullable(Of Boolean))(Columns.ArmazemAtivo)
            If (columnValue) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(value As Boolean)
            Dim columnValue As Nullable(Of Boolean) = Me.GetColumnValue(Of Nullable(Of Boolean))(Columns.ArmazemAtivo)
            ' False writes null; True over a null writes False.
            If Not value Then
                Me.SetColumnValue(Columns.ArmazemAtivo, Nothing)
            Else
            
                ' Filling a null with False changes only ArmazemAtivoHasValue, because
                ' ArmazemAtivo already read False for the null.
                If value And columnValue Is Nothing Then
                    Me.SetColumnValue(Columns.ArmazemAtivo, False)
                End If
            End If
        End Set
    End Property
    
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' Null reads as this fixed DateTime, not DateTime.MinValue, so code testing for a
            ' missing date has to compare with the same constructor arguments or use
            ' CreatedOnHasValue.
            Dim columnValue As Nullable(Of DateTime) = Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not columnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return columnValue.Value
            End If
        End Get
        Set(value As DateTime)
            Me.SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Dim columnValue As Nullable(Of DateTime) = Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If (columnValue) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(value As Boolean)
            Dim columnValue As Nullable(Of DateTime) = Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                Me.SetColumnValue(Columns.CreatedOn, Nothing)
            Else
            
                If value And columnValue Is Nothing Then
                    ' This is the same fixed DateTime the getter returns for null, so setting True
                    ' on a null changes CreatedOnHasValue but not what CreatedOn reads.
                    Me.SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property
    
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' Returns Nothing for a null column.
            Return Me.GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            Me.SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property
    
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' Same fixed-DateTime default as CreatedOn.
            Dim columnValue As Nullable(Of DateTime) = Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not columnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return columnValue.Value
            End If
        End Get
        Set(value As DateTime)
            Me.SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Dim columnValue As Nullable(Of DateTime) = Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If (columnValue) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(value As Boolean)
            Dim columnValue As Nullable(Of DateTime) = Me.GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                Me.SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
            
                If value And columnValue Is Nothing Then
                    ' Same fixed DateTime as the ModifiedOn getter uses for null.
                    Me.SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property
    
    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            Return Me.GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(value As String)
            Me.SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property
    
    <XmlAttribute("PodeApagar")> _
    Public Property PodeApagar() As Boolean
        Get
            ' Null reads as False.
            Dim columnValue As Nullable(Of Boolean) = Me.GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeApagar)
            If Not columnValue.HasValue Then
                Return False
            Else
                Return columnValue.Value
            End If
        End Get
        Set(value As Boolean)
            Me.SetColumnValue(Columns.PodeApagar, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property PodeApagarHasValue() As Boolean
        Get
            Dim columnValue As Nullable(Of Boolean) = Me.GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeApagar)
            If (columnValue) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(value As Boolean)
            Dim columnValue As Nullable(Of Boolean) = Me.GetColumnValue(Of Nullable(Of Boolean))(Columns.PodeApagar)
            If Not value Then
                Me.SetColumnValue(Columns.PodeApagar, Nothing)
            Else
            
                If value And columnValue Is Nothing Then
                    ' Fills a null with False, which PodeApagar already reported, so only
                    ' PodeApagarHasValue changes.
                    Me.SetColumnValue(Columns.PodeApagar, False)
                End If
            End If
        End Set
    End Property
    
    <XmlAttribute("Fk_EscolaAgrupamento")> _
    Public Property Fk_EscolaAgrupamento() As Integer
        Get
            ' Null reads as 0.
            Dim columnValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EscolaAgrupamento)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(value As Integer)
            Me.SetColumnValue(Columns.Fk_EscolaAgrupamento, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property Fk_EscolaAgrupamentoHasValue() As Boolean
        Get
            Dim columnValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EscolaAgrupamento)
            If (columnValue) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(value As Boolean)
            Dim columnValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EscolaAgrupamento)
            If Not value Then
                Me.SetColumnValue(Columns.Fk_EscolaAgrupamento, Nothing)
            Else
            
                If value And columnValue Is Nothing Then
                    ' Fills a null with 0, the value the getter already reported for it.
                    Me.SetColumnValue(Columns.Fk_EscolaAgrupamento, 0)
                End If
            End If
        End Set
    End Property
    
    <XmlAttribute("IDArmazemProgramaExterno")> _
    Public Property IDArmazemProgramaExterno() As Integer
        Get
            ' Null reads as 0.
            Dim columnValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.IDArmazemProgramaExterno)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(value As Integer)
            Me.SetColumnValue(Columns.IDArmazemProgramaExterno, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property IDArmazemProgramaExternoHasValue() As Boolean
        Get
            Dim columnValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.IDArmazemProgramaExterno)
            If (columnValue) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(value As Boolean)
            Dim columnValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.IDArmazemProgramaExterno)
            If Not value Then
                Me.SetColumnValue(Columns.IDArmazemProgramaExterno, Nothing)
            Else
            
                If value And columnValue Is Nothing Then
                    Me.SetColumnValue(Columns.IDArmazemProgramaExterno, 0)
                End If
            End If
        End Set
    End Property
    
    <XmlAttribute("CodigoEscolaMISI")> _
    Public Property CodigoEscolaMISI() As String
        Get
            ' Returns Nothing for a null column.
            Return Me.GetColumnValue(Of String)(Columns.CodigoEscolaMISI)
        End Get
        Set(value As String)
            Me.SetColumnValue(Columns.CodigoEscolaMISI, value)
        End Set
    End Property
    
    <XmlAttribute("NumeroOrdem")> _
    Public Property NumeroOrdem() As Integer
        Get
            ' Null reads as 0.
            Dim columnValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroOrdem)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(value As Integer)
            Me.SetColumnValue(Columns.NumeroOrdem, value)
        End Set
    End Property
    
    <XmlIgnore()> _
    Public Property NumeroOrdemHasValue() As Boolean
        Get
            Dim columnValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroOrdem)
            If (columnValue) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(value As Boolean)
            Dim columnValue As Nullable(Of Integer) = Me.GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroOrdem)
            If Not value Then
                Me.SetColumnValue(Columns.NumeroOrdem, Nothing)
            Else
            
                If value And columnValue Is Nothing Then
                    ' Fills a null with 0, so NumeroOrdem reads the same before and after; only
                    ' NumeroOrdemHasValue changes.
                    Me.SetColumnValue(Columns.NumeroOrdem, 0)
                End If
            End If
        End Set
    End Property
    
#End Region
    
#Region "ObjectDataSource support"
    
    ''' <summary>
    ''' Inserts a new row from plain arguments. Every setter takes a non-nullable type, so nullable
    ''' value columns are written as values, never null: 0, False or the DateTime passed in.
    ''' Pk_Armazem is left for the database to assign.
    ''' </summary>
    Public Shared Sub Insert(varFk_Escola As Integer, varFk_Setor As Integer, varNomeArmazem As String, varArmazemAtivo As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varPodeApagar As Boolean, varFk_EscolaAgrupamento As Integer, varIDArmazemProgramaExterno As Integer, varCodigoEscolaMISI As String, varNumeroOrdem As Integer)
        Dim item As Armazem = New Armazem()
        item.Fk_Escola = varFk_Escola
        item.Fk_Setor = varFk_Setor
        item.NomeArmazem = varNomeArmazem
        item.ArmazemAtivo = varArmazemAtivo
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.PodeApagar = varPodeApagar
        item.Fk_EscolaAgrupamento = varFk_EscolaAgrupamento
        item.IDArmazemProgramaExterno = varIDArmazemProgramaExterno
        item.CodigoEscolaMISI = varCodigoEscolaMISI
        item.NumeroOrdem = varNumeroOrdem
        ' Inside a web request the HTTP user's name is passed to Save; otherwise the current
        ' thread principal's name is used.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
    ''' <summary>
    ''' Overwrites every column of the row whose key is varPk_Armazem without loading it first.
    ''' CreatedOn and CreatedBy are replaced with the arguments too, and nullable value columns
    ''' receive values rather than null.
    ''' </summary>
    Public Shared Sub Update(varPk_Armazem As Integer, varFk_Escola As Integer, varFk_Setor As Integer, varNomeArmazem As String, varArmazemAtivo As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varPodeApagar As Boolean, varFk_EscolaAgrupamento As Integer, varIDArmazemProgramaExterno As Integer, varCodigoEscolaMISI As String, varNumeroOrdem As Integer)
        Dim item As Armazem = New Armazem()
        item.Pk_Armazem = varPk_Armazem
        item.Fk_Escola = varFk_Escola
        item.Fk_Setor = varFk_Setor
        item.NomeArmazem = varNomeArmazem
        item.ArmazemAtivo = varArmazemAtivo
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.PodeApagar = varPodeApagar
        item.Fk_EscolaAgrupamento = varFk_EscolaAgrupamento
        item.IDArmazemProgramaExterno = varIDArmazemProgramaExterno
        item.CodigoEscolaMISI = varCodigoEscolaMISI
        item.NumeroOrdem = varNumeroOrdem
        ' The constructor marked the record new; clearing IsNew makes Save update the row with
        ' this key instead of inserting a new one.
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
#End Region
    
#Region "Typed Columns"
    
    Public Shared ReadOnly Property Pk_ArmazemColumn() As TableSchema.TableColumn
        Get
            ' Index 0 has to match the order of the Columns.Add calls in GetTableSchema, as every
            ' typed column property below relies on that order.
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_SetorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property NomeArmazemColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property ArmazemAtivoColumn() As TableSchema.TableColumn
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
            ' Index 7: ModifiedOn is the eighth column added.
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    Public Shared ReadOnly Property PodeApagarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
    Public Shared ReadOnly Property Fk_EscolaAgrupamentoColumn() As TableSchema.TableColumn
        Get
            ' Index 10: FK_EscolaAgrupamento is the eleventh column added.
            Return Schema.Columns(10)
        End Get
    End Property
    
    Public Shared ReadOnly Property IDArmazemProgramaExternoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
    Public Shared ReadOnly Property CodigoEscolaMISIColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    
    Public Shared ReadOnly Property NumeroOrdemColumn() As TableSchema.TableColumn
        Get
            ' Index 13 is the last column added.
            Return Schema.Columns(13)
        End Get
    End Property
    
#End Region
    
#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names passed to GetColumnValue and SetColumnValue. Each value equals the
    ''' ColumnName given in GetTableSchema, which differs in case from the property name for the PK_
    ''' and FK_ columns.
    ''' </summary>
    Public Structure Columns
        
        ''' <summary>
        ''' The structure's only instance member; VB requires a Structure to declare at least one,
        ''' and everything else here is Shared.
        ''' </summary>
        Dim x As Integer
        
        ''' <summary>
        ''' These are Shared fields rather than constants. A Where on "PK_Armazem" finds property
        ''' Pk_Armazem in Filter only because that lookup ignores case.
        ''' </summary>
        Public Shared Pk_Armazem As String = "PK_Armazem"
        
        Public Shared Fk_Escola As String = "FK_Escola"
        
        Public Shared Fk_Setor As String = "FK_Setor"
        
        Public Shared NomeArmazem As String = "NomeArmazem"
        
        Public Shared ArmazemAtivo As String = "ArmazemAtivo"
        
        Public Shared CreatedOn As String = "CreatedOn"
        
        Public Shared CreatedBy As String = "CreatedBy"
        
        Public Shared ModifiedOn As String = "ModifiedOn"
        
        Public Shared ModifiedBy As String = "ModifiedBy"
        
        Public Shared PodeApagar As String = "PodeApagar"
        
        Public Shared Fk_EscolaAgrupamento As String = "FK_EscolaAgrupamento"
        
        Public Shared IDArmazemProgramaExterno As String = "IDArmazemProgramaExterno"
        
        Public Shared CodigoEscolaMISI As String = "CodigoEscolaMISI"
        
        Public Shared NumeroOrdem As String = "NumeroOrdem"
        
    End Structure
#End Region
End Class
End Namespace
