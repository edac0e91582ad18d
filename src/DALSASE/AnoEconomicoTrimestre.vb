' Maps one row of the D_AnoEconomicoTrimestre table onto a SubSonic ActiveRecord: an
' auto-increment key, two nullable integer keys, two nullable flags and four audit columns. Every
' constructor first builds the shared table schema once and registers it with the
' SubSonicProviderGallerex provider. Properties then read and write values by column name through
' the base record. The shared Insert and Update helpers fill a fresh record and save it under the
' current user's name. Each nullable value column pairs a plain property, which turns null into a
' fixed placeholder, with a HasValue property that reads or sets the null.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the D_AnoEconomicoTrimestre table.
    ''' </summary>
    <Serializable()> _
    Partial Public Class AnoEconomicoTrimestre
        Inherits ActiveRecord(Of AnoEconomicoTrimestre)
#Region "Constructors"
        ''' <summary>
        ''' Builds the schema first so SetDefaults has column metadata to work from, then applies
        ''' defaults. MarkNew comes last so that a later Save inserts a row rather than updating
        ''' one.
        ''' </summary>
        Public Sub New()
            Me.SetSQLProps()
            InitSetDefaults()

            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is False, no defaults are applied at all, unlike the
        ''' parameterless constructor; when True, ForceDefaults runs instead of SetDefaults. Either
        ''' way the record is marked new.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
            Me.SetSQLProps()
            If useDatabaseDefaults = True Then

                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Gives the loading constructors and the parameterless one a single shared default step.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Defaults are set before LoadByKey, so any column the load leaves unset keeps its
        ''' default. MarkNew is not called here, so the record's new or loaded state is left to
        ''' LoadByKey.
        ''' </summary>
        Public Sub New(keyID As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Works like the key constructor but matches on any one column. columnName is expected to
        ''' be one of the strings in the Columns structure.
        ''' </summary>
        Public Sub New(columnName As String, columnValue As Object)
            Me.SetSQLProps()
            InitSetDefaults()

            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Every constructor calls this before touching column values, because GetColumnValue and
        ''' SetColumnValue look columns up in the schema it builds.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Lazily builds the schema when it is read before any instance exists, for example from
        ''' CreateQuery or the typed column properties.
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
            ' Only the first call builds and registers the column list; later calls fall straight
            ' through.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("D_AnoEconomicoTrimestre", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                ' Column order is a contract: the typed column properties fetch by position 0 to
                ' 8. Inserting or reordering a column here shifts which column each of them
                ' returns.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns


                Dim colvarPkAnoEconomicoTrimestre As New TableSchema.TableColumn(schema)
                colvarPkAnoEconomicoTrimestre.ColumnName = "PK_AnoEconomicoTrimestre"
                colvarPkAnoEconomicoTrimestre.DataType = DbType.Int32
                colvarPkAnoEconomicoTrimestre.MaxLength = 0
                ' The database assigns this key on insert, so Insert never sets it while Update
                ' must.
                colvarPkAnoEconomicoTrimestre.AutoIncrement = True
                colvarPkAnoEconomicoTrimestre.IsNullable = False
                colvarPkAnoEconomicoTrimestre.IsPrimaryKey = True
                colvarPkAnoEconomicoTrimestre.IsForeignKey = False
                colvarPkAnoEconomicoTrimestre.IsReadOnly = False
                schema.Columns.Add(colvarPkAnoEconomicoTrimestre)

                Dim colvarFkAnoEconomico As New TableSchema.TableColumn(schema)
                colvarFkAnoEconomico.ColumnName = "FK_AnoEconomico"
                colvarFkAnoEconomico.DataType = DbType.Int32
                colvarFkAnoEconomico.MaxLength = 0
                colvarFkAnoEconomico.AutoIncrement = False
                ' Both integer key columns accept null, and their getters below report null as 0.
                colvarFkAnoEconomico.IsNullable = True
                colvarFkAnoEconomico.IsPrimaryKey = False
                colvarFkAnoEconomico.IsForeignKey = False
                colvarFkAnoEconomico.IsReadOnly = False
                schema.Columns.Add(colvarFkAnoEconomico)

                Dim colvarFkTrimestre As New TableSchema.TableColumn(schema)
                colvarFkTrimestre.ColumnName = "FK_Trimestre"
                colvarFkTrimestre.DataType = DbType.Int32
                colvarFkTrimestre.MaxLength = 0
                colvarFkTrimestre.AutoIncrement = False
                colvarFkTrimestre.IsNullable = True
                colvarFkTrimestre.IsPrimaryKey = False
                colvarFkTrimestre.IsForeignKey = False
                colvarFkTrimestre.IsReadOnly = False
                schema.Columns.Add(colvarFkTrimestre)

                Dim colvarActivo As New TableSchema.TableColumn(schema)
                colvarActivo.ColumnName = "Activo"
                colvarActivo.DataType = DbType.[Boolean]
                colvarActivo.MaxLength = 0
                colvarActivo.AutoIncrement = False
                colvarActivo.IsNullable = True
                colvarActivo.IsPrimaryKey = False
                colvarActivo.IsForeignKey = False
                colvarActivo.IsReadOnly = False
                schema.Columns.Add(colvarActivo)

                Dim colvarBloqueado As New TableSchema.TableColumn(schema)
                colvarBloqueado.ColumnName = "Bloqueado"
                colvarBloqueado.DataType = DbType.[Boolean]
                colvarBloqueado.MaxLength = 0
                colvarBloqueado.AutoIncrement = False
                colvarBloqueado.IsNullable = True
                colvarBloqueado.IsPrimaryKey = False
                colvarBloqueado.IsForeignKey = False
                colvarBloqueado.IsReadOnly = False
                schema.Columns.Add(colvarBloqueado)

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
                ' CreatedBy and ModifiedBy are ANSI strings capped at 50 characters.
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


                ' BaseSchema is assigned before registration, so the Schema property returns this
                ' same instance. Registering it under the table name lets the provider resolve the
                ' table by name.
                BaseSchema = schema
                ' Add this table to the database
                DataService.Providers("SubSonicProviderGallerex").AddSchema("D_AnoEconomicoTrimestre", schema)

            End If
        End Sub

        ''' <summary>
        ''' Reading Schema here forces schema creation, so a query can be built before any record is
        ''' constructed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        <XmlAttribute("Pk_AnoEconomicoTrimestre")> _
        Public Property Pk_AnoEconomicoTrimestre() As Integer
            Get
                ' The key column is not nullable, so it is read straight as Integer with no null
                ' handling.
                Return GetColumnValue(Of Integer)(Columns.Pk_AnoEconomicoTrimestre)
            End Get

            Set(value As Integer)
                SetColumnValue(Columns.Pk_AnoEconomicoTrimestre, value)
            End Set
        End Property

        <XmlAttribute("Fk_AnoEconomico")> _
        Public Property Fk_AnoEconomico() As Integer
            Get
                ' A null column is returned as 0, so a stored 0 and a null look the same through
                ' this getter; Fk_AnoEconomicoHasValue tells them apart.
                Dim retVal = GetColumnValue(Of Integer?)(Columns.Fk_AnoEconomico)
                If Not retVal Is Nothing Then
                    Return CInt(retVal)
                End If
                Return CInt(0)
            End Get

            Set(value As Integer)
                SetColumnValue(Columns.Fk_AnoEconomico, value)
            End Set
        End Property

        ''' <summary>
        ''' Get reports whether the column holds a non-null value. Setting False clears it to null;
        ''' setting True only fills a null with 0 and never overwrites an existing value. For
        ''' example, with the column null, HasValue = True stores 0, after which Fk_AnoEconomico
        ''' reads 0 and HasValue reads True; with the column at 7, HasValue = True leaves 7.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_AnoEconomicoHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Integer?)(Columns.Fk_AnoEconomico)

                If Not temp Is Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(value As Boolean)
                Dim temp = GetColumnValue(Of Integer?)(Columns.Fk_AnoEconomico)
                If value = False Then
                    SetColumnValue(Columns.Fk_AnoEconomico, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.Fk_AnoEconomico, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Trimestre")> _
        Public Property Fk_Trimestre() As Integer
            Get
                ' Same null-to-0 mapping as Fk_AnoEconomico; check Fk_TrimestreHasValue to detect
                ' a null.
                Dim retVal = GetColumnValue(Of Integer?)(Columns.Fk_Trimestre)
                If Not retVal Is Nothing Then
                    Return CInt(retVal)
                End If
                Return CInt(0)
            End Get

            Set(value As Integer)
                SetColumnValue(Columns.Fk_Trimestre, value)
            End Set
        End Property

        ''' <summary>
        ''' Follows the same clear-or-fill rules as Fk_AnoEconomicoHasValue, applied to
        ''' FK_Trimestre.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_TrimestreHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Integer?)(Columns.Fk_Trimestre)

                If Not temp Is Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(value As Boolean)
                Dim temp = GetColumnValue(Of Integer?)(Columns.Fk_Trimestre)
                If value = False Then
                    SetColumnValue(Columns.Fk_Trimestre, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.Fk_Trimestre, CInt(0))
                End If
            End Set
        End Property

        <XmlAttribute("Activo")> _
        Public Property Activo() As Boolean
            Get
                ' A null flag reads as False, so a false flag and a missing flag look alike here;
                ' ActivoHasValue distinguishes them.
                Dim retVal = GetColumnValue(Of Boolean?)(Columns.Activo)
                If Not retVal Is Nothing Then
                    Return CBool(retVal)
                End If
                Return CBool(False)
            End Get

            Set(value As Boolean)
                SetColumnValue(Columns.Activo, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null stores False, not True. For example, with Activo null,
        ''' ActivoHasValue = True leaves Activo reading False, while ActivoHasValue now reads True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ActivoHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Boolean?)(Columns.Activo)

                If Not temp Is Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(value As Boolean)
                Dim temp = GetColumnValue(Of Boolean?)(Columns.Activo)
                If value = False Then
                    SetColumnValue(Columns.Activo, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.Activo, CBool(False))
                End If
            End Set
        End Property

        <XmlAttribute("Bloqueado")> _
        Public Property Bloqueado() As Boolean
            Get
                ' A null Bloqueado also reads as False; use BloqueadoHasValue to detect the null.
                Dim retVal = GetColumnValue(Of Boolean?)(Columns.Bloqueado)
                If Not retVal Is Nothing Then
                    Return CBool(retVal)
                End If
                Return CBool(False)
            End Get

            Set(value As Boolean)
                SetColumnValue(Columns.Bloqueado, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null stores False, exactly as ActivoHasValue does.
        ''' </summary>
        <XmlIgnore()> _
        Public Property BloqueadoHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of Boolean?)(Columns.Bloqueado)

                If Not temp Is Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(value As Boolean)
                Dim temp = GetColumnValue(Of Boolean?)(Columns.Bloqueado)
                If value = False Then
                    SetColumnValue(Columns.Bloqueado, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.Bloqueado, CBool(False))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim retVal = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not retVal Is Nothing Then
                    Return CDate(retVal)
                End If

                ' A null date is returned as 1 January 1900. The HasValue setter writes the same
                ' date, so once CreatedOnHasValue = True fills a null, this getter returns what it
                ' returned before, and only CreatedOnHasValue shows the change.
                Return New DateTime(1900, 1, 1)
            End Get

            Set(value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of DateTime?)(Columns.CreatedOn)

                If Not temp Is Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(value As Boolean)
                Dim temp = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If value = False Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' String columns have no HasValue pair; a null column comes back as Nothing.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get

            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim retVal = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not retVal Is Nothing Then
                    Return CDate(retVal)
                End If

                ' Uses the same 1900 placeholder as CreatedOn, so the same ambiguity with
                ' ModifiedOnHasValue applies.
                Return New DateTime(1900, 1, 1)
            End Get

            Set(value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Dim temp = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)

                If Not temp Is Nothing Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(value As Boolean)
                Dim temp = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If value = False Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And temp Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get

            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region

#Region "ObjectDataSource support"

        ''' <summary>
        ''' Inserts a record
        ''' </summary>
        Public Shared Sub Insert(varFk_AnoEconomico As Integer, varFk_Trimestre As Integer, varActivo As Boolean, varBloqueado As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, _
         varModifiedBy As String)
            ' The integer, flag and date parameters are value types, so those columns always
            ' receive a concrete value here and cannot be stored as null through this method. The
            ' key is left for the database to assign.
            Dim item As New AnoEconomicoTrimestre()

            item.Fk_AnoEconomico = varFk_AnoEconomico

            item.Fk_Trimestre = varFk_Trimestre

            item.Activo = varActivo

            item.Bloqueado = varBloqueado

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Inside a web request, the save is made under the request user's name; otherwise it
            ' uses the current thread principal's name.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record
        ''' </summary>
        Public Shared Sub Update(varPk_AnoEconomicoTrimestre As Integer, varFk_AnoEconomico As Integer, varFk_Trimestre As Integer, varActivo As Boolean, varBloqueado As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, _
         varModifiedBy As String)
            ' The record is built fresh rather than loaded, so every column, including CreatedOn
            ' and CreatedBy, is overwritten with the arguments passed in.
            Dim item As New AnoEconomicoTrimestre()

            item.Pk_AnoEconomicoTrimestre = varPk_AnoEconomicoTrimestre

            item.Fk_AnoEconomico = varFk_AnoEconomico

            item.Fk_Trimestre = varFk_Trimestre

            item.Activo = varActivo

            item.Bloqueado = varBloqueado

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Marks the record as existing so that Save issues an update for the row with this key
            ' instead of an insert.
            item.IsNew = False

            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Typed Columns"

        Public Shared ReadOnly Property Pk_AnoEconomicoTrimestreColumn() As TableSchema.TableColumn
            Get
                ' Position-based lookup: index 0 must stay the first column added in
                ' GetTableSchema, and the same holds for each property below.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AnoEconomicoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TrimestreColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property ActivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property BloqueadoColumn() As TableSchema.TableColumn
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
        ''' The property accessors use these names, and they can also be passed to the (columnName,
        ''' columnValue) constructor. Each string must equal a ColumnName in GetTableSchema.
        ''' </summary>
        Public Structure Columns

            Dim x As Integer

            Public Shared Pk_AnoEconomicoTrimestre As String = "PK_AnoEconomicoTrimestre"

            Public Shared Fk_AnoEconomico As String = "FK_AnoEconomico"

            Public Shared Fk_Trimestre As String = "FK_Trimestre"

            Public Shared Activo As String = "Activo"

            Public Shared Bloqueado As String = "Bloqueado"

            Public Shared CreatedOn As String = "CreatedOn"

            Public Shared CreatedBy As String = "CreatedBy"

            Public Shared ModifiedOn As String = "ModifiedOn"

            Public Shared ModifiedBy As String = "ModifiedBy"


        End Structure
#End Region
    End Class
End Namespace
