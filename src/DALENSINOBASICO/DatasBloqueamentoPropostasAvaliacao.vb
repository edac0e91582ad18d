' Maps one row of the dbo table P_DatasBloqueamentoPropostasAvaliacao, reached through the
' SubSonicProviderEnsinoBasico provider, to a SubSonic active record with typed properties. Each
' constructor first builds and registers the shared table schema, then either starts a new record
' or loads an existing one by key or by a column value. The property getters and setters read and
' write columns by the names in the Columns structure. Nullable columns are turned into 0 or 1
' January 1900 on read, and the HasValue companions expose and control the null state. Insert and
' Update are static helpers that fill a fresh instance and save it under the current user's name.
Option Strict On

Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALENSINOBASICO

''' <summary>
''' BaseSchema and IsSchemaInitialized are inherited static state. GetTableSchema builds the schema
''' on first need, and every instance reuses it afterwards.
''' </summary>
<Serializable()> _
Public Class DatasBloqueamentoPropostasAvaliacao
    Inherits SubSonic.ActiveRecord(Of DatasBloqueamentoPropostasAvaliacao)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' SetSQLProps runs first in every constructor, so the shared schema exists before defaults or
    ''' loading touch any column. MarkNew then flags the record so that Save inserts a row.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        Me.InitSetDefaults()
        Me.MarkNew()
    End Sub

    ''' <summary>
    ''' With useDatabaseDefaults True, ForceDefaults takes the place of SetDefaults. With False, no
    ''' defaults are applied at all, unlike the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults Then
            Me.ForceDefaults()
        End If
        Me.MarkNew()
    End Sub

    ''' <summary>
    ''' Called by the parameterless, key and column-value constructors. The Boolean constructor
    ''' bypasses it.
    ''' </summary>
    Private Sub InitSetDefaults()
        Me.SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are applied before LoadByKey, so loaded values replace them. keyID is matched
    ''' against PK_DatasBloqueamentoPropostasAvaliacao, and MarkNew is not called here.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        Me.InitSetDefaults()
        Me.LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' columnName is meant to be one of the Columns names. For example, Columns.Fk_Turma with 12
    ''' loads from a row whose FK_Turma is 12.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        Me.InitSetDefaults()
        Me.LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Shared, so both the constructors and the static Schema property can call it. It only
    ''' delegates to GetTableSchema, whose guard makes repeat calls do nothing.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema lazily on first access. Static users such as CreateQuery and the typed
    ''' column properties therefore work even before any instance has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As SubSonic.TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Describes the table only once, because the IsSchemaInitialized guard skips the work on later
    ''' calls. The order of the Add calls matters: the typed column properties fetch columns by
    ''' position, 0 to 8, in exactly this order.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("P_DatasBloqueamentoPropostasAvaliacao", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection
            schema.SchemaName = "dbo"
            ' The primary key is a non-nullable auto-increment Int32, so the database assigns it
            ' when a row is inserted.
            Dim colvarPk_DatasBloqueamentoPropostasAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_DatasBloqueamentoPropostasAvaliacao.ColumnName = "PK_DatasBloqueamentoPropostasAvaliacao"
            colvarPk_DatasBloqueamentoPropostasAvaliacao.DataType = DbType.Int32
            colvarPk_DatasBloqueamentoPropostasAvaliacao.MaxLength = 0
            colvarPk_DatasBloqueamentoPropostasAvaliacao.AutoIncrement = True
            colvarPk_DatasBloqueamentoPropostasAvaliacao.IsNullable = False
            colvarPk_DatasBloqueamentoPropostasAvaliacao.IsPrimaryKey = True
            colvarPk_DatasBloqueamentoPropostasAvaliacao.IsForeignKey = False
            colvarPk_DatasBloqueamentoPropostasAvaliacao.IsReadOnly = False
            schema.Columns.Add(colvarPk_DatasBloqueamentoPropostasAvaliacao)
            ' FK_Turma is nullable and is not flagged as a foreign key, so no relation is
            ' described in this schema. The Fk_Turma property maps its null to 0.
            Dim colvarFk_Turma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Turma.ColumnName = "FK_Turma"
            colvarFk_Turma.DataType = DbType.Int32
            colvarFk_Turma.MaxLength = 0
            colvarFk_Turma.AutoIncrement = False
            colvarFk_Turma.IsNullable = True
            colvarFk_Turma.IsPrimaryKey = False
            colvarFk_Turma.IsForeignKey = False
            colvarFk_Turma.IsReadOnly = False
            schema.Columns.Add(colvarFk_Turma)
            ' The three period dates are nullable DateTime columns. Their properties substitute 1
            ' January 1900 for null.
            Dim colvarData1Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarData1Periodo.ColumnName = "Data1Periodo"
            colvarData1Periodo.DataType = DbType.DateTime
            colvarData1Periodo.MaxLength = 0
            colvarData1Periodo.AutoIncrement = False
            colvarData1Periodo.IsNullable = True
            colvarData1Periodo.IsPrimaryKey = False
            colvarData1Periodo.IsForeignKey = False
            colvarData1Periodo.IsReadOnly = False
            schema.Columns.Add(colvarData1Periodo)
            Dim colvarData2Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarData2Periodo.ColumnName = "Data2Periodo"
            colvarData2Periodo.DataType = DbType.DateTime
            colvarData2Periodo.MaxLength = 0
            colvarData2Periodo.AutoIncrement = False
            colvarData2Periodo.IsNullable = True
            colvarData2Periodo.IsPrimaryKey = False
            colvarData2Periodo.IsForeignKey = False
            colvarData2Periodo.IsReadOnly = False
            schema.Columns.Add(colvarData2Periodo)
            Dim colvarData3Periodo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarData3Periodo.ColumnName = "Data3Periodo"
            colvarData3Periodo.DataType = DbType.DateTime
            colvarData3Periodo.MaxLength = 0
            colvarData3Periodo.AutoIncrement = False
            colvarData3Periodo.IsNullable = True
            colvarData3Periodo.IsPrimaryKey = False
            colvarData3Periodo.IsForeignKey = False
            colvarData3Periodo.IsReadOnly = False
            schema.Columns.Add(colvarData3Periodo)
            ' Audit columns: CreatedOn and ModifiedOn are nullable dates, and CreatedBy and
            ' ModifiedBy are ANSI strings of at most 50 characters.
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
            ' Stored in the inherited shared field that Schema returns and that the Columns(n)
            ' accessors index into. It is then registered with the provider under the table name.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_DatasBloqueamentoPropostasAvaliacao", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a SubSonic Query over this table. Reading Schema here builds the schema first if
    ''' needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' Reads the key as a plain Integer, without the null handling the other value properties use,
    ''' matching the non-nullable key column.
    ''' </summary>
    <XmlAttribute("Pk_DatasBloqueamentoPropostasAvaliacao")> _
    Public Property Pk_DatasBloqueamentoPropostasAvaliacao() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_DatasBloqueamentoPropostasAvaliacao)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_DatasBloqueamentoPropostasAvaliacao, value)
        End Set
    End Property

    ''' <summary>
    ''' A null FK_Turma is returned as 0, so 0 cannot be told apart from null here. Check
    ''' Fk_TurmaHasValue when the difference matters. Setting this property stores a non-null value.
    ''' </summary>
    <XmlAttribute("Fk_Turma")> _
    Public Property Fk_Turma() As Integer
        Get
            Dim varFk_Turma As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma)
            If (varFk_Turma.HasValue) Then
                Return varFk_Turma.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Turma, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False writes null. Setting True writes 0 only when the column is currently null and
    ''' otherwise keeps the stored value. For example, null then True gives 0; 7 then True stays 7;
    ''' 7 then False gives null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_TurmaHasValue As Boolean
        Get
            Dim varFk_Turma As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma)
            If (Not varFk_Turma.HasValue) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal Value As Boolean)
            Dim varFk_Turma As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Turma)
            If (Not Value) Then
                SetColumnValue(Columns.Fk_Turma, Nothing)
            ElseIf (Value And (Not varFk_Turma.HasValue)) Then
                SetColumnValue(Columns.Fk_Turma, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null is returned as 1 January 1900, the same placeholder the HasValue setter writes. A
    ''' stored 1900-01-01 and a null therefore look the same through this getter.
    ''' </summary>
    <XmlAttribute("Data1Periodo")> _
    Public Property Data1Periodo() As Date
        Get
            Dim varData1Periodo As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.Data1Periodo)
            If (varData1Periodo.HasValue) Then
                Return varData1Periodo.Value
            Else
                Return New Date(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.Data1Periodo, value)
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as Fk_TurmaHasValue, with 1 January 1900 as the placeholder. True fills the
    ''' column only when it is null, and False clears it to null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Data1PeriodoHasValue As Boolean
        Get
            Dim varData1Periodo As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.Data1Periodo)
            If (Not varData1Periodo.HasValue) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal Value As Boolean)
            Dim varData1Periodo As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.Data1Periodo)
            If (Not Value) Then
                SetColumnValue(Columns.Data1Periodo, Nothing)
            ElseIf (Value And (Not varData1Periodo.HasValue)) Then
                SetColumnValue(Columns.Data1Periodo, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-1900 mapping as Data1Periodo. Use Data2PeriodoHasValue to detect a real null.
    ''' </summary>
    <XmlAttribute("Data2Periodo")> _
    Public Property Data2Periodo() As Date
        Get
            Dim varData2Periodo As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.Data2Periodo)
            If (varData2Periodo.HasValue) Then
                Return varData2Periodo.Value
            Else
                Return New Date(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.Data2Periodo, value)
        End Set
    End Property

    ''' <summary>
    ''' True writes 1 January 1900 only into a null column. False clears it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Data2PeriodoHasValue As Boolean
        Get
            Dim varData2Periodo As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.Data2Periodo)
            If (Not varData2Periodo.HasValue) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal Value As Boolean)
            Dim varData2Periodo As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.Data2Periodo)
            If (Not Value) Then
                SetColumnValue(Columns.Data2Periodo, Nothing)
            ElseIf (Value And (Not varData2Periodo.HasValue)) Then
                SetColumnValue(Columns.Data2Periodo, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-1900 mapping as Data1Periodo. Use Data3PeriodoHasValue to detect a real null.
    ''' </summary>
    <XmlAttribute("Data3Periodo")> _
    Public Property Data3Periodo() As Date
        Get
            Dim varData3Periodo As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.Data3Periodo)
            If (varData3Periodo.HasValue) Then
                Return varData3Periodo.Value
            Else
                Return New Date(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.Data3Periodo, value)
        End Set
    End Property

    ''' <summary>
    ''' True writes 1 January 1900 only into a null column. False clears it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Data3PeriodoHasValue As Boolean
        Get
            Dim varData3Periodo As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.Data3Periodo)
            If (Not varData3Periodo.HasValue) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal Value As Boolean)
            Dim varData3Periodo As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.Data3Periodo)
            If (Not Value) Then
                SetColumnValue(Columns.Data3Periodo, Nothing)
            ElseIf (Value And (Not varData3Periodo.HasValue)) Then
                SetColumnValue(Columns.Data3Periodo, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null maps to 1 January 1900, as for the period dates.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            Dim varCreatedOn As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If (varCreatedOn.HasValue) Then
                Return varCreatedOn.Value
            Else
                Return New Date(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Same HasValue rules as the period dates, with 1 January 1900 as the placeholder.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue As Boolean
        Get
            Dim varCreatedOn As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If (Not varCreatedOn.HasValue) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal Value As Boolean)
            Dim varCreatedOn As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If (Not Value) Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf (Value And (Not varCreatedOn.HasValue)) Then
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returned as stored, so a null stays Nothing. There is no HasValue companion because a String
    ''' can already carry Nothing. The schema limits it to 50 characters.
    ''' </summary>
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
    ''' Null maps to 1 January 1900. Use ModifiedOnHasValue to tell it apart from a real date.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            Dim varModifiedOn As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If (varModifiedOn.HasValue) Then
                Return varModifiedOn.Value
            Else
                Return New Date(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' True writes 1 January 1900 only into a null column. False clears it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue As Boolean
        Get
            Dim varModifiedOn As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If (Not varModifiedOn.HasValue) Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal Value As Boolean)
            Dim varModifiedOn As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If (Not Value) Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf (Value And (Not varModifiedOn.HasValue)) Then
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returned as stored, with Nothing for null. The schema limits it to 50 characters.
    ''' </summary>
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


#Region "Inserts and Updates"

    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Turma As Integer, ByVal varData1Periodo As Date, ByVal varData2Periodo As Date, ByVal varData3Periodo As Date, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
        ' The parameterless constructor marks the item new, so Save inserts it, and the key is
        ' left to the database's auto-increment. The parameters are non-nullable Integer and Date,
        ' so this helper always writes a value to those columns. A null there can only be kept by
        ' working with an instance and its HasValue setters.
        Dim item As New DatasBloqueamentoPropostasAvaliacao()

        item.Fk_Turma = varFk_Turma

        item.Data1Periodo = varData1Periodo

        item.Data2Periodo = varData2Periodo

        item.Data3Periodo = varData3Periodo

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy


        ' Inside a web request, the saving user is the request's identity name. Otherwise the
        ' current thread principal's name is used.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_DatasBloqueamentoPropostasAvaliacao As Integer, ByVal varFk_Turma As Integer, ByVal varData1Periodo As Date, ByVal varData2Periodo As Date, ByVal varData3Periodo As Date, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
        ' No row is loaded. A new instance is filled from the arguments, so every column,
        ' including CreatedOn and CreatedBy, is overwritten with what the caller passes.
        Dim item As New DatasBloqueamentoPropostasAvaliacao()

        item.Pk_DatasBloqueamentoPropostasAvaliacao = varPk_DatasBloqueamentoPropostasAvaliacao

        item.Fk_Turma = varFk_Turma

        item.Data1Periodo = varData1Periodo

        item.Data2Periodo = varData2Periodo

        item.Data3Periodo = varData3Periodo

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Clearing IsNew after the constructor's MarkNew makes Save update the row with this
        ' primary key instead of inserting one.
        item.IsNew = False
        ' The saving user is chosen the same way as in Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' The typed column accessors index Schema.Columns by position, so they depend on the Add order
    ''' in GetTableSchema. Position 0 is the key, 1 is FK_Turma, 2 to 4 are the period dates, and 5
    ''' to 8 are the audit columns.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DatasBloqueamentoPropostasAvaliacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Data1PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Data2PeriodoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Data3PeriodoColumn() As TableSchema.TableColumn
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


    ''' <summary>
    ''' Holds the database column names that the property getters and setters pass to SubSonic. They
    ''' repeat the ColumnName values from GetTableSchema, keeping the uppercase PK_ and FK_ prefixes
    ''' that the property names write as Pk_ and Fk_.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        Public Shared Pk_DatasBloqueamentoPropostasAvaliacao As String = "PK_DatasBloqueamentoPropostasAvaliacao"
        Public Shared Fk_Turma As String = "FK_Turma"
        Public Shared Data1Periodo As String = "Data1Periodo"
        Public Shared Data2Periodo As String = "Data2Periodo"
        Public Shared Data3Periodo As String = "Data3Periodo"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure

#End Region
End Class
End Namespace
