' Maps the dbo.ME_Escolas table, registered under the provider "SubSonicProviderFenneZa", to a
' SubSonic active record with one typed property per column. Every constructor first builds the
' shared table schema once, then either marks the instance as new or loads a row by key or by
' column value. Typed properties read and write the base class's column store through the names
' held in the Columns structure. The shared Insert and Update helpers fill a fresh instance and
' save it under the current user's name. The positional column accessors depend on the order in
' which the schema adds its columns.
Option Strict On
Option Explicit On
Imports System
Imports SubSonic
Imports SubSonic.Query
Imports System.Data
Imports System.Data.Common
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' This is an ActiveRecord class which wraps the ME_Escolas table.
''' </summary>
<Serializable()> _
Public Class Me_Escola
    Inherits ActiveRecord(Of Me_Escola)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a blank record: the schema comes first so column lookups work, then the base
    ''' defaults, then MarkNew so that Save inserts a row.
    ''' </summary>
    Public Sub New()
        Me.SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, base SetDefaults is not run here; when
    ''' useDatabaseDefaults is True, ForceDefaults is called instead, and in both cases the record
    ''' is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        Me.SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

#Region "Default Settings"
    ''' <summary>
    ''' Wraps the base SetDefaults so the parameterless, key and column/value constructors all apply
    ''' defaults at the same point, right after the schema is built.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub
#End Region

    ''' <summary>
    ''' Loads the row whose primary key equals keyID; MarkNew is not called here, so whether the
    ''' record counts as new or loaded is left to LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by matching columnName against columnValue; columnName is a database column name such
    ''' as those in Columns, for example "Agrup_ID" rather than the property spelling Agrup_Id.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        Me.SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Instance constructors call this shared method through Me; it only forwards to
    ''' GetTableSchema, so repeated calls cost only the initialised check.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema lazily on first shared access, so CreateQuery and the typed column
    ''' accessors work before any instance has been constructed.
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
    ''' The body runs only while IsSchemaInitialized is False, so the table definition is built and
    ''' registered with the provider once per type rather than once per instance.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            ' The table is bound to the named provider; the same provider name is used again when
            ' registering below, so the two strings must change together.
            Dim tbl As New TableSchema.Table("ME_Escolas", TableType.Table, DataService.GetInstance("SubSonicProviderFenneZa"))
            tbl.Columns = New TableSchema.TableColumnCollection()
            tbl.SchemaName = "dbo"

            ' Columns are added in this order, and the typed column accessors rely on it: index 0
            ' is PK_MEEscola and index 6 is Ilhas.
            Dim colvarPk_MEEscola As New TableSchema.TableColumn(tbl)
            colvarPk_MEEscola.ColumnName = "PK_MEEscola"
            colvarPk_MEEscola.DataType = DbType.Int32
            colvarPk_MEEscola.MaxLength = 0
            ' Identity key generated by the database and never null; Insert leaves it unset, while
            ' Update must supply it to identify the row.
            colvarPk_MEEscola.AutoIncrement = True
            colvarPk_MEEscola.IsNullable = False
            colvarPk_MEEscola.IsPrimaryKey = True
            colvarPk_MEEscola.IsForeignKey = False
            colvarPk_MEEscola.IsReadOnly = False
            tbl.Columns.Add(colvarPk_MEEscola)

            Dim colvarCod_Escola As New TableSchema.TableColumn(tbl)
            colvarCod_Escola.ColumnName = "Cod_Escola"
            colvarCod_Escola.DataType = DbType.Int32
            colvarCod_Escola.MaxLength = 0
            colvarCod_Escola.AutoIncrement = False
            colvarCod_Escola.IsNullable = True
            colvarCod_Escola.IsPrimaryKey = False
            colvarCod_Escola.IsForeignKey = False
            colvarCod_Escola.IsReadOnly = False
            tbl.Columns.Add(colvarCod_Escola)

            Dim colvarAgrup_Id As New TableSchema.TableColumn(tbl)
            colvarAgrup_Id.ColumnName = "Agrup_ID"
            colvarAgrup_Id.DataType = DbType.Int32
            colvarAgrup_Id.MaxLength = 0
            colvarAgrup_Id.AutoIncrement = False
            colvarAgrup_Id.IsNullable = True
            colvarAgrup_Id.IsPrimaryKey = False
            colvarAgrup_Id.IsForeignKey = False
            colvarAgrup_Id.IsReadOnly = False
            tbl.Columns.Add(colvarAgrup_Id)

            Dim colvarNome As New TableSchema.TableColumn(tbl)
            colvarNome.ColumnName = "Nome"
            ' AnsiString with MaxLength 255 describes a non-Unicode text column of up to 255
            ' characters; Sede and Freguesia below use the same settings.
            colvarNome.DataType = DbType.AnsiString
            colvarNome.MaxLength = 255
            colvarNome.AutoIncrement = False
            colvarNome.IsNullable = True
            colvarNome.IsPrimaryKey = False
            colvarNome.IsForeignKey = False
            colvarNome.IsReadOnly = False
            tbl.Columns.Add(colvarNome)

            Dim colvarSede As New TableSchema.TableColumn(tbl)
            colvarSede.ColumnName = "Sede"
            colvarSede.DataType = DbType.AnsiString
            colvarSede.MaxLength = 255
            colvarSede.AutoIncrement = False
            colvarSede.IsNullable = True
            colvarSede.IsPrimaryKey = False
            colvarSede.IsForeignKey = False
            colvarSede.IsReadOnly = False
            tbl.Columns.Add(colvarSede)

            Dim colvarFreguesia As New TableSchema.TableColumn(tbl)
            colvarFreguesia.ColumnName = "Freguesia"
            colvarFreguesia.DataType = DbType.AnsiString
            colvarFreguesia.MaxLength = 255
            colvarFreguesia.AutoIncrement = False
            colvarFreguesia.IsNullable = True
            colvarFreguesia.IsPrimaryKey = False
            colvarFreguesia.IsForeignKey = False
            colvarFreguesia.IsReadOnly = False
            tbl.Columns.Add(colvarFreguesia)

            Dim colvarIlhas As New TableSchema.TableColumn(tbl)
            colvarIlhas.ColumnName = "Ilhas"
            ' Nullable bit column; the Ilhas property reads null as False, and IlhasHasValue is
            ' what tells the two apart.
            colvarIlhas.DataType = DbType.Boolean
            colvarIlhas.MaxLength = 0
            colvarIlhas.AutoIncrement = False
            colvarIlhas.IsNullable = True
            colvarIlhas.IsPrimaryKey = False
            colvarIlhas.IsForeignKey = False
            colvarIlhas.IsReadOnly = False
            tbl.Columns.Add(colvarIlhas)

            ' BaseSchema is what the Schema property returns; assigning it and registering the
            ' table under "ME_Escolas" completes the one-time initialisation.
            BaseSchema = tbl
            DataService.Providers("SubSonicProviderFenneZa").AddSchema("ME_Escolas", tbl)
        End If
    End Sub
#End Region

#Region "Shared Query methods"
    ''' <summary>
    ''' Returns a new query over this table, building the schema first if it does not exist yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Design Time Strongly Typed Methods"

    <XmlAttribute("Pk_MEEscola")> _
    Public Property Pk_MEEscola() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_MEEscola)
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Pk_MEEscola, Value)
        End Set
    End Property

    <XmlAttribute("Cod_Escola")> _
    Public Property Cod_Escola() As Integer
        Get
            ' The column is nullable, so it is read as Integer? and null is returned as 0; callers
            ' that must tell null from a stored 0 use Cod_EscolaHasValue.
            Dim ret = GetColumnValue(Of Integer?)(Columns.Cod_Escola)
            Return If(ret Is Nothing, CType(Nothing, Integer), CType(ret, Integer))
        End Get
        Set(ByVal Value As Integer)
            ' Always stores a number, so assigning 0 leaves the column non-null and
            ' Cod_EscolaHasValue True.
            SetColumnValue(Columns.Cod_Escola, Value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Cod_EscolaHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Cod_Escola) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column to null; True stores 0 only if the column was null, so an
            ' existing value such as 7 is kept. IsNot binds tighter than Not, so the condition
            ' reads value And (storage Is Nothing).
            Dim storage As Integer? = GetColumnValue(Of Integer?)(Columns.Cod_Escola)
            If Not value Then
                SetColumnValue(Columns.Cod_Escola, Nothing)
            ElseIf value And Not storage IsNot Nothing Then
                SetColumnValue(Columns.Cod_Escola, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Agrup_Id")> _
    Public Property Agrup_Id() As Integer
        Get
            ' Same null-to-0 reading as Cod_Escola; the property is named Agrup_Id while the
            ' database column is "Agrup_ID".
            Dim ret = GetColumnValue(Of Integer?)(Columns.Agrup_Id)
            Return If(ret Is Nothing, CType(Nothing, Integer), CType(ret, Integer))
        End Get
        Set(ByVal Value As Integer)
            SetColumnValue(Columns.Agrup_Id, Value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Agrup_IdHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Agrup_Id) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            ' Same rule as Cod_EscolaHasValue: False clears the column to null, True fills in 0
            ' only when it was null.
            Dim storage As Integer? = GetColumnValue(Of Integer?)(Columns.Agrup_Id)
            If Not value Then
                SetColumnValue(Columns.Agrup_Id, Nothing)
            ElseIf value And Not storage IsNot Nothing Then
                SetColumnValue(Columns.Agrup_Id, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Nome")> _
    Public Property Nome() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nome)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.Nome, Value)
        End Set
    End Property

    <XmlAttribute("Sede")> _
    Public Property Sede() As String
        Get
            Return GetColumnValue(Of String)(Columns.Sede)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.Sede, Value)
        End Set
    End Property

    <XmlAttribute("Freguesia")> _
    Public Property Freguesia() As String
        Get
            Return GetColumnValue(Of String)(Columns.Freguesia)
        End Get
        Set(ByVal Value As String)
            SetColumnValue(Columns.Freguesia, Value)
        End Set
    End Property

    <XmlAttribute("Ilhas")> _
    Public Property Ilhas() As Boolean
        Get
            ' Null reads as False, so an unset flag and a stored False look alike here;
            ' IlhasHasValue distinguishes them.
            Dim ret = GetColumnValue(Of Boolean?)(Columns.Ilhas)
            Return If(ret Is Nothing, CType(Nothing, Boolean), CType(ret, Boolean))
        End Get
        Set(ByVal Value As Boolean)
            SetColumnValue(Columns.Ilhas, Value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property IlhasHasValue() As Boolean
        Get
            Return If(GetColumnValue(Of Boolean?)(Columns.Ilhas) Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            ' False clears the flag to null; True stores False only when it was null, leaving a
            ' stored True or False unchanged.
            Dim storage As Boolean? = GetColumnValue(Of Boolean?)(Columns.Ilhas)
            If Not value Then
                SetColumnValue(Columns.Ilhas, Nothing)
            ElseIf value And Not storage IsNot Nothing Then
                SetColumnValue(Columns.Ilhas, False)
            End If
        End Set
    End Property

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "Many To Many Helpers"

#End Region

#Region "ObjectDataSource support"


    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varCod_Escola As Integer,ByVal varAgrup_Id As Integer,ByVal varNome As String,ByVal varSede As String,ByVal varFreguesia As String,ByVal varIlhas As Boolean)
        ' The parameterless constructor marks the item new, so Save inserts it; the key is left
        ' for the database to generate. Integer and Boolean parameters mean this helper never
        ' stores null in Cod_Escola, Agrup_Id or Ilhas.
        Dim item As New Me_Escola()

        item.Cod_Escola = varCod_Escola
        item.Agrup_Id = varAgrup_Id
        item.Nome = varNome
        item.Sede = varSede
        item.Freguesia = varFreguesia
        item.Ilhas = varIlhas

        ' Inside a web request the save is attributed to the request user's name; outside one, the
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
    Public Shared Sub Update(ByVal varPk_MEEscola As Integer,ByVal varCod_Escola As Integer,ByVal varAgrup_Id As Integer,ByVal varNome As String,ByVal varSede As String,ByVal varFreguesia As String,ByVal varIlhas As Boolean)
        ' A fresh instance is filled rather than the row being loaded first, so every column takes
        ' the passed value; for example varAgrup_Id = 0 writes 0, not null.
        Dim item As New Me_Escola()

        item.Pk_MEEscola = varPk_MEEscola
        item.Cod_Escola = varCod_Escola
        item.Agrup_Id = varAgrup_Id
        item.Nome = varNome
        item.Sede = varSede
        item.Freguesia = varFreguesia
        item.Ilhas = varIlhas
        ' Clearing IsNew makes Save treat the item as the existing row identified by
        ' varPk_MEEscola instead of inserting a new one.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Positional lookup: each index must match the add order in GetTableSchema, so reordering
    ''' those additions changes what these accessors return.
    ''' </summary>
    Public Shared ReadOnly Property Pk_MEEscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Cod_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Agrup_IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property SedeColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property FreguesiaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property IlhasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names used by every GetColumnValue and SetColumnValue call; the
    ''' spelling must match the schema, as Agrup_Id maps to "Agrup_ID".
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A VB structure needs at least one instance member; this field only satisfies that rule,
        ''' since the column names themselves are Shared.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_MEEscola As String = "PK_MEEscola"
        Public Shared Cod_Escola As String = "Cod_Escola"
        Public Shared Agrup_Id As String = "Agrup_ID"
        Public Shared Nome As String = "Nome"
        Public Shared Sede As String = "Sede"
        Public Shared Freguesia As String = "Freguesia"
        Public Shared Ilhas As String = "Ilhas"
    End Structure
#End Region
End Class
End Namespace
