' Wraps the ME_Universidades table as an ActiveRecord class and adds a typed list of those
' records. Each row has an auto-increment key, two ANSI strings of up to 255 characters (Codigo
' and Universidade) and a nullable integer Tipo. The class name is singular while the table name
' is plural, so the table name appears only in GetTableSchema. The record class builds and
' registers its shared schema on first use, creates or loads rows through its constructors and
' offers typed properties plus shared Insert and Update helpers. The list's Filter narrows records
' already in memory by the Equals conditions stored in its wheres.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    '''Strongly-typed collection for the Me_Universidade class.
    '''</summary>
    <Serializable()> _
    Public Class Me_UniversidadeCollection
        Inherits ActiveList(Of Me_Universidade, Me_UniversidadeCollection)
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>Me_UniversidadeCollection</returns>
        Public Function Filter() As Me_UniversidadeCollection
            ' Runs from the end so each Remove leaves the indices still to be visited in place; an
            ' empty list skips the loop and is returned as is.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Me_Universidade = Me(i)
                ' An item stays only if every stored condition holds; the first failure removes
                ' it.
                For Each filterWhere As Where In Me.wheres
                    Dim removeItem As Boolean = False
                    ' The property is looked up by name, ignoring case; pass
                    ' Pk_Universidade or the column name PK_Universidade.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(filterWhere.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Only the Equals comparison can remove an item; with any other comparison
                        ' removeItem stays False, so that condition is passed for every item.
                        Select Case filterWhere.Comparison
                            Case Comparison.Equals
                                ' Compares with Object.Equals on boxed values, so the type matters
                                ' as well as the value. Tipo 2 matches an Integer 2 but not a Long
                                ' 2 or the string "2". Codigo compares as a case-sensitive string,
                                ' and a NULL Tipo reads as 0, so Tipo = 0 keeps NULL rows too.
                                If Not Object.Equals(val, filterWhere.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        ' Stops checking this item's conditions once it has been removed.
                        Exit For
                    End If
                Next
            Next
            ' Returns this same list, now filtered in place.
            Return Me
        End Function

    End Class

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the ME_Universidades table.
    ''' </summary>
    <Serializable()> _
    Public Class Me_Universidade
        Inherits ActiveRecord(Of Me_Universidade)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' New unsaved record with the class defaults; MarkNew is last so it is saved as new.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' SetDefaults is not called here: True applies ForceDefaults, and False leaves every
        ''' column unset.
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
        ''' Defaults first, then LoadByKey replaces them with the row whose key equals keyID.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName is the database column name, for example PK_Universidade rather than the
        ''' property name Pk_Universidade.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Called by every constructor and by Schema, so the schema exists before any column is
        ''' used.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Builds the schema on first access, so CreateQuery and the typed column accessors work
        ''' without an instance.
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
        ''' Does its work only while IsSchemaInitialized is false. It describes the table in the dbo
        ''' schema with four columns added in a fixed order, stores it in BaseSchema and registers
        ''' it with the provider under ME_Universidades.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("ME_Universidades", TableType.Table, DataService.GetInstance("SubSonicProviderFenneZa"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns
                Dim colvarPk_Universidade As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarPk_Universidade.ColumnName = "PK_Universidade"
                colvarPk_Universidade.DataType = DbType.Int32
                colvarPk_Universidade.MaxLength = 0
                ' Filled by the database, which is why Insert does not set it.
                colvarPk_Universidade.AutoIncrement = True
                colvarPk_Universidade.IsNullable = False
                colvarPk_Universidade.IsPrimaryKey = True
                colvarPk_Universidade.IsForeignKey = False
                colvarPk_Universidade.IsReadOnly = False
                schemaTable.Columns.Add(colvarPk_Universidade)

                Dim colvarCodigo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCodigo.ColumnName = "Codigo"
                colvarCodigo.DataType = DbType.AnsiString
                colvarCodigo.MaxLength = 255
                colvarCodigo.AutoIncrement = False
                colvarCodigo.IsNullable = True
                colvarCodigo.IsPrimaryKey = False
                colvarCodigo.IsForeignKey = False
                colvarCodigo.IsReadOnly = False
                schemaTable.Columns.Add(colvarCodigo)

                Dim colvarUniversidade As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarUniversidade.ColumnName = "Universidade"
                colvarUniversidade.DataType = DbType.AnsiString
                colvarUniversidade.MaxLength = 255
                colvarUniversidade.AutoIncrement = False
                colvarUniversidade.IsNullable = True
                colvarUniversidade.IsPrimaryKey = False
                colvarUniversidade.IsForeignKey = False
                colvarUniversidade.IsReadOnly = False
                schemaTable.Columns.Add(colvarUniversidade)

                Dim colvarTipo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarTipo.ColumnName = "Tipo"
                colvarTipo.DataType = DbType.Int32
                colvarTipo.MaxLength = 0
                colvarTipo.AutoIncrement = False
                colvarTipo.IsNullable = True
                colvarTipo.IsPrimaryKey = False
                colvarTipo.IsForeignKey = False
                colvarTipo.IsReadOnly = False
                schemaTable.Columns.Add(colvarTipo)

                ' Shared by all instances, and the value that Schema returns from now on.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderFenneZa").AddSchema("ME_Universidades", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Uses Schema so the table description is built before the Query sees it.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("Pk_Universidade")> _
        Public Property Pk_Universidade() As Integer
            Get
                ' Read as a plain Integer since the key column is not nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_Universidade)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Universidade, value)
            End Set
        End Property

        <XmlAttribute("Codigo")> _
        Public Property Codigo() As String
            Get
                ' Returned as stored; a NULL Codigo comes back as Nothing, with no default
                ' substituted.
                Return GetColumnValue(Of String)(Columns.Codigo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Codigo, value)
            End Set
        End Property

        <XmlAttribute("Universidade")> _
        Public Property Universidade() As String
            Get
                Return GetColumnValue(Of String)(Columns.Universidade)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Universidade, value)
            End Set
        End Property

        <XmlAttribute("Tipo")> _
        Public Property Tipo() As Integer
            Get
                ' NULL reads as 0; a row with Tipo NULL gives Tipo = 0 and TipoHasValue = False.
                Return If(GetColumnValue(Of Integer?)(Columns.Tipo), 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Tipo, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TipoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Tipo).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' False writes NULL. True writes 0 only if the column is NULL and otherwise keeps
                ' the existing value, for example 5.
                Dim hasval As Integer? = GetColumnValue(Of Integer?)(Columns.Tipo)
                If Not value Then
                    SetColumnValue(Columns.Tipo, Nothing)
                Else
                    If value And Not hasval.HasValue Then
                        SetColumnValue(Columns.Tipo, 0)
                    End If
                End If
            End Set
        End Property

#End Region

#Region "Insert Methods"

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varCodigo As String, ByVal varUniversidade As String, ByVal varTipo As Integer)
            ' The key is not assigned because the database generates it.
            Dim item As Me_Universidade = New Me_Universidade()

            item.Codigo = varCodigo

            item.Universidade = varUniversidade

            item.Tipo = varTipo

            ' Save receives the web user's name in an HTTP request, otherwise the thread
            ' principal's name.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_Universidade As Integer, ByVal varCodigo As String, ByVal varUniversidade As String, ByVal varTipo As Integer)
            ' Builds the record purely from the arguments; the stored row is not read beforehand.
            Dim item As Me_Universidade = New Me_Universidade()

            item.Pk_Universidade = varPk_Universidade

            item.Codigo = varCodigo

            item.Universidade = varUniversidade

            item.Tipo = varTipo

            ' Marking the record as not new makes Save treat it as the existing row keyed by
            ' varPk_Universidade.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' These indexes mirror the Add order in GetTableSchema: key 0, Codigo 1, Universidade 2,
        ''' Tipo 3.
        ''' </summary>
        Public Shared ReadOnly Property Pk_UniversidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property CodigoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property UniversidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Database column names for the property accessors; the key name keeps the table's casing,
        ''' PK_Universidade.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' Exists because a Visual Basic structure needs at least one instance member and the
            ''' shared fields do not count.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_Universidade As String = "PK_Universidade"
            Public Shared Codigo As String = "Codigo"
            Public Shared Universidade As String = "Universidade"
            Public Shared Tipo As String = "Tipo"
        End Structure

#End Region

    End Class
End Namespace
