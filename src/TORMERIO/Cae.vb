' Maps each D_CAE row onto one record object that SubSonic's ActiveRecord base loads, tracks and
' saves; a row holds the key PK_CAE, a description and the nullable FK_DRE. Every constructor
' first builds the table schema, shared by all instances, and registers it with the
' SubSonicProviderIdentificacao provider. This puts column metadata in place before defaults are
' applied or a row is loaded. Typed properties read and write values through the base class by the
' names held in Columns. The shared Insert and Update methods build a record from plain arguments
' and save it under the current user's name.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Common
Imports System.Linq.Expressions
Imports System.Xml.Serialization
Imports SubSonic
Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the D_CAE table.
    ''' </summary>
    <Serializable()> _
    Public Class Cae
        Inherits ActiveRecord(Of Cae)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds an unsaved record in three steps: the schema, then SetDefaults, then MarkNew, so
        ''' that Save inserts rather than updates.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' True applies ForceDefaults in place of SetDefaults, and False runs neither default step;
        ''' the record is marked new either way.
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
        ''' The schema and defaults are set before LoadByKey reads the row whose PK_CAE equals
        ''' keyID.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName is a database column name, such as one of the Columns strings, and
        ''' columnValue is the value LoadByParam looks for.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Constructors and Schema both reach GetTableSchema through this one shared path.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Builds the schema on first read, even if no instance has been created yet.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()

            ' Only the first call builds and registers the schema; every later call does nothing.
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim newSchema As TableSchema.Table = New TableSchema.Table("D_CAE", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                newSchema.Columns = New TableSchema.TableColumnCollection()
                newSchema.SchemaName = "dbo"
                'columns
                Dim colvarPkCae As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                colvarPkCae.ColumnName = "PK_CAE"
                colvarPkCae.DataType = DbType.Int32
                colvarPkCae.MaxLength = 0
                ' PK_CAE is AutoIncrement, so the database assigns it on insert.
                colvarPkCae.AutoIncrement = True
                colvarPkCae.IsNullable = False
                colvarPkCae.IsPrimaryKey = True
                colvarPkCae.IsForeignKey = False
                colvarPkCae.IsReadOnly = False
                ' The Add order fixes the indexes 0, 1 and 2 that the Table Struct properties
                ' return.
                newSchema.Columns.Add(colvarPkCae)

                Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                colvarDescricao.ColumnName = "Descricao"
                colvarDescricao.DataType = DbType.AnsiString
                colvarDescricao.MaxLength = 255
                colvarDescricao.AutoIncrement = False
                colvarDescricao.IsNullable = True
                colvarDescricao.IsPrimaryKey = False
                colvarDescricao.IsForeignKey = False
                colvarDescricao.IsReadOnly = False
                newSchema.Columns.Add(colvarDescricao)

                Dim colvarFkDre As TableSchema.TableColumn = New TableSchema.TableColumn(newSchema)
                colvarFkDre.ColumnName = "FK_DRE"
                colvarFkDre.DataType = DbType.Int32
                colvarFkDre.MaxLength = 0
                colvarFkDre.AutoIncrement = False
                colvarFkDre.IsNullable = True
                colvarFkDre.IsPrimaryKey = False
                colvarFkDre.IsForeignKey = False
                colvarFkDre.IsReadOnly = False
                newSchema.Columns.Add(colvarFkDre)


                BaseSchema = newSchema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_CAE", newSchema)
            End If
        End Sub

        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        <XmlAttribute("Pk_Cae")> _
        Public Property Pk_Cae() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Cae)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_Cae, value)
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

        <XmlAttribute("Fk_Dre")> _
        Public Property Fk_Dre() As Integer
            Get
                ' A NULL FK_DRE reads as 0, so NULL and a stored 0 look the same here;
                ' Fk_DreHasValue tells them apart.
                Dim tempval As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Dre)
                If (Not tempval.HasValue) Then
                    Return 0
                Else
                    Return tempval.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Dre, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_DreHasValue() As Boolean
            Get
                If (GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Dre).HasValue) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' False writes NULL, and True on a NULL column writes 0; True on a column that
                ' already holds a number changes nothing. Example: FK_DRE is NULL and this is set
                ' to True, so the column becomes 0, Fk_Dre returns 0 and this returns True.
                Dim tempval As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Dre)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_Dre, Nothing)
                ElseIf (value And (Not tempval.HasValue)) Then
                    'if the value is true and the existing value in the database is false or DNE
                    ' then set it to some default value. (False.ToString, for example)
                    SetColumnValue(Columns.Fk_Dre, 0)
                End If
            End Set
        End Property
#End Region

#Region "Inline Update Methods"
        ''' <summary>
        ''' Because varFk_Dre is an Integer, this method always writes FK_DRE as a number and never
        ''' as NULL; passing 0 stores 0. PK_CAE is left for the database to assign.
        ''' </summary>
        Public Shared Sub Insert(ByVal varDescricao As String, ByVal varFk_Dre As Integer)
            Dim item As New Cae()
            item.Descricao = varDescricao
            item.Fk_Dre = varFk_Dre

            ' Outside an ASP.NET request HttpContext.Current is Nothing, so the thread's current
            ' principal supplies the user name.
            If (System.Web.HttpContext.Current IsNot Nothing) Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' The record is built from the arguments rather than loaded, so every column is
        ''' overwritten. IsNew = False makes Save update the row keyed by varPk_Cae instead of
        ''' inserting one.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_Cae As Integer, ByVal varDescricao As String, ByVal varFk_Dre As Integer)
            Dim item As New Cae()
            item.Pk_Cae = varPk_Cae
            item.Descricao = varDescricao
            item.Fk_Dre = varFk_Dre
            item.IsNew = False

            If (System.Web.HttpContext.Current IsNot Nothing) Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Table Struct"
        Public Shared ReadOnly Property Pk_CaeColumn() As TableSchema.TableColumn
            Get
                ' The lookup is by index, so it depends on the Add order in GetTableSchema.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DreColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property


#End Region

#Region "Columns Struct"
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, and this field
            ''' provides it; the Shared strings are the database column names passed to
            ''' GetColumnValue and SetColumnValue.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_Cae As String = "PK_CAE"
            Public Shared Descricao As String = "Descricao"
            Public Shared Fk_Dre As String = "FK_DRE"
        End Structure

#End Region

    End Class

End Namespace
