' Maps the dbo table CA_ConfiguracoesMetas, on the provider registered as
' "SubSonicProviderEnsinoBasico", to a SubSonic active record. The table schema is shared by the
' class and built once, lazily, by GetTableSchema, which also registers it with the provider.
' Every constructor and the Schema property go through SetSQLProps, so the schema exists before
' any column value is read or written. Typed properties wrap GetColumnValue and SetColumnValue,
' keyed by the name strings in the Columns structure, and HasValue companions expose database
' nulls. Shared Insert and Update copy their arguments into a fresh record and save it under the
' current web user's or thread principal's name.
#Region "   Imports   "

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic

#End Region

Namespace LorroTix.DALENSINOBASICO

#Region "   Structs"

#End Region

    ''' <summary>
    ''' Serializable, and each mapped property carries XmlAttribute, so a record's fields serialize
    ''' as XML attributes named after their columns; the HasValue companions are excluded with
    ''' XmlIgnore.
    ''' </summary>
    <Serializable()> _
    Public Class ConfiguracoesMeta
        Inherits ActiveRecord(Of ConfiguracoesMeta)

#Region " .ctors and Default Settings "

        ''' <summary>
        ''' Builds the schema first, then applies defaults, then marks the record new so that Save
        ''' treats it as a row to insert; Insert below relies on this.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' With True, ForceDefaults replaces the SetDefaults call of the other constructors; with
        ''' False, neither is called and no defaults are applied before MarkNew.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults = True Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Shared by the default, key and parameter constructors so all three apply defaults the
        ''' same way.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Defaults are set before LoadByKey, and unlike the two constructors above, MarkNew is not
        ''' called here.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by an arbitrary column, e.g. New ConfiguracoesMeta(Columns.Fk_NivelDeEnsino, 3)
        ''' looks up a row whose Fk_NivelDeEnsino is 3.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Only delegates to GetTableSchema, whose IsSchemaInitialized guard makes repeated calls
        ''' from every constructor cheap after the first.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor  "

        ''' <summary>
        ''' Lets shared members such as CreateQuery and the column accessors use the schema without
        ''' any instance having been constructed.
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
        ''' The columns are added in a fixed order, index 0 to 7, and the column accessor properties
        ''' below read them by that index, so reordering or inserting an Add here shifts what those
        ''' properties return.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("CA_ConfiguracoesMetas", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))

                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_CofiguracoesMetas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Identity primary key: AutoIncrement is set, so Insert never assigns it and
                ' Update must supply it.
                colvarPk_CofiguracoesMetas.ColumnName = "Pk_CofiguracoesMetas"
                colvarPk_CofiguracoesMetas.DataType = DbType.Int32
                ' MaxLength 0 is used for every non-string column here; only the two AnsiString
                ' columns carry a length.
                colvarPk_CofiguracoesMetas.MaxLength = 0
                colvarPk_CofiguracoesMetas.AutoIncrement = True
                colvarPk_CofiguracoesMetas.IsNullable = False
                colvarPk_CofiguracoesMetas.IsPrimaryKey = True
                colvarPk_CofiguracoesMetas.IsForeignKey = False
                colvarPk_CofiguracoesMetas.IsReadOnly = False
                schema.Columns.Add(colvarPk_CofiguracoesMetas)

                ' Declared nullable and not flagged as a foreign key, which matches the empty
                ' ForeignKey Properties region further down.
                Dim colvarFk_NivelDeEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_NivelDeEnsino.ColumnName = "Fk_NivelDeEnsino"
                colvarFk_NivelDeEnsino.DataType = DbType.Int32
                colvarFk_NivelDeEnsino.MaxLength = 0
                colvarFk_NivelDeEnsino.AutoIncrement = False
                colvarFk_NivelDeEnsino.IsNullable = True
                colvarFk_NivelDeEnsino.IsPrimaryKey = False
                colvarFk_NivelDeEnsino.IsForeignKey = False
                colvarFk_NivelDeEnsino.IsReadOnly = False
                schema.Columns.Add(colvarFk_NivelDeEnsino)

                ' Nullable boolean; the AvaliaPorMetas property reads a database null as False.
                Dim colvarAvaliaPorMetas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAvaliaPorMetas.ColumnName = "AvaliaPorMetas"
                colvarAvaliaPorMetas.DataType = DbType.Boolean
                colvarAvaliaPorMetas.MaxLength = 0
                colvarAvaliaPorMetas.AutoIncrement = False
                colvarAvaliaPorMetas.IsNullable = True
                colvarAvaliaPorMetas.IsPrimaryKey = False
                colvarAvaliaPorMetas.IsForeignKey = False
                colvarAvaliaPorMetas.IsReadOnly = False
                schema.Columns.Add(colvarAvaliaPorMetas)

                Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoLectivo.ColumnName = "AnoLectivo"
                colvarAnoLectivo.DataType = DbType.Int32
                colvarAnoLectivo.MaxLength = 0
                colvarAnoLectivo.AutoIncrement = False
                colvarAnoLectivo.IsNullable = True
                colvarAnoLectivo.IsPrimaryKey = False
                colvarAnoLectivo.IsForeignKey = False
                colvarAnoLectivo.IsReadOnly = False
                schema.Columns.Add(colvarAnoLectivo)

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
                ' AnsiString with length 50 describes a non-Unicode text column of at most 50
                ' characters; ModifiedBy is declared the same way.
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


                ' Once BaseSchema is assigned, the Schema property stops calling SetSQLProps; the
                ' provider registration that follows lets later queries find the table by name.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_ConfiguracoesMetas", schema)
            End If
        End Sub

#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Reading Schema here builds the schema first if needed, so a query can be created before
        ''' any record exists.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        ''' <summary>
        ''' Non-nullable, so it has no HasValue companion; on a new record it stays at whatever the
        ''' defaults left until Save assigns the identity.
        ''' </summary>
        <XmlAttribute("Pk_CofiguracoesMetas")> _
        Public Property Pk_CofiguracoesMetas() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_CofiguracoesMetas)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_CofiguracoesMetas, value)
            End Set
        End Property

        <XmlAttribute("Fk_NivelDeEnsino")> _
        Public Property Fk_NivelDeEnsino() As Integer
            Get
                ' A database null and a stored 0 both read as 0 here; use Fk_NivelDeEnsinoHasValue
                ' to tell them apart.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_NivelDeEnsino)
                Return If(result Is Nothing, 0, result.Value)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_NivelDeEnsino, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_NivelDeEnsinoHasValue() As Boolean
            Get
                Dim hasValue As Boolean = (GetColumnValue(Of Integer?)(Columns.Fk_NivelDeEnsino) IsNot Nothing)
                Return hasValue
            End Get
            Set(ByVal value As Boolean)
                ' False writes a database null; True writes 0 only when the column is currently
                ' null, so a stored 5 stays 5 and a null becomes 0.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_NivelDeEnsino)

                If value = False Then
                    SetColumnValue(Columns.Fk_NivelDeEnsino, Nothing)
                ElseIf value And result Is Nothing Then
                    SetColumnValue(Columns.Fk_NivelDeEnsino, 0)
                End If
            End Set
        End Property

        <XmlAttribute("AvaliaPorMetas")> _
        Public Property AvaliaPorMetas() As Boolean
            Get
                ' A null column reads as False, the same as a stored False.
                Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.AvaliaPorMetas)
                Return If(result Is Nothing, False, result.Value)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.AvaliaPorMetas, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AvaliaPorMetasHasValue() As Boolean
            Get
                Dim hasValue As Boolean = (GetColumnValue(Of Boolean?)(Columns.AvaliaPorMetas) IsNot Nothing)
                Return hasValue
            End Get
            Set(ByVal value As Boolean)
                ' True on a null column stores False, so the getter's result is unchanged while
                ' HasValue becomes True.
                Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.AvaliaPorMetas)

                If value = False Then
                    SetColumnValue(Columns.AvaliaPorMetas, Nothing)
                ElseIf value And result Is Nothing Then
                    SetColumnValue(Columns.AvaliaPorMetas, False)
                End If
            End Set
        End Property

        <XmlAttribute("AnoLectivo")> _
        Public Property AnoLectivo() As Integer
            Get
                ' Null reads as 0, like Fk_NivelDeEnsino.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
                Return If(result Is Nothing, 0, result.Value)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLectivo, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AnoLectivoHasValue() As Boolean
            Get
                Dim hasValue As Boolean = (GetColumnValue(Of Integer?)(Columns.AnoLectivo) IsNot Nothing)
                Return hasValue
            End Get
            Set(ByVal value As Boolean)
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)

                If value = False Then
                    SetColumnValue(Columns.AnoLectivo, Nothing)
                ElseIf value And result Is Nothing Then
                    SetColumnValue(Columns.AnoLectivo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As Date
            Get
                ' A null column reads as the fixed placeholder date constructed here, not as
                ' Date's default value.
                Dim result As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
                Return If(result Is Nothing, New Date(1900, 1, 1), result.Value)
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Dim hasValue As Boolean = (GetColumnValue(Of Date?)(Columns.CreatedOn) IsNot Nothing)
                Return hasValue
            End Get
            Set(ByVal value As Boolean)
                Dim result As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)

                If value = False Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And result Is Nothing Then
                    ' Writes the same placeholder date that the getter returns for null, so
                    ' switching HasValue to True leaves CreatedOn reading the same.
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Returned as stored, so a database null comes back as Nothing; there is no
                ' HasValue companion for string columns.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As Date
            Get
                ' Same null handling as CreatedOn, with the same placeholder date.
                Dim result As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                Return If(result Is Nothing, New Date(1900, 1, 1), result.Value)
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Dim hasValue As Boolean = (GetColumnValue(Of Date?)(Columns.ModifiedOn) IsNot Nothing)
                Return hasValue
            End Get
            Set(ByVal value As Boolean)
                Dim result As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)

                If value = False Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And result Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                ' Returned as stored; Nothing when the column is null.
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "Active Record Methods"

        ''' <summary>
        ''' Every parameter is non-nullable, so each nullable column receives a concrete value and
        ''' Insert cannot store a null; the primary key is left for the database to generate.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_NivelDeEnsino As Integer, ByVal varAvaliaPorMetas As Boolean, ByVal varAnoLectivo As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
            Dim item As New ConfiguracoesMeta()

            item.Fk_NivelDeEnsino = varFk_NivelDeEnsino

            item.AvaliaPorMetas = varAvaliaPorMetas

            item.AnoLectivo = varAnoLectivo

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The user name passed to Save comes from the HTTP request when one is active,
            ' otherwise from the thread's principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub

        ''' <summary>
        ''' Builds an unloaded record rather than loading the row, so every column, CreatedOn and
        ''' CreatedBy included, is overwritten with the arguments; the row is identified only by
        ''' varPk_CofiguracoesMetas.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_CofiguracoesMetas As Integer, ByVal varFk_NivelDeEnsino As Integer, ByVal varAvaliaPorMetas As Boolean, ByVal varAnoLectivo As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
            Dim item As New ConfiguracoesMeta()

            item.Pk_CofiguracoesMetas = varPk_CofiguracoesMetas

            item.Fk_NivelDeEnsino = varFk_NivelDeEnsino

            item.AvaliaPorMetas = varAvaliaPorMetas

            item.AnoLectivo = varAnoLectivo

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The default constructor called MarkNew; clearing IsNew here makes Save update the
            ' existing row instead of inserting a new one.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub

#End Region

#Region "Table Columns"
        ''' <summary>
        ''' Index 0 is the first column added in GetTableSchema; the accessors below follow the same
        ''' order, e.g. Columns(2) is AvaliaPorMetas because it was the third added.
        ''' </summary>
        Public Shared ReadOnly Property Pk_CofiguracoesMetasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_NivelDeEnsinoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property AvaliaPorMetasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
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
        ''' These strings are the keys every property passes to GetColumnValue and SetColumnValue,
        ''' so each must match a ColumnName set in GetTableSchema.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, which this field
            ''' provides; the column names themselves are shared.
            ''' </summary>
            Dim x As Integer

            Public Shared Pk_CofiguracoesMetas As String = "Pk_CofiguracoesMetas"

            Public Shared Fk_NivelDeEnsino As String = "Fk_NivelDeEnsino"

            Public Shared AvaliaPorMetas As String = "AvaliaPorMetas"

            Public Shared AnoLectivo As String = "AnoLectivo"

            Public Shared CreatedOn As String = "CreatedOn"

            Public Shared CreatedBy As String = "CreatedBy"

            Public Shared ModifiedOn As String = "ModifiedOn"

            Public Shared ModifiedBy As String = "ModifiedBy"

        End Structure

#End Region

    End Class

End Namespace
