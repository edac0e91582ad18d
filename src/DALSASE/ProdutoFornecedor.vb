' Maps the dbo.P_ProdutoFornecedor table onto a SubSonic active record, ProdutoFornecedor, and a
' list type, ProdutoFornecedorCollection, that holds such records. The record class builds its
' table schema once, on first construction or on the first read of Schema, and registers it with
' the named data provider. Its typed properties then read and write columns by the names kept in
' the Columns structure. Nullable columns are exposed as plain values with fallback defaults, each
' paired with a HasValue property. The shared Insert and Update methods fill a fresh record from
' their arguments and save it under the current user's name, while the collection's Filter trims
' already loaded items in memory against its where clauses.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the ProdutoFornecedor class.
''' </summary>
<Serializable()> _
Public Class ProdutoFornecedorCollection
    Inherits ActiveList(Of ProdutoFornecedor, ProdutoFornecedorCollection)

#Region "Constructors"

    Public Sub New()
    End Sub

#End Region

#Region "Custom Methods"

    ''' <summary>
    ''' Removes, in place, every item that fails any Equals where clause and returns the same
    ''' collection so calls can be chained. A clause with any other comparison kind never causes a
    ''' removal.
    ''' </summary>
    Public Function Filter() As ProdutoFornecedorCollection
        ' Walks from the last index down so that removing an item does not shift positions still
        ' to be visited: with three items where index 1 is removed, index 0 is still reached next.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As ProdutoFornecedor = Me(i)
            For Each col As SubSonic.Where In wheres
                Dim remove As Boolean = False
                ' Looks the property up by column name, ignoring case, so a clause on
                ' FK_Fornecedor finds the Fk_Fornecedor property.
                Dim propertyInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If propertyInfo.CanRead Then
                    Dim val As [Object] = propertyInfo.GetValue(item, Nothing)
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals treats two Nothing values as equal and Nothing against
                            ' any value as unequal, so a null column only survives a clause whose
                            ' value is Nothing.
                            If (Not [Object].Equals(val, col.ParameterValue)) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Once the item is removed, no further clauses need checking, so the inner
                    ' loop stops here.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

#End Region

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the P_ProdutoFornecedor table.
''' </summary>
<Serializable()> _
Public Class ProdutoFornecedor
    Inherits ActiveRecord(Of ProdutoFornecedor)
#Region "Constructors"

    ''' <summary>
    ''' New-row constructor: the schema is set up first, then column defaults are applied, and the
    ''' record is marked new so that a later Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Builds a new row that takes database defaults only when useDatabaseDefaults is True; with
    ''' False, no defaults are applied at all, unlike the parameterless constructor.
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
    ''' Loads the existing row whose primary key equals keyID. SetSQLProps runs first because the
    ''' load needs the table schema, and defaults are applied before the load.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by matching one column, where columnName is a database column name such as those
    ''' held in Columns.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called first by every constructor, so the schema exists before any column is read or
    ''' written.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema on demand when it is read before any instance exists, for example from
    ''' CreateQuery or from one of the shared column accessors.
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
    ''' get the TableSchema.Table object for the table.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' The build runs only once; later calls find the schema already initialized and do
        ' nothing.
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As New TableSchema.Table("P_ProdutoFornecedor", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkProdutoFornecedor As New TableSchema.TableColumn(schema)
            colvarPkProdutoFornecedor.ColumnName = "PK_ProdutoFornecedor"
            colvarPkProdutoFornecedor.DataType = System.Data.DbType.Int32
            colvarPkProdutoFornecedor.MaxLength = 0
            ' The key is auto-increment, so Insert never assigns it and leaves the value to the
            ' database.
            colvarPkProdutoFornecedor.AutoIncrement = True
            colvarPkProdutoFornecedor.IsNullable = False
            colvarPkProdutoFornecedor.IsPrimaryKey = True
            colvarPkProdutoFornecedor.IsForeignKey = False
            colvarPkProdutoFornecedor.IsReadOnly = False
            schema.Columns.Add(colvarPkProdutoFornecedor)

            Dim colvarFkProdutoConfiguracao As New TableSchema.TableColumn(schema)
            colvarFkProdutoConfiguracao.ColumnName = "FK_ProdutoConfiguracao"
            colvarFkProdutoConfiguracao.DataType = System.Data.DbType.Int32
            colvarFkProdutoConfiguracao.MaxLength = 0
            colvarFkProdutoConfiguracao.AutoIncrement = False
            ' This column is nullable, which is why its property pairs a fallback getter with a
            ' HasValue flag.
            colvarFkProdutoConfiguracao.IsNullable = True
            colvarFkProdutoConfiguracao.IsPrimaryKey = False
            colvarFkProdutoConfiguracao.IsForeignKey = False
            colvarFkProdutoConfiguracao.IsReadOnly = False
            schema.Columns.Add(colvarFkProdutoConfiguracao)

            Dim colvarFkFornecedor As New TableSchema.TableColumn(schema)
            colvarFkFornecedor.ColumnName = "FK_Fornecedor"
            colvarFkFornecedor.DataType = System.Data.DbType.Int32
            colvarFkFornecedor.MaxLength = 0
            colvarFkFornecedor.AutoIncrement = False
            colvarFkFornecedor.IsNullable = True
            colvarFkFornecedor.IsPrimaryKey = False
            colvarFkFornecedor.IsForeignKey = False
            colvarFkFornecedor.IsReadOnly = False
            schema.Columns.Add(colvarFkFornecedor)

            Dim colvarActivo As New TableSchema.TableColumn(schema)
            colvarActivo.ColumnName = "Activo"
            colvarActivo.DataType = System.Data.DbType.Boolean
            colvarActivo.MaxLength = 0
            colvarActivo.AutoIncrement = False
            colvarActivo.IsNullable = True
            colvarActivo.IsPrimaryKey = False
            colvarActivo.IsForeignKey = False
            colvarActivo.IsReadOnly = False
            schema.Columns.Add(colvarActivo)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = System.Data.DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            ' Variable-length, non-Unicode text capped at 50 characters.
            colvarCreatedBy.DataType = System.Data.DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = System.Data.DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = System.Data.DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            ' Stored before the provider registration so that Schema and CreateQuery can return it
            ' from now on.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("P_ProdutoFornecedor", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a query bound to this table, building the schema first if no instance has done so
    ''' yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    <XmlAttribute("Pk_ProdutoFornecedor")> _
    Public Property Pk_ProdutoFornecedor() As Integer
        Get
            ' The key column is not nullable, so it is read directly as Integer with no fallback.
            Return GetColumnValue(Of Integer)(Columns.Pk_ProdutoFornecedor)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ProdutoFornecedor, value)
        End Set
    End Property

    <XmlAttribute("Fk_ProdutoConfiguracao")> _
    Public Property Fk_ProdutoConfiguracao() As Integer
        Get
            Dim resultValue As Integer
            ' A null column reads as 0, so 0 cannot tell a missing foreign key from a stored 0;
            ' use Fk_ProdutoConfiguracaoHasValue to tell them apart.
            Dim temp = GetColumnValue(Of Integer?)(Columns.Fk_ProdutoConfiguracao)
            If (temp.HasValue) Then
                resultValue = temp.Value
            Else
                resultValue = CType(0, Integer)
            End If
            Return resultValue
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_ProdutoConfiguracao, value)
        End Set
    End Property

    ''' <summary>
    ''' Reports whether the column holds a value. It is left out of XML, which carries only the
    ''' plain value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_ProdutoConfiguracaoHasValue() As Boolean
        Get
            If (Me.GetColumnValue(Of Integer?)(Columns.Fk_ProdutoConfiguracao).HasValue) Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim temp = GetColumnValue(Of Integer?)(Columns.Fk_ProdutoConfiguracao)
            ' Setting False stores Nothing. Setting True stores 0 only when the column is null and
            ' keeps any existing value, so a stored 42 stays 42.
            If Not value Then
                SetColumnValue(Columns.Fk_ProdutoConfiguracao, Nothing)
            ElseIf value And Not temp.HasValue Then
                SetColumnValue(Columns.Fk_ProdutoConfiguracao, CType(0, Integer))
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Fornecedor")> _
    Public Property Fk_Fornecedor() As Integer
        Get
            Dim resultValue As Integer
            ' Uses the same null-to-0 fallback as Fk_ProdutoConfiguracao.
            Dim temp = GetColumnValue(Of Integer?)(Columns.Fk_Fornecedor)
            If (temp.HasValue) Then
                resultValue = temp.Value
            Else
                resultValue = CType(0, Integer)
            End If
            Return resultValue
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Fornecedor, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_FornecedorHasValue() As Boolean
        Get
            If (Me.GetColumnValue(Of Integer?)(Columns.Fk_Fornecedor).HasValue) Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Setting False clears the column; setting True fills in 0 only when the column is
            ' currently null.
            Dim temp = GetColumnValue(Of Integer?)(Columns.Fk_Fornecedor)
            If Not value Then
                SetColumnValue(Columns.Fk_Fornecedor, Nothing)
            ElseIf value And Not temp.HasValue Then
                SetColumnValue(Columns.Fk_Fornecedor, CType(0, Integer))
            End If
        End Set
    End Property

    <XmlAttribute("Activo")> _
    Public Property Activo() As Boolean
        Get
            Dim resultValue As Boolean
            ' Null reads as False, so an unset flag looks the same as an inactive one;
            ' ActivoHasValue separates the two cases.
            Dim temp = GetColumnValue(Of Boolean?)(Columns.Activo)
            If (temp.HasValue) Then
                resultValue = temp.Value
            Else
                resultValue = CType(False, Boolean)
            End If
            Return resultValue
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Activo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ActivoHasValue() As Boolean
        Get
            If (Me.GetColumnValue(Of Boolean?)(Columns.Activo).HasValue) Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Setting True stores False only when the column is null, so an existing True is kept.
            Dim temp = GetColumnValue(Of Boolean?)(Columns.Activo)
            If Not value Then
                SetColumnValue(Columns.Activo, Nothing)
            ElseIf value And Not temp.HasValue Then
                SetColumnValue(Columns.Activo, CType(False, Boolean))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim resultValue As DateTime
            ' Null reads as 1 January 1900, so that date cannot be told apart from a missing value
            ' without CreatedOnHasValue.
            Dim temp = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If (temp.HasValue) Then
                resultValue = temp.Value
            Else
                resultValue = CType(New DateTime(1900, 1, 1), DateTime)
            End If
            Return resultValue
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If (Me.GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue) Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim temp = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not temp.HasValue Then
                ' Setting True fills in the same 1 January 1900 fallback date, and only when the
                ' column is null.
                SetColumnValue(Columns.CreatedOn, CType(New DateTime(1900, 1, 1), DateTime))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' A null column reads as Nothing, so no HasValue companion is needed for the string
            ' columns.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim resultValue As DateTime
            ' Uses the same 1 January 1900 fallback as CreatedOn.
            Dim temp = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If (temp.HasValue) Then
                resultValue = temp.Value
            Else
                resultValue = CType(New DateTime(1900, 1, 1), DateTime)
            End If
            Return resultValue
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If (Me.GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue) Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim temp = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not temp.HasValue Then
                ' Setting True fills in the 1900 fallback only when the column is null; any
                ' existing date is kept.
                SetColumnValue(Columns.ModifiedOn, CType(New DateTime(1900, 1, 1), DateTime))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            ' Returns Nothing for a null column, like CreatedBy.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

#End Region

#Region "Inserts And Updates"

    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_ProdutoConfiguracao As Integer, ByVal varFk_Fornecedor As Integer, ByVal varActivo As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        ' Starts from the parameterless constructor, so the record is marked new and Save inserts
        ' it; the key is left unset for the database to assign.
        Dim item As New ProdutoFornecedor()

        item.Fk_ProdutoConfiguracao = varFk_ProdutoConfiguracao
        item.Fk_Fornecedor = varFk_Fornecedor
        item.Activo = varActivo
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' Inside a web request, the web user's name is passed to Save; otherwise the current
        ' thread principal's name is used.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ProdutoFornecedor As Integer, ByVal varFk_ProdutoConfiguracao As Integer, ByVal varFk_Fornecedor As Integer, ByVal varActivo As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        ' Builds a detached record instead of loading the row, so every column is written from the
        ' arguments and none of the stored values are kept.
        Dim item As New ProdutoFornecedor()

        item.Pk_ProdutoFornecedor = varPk_ProdutoFornecedor
        item.Fk_ProdutoConfiguracao = varFk_ProdutoConfiguracao
        item.Fk_Fornecedor = varFk_Fornecedor
        item.Activo = varActivo
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' Clearing the new flag makes Save update the row whose key is varPk_ProdutoFornecedor
        ' instead of inserting a new one.
        item.IsNew = False

        ' Chooses the saving user's name the same way as Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Each accessor returns a column by its position in the schema list, from 0 for the key
    ''' through 7 for ModifiedBy; positions follow the Add order in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ProdutoFornecedorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ProdutoConfiguracaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FornecedorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property ActivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Holds the column names as spelled in the table, used by every property accessor; each one
    ''' must match a ColumnName set in GetTableSchema.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, and this field meets
        ''' that requirement.
        ''' </summary>
        Dim x As Integer

        Public Shared Pk_ProdutoFornecedor As String = "PK_ProdutoFornecedor"
        Public Shared Fk_ProdutoConfiguracao As String = "FK_ProdutoConfiguracao"
        Public Shared Fk_Fornecedor As String = "FK_Fornecedor"
        Public Shared Activo As String = "Activo"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region

End Class
End Namespace
