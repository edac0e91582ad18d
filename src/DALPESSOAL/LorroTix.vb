' Maps the VencimentosDoencaFaltas table in the dbo schema to a SubSonic ActiveRecord class and a
' matching list type. The record class builds its column schema once, on first use, keeps it in
' the shared base schema and registers it with the data provider. Every property then reads and
' writes its column through GetColumnValue and SetColumnValue, keyed by the names in the Columns
' structure. Nullable columns expose a plain value plus a companion HasValue flag, and the shared
' Insert and Update methods build a record from loose arguments and save it under the current
' user's name. The list type adds an in-memory Filter that drops loaded items failing its equality
' conditions.
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel


Namespace LorroTix.DALPESSOAL

    ''' <summary>
    ''' Strongly-typed collection for the VencimentosDoencaFalta class.
    ''' </summary>
    <Serializable()> _
    Public Class VencimentosDoencaFaltaCollection
        Inherits ActiveList(Of VencimentosDoencaFalta, VencimentosDoencaFaltaCollection)
        Public Sub New()
        End Sub

        '''' <summary>
        '''' Filters an existing collection based on the set criteria. This is an in-memory filter
        '''' </summary>
        '''' <returns>VencimentosDoencaFaltaCollection</returns>
        Public Function Filter() As VencimentosDoencaFaltaCollection
            ' Walks from the last index down to 0 so that removing the current item never shifts
            ' an item not yet visited; with 3 items, removing index 2 leaves indices 1 and 0 where
            ' they were. An empty list runs the loop zero times and comes back unchanged.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As VencimentosDoencaFalta = Me(i)
                ' Conditions combine as AND: an item stays only if it passes every condition in
                ' wheres, and the first failing condition removes it.
                For Each condition As Where In Me.wheres
                    ' Reset for each condition, so only the condition being checked can mark the
                    ' item for removal.
                    Dim remove As Boolean = False
                    ' The condition's column name is looked up as a public property name of the
                    ' item type, so it must match the property spelling apart from case. The lookup
                    ' ignores case, so Fk_Vencimento matches and so does the database name
                    ' FK_Vencimento held in Columns.
                    Dim propInfo As PropertyInfo = item.GetType().GetProperty(condition.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)

                    ' A write-only property is skipped, so a condition on it never removes
                    ' anything.
                    If propInfo.CanRead Then
                        Dim val As Object = propInfo.GetValue(item, Nothing)
                        ' Only Equals comparisons are evaluated; a condition with any other
                        ' Comparison leaves remove False and never drops an item.
                        Select Case condition.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares the boxed values by type as well as
                                ' value, so a property holding Integer 5 does not match a
                                ' parameter of Long 5. A null foreign key reads back as 0 through
                                ' its property, so it matches a parameter of 0.
                                If Object.Equals(val, condition.ParameterValue) = False Then
                                    remove = True
                                End If
                        End Select
                    End If

                    If remove Then
                        ' Remove is given the item itself rather than index i, and Exit For then
                        ' stops checking the remaining conditions for that item.
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returns the same instance, now changed in place, so any other holder of this list
            ' sees the filtered contents too.
            Return Me
        End Function

    End Class

    ''' <summary>
    ''' An ActiveRecord class which wraps the VencimentosDoencaFaltas table.
    ''' </summary>
    <Serializable()> _
    Public Class VencimentosDoencaFalta
        Inherits ActiveRecord(Of VencimentosDoencaFalta)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Constructor for a new row: the schema is built first, then SetDefaults applies column
        ''' defaults and MarkNew flags the record as new for Save.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' With True, ForceDefaults is called instead of SetDefaults. With False, no
        ''' default-setting call is made at all, and the record is still marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Wrapper so the constructors share one default-setting path.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value. Unlike the first two constructors, it
        ''' does not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by a single column test. columnName is meant to be a database column name such as
        ''' those held in Columns.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor calls this first, so the schema exists before any column value is read
        ''' or set.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub


#End Region

#Region "Schema and Query Accessor"
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Covers shared members such as CreatedQuery callers or the Column accessors being
                ' used before any instance has been constructed.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()
            ' Guard so the column list is built and registered only once; later calls fall through
            ' without doing anything.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tableSchema As New TableSchema.Table("VencimentosDoencaFaltas", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                ' Starts an empty column list; the order of the Add calls below fixes each
                ' column's index.
                tableSchema.Columns = New TableSchema.TableColumnCollection()
                tableSchema.SchemaName = "dbo"
                'columns
                Dim colvarPkVencimentoDoencaFalta As New TableSchema.TableColumn(tableSchema)
                ' The key is auto-increment, so Insert leaves it unset, while Update must assign
                ' it to identify the row.
                colvarPkVencimentoDoencaFalta.ColumnName = "PK_VencimentoDoencaFalta"
                colvarPkVencimentoDoencaFalta.DataType = DbType.Int32
                colvarPkVencimentoDoencaFalta.MaxLength = 0
                colvarPkVencimentoDoencaFalta.AutoIncrement = True
                colvarPkVencimentoDoencaFalta.IsNullable = False
                colvarPkVencimentoDoencaFalta.IsPrimaryKey = True
                colvarPkVencimentoDoencaFalta.IsForeignKey = False
                colvarPkVencimentoDoencaFalta.IsReadOnly = False
                ' Added first, so it sits at index 0, which Pk_VencimentoDoencaFaltaColumn reads.
                ' Inserting a new Add above any existing one shifts every later index and breaks
                ' the Column accessors.
                tableSchema.Columns.Add(colvarPkVencimentoDoencaFalta)

                Dim colvarFkVencimento As New TableSchema.TableColumn(tableSchema)
                colvarFkVencimento.ColumnName = "FK_Vencimento"
                colvarFkVencimento.DataType = DbType.Int32
                colvarFkVencimento.MaxLength = 0
                colvarFkVencimento.AutoIncrement = False
                ' The column allows null, while the property is a plain Integer, so a null reads
                ' back as 0; Fk_VencimentoHasValue tells the two apart.
                colvarFkVencimento.IsNullable = True
                colvarFkVencimento.IsPrimaryKey = False
                colvarFkVencimento.IsForeignKey = False
                colvarFkVencimento.IsReadOnly = False
                tableSchema.Columns.Add(colvarFkVencimento)

                Dim colvarFkFaltaFuncionario As New TableSchema.TableColumn(tableSchema)
                colvarFkFaltaFuncionario.ColumnName = "FK_FaltaFuncionario"
                colvarFkFaltaFuncionario.DataType = DbType.Int32
                colvarFkFaltaFuncionario.MaxLength = 0
                colvarFkFaltaFuncionario.AutoIncrement = False
                colvarFkFaltaFuncionario.IsNullable = True
                colvarFkFaltaFuncionario.IsPrimaryKey = False
                colvarFkFaltaFuncionario.IsForeignKey = False
                colvarFkFaltaFuncionario.IsReadOnly = False
                tableSchema.Columns.Add(colvarFkFaltaFuncionario)

                Dim colvarTemposHoras As New TableSchema.TableColumn(tableSchema)
                colvarTemposHoras.ColumnName = "TemposHoras"
                ' Held as Double, so TemposHoras can carry fractional hours.
                colvarTemposHoras.DataType = DbType.Double
                colvarTemposHoras.MaxLength = 0
                colvarTemposHoras.AutoIncrement = False
                colvarTemposHoras.IsNullable = True
                colvarTemposHoras.IsPrimaryKey = False
                colvarTemposHoras.IsForeignKey = False
                colvarTemposHoras.IsReadOnly = False
                tableSchema.Columns.Add(colvarTemposHoras)

                Dim colvarCreatedOn As New TableSchema.TableColumn(tableSchema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                tableSchema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(tableSchema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                ' Ansi text limited to 255 characters, and the same limit applies to ModifiedBy.
                colvarCreatedBy.MaxLength = 255
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                tableSchema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(tableSchema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                tableSchema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(tableSchema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tableSchema.Columns.Add(colvarModifiedBy)

                ' Assigned before registration; Schema checks this field to decide whether the
                ' build must run.
                BaseSchema = tableSchema
                ' Registers the finished schema with the provider under the table name, the same
                ' provider the table object was created with.
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosDoencaFaltas", tableSchema)
            End If
        End Sub


        Public Shared Function CreateQuery() As Query
            ' Each call returns a new Query over the cached schema, so queries do not share state.
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        ''' <summary>
        ''' The XML attribute uses the property spelling, not the database spelling with PK_.
        ''' </summary>
        <XmlAttribute("Pk_VencimentoDoencaFalta")> _
        Public Property Pk_VencimentoDoencaFalta() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoDoencaFalta)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_VencimentoDoencaFalta, value)
            End Set
        End Property

        <XmlAttribute("Fk_Vencimento")> _
        Public Property Fk_Vencimento() As Integer
            Get
                Dim varFk_Vencimento As Integer? = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
                If Not varFk_Vencimento.HasValue Then
                    ' Returning Nothing from an Integer property yields 0, so a null column reads
                    ' as 0.
                    Return Nothing
                Else
                    Return varFk_Vencimento.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Vencimento, value)
            End Set
        End Property
        ''' <summary>
        ''' Excluded from XML so only the value, not the flag, is serialized.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_VencimentoHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varFk_Vencimento As Integer? = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
                ' False stores null. True stores 0 only when the column is currently null, so an
                ' existing value such as 12 is kept, while a null becomes 0.
                If Not value Then
                    SetColumnValue(Columns.Fk_Vencimento, Nothing)
                ElseIf value And Not varFk_Vencimento.HasValue Then
                    SetColumnValue(Columns.Fk_Vencimento, CType(0, Integer))
                End If
            End Set
        End Property

        <XmlAttribute("Fk_FaltaFuncionario")> _
        Public Property Fk_FaltaFuncionario() As Integer
            Get
                Dim varFk_FaltaFuncionario As Integer? = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FaltaFuncionario)
                If Not varFk_FaltaFuncionario.HasValue Then
                    ' Nothing converts to 0 here as well, so a null and a stored 0 read the same.
                    Return Nothing
                Else
                    Return varFk_FaltaFuncionario.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_FaltaFuncionario, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_FaltaFuncionarioHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FaltaFuncionario).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varFk_FaltaFuncionario As Integer? = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FaltaFuncionario)
                ' Same rule as Fk_VencimentoHasValue: False clears the column, and True fills only
                ' a null with 0.
                If Not value Then
                    SetColumnValue(Columns.Fk_FaltaFuncionario, Nothing)
                ElseIf value And Not varFk_FaltaFuncionario.HasValue Then
                    SetColumnValue(Columns.Fk_FaltaFuncionario, CType(0, Integer))
                End If
            End Set
        End Property

        <XmlAttribute("TemposHoras")> _
        Public Property TemposHoras() As Double
            Get
                Dim varTemposHoras As Double? = GetColumnValue(Of System.Nullable(Of Double))(Columns.TemposHoras)
                If Not varTemposHoras.HasValue Then
                    ' Nothing converts to 0.0 for a Double, so a null duration reads as zero
                    ' hours.
                    Return Nothing
                Else
                    Return varTemposHoras.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TemposHoras, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TemposHorasHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Double))(Columns.TemposHoras).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varTemposHoras As Double? = GetColumnValue(Of System.Nullable(Of Double))(Columns.TemposHoras)
                ' False stores null; True touches the column only when it is currently null.
                If Not value Then
                    SetColumnValue(Columns.TemposHoras, Nothing)
                ElseIf value And Not varTemposHoras.HasValue Then
                    SetColumnValue(Columns.TemposHoras, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim varCreatedOn As DateTime? = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not varCreatedOn.HasValue Then
                    ' A null CreatedOn reads as the fixed fallback date built here instead of
                    ' DateTime.MinValue.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return varCreatedOn.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varCreatedOn As DateTime? = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not varCreatedOn.HasValue Then
                    ' True fills a null with the same fallback date the getter returns, so reading
                    ' back gives the same value either way.
                    SetColumnValue(Columns.CreatedOn, CType(New DateTime(1900, 1, 1), DateTime))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Strings are passed straight through with no companion HasValue property, so a
                ' null column comes back as Nothing.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim varModifiedOn As DateTime? = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not varModifiedOn.HasValue Then
                    ' Same fallback date as CreatedOn for a null ModifiedOn.
                    Return New DateTime(1900, 1, 1)
                Else
                    Return varModifiedOn.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varModifiedOn As DateTime? = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not varModifiedOn.HasValue Then
                    ' Matches the getter's fallback date, so a read after setting the flag shows
                    ' no change.
                    SetColumnValue(Columns.ModifiedOn, CType(New DateTime(1900, 1, 1), DateTime))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                ' Like CreatedBy, a null column reads as Nothing.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region

#Region "ObjectDataSource support"

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(varFk_Vencimento As Integer, varFk_FaltaFuncionario As Integer, varTemposHoras As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            ' New() applies defaults and marks the record new; each argument then overwrites its
            ' column. The key is not set, because the column is auto-increment.
            Dim item As New VencimentosDoencaFalta()

            ' Nullable columns always receive a value here, so passing 0 stores 0, not null.
            item.Fk_Vencimento = varFk_Vencimento

            item.Fk_FaltaFuncionario = varFk_FaltaFuncionario

            item.TemposHoras = varTemposHoras

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Save is given the user name from the web request when running under ASP.NET and from
            ' the thread's principal otherwise.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(varPk_VencimentoDoencaFalta As Integer, varFk_Vencimento As Integer, varFk_FaltaFuncionario As Integer, varTemposHoras As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            ' A fresh record is built without loading the row, and every column is overwritten
            ' from the arguments, so callers must pass all current values, not only the changed
            ' ones.
            Dim item As New VencimentosDoencaFalta()

            ' The key identifies the row that Save will update.
            item.Pk_VencimentoDoencaFalta = varPk_VencimentoDoencaFalta

            item.Fk_Vencimento = varFk_Vencimento

            item.Fk_FaltaFuncionario = varFk_FaltaFuncionario

            item.TemposHoras = varTemposHoras

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Clears the new flag that the constructor set, so Save treats the record as an
            ' existing row instead of inserting a copy.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Columns Struct"
        Public Shared ReadOnly Property Pk_VencimentoDoencaFaltaColumn() As TableSchema.TableColumn
            Get
                ' Index 0 is the first column added in GetTableSchema. Each accessor below reads
                ' the index matching its Add order, from 1 for FK_Vencimento up to 7 for
                ' ModifiedBy.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_FaltaFuncionarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property TemposHorasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Structure Columns
            ''' <summary>
            ''' A VB Structure must declare at least one instance member; the class itself uses only
            ''' the shared name fields below.
            ''' </summary>
            Dim x As Integer

            ''' <summary>
            ''' These hold the database spellings such as PK_ and FK_, which differ from the
            ''' property names only in case. Filter's case-insensitive property lookup relies on
            ''' this.
            ''' </summary>
            Public Shared Pk_VencimentoDoencaFalta As String = "PK_VencimentoDoencaFalta"
            Public Shared Fk_Vencimento As String = "FK_Vencimento"
            Public Shared Fk_FaltaFuncionario As String = "FK_FaltaFuncionario"
            Public Shared TemposHoras As String = "TemposHoras"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"

        End Structure

#End Region
    End Class

End Namespace
