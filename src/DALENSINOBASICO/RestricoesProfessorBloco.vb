' Maps one row of the B_RestricoesProfessorBloco table, in the dbo schema of the
' SubSonicProviderEnsinoBasico provider, to a SubSonic ActiveRecord. The row has an auto-increment
' integer key, two nullable integer links and nullable audit columns for creation and
' modification. The table schema is built lazily on first use and registered with the provider,
' and the constructors, the Schema property and CreateQuery all go through that one path before
' touching data. Typed properties read and write column values by the names held in the Columns
' structure, turning database nulls into fixed defaults and exposing the null state through
' separate HasValue flags. The shared Insert and Update helpers build a record from plain
' arguments and save it under the name of the current web or thread user.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Common
Imports System.Xml.Serialization
Imports SubSonic.DataService
Imports SubSonic


Namespace LorroTix.DALENSINOBASICO

    ''' <summary>
    ''' The type safe class for the B_RestricoesProfessorBloco table
    ''' </summary>
    <Serializable()> _
    Public Class RestricoesProfessorBloco
        Inherits ActiveRecord(Of RestricoesProfessorBloco)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds the schema first so the defaults and the new-record marking have columns to work
        ''' on; a record made this way is treated as unsaved.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub
        ''' <summary>
        ''' With useDatabaseDefaults False no defaults are applied at all, because SetDefaults is
        ''' not called on this path; with True, ForceDefaults takes its place.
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
        ''' Loads an existing row by primary key; unlike the constructors above it does not call
        ''' MarkNew, so the record's new or saved state is left to LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub
        ''' <summary>
        ''' Loads by a single column and value, for example Columns.Fk_Bloco with 5; columnName
        ''' should be one of the strings in Columns so that it names a schema column.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared so the Schema property can call it without an instance; it only delegates to
        ''' GetTableSchema, which does nothing once the schema is initialized.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema Accessor"
        ''' <summary>
        ''' The first read triggers the schema build and later reads return the cached BaseSchema,
        ''' so the typed column properties and CreateQuery work before any record is constructed.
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
            ' Guard so the table description is built and registered with the provider once; later
            ' constructor calls fall through without rebuilding it.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("B_RestricoesProfessorBloco", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                'Columns

                Dim colvarPkRestricoesProfessorBloco As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' The order in which columns are added sets their index in schema.Columns, which
                ' the typed column properties read by position, from 0 for this key through 6 for
                ' ModifiedBy; inserting or reordering columns here shifts those indexes.
                colvarPkRestricoesProfessorBloco.ColumnName = "PK_RestricoesProfessorBloco"
                colvarPkRestricoesProfessorBloco.DataType = DbType.Int32
                colvarPkRestricoesProfessorBloco.MaxLength = 0
                ' Auto-increment key, so Insert never assigns it and the value comes from the
                ' database.
                colvarPkRestricoesProfessorBloco.AutoIncrement = True
                colvarPkRestricoesProfessorBloco.IsNullable = False
                colvarPkRestricoesProfessorBloco.IsPrimaryKey = True
                colvarPkRestricoesProfessorBloco.IsForeignKey = False
                colvarPkRestricoesProfessorBloco.IsReadOnly = False
                schema.Columns.Add(colvarPkRestricoesProfessorBloco)

                Dim colvarFk_Bloco As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Bloco.ColumnName = "FK_Bloco"
                colvarFk_Bloco.DataType = DbType.Int32
                colvarFk_Bloco.MaxLength = 0
                colvarFk_Bloco.AutoIncrement = False
                ' Nullable in the database; the Fk_Bloco property turns null into 0, and
                ' Fk_BlocoHasValue tells the two apart.
                colvarFk_Bloco.IsNullable = True
                colvarFk_Bloco.IsPrimaryKey = False
                colvarFk_Bloco.IsForeignKey = False
                colvarFk_Bloco.IsReadOnly = False
                schema.Columns.Add(colvarFk_Bloco)

                Dim colvarFk_ProfessorAplicacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_ProfessorAplicacao.ColumnName = "FK_ProfessorAplicacao"
                colvarFk_ProfessorAplicacao.DataType = DbType.Int32
                colvarFk_ProfessorAplicacao.MaxLength = 0
                colvarFk_ProfessorAplicacao.AutoIncrement = False
                colvarFk_ProfessorAplicacao.IsNullable = True
                colvarFk_ProfessorAplicacao.IsPrimaryKey = False
                colvarFk_ProfessorAplicacao.IsForeignKey = False
                colvarFk_ProfessorAplicacao.IsReadOnly = False
                schema.Columns.Add(colvarFk_ProfessorAplicacao)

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
                ' AnsiString with MaxLength 50 describes a non-Unicode column of up to 50
                ' characters; the CreatedBy setter does not shorten longer values.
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


                ' BaseSchema is assigned before registration, so Schema and the typed column
                ' properties see the finished table once this block has run.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("B_RestricoesProfessorBloco", schema)
            End If
        End Sub

#End Region

#Region "Query Accessor"
        Public Shared Function CreateQuery() As Query
            ' Reads Schema rather than BaseSchema so a query can be built before any record
            ' exists, triggering the schema build if needed.
            Return New Query(Schema)
        End Function
#End Region

#Region ".Properties"

        ''' <summary>
        ''' The XML attribute keeps the property's casing, while the value is read from the
        ''' PK_RestricoesProfessorBloco column through Columns.
        ''' </summary>
        <XmlAttribute("Pk_RestricoesProfessorBloco")> _
        Public Property Pk_RestricoesProfessorBloco() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_RestricoesProfessorBloco)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_RestricoesProfessorBloco, value)
            End Set
        End Property

        <XmlAttribute("Fk_Bloco")> _
        Public Property Fk_Bloco() As Integer
            Get
                ' A null column reads as 0, so a stored 0 and a null look the same here; for
                ' example an unset FK_Bloco returns 0 while Fk_BlocoHasValue returns False.
                Return If(GetColumnValue(Of Integer?)(Columns.Fk_Bloco), 0)
            End Get
            Set(ByVal value As Integer)
                ' The setter takes a non-nullable Integer, so it can only store a number; clearing
                ' the column to null goes through Fk_BlocoHasValue = False.
                SetColumnValue(Columns.Fk_Bloco, value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML, so only the Fk_Bloco attribute is written, and a null column appears
        ''' there as 0.
        ''' </summary>
        <XmlIgnore()> _
         Public Property Fk_BlocoHasValue() As Boolean
            Get
                Return (Not GetColumnValue(Of Integer?)(Columns.Fk_Bloco) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                ' Setting False always writes null. Setting True writes 0 only when the column is
                ' currently null and leaves an existing value alone, so a stored 7 stays 7.
                Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Bloco)
                If value = False Then
                    SetColumnValue(Columns.Fk_Bloco, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    SetColumnValue(Columns.Fk_Bloco, 0)
                End If
            End Set
        End Property
        <XmlAttribute("Fk_ProfessorAplicacao")> _
        Public Property Fk_ProfessorAplicacao() As Integer
            Get
                ' Same null-to-0 rule as Fk_Bloco; Fk_ProfessorAplicacaoHasValue reports whether
                ' the column is really set.
                Return If(GetColumnValue(Of Integer?)(Columns.Fk_ProfessorAplicacao), 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_ProfessorAplicacao, value)
            End Set
        End Property

        <XmlIgnore()> _
         Public Property Fk_ProfessorAplicacaoHasValue() As Boolean
            Get
                Return (Not GetColumnValue(Of Integer?)(Columns.Fk_ProfessorAplicacao) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                ' Mirrors Fk_BlocoHasValue: False clears to null, True fills in 0 only when
                ' nothing is stored yet.
                Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ProfessorAplicacao)
                If value = False Then
                    SetColumnValue(Columns.Fk_ProfessorAplicacao, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    SetColumnValue(Columns.Fk_ProfessorAplicacao, 0)
                End If
            End Set
        End Property
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' A null CreatedOn reads as the same fixed DateTime that CreatedOnHasValue = True
                ' writes, so the value alone does not show whether the column was null.
                Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn), New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
         Public Property CreatedOnHasValue() As Boolean
            Get
                Return (Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                ' False writes null; True writes the fixed default DateTime only when the column
                ' is empty, keeping any real timestamp already stored.
                Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If value = False Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not currentValue.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Strings get no HasValue flag and no fallback: a null column comes back as
                ' Nothing.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' Same fixed DateTime fallback as CreatedOn for a null column.
                Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn), New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
         Public Property ModifiedOnHasValue() As Boolean
            Get
                Return (Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                ' Same rules as CreatedOnHasValue, applied to ModifiedOn.
                Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If value = False Then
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


#Region "Typed Columns"

        Public Shared ReadOnly Property Pk_RestricoesProfessorBlocoColumn() As TableSchema.TableColumn
            Get
                ' Index 0 matches the first column added in GetTableSchema; each typed column
                ' property below depends on that add order.
                Return Schema.Columns(0)
            End Get
        End Property


        Public Shared ReadOnly Property Fk_BlocoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property


        Public Shared ReadOnly Property Fk_ProfessorAplicacaoColumn() As TableSchema.TableColumn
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
                ' Index 6 is the last column added, ModifiedBy.
                Return Schema.Columns(6)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the exact database column names used as keys by GetColumnValue and SetColumnValue;
        ''' each must match a ColumnName set in GetTableSchema or the properties will not find their
        ''' column.
        ''' </summary>
        Public Structure Columns

            Dim x As Integer
            Public Shared Pk_RestricoesProfessorBloco As String = "PK_RestricoesProfessorBloco"
            Public Shared Fk_Bloco As String = "FK_Bloco"
            Public Shared Fk_ProfessorAplicacao As String = "FK_ProfessorAplicacao"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"

        End Structure

#End Region

#Region "Shared Insert Method"

        ''' <summary>
        ''' Creates and saves a new row from the given values, with no key argument because the key
        ''' is auto-increment. Every parameter is non-nullable, so the nullable integer and date
        ''' columns always receive a value here, never null.
        ''' </summary>
        Public Shared Sub Insert( _
     ByVal varFk_Bloco As Integer, _
    ByVal varFk_ProfessorAplicacao As Integer, _
    ByVal varCreatedOn As DateTime, _
    ByVal varCreatedBy As String, _
    ByVal varModifiedOn As DateTime, _
    ByVal varModifiedBy As String _
    )
            ' The parameterless constructor applies defaults and marks the record new, so Save
            ' takes the insert path.
            Dim item As New RestricoesProfessorBloco()

            item.Fk_Bloco = varFk_Bloco
            item.Fk_ProfessorAplicacao = varFk_ProfessorAplicacao
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' Inside a web request the saving user's name comes from HttpContext; with no current
            ' request the thread's current principal supplies it.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub

        ''' <summary>
        ''' Writes the row with the given key from the arguments alone. The row is never read first,
        ''' so every column is set from what is passed in.
        ''' </summary>
        Public Shared Sub Update( _
         ByVal varPk_RestricoesProfessorBloco As Integer, _
         ByVal varFk_Bloco As Integer, _
        ByVal varFk_ProfessorAplicacao As Integer, _
        ByVal varCreatedOn As DateTime, _
        ByVal varCreatedBy As String, _
        ByVal varModifiedOn As DateTime, _
        ByVal varModifiedBy As String _
        )
            ' A fresh record is used rather than a loaded one; the key assignment and IsNew =
            ' False below are what point Save at the existing row.
            Dim item As New RestricoesProfessorBloco()

            item.Pk_RestricoesProfessorBloco = varPk_RestricoesProfessorBloco
            item.Fk_Bloco = varFk_Bloco
            item.Fk_ProfessorAplicacao = varFk_ProfessorAplicacao
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' Without this, the record would still be marked new by the constructor and Save would
            ' insert instead of updating.
            item.IsNew = False

            ' Same choice of user name as in Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub
#End Region
    End Class
End Namespace
