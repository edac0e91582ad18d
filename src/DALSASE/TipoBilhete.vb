' Maps the T_TipoBilhete table to an active-record class and a matching list class, both working
' through the SubSonic provider named SubSonicProviderGallerex. Every constructor first calls
' SetSQLProps, which builds the eleven-column schema once, stores it in BaseSchema and registers
' it with that provider. The typed properties then read and write row values through
' GetColumnValue and SetColumnValue, keyed by the database names held in the Columns structure.
' Nullable number, boolean and date columns each get a plain property that turns null into 0,
' False or 1 January 1900, paired with a HasValue property that tells null apart and can set or
' clear it. Shared Insert and Update build a record from flat arguments and save it under the
' current user name, and TipoBilheteCollection.Filter prunes an already loaded list in memory
' against its where clauses.
#Region " Imports "
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization
#End Region

Namespace LorroTix.DALSASE
#Region "TipoBilhete Class"
''' <summary>
''' Active record for the T_TipoBilhete table.
''' </summary>
<Serializable()> _
Public Class TipoBilhete
    Inherits SubSonic.ActiveRecord(Of TipoBilhete)
#Region ".ctors and Default Settings"
    ''' <summary>
    ''' Builds a blank record. The schema is set up first so that the column list exists before
    ''' defaults are applied. MarkNew runs last so that a later Save treats the record as an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    ''' <summary>
    ''' With useDatabaseDefaults False, neither SetDefaults nor ForceDefaults runs, so the record
    ''' starts with no defaults applied. With True, ForceDefaults replaces SetDefaults. The record
    ''' is marked new in both cases.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Called by the parameterless, key and column-value constructors. The Boolean constructor
    ''' bypasses it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads by the primary key PK_TipoBilhete. Unlike the parameterless constructor, this one does
    ''' not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub
    ' Overloaded Constructor to load by Column Name and a Value
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        ' columnName is a database column name, so pass a Columns field such as Columns.Fk_Escola,
        ' which holds "FK_Escola", rather than a property name.
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared so that the Schema property and every constructor can reach it. It only delegates to
    ''' GetTableSchema, whose IsSchemaInitialized guard makes repeat calls do nothing.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on first read when BaseSchema is still Nothing. This lets shared code such
    ''' as CreateQuery and the ...Column accessors run before any instance has been created.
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
    ''' Runs its body only while IsSchemaInitialized is False. Columns are added in the exact order
    ''' the ...Column accessors index them, from 0 for PK_TipoBilhete to 10 for ModifiedBy.
    ''' Inserting, removing or reordering an Add shifts every later accessor onto the wrong column.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tbl As TableSchema.Table
            ' Binds the table to the provider instance named SubSonicProviderGallerex. The
            ' registration at the end of this method uses the same provider name and table name,
            ' and both must agree with these.
            tbl = New TableSchema.Table("T_TipoBilhete", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            tbl.Columns = New TableSchema.TableColumnCollection()
            tbl.SchemaName = "dbo"
            ' columns
            Dim colvarPk_TipoBilhete As TableSchema.TableColumn
            colvarPk_TipoBilhete = New TableSchema.TableColumn(tbl)
            ' Each ColumnName must equal the matching string in the Columns structure, because the
            ' properties look values up by that string.
            colvarPk_TipoBilhete.ColumnName = "PK_TipoBilhete"
            colvarPk_TipoBilhete.DataType = DbType.Int32
            colvarPk_TipoBilhete.MaxLength = 0
            ' Auto-increment primary key: the database supplies the value on insert. This is also
            ' the column that Update sets to pick the row and that LoadByKey matches.
            colvarPk_TipoBilhete.AutoIncrement = True
            colvarPk_TipoBilhete.IsNullable = False
            colvarPk_TipoBilhete.IsPrimaryKey = True
            colvarPk_TipoBilhete.IsForeignKey = False
            colvarPk_TipoBilhete.IsReadOnly = False

            tbl.Columns.Add(colvarPk_TipoBilhete)

            Dim colvarFk_Escola As TableSchema.TableColumn
            colvarFk_Escola = New TableSchema.TableColumn(tbl)
            ' IsForeignKey is False here, so the schema records no relation for this column, and
            ' the ForeignKey Properties region stays empty.
            colvarFk_Escola.ColumnName = "FK_Escola"
            colvarFk_Escola.DataType = DbType.Int32
            colvarFk_Escola.MaxLength = 0
            colvarFk_Escola.AutoIncrement = False
            ' Nullable, like every column after the key. That is why each value-typed property
            ' below has a HasValue companion.
            colvarFk_Escola.IsNullable = True
            colvarFk_Escola.IsPrimaryKey = False
            colvarFk_Escola.IsForeignKey = False
            colvarFk_Escola.IsReadOnly = False

            tbl.Columns.Add(colvarFk_Escola)

            Dim colvarAnoLectivo As TableSchema.TableColumn
            colvarAnoLectivo = New TableSchema.TableColumn(tbl)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int32
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = True
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False

            tbl.Columns.Add(colvarAnoLectivo)

            Dim colvarTipo As TableSchema.TableColumn
            colvarTipo = New TableSchema.TableColumn(tbl)
            colvarTipo.ColumnName = "Tipo"
            ' AnsiString with MaxLength 50 declares non-Unicode text of up to 50 characters.
            ' CreatedBy and ModifiedBy are declared the same way.
            colvarTipo.DataType = DbType.AnsiString
            colvarTipo.MaxLength = 50
            colvarTipo.AutoIncrement = False
            colvarTipo.IsNullable = True
            colvarTipo.IsPrimaryKey = False
            colvarTipo.IsForeignKey = False
            colvarTipo.IsReadOnly = False

            tbl.Columns.Add(colvarTipo)

            Dim colvarPrecoUnitario As TableSchema.TableColumn
            colvarPrecoUnitario = New TableSchema.TableColumn(tbl)
            colvarPrecoUnitario.ColumnName = "PrecoUnitario"
            ' Prices are held as Double, so they are floating point rather than exact decimal
            ' values.
            colvarPrecoUnitario.DataType = DbType.Double
            colvarPrecoUnitario.MaxLength = 0
            colvarPrecoUnitario.AutoIncrement = False
            colvarPrecoUnitario.IsNullable = True
            colvarPrecoUnitario.IsPrimaryKey = False
            colvarPrecoUnitario.IsForeignKey = False
            colvarPrecoUnitario.IsReadOnly = False

            tbl.Columns.Add(colvarPrecoUnitario)

            Dim colvarPrecoCarteira As TableSchema.TableColumn
            colvarPrecoCarteira = New TableSchema.TableColumn(tbl)
            colvarPrecoCarteira.ColumnName = "PrecoCarteira"
            colvarPrecoCarteira.DataType = DbType.Double
            colvarPrecoCarteira.MaxLength = 0
            colvarPrecoCarteira.AutoIncrement = False
            colvarPrecoCarteira.IsNullable = True
            colvarPrecoCarteira.IsPrimaryKey = False
            colvarPrecoCarteira.IsForeignKey = False
            colvarPrecoCarteira.IsReadOnly = False

            tbl.Columns.Add(colvarPrecoCarteira)

            Dim colvarCarteiraActiva As TableSchema.TableColumn
            colvarCarteiraActiva = New TableSchema.TableColumn(tbl)
            colvarCarteiraActiva.ColumnName = "CarteiraActiva"
            ' Nullable Boolean, so the column has three states: null, False and True.
            colvarCarteiraActiva.DataType = DbType.Boolean
            colvarCarteiraActiva.MaxLength = 0
            colvarCarteiraActiva.AutoIncrement = False
            colvarCarteiraActiva.IsNullable = True
            colvarCarteiraActiva.IsPrimaryKey = False
            colvarCarteiraActiva.IsForeignKey = False
            colvarCarteiraActiva.IsReadOnly = False

            tbl.Columns.Add(colvarCarteiraActiva)

            Dim colvarCreatedOn As TableSchema.TableColumn
            colvarCreatedOn = New TableSchema.TableColumn(tbl)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False

            tbl.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn
            colvarCreatedBy = New TableSchema.TableColumn(tbl)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            tbl.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn
            colvarModifiedOn = New TableSchema.TableColumn(tbl)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False

            tbl.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn
            colvarModifiedBy = New TableSchema.TableColumn(tbl)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            tbl.Columns.Add(colvarModifiedBy)

            ' BaseSchema is assigned only after all eleven columns are in place. The table is then
            ' registered with the provider under its database name.
            BaseSchema = tbl
            DataService.Providers("SubSonicProviderGallerex").AddSchema("T_TipoBilhete", tbl)
        End If
    End Sub

    ''' <summary>
    ''' Goes through Schema rather than BaseSchema, so it works even before any instance has been
    ''' constructed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"
    ''' <summary>
    ''' The key column is not nullable, so it is read directly as Integer with no null substitute.
    ''' </summary>
    <XmlAttribute("Pk_TipoBilhete")> _
    Public Property Pk_TipoBilhete() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_TipoBilhete)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_TipoBilhete, value)
        End Set
    End Property


    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            ' A null FK_Escola reads as 0, which looks the same as a stored 0. Use
            ' Fk_EscolaHasValue to tell the two apart.
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Any assigned Integer, including 0, makes the column non-null.
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this helper out of XML serialization; only the value attribute is written.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.Fk_Escola) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
            ' Setting False stores null. Setting True stores 0 only when the column is null. For
            ' example, null then True gives 0, while 7 then True stays 7.
            If Not value Then
                SetColumnValue(Columns.Fk_Escola, Nothing)
            ElseIf value And currentValue Is Nothing Then
                SetColumnValue(Columns.Fk_Escola, 0)
            End If
        End Set
    End Property

    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo() As Integer
        Get
            ' Same rule as Fk_Escola: a null AnoLectivo reads as 0.
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoLectivoHasValue() As Boolean
        Get
            If GetColumnValue(Of Integer?)(Columns.AnoLectivo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears AnoLectivo to null, and True fills a null with 0.
            Dim currentValue As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
            If Not value Then
                SetColumnValue(Columns.AnoLectivo, Nothing)
            ElseIf value And currentValue Is Nothing Then
                SetColumnValue(Columns.AnoLectivo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Tipo")> _
    Public Property Tipo() As String
        Get
            Return GetColumnValue(Of String)(Columns.Tipo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Tipo, value)
        End Set
    End Property


    <XmlAttribute("PrecoUnitario")> _
    Public Property PrecoUnitario() As Double
        Get
            ' A null PrecoUnitario reads as 0.0, so a missing price and a price of zero look alike
            ' here.
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.PrecoUnitario)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.PrecoUnitario, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property PrecoUnitarioHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.PrecoUnitario) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears the price to null. True stores 0 only when the price is null and
            ' otherwise keeps the current value.
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.PrecoUnitario)
            If Not value Then
                SetColumnValue(Columns.PrecoUnitario, Nothing)
            ElseIf value And currentValue Is Nothing Then
                SetColumnValue(Columns.PrecoUnitario, 0)
            End If
        End Set
    End Property

    <XmlAttribute("PrecoCarteira")> _
    Public Property PrecoCarteira() As Double
        Get
            ' A null PrecoCarteira reads as 0.0.
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.PrecoCarteira)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.PrecoCarteira, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property PrecoCarteiraHasValue() As Boolean
        Get
            If GetColumnValue(Of Double?)(Columns.PrecoCarteira) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Same set logic as PrecoUnitarioHasValue, applied to PrecoCarteira.
            Dim currentValue As Double? = GetColumnValue(Of Double?)(Columns.PrecoCarteira)
            If Not value Then
                SetColumnValue(Columns.PrecoCarteira, Nothing)
            ElseIf value And currentValue Is Nothing Then
                SetColumnValue(Columns.PrecoCarteira, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CarteiraActiva")> _
    Public Property CarteiraActiva() As Boolean
        Get
            ' A null CarteiraActiva reads as False, the same as a stored False.
            Dim currentValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.CarteiraActiva)
            If Not currentValue.HasValue Then
                Return False
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.CarteiraActiva, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CarteiraActivaHasValue() As Boolean
        Get
            If GetColumnValue(Of Boolean?)(Columns.CarteiraActiva) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim currentValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.CarteiraActiva)
            If Not value Then
                SetColumnValue(Columns.CarteiraActiva, Nothing)
            ElseIf value And currentValue Is Nothing Then
                ' True on a null column stores False. Afterwards CarteiraActiva still reads False,
                ' but CarteiraActivaHasValue now reads True.
                SetColumnValue(Columns.CarteiraActiva, False)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null CreatedOn reads as 1 January 1900, so a date stored as exactly 1900-01-01
            ' cannot be told apart from null without CreatedOnHasValue.
            Dim result As DateTime
            Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not currentValue.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = currentValue.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' True on a null column stores 1900-01-01, the same date the getter substitutes. The
            ' value read does not change; only CreatedOnHasValue does.
            Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And currentValue Is Nothing Then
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

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' Same 1 January 1900 substitute as CreatedOn.
            Dim result As DateTime
            Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not currentValue.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = currentValue.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Mirrors CreatedOnHasValue for ModifiedOn: False gives null, and True on a null
            ' column gives 1900-01-01.
            Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And currentValue Is Nothing Then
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

#End Region

#Region "ObjectDataSource support"
    ''' <summary>
    ''' Every argument except the strings is a non-nullable value type, so each number, boolean and
    ''' date column is written non-null. For example, varFk_Escola = 0 stores 0, not null. The
    ''' record comes from the parameterless constructor, so it is marked new and Save inserts it.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varAnoLectivo As Integer, ByVal varTipo As String, ByVal varPrecoUnitario As Double, ByVal varPrecoCarteira As Double, ByVal varCarteiraActiva As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As TipoBilhete = New TipoBilhete()
        item.Fk_Escola = varFk_Escola
        item.AnoLectivo = varAnoLectivo
        item.Tipo = varTipo
        item.PrecoUnitario = varPrecoUnitario
        item.PrecoCarteira = varPrecoCarteira
        item.CarteiraActiva = varCarteiraActiva
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' The web request's user name is used when there is a current HttpContext. Otherwise, for
        ' example in a service or test, the thread principal's name is used.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row whose key is varPk_TipoBilhete, including CreatedOn and
    ''' CreatedBy, with the values passed in. Nothing is read from the database first.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_TipoBilhete As Integer, ByVal varFk_Escola As Integer, ByVal varAnoLectivo As Integer, ByVal varTipo As String, ByVal varPrecoUnitario As Double, ByVal varPrecoCarteira As Double, ByVal varCarteiraActiva As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As TipoBilhete = New TipoBilhete()
        ' The key is what ties this fresh object to an existing row.
        item.Pk_TipoBilhete = varPk_TipoBilhete
        item.Fk_Escola = varFk_Escola
        item.AnoLectivo = varAnoLectivo
        item.Tipo = varTipo
        item.PrecoUnitario = varPrecoUnitario
        item.PrecoCarteira = varPrecoCarteira
        item.CarteiraActiva = varCarteiraActiva
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' New() called MarkNew. Clearing IsNew makes Save update the row with this key instead of
        ' inserting a new one.
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Each accessor picks a column by its position in Schema.Columns, which follows the Add order
    ''' in GetTableSchema. For example, Item(4) is PrecoUnitario.
    ''' </summary>
    Public Shared ReadOnly Property Pk_TipoBilheteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns.Item(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns.Item(1)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns.Item(2)
        End Get
    End Property

    Public Shared ReadOnly Property TipoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns.Item(3)
        End Get
    End Property

    Public Shared ReadOnly Property PrecoUnitarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns.Item(4)
        End Get
    End Property

    Public Shared ReadOnly Property PrecoCarteiraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns.Item(5)
        End Get
    End Property

    Public Shared ReadOnly Property CarteiraActivaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns.Item(6)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns.Item(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns.Item(8)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns.Item(9)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns.Item(10)
        End Get
    End Property



    ''' <summary>
    ''' Holds the database column names that the properties use as keys. They can differ in case
    ''' from the property names, for example "PK_TipoBilhete" for the property Pk_TipoBilhete.
    ''' </summary>
    Public Structure Columns

        Public x As Integer
        Public Shared Pk_TipoBilhete As String = "PK_TipoBilhete"
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared AnoLectivo As String = "AnoLectivo"
        Public Shared Tipo As String = "Tipo"
        Public Shared PrecoUnitario As String = "PrecoUnitario"
        Public Shared PrecoCarteira As String = "PrecoCarteira"
        Public Shared CarteiraActiva As String = "CarteiraActiva"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"


    End Structure

#End Region

#Region "Update PK Collections"

#End Region

#Region "Deep Save"

#End Region
End Class
#End Region

#Region "TipoBilheteCollection Class"
''' <summary>
''' Strongly-typed collection for the TipoBilhete class.
''' </summary>
<Serializable()> _
Partial Public Class TipoBilheteCollection
    Inherits SubSonic.ActiveList(Of TipoBilhete, TipoBilheteCollection)

#Region "Object Modifiers"
#Region "Trim Whitespace"
    ''' <summary>
    ''' Prunes this list in place, dropping every item that fails any where clause, and returns the
    ''' same instance rather than a copy. No query is sent; only items already loaded are checked.
    ''' </summary>
    Public Function Filter() As TipoBilheteCollection
        ' Walks backwards so that removing an item does not shift the ones still to be visited.
        ' For example, with Count 3, removing index 2 leaves indexes 0 and 1 unchanged.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As TipoBilhete = Me(i)
            For Each w As Where In Me.wheres
                Dim shouldRemove As Boolean = False
                ' The lookup is by property name and ignores case, so ColumnName must be a
                ' property such as "Fk_EscolaHasValue" or "Fk_Escola", apart from case.
                ' "FK_Escola" from Columns matches too.
                Dim prop As System.Reflection.PropertyInfo = GetType(TipoBilhete).GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If prop.CanRead Then
                    Dim value As Object = prop.GetValue(item, Nothing)
                    ' Values are compared with Object.Equals on boxed values, which is
                    ' type-sensitive. An Integer 5 against a Long 5 counts as unequal, so the item
                    ' is removed.
                    Select Case w.Comparison
                        Case Comparison.Is
                        Case Else
                            If Not (Object.Equals(value, w.ParameterValue)) Then
                                shouldRemove = True
                            End If
                    End Select
                End If
                ' After one failing clause the item is gone, so the remaining clauses are skipped,
                ' and it cannot be removed twice.
                If shouldRemove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

#End Region

#Region "Public Add Trim Whitespace"

#End Region

#End Region

End Class
#End Region

End Namespace
