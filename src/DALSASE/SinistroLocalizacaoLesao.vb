' Maps one row of the dbo.SE_SinistroLocalizacaoLesao table to a SubSonic ActiveRecord object.
' GetTableSchema builds the shared table schema once, stores it in BaseSchema and registers it
' with the SubSonicProviderGallerex provider. Every constructor calls SetSQLProps first, so the
' schema exists before any column is read or written. Instance properties read and write values by
' the names in the Columns structure, and the typed column accessors return schema columns by
' position. The shared Insert and Update helpers build a record from their arguments and save it
' under the current user's name, and SinistroRecords loads the Sinistro rows that point at this
' record's key.
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization


Namespace LorroTix.DALSASE
''' <summary>
''' This is an ActiveRecord class which wraps the SE_SinistroLocalizacaoLesao table.
''' </summary>
<Serializable()> _
Public Class SinistroLocalizacaoLesao
    Inherits ActiveRecord(Of SinistroLocalizacaoLesao)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved record with the values from SetDefaults applied; MarkNew makes the next
    ''' Save an insert rather than an update.
    ''' </summary>
    Public Sub New()


        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With useDatabaseDefaults False no defaults are applied at all, because this path never calls
    ''' InitSetDefaults; with True ForceDefaults is used instead.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)

        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()

        End If

        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()

    End Sub

    ''' <summary>
    ''' Loads the row whose primary key equals keyID; defaults are set first and then overwritten by
    ''' the loaded values.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)

        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by any column, for example New SinistroLocalizacaoLesao(Columns.LocalizacaoLesao,
    ''' someText); columnName should be one of the names in Columns.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)

        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor and the Schema property call this first, because column access depends on
    ''' the shared schema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()

        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on first use, so shared members such as CreateQuery and the typed column
    ''' accessors work before any instance exists.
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

        ' The schema is built only while it is not yet initialized, so the column order below is
        ' fixed; the typed column properties read it by index 0 to 6, and inserting or reordering
        ' a column here shifts them.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("SE_SinistroLocalizacaoLesao", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_SinistroLocalizacaoLesao As New TableSchema.TableColumn(schema)
            colvarPk_SinistroLocalizacaoLesao.ColumnName = "Pk_SinistroLocalizacaoLesao"
            colvarPk_SinistroLocalizacaoLesao.DataType = DbType.Int32
            colvarPk_SinistroLocalizacaoLesao.MaxLength = 0
            ' AutoIncrement on the primary key means the database supplies the key on insert,
            ' which is why Insert below never sets Pk_SinistroLocalizacaoLesao.
            colvarPk_SinistroLocalizacaoLesao.AutoIncrement = True
            colvarPk_SinistroLocalizacaoLesao.IsNullable = False
            colvarPk_SinistroLocalizacaoLesao.IsPrimaryKey = True
            colvarPk_SinistroLocalizacaoLesao.IsForeignKey = False
            colvarPk_SinistroLocalizacaoLesao.IsReadOnly = False

            schema.Columns.Add(colvarPk_SinistroLocalizacaoLesao)

            Dim colvarLocalizacaoLesao As New TableSchema.TableColumn(schema)
            colvarLocalizacaoLesao.ColumnName = "LocalizacaoLesao"
            colvarLocalizacaoLesao.DataType = DbType.AnsiString
            ' Length limit of the ansi string column; this class does not shorten a longer
            ' LocalizacaoLesao before saving.
            colvarLocalizacaoLesao.MaxLength = 200
            colvarLocalizacaoLesao.AutoIncrement = False
            colvarLocalizacaoLesao.IsNullable = False
            colvarLocalizacaoLesao.IsPrimaryKey = False
            colvarLocalizacaoLesao.IsForeignKey = False
            colvarLocalizacaoLesao.IsReadOnly = False

            schema.Columns.Add(colvarLocalizacaoLesao)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = False
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            ' Database default expression for CreatedOn; ModifiedOn below uses the same one.
            colvarCreatedOn.DefaultSetting = "(getdate())"
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = False
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            colvarModifiedOn.DefaultSetting = "(getdate())"
            schema.Columns.Add(colvarModifiedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            schema.Columns.Add(colvarModifiedBy)

            Dim colvarCodME As New TableSchema.TableColumn(schema)
            colvarCodME.ColumnName = "CodME"
            colvarCodME.DataType = DbType.Int32
            colvarCodME.MaxLength = 0
            colvarCodME.AutoIncrement = False
            ' CodME is the only nullable integer column, which is why its property maps null to 0
            ' and has the companion CodMEHasValue property.
            colvarCodME.IsNullable = True
            colvarCodME.IsPrimaryKey = False
            colvarCodME.IsForeignKey = False
            colvarCodME.IsReadOnly = False

            schema.Columns.Add(colvarCodME)

            ' BaseSchema is assigned before registration, and the provider name used to register
            ' must stay the same as the one passed to DataService.GetInstance above.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("SE_SinistroLocalizacaoLesao", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Returns a new query bound to this table's schema; each call gives a separate query object.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    <XmlAttribute("Pk_SinistroLocalizacaoLesao")> _
    Public Property Pk_SinistroLocalizacaoLesao As Integer

        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_SinistroLocalizacaoLesao)
        End Get


        Set(ByVal value As Integer)

            SetColumnValue(Columns.Pk_SinistroLocalizacaoLesao, value)
        End Set

    End Property

    <XmlAttribute("LocalizacaoLesao")> _
    Public Property LocalizacaoLesao As String

        Get
            Return GetColumnValue(Of String)(Columns.LocalizacaoLesao)
        End Get


        Set(ByVal value As String)

            SetColumnValue(Columns.LocalizacaoLesao, value)
        End Set

    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As Date

        Get
            Return GetColumnValue(Of Date)(Columns.CreatedOn)
        End Get


        Set(ByVal value As Date)

            SetColumnValue(Columns.CreatedOn, value)
        End Set

    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As Date

        Get
            Return GetColumnValue(Of Date)(Columns.ModifiedOn)
        End Get


        Set(ByVal value As Date)

            SetColumnValue(Columns.ModifiedOn, value)
        End Set

    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String

        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get


        Set(ByVal value As String)

            SetColumnValue(Columns.CreatedBy, value)
        End Set

    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy As String

        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get


        Set(ByVal value As String)

            SetColumnValue(Columns.ModifiedBy, value)
        End Set

    End Property

    <XmlAttribute("CodME")> _
    Public Property CodME As Integer

        Get
            ' A null CodME reads as 0, so 0 cannot tell a stored zero from a missing value;
            ' CodMEHasValue makes that distinction.
            Dim ret As Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodME)
            Return If(ret.HasValue, ret.Value, 0)
        End Get


        Set(ByVal value As Integer)

            SetColumnValue(Columns.CodME, value)
        End Set

    End Property

    ''' <summary>
    ''' Excluded from XML serialization, so only the CodME attribute is written.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CodMEHasValue() As Boolean

        Get
            Dim val = GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodME)
            Return If(val.HasValue, True, False)
        End Get


        Set(ByVal value As Boolean)

            ' HasValue=False stores Nothing; HasValue=True on a null column stores 0;
            ' HasValue=True when CodME is already 7 leaves the 7 unchanged.
            Dim val = GetColumnValue(Of System.Nullable(Of Integer))(Columns.CodME)
            If (Not value) Then
                SetColumnValue(Columns.CodME, Nothing)
            ElseIf (value And (Not val.HasValue)) Then
                SetColumnValue(Columns.CodME, CType(0, Integer))
            End If
        End Set

    End Property

#End Region

#Region "ForeignKey Properties"

    Public Function SinistroRecords() As SinistroCollection

        ' Runs a new query on every call and loads every Sinistro whose
        ' Fk_SinistroLocalizacaoLesao_Sinistro equals this record's Pk_SinistroLocalizacaoLesao.
        Return New SinistroCollection().Where(Sinistro.Columns.Fk_SinistroLocalizacaoLesao_Sinistro, Pk_SinistroLocalizacaoLesao).Load()
    End Function


#End Region

#Region "Methods"
    ''' <summary>
    ''' Creates and saves a new row without reading anything first; the generated key is not
    ''' returned to the caller.
    ''' </summary>
    Public Shared Sub Insert(ByVal varLocalizacaoLesao As String, ByVal varCreatedOn As Date, ByVal varModifiedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedBy As String, ByVal varCodME As Integer)

        Dim item As New SinistroLocalizacaoLesao()

        item.LocalizacaoLesao = varLocalizacaoLesao
        item.CreatedOn = varCreatedOn
        item.ModifiedOn = varModifiedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedBy = varModifiedBy
        item.CodME = varCodME

        ' Inside a web request the name passed to Save comes from the HTTP user; otherwise it
        ' comes from the current thread's principal.
        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row identified by varPk_SinistroLocalizacaoLesao without
    ''' reading the row first, so callers must pass all values, including CreatedOn and CreatedBy.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_SinistroLocalizacaoLesao As Integer, ByVal varLocalizacaoLesao As String, ByVal varCreatedOn As Date, ByVal varModifiedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedBy As String, ByVal varCodME As Integer)

        Dim item As New SinistroLocalizacaoLesao()

        item.Pk_SinistroLocalizacaoLesao = varPk_SinistroLocalizacaoLesao
        item.LocalizacaoLesao = varLocalizacaoLesao
        item.CreatedOn = varCreatedOn
        item.ModifiedOn = varModifiedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedBy = varModifiedBy
        item.CodME = varCodME

        ' Marks the object as already stored so that Save updates the existing row instead of
        ' inserting a new one.
        item.IsNew = False

        If (System.Web.HttpContext.Current IsNot Nothing) Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Index 0 depends on Pk_SinistroLocalizacaoLesao being the first column added in
    ''' GetTableSchema; the accessors below follow the same order up to CodME at 6.
    ''' </summary>
    Public Shared ReadOnly Property Pk_SinistroLocalizacaoLesaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property LocalizacaoLesaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property CodMEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property


#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Column names as strings, used by the properties above when reading and writing values.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance field; callers use only the
        ''' shared names below.
        ''' </summary>
        Dim x As Integer

        Public Shared Pk_SinistroLocalizacaoLesao As String = "Pk_SinistroLocalizacaoLesao"
        Public Shared LocalizacaoLesao As String = "LocalizacaoLesao"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared CodME As String = "CodME"

    End Structure


#End Region

    Public Sub SetPKValues()



    End Sub

    ''' <summary>
    ''' Saves only this record; the related Sinistro rows returned by SinistroRecords are not saved
    ''' here.
    ''' </summary>
    Public Sub DeepSave()
        Save()

    End Sub

End Class
End Namespace
