' Defines SubSonic ActiveRecord wrappers for two tables, FM_UnidadeFormacaoCurtaDuracao and
' D_Versao, plus VersaoCollection, a typed list of Versao records that can filter itself in
' memory. Each record class builds its table schema lazily, the first time a constructor or the
' Schema property needs it, and registers that schema with the provider
' "SubSonicProviderFModulares" so queries can find it later. Property getters and setters read and
' write column values through the Columns structure's name strings. The typed column accessors
' read the schema by position, so they depend on the order in which columns are added. The static
' Insert and Update methods fill a fresh record from their arguments and save it under the current
' web user or thread principal name.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Xml.Serialization

Namespace LorroTix.DALFormacoes
#Region "UnidadeFormacaoCurtaDuracao"
    '''<summary>
    ''' This is an ActiveRecord class which wraps the FM_UnidadeFormacaoCurtaDuracao table.
    '''</summary>
    <Serializable()>
    Public Class UnidadeFormacaoCurtaDuracao
        Inherits ActiveRecord(Of UnidadeFormacaoCurtaDuracao)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds a blank record for insertion: the schema is ensured first so SetDefaults has
        ''' columns to fill, and MarkNew comes last so the later Save is treated as an insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Skips SetDefaults; when useDatabaseDefaults is True it calls ForceDefaults instead, and
        ''' when it is False no defaults are applied before MarkNew.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Kept as a separate step so that every constructor except the Boolean one applies the
        ''' same defaults before loading or marking the record.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key after defaults are set, so columns the load does
        ''' not fill keep their defaults; MarkNew is not called here.
        ''' </summary>
        Public Sub New(keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the record whose column columnName equals columnValue; columnName should be a
        ''' database column name such as one from the Columns structure.
        ''' </summary>
        Public Sub New(columnName As String, columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared entry point every constructor calls first, so the schema exists before any column
        ''' value is read or written.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema Accessor"

        ''' <summary>
        ''' Lazy accessor: if no schema has been built yet, it builds one through SetSQLProps, so
        ''' callers can use Schema before any instance exists.
        ''' </summary>
        <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Security", "CA2112:SecuredTypesShouldNotExposeFields")> _
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the table description only once, guarded by IsSchemaInitialized, then stores it
        ''' in BaseSchema and registers it with the provider under the table name.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim tbl As TableSchema.Table = New TableSchema.Table("FM_UnidadeFormacaoCurtaDuracao", TableType.Table, DataService.GetInstance("SubSonicProviderFModulares"))
                ' Columns are added in a fixed order: Pk, fk_Area_Seriacao, Codigo,
                ' UnidadeFormacaoCurtaDuracao, Horas, CreatedOn, ModifiedOn, CreatedBy,
                ' ModifiedBy; the typed column properties below use these positions 0 to 8, so
                ' inserting or reordering a column here shifts them.
                tbl.Columns = New TableSchema.TableColumnCollection()
                tbl.SchemaName = "dbo"
                'columns
                Dim colvarPkUnidadeFormacaoCurtaDuracao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                ' Auto-increment primary key; MaxLength 0 is used for every non-string column in
                ' this schema.
                colvarPkUnidadeFormacaoCurtaDuracao.ColumnName = "Pk_UnidadeFormacaoCurtaDuracao"
                colvarPkUnidadeFormacaoCurtaDuracao.DataType = DbType.Int32
                colvarPkUnidadeFormacaoCurtaDuracao.MaxLength = 0
                colvarPkUnidadeFormacaoCurtaDuracao.AutoIncrement = True
                colvarPkUnidadeFormacaoCurtaDuracao.IsNullable = False
                colvarPkUnidadeFormacaoCurtaDuracao.IsPrimaryKey = True
                colvarPkUnidadeFormacaoCurtaDuracao.IsForeignKey = False
                colvarPkUnidadeFormacaoCurtaDuracao.IsReadOnly = False
                tbl.Columns.Add(colvarPkUnidadeFormacaoCurtaDuracao)

                Dim colvarFkAreaSeriacao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFkAreaSeriacao.ColumnName = "fk_Area_Seriacao"
                colvarFkAreaSeriacao.DataType = DbType.Int32
                colvarFkAreaSeriacao.MaxLength = 0
                colvarFkAreaSeriacao.AutoIncrement = False
                colvarFkAreaSeriacao.IsNullable = False
                colvarFkAreaSeriacao.IsPrimaryKey = False
                colvarFkAreaSeriacao.IsForeignKey = True
                colvarFkAreaSeriacao.IsReadOnly = False
                ' The database default expression is kept as text in DefaultSetting, not as a
                ' typed value.
                colvarFkAreaSeriacao.DefaultSetting = "((0))"

                ' This is the only column in either schema marked as a foreign key; the Area
                ' property below follows it to FM_Area.
                colvarFkAreaSeriacao.ForeignKeyTableName = "FM_Area"
                tbl.Columns.Add(colvarFkAreaSeriacao)

                Dim colvarCodigo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarCodigo.ColumnName = "Codigo"
                ' Codigo, UnidadeFormacaoCurtaDuracao and Horas are all non-null AnsiString
                ' columns with MaxLength 200, so Horas is held as text rather than as a number.
                colvarCodigo.DataType = DbType.AnsiString
                colvarCodigo.MaxLength = 200
                colvarCodigo.AutoIncrement = False
                colvarCodigo.IsNullable = False
                colvarCodigo.IsPrimaryKey = False
                colvarCodigo.IsForeignKey = False
                colvarCodigo.IsReadOnly = False
                tbl.Columns.Add(colvarCodigo)

                Dim colvarUnidadeFormacaoCurtaDuracao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarUnidadeFormacaoCurtaDuracao.ColumnName = "UnidadeFormacaoCurtaDuracao"
                colvarUnidadeFormacaoCurtaDuracao.DataType = DbType.AnsiString
                colvarUnidadeFormacaoCurtaDuracao.MaxLength = 200
                colvarUnidadeFormacaoCurtaDuracao.AutoIncrement = False
                colvarUnidadeFormacaoCurtaDuracao.IsNullable = False
                colvarUnidadeFormacaoCurtaDuracao.IsPrimaryKey = False
                colvarUnidadeFormacaoCurtaDuracao.IsForeignKey = False
                colvarUnidadeFormacaoCurtaDuracao.IsReadOnly = False
                tbl.Columns.Add(colvarUnidadeFormacaoCurtaDuracao)

                Dim colvarHoras As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarHoras.ColumnName = "Horas"
                colvarHoras.DataType = DbType.AnsiString
                colvarHoras.MaxLength = 200
                colvarHoras.AutoIncrement = False
                colvarHoras.IsNullable = False
                colvarHoras.IsPrimaryKey = False
                colvarHoras.IsForeignKey = False
                colvarHoras.IsReadOnly = False
                tbl.Columns.Add(colvarHoras)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = False
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                ' CreatedOn and ModifiedOn carry a getdate() default expression in this table,
                ' while CreatedBy and ModifiedBy are the only nullable columns.
                colvarCreatedOn.DefaultSetting = "(getdate())"
                tbl.Columns.Add(colvarCreatedOn)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = False
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                colvarModifiedOn.DefaultSetting = "(getdate())"
                tbl.Columns.Add(colvarModifiedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 255
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                tbl.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tbl.Columns.Add(colvarModifiedBy)

                ' BaseSchema is set before the provider registration, so Schema returns this table
                ' from here on.
                BaseSchema = tbl
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderFModulares").AddSchema("FM_UnidadeFormacaoCurtaDuracao", tbl)
            End If
        End Sub
#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Starts a SubSonic Query over this table; going through Schema means the schema is built
        ''' on demand if needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Properties"

        ''' <summary>
        ''' Each property stores its value by column name through GetColumnValue and SetColumnValue,
        ''' so the name strings in Columns must match the schema's ColumnName values.
        ''' </summary>
        <XmlAttribute("Pk_UnidadeFormacaoCurtaDuracao")>
        Public Property Pk_UnidadeFormacaoCurtaDuracao As Integer
            Get
                ' Read as a plain Integer because the column is declared non-nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_UnidadeFormacaoCurtaDuracao)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_UnidadeFormacaoCurtaDuracao, value)
            End Set
        End Property

        <XmlAttribute("Fk_Area_Seriacao")>
        Public Property Fk_Area_Seriacao As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_Area_Seriacao)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Area_Seriacao, value)
            End Set
        End Property

        <XmlAttribute("Codigo")>
        Public Property Codigo As String
            Get
                Return GetColumnValue(Of String)(Columns.Codigo)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Codigo, value)
            End Set
        End Property

        ''' <summary>
        ''' The property is named UnidadeFormacaoCurtaDuracaoX, but
        ''' Columns.UnidadeFormacaoCurtaDuracaoX holds the column name UnidadeFormacaoCurtaDuracao,
        ''' so the suffix exists only on the .NET side.
        ''' </summary>
        <XmlAttribute("UnidadeFormacaoCurtaDuracaoX")>
        Public Property UnidadeFormacaoCurtaDuracaoX As String
            Get
                Return GetColumnValue(Of String)(Columns.UnidadeFormacaoCurtaDuracaoX)
            End Get
            Set(value As String)
                SetColumnValue(Columns.UnidadeFormacaoCurtaDuracaoX, value)
            End Set
        End Property

        <XmlAttribute("Horas")>
        Public Property Horas As String
            Get
                Return GetColumnValue(Of String)(Columns.Horas)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Horas, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")>
        Public Property CreatedOn As DateTime
            Get
                Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")>
        Public Property ModifiedOn As DateTime
            Get
                Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlAttribute("CreatedBy")>
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedBy")>
        Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property


#End Region

#Region "Foreign Keys"

        ''' <summary>
        ''' Navigation to the parent Area row through fk_Area_Seriacao.
        ''' </summary>
        Public Property Area As Area
            Get
                ' Calls Area.FetchByID with the current key on each read; nothing is cached in
                ' this record.
                Return Area.FetchByID(Me.Fk_Area_Seriacao)
            End Get
            Set(value As Area)
                ' Stores only the parent's Pk_Area in the foreign key column; the literal name
                ' matches Columns.Fk_Area_Seriacao.
                SetColumnValue("fk_Area_Seriacao", value.Pk_Area)
            End Set
        End Property

#End Region

#Region "ObjectDataSource support"

        '''<summary>
        ''' Inserts a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Insert(varFk_Area_Seriacao As Integer, varCodigo As String, varUnidadeFormacaoCurtaDuracaoX As String _
                                 , varHoras As String, varCreatedOn As DateTime, varModifiedOn As DateTime, varCreatedBy As String, varModifiedBy As String)

            ' A new instance goes through the parameterless constructor, so it is marked new and
            ' Save inserts it; the primary key is not set because the column auto-increments.
            Dim item As New UnidadeFormacaoCurtaDuracao
            item.Fk_Area_Seriacao = varFk_Area_Seriacao
            item.Codigo = varCodigo
            item.UnidadeFormacaoCurtaDuracaoX = varUnidadeFormacaoCurtaDuracaoX
            item.Horas = varHoras
            item.CreatedOn = varCreatedOn
            item.ModifiedOn = varModifiedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedBy = varModifiedBy

            ' Inside a web request the saving user is the request's identity name; otherwise it
            ' falls back to the current thread principal's identity name.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        '''<summary>
        ''' Updates a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Update(varPk_UnidadeFormacaoCurtaDuracao As Integer, varFk_Area_Seriacao As Integer, varCodigo As String, varUnidadeFormacaoCurtaDuracaoX As String _
                                 , varHoras As String, varCreatedOn As DateTime, varModifiedOn As DateTime, varCreatedBy As String, varModifiedBy As String)

            ' Builds the record from arguments instead of loading it, so every column, including
            ' CreatedOn and CreatedBy, is written from the values passed in.
            Dim item As New UnidadeFormacaoCurtaDuracao
            item.Pk_UnidadeFormacaoCurtaDuracao = varPk_UnidadeFormacaoCurtaDuracao
            item.Fk_Area_Seriacao = varFk_Area_Seriacao
            item.Codigo = varCodigo
            item.UnidadeFormacaoCurtaDuracaoX = varUnidadeFormacaoCurtaDuracaoX
            item.Horas = varHoras
            item.CreatedOn = varCreatedOn
            item.ModifiedOn = varModifiedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedBy = varModifiedBy
            ' Clears the new flag set by the constructor, so Save treats the record as an existing
            ' row to update rather than inserting it.
            item.IsNew = False

            ' Same choice of saving user as in Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Positional lookup: index 0 is the first column added in GetTableSchema; for example
        ''' CodigoColumn reads index 2, the third column added.
        ''' </summary>
        Public Shared ReadOnly Property Pk_UnidadeFormacaoCurtaDuracaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_Area_SeriacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property CodigoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property UnidadeFormacaoCurtaDuracaoXColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property HorasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column name for each property; properties, SetColumnValue calls and
        ''' Filter all rely on these strings.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A VB Structure needs at least one instance member; this field gives it one, while
            ''' all the name fields are Shared.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_UnidadeFormacaoCurtaDuracao As String = "Pk_UnidadeFormacaoCurtaDuracao"
            Public Shared Fk_Area_Seriacao As String = "fk_Area_Seriacao"
            Public Shared Codigo As String = "Codigo"
            Public Shared UnidadeFormacaoCurtaDuracaoX As String = "UnidadeFormacaoCurtaDuracao"
            Public Shared Horas As String = "Horas"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region
    End Class
#End Region

#Region "Versao"
    '''<summary>
    ''' Strongly-typed collection for the Versao class.
    '''</summary>
    <Serializable()>
    Public Class VersaoCollection
        Inherits ActiveList(Of Versao, VersaoCollection)

        ''' <summary>
        ''' Empty constructor; the list starts with no items, and its where conditions are whatever
        ''' the ActiveList base holds in wheres.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Applies the collection's where conditions in memory and removes every item that fails an
        ''' Equals condition; the same collection is changed and returned, not a copy.
        ''' </summary>
        Public Function Filter() As VersaoCollection
            ' Walks from the last index down to 0 so that removing an item never shifts the ones
            ' still to be visited. Example: with three items where index 1 fails, indices 2, 1 and
            ' 0 are checked, and index 0 stays in place after the removal.
            For index As Integer = Me.Count - 1 To 0 Step -1
                Dim Versao As Versao = Me(index)
                ' Every condition is checked against the current item; the first one that fails
                ' removes it.
                For Each col As Where In Me.wheres
                    Dim mismatch As Boolean = False
                    ' The property is looked up by the condition's column name, ignoring case, so
                    ' a column name such as FK_Escola matches the property Fk_Escola.
                    Dim prop As Reflection.PropertyInfo = Versao.GetType.GetProperty(col.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                    ' A column named like its class, such as Versao, is the property VersaoX.
                    If prop Is Nothing Then prop = Versao.GetType.GetProperty(col.ColumnName & "X", Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)

                    ' Write-only properties are skipped, and their condition never removes an
                    ' item.
                    If prop.CanRead Then
                        Dim val As Object = prop.GetValue(Versao, Nothing)
                        ' Only Comparison.Equals is evaluated; for any other comparison mismatch
                        ' stays False and the item is kept.
                        Select Case col.Comparison
                            Case Comparison.Equals
                                ' Object.Equals on the boxed value needs a parameter of the same
                                ' type, so an Integer property never matches a Long or a String
                                ' parameter holding the same number. A Nothing property value
                                ' matches only a Nothing parameter.
                                If Not Object.Equals(val, col.ParameterValue) Then
                                    ' For example, an item whose VersaoX is "a", checked against a
                                    ' condition on Versao with value "b", is marked here and
                                    ' removed below.
                                    mismatch = True
                                End If
                        End Select
                    End If

                    ' Exit For stops checking more conditions against an item that has already
                    ' been removed.
                    If mismatch Then
                        Me.Remove(Versao)
                        Exit For
                    End If
                Next
            Next

            ' Returns the same instance so calls can be chained.
            Return Me
        End Function
    End Class

    '''<summary>
    ''' This is an ActiveRecord class which wraps the D_Versao table.
    '''</summary>
    <Serializable()>
    Public Class Versao
        Inherits ActiveRecord(Of Versao)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Same construction order as UnidadeFormacaoCurtaDuracao: schema, defaults, then MarkNew
        ''' so Save inserts.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' With False, no defaults are applied; with True, ForceDefaults is used in place of
        ''' SetDefaults.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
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
        ''' Loads by primary key after defaults are applied; the record is not marked new.
        ''' </summary>
        Public Sub New(keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        Public Sub New(columnName As String, columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Ensures the D_Versao schema exists before any column access.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema Accessor"

        ''' <summary>
        ''' Builds the schema on first use when BaseSchema is still Nothing.
        ''' </summary>
        <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Security", "CA2112:SecuredTypesShouldNotExposeFields")> _
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' One-time build guarded by IsSchemaInitialized; it uses the same provider as
        ''' UnidadeFormacaoCurtaDuracao.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim tbl As TableSchema.Table = New TableSchema.Table("D_Versao", TableType.Table, DataService.GetInstance("SubSonicProviderFModulares"))
                tbl.Columns = New TableSchema.TableColumnCollection()
                tbl.SchemaName = "dbo"
                'columns
                Dim colvarPkVersao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                ' Column order PK_Versao, FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn,
                ' ModifiedBy defines positions 0 to 6 for the typed column properties.
                colvarPkVersao.ColumnName = "PK_Versao"
                colvarPkVersao.DataType = DbType.Int32
                colvarPkVersao.MaxLength = 0
                colvarPkVersao.AutoIncrement = True
                colvarPkVersao.IsNullable = False
                colvarPkVersao.IsPrimaryKey = True
                colvarPkVersao.IsForeignKey = False
                colvarPkVersao.IsReadOnly = False
                tbl.Columns.Add(colvarPkVersao)

                Dim colvarFkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                ' FK_Escola is nullable and not marked as a foreign key here, so no navigation
                ' property is generated for it.
                colvarFkEscola.ColumnName = "FK_Escola"
                colvarFkEscola.DataType = DbType.Int32
                colvarFkEscola.MaxLength = 0
                colvarFkEscola.AutoIncrement = False
                colvarFkEscola.IsNullable = True
                colvarFkEscola.IsPrimaryKey = False
                ' Every column after the primary key is nullable, so the Fk_Escola, CreatedOn and
                ' ModifiedOn getters map a database null to a fixed fallback value.
                colvarFkEscola.IsForeignKey = False
                colvarFkEscola.IsReadOnly = False
                tbl.Columns.Add(colvarFkEscola)

                Dim colvarVersao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                ' String columns in this table allow at most 50 characters, or 50 for CreatedBy
                ' and ModifiedBy as well.
                colvarVersao.ColumnName = "Versao"
                colvarVersao.DataType = DbType.AnsiString
                colvarVersao.MaxLength = 50
                colvarVersao.AutoIncrement = False
                colvarVersao.IsNullable = True
                colvarVersao.IsPrimaryKey = False
                colvarVersao.IsForeignKey = False
                colvarVersao.IsReadOnly = False
                tbl.Columns.Add(colvarVersao)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                tbl.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                tbl.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                tbl.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tbl.Columns.Add(colvarModifiedBy)

                ' After this assignment Schema stops rebuilding; the registration lets provider
                ' queries resolve D_Versao.
                BaseSchema = tbl
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderFModulares").AddSchema("D_Versao", tbl)
            End If
        End Sub
#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Query over D_Versao; Schema builds the table on first use.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Properties"

        ''' <summary>
        ''' Integer key read directly, since the primary key column is non-nullable.
        ''' </summary>
        <XmlAttribute("Pk_Versao")>
        Public Property Pk_Versao As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_Versao)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_Versao, value)
            End Set
        End Property

        ''' <summary>
        ''' Exposed as a plain Integer, although the column is nullable; use Fk_EscolaHasValue to
        ''' tell a stored 0 from a null.
        ''' </summary>
        <XmlAttribute("Fk_Escola")>
        Public Property Fk_Escola As Integer
            Get
                ' Reads as Nullable(Of Integer) so a database null does not fail the conversion.
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
                If (Not temp Is Nothing) Then
                    Return CInt(temp)
                Else
                    ' A null value becomes 0, the default Integer.
                    Return CType(Nothing, Integer)
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property

        ''' <summary>
        ''' Tracks whether FK_Escola is null; XmlIgnore keeps it out of XML serialization.
        ''' </summary>
        <XmlIgnore()>
        Public Property Fk_EscolaHasValue As Boolean
            Get
                ' True when any value is stored, including 0; False only for null.
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                ' Setting False writes Nothing to the column; setting True writes 0 only when the
                ' column is currently null, and otherwise leaves the existing value unchanged.
                Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
                If Not value Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf value And (temp Is Nothing) Then
                    ' Example: with FK_Escola null, setting True stores 0 and Fk_Escola then reads
                    ' 0; with FK_Escola 5, setting True keeps 5.
                    SetColumnValue(Columns.Fk_Escola, CType(Nothing, Integer))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Maps to the column Versao through Columns.VersaoX; Filter reaches this property by
        ''' adding X to that column name.
        ''' </summary>
        <XmlAttribute("VersaoX")>
        Public Property VersaoX As String
            Get
                ' A null column comes back as Nothing.
                Return GetColumnValue(Of String)(Columns.VersaoX)
            End Get
            Set(value As String)
                SetColumnValue(Columns.VersaoX, value)
            End Set
        End Property

        ''' <summary>
        ''' Nullable DateTime exposed as a non-nullable one; a null column reads as the fixed
        ''' DateTime built in the Else branch.
        ''' </summary>
        <XmlAttribute("CreatedOn")>
        Public Property CreatedOn As DateTime
            Get
                ' Reads as Nullable(Of DateTime) so a database null can be detected before
                ' conversion.
                Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If (Not temp Is Nothing) Then
                    Return CDate(temp)
                Else
                    ' The same fallback value is written by CreatedOnHasValue when it is set to
                    ' True on a null column, so reading cannot tell that value from a stored one;
                    ' check CreatedOnHasValue instead.
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' False only when CreatedOn is null in the record.
        ''' </summary>
        <XmlIgnore()>
        Public Property CreatedOnHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                ' False clears the column to null; True fills in the fallback DateTime only when
                ' the column is null, and otherwise keeps the stored date.
                Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And (temp Is Nothing) Then
                    ' Same value the getter returns for null, so getter and setter agree.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")>
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Same null handling as CreatedOn: a null reads as the fixed fallback DateTime.
        ''' </summary>
        <XmlAttribute("ModifiedOn")>
        Public Property ModifiedOn As DateTime
            Get
                Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If (Not temp Is Nothing) Then
                    Return CDate(temp)
                Else
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as CreatedOnHasValue, applied to ModifiedOn.
        ''' </summary>
        <XmlIgnore()>
        Public Property ModifiedOnHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And (temp Is Nothing) Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain nullable string column; Nothing is stored and returned as is.
        ''' </summary>
        <XmlAttribute("ModifiedBy")>
        Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property


#End Region

#Region "ObjectDataSource support"

        '''<summary>
        ''' Inserts a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Insert(varFk_Escola As Integer, varVersaoX As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            ' A new record marked new, so Save inserts it; the auto-increment PK_Versao is not
            ' set.
            Dim item As New Versao
            item.Fk_Escola = varFk_Escola
            item.VersaoX = varVersaoX
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' Saving user: the request identity name in a web context, otherwise the thread
            ' principal's identity name.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        '''<summary>
        ''' Updates a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Update(varPk_Versao As Integer, varFk_Escola As Integer, varVersaoX As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            ' Builds an unloaded record with the given key and every column taken from the
            ' arguments.
            Dim item As New Versao
            item.Pk_Versao = varPk_Versao
            item.Fk_Escola = varFk_Escola
            item.VersaoX = varVersaoX
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            ' Marks the record as existing so Save treats it as an update of the row PK_Versao
            ' identifies.
            item.IsNew = False

            ' Same choice of saving user as in Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Index 0 refers to PK_Versao because it is added first in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_VersaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        ''' <summary>
        ''' Index 2 is the Versao column, which is the VersaoX property.
        ''' </summary>
        Public Shared ReadOnly Property VersaoXColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Name strings used by the properties and by Filter's property lookup.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' Gives the Structure the instance member VB requires; it holds no data used by the
            ''' class.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_Versao As String = "PK_Versao"
            Public Shared Fk_Escola As String = "FK_Escola"
            ''' <summary>
            ''' The .NET name carries the X suffix while the database column is Versao.
            ''' </summary>
            Public Shared VersaoX As String = "Versao"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region

    End Class
#End Region

End Namespace
