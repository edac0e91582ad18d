' Maps rows of the D_TempoLectivo table onto a SubSonic ActiveRecord. The table has two columns:
' an auto-increment integer key and a nullable text description of up to 50 characters. Every
' constructor first builds or reuses the shared table schema, so the column list exists before any
' value is read or written. The properties read and write through the base class's column store,
' using the column names held in the Columns structure. The shared Insert and Update helpers fill
' a fresh instance and save it under the current user's name.
Option Strict On
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlQuery
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the D_TempoLectivo table.
    ''' </summary>
    <Serializable()> _
    Public Class TempoLectivo
        Inherits ActiveRecord(Of TempoLectivo)

#Region " Constructors "

        ''' <summary>
        ''' Builds an unsaved record in three steps: the schema first, because SetDefaults needs its
        ''' columns, then the defaults, then MarkNew so that a later Save inserts.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one skips SetDefaults. It applies
        ''' ForceDefaults only when the flag is True, so passing False leaves the record with no
        ''' defaults at all.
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
        ''' Loads an existing row by its primary key. MarkNew is not called here, so the record
        ''' keeps whatever state LoadByKey leaves it in.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region " Schema and Query Accessor  "

        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' The first reader that finds BaseSchema empty builds it. Later callers get the same
        ''' shared table.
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
        ''' The IsSchemaInitialized guard keeps the repeated calls from every constructor cheap.
        ''' Only the first call builds the table and registers it with the
        ''' "SubSonicProviderEnsinoBasico" provider.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tbl As TableSchema.Table = New TableSchema.Table("D_TempoLectivo", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                tbl.Columns = New TableSchema.TableColumnCollection()
                tbl.SchemaName = "dbo"
                '[PK_TempoLectivo]
                Dim colvarPkTempoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarPkTempoLectivo.ColumnName = "PK_TempoLectivo"
                colvarPkTempoLectivo.DataType = DbType.Int32
                colvarPkTempoLectivo.MaxLength = 0
                colvarPkTempoLectivo.AutoIncrement = True
                colvarPkTempoLectivo.IsNullable = False
                colvarPkTempoLectivo.IsPrimaryKey = True
                colvarPkTempoLectivo.IsForeignKey = False
                colvarPkTempoLectivo.IsReadOnly = False
                ' The order of the Add calls fixes the indexes used by Pk_TempoLectivoColumn (0)
                ' and DescricaoColumn (1). Adding a column ahead of these would shift both.
                tbl.Columns.Add(colvarPkTempoLectivo)
                '[Descricao]
                Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarDescricao.ColumnName = "Descricao"
                colvarDescricao.DataType = DbType.AnsiString
                colvarDescricao.MaxLength = 50
                colvarDescricao.AutoIncrement = False
                colvarDescricao.IsNullable = True
                colvarDescricao.IsPrimaryKey = False
                colvarDescricao.IsForeignKey = False
                colvarDescricao.IsReadOnly = False
                tbl.Columns.Add(colvarDescricao)

                BaseSchema = tbl
                'Add this TableSchema to the Master
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_TempoLectivo", tbl)
            End If
        End Sub

        Public Shared Function CreateQuery() As Query
            Return New Query(TempoLectivo.Schema)
        End Function

#End Region

#Region " Props "

        ''' <summary>
        ''' The XML attribute uses the property spelling Pk_TempoLectivo, while the column string in
        ''' Columns is "PK_TempoLectivo".
        ''' </summary>
        <XmlAttribute("Pk_TempoLectivo")> _
        Public Property Pk_TempoLectivo() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_TempoLectivo)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_TempoLectivo, value)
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


#End Region

#Region " ForeignKey Properties "


#End Region

#Region " ForeignKey Setters "


#End Region

#Region " ForeignKey Getters "


#End Region

#Region " Foreign key Setter "


#End Region

#Region " Foreign Key Getter "


#End Region

#Region " Many To Many Helpers "


#End Region

#Region " ObjectDataSource support "

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varDescricao As String)
            ' The new instance is marked new, so Save inserts it. The key is never assigned, which
            ' leaves the auto-increment value to the database.
            Dim item As New TempoLectivo()

            item.Descricao = varDescricao

            ' Saves under the web request's user name when there is an HTTP context, and under the
            ' thread principal's name otherwise.
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_TempoLectivo As Integer, ByVal varDescricao As String)
            ' Nothing is read from the database first. A blank instance gets the key and the
            ' description, and IsNew = False makes Save treat it as an existing row.
            Dim item As New TempoLectivo()

            item.Pk_TempoLectivo = varPk_TempoLectivo
            item.Descricao = varDescricao
            item.IsNew = False

            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region " Columns Struct "
        ''' <summary>
        ''' Index 0 relies on the primary key being the first column added in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_TempoLectivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Structure Columns
            Public Shared Pk_TempoLectivo As String = "PK_TempoLectivo"
            Public Shared Descricao As String = "Descricao"

            Public x As Integer
        End Structure

#End Region


    End Class
End Namespace
