' Maps the T_TipoCantina table to an active-record class and a list class through the
' SubSonicProviderGallerex provider. Constructors call SetSQLProps, which builds the eight-column
' schema once and registers it, and the properties read and write values by the database names
' held in Columns. The shared ...Column fields are filled from Schema when the class's shared
' fields initialize, so the schema is built as soon as the class is first used. The nullable
' boolean and date columns have HasValue companions, while their plain getters read straight
' through GetColumnValue with no substitute value. TipoCantinaCollection.Filter prunes an already
' loaded list in memory against its Equals where clauses.
#Region " Imports "
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization
#End Region

Namespace LorroTix.DALSASE
#Region "TipoCantina Class"
''' <summary>
''' Active record for the T_TipoCantina table.
''' </summary>
<Serializable()> _
Public Class TipoCantina
    Inherits SubSonic.ActiveRecord(Of TipoCantina)
#Region ".ctors and Default Settings"
    ''' <summary>
    ''' Schema first, then defaults, then the new mark, so that a later Save inserts.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    ''' <summary>
    ''' True applies ForceDefaults instead of SetDefaults. False applies no defaults at all. Either
    ''' way the record is marked new.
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
    ''' Loads by the primary key PK_TipoCantina. MarkNew is not called here.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    ' Overloaded Constructor to load by Column Name and a Value
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        ' columnName is a database column name. For example, Columns.PkTipocantina holds
        ' "PK_TipoCantina", which differs from the property name PkTipocantina.
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on first read when BaseSchema is Nothing. The shared ...Column fields
    ''' below depend on this during type initialization.
    ''' </summary>
    Public Shared Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
        Private Set(ByVal value As TableSchema.Table)

        End Set
    End Property

    ''' <summary>
    ''' The whole build is skipped once IsSchemaInitialized is True, so the provider registration
    ''' happens only once.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tbl As TableSchema.Table
            tbl = New TableSchema.Table("T_TipoCantina", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            ' BaseSchema is pointed at tbl right after this, before any column exists. Because it
            ' is the same object, the columns added afterwards are still visible through Schema.
            tbl.Columns = New TableSchema.TableColumnCollection()
            ' columns
            BaseSchema = tbl
            Dim colvarPkTipocantina As TableSchema.TableColumn
            colvarPkTipocantina = New TableSchema.TableColumn(tbl)
            ' Columns are added in the order the shared ...Column fields index them, from 0 for
            ' PK_TipoCantina to 7 for ModifiedBy.
            colvarPkTipocantina.ColumnName = "PK_TipoCantina"
            colvarPkTipocantina.DataType = DbType.Int32
            colvarPkTipocantina.MaxLength = 0
            ' Auto-increment primary key: the database supplies the value on insert, and LoadByKey
            ' matches this column.
            colvarPkTipocantina.AutoIncrement = True
            colvarPkTipocantina.IsNullable = False
            colvarPkTipocantina.IsPrimaryKey = True
            colvarPkTipocantina.IsForeignKey = False
            colvarPkTipocantina.IsReadOnly = False
            colvarPkTipocantina.Description = ""
            colvarPkTipocantina.DefaultSetting = ""
            colvarPkTipocantina.ForeignKeyTableName = ""
            tbl.Columns.Add(colvarPkTipocantina)

            Dim colvarTipo As TableSchema.TableColumn
            colvarTipo = New TableSchema.TableColumn(tbl)
            colvarTipo.ColumnName = "Tipo"
            colvarTipo.DataType = DbType.AnsiString
            colvarTipo.MaxLength = 50
            colvarTipo.AutoIncrement = False
            colvarTipo.IsNullable = True
            colvarTipo.IsPrimaryKey = False
            colvarTipo.IsForeignKey = False
            colvarTipo.IsReadOnly = False
            colvarTipo.Description = ""
            colvarTipo.DefaultSetting = ""
            colvarTipo.ForeignKeyTableName = ""
            tbl.Columns.Add(colvarTipo)

            Dim colvarDescricao As TableSchema.TableColumn
            colvarDescricao = New TableSchema.TableColumn(tbl)
            colvarDescricao.ColumnName = "Descricao"
            colvarDescricao.DataType = DbType.AnsiString
            ' Descricao allows up to 500 non-Unicode characters, ten times the limit of Tipo.
            colvarDescricao.MaxLength = 500
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False
            colvarDescricao.Description = ""
            colvarDescricao.DefaultSetting = ""
            colvarDescricao.ForeignKeyTableName = ""
            tbl.Columns.Add(colvarDescricao)

            Dim colvarActiva As TableSchema.TableColumn
            colvarActiva = New TableSchema.TableColumn(tbl)
            colvarActiva.ColumnName = "Activa"
            colvarActiva.DataType = DbType.Boolean
            colvarActiva.MaxLength = 0
            colvarActiva.AutoIncrement = False
            colvarActiva.IsNullable = True
            colvarActiva.IsPrimaryKey = False
            colvarActiva.IsForeignKey = False
            colvarActiva.IsReadOnly = False
            colvarActiva.Description = ""
            colvarActiva.DefaultSetting = ""
            colvarActiva.ForeignKeyTableName = ""
            tbl.Columns.Add(colvarActiva)

            Dim colvarCreatedOn As TableSchema.TableColumn
            colvarCreatedOn = New TableSchema.TableColumn(tbl)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' DbType.Date declares a date without a time part. ModifiedOn is declared the same
            ' way.
            colvarCreatedOn.DataType = DbType.Date
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            colvarCreatedOn.Description = ""
            colvarCreatedOn.DefaultSetting = ""
            colvarCreatedOn.ForeignKeyTableName = ""
            tbl.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn
            colvarCreatedBy = New TableSchema.TableColumn(tbl)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            colvarCreatedBy.Description = ""
            colvarCreatedBy.DefaultSetting = ""
            colvarCreatedBy.ForeignKeyTableName = ""
            tbl.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn
            colvarModifiedOn = New TableSchema.TableColumn(tbl)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.Date
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            colvarModifiedOn.Description = ""
            colvarModifiedOn.DefaultSetting = ""
            colvarModifiedOn.ForeignKeyTableName = ""
            tbl.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn
            colvarModifiedBy = New TableSchema.TableColumn(tbl)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            colvarModifiedBy.Description = ""
            colvarModifiedBy.DefaultSetting = ""
            colvarModifiedBy.ForeignKeyTableName = ""
            tbl.Columns.Add(colvarModifiedBy)

            ' Registers the finished table with the provider under its database name. No
            ' SchemaName is set on this table.
            DataService.Providers("SubSonicProviderGallerex").AddSchema("T_TipoCantina", tbl)
        End If
    End Sub

    ''' <summary>
    ''' Uses Schema, so it works before any instance is created.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"
    <XmlAttribute("PkTipocantina")> _
    Public Property PkTipocantina() As Integer
        Get
            ' Reads the key column by the name "PK_TipoCantina" through the Columns structure.
            Return GetColumnValue(Of Integer)(Columns.PkTipocantina)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.PkTipocantina, value)
        End Set
    End Property

    <XmlAttribute("Tipo")> _
    Public Property Tipo() As String
        Get
            Return GetColumnValue(Of String)(Columns.Tipo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Tipo, value)
        End Set
    End Property


    <XmlAttribute("Descricao")> _
    Public Property Descricao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property


    <XmlAttribute("Activa")> _
    Public Property Activa() As Boolean
        Get
            ' Reads the value directly as Boolean, with no explicit fallback for a null column.
            ' ActivaHasValue reports null separately.
            Return GetColumnValue(Of Boolean)(Columns.Activa)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Activa, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ActivaHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.Activa) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False stores null. True on a null column stores currentValue.GetValueOrDefault,
            ' which for a null Boolean? is False. For example, null then True gives False, while a
            ' stored True then True stays True.
            If Not value Then
                SetColumnValue(Columns.Activa, Nothing)
            Else
                Dim currentValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.Activa)
                If value And currentValue Is Nothing Then
                    SetColumnValue(Columns.Activa, currentValue.GetValueOrDefault)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' Read directly as DateTime, with no explicit fallback for a null column.
            Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' True on a null column stores GetValueOrDefault of a null DateTime?, which is
            ' DateTime.MinValue, 1 January 0001 at midnight. A stored date is left as it is.
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If value And currentValue Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, currentValue.GetValueOrDefault)
                End If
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
    Public Property ModifiedOn() As DateTime
        Get
            ' Read directly as DateTime, the same way as CreatedOn.
            Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Same as CreatedOnHasValue: False gives null, and True on a null column gives
            ' DateTime.MinValue.
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If value And currentValue Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, currentValue.GetValueOrDefault)
                End If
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

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' These fields are set when the class's shared fields initialize, and reading Schema here
    ''' builds the schema at that moment. Each field picks a column by position, so the Add order in
    ''' GetTableSchema must stay 0 PK_TipoCantina through 7 ModifiedBy.
    ''' </summary>
    Public Shared PkTipocantinaColumn As TableSchema.TableColumn = Schema.Columns.Item(0)
    Public Shared TipoColumn As TableSchema.TableColumn = Schema.Columns.Item(1)
    Public Shared DescricaoColumn As TableSchema.TableColumn = Schema.Columns.Item(2)
    Public Shared ActivaColumn As TableSchema.TableColumn = Schema.Columns.Item(3)
    Public Shared CreatedOnColumn As TableSchema.TableColumn = Schema.Columns.Item(4)
    Public Shared CreatedByColumn As TableSchema.TableColumn = Schema.Columns.Item(5)
    Public Shared ModifiedOnColumn As TableSchema.TableColumn = Schema.Columns.Item(6)
    Public Shared ModifiedByColumn As TableSchema.TableColumn = Schema.Columns.Item(7)



    ''' <summary>
    ''' Holds the database column names used as keys by the properties and by the column-value
    ''' constructor.
    ''' </summary>
    Public Structure Columns

        Public x As Integer
        Public Shared PkTipocantina As String = "PK_TipoCantina"
        Public Shared Tipo As String = "Tipo"
        Public Shared Descricao As String = "Descricao"
        Public Shared Activa As String = "Activa"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"


    End Structure

#End Region

#Region "Update PK Collections"

#End Region

#Region "Deep Save"

#End Region
End Class
#End Region

#Region "TipoCantinaCollection Class"
''' <summary>
''' Strongly-typed collection for the TipoCantina class.
''' </summary>
<Serializable()> _
Public Class TipoCantinaCollection
    Inherits SubSonic.ActiveList(Of TipoCantina, TipoCantinaCollection)

#Region "Object Modifiers"
#Region "Trim Whitespace"
    ''' <summary>
    ''' Removes in place every loaded item whose property differs from the value of any Equals where
    ''' clause, and returns this same list. Clauses with any other comparison never remove an item.
    ''' </summary>
    Public Function Filter() As TipoCantinaCollection
        ' Iterates backwards so that a Remove does not shift items still to be visited. For
        ' example, removing index 4 of 5 leaves indexes 0 to 3 where they were.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As TipoCantina = Me(i)
            For Each w As Where In Me.wheres
                Dim shouldRemove As Boolean = False
                ' The lookup uses the property name and ignores case, so ColumnName "PK_TipoCantina"
                ' finds its property.
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim value As Object = prop.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares boxed values and is type-sensitive. A stored
                            ' Boolean True against a String "True" counts as unequal, so the item
                            ' is removed.
                            If Not (Object.Equals(value, w.ParameterValue)) Then
                                shouldRemove = True
                            End If
                    End Select
                End If
                If shouldRemove Then
                    Me.Remove(item)
                    ' Stops checking further clauses once the item has been removed, so it is
                    ' never removed twice.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

#End Region

#Region "Public Add Trim Whitespace"

#End Region

#End Region

End Class
#End Region

End Namespace
