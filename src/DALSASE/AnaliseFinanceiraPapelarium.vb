' Maps the E_AnaliseFinanceiraPapelaria table (schema dbo, provider SubSonicProviderGallerex) onto
' an ActiveRecord object whose shared table schema is built once, on first need, and registered
' with the provider. Every constructor, the Schema property and CreateQuery go through that schema
' before any column is touched. Typed properties read and write column values by name through the
' Columns structure. Nullable numeric and date columns come back as 0 or 1900-01-01 when null, and
' each has a HasValue companion. The shared Insert and Update routines fill a fresh instance from
' their arguments and save it under the current web or thread user name.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the E_AnaliseFinanceiraPapelaria table.
    ''' </summary>
    <Serializable()> _
    Public Class AnaliseFinanceiraPapelarium
        Inherits ActiveRecord(Of AnaliseFinanceiraPapelarium)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds a new, unsaved row: it makes sure the shared schema exists, applies the base
        ''' class defaults, then marks the object new so a later Save inserts instead of updating.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' With useDatabaseDefaults True the base ForceDefaults is used in place of SetDefaults.
        ''' With False no defaults are applied at all, because InitSetDefaults is not called on this
        ''' path. Either way the object is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Thin wrapper around the base SetDefaults, used by every constructor except the one
        ''' taking useDatabaseDefaults.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key after defaults are set, so the loaded values
        ''' overwrite the defaults. The instance is not marked new here; the result of LoadByKey
        ''' decides its state.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row whose column matches the given value. columnName is expected to be one of
        ''' the names held in the Columns structure, such as Columns.Fk_AnaliseFinanceira.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Delegates to GetTableSchema. Every constructor calls this first so that BaseSchema is in
        ''' place before GetColumnValue or SetColumnValue look up columns.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Lets shared code, such as CreateQuery and the column accessors, get the table definition
        ''' without any instance having been created, by building the schema lazily when BaseSchema
        ''' is still Nothing.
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
            ' The IsSchemaInitialized guard makes the build run once; later calls reuse the schema
            ' already stored in BaseSchema and registered with the provider.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tbl As TableSchema.Table = New TableSchema.Table("E_AnaliseFinanceiraPapelaria", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                tbl.Columns = New TableSchema.TableColumnCollection()
                tbl.SchemaName = "dbo"
                'columns
                Dim colvarPkAnaliseFinanceiraProdutos As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                ' The primary key is an auto-incremented Int32 and the only column declared
                ' non-nullable. Insert therefore never sets it; the database assigns it.
                colvarPkAnaliseFinanceiraProdutos.ColumnName = "PK_AnaliseFinanceiraProdutos"
                colvarPkAnaliseFinanceiraProdutos.DataType = DbType.Int32
                colvarPkAnaliseFinanceiraProdutos.MaxLength = 0
                colvarPkAnaliseFinanceiraProdutos.AutoIncrement = True
                colvarPkAnaliseFinanceiraProdutos.IsNullable = False
                colvarPkAnaliseFinanceiraProdutos.IsPrimaryKey = True
                colvarPkAnaliseFinanceiraProdutos.IsForeignKey = False
                colvarPkAnaliseFinanceiraProdutos.IsReadOnly = False
                tbl.Columns.Add(colvarPkAnaliseFinanceiraProdutos)

                ' A nullable Int32 declared with IsForeignKey False, so the schema records no
                ' relation to another table and the value is stored as a plain number.
                Dim colvarFkAnaliseFinanceira As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFkAnaliseFinanceira.ColumnName = "FK_AnaliseFinanceira"
                colvarFkAnaliseFinanceira.DataType = DbType.Int32
                colvarFkAnaliseFinanceira.MaxLength = 0
                colvarFkAnaliseFinanceira.AutoIncrement = False
                colvarFkAnaliseFinanceira.IsNullable = True
                colvarFkAnaliseFinanceira.IsPrimaryKey = False
                colvarFkAnaliseFinanceira.IsForeignKey = False
                colvarFkAnaliseFinanceira.IsReadOnly = False
                tbl.Columns.Add(colvarFkAnaliseFinanceira)

                ' String columns use AnsiString with MaxLength 50. Numeric and date columns use
                ' MaxLength 0 because length does not apply to them.
                Dim colvarDescricaoOutras As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarDescricaoOutras.ColumnName = "DescricaoOutras"
                colvarDescricaoOutras.DataType = DbType.AnsiString
                colvarDescricaoOutras.MaxLength = 50
                colvarDescricaoOutras.AutoIncrement = False
                colvarDescricaoOutras.IsNullable = True
                colvarDescricaoOutras.IsPrimaryKey = False
                colvarDescricaoOutras.IsForeignKey = False
                colvarDescricaoOutras.IsReadOnly = False
                tbl.Columns.Add(colvarDescricaoOutras)

                ' Outras, Produtos, MaterialEscolar, Biblioteca, Premios and Total are all
                ' nullable Double columns with identical settings apart from their names.
                Dim colvarOutras As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarOutras.ColumnName = "Outras"
                colvarOutras.DataType = DbType.Double
                colvarOutras.MaxLength = 0
                colvarOutras.AutoIncrement = False
                colvarOutras.IsNullable = True
                colvarOutras.IsPrimaryKey = False
                colvarOutras.IsForeignKey = False
                colvarOutras.IsReadOnly = False
                tbl.Columns.Add(colvarOutras)

                Dim colvarProdutos As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarProdutos.ColumnName = "Produtos"
                colvarProdutos.DataType = DbType.Double
                colvarProdutos.MaxLength = 0
                colvarProdutos.AutoIncrement = False
                colvarProdutos.IsNullable = True
                colvarProdutos.IsPrimaryKey = False
                colvarProdutos.IsForeignKey = False
                colvarProdutos.IsReadOnly = False
                tbl.Columns.Add(colvarProdutos)

                Dim colvarMaterialEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarMaterialEscolar.ColumnName = "MaterialEscolar"
                colvarMaterialEscolar.DataType = DbType.Double
                colvarMaterialEscolar.MaxLength = 0
                colvarMaterialEscolar.AutoIncrement = False
                colvarMaterialEscolar.IsNullable = True
                colvarMaterialEscolar.IsPrimaryKey = False
                colvarMaterialEscolar.IsForeignKey = False
                colvarMaterialEscolar.IsReadOnly = False
                tbl.Columns.Add(colvarMaterialEscolar)

                Dim colvarBiblioteca As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarBiblioteca.ColumnName = "Biblioteca"
                colvarBiblioteca.DataType = DbType.Double
                colvarBiblioteca.MaxLength = 0
                colvarBiblioteca.AutoIncrement = False
                colvarBiblioteca.IsNullable = True
                colvarBiblioteca.IsPrimaryKey = False
                colvarBiblioteca.IsForeignKey = False
                colvarBiblioteca.IsReadOnly = False
                tbl.Columns.Add(colvarBiblioteca)

                Dim colvarPremios As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarPremios.ColumnName = "Premios"
                colvarPremios.DataType = DbType.Double
                colvarPremios.MaxLength = 0
                colvarPremios.AutoIncrement = False
                colvarPremios.IsNullable = True
                colvarPremios.IsPrimaryKey = False
                colvarPremios.IsForeignKey = False
                colvarPremios.IsReadOnly = False
                tbl.Columns.Add(colvarPremios)

                ' Total is stored as its own column; nothing in this class computes it from the
                ' other amounts. Callers of Insert and Update pass it in explicitly.
                Dim colvarTotal As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarTotal.ColumnName = "Total"
                colvarTotal.DataType = DbType.Double
                colvarTotal.MaxLength = 0
                colvarTotal.AutoIncrement = False
                colvarTotal.IsNullable = True
                colvarTotal.IsPrimaryKey = False
                colvarTotal.IsForeignKey = False
                colvarTotal.IsReadOnly = False
                tbl.Columns.Add(colvarTotal)

                ' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are nullable audit columns:
                ' DateTime for the times and 50-character AnsiString for the user names.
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

                ' BaseSchema is assigned before the table is added to the provider, so the Schema
                ' property already returns this table. Registering it under the table name lets
                ' queries built elsewhere resolve it through the provider.
                BaseSchema = tbl
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("E_AnaliseFinanceiraPapelaria", tbl)
            End If
        End Sub

        ''' <summary>
        ''' Returns a new Query over this table. Reading Schema triggers the schema build if no
        ''' instance has been created yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"
        ''' <summary>
        ''' The XML attribute name differs in case from the database column name (Pk_ vs PK_).
        ''' Serialization uses the attribute name, while column lookup goes through
        ''' Columns.Pk_AnaliseFinanceiraProdutos.
        ''' </summary>
        <XmlAttribute("Pk_AnaliseFinanceiraProdutos")> _
        Public Property Pk_AnaliseFinanceiraProdutos() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_AnaliseFinanceiraProdutos)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_AnaliseFinanceiraProdutos, value)
            End Set
        End Property

        <XmlAttribute("Fk_AnaliseFinanceira")> _
        Public Property Fk_AnaliseFinanceira() As Integer
            Get
                ' A database null is returned as 0, so a 0 from this getter cannot be told apart
                ' from a stored 0; use Fk_AnaliseFinanceiraHasValue for that.
                Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AnaliseFinanceira)
                If Not prop.HasValue Then
                    Return 0
                Else
                    Return prop.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_AnaliseFinanceira, value)
            End Set
        End Property
        ''' <summary>
        ''' Reports or controls whether the column holds a value rather than null. It is marked
        ''' XmlIgnore so serialization carries only the value itself.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_AnaliseFinanceiraHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AnaliseFinanceira).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Setting False writes Nothing, making the column null. Setting True writes 0 only
                ' if the column is currently null and keeps an existing value. For example, with 7
                ' stored, True leaves 7; False then stores null and the getter returns 0.
                Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_AnaliseFinanceira)
                If Not value Then
                    SetColumnValue(Columns.Fk_AnaliseFinanceira, Nothing)
                ElseIf value And Not prop.HasValue Then
                    SetColumnValue(Columns.Fk_AnaliseFinanceira, 0)
                End If
            End Set
        End Property
        ''' <summary>
        ''' DescricaoOutras is returned as read from the column, with no substitute for null, unlike
        ''' the numeric and date properties.
        ''' </summary>
        <XmlAttribute("DescricaoOutras")> _
        Public Property DescricaoOutras() As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoOutras)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DescricaoOutras, value)
            End Set
        End Property

        <XmlAttribute("Outras")> _
        Public Property Outras() As Double
            Get
                ' Null becomes 0 here as well. OutrasHasValue is the only way to tell a null apart
                ' from a stored 0.
                Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Outras)
                If Not prop.HasValue Then
                    Return 0
                Else
                    Return prop.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Outras, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property OutrasHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.Outras).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Same rule as the other HasValue setters: False stores null, and True stores 0
                ' only when nothing is stored yet.
                Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Outras)
                If Not value Then
                    SetColumnValue(Columns.Outras, Nothing)
                ElseIf value And Not prop.HasValue Then
                    SetColumnValue(Columns.Outras, 0)
                End If
            End Set
        End Property
        <XmlAttribute("Produtos")> _
        Public Property Produtos() As Double
            Get
                ' The same null-to-0 rule applies to Produtos, MaterialEscolar, Biblioteca,
                ' Premios and Total, each paired with its own HasValue property.
                Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Produtos)
                If Not prop.HasValue Then
                    Return 0
                Else
                    Return prop.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Produtos, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ProdutosHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.Produtos).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Produtos)
                If Not value Then
                    SetColumnValue(Columns.Produtos, Nothing)
                ElseIf value And Not prop.HasValue Then
                    SetColumnValue(Columns.Produtos, 0)
                End If
            End Set
        End Property
        <XmlAttribute("MaterialEscolar")> _
        Public Property MaterialEscolar() As Double
            Get
                Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MaterialEscolar)
                If Not prop.HasValue Then
                    Return 0
                Else
                    Return prop.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.MaterialEscolar, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property MaterialEscolarHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.MaterialEscolar).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.MaterialEscolar)
                If Not value Then
                    SetColumnValue(Columns.MaterialEscolar, Nothing)
                ElseIf value And Not prop.HasValue Then
                    SetColumnValue(Columns.MaterialEscolar, 0)
                End If
            End Set
        End Property
        <XmlAttribute("Biblioteca")> _
        Public Property Biblioteca() As Double
            Get
                Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Biblioteca)
                If Not prop.HasValue Then
                    Return 0
                Else
                    Return prop.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Biblioteca, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property BibliotecaHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.Biblioteca).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Biblioteca)
                If Not value Then
                    SetColumnValue(Columns.Biblioteca, Nothing)
                ElseIf value And Not prop.HasValue Then
                    SetColumnValue(Columns.Biblioteca, 0)
                End If
            End Set
        End Property
        <XmlAttribute("Premios")> _
        Public Property Premios() As Double
            Get
                Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Premios)
                If Not prop.HasValue Then
                    Return 0
                Else
                    Return prop.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Premios, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property PremiosHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.Premios).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Premios)
                If Not value Then
                    SetColumnValue(Columns.Premios, Nothing)
                ElseIf value And Not prop.HasValue Then
                    SetColumnValue(Columns.Premios, 0)
                End If
            End Set
        End Property
        <XmlAttribute("Total")> _
        Public Property Total() As Double
            Get
                ' Total reads the stored column only; it is not the sum of the other amount
                ' properties.
                Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Total)
                If Not prop.HasValue Then
                    Return 0
                Else
                    Return prop.Value
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Total, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TotalHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.Total).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Turning TotalHasValue on over a null stores 0. With 12.5 already stored, the
                ' value stays 12.5.
                Dim prop As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Total)
                If Not value Then
                    SetColumnValue(Columns.Total, Nothing)
                ElseIf value And Not prop.HasValue Then
                    SetColumnValue(Columns.Total, 0)
                End If
            End Set
        End Property
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As DateTime
                ' A null CreatedOn is reported as 1900-01-01, a sentinel that callers must treat
                ' as "no date". CreatedOnHasValue distinguishes it from a real date.
                Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not prop.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = prop.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Setting True on a null column stores 1900-01-01, so the getter returns the same
                ' date before and after. The column, however, is no longer null when saved.
                Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not prop.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Returned as stored. The same holds for ModifiedBy.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim result As DateTime
                ' ModifiedOn follows the same 1900-01-01 substitution for null as CreatedOn.
                Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not prop.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = prop.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Setting False stores null. Setting True over null stores 1900-01-01, and an
                ' existing date is left untouched.
                Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not prop.HasValue Then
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

#Region "Press ALT+J for help: ActiveRecord Usage"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Overloads Shared Sub Insert(ByVal varFk_AnaliseFinanceira As Integer, ByVal varDescricaoOutras As String, ByVal varOutras As Double, ByVal varProdutos As Double, ByVal varMaterialEscolar As Double, ByVal varBiblioteca As Double, ByVal varPremios As Double, ByVal varTotal As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' The parameterless constructor applies defaults and marks the item new, so the Save
            ' below inserts. The primary key is left unset for the database to generate.
            Dim item As New AnaliseFinanceiraPapelarium()

            ' All parameters are non-nullable types, so each nullable column receives a concrete
            ' value. Passing 0 or a DateTime stores that value, not null; no argument here can
            ' produce a null amount or date.
            item.Fk_AnaliseFinanceira = varFk_AnaliseFinanceira

            item.DescricaoOutras = varDescricaoOutras

            item.Outras = varOutras

            item.Produtos = varProdutos

            item.MaterialEscolar = varMaterialEscolar

            item.Biblioteca = varBiblioteca

            item.Premios = varPremios

            item.Total = varTotal

            ' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are taken from the caller as given;
            ' this routine does not fill them itself.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Save is given a user name. Inside an ASP.NET request, HttpContext.Current is set and
            ' the web user's identity name is used; outside a request it is Nothing, so the
            ' thread's principal is used instead.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Overloads Shared Sub Update(ByVal varPk_AnaliseFinanceiraProdutos As Integer, ByVal varFk_AnaliseFinanceira As Integer, ByVal varDescricaoOutras As String, ByVal varOutras As Double, ByVal varProdutos As Double, ByVal varMaterialEscolar As Double, ByVal varBiblioteca As Double, ByVal varPremios As Double, ByVal varTotal As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' The item is built from the arguments instead of being loaded from the database, so
            ' every column is overwritten with the values passed in, including the audit columns.
            Dim item As New AnaliseFinanceiraPapelarium()

            ' The key tells Save which existing row the update applies to.
            item.Pk_AnaliseFinanceiraProdutos = varPk_AnaliseFinanceiraProdutos

            item.Fk_AnaliseFinanceira = varFk_AnaliseFinanceira

            item.DescricaoOutras = varDescricaoOutras

            item.Outras = varOutras

            item.Produtos = varProdutos

            item.MaterialEscolar = varMaterialEscolar

            item.Biblioteca = varBiblioteca

            item.Premios = varPremios

            item.Total = varTotal

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The constructor marked the item new. Clearing IsNew before Save makes it issue an
            ' update of the row with this key instead of an insert; moving this line after Save
            ' would insert a new row.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Each accessor returns the schema column at a fixed index, 0 through 12, matching the
        ''' order used in GetTableSchema; reading Schema builds the schema first if needed.
        ''' </summary>
        Public Shared ReadOnly Property Pk_AnaliseFinanceiraProdutosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AnaliseFinanceiraColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoOutrasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property OutrasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property ProdutosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property MaterialEscolarColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property BibliotecaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property PremiosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        ''' <summary>
        ''' Index 8 is Total, the ninth column added in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 12 is the last column added, ModifiedBy.
                Return Schema.Columns(12)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names used as keys by GetColumnValue, SetColumnValue and
        ''' LoadByParam. Each value must match a ColumnName set in GetTableSchema.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' VB requires every Structure to declare at least one instance member; x holds nothing
            ''' used by this class.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' This value is spelled PK_ in upper case, matching the database column, even though
            ''' the field and property are named Pk_.
            ''' </summary>
            Public Shared Pk_AnaliseFinanceiraProdutos As String = "PK_AnaliseFinanceiraProdutos"
            Public Shared Fk_AnaliseFinanceira As String = "FK_AnaliseFinanceira"
            Public Shared DescricaoOutras As String = "DescricaoOutras"
            Public Shared Outras As String = "Outras"
            Public Shared Produtos As String = "Produtos"
            Public Shared MaterialEscolar As String = "MaterialEscolar"
            Public Shared Biblioteca As String = "Biblioteca"
            Public Shared Premios As String = "Premios"
            Public Shared Total As String = "Total"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region
    End Class
End Namespace
