' Maps the dbo.ConvencaoMedicos table to a SubSonic ActiveRecord class and a list class that can
' prune itself in memory. The table has an auto-incremented integer key, a nullable integer Tipo
' and a text Convencao of up to 255 characters. The table schema is built lazily by the shared
' GetTableSchema and registered with the SubSonicProviderInovarPessoal provider. Every constructor
' and the Schema property pass through that method first, so loads, saves, queries and the column
' accessors share one schema object. The shared Insert and Update helpers build a fresh record and
' save it under the current web or thread user's name.
Option Strict On
Option Explicit On

Imports SubSonic
Imports SubSonic.Utilities
Imports System
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
'''<summary>
'''A strongly-typed collection of ConvencaoMedico instances.
'''</summary>
<Serializable()> _
Public Class ConvencaoMedicoCollection
    Inherits ActiveList(Of ConvencaoMedico, ConvencaoMedicoCollection)
#Region "Constructors"
    ''' <summary>
    ''' Filters the loaded rows in memory against the Wheres conditions and returns this same list,
    ''' not a copy. A row is kept only if, for every Equals condition, the property named by the
    ''' column holds a value equal to the parameter. Conditions with any other comparison never
    ''' remove a row. For example, with Tipo = 2 as the only Equals condition, rows with Tipo 1 are
    ''' removed and rows with Tipo 2 stay; a row whose Tipo is null reads as 0 here.
    ''' </summary>
    Public Function Filter() As ConvencaoMedicoCollection
        ' Walking from the last index down keeps Remove from shifting the rows not yet visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim obj As ConvencaoMedico = Me(i)
            For Each item As Where In Wheres
                Dim isMatch As Boolean = False
                ' IgnoreCase lets a column name such as PK_Convencao find the property
                ' Pk_Convencao.
                Dim PropertyInfo As System.Reflection.PropertyInfo = obj.GetType.GetProperty(item.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If (PropertyInfo.CanRead) Then
                    Dim val As Object = PropertyInfo.GetValue(obj, Nothing)
                    Select Case item.Comparison
                        Case Comparison.Equals
                            ' Despite its name, isMatch is set when the value differs, marking the
                            ' row to drop. Object.Equals compares boxed values, so the parameter
                            ' must have the property's type to count as equal; an Integer 2 equals
                            ' Tipo 2, but the string "2" does not.
                            If Not (Object.Equals(val, item.ParameterValue)) Then
                                isMatch = True
                            End If
                            Exit Select
                    End Select
                End If

                ' One differing condition is enough, so Exit For skips the row's remaining
                ' conditions and moves on to the previous index.
                If isMatch Then
                    Me.Remove(obj)
                    Exit For
                End If
            Next
        Next

        Return Me
    End Function
#End Region
End Class

#Region "ConvencaoMedico Class"
''' <summary>
''' This is an ActiveRecord class which wraps the ConvencaoMedicos table.
''' </summary>
<Serializable()> _
Partial Public Class ConvencaoMedico
    Inherits ActiveRecord(Of ConvencaoMedico)
    #Region ".ctors and Default Settings"
    ''' <summary>
    ''' Creates a new <see cref="ConvencaoMedico"/> instance.
    ''' </summary>
    Public Sub New()
        ' SetSQLProps comes first so the schema exists before defaults are applied, and MarkNew
        ' then flags the record so Save inserts it.
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    ''' <summary>
    ''' When useDatabaseDefaults is True, the defaults come from ForceDefaults; when it is False, no
    ''' defaults are set, since SetDefaults is not called on this path.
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
    ''' Creates a new <see cref="ConvencaoMedico"/> instance.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        ' Fills this instance from the row whose primary key is keyID, and unlike the
        ' parameterless constructor it does not call MarkNew.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Creates a new <see cref="ConvencaoMedico"/> instance.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' Loads this instance by matching columnName against columnValue instead of by the key.
        LoadByParam(columnName, columnValue)
    End Sub
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
    #End Region

    #Region "Schema and Query Accessor"
    ''' <summary>
    ''' Gets the Schema for the current table.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema on first access, so shared callers such as CreateQuery and the
            ' column accessors work before any instance exists.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' The guard lets every constructor call this cheaply, skipping the rebuild and the
        ' provider registration once the schema is initialized.
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As New TableSchema.Table("ConvencaoMedicos", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkConvencao As New TableSchema.TableColumn(schema)
            colvarPkConvencao.ColumnName = "PK_Convencao"
            colvarPkConvencao.DataType = DbType.Int32
            colvarPkConvencao.MaxLength = 0
            colvarPkConvencao.AutoIncrement = True
            colvarPkConvencao.IsNullable = False
            colvarPkConvencao.IsPrimaryKey = True
            colvarPkConvencao.IsForeignKey = False
            colvarPkConvencao.IsReadOnly = False
            schema.Columns.Add(colvarPkConvencao)

            Dim colvarTipo As New TableSchema.TableColumn(schema)
            colvarTipo.ColumnName = "Tipo"
            colvarTipo.DataType = DbType.Int32
            colvarTipo.MaxLength = 0
            colvarTipo.AutoIncrement = False
            colvarTipo.IsNullable = True
            colvarTipo.IsPrimaryKey = False
            colvarTipo.IsForeignKey = False
            colvarTipo.IsReadOnly = False
            schema.Columns.Add(colvarTipo)

            Dim colvarConvencao As New TableSchema.TableColumn(schema)
            colvarConvencao.ColumnName = "Convencao"
            ' AnsiString with MaxLength 255 describes a non-Unicode text column of at most 255
            ' characters.
            colvarConvencao.DataType = DbType.AnsiString
            colvarConvencao.MaxLength = 255
            colvarConvencao.AutoIncrement = False
            colvarConvencao.IsNullable = True
            colvarConvencao.IsPrimaryKey = False
            colvarConvencao.IsForeignKey = False
            colvarConvencao.IsReadOnly = False
            schema.Columns.Add(colvarConvencao)

            ' BaseSchema is assigned here, so from now on the Schema property returns this object.
            BaseSchema = schema
            'add this schema to the provider
            '1) It allows us to not always pass a reference to the schema around
            '2) The provider name is in the schema - so now Query can query multiple databases
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("ConvencaoMedicos", schema)
        End If
    End Sub

    ''' <summary>
    ''' Creates a new Query object that can fetch this table's data.
    ''' </summary>
    ''' <value>The query.</value>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
    #End Region
    #Region "Props"

    ''' <summary>
    ''' The three column properties serialize as XML attributes, while TipoHasValue is kept out with
    ''' XmlIgnore.
    ''' </summary>
    <XmlAttribute("Pk_Convencao")> 
    Public Property Pk_Convencao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Convencao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Convencao, value)
        End Set
    End Property
    <XmlAttribute("Tipo")> 
    Public Property Tipo() As Integer
        Get
            Dim objValue As Integer? = GetColumnValue(Of Integer?)(Columns.Tipo)
            ' A null Tipo comes back as 0 (CInt(Nothing)), so this property cannot tell null from
            ' a stored 0; TipoHasValue makes that distinction.
            Return If(objValue.HasValue, objValue.Value, CInt(Nothing))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Tipo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TipoHasValue() As Boolean
        Get
            ' This is True only when the stored Tipo is not null, even when that value is 0.
            If Not GetColumnValue(Of Integer?)(Columns.Tipo).HasValue Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim objValue As Integer? = GetColumnValue(Of Integer?)(Columns.Tipo)
            ' Setting False clears Tipo to null. Setting True turns a null into 0 and leaves an
            ' existing value, such as 5, unchanged.
            If Not value Then
                SetColumnValue(Columns.Tipo, Nothing)
            ElseIf value And Not objValue.HasValue Then
                SetColumnValue(Columns.Tipo, 0)
            End If
        End Set
    End Property
    <XmlAttribute("Convencao")> 
    Public Property Convencao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Convencao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Convencao, value)
        End Set
    End Property
    #End Region
    #Region "Public Methods"
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varTipo As Integer, ByVal varConvencao As String)
        Dim item As New ConvencaoMedico()

        item.Tipo = varTipo
        item.Convencao = varConvencao

        ' The saving user's name comes from the web request when one is running and otherwise from
        ' the thread's principal, so the helper also works outside ASP.NET.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Convencao As Integer, ByVal varTipo As Integer, ByVal varConvencao As String)
        ' The parameterless constructor applies defaults and marks the record new, and setting
        ' IsNew to False below makes Save update the row keyed by varPk_Convencao instead of
        ' inserting one. This helper always gives Tipo an integer, never null.
        Dim item As New ConvencaoMedico()

        item.Pk_Convencao = varPk_Convencao
        item.Tipo = varTipo
        item.Convencao = varConvencao
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
    
    #End Region
    #Region "Columns Struct"
    Public Shared ReadOnly Property Pk_ConvencaoColumn() As TableSchema.TableColumn
        Get
            ' These indexes follow the order in which GetTableSchema adds the columns.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property ConvencaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    ''' <summary>
    ''' Holds the database column names the property accessors use. The field x is an unused
    ''' instance field, because a Visual Basic structure must declare at least one instance member.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer

        ''' <summary>
        ''' This value keeps the table's PK_ spelling, which differs in case from the property
        ''' Pk_Convencao.
        ''' </summary>
        Public Shared Pk_Convencao As String = "PK_Convencao"
        Public Shared Tipo As String = "Tipo"
        Public Shared Convencao As String = "Convencao"
    End Structure
    #End Region
End Class
#End Region
End Namespace
