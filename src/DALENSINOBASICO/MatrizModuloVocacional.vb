' Maps one row of the V_MatrizModuloVocacional table onto a SubSonic ActiveRecord object with
' typed properties, a lazily built shared table schema, and static helpers that insert or update a
' row in one call. Every constructor first makes sure the shared schema exists and is registered
' with the SubSonicProviderEnsinoBasico provider. It then either marks the object new or loads it
' by key or by a column value. Property getters and setters read and write column values through
' the names held in the Columns structure, so those names must match the ColumnName values set in
' the schema. Nullable columns are exposed as plain values that fall back to 0, False or 1 January
' 1900, and most have a companion HasValue property that tells null apart from a stored value. The
' static column accessors index the schema by position, so they depend on the order in which
' columns are added.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' DAL simplificado para trabalhar com qq registo da tabela "V_MatrizModuloVocacional"
''' </summary>
<Serializable()> _
Public Class MatrizModuloVocacional
    Inherits ActiveRecord(Of MatrizModuloVocacional)
#Region "Construtores"
    ''' <summary>
    ''' Builds a blank record. The schema is set up first so that SetDefaults has column definitions
    ''' to work from, and MarkNew makes a later Save insert rather than update.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    ''' <summary>
    ''' Works like the parameterless constructor, but defaults are applied only when
    ''' useDatabaseDefaults is True, and then through ForceDefaults instead of SetDefaults. With
    ''' False, the record is marked new without this constructor applying any defaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Wraps SetDefaults so the parameterless constructor and both loading constructors share the
    ''' same default step.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key value. Defaults are set first and are then overwritten
    ''' by whatever LoadByKey reads.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row where columnName matches columnValue. columnName is a database column name,
    ''' such as the strings held in Columns, not a property name.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region


#Region "Schema and Query Accessor"


    ''' <summary>
    ''' Gives the constructors and the Schema property one shared initialisation path.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first access if nothing has built it yet, so CreateQuery and the static
    ''' column accessors work before any instance exists.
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
        ' This guard makes the build run once. Later calls reuse the schema already stored in
        ' BaseSchema and registered with the provider.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("V_MatrizModuloVocacional", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))

            ' Columns are added in a fixed order that the static column accessors rely on:
            ' PK_MatrizModuloVocacional is index 0 and PontosUC is index 15. Inserting, removing
            ' or reordering a column here shifts every accessor after it.
            schema.Columns = New TableSchema.TableColumnCollection

            schema.SchemaName = "dbo"
            ' Only ColumnName links this definition to the Columns structure and to the database;
            ' the local variable's name plays no part.
            Dim colvarIDUtilizador As New TableSchema.TableColumn(schema)
            colvarIDUtilizador.ColumnName = "PK_MatrizModuloVocacional"
            colvarIDUtilizador.DataType = DbType.Int32
            colvarIDUtilizador.MaxLength = 0
            ' As the auto-increment primary key, its value comes from the database on insert. Its
            ' property is read as a plain Integer rather than a nullable one.
            colvarIDUtilizador.AutoIncrement = True
            colvarIDUtilizador.IsNullable = False
            colvarIDUtilizador.IsPrimaryKey = True
            colvarIDUtilizador.IsForeignKey = False
            colvarIDUtilizador.IsReadOnly = False
            schema.Columns.Add(colvarIDUtilizador)

            ' Every column after the key is nullable, which is why most properties below supply a
            ' fallback value on read.
            Dim colvarFk_ModuloVocacional_Unused As New TableSchema.TableColumn(schema)
            colvarFk_ModuloVocacional_Unused.ColumnName = "FK_ModuloVocacional_unused"
            colvarFk_ModuloVocacional_Unused.DataType = DbType.Int32
            colvarFk_ModuloVocacional_Unused.MaxLength = 0
            colvarFk_ModuloVocacional_Unused.AutoIncrement = False
            colvarFk_ModuloVocacional_Unused.IsNullable = True
            colvarFk_ModuloVocacional_Unused.IsPrimaryKey = False
            colvarFk_ModuloVocacional_Unused.IsForeignKey = False
            colvarFk_ModuloVocacional_Unused.IsReadOnly = False
            schema.Columns.Add(colvarFk_ModuloVocacional_Unused)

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
            ' The AnsiString columns carry these length limits: 250 for the three user-name
            ' columns, 50 for Cod and 255 for Descricao.
            colvarCreatedBy.MaxLength = 250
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
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schema.Columns.Add(colvarDeletedBy)

            Dim colvarCod As New TableSchema.TableColumn(schema)
            colvarCod.ColumnName = "Cod"
            colvarCod.DataType = DbType.AnsiString
            colvarCod.MaxLength = 50
            colvarCod.AutoIncrement = False
            colvarCod.IsNullable = True
            colvarCod.IsPrimaryKey = False
            colvarCod.IsForeignKey = False
            colvarCod.IsReadOnly = False
            schema.Columns.Add(colvarCod)

            Dim colvarNumero As New TableSchema.TableColumn(schema)
            colvarNumero.ColumnName = "Numero"
            colvarNumero.DataType = DbType.Int32
            colvarNumero.MaxLength = 0
            colvarNumero.AutoIncrement = False
            colvarNumero.IsNullable = True
            colvarNumero.IsPrimaryKey = False
            colvarNumero.IsForeignKey = False
            colvarNumero.IsReadOnly = False
            schema.Columns.Add(colvarNumero)

            Dim colvarDescricao As New TableSchema.TableColumn(schema)
            colvarDescricao.ColumnName = "Descricao"
            colvarDescricao.DataType = DbType.AnsiString
            colvarDescricao.MaxLength = 255
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False
            schema.Columns.Add(colvarDescricao)

            ' A Double column whose getter falls back to 0.0 when the stored value is null.
            Dim colvarCargaTotalHoras_Unused As New TableSchema.TableColumn(schema)
            colvarCargaTotalHoras_Unused.ColumnName = "CargaTotalHoras_unused"
            colvarCargaTotalHoras_Unused.DataType = DbType.Double
            colvarCargaTotalHoras_Unused.MaxLength = 0
            colvarCargaTotalHoras_Unused.AutoIncrement = False
            colvarCargaTotalHoras_Unused.IsNullable = True
            colvarCargaTotalHoras_Unused.IsPrimaryKey = False
            colvarCargaTotalHoras_Unused.IsForeignKey = False
            colvarCargaTotalHoras_Unused.IsReadOnly = False
            schema.Columns.Add(colvarCargaTotalHoras_Unused)

            Dim colvarOrdemModulo As New TableSchema.TableColumn(schema)
            colvarOrdemModulo.ColumnName = "OrdemModulo"
            colvarOrdemModulo.DataType = DbType.Int32
            colvarOrdemModulo.MaxLength = 0
            colvarOrdemModulo.AutoIncrement = False
            colvarOrdemModulo.IsNullable = True
            colvarOrdemModulo.IsPrimaryKey = False
            colvarOrdemModulo.IsForeignKey = False
            colvarOrdemModulo.IsReadOnly = False
            schema.Columns.Add(colvarOrdemModulo)

            ' A Boolean column. This column and PontosUC are the only two not taken as parameters
            ' by the static Insert and Update helpers.
            Dim colvarDoTipoUC As New TableSchema.TableColumn(schema)
            colvarDoTipoUC.ColumnName = "DoTipoUC"
            colvarDoTipoUC.DataType = DbType.Boolean
            colvarDoTipoUC.MaxLength = 0
            colvarDoTipoUC.AutoIncrement = False
            colvarDoTipoUC.IsNullable = True
            colvarDoTipoUC.IsPrimaryKey = False
            colvarDoTipoUC.IsForeignKey = False
            colvarDoTipoUC.IsReadOnly = False
            schema.Columns.Add(colvarDoTipoUC)

            Dim colvarPontosUC As New TableSchema.TableColumn(schema)
            colvarPontosUC.ColumnName = "PontosUC"
            colvarPontosUC.DataType = DbType.Double
            colvarPontosUC.MaxLength = 0
            colvarPontosUC.AutoIncrement = False
            colvarPontosUC.IsNullable = True
            colvarPontosUC.IsPrimaryKey = False
            colvarPontosUC.IsForeignKey = False
            colvarPontosUC.IsReadOnly = False
            schema.Columns.Add(colvarPontosUC)


            ' The schema is stored in BaseSchema before it is registered, so the Schema property
            ' and the provider hold the same table object.
            BaseSchema = schema
            'Add this TableSchema to the Schemas collection in the Query service
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("V_MatrizModuloVocacional", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a SubSonic Query bound to this table, building the schema first through the Schema
    ''' property if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region ""

    ''' <summary>
    ''' The primary key is read as a non-nullable Integer and has no HasValue companion.
    ''' </summary>
    <XmlAttribute("Pk_MatrizModuloVocacional")> _
    Public Property Pk_MatrizModuloVocacional() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_MatrizModuloVocacional)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_MatrizModuloVocacional, value)
        End Set
    End Property

    <XmlAttribute("Fk_ModuloVocacional_Unused")> _
    Public Property Fk_ModuloVocacional_Unused() As Integer
        Get
            ' A null column reads as 0, so this property alone cannot tell null from a stored
            ' zero; Fk_ModuloVocacional_UnusedHasValue tells them apart.
            Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ModuloVocacional_Unused)
            Return If(temp Is Nothing, CType(0, Integer), temp)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ModuloVocacional_Unused, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this flag out of XML output. A serialized record therefore carries the
    ''' fallback value, such as 0, where the column was null, with no null marker.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_ModuloVocacional_UnusedHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ModuloVocacional_Unused) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ModuloVocacional_Unused)
            ' Setting False writes null. Setting True writes 0 only when the column is currently
            ' null, so an existing 7 stays 7 while a null becomes 0.
            If Not value Then
                SetColumnValue(Columns.Fk_ModuloVocacional_Unused, Nothing)
            ElseIf value And temp Is Nothing Then
                SetColumnValue(Columns.Fk_ModuloVocacional_Unused, CType(0, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null handling as the previous pair: a null value reads as 0, and
    ''' Fk_MatrizCurricularHasValue reports whether the column is really set.
    ''' </summary>
    <XmlAttribute("Fk_MatrizCurricular")> _
    Public Property Fk_MatrizCurricular() As Integer
        Get
            Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MatrizCurricular)
            Return If(temp Is Nothing, CType(0, Integer), temp)
        End Get
        Set(ByVal value As Integer)
            ' Any Integer assigned here is stored as a value, including 0, so the HasValue
            ' property reads True after the assignment.
            SetColumnValue(Columns.Fk_MatrizCurricular, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_MatrizCurricularHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MatrizCurricular) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MatrizCurricular)
            If Not value Then
                SetColumnValue(Columns.Fk_MatrizCurricular, Nothing)
            ElseIf value And temp Is Nothing Then
                SetColumnValue(Columns.Fk_MatrizCurricular, CType(0, Integer))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            ' A null date reads as #1/1/1900#. For example, a row with no CreatedOn returns that
            ' date; use CreatedOnHasValue to tell a real date from the fallback.
            Return If(temp Is Nothing, CType(#1/1/1900#, DateTime), temp)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And temp Is Nothing Then
                ' Marking a null date as present stores the same 1900 fallback the getter reports,
                ' so the getter returns the same date before and after this call.
                SetColumnValue(Columns.CreatedOn, CType(#1/1/1900#, DateTime))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' String columns need no fallback: a null reads back as Nothing, and there is no
            ' HasValue companion.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            Return If(temp Is Nothing, CType(#1/1/1900#, DateTime), temp)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And temp Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, CType(#1/1/1900#, DateTime))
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

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            ' A row whose DeletedOn is null reads as 1 January 1900 here, not Nothing, so code
            ' that asks whether the column is set should use DeletedOnHasValue.
            Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            Return If(temp Is Nothing, CType(#1/1/1900#, DateTime), temp)
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And temp Is Nothing Then
                SetColumnValue(Columns.DeletedOn, CType(#1/1/1900#, DateTime))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

    <XmlAttribute("Cod")> _
    Public Property Cod() As String
        Get
            Return GetColumnValue(Of String)(Columns.Cod)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Cod, value)
        End Set
    End Property

    <XmlAttribute("Numero")> _
    Public Property Numero() As Integer
        Get
            Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Numero)
            Return If(temp Is Nothing, CType(0, Integer), temp)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Numero, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumeroHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Numero) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Numero)
            If Not value Then
                SetColumnValue(Columns.Numero, Nothing)
            ElseIf value And temp Is Nothing Then
                SetColumnValue(Columns.Numero, CType(0, Integer))
            End If
        End Set
    End Property

    <XmlAttribute("Descricao")> _
    Public Property Descricao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property

    ''' <summary>
    ''' Follows the same pattern as the other nullable numbers: null reads as 0.0, and
    ''' CargaTotalHoras_UnusedHasValue distinguishes it.
    ''' </summary>
    <XmlAttribute("CargaTotalHoras_Unused")> _
    Public Property CargaTotalHoras_Unused() As Double
        Get
            Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CargaTotalHoras_Unused)
            Return If(temp Is Nothing, CType(0, Double), temp)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.CargaTotalHoras_Unused, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CargaTotalHoras_UnusedHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.CargaTotalHoras_Unused) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CargaTotalHoras_Unused)
            If Not value Then
                SetColumnValue(Columns.CargaTotalHoras_Unused, Nothing)
            ElseIf value And temp Is Nothing Then
                SetColumnValue(Columns.CargaTotalHoras_Unused, 0)
            End If
        End Set
    End Property

    <XmlAttribute("OrdemModulo")> _
    Public Property OrdemModulo() As Integer
        Get
            Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.OrdemModulo)
            Return If(temp Is Nothing, CType(0, Integer), temp)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.OrdemModulo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property OrdemModuloHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.OrdemModulo) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.OrdemModulo)
            If Not value Then
                SetColumnValue(Columns.OrdemModulo, Nothing)
            ElseIf value And temp Is Nothing Then
                SetColumnValue(Columns.OrdemModulo, CType(0, Integer))
            End If
        End Set
    End Property

    <XmlAttribute("DoTipoUC")> _
    Public Property DoTipoUC() As Boolean
        Get
            Dim temp As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.DoTipoUC)
            ' CType(0, Boolean) is False, so a null DoTipoUC reads as False. With no HasValue
            ' companion, this class cannot tell null from False.
            Return If(temp Is Nothing, CType(0, Boolean), temp)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.DoTipoUC, value)
        End Set
    End Property

    <XmlAttribute("PontosUC")> _
    Public Property PontosUC() As Double
        Get
            Dim temp As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.PontosUC)
            ' A null PontosUC reads as 0.0, and there is no HasValue property for it either.
            Return If(temp Is Nothing, CType(0, Double), temp)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.PontosUC, value)
        End Set
    End Property

#End Region

#Region "Active Record Forwarders"

#Region "INSERT, UPDATE, Utils static methods"
    ''' <summary>
    ''' UPDATE, INSERT por macro nas progs de manutencao
    ''' </summary>

    Public Shared Sub Insert(ByVal varFk_ModuloVocacional_Unused As Integer, ByVal varFk_MatrizCurricular As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varCod As String, ByVal varNumero As Integer, ByVal varDescricao As String, ByVal varCargaTotalHoras_Unused As Double, ByVal varOrdemModulo As Integer)
        ' Uses the parameterless constructor, so the item starts marked new with defaults applied,
        ' and then overwrites thirteen columns. DoTipoUC and PontosUC are left as the constructor
        ' set them. Because every parameter is non-nullable, nullable columns such as DeletedOn
        ' always receive a value here, never null.
        Dim item As New MatrizModuloVocacional()

        item.Fk_ModuloVocacional_Unused = varFk_ModuloVocacional_Unused
        item.Fk_MatrizCurricular = varFk_MatrizCurricular
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.Cod = varCod
        item.Numero = varNumero
        item.Descricao = varDescricao
        item.CargaTotalHoras_Unused = varCargaTotalHoras_Unused
        item.OrdemModulo = varOrdemModulo

        ' The user name passed to Save comes from the current web request when there is one and
        ' from the thread's principal otherwise, so this helper runs both inside and outside an
        ' HTTP request.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    Public Shared Sub Update(ByVal varPk_MatrizModuloVocacional As Integer, ByVal varFk_ModuloVocacional_Unused As Integer, ByVal varFk_MatrizCurricular As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varCod As String, ByVal varNumero As Integer, ByVal varDescricao As String, ByVal varCargaTotalHoras_Unused As Double, ByVal varOrdemModulo As Integer)
        ' Does not load the existing row. It builds a new object, fills in the key and thirteen
        ' columns from the arguments, and clears IsNew so that Save targets the row with that key.
        ' DoTipoUC and PontosUC are not among the arguments and are not assigned here.
        Dim item As New MatrizModuloVocacional()

        item.Pk_MatrizModuloVocacional = varPk_MatrizModuloVocacional
        item.Fk_ModuloVocacional_Unused = varFk_ModuloVocacional_Unused
        item.Fk_MatrizCurricular = varFk_MatrizCurricular
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy
        item.Cod = varCod
        item.Numero = varNumero
        item.Descricao = varDescricao
        item.CargaTotalHoras_Unused = varCargaTotalHoras_Unused
        item.OrdemModulo = varOrdemModulo
        ' Without this line, the object would stay marked new from the constructor and Save would
        ' attempt an insert instead of an update.
        item.IsNew = False

        ' Picks the user name for Save the same way Insert does: the web request's user if a
        ' request exists, otherwise the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region
#Region "Schema Table"

    ''' <summary>
    ''' Returns the schema column at position 0. Every accessor in this region depends on the add
    ''' order in GetTableSchema; for example, Columns(15) is PontosUC.
    ''' </summary>
    Public Shared ReadOnly Property Pk_MatrizModuloVocacionalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ModuloVocacional_UnusedColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_MatrizCurricularColumn() As TableSchema.TableColumn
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

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    ''' <summary>
    ''' Index 9 is Cod, the ninth column added after the key, so this lookup follows any change to
    ''' the order in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property CodColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property CargaTotalHoras_UnusedColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property OrdemModuloColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property DoTipoUCColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property PontosUCColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Holds the database column names as shared strings used by every property accessor. Each
    ''' value must equal the matching ColumnName in GetTableSchema, or reads and writes through the
    ''' properties will not find their column.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance field, and this is the only
        ''' one.
        ''' </summary>
        Public x As Integer
        Public Shared Pk_MatrizModuloVocacional As String = "PK_MatrizModuloVocacional"
        ''' <summary>
        ''' The value ends in a lowercase "unused" to match the schema's ColumnName exactly, while
        ''' the member and property names use "Unused"; the same applies to CargaTotalHoras_Unused
        ''' below.
        ''' </summary>
        Public Shared Fk_ModuloVocacional_Unused As String = "FK_ModuloVocacional_unused"
        Public Shared Fk_MatrizCurricular As String = "FK_MatrizCurricular"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        Public Shared Cod As String = "Cod"
        Public Shared Numero As String = "Numero"
        Public Shared Descricao As String = "Descricao"
        ''' <summary>
        ''' Must stay identical to the ColumnName in GetTableSchema, including the lowercase suffix,
        ''' because the property accessors look the column up by this string.
        ''' </summary>
        Public Shared CargaTotalHoras_Unused As String = "CargaTotalHoras_unused"
        Public Shared OrdemModulo As String = "OrdemModulo"
        Public Shared DoTipoUC As String = "DoTipoUC"
        Public Shared PontosUC As String = "PontosUC"
    End Structure
#End Region

End Class
End Namespace
