' Maps one row of the P_ProfessorPresenteSumario table to a SubSonic ActiveRecord. Every
' constructor first builds or reuses the shared table schema, then either marks the record new or
' loads it by key or by a column value. Typed properties read and write column values through the
' names held in the Columns structure, turning database nulls into 0 or a sentinel date and
' offering separate HasValue flags for the nullable columns. The shared Insert and Update helpers
' fill a fresh instance from their arguments and save it under the current web or thread user
' name. The Column accessors index the schema in the order GetTableSchema adds the columns.
Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

    <Serializable()> _
    Public Partial Class ProfessorPresenteSumario
        Inherits ActiveRecord(Of ProfessorPresenteSumario)

#Region ". Default Settings and Constructors ."
        ''' <summary>
        ''' SetSQLProps runs before anything that touches column values, and MarkNew comes last, so
        ''' a later Save treats the record as an insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' With useDatabaseDefaults False no defaults are applied at all, unlike the parameterless
        ''' constructor, which always calls SetDefaults; with True, ForceDefaults is used instead.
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
        ''' Loads an existing row by primary key; unlike the two constructors above it never calls
        ''' MarkNew, so whether the record counts as new is left to LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName is matched against this table's schema, so the strings in the Columns
        ''' structure are the names it knows.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region ". Schema and Query Accessor  ."
        ''' <summary>
        ''' Called at the start of every constructor and lazily from Schema; the work in
        ''' GetTableSchema is skipped once IsSchemaInitialized is true, so repeated calls do not
        ''' rebuild the table.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' The schema is built on first access, so Schema and CreateQuery work even before
                ' any instance has been constructed.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then

                ' The table is bound to the SubSonicProviderEnsinoBasico provider; the same name
                ' is used again when the schema is registered at the end, and the two uses must
                ' stay in step.
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("P_ProfessorPresenteSumario", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schemaTable.Columns = new TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                ' columns

                Dim colvarPkProfessorPresenteSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)

                ' Column order matters: the Columns(0) to Columns(6) accessors further down rely
                ' on these Add calls running in exactly this sequence, so inserting or reordering
                ' a column here shifts every accessor after it.
                colvarPkProfessorPresenteSumario.ColumnName = "PK_ProfessorPresenteSumario"

                colvarPkProfessorPresenteSumario.DataType = DbType.Int32

                colvarPkProfessorPresenteSumario.MaxLength = 0

                ' The key is generated by the database, so Insert never sets it and Update must
                ' supply it.
                colvarPkProfessorPresenteSumario.AutoIncrement = true

                colvarPkProfessorPresenteSumario.IsNullable = false

                colvarPkProfessorPresenteSumario.IsPrimaryKey = true

                colvarPkProfessorPresenteSumario.IsForeignKey = false

                colvarPkProfessorPresenteSumario.IsReadOnly = false

                schemaTable.Columns.Add(colvarPkProfessorPresenteSumario)


                Dim colvarFkProfessorSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)

                colvarFkProfessorSumario.ColumnName = "FK_ProfessorSumario"

                colvarFkProfessorSumario.DataType = DbType.Int32

                colvarFkProfessorSumario.MaxLength = 0

                colvarFkProfessorSumario.AutoIncrement = False

                ' Both foreign-key-style integer columns are nullable and are not flagged
                ' IsForeignKey, so the schema records no relation to another table.
                colvarFkProfessorSumario.IsNullable = true

                colvarFkProfessorSumario.IsPrimaryKey = false

                colvarFkProfessorSumario.IsForeignKey = false

                colvarFkProfessorSumario.IsReadOnly = false

                schemaTable.Columns.Add(colvarFkProfessorSumario)


                Dim colvarFkProfessor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)

                colvarFkProfessor.ColumnName = "FK_Professor"

                colvarFkProfessor.DataType = DbType.Int32

                colvarFkProfessor.MaxLength = 0

                colvarFkProfessor.AutoIncrement = False

                colvarFkProfessor.IsNullable = true

                colvarFkProfessor.IsPrimaryKey = false

                colvarFkProfessor.IsForeignKey = false

                colvarFkProfessor.IsReadOnly = false

                schemaTable.Columns.Add(colvarFkProfessor)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)

                colvarCreatedOn.ColumnName = "CreatedOn"

                colvarCreatedOn.DataType = DbType.DateTime

                colvarCreatedOn.MaxLength = 0

                colvarCreatedOn.AutoIncrement = False

                colvarCreatedOn.IsNullable = True

                colvarCreatedOn.IsPrimaryKey = false

                colvarCreatedOn.IsForeignKey = false

                colvarCreatedOn.IsReadOnly = false

                schemaTable.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)

                colvarCreatedBy.ColumnName = "CreatedBy"

                ' CreatedBy and ModifiedBy are non-Unicode text limited to 50 characters.
                colvarCreatedBy.DataType = DbType.AnsiString

                colvarCreatedBy.MaxLength = 50

                colvarCreatedBy.AutoIncrement = False

                colvarCreatedBy.IsNullable = True

                colvarCreatedBy.IsPrimaryKey = false

                colvarCreatedBy.IsForeignKey = false

                colvarCreatedBy.IsReadOnly = false

                schemaTable.Columns.Add(colvarCreatedBy)


                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)

                colvarModifiedOn.ColumnName = "ModifiedOn"

                colvarModifiedOn.DataType = DbType.DateTime

                colvarModifiedOn.MaxLength = 0

                colvarModifiedOn.AutoIncrement = False

                colvarModifiedOn.IsNullable = true

                colvarModifiedOn.IsPrimaryKey = false

                colvarModifiedOn.IsForeignKey = false

                colvarModifiedOn.IsReadOnly = false

                schemaTable.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)

                colvarModifiedBy.ColumnName = "ModifiedBy"

                colvarModifiedBy.DataType = DbType.AnsiString

                colvarModifiedBy.MaxLength = 50

                colvarModifiedBy.AutoIncrement = False

                colvarModifiedBy.IsNullable = True

                colvarModifiedBy.IsPrimaryKey = false

                colvarModifiedBy.IsForeignKey = false

                colvarModifiedBy.IsReadOnly = false

                schemaTable.Columns.Add(colvarModifiedBy)

                ' Assigning BaseSchema satisfies the null check in Schema, so later reads return
                ' this table, and registering it with the provider under the table name lets
                ' provider-level queries find it.
                BaseSchema = schemaTable
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_ProfessorPresenteSumario", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Each call returns a new Query over this table, and going through Schema ensures the
        ''' table definition exists first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region ". Props  ."

        <XmlAttribute("Pk_ProfessorPresenteSumario")> _
        Public Property Pk_ProfessorPresenteSumario As Integer
            Get
                ' Read as a plain Integer with no null handling, because the key column is
                ' declared non-nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorPresenteSumario)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_ProfessorPresenteSumario, value)
            End Set
        End Property

        <XmlAttribute("Fk_ProfessorSumario")> _
        Public Property Fk_ProfessorSumario As Integer
            Get
                ' A null column reads as 0, so a caller cannot tell null from a stored 0 here;
                ' Fk_ProfessorSumarioHasValue makes that distinction.
                Dim data As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ProfessorSumario)
                Return If(data.HasValue, data.Value, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_ProfessorSumario, value)
            End Set

        End Property

        ''' <summary>
        ''' Excluded from XML, so serialized output carries only the plain value, where null already
        ''' shows as 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ProfessorSumarioHasValue As Boolean
            Get
                Dim data As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ProfessorSumario)
                Return If(data.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                ' Example: column null and value True stores 0, after which the getter still
                ' returns 0 but HasValue reads True; column 7 and value True leaves 7 untouched;
                ' False with any current value stores Nothing, and the getter then reads 0.
                Dim data As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ProfessorSumario)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_ProfessorSumario, Nothing)
                ElseIf (value And Not data.HasValue) Then
                    SetColumnValue(Columns.Fk_ProfessorSumario, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Professor")> _
        Public Property Fk_Professor As Integer
            Get
                ' Same null-to-0 rule as Fk_ProfessorSumario, with Fk_ProfessorHasValue telling
                ' null apart from a stored 0.
                Dim data As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Professor)
                Return If(data.HasValue, data.Value, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Professor, value)
            End Set

        End Property

        <XmlIgnore()> _
        Public Property Fk_ProfessorHasValue As Boolean
            Get
                Dim data As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Professor)
                Return If(data.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                ' Same flag rules as Fk_ProfessorSumarioHasValue: False clears the column to null,
                ' and True fills in 0 only when it is currently null.
                Dim data As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Professor)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_Professor, Nothing)
                ElseIf (value And Not data.HasValue) Then
                    SetColumnValue(Columns.Fk_Professor, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As Date
            Get
                Dim data As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
                ' A null date reads as the sentinel date built here; CreatedOnHasValue
                ' distinguishes that from a stored value equal to it.
                Return If(data.HasValue, data.Value, New Date(1900, 1, 1))
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set

        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean
            Get
                Dim data As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
                Return If(data.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                Dim data As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
                If (Not value) Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf (value And Not data.HasValue) Then
                    ' Turning the flag on for a null column stores the same sentinel the getter
                    ' already returns for null, so the visible date does not change, only HasValue
                    ' does.
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String
            Get
                ' Unlike the nullable integer and date columns, strings get no fallback value and
                ' no HasValue flag; whatever GetColumnValue returns is passed straight through.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As Date
            Get
                Dim data As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                ' Same sentinel rule as CreatedOn; ModifiedOnHasValue separates a null column from
                ' a stored sentinel.
                Return If(data.HasValue, data.Value, New Date(1900, 1, 1))
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set

        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean
            Get
                Dim data As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                Return If(data.HasValue, True, False)
            End Get
            Set(ByVal value As Boolean)
                Dim data As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                If (Not value) Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf (value And Not data.HasValue) Then
                    ' As with CreatedOnHasValue, True on a null column stores the sentinel and
                    ' leaves an existing date alone, while False stores null.
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region

#Region ". Inserts and Updates  ."
        ''' <summary>
        ''' Builds a new row from the arguments; the key is left unset because the database
        ''' generates it. Every nullable column is passed as a plain Integer or Date, so this method
        ''' can never store null there, only 0 or the given date.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_ProfessorSumario As Integer, ByVal varFk_Professor As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
            Dim item As New ProfessorPresenteSumario()

            item.Fk_ProfessorSumario = varFk_ProfessorSumario
            item.Fk_Professor = varFk_Professor
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' Inside a web request the user name comes from HttpContext; outside one the thread
            ' principal supplies it instead.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites every column of the row identified by varPk_ProfessorPresenteSumario without
        ''' loading it first, so any column that should keep its value must still be passed with its
        ''' current contents.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_ProfessorPresenteSumario As Integer, ByVal varFk_ProfessorSumario As Integer, ByVal varFk_Professor As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
            Dim item As New ProfessorPresenteSumario()

            item.Pk_ProfessorPresenteSumario = varPk_ProfessorPresenteSumario
            item.Fk_ProfessorSumario = varFk_ProfessorSumario
            item.Fk_Professor = varFk_Professor
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' The constructor marked the item new; clearing IsNew makes Save update the row with
            ' the given key instead of inserting another row.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


#End Region

#Region ". Columns Struct  ."

        ''' <summary>
        ''' Each accessor indexes the schema by position to match the Add order in GetTableSchema: 0
        ''' is the key, 1 and 2 the foreign-key-style columns, and 3 to 6 the audit columns.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ProfessorPresenteSumarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ProfessorSumarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        ' FK_Professor
        Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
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

        ''' <summary>
        ''' The shared string fields hold the database column names that the properties pass to
        ''' GetColumnValue and SetColumnValue, and each must match a ColumnName set in
        ''' GetTableSchema exactly.
        ''' </summary>
        Public Structure Columns
            ' PK_ProfessorPresenteSumario
            Public Shared Pk_ProfessorPresenteSumario As String = "PK_ProfessorPresenteSumario"
            ' FK_ProfessorSumario
            Public Shared Fk_ProfessorSumario As String = "FK_ProfessorSumario"
            ' FK_Professor
            Public Shared Fk_Professor As String = "FK_Professor"
            ' CreatedOn
            Public Shared CreatedOn As String = "CreatedOn"
            ' CreatedBy
            Public Shared CreatedBy As String = "CreatedBy"
            ' ModifiedOn
            Public Shared ModifiedOn As String = "ModifiedOn"
            ' ModifiedBy
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public x As Integer
        End Structure
#End Region
    End Class
End Namespace
