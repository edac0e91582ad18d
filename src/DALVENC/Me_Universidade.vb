' Maps the ME_Universidades table in the dbo schema to the singular-named SubSonic record
' Me_Universidade, which has an integer key ID, string Codigo and Universidade fields, and a
' nullable integer Tipo. A companion list class narrows rows it already holds by testing property
' values in memory. Every constructor ensures the table description is built and registered with
' the provider before defaults are applied and the record is marked new or loaded. Shared Schema,
' column accessors and CreateQuery use that single description, and the shared Insert and Update
' helpers write all four columns and save under the current user's name.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
    ''' <summary>
    ''' Strongly-typed collection for the Me_Universidade class.
    ''' </summary>
    <Serializable()> _
    Public Class Me_UniversidadeCollection
        Inherits ActiveList(Of Me_Universidade, Me_UniversidadeCollection)

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Filters an existing collection based on the set criteria. This is an in-memory filter.
        ''' </summary>
        ''' <returns>Me_UniversidadeCollection</returns>
        Public Function Filter() As Me_UniversidadeCollection
            ' Counting down keeps the remaining indexes valid while records are removed from the
            ' list being walked.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim record As Me_Universidade = Me(i)

                ' All conditions must pass. The first failure removes the record and skips the
                ' remaining conditions, so the order of conditions only affects how many are
                ' evaluated, not the result.
                For Each condition As Where In Me.wheres
                    Dim shouldRemove As Boolean = False
                    ' Looks up a public instance property by the condition's column name, ignoring
                    ' case, so "universidade" resolves to the Universidade property and its
                    ' current value is compared.
                    Dim pi As System.Reflection.PropertyInfo = record.[GetType]().GetProperty(condition.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim testValue As Object = pi.GetValue(record, Nothing)
                        'only the AND operator is supported: if one test fails, the item fails
                        Select Case condition.Comparison
                            ' Equality is the only comparison that can remove a record; any other
                            ' comparison type leaves it in the list.
                            Case Comparison.Equals
                                ' Object.Equals compares type and value, and strings ordinally: a
                                ' Codigo of "abc" fails a condition for "ABC", and an Integer Tipo
                                ' fails a condition whose value is a Long of the same number.
                                If Not Object.Equals(testValue, condition.ParameterValue) Then
                                    shouldRemove = True
                                End If
                        End Select
                    End If
                    If shouldRemove Then
                        ' Removes the record read at index i; Exit For then moves on to the next
                        ' index.
                        Me.Remove(record)
                        Exit For
                    End If
                Next
            Next
            ' Returns this same collection, now holding only the records that met every Equals
            ' condition.
            Return Me
        End Function
    End Class
    ''' <summary>
    ''' An ActiveRecord class which wraps the ME_Universidades table.
    ''' </summary>
    <Serializable()> _
    Public Class Me_Universidade
        Inherits ActiveRecord(Of Me_Universidade)

#Region " .ctors and Default Settings "

        ''' <summary>
        ''' The schema must exist before SetDefaults runs; MarkNew afterwards makes Save insert the
        ''' record.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' True applies database defaults through ForceDefaults; False applies no defaults, since
        ''' SetDefaults is not called on this path.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then ForceDefaults()
            MarkNew()
        End Sub

        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose ID equals keyID. The record is not marked new, so Save on it targets
        ''' that row.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by one column and its value, for example Columns.Codigo with a code string, after
        ''' the same schema and default steps.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region " Schema and Query Accessor  "

        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Built on demand so that shared members such as CreateQuery and the column accessors can
        ''' run before any instance is created.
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
        ''' Only runs while IsSchemaInitialized is false, so the definition is created and
        ''' registered with the provider once.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As New TableSchema.Table("ME_Universidades", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns
                Dim colvarId As New TableSchema.TableColumn(schemaTable)
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                ' ID is not auto-increment, so Insert and any new record must be given an explicit
                ' key.
                colvarId.AutoIncrement = False
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False

                schemaTable.Columns.Add(colvarId)

                Dim colvarCodigo As New TableSchema.TableColumn(schemaTable)
                colvarCodigo.ColumnName = "Codigo"
                colvarCodigo.DataType = DbType.AnsiString
                ' Codigo and Universidade below are non-Unicode strings limited to 255 characters
                ' and may be NULL.
                colvarCodigo.MaxLength = 255
                colvarCodigo.AutoIncrement = False
                colvarCodigo.IsNullable = True
                colvarCodigo.IsPrimaryKey = False
                colvarCodigo.IsForeignKey = False
                colvarCodigo.IsReadOnly = False

                schemaTable.Columns.Add(colvarCodigo)

                Dim colvarUniversidade As New TableSchema.TableColumn(schemaTable)
                colvarUniversidade.ColumnName = "Universidade"
                colvarUniversidade.DataType = DbType.AnsiString
                colvarUniversidade.MaxLength = 255
                colvarUniversidade.AutoIncrement = False
                colvarUniversidade.IsNullable = True
                colvarUniversidade.IsPrimaryKey = False
                colvarUniversidade.IsForeignKey = False
                colvarUniversidade.IsReadOnly = False

                schemaTable.Columns.Add(colvarUniversidade)

                Dim colvarTipo As New TableSchema.TableColumn(schemaTable)
                colvarTipo.ColumnName = "Tipo"
                colvarTipo.DataType = DbType.Int32
                colvarTipo.MaxLength = 0
                colvarTipo.AutoIncrement = False
                ' Tipo is a nullable Int32, which is why its property is paired with TipoHasValue.
                colvarTipo.IsNullable = True
                colvarTipo.IsPrimaryKey = False
                colvarTipo.IsForeignKey = False
                colvarTipo.IsReadOnly = False

                schemaTable.Columns.Add(colvarTipo)

                ' BaseSchema is set before registration so Schema returns it; registering with the
                ' provider under the table name lets queries that name the table find this
                ' definition.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("ME_Universidades", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Returns a query bound to this table, building the schema first if needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("Id")>
        Public Property Id() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Id, value)
            End Set
        End Property

        <XmlAttribute("Codigo")>
        Public Property Codigo() As String
            Get
                ' Codigo and Universidade pass NULL through as Nothing, unlike Tipo, which maps
                ' NULL to 0.
                Return GetColumnValue(Of String)(Columns.Codigo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Codigo, value)
            End Set
        End Property

        <XmlAttribute("Universidade")>
        Public Property Universidade() As String
            Get
                Return GetColumnValue(Of String)(Columns.Universidade)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Universidade, value)
            End Set
        End Property

        <XmlAttribute("Tipo")>
        Public Property Tipo() As Integer
            Get
                ' NULL Tipo is reported as 0, so 0 here may mean either a stored zero or no value;
                ' check TipoHasValue to tell them apart.
                Dim propValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Tipo)
                If Not propValue.HasValue Then
                    Return 0
                Else
                    Return propValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Tipo, value)
            End Set
        End Property
        ''' <summary>
        ''' Marked XmlIgnore, so only the Tipo attribute is serialized.
        ''' </summary>
        <XmlIgnore()>
        Public Property TipoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Tipo).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' False sets Tipo to NULL. True sets 0 only if Tipo is currently NULL, so a stored
                ' 2 stays 2.
                Dim testValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Tipo)
                If Not value Then
                    SetColumnValue(Columns.Tipo, Nothing)
                ElseIf value And Not testValue.HasValue Then
                    SetColumnValue(Columns.Tipo, 0)
                End If
            End Set
        End Property

#End Region

#Region " Shared DMLs "

        ''' <summary>
        ''' Builds and saves a new row from all four values, so Tipo is always stored as a number
        ''' when inserted this way.
        ''' </summary>
        Public Shared Sub Insert(ByVal varId As Integer, ByVal varCodigo As String, ByVal varUniversidade As String, ByVal varTipo As Integer)
            Dim item As New Me_Universidade()
            item.Id = varId
            item.Codigo = varCodigo
            item.Universidade = varUniversidade
            item.Tipo = varTipo

            ' The saving user is the web request's user when a request exists, otherwise the
            ' current thread principal.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        Public Shared Sub Update(ByVal varId As Integer, ByVal varCodigo As String, ByVal varUniversidade As String, ByVal varTipo As Integer)
            Dim item As New Me_Universidade()
            item.Id = varId
            item.Codigo = varCodigo
            item.Universidade = varUniversidade
            item.Tipo = varTipo
            ' Setting IsNew to False makes Save update the row keyed by varId instead of
            ' inserting. All four columns are overwritten, so passing Nothing for Codigo stores
            ' NULL there.
            item.IsNew = False

            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Each accessor fetches a column by its position in Schema.Columns, matching the add order
        ''' in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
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

        ''' <summary>
        ''' Column names as stored in the table; the properties use them to read and write values,
        ''' and Id maps to the upper-case "ID".
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            Public Shared Id As String = "ID"
            Public Shared Codigo As String = "Codigo"
            Public Shared Universidade As String = "Universidade"
            Public Shared Tipo As String = "Tipo"
        End Structure

#End Region

    End Class
End Namespace
