Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.TORMERIO
    '''<summary>
    ''' Strongly-typed collection for the TipoVacinaCorrespondeWinga class.
    '''</summary>
    <Serializable()> _
    Partial Public Class TipoVacinaCorrespondeWingaCollection
        Inherits ActiveList(Of TipoVacinaCorrespondeWinga, TipoVacinaCorrespondeWingaCollection)

    End Class

    '''<summary>
    ''' This is an ActiveRecord class which wraps the D_TipoVacinaCorrespondeWinga table.
    '''</summary>
    <Serializable()> _
    Public Class TipoVacinaCorrespondeWinga
        Inherits ActiveRecord(Of TipoVacinaCorrespondeWinga)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates an unsaved record. SetDefaults runs before MarkNew, so the object starts with
        ''' its defaults and is flagged as new, which makes a later Save insert a row.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Differs from the parameterless constructor in that SetDefaults never runs. With True,
        ''' ForceDefaults is applied instead; with False, no defaults are applied at all before
        ''' MarkNew.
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
        ''' Loads the row whose primary key equals keyID. This constructor does not call MarkNew
        ''' itself, unlike the two that build unsaved records.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            MyBase.New()
            SetSQLProps()
            InitSetDefaults()
            MyBase.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by matching the named column against columnValue. The Columns structure holds the
        ''' column names the schema uses, for example Columns.Fk_Escola.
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
        ''' Each constructor calls this first, so the schema exists before any column value is read
        ''' or set.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema on first use even when no instance has been created yet. This lets
        ''' shared members such as CreatedQuery's caller CreateQuery and the column accessors work
        ''' on their own.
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
        ''' The body runs only while IsSchemaInitialized is false, so repeated construction reuses
        ''' one schema. The order of the Add calls fixes the positions 0 to 3 that the column
        ''' accessors read. Inserting or reordering a column here shifts those positions.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("D_TipoVacinaCorrespondeWinga", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_TipoVacinaWinga As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_TipoVacinaWinga.ColumnName = "PK_TipoVacinaWinga"
                colvarPk_TipoVacinaWinga.DataType = DbType.Int32
                colvarPk_TipoVacinaWinga.MaxLength = 0
                ' The database generates the key, so Insert never sets it and Update must be given
                ' it.
                colvarPk_TipoVacinaWinga.AutoIncrement = True
                colvarPk_TipoVacinaWinga.IsNullable = False
                colvarPk_TipoVacinaWinga.IsPrimaryKey = True
                colvarPk_TipoVacinaWinga.IsForeignKey = False
                colvarPk_TipoVacinaWinga.IsReadOnly = False

                schema.Columns.Add(colvarPk_TipoVacinaWinga)

                Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Escola.ColumnName = "FK_Escola"
                colvarFk_Escola.DataType = DbType.Int32
                colvarFk_Escola.MaxLength = 0
                colvarFk_Escola.AutoIncrement = False
                ' This column is nullable, which is why its property maps a stored null to 0 and
                ' has a companion HasValue property.
                colvarFk_Escola.IsNullable = True
                colvarFk_Escola.IsPrimaryKey = False
                colvarFk_Escola.IsForeignKey = False
                colvarFk_Escola.IsReadOnly = False

                schema.Columns.Add(colvarFk_Escola)

                Dim colvarFk_VacinaWinga As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_VacinaWinga.ColumnName = "FK_VacinaWinga"
                colvarFk_VacinaWinga.DataType = DbType.Int32
                colvarFk_VacinaWinga.MaxLength = 0
                colvarFk_VacinaWinga.AutoIncrement = False
                colvarFk_VacinaWinga.IsNullable = True
                colvarFk_VacinaWinga.IsPrimaryKey = False
                colvarFk_VacinaWinga.IsForeignKey = False
                colvarFk_VacinaWinga.IsReadOnly = False

                schema.Columns.Add(colvarFk_VacinaWinga)

                Dim colvarFk_Vacina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Vacina.ColumnName = "FK_Vacina"
                colvarFk_Vacina.DataType = DbType.Int32
                colvarFk_Vacina.MaxLength = 0
                colvarFk_Vacina.AutoIncrement = False
                colvarFk_Vacina.IsNullable = True
                colvarFk_Vacina.IsPrimaryKey = False
                colvarFk_Vacina.IsForeignKey = False
                colvarFk_Vacina.IsReadOnly = False

                schema.Columns.Add(colvarFk_Vacina)

                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_TipoVacinaCorrespondeWinga", schema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a query bound to this table's schema, building the schema first if no instance
        ''' has done so.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("Pk_TipoVacinaWinga")> _
        Public Property Pk_TipoVacinaWinga() As Integer
            Get
                ' Read as a plain Integer because the key column is declared not nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_TipoVacinaWinga)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_TipoVacinaWinga, value)
            End Set
        End Property

        <XmlAttribute("Fk_Escola")> _
        Public Property Fk_Escola() As Integer
            Get
                ' A null column reads back as 0, so a stored 0 and a null look the same here;
                ' Fk_EscolaHasValue tells them apart.
                Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
                If ret Is Nothing Then
                    Return 0
                Else
                    Return ret.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property

        ''' <summary>
        ''' Left out of XML, so serialization writes only Fk_Escola. A null value is therefore
        ''' written as 0 and comes back as a stored 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False stores null. True stores 0 only when the column is null and keeps any
                ' existing value. Example: with Fk_Escola null, setting True gives Fk_Escola 0 and
                ' HasValue True. With Fk_Escola 7, setting True keeps 7.
                Dim tmp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
                If Not value Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                Else
                    If value And tmp Is Nothing Then
                        'if setting to true, and was Nothing, set it to 0

                        SetColumnValue(Columns.Fk_Escola, 0)

                    End If
                End If
            End Set
        End Property

        <XmlAttribute("Fk_VacinaWinga")> _
        Public Property Fk_VacinaWinga() As Integer
            Get
                ' Same mapping as Fk_Escola: a null column reads as 0.
                Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_VacinaWinga)
                If ret Is Nothing Then
                    Return 0
                Else
                    Return ret.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_VacinaWinga, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_VacinaWingaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_VacinaWinga) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Same rule as Fk_EscolaHasValue: False clears the column, and True only fills a
                ' null with 0.
                Dim tmp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_VacinaWinga)
                If Not value Then
                    SetColumnValue(Columns.Fk_VacinaWinga, Nothing)
                Else
                    If value And tmp Is Nothing Then
                        'if setting to true, and was Nothing, set it to 0

                        SetColumnValue(Columns.Fk_VacinaWinga, 0)

                    End If
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Vacina")> _
        Public Property Fk_Vacina() As Integer
            Get
                ' Same mapping as Fk_Escola: a null column reads as 0.
                Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vacina)
                If ret Is Nothing Then
                    Return 0
                Else
                    Return ret.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Vacina, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_VacinaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vacina) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Same rule as the other HasValue setters: False clears the column, and True only
                ' fills a null with 0.
                Dim tmp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vacina)
                If Not value Then
                    SetColumnValue(Columns.Fk_Vacina, Nothing)
                Else
                    If value And tmp Is Nothing Then
                        'if setting to true, and was Nothing, set it to 0

                        SetColumnValue(Columns.Fk_Vacina, 0)

                    End If
                End If
            End Set
        End Property

#End Region


#Region "Inserts and Updates"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Overloads Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varFk_VacinaWinga As Integer, ByVal varFk_Vacina As Integer)
            ' All three columns are assigned from the arguments. A row inserted this way therefore
            ' never has a null in them; an argument of 0 is stored as 0.
            Dim item As TipoVacinaCorrespondeWinga = New TipoVacinaCorrespondeWinga()

            item.Fk_Escola = varFk_Escola
            item.Fk_VacinaWinga = varFk_VacinaWinga
            item.Fk_Vacina = varFk_Vacina

            ' Inside a web request the name comes from the request's user; otherwise it comes from
            ' the thread's principal. Either name is passed to Save.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Overloads Shared Sub Update(ByVal varPk_TipoVacinaWinga As Integer, ByVal varFk_Escola As Integer, ByVal varFk_VacinaWinga As Integer, ByVal varFk_Vacina As Integer)
            ' The record is not read from the database first. Every column is overwritten with the
            ' arguments, so through this method a column can neither be left unchanged nor set to
            ' null.
            Dim item As TipoVacinaCorrespondeWinga = New TipoVacinaCorrespondeWinga()

            item.Pk_TipoVacinaWinga = varPk_TipoVacinaWinga
            item.Fk_Escola = varFk_Escola
            item.Fk_VacinaWinga = varFk_VacinaWinga
            item.Fk_Vacina = varFk_Vacina
            ' Clearing IsNew makes Save update the row keyed by varPk_TipoVacinaWinga instead of
            ' inserting a new one.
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
        ''' Index 0 is the first column added in GetTableSchema. These four accessors depend on that
        ''' order, not on the column names.
        ''' </summary>
        Public Shared ReadOnly Property Pk_TipoVacinaWingaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_VacinaWingaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_VacinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names that GetColumnValue and SetColumnValue use as keys. Each
        ''' string must match a ColumnName set in GetTableSchema, including its PK_ or FK_ case.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic structure must have at least one instance member, and this field
            ''' provides it.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_TipoVacinaWinga As String = "PK_TipoVacinaWinga"
            Public Shared Fk_Escola As String = "FK_Escola"
            Public Shared Fk_VacinaWinga As String = "FK_VacinaWinga"
            Public Shared Fk_Vacina As String = "FK_Vacina"

        End Structure

#End Region

    End Class
End Namespace
