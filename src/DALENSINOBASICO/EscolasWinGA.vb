' Maps the C_EscolaWinGA table, which pairs an Old_Id_Escola with a New_Id_Escola under an
' auto-increment key, onto a SubSonic ActiveRecord class, and adds a collection type that filters
' its loaded items in memory. The record class builds and registers its schema once, on first use,
' reads and writes columns through the names in its Columns structure, and offers shared Insert
' and Update methods that save under the current user's name. The collection's Filter checks each
' item against the where conditions held by the list and removes those that fail an equality test.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
'''<summary>
''' Strongly-typed collection for the EscolaWinGA class.
'''</summary>
<Serializable()> _
Public Class EscolaWinGACollection
    Inherits ActiveList(Of EscolaWinGA, EscolaWinGACollection)
    
    ''' <summary>
    ''' Removes, in place, each item that fails any Equals condition in wheres, and returns this
    ''' same collection rather than a copy. Conditions with any other comparison type are skipped
    ''' and never remove an item.
    ''' </summary>
    Public Function Filter() As EscolaWinGACollection
        ' Walking from the last index down keeps the indexes still to be visited valid after
        ' Me.Remove shifts later items left.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As EscolaWinGA = Me(i)
            For Each Where As Where In Me.wheres
                Dim removeItem As Boolean = False
                ' Where.ColumnName is looked up by reflection as a property name, and case is
                ' ignored.
                Dim prop As Reflection.PropertyInfo = item.GetType().GetProperty(Where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                ' A property without a getter is skipped, so its condition never removes the item.
                If prop.CanRead Then
                    Dim value As Object = prop.GetValue(item, Nothing)
                    Select Case Where.Comparison
                        Case Comparison.Equals
                            ' Object.Equals also compares types, so an Integer property value 5
                            ' against a Long parameter 5 counts as different and the item is
                            ' removed.
                            If Not Object.Equals(value, Where.ParameterValue) Then
                                removeItem = True
                                Exit Select
                            End If
                    End Select
                End If

                If removeItem Then
                    Me.Remove(item)
                    ' Once the item is removed, its remaining conditions are not checked, so it is
                    ' removed no more than once.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class

''' <summary>
''' This is an ActiveRecord class which wraps the C_EscolaWinGA table.
''' </summary>
<Serializable()> _
Public Class EscolaWinGA
    Inherits ActiveRecord(Of EscolaWinGA)
#Region ". Default Constructor ."
    ''' <summary>
    ''' Same constructor order as EscolaParalelismoMISI: schema, then defaults, then MarkNew so that
    ''' Save inserts.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        Me.SetDefaults()
    End Sub

    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region
#Region ". Prompt Constructors ."
#End Region

#Region ". Schema and Query Accessor  ."
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    Public Shared ReadOnly Property [Schema]() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' The IsSchemaInitialized guard means the schema is built and registered with the provider
        ' only once; the three columns are added in the order the typed column accessors index, 0
        ' to 2.
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("C_EscolaWinGA", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkEscolaWinGA As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkEscolaWinGA.ColumnName = "PK_EscolaWinGA"
            colvarPkEscolaWinGA.DataType = DbType.Int32
            colvarPkEscolaWinGA.MaxLength = 0
            colvarPkEscolaWinGA.AutoIncrement = True
            colvarPkEscolaWinGA.IsNullable = False
            colvarPkEscolaWinGA.IsPrimaryKey = True
            colvarPkEscolaWinGA.IsForeignKey = False
            colvarPkEscolaWinGA.IsReadOnly = False
            schema.Columns.Add(colvarPkEscolaWinGA)

            Dim colvarOldIdEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarOldIdEscola.ColumnName = "Old_Id_Escola"
            colvarOldIdEscola.DataType = DbType.Int32
            colvarOldIdEscola.MaxLength = 0
            colvarOldIdEscola.AutoIncrement = False
            ' Both id columns are non-nullable, which is why their properties read plain Integer
            ' values and have no HasValue flags.
            colvarOldIdEscola.IsNullable = False
            colvarOldIdEscola.IsPrimaryKey = False
            colvarOldIdEscola.IsForeignKey = False
            colvarOldIdEscola.IsReadOnly = False
            schema.Columns.Add(colvarOldIdEscola)

            Dim colvarNewIdEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNewIdEscola.ColumnName = "New_Id_Escola"
            colvarNewIdEscola.DataType = DbType.Int32
            colvarNewIdEscola.MaxLength = 0
            colvarNewIdEscola.AutoIncrement = False
            colvarNewIdEscola.IsNullable = False
            colvarNewIdEscola.IsPrimaryKey = False
            colvarNewIdEscola.IsForeignKey = False
            colvarNewIdEscola.IsReadOnly = False
            schema.Columns.Add(colvarNewIdEscola)

            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_EscolaWinGA", schema)
        End If
    End Sub
#End Region
#Region ". Query Accessor  ."
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region ". Object Properties  ."

    <XmlAttribute("Pk_EscolaWinGA")> _
    Public Property  Pk_EscolaWinGA As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_EscolaWinGA)
        End Get
        Set(ByVal value As Integer) 
            SetColumnValue(Columns.Pk_EscolaWinGA, value)
        End Set
    End Property

    <XmlAttribute("Old_Id_Escola")> _
    Public Property  Old_Id_Escola As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Old_Id_Escola)
        End Get
        Set(ByVal value As Integer) 
            SetColumnValue(Columns.Old_Id_Escola, value)
        End Set
    End Property

    <XmlAttribute("New_Id_Escola")> _
    Public Property  New_Id_Escola As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.New_Id_Escola)
        End Get
        Set(ByVal value As Integer) 
            SetColumnValue(Columns.New_Id_Escola, value)
        End Set
    End Property
#End Region


#Region ". Inserts and Updates  ."
    '''<summary>
    ''' Inserts a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Insert(ByVal varOld_Id_Escola As Integer, ByVal varNew_Id_Escola As Integer)
    ' The key is auto-increment, so only the two id columns are set before Save inserts the new
    ' row.
    Dim item As New EscolaWinGA()

        item.Old_Id_Escola = varOld_Id_Escola

        item.New_Id_Escola = varNew_Id_Escola


        ' The user name comes from the web request's user when an HttpContext exists, and
        ' otherwise from the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    '''<summary>
    ''' Updates a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Update(ByVal varPk_EscolaWinGA As Integer, ByVal varOld_Id_Escola As Integer, ByVal varNew_Id_Escola As Integer)
        ' Builds a fresh object rather than loading the existing row, so both id columns are
        ' overwritten with the arguments.
        Dim item As New EscolaWinGA()

        item.Pk_EscolaWinGA = varPk_EscolaWinGA

        item.Old_Id_Escola = varOld_Id_Escola

        item.New_Id_Escola = varNew_Id_Escola

        ' Clearing IsNew makes Save update the row whose key is varPk_EscolaWinGA instead of
        ' inserting a new one.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region ". Deletes  ."
#End Region

#Region ". Fetch By Param  ."
#End Region

#Region ". Helpers  ."
#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Indexes 0 to 2 follow the order of the Add calls in GetTableSchema and must change with it.
    ''' </summary>
    Public Shared ReadOnly Property Pk_EscolaWinGAColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Old_Id_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property New_Id_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Database column names used as keys by the properties; each must match a ColumnName set in
    ''' GetTableSchema.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        Public Shared Pk_EscolaWinGA As String = "PK_EscolaWinGA"
        Public Shared Old_Id_Escola As String = "Old_Id_Escola"
        Public Shared New_Id_Escola As String = "New_Id_Escola"
    End Structure
#End Region
End Class
End Namespace
