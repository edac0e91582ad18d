' Maps the VencimentosSubsidioRefeicaoFaltas table of the SubSonicProviderGalmelioPessoal provider
' to a SubSonic ActiveRecord class, and to a list of those records that can be filtered in memory.
' Each constructor first makes sure the table schema is built and registered, once for the class.
' It then either marks a fresh record new or loads an existing one. Properties read and write
' column values through the names in the Columns structure; they turn database nulls into 0 or a
' fixed placeholder date, and separate HasValue flags report the nulls. The shared Insert and
' Update methods fill a new instance from their arguments and save it under the current web or
' thread user name.
Option Strict On
Option Explicit On

Imports SubSonic
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' List of VencimentosSubsidioRefeicaoFalta records whose Filter works on already loaded items, in
''' the same way as the sub-turno collection.
''' </summary>
<Serializable()> _
Public Class VencimentosSubsidioRefeicaoFaltaCollection
    Inherits ActiveList(Of VencimentosSubsidioRefeicaoFalta, VencimentosSubsidioRefeicaoFaltaCollection)


    ''' <summary>
    ''' Removes each item whose property, named by an Equals condition, differs from that
    ''' condition's value, so only items meeting every Equals condition remain. Conditions with any
    ''' other comparison never remove anything. The property lookup ignores case, and the list
    ''' itself is changed and returned.
    ''' </summary>
    Public Function Filter() As VencimentosSubsidioRefeicaoFaltaCollection
        ' Runs backwards so that removing an item does not shift the positions of items still to
        ' be checked.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosSubsidioRefeicaoFalta = Me(i)
            For Each where As SubSonic.Where In Me.wheres
                Dim isMatch As Boolean = False
                Dim prop As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim value As Object = prop.GetValue(item, Nothing)
                    Select Case where.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares the boxed values including their type, so an
                            ' Integer 5 in the property against a Long 5 in the condition counts
                            ' as different, and the item is removed.
                            If Not Object.Equals(value, where.ParameterValue) Then
                                isMatch = True
                            End If
                    End Select
                End If
                If isMatch Then
                    Me.Remove(item)
                    ' One failing condition is enough, so the remaining conditions for this item
                    ' are skipped.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function


End Class


    ''' <summary>
    ''' Active record for one row: an auto-increment integer key, two nullable integer columns
    ''' FK_Vencimento and FK_FaltaFuncionario, and creation and modification audit columns.
    ''' </summary>
    <Serializable()> _
    Public Class VencimentosSubsidioRefeicaoFalta
        Inherits ActiveRecord(Of VencimentosSubsidioRefeicaoFalta)

#Region ".ctors and Default Settings"
        
        ''' <summary>
        ''' Creates an unsaved record with the class defaults applied; SetSQLProps runs first so the
        ''' shared schema is built before any default or column work.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub


        ''' <summary>
        ''' Creates an unsaved record; with useDatabaseDefaults True it calls ForceDefaults, and
        ''' with False it sets no defaults at all, unlike the parameterless constructor.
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
        ''' Builds the record through LoadByKey with keyID, after the defaults are set; unlike the
        ''' two constructors above, it does not call MarkNew.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by one column name and value through LoadByParam, also without MarkNew.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shadows the base SetSQLProps and only ensures the schema exists; repeated calls do
        ''' little because GetTableSchema checks IsSchemaInitialized.
        ''' </summary>
        Protected Overloads Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region

#Region "Schema Accessor"

        ''' <summary>
        ''' Builds the schema lazily on first access, so shared members such as CreateQuery and the
        ''' typed column properties work before any instance exists.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()
            ' The columns are defined and registered with the provider only once for the class.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosSubsidioRefeicaoFaltas", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_VencimentoSubsidioRefeicaoFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' The primary key: auto-increment, not nullable, and the only column flagged as
                ' key; Update uses it to address the row.
                colvarPk_VencimentoSubsidioRefeicaoFalta.ColumnName = "PK_VencimentoSubsidioRefeicaoFalta"
                colvarPk_VencimentoSubsidioRefeicaoFalta.DataType = DbType.Int32
                colvarPk_VencimentoSubsidioRefeicaoFalta.MaxLength = 0
                colvarPk_VencimentoSubsidioRefeicaoFalta.AutoIncrement = True
                colvarPk_VencimentoSubsidioRefeicaoFalta.IsNullable = False
                colvarPk_VencimentoSubsidioRefeicaoFalta.IsPrimaryKey = True
                colvarPk_VencimentoSubsidioRefeicaoFalta.IsForeignKey = False
                colvarPk_VencimentoSubsidioRefeicaoFalta.IsReadOnly = False
                schema.Columns.Add(colvarPk_VencimentoSubsidioRefeicaoFalta)

                Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Vencimento.ColumnName = "FK_Vencimento"
                colvarFk_Vencimento.DataType = DbType.Int32
                colvarFk_Vencimento.MaxLength = 0
                colvarFk_Vencimento.AutoIncrement = False
                colvarFk_Vencimento.IsNullable = True
                colvarFk_Vencimento.IsPrimaryKey = False
                ' IsForeignKey is False here despite the column name, so the schema declares no
                ' relation to another table.
                colvarFk_Vencimento.IsForeignKey = False
                colvarFk_Vencimento.IsReadOnly = False
                schema.Columns.Add(colvarFk_Vencimento)

                Dim colvarFk_FaltaFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_FaltaFuncionario.ColumnName = "FK_FaltaFuncionario"
                colvarFk_FaltaFuncionario.DataType = DbType.Int32
                colvarFk_FaltaFuncionario.MaxLength = 0
                colvarFk_FaltaFuncionario.AutoIncrement = False
                colvarFk_FaltaFuncionario.IsNullable = True
                colvarFk_FaltaFuncionario.IsPrimaryKey = False
                colvarFk_FaltaFuncionario.IsForeignKey = False
                colvarFk_FaltaFuncionario.IsReadOnly = False
                schema.Columns.Add(colvarFk_FaltaFuncionario)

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
                ' AnsiString with MaxLength 255 describes a non-Unicode text column of at most 255
                ' characters.
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 255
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
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                ' Once BaseSchema is set, the Schema property stops calling SetSQLProps.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosSubsidioRefeicaoFaltas", schema)
            End If
        End Sub
#End Region

#Region "Query Accessor"
        Public Shared Function CreateQuery() As Query
            ' Returns a SubSonic Query over this table, building the schema first if needed.
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        <XmlAttribute("Pk_VencimentoSubsidioRefeicaoFalta")> _
        Public Property Pk_VencimentoSubsidioRefeicaoFalta() As Integer
            Get
                ' Read as plain Integer because the key column is declared not nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoSubsidioRefeicaoFalta)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_VencimentoSubsidioRefeicaoFalta, value)
            End Set
        End Property

        <XmlAttribute("Fk_Vencimento")> _
        Public Property Fk_Vencimento() As Integer
            Get
                ' A database null reads as 0, so this value cannot tell a missing value from a
                ' stored zero; Fk_VencimentoHasValue can.
                Dim currentValue As Integer? = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
                If Not currentValue.HasValue Then
                    Return 0
                Else
                    Return currentValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Vencimento, value)
            End Set
        End Property

        ''' <summary>
        ''' Tells whether FK_Vencimento holds a value; XmlIgnore keeps this flag out of XML
        ''' serialization.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_VencimentoHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim currentValue As Integer? = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Vencimento)
                ' Setting False stores null; setting True stores 0 only when the column was null,
                ' so a column holding 7 keeps 7 while a null becomes 0.
                If Not value Then
                    SetColumnValue(Columns.Fk_Vencimento, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    SetColumnValue(Columns.Fk_Vencimento, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_FaltaFuncionario")> _
        Public Property Fk_FaltaFuncionario() As Integer
            Get
                Dim currentValue As Integer? = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FaltaFuncionario)
                If Not currentValue.HasValue Then
                    Return 0
                Else
                    Return currentValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_FaltaFuncionario, value)
            End Set
        End Property

        ''' <summary>
        ''' Follows the same rules as Fk_VencimentoHasValue, applied to FK_FaltaFuncionario.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_FaltaFuncionarioHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FaltaFuncionario).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim currentValue As Integer? = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FaltaFuncionario)
                If Not value Then
                    SetColumnValue(Columns.Fk_FaltaFuncionario, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    SetColumnValue(Columns.Fk_FaltaFuncionario, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As DateTime
                Dim currentValue As DateTime? = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not currentValue.HasValue Then
                    ' A null CreatedOn reads as the fixed placeholder date built here, so check
                    ' CreatedOnHasValue to tell it from a real value.
                    result = New DateTime(1900, 1, 1)
                Else
                    result = currentValue.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim currentValue As DateTime? = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    ' Turning the flag on over a null stores the same placeholder date the getter
                    ' reports, so reading CreatedOn gives the same result before and after.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Strings pass through unchanged, so a null column reads as Nothing rather than a
                ' placeholder.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim result As DateTime
                Dim currentValue As DateTime? = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                ' ModifiedOn follows the same placeholder rule as CreatedOn.
                If Not currentValue.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = currentValue.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim currentValue As DateTime? = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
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


#Region "Methods"

        ''' <summary>
        ''' Inserts one row from the arguments; because the parameters are plain Integer and
        ''' DateTime, the FK and date columns always get a value here and are never left null.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, ByVal varFk_FaltaFuncionario As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As VencimentosSubsidioRefeicaoFalta = New VencimentosSubsidioRefeicaoFalta()

            item.Fk_Vencimento = varFk_Vencimento

            item.Fk_FaltaFuncionario = varFk_FaltaFuncionario

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Saves under the web request's user name when running under ASP.NET, and under the
            ' current thread principal's name otherwise.
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Saves the given values for the given primary key without loading the row first, so the
        ''' record's state comes only from these arguments and the defaults.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_VencimentoSubsidioRefeicaoFalta As Integer, ByVal varFk_Vencimento As Integer, ByVal varFk_FaltaFuncionario As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As VencimentosSubsidioRefeicaoFalta = New VencimentosSubsidioRefeicaoFalta()

            item.Pk_VencimentoSubsidioRefeicaoFalta = varPk_VencimentoSubsidioRefeicaoFalta

            item.Fk_Vencimento = varFk_Vencimento

            item.Fk_FaltaFuncionario = varFk_FaltaFuncionario

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Clearing IsNew makes Save treat the record as an existing row keyed by
            ' Pk_VencimentoSubsidioRefeicaoFalta instead of inserting a new one.
            item.IsNew = False

            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                ' Uses the same user-name choice as Insert.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region


#Region "Typed Columns"

        Public Shared ReadOnly Property Pk_VencimentoSubsidioRefeicaoFaltaColumn() As TableSchema.TableColumn
            Get
                ' Columns are fetched by position, so indexes 0 to 6 must follow the order of the
                ' Add calls in GetTableSchema; inserting a column there shifts every later index.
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

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Column names used as keys by GetColumnValue and SetColumnValue; each must match a
        ''' ColumnName given in GetTableSchema.
        ''' </summary>
        Public Structure Columns

            Public x As Integer
            Public Shared Pk_VencimentoSubsidioRefeicaoFalta As String = "PK_VencimentoSubsidioRefeicaoFalta"
            Public Shared Fk_Vencimento As String = "FK_Vencimento"
            Public Shared Fk_FaltaFuncionario As String = "FK_FaltaFuncionario"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure
#End Region

    End Class


End Namespace
