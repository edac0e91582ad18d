' Maps the VencimentoOutraMoedaConfig table of the dbo schema to an active-record class and a list
' class built on the Subsonic base types. The record class builds one shared table schema of
' fourteen columns on first use and registers it with the data provider. Every property reads and
' writes its column through GetColumnValue and SetColumnValue, keyed by the names in the Columns
' structure. Nullable columns appear as plain values with a paired HasValue flag. Shared Insert
' and Update helpers fill every column and save under the current user's name, while the list
' class adds an in-memory Filter that drops items failing its Equals conditions.
#Region " OutraMoedaConfig "

#Region "Using directives"

Imports Subsonic
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Reflection
Imports System.Web
Imports System.Threading
Imports System.Xml.Serialization

#End Region

Namespace LorroTix.DALPESSOAL

''' <summary>
''' Holds VencimentoOutraMoedaConfig records. Filter narrows a list that is already loaded, working
''' in memory from the conditions in the wheres list the collection carries, without querying the
''' database again.
''' </summary>
<Serializable()> _
Public Class VencimentoOutraMoedaConfigCollection
    Inherits ActiveList(Of VencimentoOutraMoedaConfig, VencimentoOutraMoedaConfigCollection)
    Public Sub New()


    End Sub
    ''' <summary>
    ''' Removes failing items in place and returns this same list, so any caller holding the old
    ''' reference sees the shorter list. Only Equals conditions can remove anything, and an empty
    ''' wheres list leaves every item where it was.
    ''' </summary>
    Public Function Filter() As VencimentoOutraMoedaConfigCollection

        ' Walks from the last index down, so a removal only shifts positions that were already
        ' visited. A forward loop would skip the item that follows each removed one.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentoOutraMoedaConfig = Me(i)
            For Each column As Where In wheres
                ' The flag is reset for each condition, and a single failing condition is enough
                ' to drop the item.
                Dim remove As Boolean = False
                ' Matched against property names, ignoring case. The property is Fk_Escola,
                ' and the database column FK_Escola also matches.
                Dim p As PropertyInfo = (item.GetType().GetProperty(column.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase))
                ' A property that cannot be read is not compared, so that condition lets the item
                ' stay.
                If p.CanRead Then
                    ' Nullable columns come back through the typed getters, so a null Ano reads as
                    ' 0 and a condition Ano = 0 keeps that row.
                    Dim value As Object = p.GetValue(item, Nothing)

                    Select Case column.Comparison
                        Case Comparison.Equals
                            ' Object.Equals also compares the boxed types. An Integer property of
                            ' 5 against a Long parameter of 5 is unequal, so the item is removed;
                            ' parameter values must use the property's own type.
                            If Not Object.Equals(value, column.ParameterValue) Then
                                remove = True
                            End If
                    End Select

                End If
                If remove Then
                    Me.Remove(item)
                    ' Once the item is removed, its remaining conditions are not checked.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class

''' <summary>
''' ActiveRecord class for the VencimentoOutraMoedaConfig table.
''' </summary>
<Serializable()> _
Public Class VencimentoOutraMoedaConfig
    Inherits ActiveRecord(Of VencimentoOutraMoedaConfig)
    #Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates a blank record with the schema ready and the defaults from SetDefaults applied. It
    ''' is marked new, so a later Save is treated as an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' When useDatabaseDefaults is False, neither SetDefaults nor ForceDefaults runs, so the
    ''' columns start unset. When it is True, ForceDefaults is called in place of SetDefaults. The
    ''' record is marked new in both cases.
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
    ''' Loads the row whose primary key equals keyID, with defaults applied before LoadByKey runs.
    ''' Unlike the blank constructors, this one does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any column. columnName should be a database column name such as those held in
    ''' Columns, for example "FK_Escola" rather than the property name.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, so the shared schema exists before any column value is
    ''' defaulted, set or loaded.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    #End Region

    #Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema lazily. The first access from a shared member such as CreateQuery or a
    ''' typed column accessor triggers GetTableSchema, even if no instance was ever constructed.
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
    ''' Does nothing once IsSchemaInitialized is true. The order in which columns are added here is
    ''' what the typed accessors below rely on: they fetch Schema.Columns by index 0 to 13, so
    ''' inserting or moving a column here shifts those indexes.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("VencimentoOutraMoedaConfig", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()

            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkVencimentoOutraMoedaConfig As New TableSchema.TableColumn(schema)
            ' The key is the only non-nullable column and it is auto-incremented. Insert therefore
            ' never sets it, while Update must supply it to address an existing row.
            colvarPkVencimentoOutraMoedaConfig.ColumnName = "PK_VencimentoOutraMoedaConfig"
            colvarPkVencimentoOutraMoedaConfig.DataType = DbType.Int32
            colvarPkVencimentoOutraMoedaConfig.MaxLength = 0
            colvarPkVencimentoOutraMoedaConfig.AutoIncrement = true
            colvarPkVencimentoOutraMoedaConfig.IsNullable = false
            colvarPkVencimentoOutraMoedaConfig.IsPrimaryKey = true
            colvarPkVencimentoOutraMoedaConfig.IsForeignKey = false
            colvarPkVencimentoOutraMoedaConfig.IsReadOnly = false

            schema.Columns.Add(colvarPkVencimentoOutraMoedaConfig)

            Dim colvarAno As New TableSchema.TableColumn(schema)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = false
            colvarAno.IsNullable = true
            colvarAno.IsPrimaryKey = false
            colvarAno.IsForeignKey = false
            colvarAno.IsReadOnly = false

            schema.Columns.Add(colvarAno)

            Dim colvarMes As New TableSchema.TableColumn(schema)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = false
            colvarMes.IsNullable = true
            colvarMes.IsPrimaryKey = false
            colvarMes.IsForeignKey = false
            colvarMes.IsReadOnly = false

            schema.Columns.Add(colvarMes)

            Dim colvarFkEscola As New TableSchema.TableColumn(schema)
            ' The database name is spelled FK_Escola, and Columns.Fk_Escola holds this same
            ' string. IsForeignKey stays false, so this schema declares no relation for the
            ' column.
            colvarFkEscola.ColumnName = "FK_Escola"
            colvarFkEscola.DataType = DbType.Int32
            colvarFkEscola.MaxLength = 0
            colvarFkEscola.AutoIncrement = false
            colvarFkEscola.IsNullable = true
            colvarFkEscola.IsPrimaryKey = false
            colvarFkEscola.IsForeignKey = false
            colvarFkEscola.IsReadOnly = false

            schema.Columns.Add(colvarFkEscola)

            Dim colvarTaxaCambio As New TableSchema.TableColumn(schema)
            colvarTaxaCambio.ColumnName = "TaxaCambio"
            colvarTaxaCambio.DataType = DbType.Double
            colvarTaxaCambio.MaxLength = 0
            colvarTaxaCambio.AutoIncrement = false
            colvarTaxaCambio.IsNullable = true
            colvarTaxaCambio.IsPrimaryKey = false
            colvarTaxaCambio.IsForeignKey = false
            colvarTaxaCambio.IsReadOnly = false

            schema.Columns.Add(colvarTaxaCambio)

            Dim colvarDataCambio As New TableSchema.TableColumn(schema)
            colvarDataCambio.ColumnName = "DataCambio"
            colvarDataCambio.DataType = DbType.DateTime
            colvarDataCambio.MaxLength = 0
            colvarDataCambio.AutoIncrement = false
            colvarDataCambio.IsNullable = true
            colvarDataCambio.IsPrimaryKey = false
            colvarDataCambio.IsForeignKey = false
            colvarDataCambio.IsReadOnly = false

            schema.Columns.Add(colvarDataCambio)

            Dim colvarMoedaSigla As New TableSchema.TableColumn(schema)
            colvarMoedaSigla.ColumnName = "MoedaSigla"
            ' An AnsiString column is non-Unicode text. MaxLength is 50 here, 100 for
            ' MoedaDescricao and 250 for the CreatedBy, ModifiedBy and DeletedBy columns.
            colvarMoedaSigla.DataType = DbType.AnsiString
            colvarMoedaSigla.MaxLength = 50
            colvarMoedaSigla.AutoIncrement = false
            colvarMoedaSigla.IsNullable = true
            colvarMoedaSigla.IsPrimaryKey = false
            colvarMoedaSigla.IsForeignKey = false
            colvarMoedaSigla.IsReadOnly = false

            schema.Columns.Add(colvarMoedaSigla)

            Dim colvarMoedaDescricao As New TableSchema.TableColumn(schema)
            colvarMoedaDescricao.ColumnName = "MoedaDescricao"
            colvarMoedaDescricao.DataType = DbType.AnsiString
            colvarMoedaDescricao.MaxLength = 100
            colvarMoedaDescricao.AutoIncrement = false
            colvarMoedaDescricao.IsNullable = true
            colvarMoedaDescricao.IsPrimaryKey = false
            colvarMoedaDescricao.IsForeignKey = false
            colvarMoedaDescricao.IsReadOnly = false

            schema.Columns.Add(colvarMoedaDescricao)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = false
            colvarCreatedOn.IsNullable = true
            colvarCreatedOn.IsPrimaryKey = false
            colvarCreatedOn.IsForeignKey = false
            colvarCreatedOn.IsReadOnly = false

            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = false
            colvarCreatedBy.IsNullable = true
            colvarCreatedBy.IsPrimaryKey = false
            colvarCreatedBy.IsForeignKey = false
            colvarCreatedBy.IsReadOnly = false

            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = false
            colvarModifiedOn.IsNullable = true
            colvarModifiedOn.IsPrimaryKey = false
            colvarModifiedOn.IsForeignKey = false
            colvarModifiedOn.IsReadOnly = false

            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = false
            colvarModifiedBy.IsNullable = true
            colvarModifiedBy.IsPrimaryKey = false
            colvarModifiedBy.IsForeignKey = false
            colvarModifiedBy.IsReadOnly = false

            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = false
            colvarDeletedOn.IsNullable = true
            colvarDeletedOn.IsPrimaryKey = false
            colvarDeletedOn.IsForeignKey = false
            colvarDeletedOn.IsReadOnly = false

            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = false
            colvarDeletedBy.IsNullable = true
            colvarDeletedBy.IsPrimaryKey = false
            colvarDeletedBy.IsForeignKey = false
            colvarDeletedBy.IsReadOnly = false

            schema.Columns.Add(colvarDeletedBy)

            ' BaseSchema is assigned before registration, so from here on the Schema property
            ' returns this table without rebuilding it.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentoOutraMoedaConfig",schema)
        End If
    End Sub

    ''' <summary>
    ''' Each call returns a fresh Query over this table. Going through Schema builds the schema
    ''' first if that has not happened yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

    #End Region

    #Region "Props"

    ''' <summary>
    ''' The key is read as a plain Integer, without the null handling that the other numeric columns
    ''' get.
    ''' </summary>
    <XmlAttribute("Pk_VencimentoOutraMoedaConfig")> _
    Public Property Pk_VencimentoOutraMoedaConfig() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoOutraMoedaConfig)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_VencimentoOutraMoedaConfig, value)
        End Set
    End Property

    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            ' A database null reads as 0, which cannot be told apart from a stored 0; use
            ' AnoHasValue to tell them apart.
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Setting Ano always stores a value. The only way to return the column to null is
            ' AnoHasValue = False.
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag out of serialized output. False stores null, and True stores 0 only
    ''' when the column is null. Example: with Ano null, setting True stores 0 and the flag then
    ''' reads True; with Ano already 7, the value stays 7.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Ano) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Ano, Nothing)
            Else
                If value And GetColumnValue(Of Nullable(Of Integer))(Columns.Ano) Is Nothing Then
                    SetColumnValue(Columns.Ano, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            ' Uses the same null-to-0 mapping as Ano, so a missing month reads as 0.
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

    <XmlIgnore()> _
    Public Property MesHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Mes) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Mes, Nothing)
            Else
                ' True only fills a null Mes with 0 and leaves an existing month untouched.
                If value And GetColumnValue(Of Nullable(Of Integer))(Columns.Mes) Is Nothing Then
                    SetColumnValue(Columns.Mes, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            ' A null FK_Escola reads as 0, so any code using 0 as a lookup value should check
            ' Fk_EscolaHasValue first.
            Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                ' Setting this flag to False is the only way to leave FK_Escola null, because the
                ' Fk_Escola setter always stores an Integer.
                SetColumnValue(Columns.Fk_Escola, Nothing)
            Else
                If value And GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing Then
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("TaxaCambio")> _
    Public Property TaxaCambio() As Double
        Get
            ' A null rate reads as 0.0. Code that divides by TaxaCambio sees the same 0 whether
            ' the rate is missing or stored as zero.
            Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TaxaCambio)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.TaxaCambio, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TaxaCambioHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Double))(Columns.TaxaCambio) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.TaxaCambio, Nothing)
            Else
                If value And GetColumnValue(Of Nullable(Of Double))(Columns.TaxaCambio) Is Nothing Then
                    ' True on a null rate stores 0, so the flag becomes True while the getter
                    ' still returns 0.
                    SetColumnValue(Columns.TaxaCambio, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("DataCambio")> _
    Public Property DataCambio() As Date
        Get
            ' A null date reads as 1900-01-01 rather than Date's default. A comparison against
            ' Nothing or Date.MinValue therefore never detects a missing value; check
            ' DataCambioHasValue instead.
            Dim prop As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DataCambio)
            If Not prop.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DataCambio, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataCambioHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Date))(Columns.DataCambio) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.DataCambio, Nothing)
            Else
                If value And GetColumnValue(Of Nullable(Of Date))(Columns.DataCambio) Is Nothing Then
                    ' True on a null date stores the same 1900-01-01 placeholder that the getter
                    ' returns. The getter's result stays the same, but the flag becomes True and
                    ' the column is no longer null in the database.
                    SetColumnValue(Columns.DataCambio, new DateTime(1900,1,1))
                End If
            End If
        End Set
    End Property

    <XmlAttribute("MoedaSigla")> _
    Public Property MoedaSigla() As String
        Get
            ' String columns have no HasValue pair and no substitute value. The getter returns
            ' whatever GetColumnValue gives for the column, which may be Nothing.
            Return GetColumnValue(Of String)(Columns.MoedaSigla)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.MoedaSigla, value)
        End Set
    End Property

    <XmlAttribute("MoedaDescricao")> _
    Public Property MoedaDescricao() As String
        Get
            Return GetColumnValue(Of String)(Columns.MoedaDescricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.MoedaDescricao, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            ' CreatedOn, ModifiedOn and DeletedOn all use the same 1900-01-01 placeholder for null
            ' as DataCambio.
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

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value And GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn) Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, new DateTime(1900,1,1))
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
    Public Property ModifiedOn() As Date
        Get
            ' A null ModifiedOn reads as 1900-01-01 as well, so sorting on this property puts rows
            ' never modified first.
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

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value And GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn) Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, new DateTime(1900,1,1))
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

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As Date
        Get
            ' A null DeletedOn reads as 1900-01-01, so DeletedOnHasValue is the reliable way to
            ' tell whether the column holds a date.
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

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            Else
                If value And GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn) Is Nothing Then
                    SetColumnValue(Columns.DeletedOn, new DateTime(1900,1,1))
                End If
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


    #Region "Typed Columns"

    Public Shared ReadOnly Property Pk_VencimentoOutraMoedaConfigColumn() As TableSchema.TableColumn
        Get
            ' These indexes are positional: index 0 is the first column added in GetTableSchema.
            ' Keep each index in step with that add order.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property TaxaCambioColumn() As TableSchema.TableColumn
        Get
            ' Index 4 is TaxaCambio, the fifth column added in GetTableSchema.
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property DataCambioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property MoedaSiglaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property MoedaDescricaoColumn() As TableSchema.TableColumn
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

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' Index 13 is the last of the fourteen columns, DeletedBy.
            Return Schema.Columns(13)
        End Get
    End Property

    #End Region

    #Region "Columns Struct"
    ''' <summary>
    ''' The shared strings give the exact database column names that every property getter and
    ''' setter uses as its key. Where the case differs from the property name, as in Pk_ and
    ''' Fk_Escola, the strings carry the database spelling.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, and x meets that
        ''' rule. Nothing in this file reads it.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_VencimentoOutraMoedaConfig As String = "PK_VencimentoOutraMoedaConfig"
        Public Shared Ano As String = "Ano"
        Public Shared Mes As String = "Mes"
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared TaxaCambio As String = "TaxaCambio"
        Public Shared DataCambio As String = "DataCambio"
        Public Shared MoedaSigla As String = "MoedaSigla"
        Public Shared MoedaDescricao As String = "MoedaDescricao"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"

    End Structure

    #End Region

    ''' <summary>
    ''' Creates and saves a new row in one call. Because no parameter is nullable, every nullable
    ''' column receives a concrete value: numbers become 0 rather than null, and an unset Date
    ''' argument is stored as Date's default. The key is left to the auto-increment.
    ''' </summary>
    Public Shared Sub Insert(varAno As Integer,varMes As Integer,varFk_Escola As Integer,varTaxaCambio As Double,varDataCambio As Date,varMoedaSigla As String,varMoedaDescricao As String,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String,varDeletedOn As Date,varDeletedBy As String)
        Dim item As New VencimentoOutraMoedaConfig()

        item.Ano = varAno

        item.Mes = varMes

        item.Fk_Escola = varFk_Escola

        item.TaxaCambio = varTaxaCambio

        item.DataCambio = varDataCambio

        item.MoedaSigla = varMoedaSigla

        item.MoedaDescricao = varMoedaDescricao

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Save is given the name from the web request's user when a request is present. Otherwise
        ' it gets the name from the current thread's principal, as in batch code running outside a
        ' request.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

    ''' <summary>
    ''' Writes a full row without loading it first, so every column is replaced by the given values.
    ''' A column the caller does not mean to change must still be passed its current value, or it is
    ''' overwritten, for example with 0.
    ''' </summary>
    Public Shared Sub Update(varPk_VencimentoOutraMoedaConfig As Integer,varAno As Integer,varMes As Integer,varFk_Escola As Integer,varTaxaCambio As Double,varDataCambio As Date,varMoedaSigla As String,varMoedaDescricao As String,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String,varDeletedOn As Date,varDeletedBy As String)
        Dim item As New VencimentoOutraMoedaConfig()

        item.Pk_VencimentoOutraMoedaConfig = varPk_VencimentoOutraMoedaConfig

        item.Ano = varAno

        item.Mes = varMes

        item.Fk_Escola = varFk_Escola

        item.TaxaCambio = varTaxaCambio

        item.DataCambio = varDataCambio

        item.MoedaSigla = varMoedaSigla

        item.MoedaDescricao = varMoedaDescricao

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Marks the object as an existing record, so Save addresses the row whose key is
        ' varPk_VencimentoOutraMoedaConfig. Without this, the object keeps the new state set by
        ' its constructor and Save treats it as an insert.
        item.IsNew = False

        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

End Class
End Namespace

#End Region
