' Maps one row of the DocumentosProjectoFSE table, reached through the SubSonicProviderImagens
' provider, to a SubSonic ActiveRecord holding a project reference, a designation, file bytes and
' a file name. Constructors build the shared schema once before marking the record new or loading
' it by key or column, since every column access goes through that schema. Properties read and
' write values by the names in Columns, and Fk_ProjectoHasValue exposes the null state that
' Fk_Projecto hides behind 0. Shared Insert and Update fill a detached record and save it under
' the current user's name.
Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS
''' <summary>
''' An ActiveRecord class which wraps the DocumentosProjectoFSE table.
''' </summary>
<Serializable()> _
Public Class DocumentosProjectoFSE
    Inherits ActiveRecord(Of DocumentosProjectoFSE)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Schema first, then SetDefaults, then MarkNew, so a later Save inserts a row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' ForceDefaults replaces SetDefaults only when useDatabaseDefaults is True. With False, no
    ''' defaults are applied before the record is marked new.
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
    ''' Applies defaults, then fills the record through LoadByKey from the row whose primary key is
    ''' keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads through LoadByParam using a column name, best taken from Columns, and the value to
    ''' match.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema Accessor"

    ''' <summary>
    ''' Shared entry point to the schema. The first access builds it while BaseSchema is Nothing, so
    ''' CreateQuery and the Column helpers need no instance.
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
    ''' Runs its body only while IsSchemaInitialized is False. It defines five columns in a fixed
    ''' order, publishes them as BaseSchema and registers the schema with the provider under the
    ''' table name.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("DocumentosProjectoFSE", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkDocumentosProjectoFse As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' This key column name uses the Pk_ spelling, which equals the property name exactly,
            ' unlike FK_Projecto below.
            colvarPkDocumentosProjectoFse.ColumnName = "Pk_DocumentosProjectoFSE"
            colvarPkDocumentosProjectoFse.DataType = DbType.Int32
            colvarPkDocumentosProjectoFse.MaxLength = 0
            ' Database-generated key, so Insert leaves it unset and Update takes it as an
            ' argument.
            colvarPkDocumentosProjectoFse.AutoIncrement = True
            colvarPkDocumentosProjectoFse.IsNullable = False
            colvarPkDocumentosProjectoFse.IsPrimaryKey = True
            colvarPkDocumentosProjectoFse.IsForeignKey = False
            colvarPkDocumentosProjectoFse.IsReadOnly = False
            schema.Columns.Add(colvarPkDocumentosProjectoFse)

            Dim colvarFkProjecto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkProjecto.ColumnName = "FK_Projecto"
            colvarFkProjecto.DataType = DbType.Int32
            colvarFkProjecto.MaxLength = 0
            colvarFkProjecto.AutoIncrement = False
            colvarFkProjecto.IsNullable = True
            colvarFkProjecto.IsPrimaryKey = False
            colvarFkProjecto.IsForeignKey = False
            colvarFkProjecto.IsReadOnly = False
            schema.Columns.Add(colvarFkProjecto)

            Dim colvarDesignacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDesignacao.ColumnName = "Designacao"
            colvarDesignacao.DataType = DbType.AnsiString
            ' Designacao and NomeFicheiro both allow up to 500 non-Unicode characters.
            colvarDesignacao.MaxLength = 500
            colvarDesignacao.AutoIncrement = False
            colvarDesignacao.IsNullable = True
            colvarDesignacao.IsPrimaryKey = False
            colvarDesignacao.IsForeignKey = False
            colvarDesignacao.IsReadOnly = False
            schema.Columns.Add(colvarDesignacao)

            Dim colvarDocumento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDocumento.ColumnName = "Documento"
            colvarDocumento.DataType = DbType.Binary
            ' Integer.MaxValue as the declared length of the binary file content.
            colvarDocumento.MaxLength = 2147483647
            colvarDocumento.AutoIncrement = False
            colvarDocumento.IsNullable = True
            colvarDocumento.IsPrimaryKey = False
            colvarDocumento.IsForeignKey = False
            colvarDocumento.IsReadOnly = False
            schema.Columns.Add(colvarDocumento)

            Dim colvarNomeFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNomeFicheiro.ColumnName = "NomeFicheiro"
            colvarNomeFicheiro.DataType = DbType.AnsiString
            colvarNomeFicheiro.MaxLength = 500
            colvarNomeFicheiro.AutoIncrement = False
            colvarNomeFicheiro.IsNullable = True
            colvarNomeFicheiro.IsPrimaryKey = False
            colvarNomeFicheiro.IsForeignKey = False
            colvarNomeFicheiro.IsReadOnly = False
            schema.Columns.Add(colvarNomeFicheiro)

            ' Assigned before registration so the Schema getter finds it without rebuilding.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderImagens").AddSchema("DocumentosProjectoFSE", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"

    ''' <summary>
    ''' Returns a new Query bound to this table's schema, built on demand by Schema.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Properties"

    <XmlAttribute("Pk_DocumentosProjectoFSE")> _
    Public Property Pk_DocumentosProjectoFSE() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_DocumentosProjectoFSE)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_DocumentosProjectoFSE, value)
        End Set
    End Property

    <XmlAttribute("Fk_Projecto")> _
    Public Property Fk_Projecto() As Integer
        Get
            ' A null FK_Projecto reads as 0, so a caller that must tell null from 0 checks
            ' Fk_ProjectoHasValue.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Projecto), 0)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Projecto, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_ProjectoHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Integer?)(Columns.Fk_Projecto) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' False stores null. True stores 0 only when the column is null, so an existing value
            ' such as 7 is kept.
            Dim hasValue As Boolean = Not GetColumnValue(Of Integer?)(Columns.Fk_Projecto) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Fk_Projecto, Nothing)
            ElseIf value And Not hasValue Then
                SetColumnValue(Columns.Fk_Projecto, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Designacao")> _
    Public Property Designacao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Designacao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Designacao, value)
        End Set
    End Property

    <XmlAttribute("Documento")> _
    Public Property Documento() As Byte()
        Get
            ' Returns Nothing when the Documento column is null.
            Return GetColumnValue(Of Byte())(Columns.Documento)
        End Get
        Set(ByVal value As Byte())
            SetColumnValue(Columns.Documento, value)
        End Set
    End Property

    <XmlAttribute("NomeFicheiro")> _
    Public Property NomeFicheiro() As String
        Get
            Return GetColumnValue(Of String)(Columns.NomeFicheiro)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NomeFicheiro, value)
        End Set
    End Property

#End Region

#Region "Constructors"

#End Region

#Region "Methods"

    ''' <summary>
    ''' Saves a new row with every column except the auto-increment key. Fk_Projecto always gets a
    ''' value here, so this path never stores a null project reference.
    ''' </summary>
    Public Shared Sub Insert(varFk_Projecto As Integer, varDesignacao As String, varDocumento As Byte(), varNomeFicheiro As String)
        Dim item As New DocumentosProjectoFSE()
        item.Fk_Projecto = varFk_Projecto
        item.Designacao = varDesignacao
        item.Documento = varDocumento
        item.NomeFicheiro = varNomeFicheiro
        ' Takes the user name from the current web request when HttpContext.Current exists, and
        ' otherwise from the thread's principal.
        If (HttpContext.Current IsNot Nothing) Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Fills a record for the row identified by varPk_DocumentosProjectoFSE without loading it
    ''' first; every column is assigned from the arguments. IsNew False makes Save update rather
    ''' than insert.
    ''' </summary>
    Public Shared Sub Update(varPk_DocumentosProjectoFSE As Integer, varFk_Projecto As Integer, varDesignacao As String, varDocumento As Byte(), varNomeFicheiro As String)
        Dim item As New DocumentosProjectoFSE()
        item.Pk_DocumentosProjectoFSE = varPk_DocumentosProjectoFSE
        item.Fk_Projecto = varFk_Projecto
        item.Designacao = varDesignacao
        item.Documento = varDocumento
        item.NomeFicheiro = varNomeFicheiro
        item.IsNew = False
        If (HttpContext.Current IsNot Nothing) Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Foreign Keys"

#End Region
#Region "Helpers"
    ''' <summary>
    ''' Indexes 0 to 4 follow the Add order in GetTableSchema; reordering those calls changes which
    ''' column each helper returns.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DocumentosProjectoFSEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_ProjectoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    Public Shared ReadOnly Property DocumentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    Public Shared ReadOnly Property NomeFicheiroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
#Region "Columns Struct"
    ''' <summary>
    ''' Database column names used by the properties. Matching them to property names needs case to
    ''' be ignored, as FK_Projecto differs from Fk_Projecto.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' Present because a Visual Basic structure needs at least one instance member, and Shared
        ''' fields do not count.
        ''' </summary>
        Public x As Integer
        Public Shared Pk_DocumentosProjectoFSE As String = "Pk_DocumentosProjectoFSE"
        Public Shared Fk_Projecto As String = "FK_Projecto"
        Public Shared Designacao As String = "Designacao"
        Public Shared Documento As String = "Documento"
        Public Shared NomeFicheiro As String = "NomeFicheiro"
    End Structure
#End Region

#End Region

End Class


End Namespace
