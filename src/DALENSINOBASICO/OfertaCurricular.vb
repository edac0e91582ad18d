' Maps the M_OfertaCurricular table in the dbo schema to an ActiveRecord entity with typed
' properties for its ten columns. Every constructor first runs SetSQLProps, so the shared table
' schema is built once and registered with the provider before any column is read or written. That
' schema then serves CreateQuery and the positional column accessors. Each nullable column is
' exposed as a non-null value plus a companion HasValue flag, and the name strings in Columns are
' the keys for every get and set. The shared Insert and Update helpers fill a fresh instance from
' their arguments and save it under the current user's name.
Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' Each instance holds one row's column values, which the base ActiveRecord stores by column name.
''' The properties below only translate between those stored values and typed .NET values.
''' </summary>
<Serializable()>
Public Class OfertaCurricular
    Inherits ActiveRecord(Of OfertaCurricular)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved row with the in-code defaults applied. MarkNew makes the next Save an
    ''' insert rather than an update.
    ''' </summary>
    Public Sub New()
        ' Runs before anything else so the shared schema exists before defaults or column values
        ' are touched.
        Me.SetSQLProps()
        Call Me.InitSetDefaults()
        Call Me.MarkNew()
    End Sub

    ''' <summary>
    ''' With True, ForceDefaults applies the database-declared defaults. With False, no defaults are
    ''' set at all, unlike the parameterless constructor, which always runs SetDefaults.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults = True Then
            Me.ForceDefaults()
        End If
        Call Me.MarkNew()
    End Sub

    ''' <summary>
    ''' Wraps the base SetDefaults so every constructor that wants in-code defaults goes through the
    ''' same step.
    ''' </summary>
    Private Sub InitSetDefaults()
        Call SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key. Defaults are applied first, so any column the load
    ''' fills replaces its default value. This constructor does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        Call Me.InitSetDefaults()
        Call Me.LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row where columnName equals columnValue. columnName is expected to be one of the
    ''' database names listed in Columns.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        Call Me.InitSetDefaults()
        Call Me.LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared so that constructors and the Schema property can both trigger schema construction.
    ''' Repeated calls cost little because GetTableSchema does nothing once the schema is
    ''' initialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        Call GetTableSchema()
    End Sub

#End Region

#Region "Schema Accessor"

    ''' <summary>
    ''' Builds the schema lazily on first access. Shared members such as CreateQuery and the
    ''' xxxColumn properties therefore work even before any instance has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                Call SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the table description only while IsSchemaInitialized is false. It then assigns the
    ''' result to BaseSchema and registers it with the named provider so queries can resolve the
    ''' table by name.
    ''' </summary>
    Private Shared Sub GetTableSchema()

        If Not IsSchemaInitialized Then

            'Schema declaration
            Dim tblSchema As TableSchema.Table = New TableSchema.Table("M_OfertaCurricular", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))

            ' Starts from an empty collection; the Add calls below define both the column set and
            ' its order.
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns

            Dim List As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ' The primary key auto-increments, so the database assigns it on insert and Insert
            ' never sets it. It is added first and so sits at index 0, which
            ' Pk_OfertaCurricularColumn relies on.
            List.ColumnName = "PK_OfertaCurricular"
            List.DataType = DbType.Int32
            List.MaxLength = 0
            List.AutoIncrement = True
            List.IsNullable = False
            List.IsPrimaryKey = True
            List.IsForeignKey = False
            List.IsReadOnly = False

            ' Columns are appended in a fixed order. The positional properties further down read
            ' indexes 0 to 9 in exactly this order, so inserting or reordering an Add here shifts
            ' every accessor after it.
            tblSchema.Columns.Add(List)
            Dim Fk_Turma As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            Fk_Turma.ColumnName = "FK_Turma"
            Fk_Turma.DataType = DbType.Int32
            Fk_Turma.MaxLength = 0
            Fk_Turma.AutoIncrement = False
            ' FK_Turma is nullable in the schema, which is why its property is paired with
            ' Fk_TurmaHasValue.
            Fk_Turma.IsNullable = True
            Fk_Turma.IsPrimaryKey = False
            Fk_Turma.IsForeignKey = False
            Fk_Turma.IsReadOnly = False

            tblSchema.Columns.Add(Fk_Turma)
            Dim Fk_MatrizCurricular As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            Fk_MatrizCurricular.ColumnName = "FK_MatrizCurricular"
            Fk_MatrizCurricular.DataType = DbType.Int32
            Fk_MatrizCurricular.MaxLength = 0
            Fk_MatrizCurricular.AutoIncrement = False
            Fk_MatrizCurricular.IsNullable = True
            Fk_MatrizCurricular.IsPrimaryKey = False
            Fk_MatrizCurricular.IsForeignKey = False
            Fk_MatrizCurricular.IsReadOnly = False

            tblSchema.Columns.Add(Fk_MatrizCurricular)
            Dim CreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            CreatedOn.ColumnName = "CreatedOn"
            CreatedOn.DataType = DbType.DateTime
            CreatedOn.MaxLength = 0
            CreatedOn.AutoIncrement = False
            CreatedOn.IsNullable = True
            CreatedOn.IsPrimaryKey = False
            CreatedOn.IsForeignKey = False
            CreatedOn.IsReadOnly = False

            tblSchema.Columns.Add(CreatedOn)
            Dim CreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            CreatedBy.ColumnName = "CreatedBy"
            ' AnsiString with MaxLength 50: the user-name columns hold non-Unicode text of at most
            ' 50 characters.
            CreatedBy.DataType = DbType.AnsiString
            CreatedBy.MaxLength = 50
            CreatedBy.AutoIncrement = False
            CreatedBy.IsNullable = True
            CreatedBy.IsPrimaryKey = False
            CreatedBy.IsForeignKey = False
            CreatedBy.IsReadOnly = False

            tblSchema.Columns.Add(CreatedBy)
            Dim ModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ModifiedOn.ColumnName = "ModifiedOn"
            ModifiedOn.DataType = DbType.DateTime
            ModifiedOn.MaxLength = 0
            ModifiedOn.AutoIncrement = False
            ModifiedOn.IsNullable = True
            ModifiedOn.IsPrimaryKey = False
            ModifiedOn.IsForeignKey = False
            ModifiedOn.IsReadOnly = False

            tblSchema.Columns.Add(ModifiedOn)
            Dim ModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ModifiedBy.ColumnName = "ModifiedBy"
            ModifiedBy.DataType = DbType.AnsiString
            ModifiedBy.MaxLength = 50
            ModifiedBy.AutoIncrement = False
            ModifiedBy.IsNullable = True
            ModifiedBy.IsPrimaryKey = False
            ModifiedBy.IsForeignKey = False
            ModifiedBy.IsReadOnly = False

            tblSchema.Columns.Add(ModifiedBy)
            Dim CargaHorariaSemanal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            CargaHorariaSemanal.ColumnName = "CargaHorariaSemanal"
            ' Stored as a Double. The CargaHorariaSemanal property reads NULL as 0.
            CargaHorariaSemanal.DataType = DbType.Double
            CargaHorariaSemanal.MaxLength = 0
            CargaHorariaSemanal.AutoIncrement = False
            CargaHorariaSemanal.IsNullable = True
            CargaHorariaSemanal.IsPrimaryKey = False
            CargaHorariaSemanal.IsForeignKey = False
            CargaHorariaSemanal.IsReadOnly = False

            tblSchema.Columns.Add(CargaHorariaSemanal)
            Dim MaximoFaltas As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            MaximoFaltas.ColumnName = "MaximoFaltas"
            MaximoFaltas.DataType = DbType.Double
            MaximoFaltas.MaxLength = 0
            MaximoFaltas.AutoIncrement = False
            MaximoFaltas.IsNullable = True
            MaximoFaltas.IsPrimaryKey = False
            MaximoFaltas.IsForeignKey = False
            MaximoFaltas.IsReadOnly = False

            tblSchema.Columns.Add(MaximoFaltas)
            Dim ExcepcaoPontualidade As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
            ExcepcaoPontualidade.ColumnName = "ExcepcaoPontualidade"
            ' Nullable Boolean. The property reads NULL as False.
            ExcepcaoPontualidade.DataType = DbType.Boolean
            ExcepcaoPontualidade.MaxLength = 0
            ExcepcaoPontualidade.AutoIncrement = False
            ExcepcaoPontualidade.IsNullable = True
            ExcepcaoPontualidade.IsPrimaryKey = False
            ExcepcaoPontualidade.IsForeignKey = False
            ExcepcaoPontualidade.IsReadOnly = False

            tblSchema.Columns.Add(ExcepcaoPontualidade)
            ' Schema returns this value. It is assigned only after all ten columns have been
            ' added.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_OfertaCurricular", tblSchema)
        End If
    End Sub

#End Region

#Region "Query Accessor"

    ''' <summary>
    ''' Each call returns a new Query bound to this table's schema, building the schema first if
    ''' needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Properties"

    ''' <summary>
    ''' The key column is declared non-nullable, so it has no HasValue companion and is read as a
    ''' plain Integer.
    ''' </summary>
    <XmlAttribute("Pk_OfertaCurricular")>
    Public Property Pk_OfertaCurricular() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_OfertaCurricular)
        End Get
        Set
            SetColumnValue(Columns.Pk_OfertaCurricular, value)
        End Set
    End Property

    ''' <summary>
    ''' Reads the nullable column and maps NULL to 0, so a result of 0 is ambiguous;
    ''' Fk_TurmaHasValue tells a stored 0 from NULL. The setter always writes a non-null value.
    ''' </summary>
    <XmlAttribute("Fk_Turma")>
    Public Property Fk_Turma() As Integer
        Get
            Dim colFk_Turma As Nullable(Of Integer) =
                GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
            If colFk_Turma.HasValue Then
                Return colFk_Turma.Value
            Else
                Return 0
            End If
        End Get
        Set
            SetColumnValue(Columns.Fk_Turma, value)
        End Set
    End Property

    ''' <summary>
    ''' The getter reports whether the column is non-NULL. In the setter, False writes NULL, while
    ''' True fills 0 only when the column is currently NULL and keeps any existing value. Example:
    ''' with the column NULL, setting True stores 0. With the column at 7, setting True leaves 7,
    ''' and setting False stores NULL. XmlIgnore keeps this flag out of XML output.
    ''' </summary>
    <XmlIgnore>
    Public Property Fk_TurmaHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' The current value is read first so that setting True can leave an existing value
            ' untouched.
            Dim colFk_Turma As Nullable(Of Integer) =
                 GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
            If value = False Then
                SetColumnValue(Columns.Fk_Turma, Nothing)
            ElseIf value And Not colFk_Turma.HasValue Then
                SetColumnValue(Columns.Fk_Turma, 0)
            End If

        End Set
    End Property

    ''' <summary>
    ''' Uses the same NULL-to-0 mapping as Fk_Turma; check Fk_MatrizCurricularHasValue to tell a
    ''' stored 0 from NULL.
    ''' </summary>
    <XmlAttribute("Fk_MatrizCurricular")>
    Public Property Fk_MatrizCurricular() As Integer
        Get
            Dim colFk_MatrizCurricular As Nullable(Of Integer) =
                GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MatrizCurricular)
            If colFk_MatrizCurricular.HasValue Then
                Return colFk_MatrizCurricular.Value
            Else
                Return 0
            End If
        End Get
        Set
            SetColumnValue(Columns.Fk_MatrizCurricular, value)
        End Set
    End Property

    ''' <summary>
    ''' Follows the same rules as Fk_TurmaHasValue. False writes NULL, and True stores 0 only over a
    ''' NULL.
    ''' </summary>
    <XmlIgnore>
    Public Property Fk_MatrizCurricularHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MatrizCurricular).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim colFk_MatrizCurricular As Nullable(Of Integer) =
                 GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MatrizCurricular)
            If value = False Then
                SetColumnValue(Columns.Fk_MatrizCurricular, Nothing)
            ElseIf value And Not colFk_MatrizCurricular.HasValue Then
                SetColumnValue(Columns.Fk_MatrizCurricular, 0)
            End If

        End Set
    End Property

    ''' <summary>
    ''' NULL reads as a fixed sentinel date literal rather than Date.MinValue. A stored date equal
    ''' to that literal looks the same, so use CreatedOnHasValue to tell the two apart.
    ''' </summary>
    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn() As Date
        Get
            Dim colCreatedOn As Nullable(Of Date) =
                GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If colCreatedOn.HasValue Then
                Return colCreatedOn.Value
            Else
                Return #1/1/1900#
            End If
        End Get
        Set
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' False writes NULL. True on a NULL column stores the same sentinel date that the getter
    ''' returns, so after that the getter and the flag agree.
    ''' </summary>
    <XmlIgnore>
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim colCreatedOn As Nullable(Of Date) =
                 GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
            If value = False Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not colCreatedOn.HasValue Then
                SetColumnValue(Columns.CreatedOn, #1/1/1900#)
            End If

        End Set
    End Property

    ''' <summary>
    ''' As a String, this column needs no separate flag, so it has no HasValue companion.
    ''' </summary>
    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Like CreatedOn, this getter returns the sentinel date literal when the column is NULL.
    ''' </summary>
    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn() As Date
        Get
            Dim colModifiedOn As Nullable(Of Date) =
                GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If colModifiedOn.HasValue Then
                Return colModifiedOn.Value
            Else
                Return #1/1/1900#
            End If
        End Get
        Set
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Follows the same rules as CreatedOnHasValue. True on a NULL column stores the sentinel date.
    ''' </summary>
    <XmlIgnore>
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim colModifiedOn As Nullable(Of Date) =
                 GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
            If value = False Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not colModifiedOn.HasValue Then
                SetColumnValue(Columns.ModifiedOn, #1/1/1900#)
            End If

        End Set
    End Property

    ''' <summary>
    ''' A String column like CreatedBy, with no HasValue companion.
    ''' </summary>
    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0. Use CargaHorariaSemanalHasValue to tell it from a stored 0.
    ''' </summary>
    <XmlAttribute("CargaHorariaSemanal")>
    Public Property CargaHorariaSemanal() As Double
        Get
            Dim colCargaHorariaSemanal As Nullable(Of Double) =
                GetColumnValue(Of Nullable(Of Double))(Columns.CargaHorariaSemanal)
            If colCargaHorariaSemanal.HasValue Then
                Return colCargaHorariaSemanal.Value
            Else
                Return 0
            End If
        End Get
        Set
            SetColumnValue(Columns.CargaHorariaSemanal, value)
        End Set
    End Property

    ''' <summary>
    ''' False writes NULL. True stores 0 only when the column is currently NULL.
    ''' </summary>
    <XmlIgnore>
    Public Property CargaHorariaSemanalHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.CargaHorariaSemanal).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim colCargaHorariaSemanal As Nullable(Of Double) =
                 GetColumnValue(Of Nullable(Of Double))(Columns.CargaHorariaSemanal)
            If value = False Then
                SetColumnValue(Columns.CargaHorariaSemanal, Nothing)
            ElseIf value And Not colCargaHorariaSemanal.HasValue Then
                SetColumnValue(Columns.CargaHorariaSemanal, 0)
            End If

        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0, the same as a stored 0. MaximoFaltasHasValue separates the two cases.
    ''' </summary>
    <XmlAttribute("MaximoFaltas")>
    Public Property MaximoFaltas() As Double
        Get
            Dim colMaximoFaltas As Nullable(Of Double) =
                GetColumnValue(Of Nullable(Of Double))(Columns.MaximoFaltas)
            If colMaximoFaltas.HasValue Then
                Return colMaximoFaltas.Value
            Else
                Return 0
            End If
        End Get
        Set
            SetColumnValue(Columns.MaximoFaltas, value)
        End Set
    End Property

    ''' <summary>
    ''' False writes NULL. True stores 0 only over a NULL and keeps any existing value.
    ''' </summary>
    <XmlIgnore>
    Public Property MaximoFaltasHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.MaximoFaltas).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim colMaximoFaltas As Nullable(Of Double) =
                 GetColumnValue(Of Nullable(Of Double))(Columns.MaximoFaltas)
            If value = False Then
                SetColumnValue(Columns.MaximoFaltas, Nothing)
            ElseIf value And Not colMaximoFaltas.HasValue Then
                SetColumnValue(Columns.MaximoFaltas, 0)
            End If

        End Set
    End Property

    ''' <summary>
    ''' NULL reads as False, the same as a stored False. ExcepcaoPontualidadeHasValue separates the
    ''' two cases.
    ''' </summary>
    <XmlAttribute("ExcepcaoPontualidade")>
    Public Property ExcepcaoPontualidade() As Boolean
        Get
            Dim colExcepcaoPontualidade As Nullable(Of Boolean) =
                GetColumnValue(Of Nullable(Of Boolean))(Columns.ExcepcaoPontualidade)
            If colExcepcaoPontualidade.HasValue Then
                Return colExcepcaoPontualidade.Value
            Else
                Return False
            End If
        End Get
        Set
            SetColumnValue(Columns.ExcepcaoPontualidade, value)
        End Set
    End Property

    ''' <summary>
    ''' True on a NULL column stores False, so switching the flag on makes the column non-NULL
    ''' without setting the value itself to True.
    ''' </summary>
    <XmlIgnore>
    Public Property ExcepcaoPontualidadeHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Boolean))(Columns.ExcepcaoPontualidade).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            Dim colExcepcaoPontualidade As Nullable(Of Boolean) =
                 GetColumnValue(Of Nullable(Of Boolean))(Columns.ExcepcaoPontualidade)
            If value = False Then
                SetColumnValue(Columns.ExcepcaoPontualidade, Nothing)
            ElseIf value And Not colExcepcaoPontualidade.HasValue Then
                SetColumnValue(Columns.ExcepcaoPontualidade, False)
            End If

        End Set
    End Property

#End Region

#Region "Foreign Keys"

#End Region


#Region "Shared Finders"

#End Region

#Region "Shared DML"

    ''' <summary>
    ''' Creates and saves a new row from the arguments. Each typed setter writes a non-null value,
    ''' so every numeric, date and Boolean column is stored as a value. For example, varFk_Turma = 0
    ''' stores 0, not NULL. The key is left for the database to assign.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Turma As Integer,
                              ByVal varFk_MatrizCurricular As Integer,
                              ByVal varCreatedOn As Date,
                              ByVal varCreatedBy As String,
                              ByVal varModifiedOn As Date,
                              ByVal varModifiedBy As String,
                              ByVal varCargaHorariaSemanal As Double,
                              ByVal varMaximoFaltas As Double,
                              ByVal varExcepcaoPontualidade As Boolean)
        Dim newOfertaCurricular As New OfertaCurricular()
        newOfertaCurricular.Fk_Turma = varFk_Turma
        newOfertaCurricular.Fk_MatrizCurricular = varFk_MatrizCurricular
        newOfertaCurricular.CreatedOn = varCreatedOn
        newOfertaCurricular.CreatedBy = varCreatedBy
        newOfertaCurricular.ModifiedOn = varModifiedOn
        newOfertaCurricular.ModifiedBy = varModifiedBy
        newOfertaCurricular.CargaHorariaSemanal = varCargaHorariaSemanal
        newOfertaCurricular.MaximoFaltas = varMaximoFaltas
        newOfertaCurricular.ExcepcaoPontualidade = varExcepcaoPontualidade

        ' HttpContext.Current is Nothing outside an ASP.NET request, for example on background
        ' threads. In that case the name passed to Save comes from the thread's current principal
        ' instead of the request's user.
        If HttpContext.Current IsNot Nothing Then
            newOfertaCurricular.Save(HttpContext.Current.User.Identity.Name)
        Else
            newOfertaCurricular.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes every column of the row whose key is varPk_OfertaCurricular without loading that row
    ''' first. The fresh instance is filled entirely from the arguments, so all columns are
    ''' overwritten, including CreatedOn and CreatedBy.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_OfertaCurricular As Integer,
                              ByVal varFk_Turma As Integer,
                              ByVal varFk_MatrizCurricular As Integer,
                              ByVal varCreatedOn As Date,
                              ByVal varCreatedBy As String,
                              ByVal varModifiedOn As Date,
                              ByVal varModifiedBy As String,
                              ByVal varCargaHorariaSemanal As Double,
                              ByVal varMaximoFaltas As Double,
                              ByVal varExcepcaoPontualidade As Boolean)
        Dim isExistingFk_OfertaCurricular As New OfertaCurricular()
        isExistingFk_OfertaCurricular.Pk_OfertaCurricular = varPk_OfertaCurricular
        isExistingFk_OfertaCurricular.Fk_Turma = varFk_Turma
        isExistingFk_OfertaCurricular.Fk_MatrizCurricular = varFk_MatrizCurricular
        isExistingFk_OfertaCurricular.CreatedOn = varCreatedOn
        isExistingFk_OfertaCurricular.CreatedBy = varCreatedBy
        isExistingFk_OfertaCurricular.ModifiedOn = varModifiedOn
        isExistingFk_OfertaCurricular.ModifiedBy = varModifiedBy
        isExistingFk_OfertaCurricular.CargaHorariaSemanal = varCargaHorariaSemanal
        isExistingFk_OfertaCurricular.MaximoFaltas = varMaximoFaltas
        isExistingFk_OfertaCurricular.ExcepcaoPontualidade = varExcepcaoPontualidade
        ' Clearing IsNew makes Save issue an update keyed on Pk_OfertaCurricular instead of an
        ' insert.
        isExistingFk_OfertaCurricular.IsNew = False

        ' The user name is chosen here the same way as in Insert.
        If HttpContext.Current IsNot Nothing Then
            isExistingFk_OfertaCurricular.Save(HttpContext.Current.User.Identity.Name)
        Else
            isExistingFk_OfertaCurricular.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Each positional accessor returns the schema column at the index set by the Add order in
    ''' GetTableSchema; for example, index 1 is FK_Turma and index 9 is ExcepcaoPontualidade.
    ''' Reading any of them builds the schema if needed.
    ''' </summary>
    Public Shared ReadOnly Property Pk_OfertaCurricularColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TurmaColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_MatrizCurricularColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CargaHorariaSemanalColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property MaximoFaltasColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ExcepcaoPontualidadeColumn As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names that serve as keys for every GetColumnValue and
    ''' SetColumnValue call above. Each string matches a ColumnName set in GetTableSchema. The
    ''' fields are shared rather than per instance, so one value is used for all records.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_OfertaCurricular As String = "PK_OfertaCurricular"
        Public Shared Fk_Turma As String = "FK_Turma"
        Public Shared Fk_MatrizCurricular As String = "FK_MatrizCurricular"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared CargaHorariaSemanal As String = "CargaHorariaSemanal"
        Public Shared MaximoFaltas As String = "MaximoFaltas"
        Public Shared ExcepcaoPontualidade As String = "ExcepcaoPontualidade"
    End Structure

#End Region

End Class
End Namespace
