' Maps rows of the ME_CargoSituacao_PD table, an auto-increment integer key plus seven data
' columns, onto an ActiveRecord object. The first constructor call or Schema read builds the
' column schema once and registers it with the named provider. After that, the typed properties
' read and write values through the name strings held in Columns. The nullable integer, boolean
' and date columns each get a paired HasValue property, because their main getters turn null into
' a fixed value. The shared Insert and Update helpers fill a fresh instance and save it under the
' current web or thread user name.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web
Imports System.Xml.Serialization


Namespace LorroTix.DALPESSOAL
''' <summary>
''' This is an ActiveRecord class which wraps the ME_CargoSituacao_PD table.
''' </summary>
<Serializable()> _
Public Class Me_CargoSituacao_Pd
    Inherits ActiveRecord(Of Me_CargoSituacao_Pd)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a blank record. The schema is set up first so that defaults and column lookups have
    ''' columns to work on, then schema defaults are applied, then MarkNew makes a later Save
    ''' insert.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        Me.InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With False, neither SetDefaults nor ForceDefaults runs, so columns start unset. With True,
    ''' the database defaults are forced instead. Either way the record is marked new.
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
    ''' Applies defaults first, then loads the row whose primary key equals keyID over them.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching columnName against columnValue; columnName should be one of the Columns
    ''' strings, which equal the database column names.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName,columnValue)
    End Sub

    ''' <summary>
    ''' Shared entry point that every constructor and the Schema property call; all the real work is
    ''' in GetTableSchema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub
#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on demand, so the typed column accessors and CreateQuery work even before
    ''' any instance exists.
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
    ''' Guarded by IsSchemaInitialized so the table description is built and registered once per
    ''' class. The order of the Add calls below fixes the indexes the typed column properties use.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            ' Binds the table to the provider named here; the same name is used again below when
            ' the schema is registered.
            Dim schema As TableSchema.Table = New TableSchema.Table("ME_CargoSituacao_PD", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkCargoSituacaoPD As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkCargoSituacaoPD.ColumnName = "PK_CargoSituacaoPD"
            colvarPkCargoSituacaoPD.DataType = DbType.Int32
            colvarPkCargoSituacaoPD.MaxLength = 0
            ' The database assigns this key on insert, which is why Insert never sets it.
            colvarPkCargoSituacaoPD.AutoIncrement = True
            colvarPkCargoSituacaoPD.IsNullable = False
            colvarPkCargoSituacaoPD.IsPrimaryKey = True
            colvarPkCargoSituacaoPD.IsForeignKey = False
            colvarPkCargoSituacaoPD.IsReadOnly = False
            schema.Columns.Add(colvarPkCargoSituacaoPD)

            Dim colvarCodCargo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodCargo.ColumnName = "CodCargo"
            colvarCodCargo.DataType = DbType.Int32
            colvarCodCargo.MaxLength = 0
            colvarCodCargo.AutoIncrement = False
            colvarCodCargo.IsNullable = True
            colvarCodCargo.IsPrimaryKey = False
            colvarCodCargo.IsForeignKey = False
            colvarCodCargo.IsReadOnly = False
            schema.Columns.Add(colvarCodCargo)

            Dim colvarCargoSituacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCargoSituacao.ColumnName = "Cargo_Situacao"
            colvarCargoSituacao.DataType = DbType.AnsiString
            colvarCargoSituacao.MaxLength = 255
            colvarCargoSituacao.AutoIncrement = False
            colvarCargoSituacao.IsNullable = True
            colvarCargoSituacao.IsPrimaryKey = False
            colvarCargoSituacao.IsForeignKey = False
            colvarCargoSituacao.IsReadOnly = False
            schema.Columns.Add(colvarCargoSituacao)

            Dim colvarECargo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarECargo.ColumnName = "ECargo"
            colvarECargo.DataType = DbType.AnsiString
            colvarECargo.MaxLength = 50
            colvarECargo.AutoIncrement = False
            colvarECargo.IsNullable = True
            colvarECargo.IsPrimaryKey = False
            colvarECargo.IsForeignKey = False
            colvarECargo.IsReadOnly = False
            schema.Columns.Add(colvarECargo)

            Dim colvarDesignacaoEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDesignacaoEscola.ColumnName = "DesignacaoEscola"
            colvarDesignacaoEscola.DataType = DbType.AnsiString
            colvarDesignacaoEscola.MaxLength = 255
            colvarDesignacaoEscola.AutoIncrement = False
            colvarDesignacaoEscola.IsNullable = True
            colvarDesignacaoEscola.IsPrimaryKey = False
            colvarDesignacaoEscola.IsForeignKey = False
            colvarDesignacaoEscola.IsReadOnly = False
            schema.Columns.Add(colvarDesignacaoEscola)

            Dim colvarRegistoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRegistoManual.ColumnName = "RegistoManual"
            colvarRegistoManual.DataType = DbType.Boolean
            colvarRegistoManual.MaxLength = 0
            colvarRegistoManual.AutoIncrement = False
            colvarRegistoManual.IsNullable = True
            colvarRegistoManual.IsPrimaryKey = False
            colvarRegistoManual.IsForeignKey = False
            colvarRegistoManual.IsReadOnly = False
            schema.Columns.Add(colvarRegistoManual)

            Dim colvarDeletedON As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDeletedON.ColumnName = "DeletedON"
            colvarDeletedON.DataType = DbType.DateTime
            colvarDeletedON.MaxLength = 0
            colvarDeletedON.AutoIncrement = False
            colvarDeletedON.IsNullable = True
            colvarDeletedON.IsPrimaryKey = False
            colvarDeletedON.IsForeignKey = False
            colvarDeletedON.IsReadOnly = False
            schema.Columns.Add(colvarDeletedON)

            Dim colvarDeletedBY As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDeletedBY.ColumnName = "DeletedBY"
            colvarDeletedBY.DataType = DbType.AnsiString
            colvarDeletedBY.MaxLength = 255
            colvarDeletedBY.AutoIncrement = False
            colvarDeletedBY.IsNullable = True
            colvarDeletedBY.IsPrimaryKey = False
            colvarDeletedBY.IsForeignKey = False
            colvarDeletedBY.IsReadOnly = False
            schema.Columns.Add(colvarDeletedBY)

            ' Once BaseSchema is set, the Schema property returns it without calling
            ' GetTableSchema again.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("ME_CargoSituacao_PD",schema)
        End If
    End Sub
#End Region
#Region "Query Accessor"
    ''' <summary>
    ''' Returns a new Query on each call, bound to this table's schema, and builds the schema first
    ''' if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
    ''' <summary>
    ''' Update sets this key so that its save targets an existing row.
    ''' </summary>
    <XmlAttribute("Pk_CargoSituacaoPD")> _
    Public Property Pk_CargoSituacaoPD() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_CargoSituacaoPD)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_CargoSituacaoPD, value)
        End Set
    End Property

    <XmlAttribute("CodCargo")> _
    Public Property CodCargo() As Integer
        Get
            ' A null column gives Nothing converted to Integer, which is 0, so CodCargoHasValue is
            ' the only way to tell null from a stored zero.
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.CodCargo)
            Return If(result Is Nothing, Nothing, result.Value)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.CodCargo, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CodCargoHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.CodCargo) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            ' Setting False stores null. Setting True on a null column stores 0, and setting True
            ' when a value exists leaves it alone. Example: with CodCargo null, setting True
            ' writes 0, and the getter still reads 0.
            Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.CodCargo)
            If Not value Then
                SetColumnValue(Columns.CodCargo, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.CodCargo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Cargo_Situacao")> _
    Public Property Cargo_Situacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Cargo_Situacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Cargo_Situacao, value)
        End Set
    End Property

    <XmlAttribute("ECargo")> _
    Public Property ECargo() As String
        Get
            Return GetColumnValue(Of String)(Columns.ECargo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ECargo, value)
        End Set
    End Property

    <XmlAttribute("DesignacaoEscola")> _
    Public Property DesignacaoEscola() As String
        Get
            Return GetColumnValue(Of String)(Columns.DesignacaoEscola)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DesignacaoEscola, value)
        End Set
    End Property

    <XmlAttribute("RegistoManual")> _
    Public Property RegistoManual() As Boolean
        Get
            ' Null reads as False, so only RegistoManualHasValue separates a null column from a
            ' stored False.
            Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.RegistoManual)
            Return If(result Is Nothing, False, result.Value)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.RegistoManual, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property RegistoManualHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Boolean?)(Columns.RegistoManual) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            ' Follows the same rule as CodCargoHasValue: False clears to null, True on null stores
            ' False, and True on an existing value changes nothing.
            Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.RegistoManual)
            If Not value Then
                SetColumnValue(Columns.RegistoManual, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.RegistoManual, False)
            End If
        End Set
    End Property

    <XmlAttribute("DeletedON")> _
    Public Property DeletedON() As Date
        Get
            ' Null reads as the fixed date built here, so a row that really holds that date looks
            ' the same as null unless DeletedONHasValue is checked.
            Dim result As Date? = GetColumnValue(Of Date?)(Columns.DeletedON)
            Return If(result Is Nothing, New Date(1900, 1, 1), result.Value)
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DeletedON, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DeletedONHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Date?)(Columns.DeletedON) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column to null. True on a null column stores the same fixed date
            ' the getter returns for null, so the getter's result does not change either way.
            Dim result As Date? = GetColumnValue(Of Date?)(Columns.DeletedON)
            If Not value Then
                SetColumnValue(Columns.DeletedON, Nothing)
            ElseIf value And Not result.HasValue Then
                SetColumnValue(Columns.DeletedON, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBY")> _
    Public Property DeletedBY() As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBY)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBY, value)
        End Set
    End Property

#End Region


#Region "Typed Columns"

    ''' <summary>
    ''' Index 0 holds because this is the first column added in GetTableSchema; reordering those Add
    ''' calls would shift every typed column property.
    ''' </summary>
    Public Shared ReadOnly Property Pk_CargoSituacaoPDColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property CodCargoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Cargo_SituacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property ECargoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property DesignacaoEscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
        Get
            ' Index 5 is RegistoManual because it is the sixth column added to the schema.
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedONColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedBYColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

#End Region
#Region "Columns Struct"
    ''' <summary>
    ''' These strings are the keys the property accessors pass to GetColumnValue and SetColumnValue.
    ''' They must equal the ColumnName values set in GetTableSchema, such as PK_CargoSituacaoPD with
    ''' its capital K.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A VB Structure needs at least one instance member, which this field supplies; nothing
        ''' reads it.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_CargoSituacaoPD As String = "PK_CargoSituacaoPD"
        Public Shared CodCargo As String = "CodCargo"
        Public Shared Cargo_Situacao As String = "Cargo_Situacao"
        Public Shared ECargo As String = "ECargo"
        Public Shared DesignacaoEscola As String = "DesignacaoEscola"
        Public Shared RegistoManual As String = "RegistoManual"
        Public Shared DeletedON As String = "DeletedON"
        Public Shared DeletedBY As String = "DeletedBY"

    End Structure
#End Region

    ''' <summary>
    ''' Creates a new record, fills every non-key column and saves it as an insert, leaving the key
    ''' to the database. The Integer, Boolean and DateTime parameters cannot carry null, so those
    ''' three columns are always written with a value.
    ''' </summary>
    Public Shared Sub Insert(varCodCargo As Integer, varCargo_Situacao As String, varECargo As String, varDesignacaoEscola As String, varRegistoManual As Boolean, varDeletedON As DateTime, varDeletedBY As String)
        Dim item As New Me_CargoSituacao_Pd()

        item.CodCargo = varCodCargo
        item.Cargo_Situacao = varCargo_Situacao
        item.ECargo = varECargo
        item.DesignacaoEscola = varDesignacaoEscola
        item.RegistoManual = varRegistoManual
        item.DeletedON = varDeletedON
        item.DeletedBY = varDeletedBY

        ' Saves under the web request's user name when a request is in progress, otherwise under
        ' the current thread principal's name.
        If Not (HttpContext.Current Is Nothing) Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Builds the instance from the arguments instead of loading the row, so every column of the
    ''' row with this key is overwritten with the given values.
    ''' </summary>
    Public Shared Sub Update(varPk_CargoSituacaoPD As Integer, varCodCargo As Integer, varCargo_Situacao As String, varECargo As String, varDesignacaoEscola As String, varRegistoManual As Boolean, varDeletedON As DateTime, varDeletedBY As String)
        Dim item As New Me_CargoSituacao_Pd()

        item.Pk_CargoSituacaoPD = varPk_CargoSituacaoPD
        item.CodCargo = varCodCargo
        item.Cargo_Situacao = varCargo_Situacao
        item.ECargo = varECargo
        item.DesignacaoEscola = varDesignacaoEscola
        item.RegistoManual = varRegistoManual
        item.DeletedON = varDeletedON
        item.DeletedBY = varDeletedBY

        ' The parameterless constructor marked the record new; clearing IsNew makes Save update
        ' the row with this key instead of inserting a new one.
        item.IsNew = False

        If Not (HttpContext.Current Is Nothing) Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

End Class
End Namespace
