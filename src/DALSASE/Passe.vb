' Maps one row of the T_Passe table to an object whose typed properties read and write named
' column values held by the SubSonic ActiveRecord base. Every constructor first builds or reuses
' the shared table schema. It then either applies defaults and marks the record new, or loads an
' existing row by key or by one column value. The schema is built once and registered with the
' named data provider, and the order of its columns is what the typed column accessors index into.
' Nullable value columns are exposed twice: a value property that substitutes a fixed fallback for
' null, and a HasValue property that reports or forces nullness. The shared Insert and Update
' methods fill a fresh instance from their arguments and save it under the current user name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
''' <summary>
''' This is an ActiveRecord class which wraps the T_Passe table.
''' </summary>
<Serializable()> _
Public Class Passe
    Inherits ActiveRecord(Of Passe)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates a blank record. The schema comes first because defaults and column access depend on
    ''' it, then the class defaults, then the new flag so that a later Save inserts instead of
    ''' updating.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Passing True copies the database defaults into the record. Passing False leaves the columns
    ''' unset, because SetDefaults is not called on this path. Either way the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' A single step to the base SetDefaults, shared by the parameterless, key and column-value
    ''' constructors.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the existing row whose primary key equals keyID. The schema must exist before the load
    ''' so the base class knows the table and its key column.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by one column. columnName is a schema column name as held in the Columns structure,
    ''' not a property name; for example, Columns.Pk_Passe gives PK_Passe, which differs in case
    ''' from the property.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' A separate protected step so every constructor can make sure the schema exists before
    ''' touching columns. GetTableSchema returns at once after the first build.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Lazy accessor. The first read builds the schema, even when no instance has been created, and
    ''' later reads return the cached shared BaseSchema. CreateQuery and all typed column properties
    ''' go through here.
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
    ''' Builds the table description once. The IsSchemaInitialized guard makes repeat calls return
    ''' without doing any work.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("T_Passe", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            ' The table is bound to the named provider, so queries built from this schema run
            ' against that provider.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkPasse As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Identity primary key. AutoIncrement means the database assigns it on insert, which
            ' is why Insert never sets Pk_Passe.
            colvarPkPasse.ColumnName = "PK_Passe"
            colvarPkPasse.DataType = DbType.Int32
            colvarPkPasse.MaxLength = 0
            colvarPkPasse.AutoIncrement = True
            colvarPkPasse.IsNullable = False
            colvarPkPasse.IsPrimaryKey = True
            colvarPkPasse.IsForeignKey = False
            colvarPkPasse.IsReadOnly = False
            ' Columns must be added in this order. The typed column properties index
            ' Schema.Columns by position, so PK_Passe is index 0 and Fk_LocalEntrada is index 13.
            ' Inserting or reordering a column here shifts every later index.
            schema.Columns.Add(colvarPkPasse)

            Dim colvarFkFichaTransporte As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The schema spells this FK_FichaTransporte while the property is Fk_FichaTransporte.
            ' The Columns structure holds the schema spelling, and that spelling is what value
            ' lookups use.
            colvarFkFichaTransporte.ColumnName = "FK_FichaTransporte"
            colvarFkFichaTransporte.DataType = DbType.Int32
            colvarFkFichaTransporte.MaxLength = 0
            colvarFkFichaTransporte.AutoIncrement = False
            colvarFkFichaTransporte.IsNullable = True
            colvarFkFichaTransporte.IsPrimaryKey = False
            colvarFkFichaTransporte.IsForeignKey = False
            colvarFkFichaTransporte.IsReadOnly = False
            schema.Columns.Add(colvarFkFichaTransporte)

            Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False
            schema.Columns.Add(colvarMes)

            Dim colvarValorTotalPasse As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorTotalPasse.ColumnName = "ValorTotalPasse"
            ' Three Double columns follow. Values are stored exactly as given, and nothing in this
            ' class relates ValorAPagar to ValorTotalPasse and PercentagemPagar, so callers must
            ' supply all three.
            colvarValorTotalPasse.DataType = DbType.Double
            colvarValorTotalPasse.MaxLength = 0
            colvarValorTotalPasse.AutoIncrement = False
            colvarValorTotalPasse.IsNullable = True
            colvarValorTotalPasse.IsPrimaryKey = False
            colvarValorTotalPasse.IsForeignKey = False
            colvarValorTotalPasse.IsReadOnly = False
            schema.Columns.Add(colvarValorTotalPasse)

            Dim colvarPercentagemPagar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPercentagemPagar.ColumnName = "PercentagemPagar"
            colvarPercentagemPagar.DataType = DbType.Double
            colvarPercentagemPagar.MaxLength = 0
            colvarPercentagemPagar.AutoIncrement = False
            colvarPercentagemPagar.IsNullable = True
            colvarPercentagemPagar.IsPrimaryKey = False
            colvarPercentagemPagar.IsForeignKey = False
            colvarPercentagemPagar.IsReadOnly = False
            schema.Columns.Add(colvarPercentagemPagar)

            Dim colvarValorAPagar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarValorAPagar.ColumnName = "ValorAPagar"
            colvarValorAPagar.DataType = DbType.Double
            colvarValorAPagar.MaxLength = 0
            colvarValorAPagar.AutoIncrement = False
            colvarValorAPagar.IsNullable = True
            colvarValorAPagar.IsPrimaryKey = False
            colvarValorAPagar.IsForeignKey = False
            colvarValorAPagar.IsReadOnly = False
            schema.Columns.Add(colvarValorAPagar)

            Dim colvarLevantouPasseNoMes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarLevantouPasseNoMes.ColumnName = "LevantouPasseNoMes"
            ' A null in this Boolean column reads back as False through LevantouPasseNoMes. Use
            ' LevantouPasseNoMesHasValue to tell a stored False from a null.
            colvarLevantouPasseNoMes.DataType = DbType.Boolean
            colvarLevantouPasseNoMes.MaxLength = 0
            colvarLevantouPasseNoMes.AutoIncrement = False
            colvarLevantouPasseNoMes.IsNullable = True
            colvarLevantouPasseNoMes.IsPrimaryKey = False
            colvarLevantouPasseNoMes.IsForeignKey = False
            colvarLevantouPasseNoMes.IsReadOnly = False
            schema.Columns.Add(colvarLevantouPasseNoMes)

            Dim colvarRequisitaPasseMesSeguinte As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRequisitaPasseMesSeguinte.ColumnName = "RequisitaPasseMesSeguinte"
            ' This column is Int32, not Boolean. RequisitaPasseMesSeguinte is exposed as an
            ' Integer, and a null reads back as 0.
            colvarRequisitaPasseMesSeguinte.DataType = DbType.Int32
            colvarRequisitaPasseMesSeguinte.MaxLength = 0
            colvarRequisitaPasseMesSeguinte.AutoIncrement = False
            colvarRequisitaPasseMesSeguinte.IsNullable = True
            colvarRequisitaPasseMesSeguinte.IsPrimaryKey = False
            colvarRequisitaPasseMesSeguinte.IsForeignKey = False
            colvarRequisitaPasseMesSeguinte.IsReadOnly = False
            schema.Columns.Add(colvarRequisitaPasseMesSeguinte)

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
            ' Non-Unicode text of at most 50 characters, the same as ModifiedBy. This class does
            ' not trim or check longer values before saving.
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

            Dim colvarFk_EmpresaTransportadora As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_EmpresaTransportadora.ColumnName = "Fk_EmpresaTransportadora"
            colvarFk_EmpresaTransportadora.DataType = DbType.Int32
            colvarFk_EmpresaTransportadora.MaxLength = 0
            colvarFk_EmpresaTransportadora.AutoIncrement = False
            colvarFk_EmpresaTransportadora.IsNullable = True
            colvarFk_EmpresaTransportadora.IsPrimaryKey = False
            colvarFk_EmpresaTransportadora.IsForeignKey = False
            colvarFk_EmpresaTransportadora.IsReadOnly = False
            schema.Columns.Add(colvarFk_EmpresaTransportadora)

            Dim colvarFk_LocalEntrada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_LocalEntrada.ColumnName = "Fk_LocalEntrada"
            colvarFk_LocalEntrada.DataType = DbType.Int32
            colvarFk_LocalEntrada.MaxLength = 0
            colvarFk_LocalEntrada.AutoIncrement = False
            colvarFk_LocalEntrada.IsNullable = True
            colvarFk_LocalEntrada.IsPrimaryKey = False
            colvarFk_LocalEntrada.IsForeignKey = False
            colvarFk_LocalEntrada.IsReadOnly = False
            schema.Columns.Add(colvarFk_LocalEntrada)


            ' Stored in the shared BaseSchema, which the Schema property returns and which all
            ' Schema.Columns lookups use.
            BaseSchema = schema
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("T_Passe", schema)
        End If
    End Sub

#End Region
#Region "Query Accessor"
    ''' <summary>
    ''' Returns a Query over T_Passe. Reading Schema here builds the schema if no instance has been
    ''' created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' Read as a plain Integer, unlike the other Integer columns, because the schema declares it
    ''' not nullable. Update sets it to choose which row is written.
    ''' </summary>
    <XmlAttribute("Pk_Passe")> _
    Public Property Pk_Passe() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Passe)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Passe, value)
        End Set
    End Property

    <XmlAttribute("Fk_FichaTransporte")> _
    Public Property Fk_FichaTransporte() As Integer
        Get
            ' A null is read as Nullable and folded to 0, so a reader cannot tell a stored 0 from
            ' a null here. For example, a row with a null FK_FichaTransporte returns 0 here and
            ' False from Fk_FichaTransporteHasValue.
            Dim colValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FichaTransporte)
            Return If(colValue Is Nothing, 0, colValue)
        End Get
        Set(ByVal value As Integer)
            ' Always stores a non-null value. The only way to write null is to set
            ' Fk_FichaTransporteHasValue to False.
            SetColumnValue(Columns.Fk_FichaTransporte, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_FichaTransporteHasValue() As Boolean
        Get
            ' True only when the column currently holds a non-null value, including 0.
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FichaTransporte) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Setting False clears the column to null. Setting True on a null column stores 0.
            ' Setting True on a column that already has a value leaves it as it is. For example, 7
            ' with True stays 7, and null with True becomes 0.
            Dim colValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FichaTransporte)
            If Not value Then
                SetColumnValue(Columns.Fk_FichaTransporte, Nothing)
            ElseIf value And (colValue Is Nothing) Then
                SetColumnValue(Columns.Fk_FichaTransporte, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            ' Uses the same null-to-0 folding as Fk_FichaTransporte. Use MesHasValue to tell a
            ' null from a stored 0.
            Dim colValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
            Return If(colValue Is Nothing, 0, colValue)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property MesHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Mes) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim colValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
            If Not value Then
                SetColumnValue(Columns.Mes, Nothing)
            ElseIf value And (colValue Is Nothing) Then
                SetColumnValue(Columns.Mes, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ValorTotalPasse")> _
    Public Property ValorTotalPasse() As Double
        Get
            Dim colValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalPasse)
            ' A null folds to 0.0, so this reads 0.0 both for a stored zero and for a missing
            ' value.
            Return If(colValue Is Nothing, 0.0R, colValue)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorTotalPasse, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ValorTotalPasseHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalPasse) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim colValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalPasse)
            If Not value Then
                SetColumnValue(Columns.ValorTotalPasse, Nothing)
            ElseIf value And (colValue Is Nothing) Then
                SetColumnValue(Columns.ValorTotalPasse, 0)
            End If
        End Set
    End Property

    <XmlAttribute("PercentagemPagar")> _
    Public Property PercentagemPagar() As Double
        Get
            Dim colValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.PercentagemPagar)
            Return If(colValue Is Nothing, 0.0R, colValue)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.PercentagemPagar, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property PercentagemPagarHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.PercentagemPagar) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim colValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.PercentagemPagar)
            If Not value Then
                SetColumnValue(Columns.PercentagemPagar, Nothing)
            ElseIf value And (colValue Is Nothing) Then
                SetColumnValue(Columns.PercentagemPagar, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ValorAPagar")> _
    Public Property ValorAPagar() As Double
        Get
            Dim colValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAPagar)
            Return If(colValue Is Nothing, 0.0R, colValue)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorAPagar, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ValorAPagarHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.ValorAPagar) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim colValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorAPagar)
            If Not value Then
                SetColumnValue(Columns.ValorAPagar, Nothing)
            ElseIf value And (colValue Is Nothing) Then
                SetColumnValue(Columns.ValorAPagar, 0)
            End If
        End Set
    End Property

    <XmlAttribute("LevantouPasseNoMes")> _
    Public Property LevantouPasseNoMes() As Boolean
        Get
            Dim colValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.LevantouPasseNoMes)
            ' A null reads as False, so a null and a stored False look the same here.
            Return If(colValue Is Nothing, False, colValue)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.LevantouPasseNoMes, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property LevantouPasseNoMesHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Boolean))(Columns.LevantouPasseNoMes) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim colValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.LevantouPasseNoMes)
            If Not value Then
                SetColumnValue(Columns.LevantouPasseNoMes, Nothing)
            ElseIf value And (colValue Is Nothing) Then
                ' Forcing a value onto a null Boolean column stores False, the same fallback the
                ' getter returns.
                SetColumnValue(Columns.LevantouPasseNoMes, False)
            End If
        End Set
    End Property

    <XmlAttribute("RequisitaPasseMesSeguinte")> _
    Public Property RequisitaPasseMesSeguinte() As Integer
        Get
            Dim colValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.RequisitaPasseMesSeguinte)
            Return If(colValue Is Nothing, 0, colValue)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.RequisitaPasseMesSeguinte, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property RequisitaPasseMesSeguinteHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.RequisitaPasseMesSeguinte) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim colValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.RequisitaPasseMesSeguinte)
            If Not value Then
                SetColumnValue(Columns.RequisitaPasseMesSeguinte, Nothing)
            ElseIf value And (colValue Is Nothing) Then
                SetColumnValue(Columns.RequisitaPasseMesSeguinte, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            ' A null CreatedOn reads back as the fixed sentinel DateTime built here, not as
            ' DateTime.MinValue. To detect an unset date, compare against that sentinel or use
            ' CreatedOnHasValue.
            Return If(colValue Is Nothing, New DateTime(1900, 1, 1), colValue)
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
            Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And (colValue Is Nothing) Then
                ' Stores the same sentinel the getter returns, so after HasValue is set to True on
                ' a null column, the getter returns the value that is actually stored.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' String columns have no HasValue pair, because a null is returned directly as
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
            Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            ' Uses the same sentinel fallback as CreatedOn. ModifiedOnHasValue tells a real null
            ' from a stored sentinel.
            Return If(colValue Is Nothing, New DateTime(1900, 1, 1), colValue)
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
            Dim colValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And (colValue Is Nothing) Then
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

    <XmlAttribute("Fk_EmpresaTransportadora")> _
    Public Property Fk_EmpresaTransportadora() As Integer
        Get
            Dim colValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EmpresaTransportadora)
            ' A null folds to 0, the same as the other Integer columns.
            ' Fk_EmpresaTransportadoraHasValue tells the two cases apart.
            Return If(colValue Is Nothing, 0, colValue)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_EmpresaTransportadora, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_EmpresaTransportadoraHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EmpresaTransportadora) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim colValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EmpresaTransportadora)
            If Not value Then
                SetColumnValue(Columns.Fk_EmpresaTransportadora, Nothing)
            ElseIf value And (colValue Is Nothing) Then
                SetColumnValue(Columns.Fk_EmpresaTransportadora, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_LocalEntrada")> _
    Public Property Fk_LocalEntrada() As Integer
        Get
            Dim colValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_LocalEntrada)
            ' A null folds to 0. Use Fk_LocalEntradaHasValue to detect a null.
            Return If(colValue Is Nothing, 0, colValue)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_LocalEntrada, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_LocalEntradaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_LocalEntrada) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim colValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_LocalEntrada)
            If Not value Then
                SetColumnValue(Columns.Fk_LocalEntrada, Nothing)
            ElseIf value And (colValue Is Nothing) Then
                SetColumnValue(Columns.Fk_LocalEntrada, 0)
            End If
        End Set
    End Property


#End Region


#Region "Inserts and Updates"
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_FichaTransporte As Integer, ByVal varMes As Integer, ByVal varValorTotalPasse As Double, ByVal varPercentagemPagar As Double, ByVal varValorAPagar As Double, ByVal varLevantouPasseNoMes As Boolean, ByVal varRequisitaPasseMesSeguinte As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_EmpresaTransportadora As Integer, ByVal varFk_LocalEntrada As Integer)
        ' A fresh instance gets the class defaults and is marked new, so Save inserts. Pk_Passe is
        ' left for the database identity column.
        Dim item As New Passe()

        ' Each value-type argument goes through a setter that stores it as non-null. As a result,
        ' Insert writes 0, False or the given date rather than null for those columns. Only the
        ' two string arguments can produce a null.
        item.Fk_FichaTransporte = varFk_FichaTransporte

        item.Mes = varMes

        item.ValorTotalPasse = varValorTotalPasse

        item.PercentagemPagar = varPercentagemPagar

        item.ValorAPagar = varValorAPagar

        item.LevantouPasseNoMes = varLevantouPasseNoMes

        item.RequisitaPasseMesSeguinte = varRequisitaPasseMesSeguinte

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Fk_EmpresaTransportadora = varFk_EmpresaTransportadora

        item.Fk_LocalEntrada = varFk_LocalEntrada

        ' The saving user name comes from the web request when there is one, and otherwise from
        ' the thread principal. This lets the same method work both inside and outside a web
        ' request.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Passe As Integer, ByVal varFk_FichaTransporte As Integer, ByVal varMes As Integer, ByVal varValorTotalPasse As Double, ByVal varPercentagemPagar As Double, ByVal varValorAPagar As Double, ByVal varLevantouPasseNoMes As Boolean, ByVal varRequisitaPasseMesSeguinte As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_EmpresaTransportadora As Integer, ByVal varFk_LocalEntrada As Integer)
        ' The existing row is not read first. A new instance is filled entirely from the
        ' arguments, so every column takes the value passed in.
        Dim item As New Passe()

        ' The key selects the row that the save writes to.
        item.Pk_Passe = varPk_Passe

        item.Fk_FichaTransporte = varFk_FichaTransporte

        item.Mes = varMes

        item.ValorTotalPasse = varValorTotalPasse

        item.PercentagemPagar = varPercentagemPagar

        item.ValorAPagar = varValorAPagar

        item.LevantouPasseNoMes = varLevantouPasseNoMes

        item.RequisitaPasseMesSeguinte = varRequisitaPasseMesSeguinte

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Fk_EmpresaTransportadora = varFk_EmpresaTransportadora

        item.Fk_LocalEntrada = varFk_LocalEntrada

        ' Clears the new flag that the constructor set, so Save updates the row with this PK_Passe
        ' instead of inserting a second row.
        item.IsNew = False

        ' Uses the same user-name choice as Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Access is by position. Index 0 is correct only because PK_Passe is the first column added in
    ''' GetTableSchema, and the same holds for each index up to 13 below.
    ''' </summary>
    Public Shared ReadOnly Property Pk_PasseColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FichaTransporteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property ValorTotalPasseColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property PercentagemPagarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property ValorAPagarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property LevantouPasseNoMesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property RequisitaPasseMesSeguinteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EmpresaTransportadoraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    ''' <summary>
    ''' Index 13 is the last column added. A column inserted earlier in GetTableSchema would make
    ''' this and the preceding indexes point at the wrong columns.
    ''' </summary>
    Public Shared ReadOnly Property Fk_LocalEntradaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Column-name strings in the schema's spelling, used as keys for GetColumnValue and
    ''' SetColumnValue. Each must equal a ColumnName set in GetTableSchema for its property to reach
    ''' that column.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member variable. This field
        ''' meets that requirement, because all the column names are Shared.
        ''' </summary>
        Dim x As Integer

        ''' <summary>
        ''' Spelled PK_Passe to match the schema, although the field name is Pk_Passe.
        ''' </summary>
        Public Shared Pk_Passe As String = "PK_Passe"

        Public Shared Fk_FichaTransporte As String = "FK_FichaTransporte"

        Public Shared Mes As String = "Mes"

        Public Shared ValorTotalPasse As String = "ValorTotalPasse"

        Public Shared PercentagemPagar As String = "PercentagemPagar"

        Public Shared ValorAPagar As String = "ValorAPagar"

        Public Shared LevantouPasseNoMes As String = "LevantouPasseNoMes"

        Public Shared RequisitaPasseMesSeguinte As String = "RequisitaPasseMesSeguinte"

        Public Shared CreatedOn As String = "CreatedOn"

        Public Shared CreatedBy As String = "CreatedBy"

        Public Shared ModifiedOn As String = "ModifiedOn"

        Public Shared ModifiedBy As String = "ModifiedBy"

        Public Shared Fk_EmpresaTransportadora As String = "Fk_EmpresaTransportadora"

        Public Shared Fk_LocalEntrada As String = "Fk_LocalEntrada"

    End Structure

#End Region
End Class
End Namespace
