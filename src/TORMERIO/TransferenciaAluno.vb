Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO
    '''<summary>
    ''' Strongly-typed collection for the TransferenciaAluno class.
    '''</summary>
    <Serializable()> _
    Public Class TransferenciaAlunoCollection
        Inherits ActiveList(Of TransferenciaAluno, TransferenciaAlunoCollection)

        ''' <summary>
        ''' Removes, in place, each loaded item that fails any Equals condition in wheres, and
        ''' returns this same collection rather than a copy. Walking from the last index down means
        ''' a removal never shifts an index still to be visited. Comparison kinds other than Equals
        ''' are ignored, so a where using them keeps every item. With no wheres, nothing is removed.
        ''' </summary>
        Public Function Filter() As TransferenciaAlunoCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As TransferenciaAluno = Me(i)
                For Each colWhere As SubSonic.Where In Me.wheres
                    Dim remove As Boolean = False
                    ' ColumnName is used as a property name, so it must name a readable public
                    ' property of TransferenciaAluno, ignoring case. Type.GetProperty ignores case
                    ' here, so the key and link names in Columns that start with "PK_" and "FK_"
                    ' find the properties that start with "Pk_" and "Fk_".
                    Dim pInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(colWhere.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pInfo.CanRead Then
                        ' The value comes from the property getter, not from the raw column. A
                        ' null FK_Aluno therefore reads as a boxed 0, and an Equals condition on 0
                        ' also keeps rows whose column is null. A null Data reads as 1900-01-01 in
                        ' the same way.
                        Dim val As Object = pInfo.GetValue(item, Nothing)
                        Select Case colWhere.Comparison
                            Case SubSonic.Comparison.Equals
                                ' A Nothing value matches only a Nothing ParameterValue. Boxed
                                ' values must also share a type: a Fk_Aluno of 5 against a
                                ' ParameterValue of 5L counts as unequal, and the item is removed.
                                If Not Object.Equals(val, colWhere.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    ' After removal, the remaining wheres are skipped because the item is already
                    ' gone and no further condition needs checking.
                    If remove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class

    '''<summary>
    ''' This is an ActiveRecord class which wraps the D_TransferenciaAluno table.
    '''</summary>
    <Serializable()> _
    Public Class TransferenciaAluno
        Inherits ActiveRecord(Of TransferenciaAluno)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record. SetDefaults runs before MarkNew, so a later Save inserts a
        ''' new row with those defaults in place.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Never calls SetDefaults. True applies ForceDefaults instead, and False leaves every
        ''' column unset before MarkNew.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            MyBase.New()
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
        ''' Loads the row whose primary key equals keyID. No MarkNew call is made here, unlike the
        ''' constructors that create unsaved records.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            MyBase.New()
            SetSQLProps()
            InitSetDefaults()
            MyBase.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by matching one column against a value. The strings in the Columns structure give
        ''' the column names the schema knows, for example Columns.Fk_Aluno.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            MyBase.New()
            SetSQLProps()
            InitSetDefaults()
            MyBase.LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Runs at the start of each constructor so the schema is ready before any property touches
        ''' a column.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Lets shared callers such as CreateQuery and the column accessors obtain the schema
        ''' before any instance exists, building it on demand.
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
        ''' Runs its body only while IsSchemaInitialized is false, so one schema is shared by all
        ''' instances. The Add order fixes positions 0 to 7, which the column accessors below index
        ''' directly. Moving or inserting a column here changes what each accessor returns.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("D_TransferenciaAluno", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_TransferenciaAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_TransferenciaAluno.ColumnName = "PK_TransferenciaAluno"
                colvarPk_TransferenciaAluno.DataType = DbType.Int32
                colvarPk_TransferenciaAluno.MaxLength = 0
                ' The database generates this key, so Insert leaves it unset and Update takes it
                ' as its first argument.
                colvarPk_TransferenciaAluno.AutoIncrement = True
                colvarPk_TransferenciaAluno.IsNullable = False
                colvarPk_TransferenciaAluno.IsPrimaryKey = True
                colvarPk_TransferenciaAluno.IsForeignKey = False
                colvarPk_TransferenciaAluno.IsReadOnly = False

                schema.Columns.Add(colvarPk_TransferenciaAluno)

                Dim colvarFk_Aluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Aluno.ColumnName = "FK_Aluno"
                colvarFk_Aluno.DataType = DbType.Int32
                colvarFk_Aluno.MaxLength = 0
                colvarFk_Aluno.AutoIncrement = False
                ' Nullable in the schema. This is why Fk_Aluno maps null to 0 and has
                ' Fk_AlunoHasValue beside it.
                colvarFk_Aluno.IsNullable = True
                colvarFk_Aluno.IsPrimaryKey = False
                colvarFk_Aluno.IsForeignKey = False
                colvarFk_Aluno.IsReadOnly = False

                schema.Columns.Add(colvarFk_Aluno)

                Dim colvarCodEscolaMisi As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCodEscolaMisi.ColumnName = "CodEscolaMisi"
                colvarCodEscolaMisi.DataType = DbType.Int32
                colvarCodEscolaMisi.MaxLength = 0
                colvarCodEscolaMisi.AutoIncrement = False
                colvarCodEscolaMisi.IsNullable = True
                colvarCodEscolaMisi.IsPrimaryKey = False
                colvarCodEscolaMisi.IsForeignKey = False
                colvarCodEscolaMisi.IsReadOnly = False

                schema.Columns.Add(colvarCodEscolaMisi)

                Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarData.ColumnName = "Data"
                ' A nullable DateTime column. Its property substitutes 1900-01-01 for null instead
                ' of returning Nothing.
                colvarData.DataType = DbType.DateTime
                colvarData.MaxLength = 0
                colvarData.AutoIncrement = False
                colvarData.IsNullable = True
                colvarData.IsPrimaryKey = False
                colvarData.IsForeignKey = False
                colvarData.IsReadOnly = False

                schema.Columns.Add(colvarData)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False

                schema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                ' The schema describes CreatedBy as non-Unicode text of at most 50 characters.
                ' Nothing in the CreatedBy setter shortens a longer value.
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False

                schema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False

                schema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False

                schema.Columns.Add(colvarModifiedBy)

                ' Registering the schema under the table name lets the provider find this table
                ' when a query built by CreateQuery runs.
                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_TransferenciaAluno", schema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a query bound to this table, building the schema first when needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("Pk_TransferenciaAluno")> _
        Public Property Pk_TransferenciaAluno() As Integer
            Get
                ' Read as a plain Integer because the key column is declared not nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_TransferenciaAluno)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_TransferenciaAluno, value)
            End Set
        End Property

        <XmlAttribute("Fk_Aluno")> _
        Public Property Fk_Aluno() As Integer
            Get
                ' A null column reads as 0, so 0 cannot tell a stored zero from a null;
                ' Fk_AlunoHasValue can.
                Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
                If ret Is Nothing Then
                    Return 0
                Else
                    Return ret.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Aluno, value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML, so only Fk_Aluno is serialized. A null is written as 0 and comes back
        ''' as a stored 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_AlunoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False clears the column to null. True writes 0 only if the column is null and
                ' otherwise keeps the value. Example: Fk_Aluno null, set True, and Fk_Aluno reads
                ' 0 with HasValue True. Fk_Aluno 12, set True, and it stays 12.
                Dim tmp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
                If Not value Then
                    SetColumnValue(Columns.Fk_Aluno, Nothing)
                Else
                    If value And tmp Is Nothing Then
                        'if setting to true, and was Nothing, set it to 0

                        SetColumnValue(Columns.Fk_Aluno, 0)

                    End If
                End If
            End Set
        End Property

        <XmlAttribute("CodEscolaMisi")> _
        Public Property CodEscolaMisi() As Integer
            Get
                ' Same mapping as Fk_Aluno: a null column reads as 0.
                Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodEscolaMisi)
                If ret Is Nothing Then
                    Return 0
                Else
                    Return ret.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.CodEscolaMisi, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CodEscolaMisiHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.CodEscolaMisi) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Same rule as Fk_AlunoHasValue: False clears the column, and True only fills a
                ' null with 0.
                Dim tmp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodEscolaMisi)
                If Not value Then
                    SetColumnValue(Columns.CodEscolaMisi, Nothing)
                Else
                    If value And tmp Is Nothing Then
                        'if setting to true, and was Nothing, set it to 0

                        SetColumnValue(Columns.CodEscolaMisi, 0)

                    End If
                End If
            End Set
        End Property

        <XmlAttribute("Data")> _
        Public Property Data() As DateTime
            Get
                ' A null date reads as 1900-01-01. A row that really stores that date reads the
                ' same, so DataHasValue is the only way to see the null.
                Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data)
                If ret Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return ret.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.Data, value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML. A null Data is therefore written as 1900-01-01 and comes back as that
        ''' stored date rather than null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DataHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.Data) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False clears the column. True writes 1900-01-01 only when the column is null.
                ' Example: Data null, set True, and Data reads 1900-01-01 with HasValue True. An
                ' existing date is kept.
                Dim tmp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data)
                If Not value Then
                    SetColumnValue(Columns.Data, Nothing)
                Else
                    If value And tmp Is Nothing Then
                        'if setting to true, and was Nothing, set it to 1900-01-01

                        SetColumnValue(Columns.Data, New DateTime(1900, 1, 1))

                    End If
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' Same null-to-1900-01-01 mapping as Data.
                Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If ret Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return ret.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Same rule as DataHasValue: False clears the column, and True only fills a null
                ' with 1900-01-01.
                Dim tmp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                Else
                    If value And tmp Is Nothing Then
                        'if setting to true, and was Nothing, set it to 1900-01-01

                        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))

                    End If
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Returns the stored string directly, with no fallback value for a null column,
                ' unlike the integer and date properties.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' Same null-to-1900-01-01 mapping as Data.
                Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If ret Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return ret.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Same rule as DataHasValue: False clears the column, and True only fills a null
                ' with 1900-01-01.
                Dim tmp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                Else
                    If value And tmp Is Nothing Then
                        'if setting to true, and was Nothing, set it to 1900-01-01

                        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))

                    End If
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                ' Returns the stored string directly with no fallback, like CreatedBy.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region


#Region "Inserts and Updates"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Overloads Shared Sub Insert(ByVal varFk_Aluno As Integer, ByVal varCodEscolaMisi As Integer, ByVal varData As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' All seven columns are written from the arguments. The audit columns therefore hold
            ' exactly what the caller passes, and a CreatedOn of 1900-01-01 is stored as that
            ' date, never as null. The user name given to Save is separate from varCreatedBy.
            Dim item As TransferenciaAluno = New TransferenciaAluno()

            item.Fk_Aluno = varFk_Aluno
            item.CodEscolaMisi = varCodEscolaMisi
            item.Data = varData
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' Takes the name from the web request's user when an HttpContext exists, and otherwise
            ' from the thread's principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Overloads Shared Sub Update(ByVal varPk_TransferenciaAluno As Integer, ByVal varFk_Aluno As Integer, ByVal varCodEscolaMisi As Integer, ByVal varData As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' Builds the record from the arguments alone, without reading the existing row. Every
            ' column, including CreatedOn and CreatedBy, is overwritten, so callers must pass the
            ' values they want kept.
            Dim item As TransferenciaAluno = New TransferenciaAluno()

            item.Pk_TransferenciaAluno = varPk_TransferenciaAluno
            item.Fk_Aluno = varFk_Aluno
            item.CodEscolaMisi = varCodEscolaMisi
            item.Data = varData
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            ' Clearing IsNew makes Save update the row keyed by varPk_TransferenciaAluno rather
            ' than insert a new one.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region


#Region "Columns Struct"
        ''' <summary>
        ''' Index 0 is the first column added in GetTableSchema. The eight accessors here read by
        ''' position, so they depend on that Add order.
        ''' </summary>
        Public Shared ReadOnly Property Pk_TransferenciaAlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property CodEscolaMisiColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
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

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names that GetColumnValue and SetColumnValue use as keys. Each
        ''' must match a ColumnName set in GetTableSchema.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' Visual Basic requires a structure to have at least one instance member, and this
            ''' field is it.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_TransferenciaAluno As String = "PK_TransferenciaAluno"
            Public Shared Fk_Aluno As String = "FK_Aluno"
            Public Shared CodEscolaMisi As String = "CodEscolaMisi"
            Public Shared Data As String = "Data"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"

        End Structure

#End Region

    End Class
End Namespace
