' Maps the C_ParametroCurriculoDisciplina table to an ActiveRecord object through SubSonic's
' "SubSonicProviderEnsinoBasico" provider. The table schema is built once by GetTableSchema,
' stored in BaseSchema and registered with the provider. Every constructor and the shared Schema
' property call SetSQLProps first, so the schema exists before defaults are set, rows are loaded
' or queries are built. Each data property reads and writes through GetColumnValue and
' SetColumnValue, keyed by the names in the Columns structure, and each nullable non-string column
' has a HasValue companion. The shared Insert and Update methods fill a fresh instance and save it
' under the current user's name, and the column accessors index Schema.Columns by position.
Option Strict Off

Imports SubSonic
Imports SubSonic.DataService
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO

    '''<summary>
    ''' This is an ActiveRecord class which wraps the C_ParametroCurriculoDisciplina table.
    '''</summary>
    <Serializable()> _
    Public Class ParametroCurriculoDisciplina
        Inherits ActiveRecord(Of ParametroCurriculoDisciplina)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds a new unsaved record: the schema is ensured first, then SetDefaults applies
        ''' defaults, and MarkNew flags the object so that a later Save inserts a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is True, ForceDefaults replaces SetDefaults. When it is False,
        ''' no defaults are applied at all, and the object is still marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' This is the single place the keyless constructors and the load constructors route their
        ''' default setup through.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key value after defaults are set. Unlike the other
        ''' constructors it does not call MarkNew, so the object's new or loaded state is left to
        ''' LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the record whose named column equals columnValue. Pass a name from the Columns
        ''' structure so it matches a schema column.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Is Shared so that the shared Schema property can trigger schema construction without an
        ''' instance.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Builds the schema lazily when BaseSchema is still Nothing. This lets shared members such
        ''' as CreateQuery and the column accessors work before any instance has been created.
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
        ''' The IsSchemaInitialized guard makes the build run once, so later constructors reuse the
        ''' same BaseSchema and provider registration.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("C_ParametroCurriculoDisciplina", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                ' Columns are added in a fixed order, and that order defines the positional
                ' indexes used by the column accessor properties at the end of the class.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_ParametroCurriculoDisciplina As New TableSchema.TableColumn(schema)
                ' This is index 0 and the only column flagged as primary key and auto-increment.
                ' Update identifies the row to change by its value.
                colvarPk_ParametroCurriculoDisciplina.ColumnName = "PK_ParametroCurriculoDisciplina"
                colvarPk_ParametroCurriculoDisciplina.DataType = DbType.Int32
                colvarPk_ParametroCurriculoDisciplina.MaxLength = 0
                colvarPk_ParametroCurriculoDisciplina.AutoIncrement = True
                colvarPk_ParametroCurriculoDisciplina.IsNullable = False
                colvarPk_ParametroCurriculoDisciplina.IsPrimaryKey = True
                colvarPk_ParametroCurriculoDisciplina.IsForeignKey = False
                colvarPk_ParametroCurriculoDisciplina.IsReadOnly = False
                schema.Columns.Add(colvarPk_ParametroCurriculoDisciplina)

                ' This is index 1, a nullable Int32. A database NULL here is surfaced through
                ' Fk_MatrizCurricularHasValue rather than through the Integer property.
                Dim colvarFk_MatrizCurricular As New TableSchema.TableColumn(schema)
                colvarFk_MatrizCurricular.ColumnName = "FK_MatrizCurricular"
                colvarFk_MatrizCurricular.DataType = DbType.Int32
                colvarFk_MatrizCurricular.MaxLength = 0
                colvarFk_MatrizCurricular.AutoIncrement = False
                colvarFk_MatrizCurricular.IsNullable = True
                colvarFk_MatrizCurricular.IsPrimaryKey = False
                colvarFk_MatrizCurricular.IsForeignKey = False
                colvarFk_MatrizCurricular.IsReadOnly = False
                schema.Columns.Add(colvarFk_MatrizCurricular)

                ' This is index 2. AnsiString with MaxLength 1000 describes a non-Unicode text
                ' column of up to 1000 characters, and nulls are allowed.
                Dim colvarParametro As New TableSchema.TableColumn(schema)
                colvarParametro.ColumnName = "Parametro"
                colvarParametro.DataType = DbType.AnsiString
                colvarParametro.MaxLength = 1000
                colvarParametro.AutoIncrement = False
                colvarParametro.IsNullable = True
                colvarParametro.IsPrimaryKey = False
                colvarParametro.IsForeignKey = False
                colvarParametro.IsReadOnly = False
                schema.Columns.Add(colvarParametro)

                ' Indexes 3 to 6 are the audit pair CreatedOn/CreatedBy and ModifiedOn/ModifiedBy.
                ' All are nullable, and the By columns are limited to 50 characters.
                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                ' Indexes 7 to 11 are nullable Int32 columns, each exposed as an Integer property
                ' paired with a HasValue property.
                Dim colvarFk_AreaParametroCurriculoDisciplina As New TableSchema.TableColumn(schema)
                colvarFk_AreaParametroCurriculoDisciplina.ColumnName = "FK_AreaParametroCurriculoDisciplina"
                colvarFk_AreaParametroCurriculoDisciplina.DataType = DbType.Int32
                colvarFk_AreaParametroCurriculoDisciplina.MaxLength = 0
                colvarFk_AreaParametroCurriculoDisciplina.AutoIncrement = False
                colvarFk_AreaParametroCurriculoDisciplina.IsNullable = True
                colvarFk_AreaParametroCurriculoDisciplina.IsPrimaryKey = False
                colvarFk_AreaParametroCurriculoDisciplina.IsForeignKey = False
                colvarFk_AreaParametroCurriculoDisciplina.IsReadOnly = False
                schema.Columns.Add(colvarFk_AreaParametroCurriculoDisciplina)

                Dim colvarAnoLectivoParametro As New TableSchema.TableColumn(schema)
                colvarAnoLectivoParametro.ColumnName = "AnoLectivoParametro"
                colvarAnoLectivoParametro.DataType = DbType.Int32
                colvarAnoLectivoParametro.MaxLength = 0
                colvarAnoLectivoParametro.AutoIncrement = False
                colvarAnoLectivoParametro.IsNullable = True
                colvarAnoLectivoParametro.IsPrimaryKey = False
                colvarAnoLectivoParametro.IsForeignKey = False
                colvarAnoLectivoParametro.IsReadOnly = False
                schema.Columns.Add(colvarAnoLectivoParametro)

                Dim colvarOrdemParametro As New TableSchema.TableColumn(schema)
                colvarOrdemParametro.ColumnName = "OrdemParametro"
                colvarOrdemParametro.DataType = DbType.Int32
                colvarOrdemParametro.MaxLength = 0
                colvarOrdemParametro.AutoIncrement = False
                colvarOrdemParametro.IsNullable = True
                colvarOrdemParametro.IsPrimaryKey = False
                colvarOrdemParametro.IsForeignKey = False
                colvarOrdemParametro.IsReadOnly = False
                schema.Columns.Add(colvarOrdemParametro)

                Dim colvarAppItem As New TableSchema.TableColumn(schema)
                colvarAppItem.ColumnName = "AppItem"
                colvarAppItem.DataType = DbType.Int32
                colvarAppItem.MaxLength = 0
                colvarAppItem.AutoIncrement = False
                colvarAppItem.IsNullable = True
                colvarAppItem.IsPrimaryKey = False
                colvarAppItem.IsForeignKey = False
                colvarAppItem.IsReadOnly = False
                schema.Columns.Add(colvarAppItem)

                Dim colvarNumeroOfertaCurso As New TableSchema.TableColumn(schema)
                colvarNumeroOfertaCurso.ColumnName = "NumeroOfertaCurso"
                colvarNumeroOfertaCurso.DataType = DbType.Int32
                colvarNumeroOfertaCurso.MaxLength = 0
                colvarNumeroOfertaCurso.AutoIncrement = False
                colvarNumeroOfertaCurso.IsNullable = True
                colvarNumeroOfertaCurso.IsPrimaryKey = False
                colvarNumeroOfertaCurso.IsForeignKey = False
                colvarNumeroOfertaCurso.IsReadOnly = False
                schema.Columns.Add(colvarNumeroOfertaCurso)

                ' BaseSchema is assigned before registration so that the Schema property stops
                ' rebuilding. AddSchema makes the table known to the provider by name for later
                ' queries.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_ParametroCurriculoDisciplina", schema)
            End If
        End Sub

#End Region

#Region "Query Accessor"

        ''' <summary>
        ''' Goes through the Schema property, so calling this before any instance exists still
        ''' builds the schema first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' Because the key column is not nullable, there is no HasValue companion, and a new
        ''' unsaved record reads whatever default GetColumnValue yields.
        ''' </summary>
        <XmlAttribute("Pk_ParametroCurriculoDisciplina")> _
        Public Property Pk_ParametroCurriculoDisciplina() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_ParametroCurriculoDisciplina)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_ParametroCurriculoDisciplina, value)
            End Set
        End Property

        ''' <summary>
        ''' A NULL column is returned as Nothing, which for Integer becomes 0. For example, NULL and
        ''' a stored 0 both read as 0, so use Fk_MatrizCurricularHasValue to tell them apart.
        ''' </summary>
        <XmlAttribute("Fk_MatrizCurricular")> _
        Public Property Fk_MatrizCurricular() As Integer
            Get
                Dim varFk_MatrizCurricular As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_MatrizCurricular)
                If Not varFk_MatrizCurricular.HasValue Then
                    Return Nothing
                Else
                    Return varFk_MatrizCurricular.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_MatrizCurricular, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False writes Nothing, which clears the column. Setting True writes 0 only when
        ''' the column is currently null, so a stored 5 stays 5 after setting True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_MatrizCurricularHasValue() As Boolean
            Get
                Dim varFk_MatrizCurricular As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_MatrizCurricular)
                If varFk_MatrizCurricular.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varFk_MatrizCurricular As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_MatrizCurricular)
                If Not value Then
                    SetColumnValue(Columns.Fk_MatrizCurricular, Nothing)
                ElseIf value And Not varFk_MatrizCurricular.HasValue Then
                    SetColumnValue(Columns.Fk_MatrizCurricular, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns need no HasValue companion, because a NULL column reads back as Nothing
        ''' directly.
        ''' </summary>
        <XmlAttribute("Parametro")> _
        Public Property Parametro() As String
            Get
                Return GetColumnValue(Of String)(Columns.Parametro)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Parametro, value)
            End Set
        End Property

        ''' <summary>
        ''' A NULL CreatedOn reads as 1900-01-01, so a real date of 1900-01-01 is indistinguishable
        ''' from null without CreatedOnHasValue.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim varCreatedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not varCreatedOn.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return varCreatedOn.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting True on a null column writes 1900-01-01, the same sentinel the getter returns
        ''' for null. The date read is therefore unchanged, but HasValue flips from False to True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Dim varCreatedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If varCreatedOn.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varCreatedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not varCreatedOn.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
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

        ''' <summary>
        ''' Follows the CreatedOn pattern: a NULL column reads as 1900-01-01.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim varModifiedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not varModifiedOn.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return varModifiedOn.Value
                End If
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False clears ModifiedOn. Setting True stores 1900-01-01 only when the column is
        ''' null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Dim varModifiedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If varModifiedOn.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varModifiedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not varModifiedOn.HasValue Then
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

        ''' <summary>
        ''' Returns 0 when the column is NULL. Check Fk_AreaParametroCurriculoDisciplinaHasValue to
        ''' distinguish that case from a stored 0.
        ''' </summary>
        <XmlAttribute("Fk_AreaParametroCurriculoDisciplina")> _
        Public Property Fk_AreaParametroCurriculoDisciplina() As Integer
            Get
                Dim varFk_AreaParametroCurriculoDisciplina As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AreaParametroCurriculoDisciplina)
                If Not varFk_AreaParametroCurriculoDisciplina.HasValue Then
                    Return Nothing
                Else
                    Return varFk_AreaParametroCurriculoDisciplina.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_AreaParametroCurriculoDisciplina, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property Fk_AreaParametroCurriculoDisciplinaHasValue() As Boolean
            Get
                Dim varFk_AreaParametroCurriculoDisciplina As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AreaParametroCurriculoDisciplina)
                If varFk_AreaParametroCurriculoDisciplina.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varFk_AreaParametroCurriculoDisciplina As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AreaParametroCurriculoDisciplina)
                If Not value Then
                    SetColumnValue(Columns.Fk_AreaParametroCurriculoDisciplina, Nothing)
                ElseIf value And Not varFk_AreaParametroCurriculoDisciplina.HasValue Then
                    SetColumnValue(Columns.Fk_AreaParametroCurriculoDisciplina, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Returns 0 when the column is NULL. Check AnoLectivoParametroHasValue to distinguish that
        ''' case from a stored 0.
        ''' </summary>
        <XmlAttribute("AnoLectivoParametro")> _
        Public Property AnoLectivoParametro() As Integer
            Get
                Dim varAnoLectivoParametro As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivoParametro)
                If Not varAnoLectivoParametro.HasValue Then
                    Return Nothing
                Else
                    Return varAnoLectivoParametro.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLectivoParametro, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property AnoLectivoParametroHasValue() As Boolean
            Get
                Dim varAnoLectivoParametro As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivoParametro)
                If varAnoLectivoParametro.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varAnoLectivoParametro As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivoParametro)
                If Not value Then
                    SetColumnValue(Columns.AnoLectivoParametro, Nothing)
                ElseIf value And Not varAnoLectivoParametro.HasValue Then
                    SetColumnValue(Columns.AnoLectivoParametro, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Returns 0 when the column is NULL. Check OrdemParametroHasValue to distinguish that case
        ''' from a stored 0.
        ''' </summary>
        <XmlAttribute("OrdemParametro")> _
        Public Property OrdemParametro() As Integer
            Get
                Dim varOrdemParametro As Integer? = GetColumnValue(Of Integer?)(Columns.OrdemParametro)
                If Not varOrdemParametro.HasValue Then
                    Return Nothing
                Else
                    Return varOrdemParametro.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.OrdemParametro, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property OrdemParametroHasValue() As Boolean
            Get
                Dim varOrdemParametro As Integer? = GetColumnValue(Of Integer?)(Columns.OrdemParametro)
                If varOrdemParametro.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varOrdemParametro As Integer? = GetColumnValue(Of Integer?)(Columns.OrdemParametro)
                If Not value Then
                    SetColumnValue(Columns.OrdemParametro, Nothing)
                ElseIf value And Not varOrdemParametro.HasValue Then
                    SetColumnValue(Columns.OrdemParametro, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Returns 0 when the column is NULL. Check AppItemHasValue to distinguish that case from a
        ''' stored 0.
        ''' </summary>
        <XmlAttribute("AppItem")> _
        Public Property AppItem() As Integer
            Get
                Dim varAppItem As Integer? = GetColumnValue(Of Integer?)(Columns.AppItem)
                If Not varAppItem.HasValue Then
                    Return Nothing
                Else
                    Return varAppItem.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AppItem, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property AppItemHasValue() As Boolean
            Get
                Dim varAppItem As Integer? = GetColumnValue(Of Integer?)(Columns.AppItem)
                If varAppItem.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varAppItem As Integer? = GetColumnValue(Of Integer?)(Columns.AppItem)
                If Not value Then
                    SetColumnValue(Columns.AppItem, Nothing)
                ElseIf value And Not varAppItem.HasValue Then
                    SetColumnValue(Columns.AppItem, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Returns 0 when the column is NULL. Check NumeroOfertaCursoHasValue to distinguish that
        ''' case from a stored 0.
        ''' </summary>
        <XmlAttribute("NumeroOfertaCurso")> _
        Public Property NumeroOfertaCurso() As Integer
            Get
                Dim varNumeroOfertaCurso As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroOfertaCurso)
                If Not varNumeroOfertaCurso.HasValue Then
                    Return Nothing
                Else
                    Return varNumeroOfertaCurso.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NumeroOfertaCurso, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property NumeroOfertaCursoHasValue() As Boolean
            Get
                Dim varNumeroOfertaCurso As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroOfertaCurso)
                If varNumeroOfertaCurso.HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varNumeroOfertaCurso As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroOfertaCurso)
                If Not value Then
                    SetColumnValue(Columns.NumeroOfertaCurso, Nothing)
                ElseIf value And Not varNumeroOfertaCurso.HasValue Then
                    SetColumnValue(Columns.NumeroOfertaCurso, 0)
                End If
            End Set
        End Property

#End Region


        '''<summary>
        ''' Inserts a record, can be used with the Object Data Source
        '''</summary>
        Public Overloads Shared Sub Insert(ByVal varFk_MatrizCurricular As Integer, ByVal varParametro As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_AreaParametroCurriculoDisciplina As Integer, ByVal varAnoLectivoParametro As Integer, ByVal varOrdemParametro As Integer, ByVal varAppItem As Integer, ByVal varNumeroOfertaCurso As Integer)
            ' The default constructor marks the instance new, so Save inserts. Every nullable
            ' column receives an explicit value here because the parameters are non-nullable, so
            ' for example passing 0 stores 0 rather than NULL.
            Dim item As New ParametroCurriculoDisciplina()

            item.Fk_MatrizCurricular = varFk_MatrizCurricular

            item.Parametro = varParametro

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.Fk_AreaParametroCurriculoDisciplina = varFk_AreaParametroCurriculoDisciplina

            item.AnoLectivoParametro = varAnoLectivoParametro

            item.OrdemParametro = varOrdemParametro

            item.AppItem = varAppItem

            item.NumeroOfertaCurso = varNumeroOfertaCurso

            ' Inside a web request the saving user name comes from HttpContext. Otherwise it comes
            ' from the thread's current principal.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        '''<summary>
        ''' Updates a record, can be used with the Object Data Source
        '''</summary>
        Public Overloads Shared Sub Update(ByVal varPk_ParametroCurriculoDisciplina As Integer, ByVal varFk_MatrizCurricular As Integer, ByVal varParametro As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_AreaParametroCurriculoDisciplina As Integer, ByVal varAnoLectivoParametro As Integer, ByVal varOrdemParametro As Integer, ByVal varAppItem As Integer, ByVal varNumeroOfertaCurso As Integer)
            ' No row is loaded. Every column is set from the parameters, so the whole row is
            ' overwritten, including CreatedOn and CreatedBy, and any column the caller means to
            ' keep must be passed its current value.
            Dim item As New ParametroCurriculoDisciplina()

            ' The primary key must match an existing row, because it is the value the update is
            ' keyed on.
            item.Pk_ParametroCurriculoDisciplina = varPk_ParametroCurriculoDisciplina

            item.Fk_MatrizCurricular = varFk_MatrizCurricular

            item.Parametro = varParametro

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.Fk_AreaParametroCurriculoDisciplina = varFk_AreaParametroCurriculoDisciplina

            item.AnoLectivoParametro = varAnoLectivoParametro

            item.OrdemParametro = varOrdemParametro

            item.AppItem = varAppItem

            item.NumeroOfertaCurso = varNumeroOfertaCurso

            ' The default constructor marked the object new. Clearing IsNew makes Save issue an
            ' update of the row with this key instead of an insert.
            item.IsNew = False

            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the column names used as keys by GetColumnValue and SetColumnValue. Each string
        ''' must equal the ColumnName given in GetTableSchema, or property access will not match a
        ''' schema column.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, so this field
            ''' lets the structure compile around its shared names.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_ParametroCurriculoDisciplina As String = "PK_ParametroCurriculoDisciplina"
            Public Shared Fk_MatrizCurricular As String = "FK_MatrizCurricular"
            Public Shared Parametro As String = "Parametro"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared Fk_AreaParametroCurriculoDisciplina As String = "FK_AreaParametroCurriculoDisciplina"
            Public Shared AnoLectivoParametro As String = "AnoLectivoParametro"
            Public Shared OrdemParametro As String = "OrdemParametro"
            Public Shared AppItem As String = "AppItem"
            Public Shared NumeroOfertaCurso As String = "NumeroOfertaCurso"
        End Structure
#End Region

#Region "Columns Properties"
        ''' <summary>
        ''' The accessors return columns by position, so indexes 0 to 11 must follow the Add order
        ''' in GetTableSchema. For example, index 7 is FK_AreaParametroCurriculoDisciplina, the
        ''' eighth column added.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ParametroCurriculoDisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_MatrizCurricularColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property ParametroColumn() As TableSchema.TableColumn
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

        Public Shared ReadOnly Property Fk_AreaParametroCurriculoDisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoParametroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property OrdemParametroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property AppItemColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroOfertaCursoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

#End Region

    End Class
End Namespace
