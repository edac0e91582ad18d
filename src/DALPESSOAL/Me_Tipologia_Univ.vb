' Wraps the ME_Tipologia_Univ table as an ActiveRecord class and adds a typed list of those
' records. The table has an auto-increment key, a nullable integer Tipo and a Descricao of up to
' 255 ANSI characters. The record class builds and registers its shared schema on first use, then
' creates or loads rows through its constructors and exposes typed properties plus shared Insert
' and Update helpers. The list adds an in-memory Filter that narrows items already loaded, using
' the Equals conditions stored in the list's wheres, and sends no new query.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    '''Strongly-typed collection for the Me_Tipologia_Univ class.
    '''</summary>
    <Serializable()> _
    Public Class Me_Tipologia_UnivCollection
        Inherits ActiveList(Of Me_Tipologia_Univ, Me_Tipologia_UnivCollection)
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter
        ''' </summary>
        ''' <returns>Me_Tipologia_UnivCollection</returns>
        Public Function Filter() As Me_Tipologia_UnivCollection
            ' Walks from the last index down so removing an item never shifts the positions still
            ' to be visited; on an empty list the loop does not run and the list comes back
            ' unchanged.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As Me_Tipologia_Univ = Me(i)
                ' Conditions are tested in turn for each item, and the first one that fails
                ' removes it, so all conditions must hold for an item to stay.
                For Each filterWhere As Where In Me.wheres
                    Dim removeItem As Boolean = False
                    ' ColumnName is matched to a property name by reflection, ignoring case, so
                    ' it may spell the property (Pk_TipologiaUniversidade) or the column
                    ' (PK_TipologiaUniversidade).
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(filterWhere.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Only Equals is evaluated; under any other comparison removeItem stays
                        ' False, so such a condition keeps every item.
                        Select Case filterWhere.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares boxed values by type as well as value.
                                ' Tipo 3 matches an Integer parameter of 3 but not Long 3 or the
                                ' string "3". A NULL Tipo reads as 0 through the property, so a
                                ' condition Tipo = 0 also keeps rows whose Tipo is NULL.
                                If Not Object.Equals(val, filterWhere.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        ' Stops checking conditions once the item has been removed, since the
                        ' remaining ones cannot bring it back.
                        Exit For
                    End If
                Next
            Next
            ' Returns the same instance, filtered in place, so the original unfiltered contents
            ' are no longer available from it.
            Return Me
        End Function

    End Class

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the ME_Tipologia_Univ table.
    ''' </summary>
    <Serializable()> _
    Public Class Me_Tipologia_Univ
        Inherits ActiveRecord(Of Me_Tipologia_Univ)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record with the class defaults; MarkNew runs last so it counts as
        ''' new.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Never calls SetDefaults: True applies ForceDefaults instead, and False leaves the new
        ''' record with no defaults.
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
        ''' Defaults are set first, and LoadByKey then overwrites them with the row whose primary
        ''' key equals keyID.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName is a database column name such as those in Columns, for example
        ''' PK_TipologiaUniversidade.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Runs at the start of every constructor and from Schema, so no column value is touched
        ''' before the schema exists.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Lazily builds the schema, so the shared accessors work even before any record has been
        ''' constructed.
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
        ''' Guarded by IsSchemaInitialized so the table description is created only while that flag
        ''' is false. It adds the key, Tipo and Descricao in that order, stores the result in
        ''' BaseSchema and registers it with the provider.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("ME_Tipologia_Univ", TableType.Table, DataService.GetInstance("SubSonicProviderFenneZa"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns
                Dim colvarPk_TipologiaUniversidade As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarPk_TipologiaUniversidade.ColumnName = "PK_TipologiaUniversidade"
                colvarPk_TipologiaUniversidade.DataType = DbType.Int32
                colvarPk_TipologiaUniversidade.MaxLength = 0
                ' Generated by the database, so Insert leaves it unset.
                colvarPk_TipologiaUniversidade.AutoIncrement = True
                colvarPk_TipologiaUniversidade.IsNullable = False
                colvarPk_TipologiaUniversidade.IsPrimaryKey = True
                colvarPk_TipologiaUniversidade.IsForeignKey = False
                colvarPk_TipologiaUniversidade.IsReadOnly = False
                schemaTable.Columns.Add(colvarPk_TipologiaUniversidade)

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

                Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDescricao.ColumnName = "Descricao"
                colvarDescricao.DataType = DbType.AnsiString
                colvarDescricao.MaxLength = 255
                colvarDescricao.AutoIncrement = False
                colvarDescricao.IsNullable = True
                colvarDescricao.IsPrimaryKey = False
                colvarDescricao.IsForeignKey = False
                colvarDescricao.IsReadOnly = False
                schemaTable.Columns.Add(colvarDescricao)

                ' BaseSchema is shared, so every instance and every shared helper sees this one
                ' description.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderFenneZa").AddSchema("ME_Tipologia_Univ", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Reads Schema rather than BaseSchema, so the schema is built before the Query uses it.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("Pk_TipologiaUniversidade")> _
        Public Property Pk_TipologiaUniversidade() As Integer
            Get
                ' Plain Integer, because the key column is not nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_TipologiaUniversidade)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_TipologiaUniversidade, value)
            End Set
        End Property

        <XmlAttribute("Tipo")> _
        Public Property Tipo() As Integer
            Get
                ' NULL reads as 0; for example a row whose Tipo is NULL gives Tipo = 0 and
                ' TipoHasValue = False.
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
                ' False writes NULL. True writes 0 only when the column is NULL and leaves an
                ' existing value such as 4 unchanged.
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

        <XmlAttribute("Descricao")> _
        Public Property Descricao() As String
            Get
                Return GetColumnValue(Of String)(Columns.Descricao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Descricao, value)
            End Set
        End Property

#End Region

#Region "Insert Methods"

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varTipo As Integer, ByVal varDescricao As String)
            ' The auto-increment key is not set here; it is left for the database.
            Dim item As Me_Tipologia_Univ = New Me_Tipologia_Univ()

            item.Tipo = varTipo

            item.Descricao = varDescricao

            ' The name passed to Save is the web user's inside an HTTP request and the thread
            ' principal's outside one.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_TipologiaUniversidade As Integer, ByVal varTipo As Integer, ByVal varDescricao As String)
            ' Fills a fresh record from the arguments without loading the stored row first.
            Dim item As Me_Tipologia_Univ = New Me_Tipologia_Univ()

            item.Pk_TipologiaUniversidade = varPk_TipologiaUniversidade

            item.Tipo = varTipo

            item.Descricao = varDescricao

            ' With IsNew False, Save treats the record as the existing row keyed by
            ' varPk_TipologiaUniversidade.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Typed Columns"

        Public Shared ReadOnly Property Pk_TipologiaUniversidadeColumn() As TableSchema.TableColumn
            Get
                ' Indexes follow the order of the Add calls in GetTableSchema: key 0, Tipo 1,
                ' Descricao 2.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Database column names used by the property accessors; the key keeps the column's casing,
        ''' PK_TipologiaUniversidade.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' Present because a Visual Basic structure needs at least one instance member and the
            ''' shared fields do not count.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_TipologiaUniversidade As String = "PK_TipologiaUniversidade"
            Public Shared Tipo As String = "Tipo"
            Public Shared Descricao As String = "Descricao"
        End Structure

#End Region

    End Class
End Namespace
