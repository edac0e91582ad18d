' Maps rows of the FicheirosPortfolioAluno table, reached through the SubSonicProviderImagens
' provider, onto an ActiveRecord object. The first constructor call or Schema access builds the
' column list once, stores it as the shared BaseSchema and registers it with the provider. After
' that, every property reads or writes its value through GetColumnValue and SetColumnValue, keyed
' by the database column names held in Columns. Nullable integer and date columns appear as plain
' values with a fallback, and each has a HasValue companion that tells a real value from that
' fallback. The shared Insert and Update build a fresh record, copy every argument onto it and
' call Save with the current user's name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS
''' <summary>
''' This is an ActiveRecord class which wraps the FicheirosPortfolioAluno table.
''' </summary>
<Serializable()> _
Public Class FicheirosPortfolioAluno
    Inherits ActiveRecord(Of FicheirosPortfolioAluno)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Constructor for a new row. The schema is built first so SetDefaults and MarkNew work against
    ''' a known column list, and the record is flagged new so that Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With True, ForceDefaults applies the database defaults. With False no defaults are applied
    ''' at all, because SetDefaults is not called on this path. In both cases the record is marked
    ''' new.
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
    ''' Loads an existing row by primary key. The schema is set up before LoadByKey so the key
    ''' column is known.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row whose column, given by its database name such as Columns.NomeFicheiro, equals
    ''' the value.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first. It only delegates to GetTableSchema, which does nothing
    ''' once the schema exists.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema on first access from shared code, so the column accessors and CreateQuery
    ''' work before any instance exists.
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
    ''' Runs the build only while IsSchemaInitialized is false, so repeated constructor calls reuse
    ''' the one shared table definition.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("FicheirosPortfolioAluno", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
            ' Columns are added in a fixed order. The index accessors such as DescricaoColumn rely
            ' on that order, so adding or moving a column here means updating them too.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPkFicheirosPortfolioAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarPkFicheirosPortfolioAluno.ColumnName = "PK_FicheirosPortfolioAluno"
            colvarPkFicheirosPortfolioAluno.DataType = DbType.Int32
            colvarPkFicheirosPortfolioAluno.MaxLength = 0
            ' The database generates the key, so Insert never assigns it.
            colvarPkFicheirosPortfolioAluno.AutoIncrement = True
            colvarPkFicheirosPortfolioAluno.IsNullable = False
            colvarPkFicheirosPortfolioAluno.IsPrimaryKey = True
            colvarPkFicheirosPortfolioAluno.IsForeignKey = False
            colvarPkFicheirosPortfolioAluno.IsReadOnly = False

            schemaTable.Columns.Add(colvarPkFicheirosPortfolioAluno)

            Dim colvarFkPortfolioAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFkPortfolioAluno.ColumnName = "FK_PortfolioAluno"
            colvarFkPortfolioAluno.DataType = DbType.Int32
            colvarFkPortfolioAluno.MaxLength = 0
            colvarFkPortfolioAluno.AutoIncrement = False
            ' Nullable, which is why its property goes through Nullable(Of Integer) and has a
            ' HasValue companion.
            colvarFkPortfolioAluno.IsNullable = True
            colvarFkPortfolioAluno.IsPrimaryKey = False
            ' Declared here as a plain column, not as a foreign key.
            colvarFkPortfolioAluno.IsForeignKey = False
            colvarFkPortfolioAluno.IsReadOnly = False

            schemaTable.Columns.Add(colvarFkPortfolioAluno)

            Dim colvarNomeFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNomeFicheiro.ColumnName = "NomeFicheiro"
            colvarNomeFicheiro.DataType = DbType.AnsiString
            ' The AnsiString lengths are 255 for the file name, 500 for the description and 50 for
            ' each user name column.
            colvarNomeFicheiro.MaxLength = 255
            colvarNomeFicheiro.AutoIncrement = False
            colvarNomeFicheiro.IsNullable = True
            colvarNomeFicheiro.IsPrimaryKey = False
            colvarNomeFicheiro.IsForeignKey = False
            colvarNomeFicheiro.IsReadOnly = False

            schemaTable.Columns.Add(colvarNomeFicheiro)

            Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarDescricao.ColumnName = "Descricao"
            colvarDescricao.DataType = DbType.AnsiString
            colvarDescricao.MaxLength = 500
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False

            schemaTable.Columns.Add(colvarDescricao)

            Dim colvarFicheiros As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFicheiros.ColumnName = "Ficheiros"
            ' The file content is held as bytes in this column of the row.
            colvarFicheiros.DataType = DbType.Binary
            colvarFicheiros.MaxLength = -1
            colvarFicheiros.AutoIncrement = False
            colvarFicheiros.IsNullable = True
            colvarFicheiros.IsPrimaryKey = False
            colvarFicheiros.IsForeignKey = False
            colvarFicheiros.IsReadOnly = False

            schemaTable.Columns.Add(colvarFicheiros)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False

            schemaTable.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False

            schemaTable.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False

            schemaTable.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            schemaTable.Columns.Add(colvarModifiedBy)

            ' Assigned before registration so that Schema returns this finished table from now on.
            BaseSchema = schemaTable
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderImagens").AddSchema("FicheirosPortfolioAluno", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Returns a SubSonic Query bound to this table's schema, building the schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    ''' <summary>
    ''' Attribute names in XML follow the property names, not the database column names, for example
    ''' Pk_ rather than PK_.
    ''' </summary>
    <XmlAttribute("Pk_FicheirosPortfolioAluno")> _
    Public Property Pk_FicheirosPortfolioAluno() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_FicheirosPortfolioAluno)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_FicheirosPortfolioAluno, value)
        End Set
    End Property

    <XmlAttribute("Fk_PortfolioAluno")> _
    Public Property Fk_PortfolioAluno() As Integer
        Get
            ' A database null reads as 0, so 0 alone cannot tell null from a stored zero. Check
            ' Fk_PortfolioAlunoHasValue to tell them apart.
            Dim temp = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PortfolioAluno)
            If temp.HasValue Then
                Return temp.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_PortfolioAluno, value)
        End Set
    End Property

    ''' <summary>
    ''' Marked XmlIgnore, so XML output carries only the fallback value from Fk_PortfolioAluno and
    ''' not the null state.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_PortfolioAlunoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PortfolioAluno).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes null. Setting True writes 0 only when the column is null and
            ' leaves a stored value alone. For example, a stored 7 stays 7, while a null becomes
            ' 0.
            Dim nullValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_PortfolioAluno)
            If Value = False Then
                SetColumnValue(Columns.Fk_PortfolioAluno, Nothing)
            ElseIf Value = True And (Not nullValue.HasValue) Then
                SetColumnValue(Columns.Fk_PortfolioAluno, 0)
            End If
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

    <XmlAttribute("Descricao")> _
    Public Property Descricao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlSerializer writes a Byte() attribute as base64 text, so the whole file content ends up in
    ''' this one attribute.
    ''' </summary>
    <XmlAttribute("Ficheiros")> _
    Public Property Ficheiros() As Byte()
        Get
            Return GetColumnValue(Of Byte())(Columns.Ficheiros)
        End Get
        Set(ByVal value As Byte())
            SetColumnValue(Columns.Ficheiros, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null date reads as 1 January 1900. Use CreatedOnHasValue to tell a real null from
            ' that date.
            Dim temp = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If temp.HasValue Then
                Return temp.Value
            Else
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Follows the same pattern as the integer case. False stores null, and True stores 1
            ' January 1900 only when the column is null.
            Dim nullValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Value = False Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf Value = True And (Not nullValue.HasValue) Then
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
            ' A null reads as 1 January 1900, the same fallback as CreatedOn.
            Dim temp = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If temp.HasValue Then
                Return temp.Value
            Else
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            ' False clears the column. True fills in 1 January 1900 only where the column is null,
            ' so an existing date is kept.
            Dim nullValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Value = False Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf Value = True And (Not nullValue.HasValue) Then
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

#Region "Inserts and Updates"

    ''' <summary>
    ''' Builds a new record and leaves the auto-increment key to the database. Every column is
    ''' written from the arguments, so this path cannot store null in FK_PortfolioAluno or in either
    ''' date column.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_PortfolioAluno As Integer, ByVal varNomeFicheiro As String, ByVal varDescricao As String, ByVal varFicheiros As Byte(), ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim objFicheirosPortfolioAluno As New FicheirosPortfolioAluno()

        objFicheirosPortfolioAluno.Fk_PortfolioAluno = varFk_PortfolioAluno
        objFicheirosPortfolioAluno.NomeFicheiro = varNomeFicheiro
        objFicheirosPortfolioAluno.Descricao = varDescricao
        objFicheirosPortfolioAluno.Ficheiros = varFicheiros
        objFicheirosPortfolioAluno.CreatedOn = varCreatedOn
        objFicheirosPortfolioAluno.CreatedBy = varCreatedBy
        objFicheirosPortfolioAluno.ModifiedOn = varModifiedOn
        objFicheirosPortfolioAluno.ModifiedBy = varModifiedBy

        ' Save receives the caller's name. Inside a web request it comes from the request's user;
        ' otherwise it comes from the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            objFicheirosPortfolioAluno.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            objFicheirosPortfolioAluno.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Every column is assigned from the arguments, so a caller changing one field must still pass
    ''' the current values of all the others.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_FicheirosPortfolioAluno As Integer, ByVal varFk_PortfolioAluno As Integer, ByVal varNomeFicheiro As String, ByVal varDescricao As String, ByVal varFicheiros As Byte(), ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim objFicheirosPortfolioAluno As New FicheirosPortfolioAluno()

        objFicheirosPortfolioAluno.Pk_FicheirosPortfolioAluno = varPk_FicheirosPortfolioAluno
        objFicheirosPortfolioAluno.Fk_PortfolioAluno = varFk_PortfolioAluno
        objFicheirosPortfolioAluno.NomeFicheiro = varNomeFicheiro
        objFicheirosPortfolioAluno.Descricao = varDescricao
        objFicheirosPortfolioAluno.Ficheiros = varFicheiros
        objFicheirosPortfolioAluno.CreatedOn = varCreatedOn
        objFicheirosPortfolioAluno.CreatedBy = varCreatedBy
        objFicheirosPortfolioAluno.ModifiedOn = varModifiedOn
        objFicheirosPortfolioAluno.ModifiedBy = varModifiedBy
        ' Clearing IsNew makes Save update the row that has the given key instead of inserting a
        ' new one. The row is not loaded first.
        objFicheirosPortfolioAluno.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            objFicheirosPortfolioAluno.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            objFicheirosPortfolioAluno.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Table Columns Struct"

    ''' <summary>
    ''' Index 0 matches the first column added in GetTableSchema. Each accessor below follows that
    ''' same order, up to index 8 for ModifiedBy.
    ''' </summary>
    Public Shared ReadOnly property Pk_FicheirosPortfolioAlunoColumn As TableSchema.TableColumn
      Get
        Return Schema.Columns(0)
      End Get
    End Property

    Public Shared ReadOnly property Fk_PortfolioAlunoColumn As TableSchema.TableColumn
      Get
        Return Schema.Columns(1)
      End Get
    End Property

    Public Shared ReadOnly property NomeFicheiroColumn As TableSchema.TableColumn
      Get
        Return Schema.Columns(2)
      End Get
    End Property

    Public Shared ReadOnly property DescricaoColumn As TableSchema.TableColumn
      Get
        Return Schema.Columns(3)
      End Get
    End Property

    Public Shared ReadOnly property FicheirosColumn As TableSchema.TableColumn
      Get
        Return Schema.Columns(4)
      End Get
    End Property

    Public Shared ReadOnly property CreatedOnColumn As TableSchema.TableColumn
      Get
        Return Schema.Columns(5)
      End Get
    End Property

    Public Shared ReadOnly property CreatedByColumn As TableSchema.TableColumn
      Get
        Return Schema.Columns(6)
      End Get
    End Property

    Public Shared ReadOnly property ModifiedOnColumn As TableSchema.TableColumn
      Get
        Return Schema.Columns(7)
      End Get
    End Property

    Public Shared ReadOnly property ModifiedByColumn As TableSchema.TableColumn
      Get
        Return Schema.Columns(8)
      End Get
    End Property

    ''' <summary>
    ''' Holds the database column names that the properties pass to GetColumnValue and
    ''' SetColumnValue. These differ in case from the property names, as with
    ''' PK_FicheirosPortfolioAluno against Pk_FicheirosPortfolioAluno.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic Structure needs at least one instance member variable or event, and this
        ''' field is that member.
        ''' </summary>
        Dim x As Integer

      Public Shared Pk_FicheirosPortfolioAluno As String = "PK_FicheirosPortfolioAluno"
      Public Shared Fk_PortfolioAluno As String = "FK_PortfolioAluno"
      Public Shared NomeFicheiro As String = "NomeFicheiro"
      Public Shared Descricao As String = "Descricao"
      Public Shared Ficheiros As String = "Ficheiros"
      Public Shared CreatedOn As String = "CreatedOn"
      Public Shared CreatedBy As String = "CreatedBy"
      Public Shared ModifiedOn As String = "ModifiedOn"
      Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region
End Class
End Namespace
