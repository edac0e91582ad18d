' Maps the M_ProfessorModulo_AprenderComAutonomia table of the SubSonicProviderEFA provider to a
' SubSonic ActiveRecord with six columns. Every constructor first builds the shared table schema
' through SetSQLProps, then either marks the object new or loads a row into it. The schema is
' built once, kept in the inherited BaseSchema and registered with the provider. The typed
' properties, the Columns name fields and the positional column accessors all refer back to that
' schema. The shared Insert and Update methods fill a fresh object from their arguments and save
' it under the current user's name.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALEducacaoFormacaoAdultos
<Serializable()>
Public Class ProfessorModulo_AprenderComAutonomia
    Inherits ActiveRecord(Of ProfessorModulo_AprenderComAutonomia)

#Region " Constructors "

    ''' <summary>
    ''' Creates an unsaved record: schema first, then the library's default column values, then
    ''' MarkNew so that a later Save inserts rather than updates.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With useDatabaseDefaults False no defaults are applied at all, unlike the parameterless
    ''' constructor; with True, ForceDefaults is used instead of SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are applied before LoadByKey, so column values read from the row replace them;
    ''' keyID is matched against the primary key Pk_ProfessorModulo_AprenderComAutonomia.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column, where columnName should be one of the Columns name strings,
    ''' for example Columns.Fk_Professor.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region " Schema and Query Accessor  "

    ''' <summary>
    ''' Shared entry point used by every constructor and by Schema; the actual building and its
    ''' once-only guard are in GetTableSchema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema lazily on first access, so shared callers such as CreateQuery and the
    ''' column accessors work even before any instance exists.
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
        ' A new table is built and registered only while IsSchemaInitialized is False; otherwise
        ' the existing schema is kept as it is.
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table(
                "M_ProfessorModulo_AprenderComAutonomia",
                TableType.Table, DataService.GetInstance("SubSonicProviderEFA"))
            ' Columns are added in the order the positional accessors at the end of the class rely
            ' on: index 0 is the key and index 5 is Activo.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns
            Dim colvarPk_ProfessorModulo_AprenderComAutonomia As TableSchema.TableColumn =
                New TableSchema.TableColumn(schemaTable)
            colvarPk_ProfessorModulo_AprenderComAutonomia.ColumnName =
                "Pk_ProfessorModulo_AprenderComAutonomia"
            colvarPk_ProfessorModulo_AprenderComAutonomia.DataType = DbType.Int32
            colvarPk_ProfessorModulo_AprenderComAutonomia.MaxLength = 0
            ' The key is generated by the database, which is why Insert never sets it and Update
            ' needs it passed in.
            colvarPk_ProfessorModulo_AprenderComAutonomia.AutoIncrement = True
            colvarPk_ProfessorModulo_AprenderComAutonomia.IsNullable = False
            colvarPk_ProfessorModulo_AprenderComAutonomia.IsPrimaryKey = True
            colvarPk_ProfessorModulo_AprenderComAutonomia.IsForeignKey = False
            colvarPk_ProfessorModulo_AprenderComAutonomia.IsReadOnly = False
            schemaTable.Columns.Add(colvarPk_ProfessorModulo_AprenderComAutonomia)

            Dim colvarFk_ModuloTurma_AprenderComAutonomia As TableSchema.TableColumn =
                New TableSchema.TableColumn(schemaTable)
            colvarFk_ModuloTurma_AprenderComAutonomia.ColumnName =
                "Fk_ModuloTurma_AprenderComAutonomia"
            colvarFk_ModuloTurma_AprenderComAutonomia.DataType = DbType.Int32
            colvarFk_ModuloTurma_AprenderComAutonomia.MaxLength = 0
            colvarFk_ModuloTurma_AprenderComAutonomia.AutoIncrement = False
            colvarFk_ModuloTurma_AprenderComAutonomia.IsNullable = False
            colvarFk_ModuloTurma_AprenderComAutonomia.IsPrimaryKey = False
            ' Although named like a key to another table, this column and Fk_Professor carry no
            ' foreign-key metadata, so the schema defines no relation for them.
            colvarFk_ModuloTurma_AprenderComAutonomia.IsForeignKey = False
            colvarFk_ModuloTurma_AprenderComAutonomia.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_ModuloTurma_AprenderComAutonomia)

            Dim colvarFk_Professor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_Professor.ColumnName = "Fk_Professor"
            colvarFk_Professor.DataType = DbType.Int32
            colvarFk_Professor.MaxLength = 0
            colvarFk_Professor.AutoIncrement = False
            ' Fk_Professor and Activo are the only nullable columns, which is why they alone get
            ' the HasValue companion properties below.
            colvarFk_Professor.IsNullable = True
            colvarFk_Professor.IsPrimaryKey = False
            colvarFk_Professor.IsForeignKey = False
            colvarFk_Professor.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Professor)

            Dim colvarInicio As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarInicio.ColumnName = "Inicio"
            colvarInicio.DataType = DbType.DateTime
            colvarInicio.MaxLength = 0
            colvarInicio.AutoIncrement = False
            colvarInicio.IsNullable = False
            colvarInicio.IsPrimaryKey = False
            colvarInicio.IsForeignKey = False
            colvarInicio.IsReadOnly = False
            schemaTable.Columns.Add(colvarInicio)

            Dim colvarFim As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFim.ColumnName = "Fim"
            colvarFim.DataType = DbType.DateTime
            colvarFim.MaxLength = 0
            colvarFim.AutoIncrement = False
            colvarFim.IsNullable = False
            colvarFim.IsPrimaryKey = False
            colvarFim.IsForeignKey = False
            colvarFim.IsReadOnly = False
            schemaTable.Columns.Add(colvarFim)

            Dim colvarActivo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarActivo.ColumnName = "Activo"
            colvarActivo.DataType = DbType.Boolean
            colvarActivo.MaxLength = 0
            colvarActivo.AutoIncrement = False
            colvarActivo.IsNullable = True
            colvarActivo.IsPrimaryKey = False
            colvarActivo.IsForeignKey = False
            colvarActivo.IsReadOnly = False
            schemaTable.Columns.Add(colvarActivo)

            ' Storing the finished table in BaseSchema is what makes the Schema property stop
            ' rebuilding it on later reads.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEFA").AddSchema(
                "M_ProfessorModulo_AprenderComAutonomia", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Returns an unexecuted SubSonic Query over this table; going through Schema makes sure the
    ''' schema exists first.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region " Props "

    <XmlAttribute("Pk_ProfessorModulo_AprenderComAutonomia")>
    Public Property Pk_ProfessorModulo_AprenderComAutonomia As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorModulo_AprenderComAutonomia)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ProfessorModulo_AprenderComAutonomia, value)
        End Set
    End Property

    <XmlAttribute("Fk_ModuloTurma_AprenderComAutonomia")>
    Public Property Fk_ModuloTurma_AprenderComAutonomia As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Fk_ModuloTurma_AprenderComAutonomia)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ModuloTurma_AprenderComAutonomia, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL Fk_Professor reads as 0, so a stored 0 and NULL look the same here, and
    ''' Fk_ProfessorHasValue tells them apart. Setting always writes a number, never NULL.
    ''' </summary>
    <XmlAttribute("Fk_Professor")>
    Public Property Fk_Professor As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Professor),
                0I)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Professor, value)
        End Set
    End Property

    ''' <summary>
    ''' Reports whether Fk_Professor is non-NULL. Setting False writes NULL; setting True turns NULL
    ''' into 0 and leaves an existing value alone, so a stored 12 stays 12.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_ProfessorHasValue As Boolean
        Get
            Dim tempVal = GetColumnValue(Of Integer?)(Columns.Fk_Professor)
            Return If(tempVal.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim tempVal = GetColumnValue(Of Integer?)(Columns.Fk_Professor)
            If (Not value) Then
                SetColumnValue(Columns.Fk_Professor, Nothing)
            ElseIf value And (Not tempVal.HasValue) Then
                SetColumnValue(Columns.Fk_Professor, 0I)
            End If
        End Set
    End Property

    <XmlAttribute("Inicio")>
    Public Property Inicio As Date
        Get
            Return GetColumnValue(Of Date)(Columns.Inicio)
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.Inicio, value)
        End Set
    End Property

    <XmlAttribute("Fim")>
    Public Property Fim As Date
        Get
            Return GetColumnValue(Of Date)(Columns.Fim)
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.Fim, value)
        End Set
    End Property

    ''' <summary>
    ''' As with Fk_Professor, a NULL Activo reads as False, and the companion ActivoHasValue
    ''' distinguishes it from a stored False.
    ''' </summary>
    <XmlAttribute("Activo")>
    Public Property Activo As Boolean
        Get
            Return If(GetColumnValue(Of Boolean?)(Columns.Activo),
                False)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Activo, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False writes NULL; setting True on a NULL column stores False, while a stored True
    ''' or False is kept.
    ''' </summary>
    <XmlIgnore()>
    Public Property ActivoHasValue As Boolean
        Get
            Dim tempVal = GetColumnValue(Of Boolean?)(Columns.Activo)
            Return If(tempVal.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim tempVal = GetColumnValue(Of Boolean?)(Columns.Activo)
            If (Not value) Then
                SetColumnValue(Columns.Activo, Nothing)
            ElseIf value And (Not tempVal.HasValue) Then
                SetColumnValue(Columns.Activo, False)
            End If
        End Set
    End Property

#End Region

#Region " ForeignKey Properties "

#End Region

#Region " Methods "

#End Region

#Region "Shared Methods         "

    ''' <summary>
    ''' Because the typed setters always write a value, a row inserted here never has NULL in
    ''' Fk_Professor or Activo; passing 0 stores 0 rather than NULL.
    ''' </summary>
    Public Shared Sub Insert(
        ByVal varFk_ModuloTurma_AprenderComAutonomia As Integer,
        ByVal varFk_Professor As Integer, ByVal varInicio As Date,
        ByVal varFim As Date,
        ByVal varActivo As Boolean)
        Dim item As ProfessorModulo_AprenderComAutonomia =
                New ProfessorModulo_AprenderComAutonomia
        item.Fk_ModuloTurma_AprenderComAutonomia = varFk_ModuloTurma_AprenderComAutonomia
        item.Fk_Professor = varFk_Professor
        item.Inicio = varInicio
        item.Fim = varFim
        item.Activo = varActivo

        ' The name passed to Save comes from the web request when there is one and from the thread
        ' principal otherwise, so the method also works outside ASP.NET.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

    ''' <summary>
    ''' Overwrites every column of the row whose key is varPk_ProfessorModulo_AprenderComAutonomia
    ''' without reading it first, so any column not meant to change must still be passed with its
    ''' current value.
    ''' </summary>
    Public Shared Sub Update(
        ByVal varPk_ProfessorModulo_AprenderComAutonomia As Integer,
        ByVal varFk_ModuloTurma_AprenderComAutonomia As Integer,
        ByVal varFk_Professor As Integer, ByVal varInicio As Date,
        ByVal varFim As Date, ByVal varActivo As Boolean)
        Dim item As ProfessorModulo_AprenderComAutonomia =
                New ProfessorModulo_AprenderComAutonomia
        item.Pk_ProfessorModulo_AprenderComAutonomia = varPk_ProfessorModulo_AprenderComAutonomia
        item.Fk_ModuloTurma_AprenderComAutonomia = varFk_ModuloTurma_AprenderComAutonomia
        item.Fk_Professor = varFk_Professor
        item.Inicio = varInicio
        item.Fim = varFim
        item.Activo = varActivo
        ' Without clearing IsNew, which the parameterless constructor set through MarkNew, Save
        ' would insert a new row instead of updating the one named by the key.
        item.IsNew = False

        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

#End Region

#Region " Columns Struct "

    ''' <summary>
    ''' Holds the column names as shared strings, used by the properties above and usable in Query
    ''' filters and LoadByParam.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member, and every other
        ''' member here is Shared, so this field satisfies that rule.
        ''' </summary>
        Dim x As Integer

        Public Shared Pk_ProfessorModulo_AprenderComAutonomia As String =
        "Pk_ProfessorModulo_AprenderComAutonomia"

        Public Shared Fk_ModuloTurma_AprenderComAutonomia As String =
        "Fk_ModuloTurma_AprenderComAutonomia"

        Public Shared Fk_Professor As String = "Fk_Professor"
        Public Shared Inicio As String = "Inicio"
        Public Shared Fim As String = "Fim"
        Public Shared Activo As String = "Activo"
    End Structure

#End Region

#Region " Columns "

    ''' <summary>
    ''' These accessors index by position, so reordering the Add calls in GetTableSchema silently
    ''' changes which column each one returns.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ProfessorModulo_AprenderComAutonomiaColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ModuloTurma_AprenderComAutonomiaColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProfessorColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property InicioColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property FimColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property ActivoColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

#End Region

End Class
End Namespace
