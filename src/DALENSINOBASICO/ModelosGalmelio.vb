' Maps one table, P_SumariosAulasApoio, on the provider "SubSonicProviderEnsinoBasico" to a
' SubSonic ActiveRecord, and adds a list class that filters records in memory. The table schema is
' built once, stored in the shared BaseSchema and registered with the provider. Every constructor
' and query goes through it. Properties read and write column values by the name strings in the
' Columns structure. Nullable columns are exposed as plain Integer or Date with a fallback value,
' plus a HasValue companion property. The shared Insert and Update methods serve data-bound
' callers, and the typed column accessors depend on the order in which columns are added to the
' schema. The D_VersaoCollection list removes items whose properties fail Equals conditions, using
' reflection.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO

    '''<summary>
    ''' This is an ActiveRecord class which wraps the P_SumariosAulasApoio table.
    '''</summary>
    <Serializable()> _
    Public Class SumariosAulasApoio
        Inherits ActiveRecord(Of SumariosAulasApoio)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds a blank record. The schema has to exist before any defaults are applied, because
        ''' column lookups need it, and MarkNew makes a later Save perform an insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is True, ForceDefaults replaces SetDefaults. When it is False,
        ''' no defaults are applied at all. In both cases the record is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Used by the default, key and parameter constructors; the Boolean constructor bypasses
        ''' it.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Unlike the first two constructors, this one does not call MarkNew, so the record's new
        ''' or loaded state is left to LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName should be one of the Columns strings, so that it matches a name registered in
        ''' the schema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Shared, so the Schema property can trigger schema creation without an instance. Each
        ''' constructor calls it first.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Creates the schema lazily on first access, which means static callers such as
        ''' CreateQuery and the typed column accessors work even if no instance has been built yet.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If (BaseSchema Is Nothing) Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' The IsSchemaInitialized guard makes every call after the first a no-op. The order of the
        ''' Add calls below fixes the column indexes used in the Typed Columns region: 0 is
        ''' PK_SumarioAulasApoio and 11 is GrupoTurmas. Inserting or reordering a column here shifts
        ''' those indexes.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("P_SumariosAulasApoio", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                ' The primary key is an auto-increment identity, so the database assigns it on
                ' insert, and Insert never sets it.
                Dim colvarPkSumarioAulasApoio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkSumarioAulasApoio.ColumnName = "PK_SumarioAulasApoio"
                colvarPkSumarioAulasApoio.DataType = DbType.Int32
                colvarPkSumarioAulasApoio.MaxLength = 0
                colvarPkSumarioAulasApoio.AutoIncrement = True
                colvarPkSumarioAulasApoio.IsNullable = False
                colvarPkSumarioAulasApoio.IsPrimaryKey = True
                colvarPkSumarioAulasApoio.IsForeignKey = False
                colvarPkSumarioAulasApoio.IsReadOnly = False
                schema.Columns.Add(colvarPkSumarioAulasApoio)

                ' Neither FK_ column is flagged as a foreign key in this schema, so no relation is
                ' declared for them here.
                Dim colvarFkProfessorAulasApoio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkProfessorAulasApoio.ColumnName = "FK_ProfessorAulasApoio"
                colvarFkProfessorAulasApoio.DataType = DbType.Int32
                colvarFkProfessorAulasApoio.MaxLength = 0
                colvarFkProfessorAulasApoio.AutoIncrement = False
                colvarFkProfessorAulasApoio.IsNullable = True
                colvarFkProfessorAulasApoio.IsPrimaryKey = False
                colvarFkProfessorAulasApoio.IsForeignKey = False
                colvarFkProfessorAulasApoio.IsReadOnly = False
                schema.Columns.Add(colvarFkProfessorAulasApoio)

                Dim colvarDataSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDataSumario.ColumnName = "DataSumario"
                colvarDataSumario.DataType = DbType.DateTime
                colvarDataSumario.MaxLength = 0
                colvarDataSumario.AutoIncrement = False
                colvarDataSumario.IsNullable = True
                colvarDataSumario.IsPrimaryKey = False
                colvarDataSumario.IsForeignKey = False
                colvarDataSumario.IsReadOnly = False
                schema.Columns.Add(colvarDataSumario)

                Dim colvarFkTempoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkTempoLectivo.ColumnName = "FK_TempoLectivo"
                colvarFkTempoLectivo.DataType = DbType.Int32
                colvarFkTempoLectivo.MaxLength = 0
                colvarFkTempoLectivo.AutoIncrement = False
                colvarFkTempoLectivo.IsNullable = True
                colvarFkTempoLectivo.IsPrimaryKey = False
                colvarFkTempoLectivo.IsForeignKey = False
                colvarFkTempoLectivo.IsReadOnly = False
                schema.Columns.Add(colvarFkTempoLectivo)

                Dim colvarNumeroSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNumeroSumario.ColumnName = "NumeroSumario"
                colvarNumeroSumario.DataType = DbType.Int32
                colvarNumeroSumario.MaxLength = 0
                colvarNumeroSumario.AutoIncrement = False
                colvarNumeroSumario.IsNullable = True
                colvarNumeroSumario.IsPrimaryKey = False
                colvarNumeroSumario.IsForeignKey = False
                colvarNumeroSumario.IsReadOnly = False
                schema.Columns.Add(colvarNumeroSumario)

                ' The maximum length is Int32.MaxValue, which makes this an effectively unbounded
                ' text column, unlike the 50-character and 255-character strings below.
                Dim colvarDescricaoSumario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDescricaoSumario.ColumnName = "DescricaoSumario"
                colvarDescricaoSumario.DataType = DbType.AnsiString
                colvarDescricaoSumario.MaxLength = 2147483647
                colvarDescricaoSumario.AutoIncrement = False
                colvarDescricaoSumario.IsNullable = True
                colvarDescricaoSumario.IsPrimaryKey = False
                colvarDescricaoSumario.IsForeignKey = False
                colvarDescricaoSumario.IsReadOnly = False
                schema.Columns.Add(colvarDescricaoSumario)

                Dim colvarDataGravacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDataGravacao.ColumnName = "DataGravacao"
                colvarDataGravacao.DataType = DbType.DateTime
                colvarDataGravacao.MaxLength = 0
                colvarDataGravacao.AutoIncrement = False
                colvarDataGravacao.IsNullable = True
                colvarDataGravacao.IsPrimaryKey = False
                colvarDataGravacao.IsForeignKey = False
                colvarDataGravacao.IsReadOnly = False
                schema.Columns.Add(colvarDataGravacao)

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

                ' CreatedBy and ModifiedBy are limited to 50 characters, so longer user names
                ' would exceed the declared length.
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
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

                Dim colvarGrupoTurmas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarGrupoTurmas.ColumnName = "GrupoTurmas"
                colvarGrupoTurmas.DataType = DbType.AnsiString
                colvarGrupoTurmas.MaxLength = 255
                colvarGrupoTurmas.AutoIncrement = False
                colvarGrupoTurmas.IsNullable = True
                colvarGrupoTurmas.IsPrimaryKey = False
                colvarGrupoTurmas.IsForeignKey = False
                colvarGrupoTurmas.IsReadOnly = False
                schema.Columns.Add(colvarGrupoTurmas)

                ' The schema is published to BaseSchema before it is registered, so later Schema
                ' calls return this same instance.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_SumariosAulasApoio", schema)
            End If
        End Sub

        ''' <summary>
        ''' Goes through the Schema property, so it works even when no record has been constructed
        ''' yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        ''' <summary>
        ''' The key column is non-nullable, so it is read directly as Integer with no fallback.
        ''' </summary>
        <XmlAttribute("Pk_SumarioAulasApoio")>
        Public Property Pk_SumarioAulasApoio() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_SumarioAulasApoio)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_SumarioAulasApoio, value)
            End Set
        End Property

        ''' <summary>
        ''' A NULL value reads as 0, so a stored 0 and a NULL look the same here. Use
        ''' Fk_ProfessorAulasApoioHasValue to tell them apart. The setter always stores a value and
        ''' never stores NULL.
        ''' </summary>
        <XmlAttribute("Fk_ProfessorAulasApoio")>
        Public Property Fk_ProfessorAulasApoio() As Integer
            Get
                Dim fkProfessorAulasApoio? As Integer = GetColumnValue(Of Integer?)(Columns.Fk_ProfessorAulasApoio)
                Return If(fkProfessorAulasApoio, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_ProfessorAulasApoio, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting this to False writes NULL. Setting it to True writes 0 only when the column is
        ''' currently NULL, so an existing value is kept. For example, 7 with True stays 7, and NULL
        ''' with True becomes 0.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_ProfessorAulasApoioHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_ProfessorAulasApoio).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullableValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ProfessorAulasApoio)
                If Not value Then
                    SetColumnValue(Columns.Fk_ProfessorAulasApoio, Nothing)
                ElseIf value And Not nullableValue.HasValue Then
                    SetColumnValue(Columns.Fk_ProfessorAulasApoio, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A NULL value reads as 1900-01-01. Writing that date back through the setter stores it as
        ''' a real value, not NULL.
        ''' </summary>
        <XmlAttribute("DataSumario")>
        Public Property DataSumario() As Date
            Get
                Dim dataSumarioValue? As Date = GetColumnValue(Of Date?)(Columns.DataSumario)
                Return If(dataSumarioValue, New Date(1900, 1, 1))
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DataSumario, value)
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as the integer flags, but setting True on a NULL value stores the
        ''' 1900-01-01 fallback date.
        ''' </summary>
        <XmlIgnore()>
        Public Property DataSumarioHasValue() As Boolean
            Get
                Return GetColumnValue(Of Date?)(Columns.DataSumario).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullableValue As Date? = GetColumnValue(Of Date?)(Columns.DataSumario)
                If Not value Then
                    SetColumnValue(Columns.DataSumario, Nothing)
                ElseIf value And Not nullableValue.HasValue Then
                    SetColumnValue(Columns.DataSumario, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' A NULL value reads as 0, and the setter always stores a non-NULL value.
        ''' </summary>
        <XmlAttribute("Fk_TempoLectivo")>
        Public Property Fk_TempoLectivo() As Integer
            Get
                Dim fkTempoLectivo? As Integer = GetColumnValue(Of Integer?)(Columns.Fk_TempoLectivo)
                Return If(fkTempoLectivo, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_TempoLectivo, value)
            End Set
        End Property

        ''' <summary>
        ''' False clears the column to NULL. True fills in 0 only when the column is NULL.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_TempoLectivoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_TempoLectivo).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullableValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TempoLectivo)
                If Not value Then
                    SetColumnValue(Columns.Fk_TempoLectivo, Nothing)
                ElseIf value And Not nullableValue.HasValue Then
                    SetColumnValue(Columns.Fk_TempoLectivo, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A NULL value reads as 0, which is indistinguishable from a stored 0 without
        ''' NumeroSumarioHasValue.
        ''' </summary>
        <XmlAttribute("NumeroSumario")>
        Public Property NumeroSumario() As Integer
            Get
                Dim numeroSumarioValue? As Integer = GetColumnValue(Of Integer?)(Columns.NumeroSumario)
                Return If(numeroSumarioValue, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NumeroSumario, value)
            End Set
        End Property

        ''' <summary>
        ''' False writes NULL. True writes 0 only if no value is present.
        ''' </summary>
        <XmlIgnore()>
        Public Property NumeroSumarioHasValue() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.NumeroSumario).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullableValue As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroSumario)
                If Not value Then
                    SetColumnValue(Columns.NumeroSumario, Nothing)
                ElseIf value And Not nullableValue.HasValue Then
                    SetColumnValue(Columns.NumeroSumario, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns need no fallback, so a NULL value comes back as Nothing.
        ''' </summary>
        <XmlAttribute("DescricaoSumario")>
        Public Property DescricaoSumario() As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoSumario)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DescricaoSumario, value)
            End Set
        End Property

        ''' <summary>
        ''' A NULL value reads as 1900-01-01, the same fallback used by the other date columns.
        ''' </summary>
        <XmlAttribute("DataGravacao")>
        Public Property DataGravacao() As Date
            Get
                Dim dataGravacaoValue? As Date = GetColumnValue(Of Date?)(Columns.DataGravacao)
                Return If(dataGravacaoValue, New Date(1900, 1, 1))
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DataGravacao, value)
            End Set
        End Property

        ''' <summary>
        ''' True on a NULL column stores 1900-01-01, and False stores NULL.
        ''' </summary>
        <XmlIgnore()>
        Public Property DataGravacaoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Date?)(Columns.DataGravacao).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullableValue As Date? = GetColumnValue(Of Date?)(Columns.DataGravacao)
                If Not value Then
                    SetColumnValue(Columns.DataGravacao, Nothing)
                ElseIf value And Not nullableValue.HasValue Then
                    SetColumnValue(Columns.DataGravacao, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' A NULL value reads as 1900-01-01, and the setter always stores the given date.
        ''' </summary>
        <XmlAttribute("CreatedOn")>
        Public Property CreatedOn() As Date
            Get
                Dim createdOnValue? As Date = GetColumnValue(Of Date?)(Columns.CreatedOn)
                Return If(createdOnValue, New Date(1900, 1, 1))
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' False clears the column to NULL. True stores 1900-01-01 only when it is NULL.
        ''' </summary>
        <XmlIgnore()>
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of Date?)(Columns.CreatedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullableValue As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not nullableValue.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Declared as at most 50 characters in the schema, and returns Nothing when the column is
        ''' NULL.
        ''' </summary>
        <XmlAttribute("CreatedBy")>
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' A NULL value reads as 1900-01-01.
        ''' </summary>
        <XmlAttribute("ModifiedOn")>
        Public Property ModifiedOn() As Date
            Get
                Dim modifiedOnValue? As Date = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                Return If(modifiedOnValue, New Date(1900, 1, 1))
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Same NULL and fallback rules as CreatedOnHasValue.
        ''' </summary>
        <XmlIgnore()>
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of Date?)(Columns.ModifiedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim nullableValue As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not nullableValue.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Declared as at most 50 characters in the schema, and returns Nothing when the column is
        ''' NULL.
        ''' </summary>
        <XmlAttribute("ModifiedBy")>
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Declared as at most 255 characters in the schema, and returns Nothing when the column is
        ''' NULL.
        ''' </summary>
        <XmlAttribute("GrupoTurmas")>
        Public Property GrupoTurmas() As String
            Get
                Return GetColumnValue(Of String)(Columns.GrupoTurmas)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.GrupoTurmas, value)
            End Set
        End Property

#End Region

#Region "ObjectDataSource support"

        ''' <summary>
        ''' Creates a new record through the default constructor, which marks it new, assigns every
        ''' column except the identity key, and saves it. The parameters are not nullable, so the
        ''' nullable columns always receive a value: 0 or a date is stored, never NULL.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_ProfessorAulasApoio As Integer, ByVal varDataSumario As Date, ByVal varFk_TempoLectivo As Integer, ByVal varNumeroSumario As Integer, ByVal varDescricaoSumario As String, ByVal varDataGravacao As Date, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varGrupoTurmas As String)
            Dim item As SumariosAulasApoio = New SumariosAulasApoio()
            item.Fk_ProfessorAulasApoio = varFk_ProfessorAulasApoio
            item.DataSumario = varDataSumario
            item.Fk_TempoLectivo = varFk_TempoLectivo
            item.NumeroSumario = varNumeroSumario
            item.DescricaoSumario = varDescricaoSumario
            item.DataGravacao = varDataGravacao
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.GrupoTurmas = varGrupoTurmas
            ' Inside a web request, the save is attributed to the request user's name. Outside
            ' one, for example in a service or test, it uses the current thread principal.
            If Not HttpContext.Current Is Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Builds a record without reading the row first, so each column gets exactly the argument
        ''' passed in, including CreatedOn and CreatedBy. The primary key decides which row is
        ''' targeted.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_SumarioAulasApoio As Integer, ByVal varFk_ProfessorAulasApoio As Integer, ByVal varDataSumario As Date, ByVal varFk_TempoLectivo As Integer, ByVal varNumeroSumario As Integer, ByVal varDescricaoSumario As String, ByVal varDataGravacao As Date, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varGrupoTurmas As String)
            Dim item As SumariosAulasApoio = New SumariosAulasApoio()
            item.Pk_SumarioAulasApoio = varPk_SumarioAulasApoio
            item.Fk_ProfessorAulasApoio = varFk_ProfessorAulasApoio
            item.DataSumario = varDataSumario
            item.Fk_TempoLectivo = varFk_TempoLectivo
            item.NumeroSumario = varNumeroSumario
            item.DescricaoSumario = varDescricaoSumario
            item.DataGravacao = varDataGravacao
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.GrupoTurmas = varGrupoTurmas
            ' Setting IsNew to False makes Save treat the record as existing rather than insert
            ' it. It is set after the assignments, which the default constructor had applied to a
            ' record marked new.
            item.IsNew = False
            If Not HttpContext.Current Is Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Index 0 matches the first column added in GetTableSchema. Each accessor below relies on
        ''' that same add order.
        ''' </summary>
        Public Shared ReadOnly Property Pk_SumarioAulasApoioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        ''' <summary>
        ''' Index 1 is FK_ProfessorAulasApoio, the second column added.
        ''' </summary>
        Public Shared ReadOnly Property Fk_ProfessorAulasApoioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property DataSumarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TempoLectivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroSumarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        ''' <summary>
        ''' Index 5 is DescricaoSumario, added sixth in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property DescricaoSumarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property DataGravacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        ''' <summary>
        ''' Index 11 is GrupoTurmas, the last column added.
        ''' </summary>
        Public Shared ReadOnly Property GrupoTurmasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' These strings are the keys that the properties pass to GetColumnValue and
        ''' SetColumnValue. They must match the ColumnName values set in GetTableSchema, and the
        ''' casing of the key columns, such as PK_ and FK_, matches those names.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer
            Public Shared Pk_SumarioAulasApoio As String = "PK_SumarioAulasApoio"
            Public Shared Fk_ProfessorAulasApoio As String = "FK_ProfessorAulasApoio"
            Public Shared DataSumario As String = "DataSumario"
            Public Shared Fk_TempoLectivo As String = "FK_TempoLectivo"
            Public Shared NumeroSumario As String = "NumeroSumario"
            Public Shared DescricaoSumario As String = "DescricaoSumario"
            Public Shared DataGravacao As String = "DataGravacao"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared GrupoTurmas As String = "GrupoTurmas"
        End Structure
#End Region

    End Class

End Namespace

Namespace LorroTix.DALMISI

    '''<summary>
    ''' Strongly-typed collection for the D_Versao class.
    '''</summary>
    <Serializable()>
    Public Class D_VersaoCollection
        Inherits ActiveList(Of D_Versao, D_VersaoCollection)

        ''' <summary>
        ''' Filters the list in place, by reflection, against the inherited wheres conditions, and
        ''' returns this same instance rather than a copy. Only Comparison.Equals can remove an
        ''' item. Any other comparison leaves items in place.
        ''' </summary>
        Public Function Filter() As D_VersaoCollection
            ' The loop runs backwards so that a removal shifts only items already visited. For
            ' example, with 3 items the indexes are 2, 1 and 0, and removing index 1 leaves index
            ' 0 still to be checked at its original position.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As D_Versao = Me.Item(i)

                For Each where As Where In wheres
                    Dim remove As Boolean = False
                    ' GetProperty looks up a public property by its exact, case-sensitive name. A
                    ' where therefore has to use the property name, not necessarily the database
                    ' column name.
                    Dim pInfo As Reflection.PropertyInfo = item.GetType.GetProperty(where.ColumnName)

                    If pInfo.CanRead Then
                        Dim val As Object = pInfo.GetValue(item, Nothing)
                        Select Case where.Comparison

                            ' Object.Equals treats two Nothing values as equal, but it compares
                            ' boxed values by type. An Integer 5 and a Long 5 are not equal, so
                            ' the item would be removed.
                            Case Comparison.Equals
                                If Not Object.Equals(val, where.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    ' Once one condition fails, the item is removed and the remaining conditions
                    ' for it are skipped.
                    If remove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function


    End Class


End Namespace
