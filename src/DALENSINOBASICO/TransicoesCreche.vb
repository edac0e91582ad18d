' Maps rows of the dbo.CA_TransicoesCreche table to objects through SubSonic's ActiveRecord base.
' Every constructor first builds the shared table schema once and registers it with the
' SubSonicProviderEnsinoBasico provider. It then either marks the instance new or loads one row by
' key or by a column value. Typed properties read and write column values by the names kept in the
' Columns structure, and the nullable year and date columns pair each value property with a
' HasValue flag. The shared Insert and Update helpers fill a fresh instance from parameters and
' save it under the current web or thread user name.
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic


Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the CA_TransicoesCreche table.
    ''' </summary>
    <Serializable()> _
    Public Class TransicoesCreche
        Inherits ActiveRecord(Of TransicoesCreche)

#Region ".ctors and Default Settings"


        ''' <summary>
        ''' Schema comes first so that SetDefaults and later column access have columns to work
        ''' with. MarkNew is last so that a later Save inserts rather than updates.
        ''' </summary>
        Public Sub New()
            Me.SetSQLProps()
            Me.InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one skips SetDefaults. With True it asks the
        ''' base to apply the database-side column defaults, and with False the columns are left
        ''' unset. Either way the object is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            Me.SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Gives each constructor a single place to call the base SetDefaults.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Defaults are applied first and then overwritten by the values of the row whose
        ''' Pk_TransicoesCreche equals keyID. The object is not marked new here, unlike the other
        ''' constructors.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads through the base LoadByParam by matching columnName to columnValue. columnName is
        ''' expected to be one of the names held in Columns.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared so that the Schema property can call it without an instance. It only delegates to
        ''' GetTableSchema, whose guard makes repeat calls cheap.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' The schema is built lazily on first request, even if no instance was ever created, so
        ''' CreateQuery and the typed column properties work on their own.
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
        ''' Builds the column list only while IsSchemaInitialized is false, so repeated constructor
        ''' calls reuse one shared schema. The order of the Add calls fixes the indexes 0 to 8 that
        ''' the typed column properties read. Inserting or reordering a column here shifts those
        ''' indexes.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("CA_TransicoesCreche", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns

                Dim colvarPkTransicoesCreche As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' Identity primary key: AutoIncrement True means the database assigns it on
                ' insert, which is why Insert never sets it.
                colvarPkTransicoesCreche.ColumnName = "Pk_TransicoesCreche"
                colvarPkTransicoesCreche.DataType = DbType.Int32
                colvarPkTransicoesCreche.MaxLength = 0
                colvarPkTransicoesCreche.AutoIncrement = True
                colvarPkTransicoesCreche.IsNullable = False
                colvarPkTransicoesCreche.IsPrimaryKey = True
                colvarPkTransicoesCreche.IsForeignKey = False
                colvarPkTransicoesCreche.IsReadOnly = False
                schemaTable.Columns.Add(colvarPkTransicoesCreche)

                Dim colvarFkAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' Fk_Aluno and Fk_DominioIdade are required integers. IsForeignKey is False for
                ' both, so the schema declares no relation for either.
                colvarFkAluno.ColumnName = "Fk_Aluno"
                colvarFkAluno.DataType = DbType.Int32
                colvarFkAluno.MaxLength = 0
                colvarFkAluno.AutoIncrement = False
                colvarFkAluno.IsNullable = False
                colvarFkAluno.IsPrimaryKey = False
                colvarFkAluno.IsForeignKey = False
                colvarFkAluno.IsReadOnly = False
                schemaTable.Columns.Add(colvarFkAluno)

                Dim colvarFkDominioIdade As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFkDominioIdade.ColumnName = "Fk_DominioIdade"
                colvarFkDominioIdade.DataType = DbType.Int32
                colvarFkDominioIdade.MaxLength = 0
                colvarFkDominioIdade.AutoIncrement = False
                colvarFkDominioIdade.IsNullable = False
                colvarFkDominioIdade.IsPrimaryKey = False
                colvarFkDominioIdade.IsForeignKey = False
                colvarFkDominioIdade.IsReadOnly = False
                schemaTable.Columns.Add(colvarFkDominioIdade)

                Dim colvarDataTransicao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' DataTransicao is kept as an ANSI string of at most 50 characters rather than a
                ' date type, so callers pass and receive text, not Date values.
                colvarDataTransicao.ColumnName = "DataTransicao"
                colvarDataTransicao.DataType = DbType.AnsiString
                colvarDataTransicao.MaxLength = 50
                colvarDataTransicao.AutoIncrement = False
                colvarDataTransicao.IsNullable = True
                colvarDataTransicao.IsPrimaryKey = False
                colvarDataTransicao.IsForeignKey = False
                colvarDataTransicao.IsReadOnly = False
                schemaTable.Columns.Add(colvarDataTransicao)

                Dim colvarAnoLectico As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' AnoLectico is a nullable integer. The AnoLectico and AnoLecticoHasValue
                ' properties together expose the null.
                colvarAnoLectico.ColumnName = "AnoLectico"
                colvarAnoLectico.DataType = DbType.Int32
                colvarAnoLectico.MaxLength = 0
                colvarAnoLectico.AutoIncrement = False
                colvarAnoLectico.IsNullable = True
                colvarAnoLectico.IsPrimaryKey = False
                colvarAnoLectico.IsForeignKey = False
                colvarAnoLectico.IsReadOnly = False
                schemaTable.Columns.Add(colvarAnoLectico)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                ' The four audit columns, CreatedOn, CreatedBy, ModifiedOn and ModifiedBy, are all
                ' nullable. The two "By" columns are 50-character ANSI strings.
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedBy)

                ' The Schema property tests BaseSchema for Nothing to decide whether to build.
                ' Registering the same table with the provider under its table name lets
                ' name-based queries on that provider find the schema.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_TransicoesCreche", schemaTable)
            End If
        End Sub

#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Returns a SubSonic Query bound to this table. Going through Schema builds the schema if
        ''' nothing else has done so yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"
        ''' <summary>
        ''' Each property reads and writes the base column store, keyed by the matching Columns
        ''' name. XmlAttribute serializes the value as an XML attribute with the column's name.
        ''' </summary>
        <XmlAttribute("Pk_TransicoesCreche")> _
        Public Property Pk_TransicoesCreche() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_TransicoesCreche)

            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_TransicoesCreche, value)
            End Set
        End Property
        <XmlAttribute("Fk_Aluno")> _
        Public Property Fk_Aluno() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Aluno)

            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Aluno, value)
            End Set
        End Property
        <XmlAttribute("Fk_DominioIdade")> _
        Public Property Fk_DominioIdade() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_DominioIdade)

            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_DominioIdade, value)
            End Set
        End Property
        <XmlAttribute("DataTransicao")> _
        Public Property DataTransicao() As String
            Get
                Return GetColumnValue(Of String)(Columns.DataTransicao)

            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DataTransicao, value)
            End Set
        End Property
        <XmlAttribute("AnoLectico")> _
        Public Property AnoLectico() As Integer
            Get
                ' A null column is reported as 0, so a stored 0 and a null read the same. Use
                ' AnoLecticoHasValue to tell them apart.
                Dim i As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectico)
                Return If(i.HasValue, i.Value, 0)
            End Get
            Set(ByVal value As Integer)
                ' Assigning any Integer, including 0, makes the column non-null.
                SetColumnValue(Columns.AnoLectico, value)
            End Set
        End Property
        ''' <summary>
        ''' XmlIgnore keeps this flag out of XML output. Setting it to False writes null. Setting it
        ''' to True writes 0 only when the column is currently null. For example, null then True
        ''' reads back as 0 with the flag True, while a stored 7 then True stays 7.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AnoLecticoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectico).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim i As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectico)
                If Not value Then
                    SetColumnValue(Columns.AnoLectico, Nothing)
                ElseIf value And Not i.HasValue Then
                    SetColumnValue(Columns.AnoLectico, 0)
                End If
            End Set
        End Property
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As Date
            Get
                Dim i As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
                ' A null column reads as 1 January 1900, the same filler value that
                ' CreatedOnHasValue = True writes. Check CreatedOnHasValue to tell a real value
                ' from this filler.
                Return If(i.HasValue, i.Value, New Date(1900, 1, 1))
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Same pattern as AnoLecticoHasValue, with 1 January 1900 as the filler written when the
        ''' flag goes from False to True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim i As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not i.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)

            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As Date
            Get
                Dim i As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
                ' Like CreatedOn, a null column reads as 1 January 1900, and ModifiedOnHasValue
                ' distinguishes the two cases.
                Return If(i.HasValue, i.Value, New Date(1900, 1, 1))
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' False writes null. True writes 1 January 1900 only when the column is null, and keeps
        ''' any existing date otherwise.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim i As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not i.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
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

        ''' <summary>
        ''' Fills a new object, already marked new by its constructor, with every column except the
        ''' identity key, and saves it as a new row. AnoLectico, CreatedOn and ModifiedOn arrive as
        ''' non-nullable values, so this helper always writes non-null values for them.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Aluno As Int32, ByVal varFk_DominioIdade As Int32, ByVal varDataTransicao As String, ByVal varAnoLectico As Int32, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New TransicoesCreche()

            item.Fk_Aluno = varFk_Aluno
            item.Fk_DominioIdade = varFk_DominioIdade
            item.DataTransicao = varDataTransicao
            item.AnoLectico = varAnoLectico
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy


            ' HttpContext.Current is Nothing outside an ASP.NET request. In that case the user
            ' name passed to Save comes from the current thread principal instead.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Builds a detached object carrying the given key instead of loading the row. Every column
        ''' is therefore overwritten with the parameters, including CreatedOn and CreatedBy.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_TransicoesCreche As Int32, ByVal varFk_Aluno As Int32, ByVal varFk_DominioIdade As Int32, ByVal varDataTransicao As String, ByVal varAnoLectico As Int32, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            Dim item As New TransicoesCreche()

            item.Pk_TransicoesCreche = varPk_TransicoesCreche
            item.Fk_Aluno = varFk_Aluno
            item.Fk_DominioIdade = varFk_DominioIdade
            item.DataTransicao = varDataTransicao
            item.AnoLectico = varAnoLectico
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy


            ' Without this line the object stays marked new from its constructor. Save would then
            ' insert a second row instead of updating the row whose key is varPk_TransicoesCreche.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#Region "Typed Columns"

        ''' <summary>
        ''' Each typed column property indexes Schema.Columns by position, matching the Add order in
        ''' GetTableSchema. Index 0 is the key, 1 is Fk_Aluno, and so on through 8 for ModifiedBy.
        ''' </summary>
        Public Shared ReadOnly Property Pk_TransicoesCrecheColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DominioIdadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DataTransicaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLecticoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the column names as shared strings used by the properties. Each must equal the
        ''' ColumnName given in GetTableSchema.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A VB Structure must declare at least one instance member, and x supplies it; nothing
            ''' here reads it.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' These fields are Shared but not ReadOnly, so assigning one changes the column name
            ''' used by every instance's property.
            ''' </summary>
            Public Shared Pk_TransicoesCreche As String = "Pk_TransicoesCreche"
            Public Shared Fk_Aluno As String = "Fk_Aluno"
            Public Shared Fk_DominioIdade As String = "Fk_DominioIdade"
            Public Shared DataTransicao As String = "DataTransicao"
            Public Shared AnoLectico As String = "AnoLectico"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"

        End Structure

#End Region


    End Class


End Namespace
