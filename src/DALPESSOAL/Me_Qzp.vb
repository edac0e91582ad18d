' Maps the dbo.ME_QZP table to an ActiveRecord class with one integer identity key and four
' nullable ANSI string columns, and gives it an ActiveList collection type. Every constructor
' first runs SetSQLProps, which builds the table schema once and registers it with the
' SubSonicProviderGalmelioPessoal provider. Only after that are defaults applied or a row loaded.
' The typed properties read and write values through the base class by the names held in the
' Columns structure. The shared Insert and Update helpers fill a fresh record and save it under
' the current user's name, and the typed column accessors depend on the order in which
' GetTableSchema adds columns.
Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlFragment
Imports System.Xml.Serialization


Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the Me_Qzp class.
''' </summary>
<Serializable()> _
Public Class Me_QzpCollection
    Inherits ActiveList(Of Me_Qzp, Me_QzpCollection)
End Class
''' <summary>
''' This is an ActiveRecord class which wraps the ME_QZP table.
''' </summary>
<Serializable()> _
Public Class Me_Qzp
    Inherits ActiveRecord(Of Me_Qzp)
  #Region ".ctors and Default Settings"

    ''' <summary>
    ''' Creates an unsaved record. The schema has to exist before SetDefaults can apply column
    ''' defaults, and MarkNew makes the next Save insert a row instead of updating one.
    ''' </summary>
    Public Sub New()

        SetSQLProps()
        InitSetDefaults()
        MarkNew()

    End Sub
    ''' <summary>
    ''' If useDatabaseDefaults is false, no default values will be applied to the
    ''' object. If it is true, any default values defined in the database schema 
    ''' will be loaded into the object.
    ''' </summary>
    ''' <"useDatabaseDefaults">when false, no default values will be applied to the object.</"useDatabaseDefaults">
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' SetDefaults is not called on this path, so with False the record starts empty. MarkNew
        ' still runs last in either case, so Save will insert.
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Gives the constructors that apply defaults a single shared call to the inherited
    ''' SetDefaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key equals keyID; for example, New Me_Qzp(7) looks up PK_QZP =
    ''' 7. The schema is built first because the lookup needs it.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)

        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)

    End Sub

    ''' <summary>
    ''' Loads by any column. columnName should be one of the database names held in Columns, such as
    ''' "NumeroQZP", and not a property name that differs from it, such as "Qzp" for column "QZP".
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)

        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)

    End Sub

    ''' <summary>
    ''' Every constructor and the Schema property call this first. GetTableSchema's guard makes all
    ''' calls after the first do nothing.
    ''' </summary>
    Protected Shared Sub SetSQLProps()

        GetTableSchema()

    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Goes through the Schema property, so a query can be built before any record has been
    ''' constructed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query

        Return New Query(Schema)

    End Function
    Public Shared ReadOnly Property Schema() As TableSchema.Table

        Get
            ' The schema is built lazily here, so the shared column accessors and CreateQuery work
            ' even when no instance exists yet.
            If BaseSchema Is Nothing Then

                SetSQLProps()

            End If
            Return BaseSchema

        End Get

    End Property

    Private Shared Sub GetTableSchema()

        ' The guard keeps repeated constructor calls from rebuilding the table description or
        ' registering it with the provider a second time.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("ME_QZP", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' Columns are added in the order PK_QZP, CodQZP, QZP, NumeroQZP, CodigoQZP2014. The
            ' typed column accessors index by that order, so inserting a column here shifts every
            ' index after it.
            schema.Columns = New TableSchema.TableColumnCollection
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_Qzp As New TableSchema.TableColumn(schema)
            colvarPk_Qzp.ColumnName = "PK_QZP"
            colvarPk_Qzp.DataType = DbType.Int32
            colvarPk_Qzp.MaxLength = 0
            ' The key is an identity column, so Insert leaves it unset and the database assigns
            ' it.
            colvarPk_Qzp.AutoIncrement = True
            colvarPk_Qzp.IsNullable = False
            colvarPk_Qzp.IsPrimaryKey = True
            colvarPk_Qzp.IsForeignKey = False
            colvarPk_Qzp.IsReadOnly = False
            schema.Columns.Add(colvarPk_Qzp)

            Dim colvarCodQZP As New TableSchema.TableColumn(schema)
            colvarCodQZP.ColumnName = "CodQZP"
            colvarCodQZP.DataType = DbType.AnsiString
            colvarCodQZP.MaxLength = 255
            colvarCodQZP.AutoIncrement = False
            colvarCodQZP.IsNullable = True
            colvarCodQZP.IsPrimaryKey = False
            colvarCodQZP.IsForeignKey = False
            colvarCodQZP.IsReadOnly = False
            schema.Columns.Add(colvarCodQZP)

            Dim colvarQzp As New TableSchema.TableColumn(schema)
            colvarQzp.ColumnName = "QZP"
            colvarQzp.DataType = DbType.AnsiString
            colvarQzp.MaxLength = 255
            colvarQzp.AutoIncrement = False
            colvarQzp.IsNullable = True
            colvarQzp.IsPrimaryKey = False
            colvarQzp.IsForeignKey = False
            colvarQzp.IsReadOnly = False
            schema.Columns.Add(colvarQzp)

            Dim colvarNumeroQZP As New TableSchema.TableColumn(schema)
            colvarNumeroQZP.ColumnName = "NumeroQZP"
            colvarNumeroQZP.DataType = DbType.AnsiString
            colvarNumeroQZP.MaxLength = 50
            colvarNumeroQZP.AutoIncrement = False
            colvarNumeroQZP.IsNullable = True
            colvarNumeroQZP.IsPrimaryKey = False
            colvarNumeroQZP.IsForeignKey = False
            colvarNumeroQZP.IsReadOnly = False
            schema.Columns.Add(colvarNumeroQZP)

            Dim colvarCodigoQZP2014 As New TableSchema.TableColumn(schema)
            colvarCodigoQZP2014.ColumnName = "CodigoQZP2014"
            colvarCodigoQZP2014.DataType = DbType.AnsiString
            colvarCodigoQZP2014.MaxLength = 50
            colvarCodigoQZP2014.AutoIncrement = False
            colvarCodigoQZP2014.IsNullable = True
            colvarCodigoQZP2014.IsPrimaryKey = False
            colvarCodigoQZP2014.IsForeignKey = False
            colvarCodigoQZP2014.IsReadOnly = False
            schema.Columns.Add(colvarCodigoQZP2014)

            ' BaseSchema is stored before registration so that Schema returns this table from now
            ' on. The provider receives the same object under the name ME_QZP.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("ME_QZP", schema)
        End If

    End Sub

#End Region

#Region "Props"
    ''' <summary>
    ''' Each property goes through GetColumnValue and SetColumnValue with a Columns name, so every
    ''' Columns string must match the ColumnName given in GetTableSchema.
    ''' </summary>
    <XmlAttribute("Pk_Qzp")> _
    Public Property Pk_Qzp() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_Qzp)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_Qzp, value)
        End Set
    End Property

    <XmlAttribute("CodQZP")> _
    Public Property CodQZP() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodQZP)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodQZP, value)
        End Set
    End Property

    <XmlAttribute("Qzp")> _
    Public Property Qzp() As String
        Get
            Return GetColumnValue(Of String)(Columns.Qzp)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Qzp, value)
        End Set
    End Property

    <XmlAttribute("NumeroQZP")> _
    Public Property NumeroQZP() As String
        Get
            Return GetColumnValue(Of String)(Columns.NumeroQZP)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NumeroQZP, value)
        End Set
    End Property

    <XmlAttribute("CodigoQZP2014")> _
    Public Property CodigoQZP2014() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodigoQZP2014)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoQZP2014, value)
        End Set
    End Property

#End Region

#Region "ForeignKey Properties"


#End Region

#Region "Methods"

#Region "Insert, Update"

    ''' <summary>
    ''' Builds and saves a new row with the key left for the database to assign. The name passed to
    ''' Save comes from the web request when there is one, and otherwise from the thread's
    ''' principal, so non-web callers work too.
    ''' </summary>
    Public Shared Sub Insert(ByVal varCodQZP As String, ByVal varQzp As String, ByVal varNumeroQZP As String, ByVal varCodigoQZP2014 As String)
        Dim item As New Me_Qzp()

        item.CodQZP = varCodQZP
        item.Qzp = varQzp
        item.NumeroQZP = varNumeroQZP
        item.CodigoQZP2014 = varCodigoQZP2014

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Nothing is read from the database first. A fresh record is filled with all four values from
    ''' the arguments plus the key of the row to change.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Qzp As Integer, ByVal varCodQZP As String, ByVal varQzp As String, ByVal varNumeroQZP As String, ByVal varCodigoQZP2014 As String)
        Dim item As New Me_Qzp()

        item.Pk_Qzp = varPk_Qzp
        item.CodQZP = varCodQZP
        item.Qzp = varQzp
        item.NumeroQZP = varNumeroQZP
        item.CodigoQZP2014 = varCodigoQZP2014

        ' The constructor called MarkNew. Clearing IsNew makes Save treat the record as the
        ' existing row with key varPk_Qzp instead of inserting a new one.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#End Region

#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_QzpColumn() As TableSchema.TableColumn
        Get
            ' Index 0 is PK_QZP because of the add order in GetTableSchema. Reading through Schema
            ' builds the schema on first use.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property CodQZPColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property QzpColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroQZPColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoQZP2014Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure needs at least one instance member, which x provides. Callers
        ''' use only the shared names.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' These strings are the database column names; for example, the Qzp property is stored in
        ''' column "QZP".
        ''' </summary>
        Public Shared Pk_Qzp As String = "PK_QZP"
        Public Shared CodQZP As String = "CodQZP"
        Public Shared Qzp As String = "QZP"
        Public Shared NumeroQZP As String = "NumeroQZP"
        Public Shared CodigoQZP2014 As String = "CodigoQZP2014"
    End Structure

#End Region

End Class
End Namespace
