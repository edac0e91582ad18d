' Maps one row of the DocumentosGallerexEncargos table, reached through the
' SubSonicProviderImagens provider, to a SubSonic ActiveRecord, and pairs it with a list type that
' can prune loaded rows in memory. Each constructor first builds the shared table schema once,
' then either marks the record new or loads it by key or by column. Typed properties read and
' write column values by the names in the Columns structure. On the nullable columns, HasValue
' companions expose the null state that the getters hide. Shared Insert and Update fill a fresh
' record and save it under the current user's name, and the Column helpers index the schema by the
' order in which columns were added.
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
''' Strongly-typed collection for the DocumentosGallerexEncargo class.
''' </summary>
<Serializable()> _
Public Class DocumentosGallerexEncargoCollection
    Inherits ActiveList(Of DocumentosGallerexEncargo, DocumentosGallerexEncargoCollection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Removes from this list, in place, every item that fails one of the list's Equals conditions.
    ''' It returns the same list, so calls can chain.
    ''' </summary>
    Public Function Filter() As DocumentosGallerexEncargoCollection
        ' Walks from the last index down to 0 so that removing item i shifts only items already
        ' checked; a forward loop would skip the item after each removal. With Count 0 the body
        ' never runs and the list comes back unchanged.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As DocumentosGallerexEncargo = Me(i)
            For Each col As SubSonic.Where In Me.wheres
                Dim remove As Boolean = False
                ' ColumnName must be a public property name of DocumentosGallerexEncargo, matched
                ' ignoring case; the column name "FK_Encargo" finds the property Fk_Encargo, and a
                ' name that differs by more than case makes GetProperty return Nothing.
                Dim propinfo As Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If (propinfo.CanRead) Then
                    Dim val As Object = propinfo.GetValue(item, Nothing)
                    ' Only Equals is handled; for any other comparison remove stays False, so that
                    ' condition never drops an item.
                    Select Case col.Comparison
                        Case Comparison.Equals
                            ' Object.Equals compares boxed values by type as well as value, so an
                            ' Integer property holding 5 fails against a Long 5 and the item is
                            ' removed. Nullable columns are read through their getters, so a
                            ' FK_Encargo condition of 0 also keeps rows whose FK_Encargo is null,
                            ' because Fk_Encargo returns 0 for null.
                            If Not Object.Equals(val, col.ParameterValue) Then remove = True
                    End Select
                End If
                If (remove) Then
                    ' Exit For stops checking further conditions for an item already removed, so
                    ' Remove runs at most once per item.
                    Me.Remove(item)
                    Exit For
                End If
            Next

        Next
        Return Me
    End Function
End Class

''' <summary>
''' An ActiveRecord class which wraps the DocumentosGallerexEncargos table.
''' </summary>
<Serializable()> _
Public Class DocumentosGallerexEncargo
    Inherits ActiveRecord(Of DocumentosGallerexEncargo)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds the schema first because defaults and column access depend on it, then applies
    ''' SetDefaults and marks the record new so a later Save inserts a row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With useDatabaseDefaults True, ForceDefaults takes the place of SetDefaults. With False, the
    ''' record starts with no defaults applied; either way it is marked new.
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
    ''' Defaults are applied first, then LoadByKey fills the record from the row whose primary key
    ''' equals keyID.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Like the key constructor, but loads through LoadByParam with a column name, best taken from
    ''' Columns, and the value to match.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Both the constructors and the Schema getter route through GetTableSchema, which builds the
    ''' schema only while IsSchemaInitialized is False.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema Accessor"

    ''' <summary>
    ''' Lazily returns the shared schema, building it on first access while BaseSchema is Nothing.
    ''' This lets CreateQuery and the Column helpers work before any instance exists.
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
    ''' Defines the nine columns in a fixed order, stores them as BaseSchema and registers the
    ''' schema with the provider under the table name so queries by that name can find it. The order
    ''' of the Add calls fixes the indexes used by the Column helpers.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("DocumentosGallerexEncargos", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_DocumentosGallerexEncargos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_DocumentosGallerexEncargos.ColumnName = "PK_DocumentosGallerexEncargos"
            colvarPk_DocumentosGallerexEncargos.DataType = DbType.Int32
            colvarPk_DocumentosGallerexEncargos.MaxLength = 0
            ' Auto-increment primary key: the database assigns it, so Insert never sets it and
            ' Update must supply it.
            colvarPk_DocumentosGallerexEncargos.AutoIncrement = True
            colvarPk_DocumentosGallerexEncargos.IsNullable = False
            colvarPk_DocumentosGallerexEncargos.IsPrimaryKey = True
            colvarPk_DocumentosGallerexEncargos.IsForeignKey = False
            colvarPk_DocumentosGallerexEncargos.IsReadOnly = False
            schema.Columns.Add(colvarPk_DocumentosGallerexEncargos)

            Dim colvarFk_Encargo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Encargo.ColumnName = "FK_Encargo"
            colvarFk_Encargo.DataType = DbType.Int32
            colvarFk_Encargo.MaxLength = 0
            colvarFk_Encargo.AutoIncrement = False
            ' FK_Encargo is nullable, but the Fk_Encargo property maps null to 0;
            ' Fk_EncargoHasValue tells the two apart.
            colvarFk_Encargo.IsNullable = True
            colvarFk_Encargo.IsPrimaryKey = False
            colvarFk_Encargo.IsForeignKey = False
            colvarFk_Encargo.IsReadOnly = False
            schema.Columns.Add(colvarFk_Encargo)

            Dim colvarDocumento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDocumento.ColumnName = "Documento"
            colvarDocumento.DataType = DbType.Binary
            ' Integer.MaxValue as the declared length of the binary document content.
            colvarDocumento.MaxLength = 2147483647
            colvarDocumento.AutoIncrement = False
            colvarDocumento.IsNullable = True
            colvarDocumento.IsPrimaryKey = False
            colvarDocumento.IsForeignKey = False
            colvarDocumento.IsReadOnly = False
            schema.Columns.Add(colvarDocumento)

            Dim colvarNomeFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNomeFicheiro.ColumnName = "NomeFicheiro"
            ' Non-Unicode text of at most 255 characters.
            colvarNomeFicheiro.DataType = DbType.AnsiString
            colvarNomeFicheiro.MaxLength = 255
            colvarNomeFicheiro.AutoIncrement = False
            colvarNomeFicheiro.IsNullable = True
            colvarNomeFicheiro.IsPrimaryKey = False
            colvarNomeFicheiro.IsForeignKey = False
            colvarNomeFicheiro.IsReadOnly = False
            schema.Columns.Add(colvarNomeFicheiro)

            Dim colvarDescricao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDescricao.ColumnName = "Descricao"
            colvarDescricao.DataType = DbType.AnsiString
            colvarDescricao.MaxLength = 255
            colvarDescricao.AutoIncrement = False
            colvarDescricao.IsNullable = True
            colvarDescricao.IsPrimaryKey = False
            colvarDescricao.IsForeignKey = False
            colvarDescricao.IsReadOnly = False
            schema.Columns.Add(colvarDescricao)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            ' Nullable date; read through CreatedOn, a null comes back as 1 January 1900.
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            ' Assigned before registration so the Schema getter returns this instance from now on
            ' without rebuilding.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderImagens").AddSchema("DocumentosGallerexEncargos", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"

    ''' <summary>
    ''' Returns a new Query over this table's schema, which Schema builds first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Properties"

    <XmlAttribute("Pk_DocumentosGallerexEncargos")> _
    Public Property Pk_DocumentosGallerexEncargos() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_DocumentosGallerexEncargos)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_DocumentosGallerexEncargos, value)
        End Set
    End Property

    <XmlAttribute("Fk_Encargo")> _
    Public Property Fk_Encargo() As Integer
        Get
            ' A null FK_Encargo reads as 0 through If(..., 0), so 0 is ambiguous here; check
            ' Fk_EncargoHasValue to tell a stored 0 from null.
            Return If(GetColumnValue(Of Integer?)(Columns.Fk_Encargo), 0)
        End Get
        Set(ByVal value As Integer)
            ' The setter always stores a value, never null; clearing the column goes through
            ' Fk_EncargoHasValue.
            SetColumnValue(Columns.Fk_Encargo, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_EncargoHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Integer?)(Columns.Fk_Encargo) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Setting False stores null. Setting True on a null column stores 0. Setting True on a
            ' column that already holds a value, such as 42, leaves it unchanged.
            Dim hasValue As Boolean = Not GetColumnValue(Of Integer?)(Columns.Fk_Encargo) Is Nothing
            If Not value Then
                SetColumnValue(Columns.Fk_Encargo, Nothing)
            ElseIf value And Not hasValue Then
                SetColumnValue(Columns.Fk_Encargo, 0)
            End If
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

    <XmlAttribute("Descricao")> _
    Public Property Descricao() As String
        Get
            Return GetColumnValue(Of String)(Columns.Descricao)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Descricao, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null CreatedOn reads as 1 January 1900, so that date doubles as the no-value
            ' marker; CreatedOnHasValue tells a real value from null.
            Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim hasValue As Boolean = Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not hasValue Then
                ' Setting True on a null CreatedOn stores 1 January 1900, the same date the getter
                ' returned for null, so a read before and after gives the same date.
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
            ' Same null fallback as CreatedOn: a null ModifiedOn reads as 1 January 1900.
            Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Mirrors CreatedOnHasValue: False stores null, and True fills a null column with 1
            ' January 1900 while leaving an existing date as it is.
            Dim hasValue As Boolean = Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not hasValue Then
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

#Region "Constructors"

#End Region

#Region "Methods"

    ''' <summary>
    ''' Creates a record through the parameterless constructor and sets every column except the
    ''' auto-increment key, then saves it as an insert. Because every nullable column receives a
    ''' value, FK_Encargo and both dates are never null on this path.
    ''' </summary>
    Public Shared Sub Insert(varFk_Encargo As Integer, varDocumento As Byte(), varNomeFicheiro As String, varDescricao As String, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String)
        Dim item As New DocumentosGallerexEncargo()
        item.Fk_Encargo = varFk_Encargo
        item.Documento = varDocumento
        item.NomeFicheiro = varNomeFicheiro
        item.Descricao = varDescricao
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' The user name comes from the web request when HttpContext.Current exists, and otherwise
        ' from the thread's current principal, so the method runs both inside and outside ASP.NET.
        If (HttpContext.Current IsNot Nothing) Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Builds a detached record instead of loading the row, so every column, including Documento,
    ''' is assigned from the arguments. IsNew False then makes Save update the row keyed by
    ''' varPk_DocumentosGallerexEncargos instead of inserting.
    ''' </summary>
    Public Shared Sub Update(varPk_DocumentosGallerexEncargos As Integer, varFk_Encargo As Integer, varDocumento As Byte(), varNomeFicheiro As String, varDescricao As String, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String)
        Dim item As New DocumentosGallerexEncargo()
        item.Pk_DocumentosGallerexEncargos = varPk_DocumentosGallerexEncargos
        item.Fk_Encargo = varFk_Encargo
        item.Documento = varDocumento
        item.NomeFicheiro = varNomeFicheiro
        item.Descricao = varDescricao
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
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
    ''' Index 0 matches the first column added in GetTableSchema. The indexes 0 to 8 in these
    ''' helpers hold only while the Add order there stays the same.
    ''' </summary>
    Public Shared ReadOnly Property Pk_DocumentosGallerexEncargosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_EncargoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    Public Shared ReadOnly Property DocumentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    Public Shared ReadOnly Property NomeFicheiroColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    Public Shared ReadOnly Property DescricaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

#Region "Columns Struct"
    ''' <summary>
    ''' Database column names used by the properties. They keep the database spelling, such as the
    ''' PK_ and FK_ prefixes, which differ in case from the property names.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, and Shared fields do
        ''' not count.
        ''' </summary>
        Public x As Integer
        Public Shared Pk_DocumentosGallerexEncargos As String = "PK_DocumentosGallerexEncargos"
        Public Shared Fk_Encargo As String = "FK_Encargo"
        Public Shared Documento As String = "Documento"
        Public Shared NomeFicheiro As String = "NomeFicheiro"
        Public Shared Descricao As String = "Descricao"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
#End Region

#End Region

End Class

End Namespace
