' Maps one database table to a SubSonic ActiveRecord class: each instance holds one row, and the
' shared members describe and query the whole table. The table definition is built once, lazily,
' by GetTableSchema, kept in the shared BaseSchema and registered with the named data provider.
' Every constructor, the Schema property and CreateQuery reach that definition through SetSQLProps
' before doing anything else. Typed properties read and write row values through GetColumnValue
' and SetColumnValue, keyed by the column-name strings in the Columns structure, and most nullable
' value columns are exposed as a plain value plus a HasValue flag. The shared Insert and Update
' methods fill a fresh instance from their arguments and save it under the current web or thread
' user name.
Option Strict On
Option Explicit On

Imports System
Imports System.Data
Imports System.Linq.Expressions
Imports System.Web
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Marked Serializable so instances can go through the runtime serializers; the XmlAttribute
    ''' and XmlIgnore markers on the properties separately decide what appears in the XML form.
    ''' </summary>
    <Serializable()> _
    Public Class D_AtualizacaoDadosDetelhe
        Inherits ActiveRecord(Of D_AtualizacaoDadosDetelhe)

#Region ".Ctors and Default Settings"

        ''' <summary>
        ''' Constructor for a row that is not yet stored. The schema is ensured first so the column
        ''' list exists when defaults are applied. SetDefaults then fills the values, and MarkNew
        ''' flags the instance so a later Save inserts rather than updates.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is True, ForceDefaults runs. When it is False no defaults step
        ''' runs at all, unlike the parameterless constructor, which always goes through
        ''' InitSetDefaults. In both cases the instance is marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Single wrapper around SetDefaults shared by three constructors, so the defaults step can
        ''' be changed in one place.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value. Defaults are set first and then replaced
        ''' by whatever LoadByKey reads. MarkNew is not called, so the loaded instance keeps the
        ''' state that LoadByKey gives it.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row whose named column equals the given value. Pass one of the strings from the
        ''' Columns structure, because those are the exact names registered in the schema, including
        ''' the upper-case PK_ and FK_ prefixes.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared entry point used by every constructor and by the Schema property. It only
        ''' delegates to GetTableSchema, whose initialisation flag turns every call after the first
        ''' into a single check.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region ".Schema Access"

        ''' <summary>
        ''' Shared, read-only access to the table definition for callers that have no instance, such
        ''' as CreateQuery and the index-based column accessors further down.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema is empty until the first build. The first read of Schema therefore
                ' triggers the build, and later reads return the stored table directly.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the table definition once for the type. Twenty-four columns are added in a fixed
        ''' order, and the index-based accessors in the Columns Struct region depend on that order.
        ''' Inserting or moving a column here shifts the index of every column after it, so those
        ''' accessors must be updated together with this list.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' The IsSchemaInitialized guard stops the columns from being added again, and the
            ' schema from being registered a second time, when several constructors or Schema
            ' reads run.
            If IsSchemaInitialized = False Then
                ' The table is bound to a provider looked up by name, and the same name string is
                ' used again where the finished schema is registered. The two strings must stay
                ' identical, or the schema would be registered with a different provider from the
                ' one the table uses.
                Dim tbl As New TableSchema.Table("D_AtualizacaoDadosDetelhes", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                tbl.Columns = New TableSchema.TableColumnCollection
                tbl.SchemaName = "dbo"

                ' Primary key: a 32-bit auto-increment integer that cannot be null. The database
                ' supplies its value on insert, which is why Insert takes no key argument and only
                ' Update sets it.
                Dim colvarPkAtualizacaoDadosDetalhes As New TableSchema.TableColumn(tbl)
                colvarPkAtualizacaoDadosDetalhes.ColumnName = "PK_AtualizacaoDadosDetalhes"
                colvarPkAtualizacaoDadosDetalhes.DataType = DbType.Int32
                colvarPkAtualizacaoDadosDetalhes.MaxLength = 0
                colvarPkAtualizacaoDadosDetalhes.AutoIncrement = True
                colvarPkAtualizacaoDadosDetalhes.IsNullable = False
                colvarPkAtualizacaoDadosDetalhes.IsPrimaryKey = True
                colvarPkAtualizacaoDadosDetalhes.IsForeignKey = False
                colvarPkAtualizacaoDadosDetalhes.IsReadOnly = False
                tbl.Columns.Add(colvarPkAtualizacaoDadosDetalhes)

                ' Nullable integer that this schema flags as neither a primary nor a foreign key,
                ' so no relation metadata comes from this column definition.
                Dim colvarFkAtualizacaoDados As New TableSchema.TableColumn(tbl)
                colvarFkAtualizacaoDados.ColumnName = "FK_AtualizacaoDados"
                colvarFkAtualizacaoDados.DataType = DbType.Int32
                colvarFkAtualizacaoDados.MaxLength = 0
                colvarFkAtualizacaoDados.AutoIncrement = False
                colvarFkAtualizacaoDados.IsNullable = True
                colvarFkAtualizacaoDados.IsPrimaryKey = False
                colvarFkAtualizacaoDados.IsForeignKey = False
                colvarFkAtualizacaoDados.IsReadOnly = False
                tbl.Columns.Add(colvarFkAtualizacaoDados)

                ' AnsiString marks non-Unicode text. MaxLength is the character limit recorded in
                ' the schema: 200 here, 100 for the next two text columns, 500 for the two text
                ' value columns and 250 for the three By columns at the end.
                Dim colvarDescricaoCampo As New TableSchema.TableColumn(tbl)
                colvarDescricaoCampo.ColumnName = "DescricaoCampo"
                colvarDescricaoCampo.DataType = DbType.AnsiString
                colvarDescricaoCampo.MaxLength = 200
                colvarDescricaoCampo.AutoIncrement = False
                colvarDescricaoCampo.IsNullable = True
                colvarDescricaoCampo.IsPrimaryKey = False
                colvarDescricaoCampo.IsForeignKey = False
                colvarDescricaoCampo.IsReadOnly = False
                tbl.Columns.Add(colvarDescricaoCampo)

                ' Text column limited to 100 characters, nullable like every column except the
                ' key.
                Dim colvarTabelaBD As New TableSchema.TableColumn(tbl)
                colvarTabelaBD.ColumnName = "TabelaBD"
                colvarTabelaBD.DataType = DbType.AnsiString
                colvarTabelaBD.MaxLength = 100
                colvarTabelaBD.AutoIncrement = False
                colvarTabelaBD.IsNullable = True
                colvarTabelaBD.IsPrimaryKey = False
                colvarTabelaBD.IsForeignKey = False
                colvarTabelaBD.IsReadOnly = False
                tbl.Columns.Add(colvarTabelaBD)

                ' Same definition as the previous column: 100-character nullable AnsiString.
                Dim colvarCampoBD As New TableSchema.TableColumn(tbl)
                colvarCampoBD.ColumnName = "CampoBD"
                colvarCampoBD.DataType = DbType.AnsiString
                colvarCampoBD.MaxLength = 100
                colvarCampoBD.AutoIncrement = False
                colvarCampoBD.IsNullable = True
                colvarCampoBD.IsPrimaryKey = False
                colvarCampoBD.IsForeignKey = False
                colvarCampoBD.IsReadOnly = False
                tbl.Columns.Add(colvarCampoBD)

                ' Nullable integer. Its property returns 0 when the column is null, so
                ' TipoCampoBDHasValue is needed to tell a null from a stored 0.
                Dim colvarTipoCampoBD As New TableSchema.TableColumn(tbl)
                colvarTipoCampoBD.ColumnName = "TipoCampoBD"
                colvarTipoCampoBD.DataType = DbType.Int32
                colvarTipoCampoBD.MaxLength = 0
                colvarTipoCampoBD.AutoIncrement = False
                colvarTipoCampoBD.IsNullable = True
                colvarTipoCampoBD.IsPrimaryKey = False
                colvarTipoCampoBD.IsForeignKey = False
                colvarTipoCampoBD.IsReadOnly = False
                tbl.Columns.Add(colvarTipoCampoBD)

                ' Nullable integer. MaxLength is 0 here, as it is for every integer, boolean,
                ' double and date-time column in this table; only the text columns carry a limit.
                Dim colvarPkRegistoDaTabela As New TableSchema.TableColumn(tbl)
                colvarPkRegistoDaTabela.ColumnName = "PK_RegistoDaTabela"
                colvarPkRegistoDaTabela.DataType = DbType.Int32
                colvarPkRegistoDaTabela.MaxLength = 0
                colvarPkRegistoDaTabela.AutoIncrement = False
                colvarPkRegistoDaTabela.IsNullable = True
                colvarPkRegistoDaTabela.IsPrimaryKey = False
                colvarPkRegistoDaTabela.IsForeignKey = False
                colvarPkRegistoDaTabela.IsReadOnly = False
                tbl.Columns.Add(colvarPkRegistoDaTabela)

                ' First of five columns that share the ValorInicial prefix and differ only by
                ' type, in the order text, boolean, integer, double and date-time. The five
                ' columns after them repeat the same type order without the prefix, so a row can
                ' hold one value of each type in each set.
                Dim colvarValorInicialTexto As New TableSchema.TableColumn(tbl)
                colvarValorInicialTexto.ColumnName = "ValorInicialTexto"
                colvarValorInicialTexto.DataType = DbType.AnsiString
                colvarValorInicialTexto.MaxLength = 500
                colvarValorInicialTexto.AutoIncrement = False
                colvarValorInicialTexto.IsNullable = True
                colvarValorInicialTexto.IsPrimaryKey = False
                colvarValorInicialTexto.IsForeignKey = False
                colvarValorInicialTexto.IsReadOnly = False
                tbl.Columns.Add(colvarValorInicialTexto)

                ' DbType.Boolean; the ValorInicialBit property reads a null here as False.
                Dim colvarValorInicialBit As New TableSchema.TableColumn(tbl)
                colvarValorInicialBit.ColumnName = "ValorInicialBit"
                colvarValorInicialBit.DataType = DbType.Boolean
                colvarValorInicialBit.MaxLength = 0
                colvarValorInicialBit.AutoIncrement = False
                colvarValorInicialBit.IsNullable = True
                colvarValorInicialBit.IsPrimaryKey = False
                colvarValorInicialBit.IsForeignKey = False
                colvarValorInicialBit.IsReadOnly = False
                tbl.Columns.Add(colvarValorInicialBit)

                ' DbType.Int32 within the ValorInicial set; a null reads as 0 through its
                ' property.
                Dim colvarValorInicialINT As New TableSchema.TableColumn(tbl)
                colvarValorInicialINT.ColumnName = "ValorInicialINT"
                colvarValorInicialINT.DataType = DbType.Int32
                colvarValorInicialINT.MaxLength = 0
                colvarValorInicialINT.AutoIncrement = False
                colvarValorInicialINT.IsNullable = True
                colvarValorInicialINT.IsPrimaryKey = False
                colvarValorInicialINT.IsForeignKey = False
                colvarValorInicialINT.IsReadOnly = False
                tbl.Columns.Add(colvarValorInicialINT)

                ' DbType.Double, read back as a nullable Double and turned into 0 when the column
                ' is null.
                Dim colvarValorInicialFloat As New TableSchema.TableColumn(tbl)
                colvarValorInicialFloat.ColumnName = "ValorInicialFloat"
                colvarValorInicialFloat.DataType = DbType.Double
                colvarValorInicialFloat.MaxLength = 0
                colvarValorInicialFloat.AutoIncrement = False
                colvarValorInicialFloat.IsNullable = True
                colvarValorInicialFloat.IsPrimaryKey = False
                colvarValorInicialFloat.IsForeignKey = False
                colvarValorInicialFloat.IsReadOnly = False
                tbl.Columns.Add(colvarValorInicialFloat)

                ' Date-time column of the ValorInicial set. A null reads back as the fixed date
                ' built inside the property getter, not as DateTime.MinValue.
                Dim colvarValorInicialDate As New TableSchema.TableColumn(tbl)
                colvarValorInicialDate.ColumnName = "ValorInicialDate"
                colvarValorInicialDate.DataType = DbType.DateTime
                colvarValorInicialDate.MaxLength = 0
                colvarValorInicialDate.AutoIncrement = False
                colvarValorInicialDate.IsNullable = True
                colvarValorInicialDate.IsPrimaryKey = False
                colvarValorInicialDate.IsForeignKey = False
                colvarValorInicialDate.IsReadOnly = False
                tbl.Columns.Add(colvarValorInicialDate)

                ' Start of the unprefixed set, again text first, with the same 500-character limit
                ' as ValorInicialTexto.
                Dim colvarValorTexto As New TableSchema.TableColumn(tbl)
                colvarValorTexto.ColumnName = "ValorTexto"
                colvarValorTexto.DataType = DbType.AnsiString
                colvarValorTexto.MaxLength = 500
                colvarValorTexto.AutoIncrement = False
                colvarValorTexto.IsNullable = True
                colvarValorTexto.IsPrimaryKey = False
                colvarValorTexto.IsForeignKey = False
                colvarValorTexto.IsReadOnly = False
                tbl.Columns.Add(colvarValorTexto)

                ' Boolean of the unprefixed set; null reads as False through ValorBit.
                Dim colvarValorBit As New TableSchema.TableColumn(tbl)
                colvarValorBit.ColumnName = "ValorBit"
                colvarValorBit.DataType = DbType.Boolean
                colvarValorBit.MaxLength = 0
                colvarValorBit.AutoIncrement = False
                colvarValorBit.IsNullable = True
                colvarValorBit.IsPrimaryKey = False
                colvarValorBit.IsForeignKey = False
                colvarValorBit.IsReadOnly = False
                tbl.Columns.Add(colvarValorBit)

                ' Integer of the unprefixed set; null reads as 0 through ValorINT.
                Dim colvarValorINT As New TableSchema.TableColumn(tbl)
                colvarValorINT.ColumnName = "ValorINT"
                colvarValorINT.DataType = DbType.Int32
                colvarValorINT.MaxLength = 0
                colvarValorINT.AutoIncrement = False
                colvarValorINT.IsNullable = True
                colvarValorINT.IsPrimaryKey = False
                colvarValorINT.IsForeignKey = False
                colvarValorINT.IsReadOnly = False
                tbl.Columns.Add(colvarValorINT)

                ' Double of the unprefixed set; null reads as 0 through ValorFloat.
                Dim colvarValorFloat As New TableSchema.TableColumn(tbl)
                colvarValorFloat.ColumnName = "ValorFloat"
                colvarValorFloat.DataType = DbType.Double
                colvarValorFloat.MaxLength = 0
                colvarValorFloat.AutoIncrement = False
                colvarValorFloat.IsNullable = True
                colvarValorFloat.IsPrimaryKey = False
                colvarValorFloat.IsForeignKey = False
                colvarValorFloat.IsReadOnly = False
                tbl.Columns.Add(colvarValorFloat)

                ' Date-time of the unprefixed set; null reads as the fixed fallback date through
                ' ValorDate.
                Dim colvarValorDate As New TableSchema.TableColumn(tbl)
                colvarValorDate.ColumnName = "ValorDate"
                colvarValorDate.DataType = DbType.DateTime
                colvarValorDate.MaxLength = 0
                colvarValorDate.AutoIncrement = False
                colvarValorDate.IsNullable = True
                colvarValorDate.IsPrimaryKey = False
                colvarValorDate.IsForeignKey = False
                colvarValorDate.IsReadOnly = False
                tbl.Columns.Add(colvarValorDate)

                ' Nullable boolean column outside the two value sets; its property maps null to
                ' False like the other boolean columns.
                Dim colvarValorAtualizado As New TableSchema.TableColumn(tbl)
                colvarValorAtualizado.ColumnName = "ValorAtualizado"
                colvarValorAtualizado.DataType = DbType.Boolean
                colvarValorAtualizado.MaxLength = 0
                colvarValorAtualizado.AutoIncrement = False
                colvarValorAtualizado.IsNullable = True
                colvarValorAtualizado.IsPrimaryKey = False
                colvarValorAtualizado.IsForeignKey = False
                colvarValorAtualizado.IsReadOnly = False
                tbl.Columns.Add(colvarValorAtualizado)

                ' Six columns close the table as three pairs matched by name, CreatedOn with
                ' CreatedBy, ModifiedOn with ModifiedBy and DeletedOn with DeletedBy. Each pair is
                ' a nullable date-time followed by a 250-character nullable text column.
                Dim colvarCreatedOn As New TableSchema.TableColumn(tbl)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                tbl.Columns.Add(colvarCreatedOn)

                ' 250-character text paired with CreatedOn.
                Dim colvarCreatedBy As New TableSchema.TableColumn(tbl)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                tbl.Columns.Add(colvarCreatedBy)

                ' Date-time paired with ModifiedBy; null reads as the fixed fallback date.
                Dim colvarModifiedOn As New TableSchema.TableColumn(tbl)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                tbl.Columns.Add(colvarModifiedOn)

                ' 250-character text paired with ModifiedOn.
                Dim colvarModifiedBy As New TableSchema.TableColumn(tbl)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tbl.Columns.Add(colvarModifiedBy)

                ' Date-time paired with DeletedBy; null reads as the fixed fallback date.
                Dim colvarDeletedOn As New TableSchema.TableColumn(tbl)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                tbl.Columns.Add(colvarDeletedOn)

                ' Last column added, so it sits at index 23 in the accessors below.
                Dim colvarDeletedBy As New TableSchema.TableColumn(tbl)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                tbl.Columns.Add(colvarDeletedBy)

                ' Storing the table in BaseSchema is what the Schema property checks for, so from
                ' this point Schema returns it without rebuilding. The registration that follows
                ' is keyed by the same table name passed to the TableSchema.Table constructor.
                BaseSchema = tbl
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("D_AtualizacaoDadosDetelhes", tbl)
            End If
        End Sub

#End Region

#Region ".Query Accessor"

        ''' <summary>
        ''' Returns a new SubSonic Query over this table. Going through Schema rather than
        ''' BaseSchema builds the definition first if no instance has been created yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region ".Properties"

        ''' <summary>
        ''' Read as a plain Integer, with no nullable fallback and no HasValue partner, because the
        ''' schema declares the key column as not nullable.
        ''' </summary>
        <XmlAttribute("Pk_AtualizacaoDadosDetalhes")> _
        Public Property Pk_AtualizacaoDadosDetalhes() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_AtualizacaoDadosDetalhes)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_AtualizacaoDadosDetalhes, value)
            End Set
        End Property

        ''' <summary>
        ''' Nullable column exposed as a plain Integer: a null in the row reads as 0. After
        ''' Fk_AtualizacaoDadosHasValue is set False the getter returns 0, exactly as it would for a
        ''' stored 0.
        ''' </summary>
        <XmlAttribute("Fk_AtualizacaoDados")> _
        Public Property Fk_AtualizacaoDados() As Integer
            Get
                Dim _result = GetColumnValue(Of Integer?)(Columns.Fk_AtualizacaoDados)
                Return If(_result Is Nothing, CType(0, Integer), _result.Value)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_AtualizacaoDados, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML form, so a null column is serialized as the
        ''' getter's 0. The setter only clears or initialises. False stores Nothing, and True stores
        ''' 0 only while the column is null. For example, a stored 7 stays 7 when the flag is set
        ''' True and becomes null when it is set False.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_AtualizacaoDadosHasValue() As Boolean
            Get
                Dim _temp = GetColumnValue(Of Integer?)(Columns.Fk_AtualizacaoDados)
                If _temp Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _temp = GetColumnValue(Of Integer?)(Columns.Fk_AtualizacaoDados)
                If value = False Then
                    SetColumnValue(Columns.Fk_AtualizacaoDados, Nothing)
                ElseIf value And (_temp Is Nothing) Then
                    SetColumnValue(Columns.Fk_AtualizacaoDados, CType(0, Integer))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String is a reference type, so no fallback value or HasValue flag is used. Whatever
        ''' GetColumnValue returns for a null column is passed straight to the caller.
        ''' </summary>
        <XmlAttribute("DescricaoCampo")> _
        Public Property DescricaoCampo() As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoCampo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DescricaoCampo, value)
            End Set
        End Property

        ''' <summary>
        ''' Text passthrough like DescricaoCampo; the schema records a 100-character limit for it.
        ''' </summary>
        <XmlAttribute("TabelaBD")> _
        Public Property TabelaBD() As String
            Get
                Return GetColumnValue(Of String)(Columns.TabelaBD)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.TabelaBD, value)
            End Set
        End Property

        ''' <summary>
        ''' Text passthrough with the same 100-character limit as TabelaBD.
        ''' </summary>
        <XmlAttribute("CampoBD")> _
        Public Property CampoBD() As String
            Get
                Return GetColumnValue(Of String)(Columns.CampoBD)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CampoBD, value)
            End Set
        End Property

        ''' <summary>
        ''' Same nullable-integer pattern as Fk_AtualizacaoDados: a null reads as 0, and
        ''' TipoCampoBDHasValue below distinguishes the two cases.
        ''' </summary>
        <XmlAttribute("TipoCampoBD")> _
        Public Property TipoCampoBD() As Integer
            Get
                Dim _result = GetColumnValue(Of Integer?)(Columns.TipoCampoBD)
                Return If(_result Is Nothing, CType(0, Integer), _result.Value)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.TipoCampoBD, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null column stores 0, which the getter above then returns. Setting
        ''' False writes Nothing back to the row, whatever value it held.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TipoCampoBDHasValue() As Boolean
            Get
                Dim _temp = GetColumnValue(Of Integer?)(Columns.TipoCampoBD)
                If _temp Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _temp = GetColumnValue(Of Integer?)(Columns.TipoCampoBD)
                If value = False Then
                    SetColumnValue(Columns.TipoCampoBD, Nothing)
                ElseIf value And (_temp Is Nothing) Then
                    SetColumnValue(Columns.TipoCampoBD, CType(0, Integer))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable integer read with a 0 fallback. Where 0 can be a real value, check
        ''' Pk_RegistoDaTabelaHasValue before relying on the number.
        ''' </summary>
        <XmlAttribute("Pk_RegistoDaTabela")> _
        Public Property Pk_RegistoDaTabela() As Integer
            Get
                Dim _result = GetColumnValue(Of Integer?)(Columns.Pk_RegistoDaTabela)
                Return If(_result Is Nothing, CType(0, Integer), _result.Value)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_RegistoDaTabela, value)
            End Set
        End Property

        ''' <summary>
        ''' Same presence flag as the other integer columns. Setting True on a null column stores 0,
        ''' and setting False clears any stored number.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Pk_RegistoDaTabelaHasValue() As Boolean
            Get
                Dim _temp = GetColumnValue(Of Integer?)(Columns.Pk_RegistoDaTabela)
                If _temp Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _temp = GetColumnValue(Of Integer?)(Columns.Pk_RegistoDaTabela)
                If value = False Then
                    SetColumnValue(Columns.Pk_RegistoDaTabela, Nothing)
                ElseIf value And (_temp Is Nothing) Then
                    SetColumnValue(Columns.Pk_RegistoDaTabela, CType(0, Integer))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Text passthrough with a 500-character schema limit.
        ''' </summary>
        <XmlAttribute("ValorInicialTexto")> _
        Public Property ValorInicialTexto() As String
            Get
                Return GetColumnValue(Of String)(Columns.ValorInicialTexto)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ValorInicialTexto, value)
            End Set
        End Property

        ''' <summary>
        ''' Nullable boolean collapsed to Boolean: both a null and a stored False read as False, so
        ''' ValorInicialBitHasValue is the only way to tell them apart.
        ''' </summary>
        <XmlAttribute("ValorInicialBit")> _
        Public Property ValorInicialBit() As Boolean
            Get
                Dim _result = GetColumnValue(Of Boolean?)(Columns.ValorInicialBit)
                Return If(_result Is Nothing, CType(False, Boolean), _result.Value)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.ValorInicialBit, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting the flag True on a null column stores False, not True: the flag records that a
        ''' value is present, not what the value is.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorInicialBitHasValue() As Boolean
            Get
                Dim _temp = GetColumnValue(Of Boolean?)(Columns.ValorInicialBit)
                If _temp Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _temp = GetColumnValue(Of Boolean?)(Columns.ValorInicialBit)
                If value = False Then
                    SetColumnValue(Columns.ValorInicialBit, Nothing)
                ElseIf value And (_temp Is Nothing) Then
                    SetColumnValue(Columns.ValorInicialBit, CType(False, Boolean))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable integer with a 0 fallback; ValorInicialINTHasValue reports whether a number is
        ''' actually stored.
        ''' </summary>
        <XmlAttribute("ValorInicialINT")> _
        Public Property ValorInicialINT() As Integer
            Get
                Dim _result = GetColumnValue(Of Integer?)(Columns.ValorInicialINT)
                Return If(_result Is Nothing, CType(0, Integer), _result.Value)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.ValorInicialINT, value)
            End Set
        End Property

        ''' <summary>
        ''' Same clear-or-initialise rules as the other integer flags: False stores Nothing, and
        ''' True stores 0 only when the column is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorInicialINTHasValue() As Boolean
            Get
                Dim _temp = GetColumnValue(Of Integer?)(Columns.ValorInicialINT)
                If _temp Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _temp = GetColumnValue(Of Integer?)(Columns.ValorInicialINT)
                If value = False Then
                    SetColumnValue(Columns.ValorInicialINT, Nothing)
                ElseIf value And (_temp Is Nothing) Then
                    SetColumnValue(Columns.ValorInicialINT, CType(0, Integer))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable double; a null reads as 0, so use ValorInicialFloatHasValue when 0 can be a
        ''' real value.
        ''' </summary>
        <XmlAttribute("ValorInicialFloat")> _
        Public Property ValorInicialFloat() As Double
            Get
                Dim _result = GetColumnValue(Of Double?)(Columns.ValorInicialFloat)
                Return If(_result Is Nothing, CType(0, Double), _result.Value)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorInicialFloat, value)
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for the double column. Setting False writes Nothing, and setting True
        ''' leaves an existing value untouched.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorInicialFloatHasValue() As Boolean
            Get
                Dim _temp = GetColumnValue(Of Double?)(Columns.ValorInicialFloat)
                If _temp Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _temp = GetColumnValue(Of Double?)(Columns.ValorInicialFloat)
                If value = False Then
                    SetColumnValue(Columns.ValorInicialFloat, Nothing)
                ElseIf value And (_temp Is Nothing) Then
                    SetColumnValue(Columns.ValorInicialFloat, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable date-time. A null reads as the fixed date constructed here, and
        ''' ValorInicialDateHasValue reports whether that date was actually stored.
        ''' </summary>
        <XmlAttribute("ValorInicialDate")> _
        Public Property ValorInicialDate() As DateTime
            Get
                Dim _result = GetColumnValue(Of DateTime?)(Columns.ValorInicialDate)
                Return If(_result Is Nothing, CType(New DateTime(1900, 1, 1), DateTime), _result.Value)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ValorInicialDate, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting this flag True on a null column stores the same fixed date the getter uses as
        ''' its fallback. The getter's result therefore stays the same, but HasValue turns True and
        ''' the date becomes a real stored value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorInicialDateHasValue() As Boolean
            Get
                Dim _temp = GetColumnValue(Of DateTime?)(Columns.ValorInicialDate)
                If _temp Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _temp = GetColumnValue(Of DateTime?)(Columns.ValorInicialDate)
                If value = False Then
                    SetColumnValue(Columns.ValorInicialDate, Nothing)
                ElseIf value And (_temp Is Nothing) Then
                    SetColumnValue(Columns.ValorInicialDate, CType(New DateTime(1900, 1, 1), DateTime))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Text passthrough with the same 500-character limit as ValorInicialTexto.
        ''' </summary>
        <XmlAttribute("ValorTexto")> _
        Public Property ValorTexto() As String
            Get
                Return GetColumnValue(Of String)(Columns.ValorTexto)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ValorTexto, value)
            End Set
        End Property

        ''' <summary>
        ''' Null and stored False both read as False; ValorBitHasValue separates them.
        ''' </summary>
        <XmlAttribute("ValorBit")> _
        Public Property ValorBit() As Boolean
            Get
                Dim _result = GetColumnValue(Of Boolean?)(Columns.ValorBit)
                Return If(_result Is Nothing, CType(False, Boolean), _result.Value)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.ValorBit, value)
            End Set
        End Property

        ''' <summary>
        ''' True on a null column stores False; False clears the column to Nothing.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorBitHasValue() As Boolean
            Get
                Dim _temp = GetColumnValue(Of Boolean?)(Columns.ValorBit)
                If _temp Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _temp = GetColumnValue(Of Boolean?)(Columns.ValorBit)
                If value = False Then
                    SetColumnValue(Columns.ValorBit, Nothing)
                ElseIf value And (_temp Is Nothing) Then
                    SetColumnValue(Columns.ValorBit, CType(False, Boolean))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable integer with a 0 fallback, mirroring ValorInicialINT.
        ''' </summary>
        <XmlAttribute("ValorINT")> _
        Public Property ValorINT() As Integer
            Get
                Dim _result = GetColumnValue(Of Integer?)(Columns.ValorINT)
                Return If(_result Is Nothing, CType(0, Integer), _result.Value)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.ValorINT, value)
            End Set
        End Property

        ''' <summary>
        ''' Presence flag following the same rules as ValorInicialINTHasValue.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorINTHasValue() As Boolean
            Get
                Dim _temp = GetColumnValue(Of Integer?)(Columns.ValorINT)
                If _temp Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _temp = GetColumnValue(Of Integer?)(Columns.ValorINT)
                If value = False Then
                    SetColumnValue(Columns.ValorINT, Nothing)
                ElseIf value And (_temp Is Nothing) Then
                    SetColumnValue(Columns.ValorINT, CType(0, Integer))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable double with a 0 fallback, mirroring ValorInicialFloat.
        ''' </summary>
        <XmlAttribute("ValorFloat")> _
        Public Property ValorFloat() As Double
            Get
                Dim _result = GetColumnValue(Of Double?)(Columns.ValorFloat)
                Return If(_result Is Nothing, CType(0, Double), _result.Value)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorFloat, value)
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for the double; True writes 0 only when the column is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorFloatHasValue() As Boolean
            Get
                Dim _temp = GetColumnValue(Of Double?)(Columns.ValorFloat)
                If _temp Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _temp = GetColumnValue(Of Double?)(Columns.ValorFloat)
                If value = False Then
                    SetColumnValue(Columns.ValorFloat, Nothing)
                ElseIf value And (_temp Is Nothing) Then
                    SetColumnValue(Columns.ValorFloat, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable date-time with the fixed fallback date, mirroring ValorInicialDate.
        ''' </summary>
        <XmlAttribute("ValorDate")> _
        Public Property ValorDate() As DateTime
            Get
                Dim _result = GetColumnValue(Of DateTime?)(Columns.ValorDate)
                Return If(_result Is Nothing, CType(New DateTime(1900, 1, 1), DateTime), _result.Value)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ValorDate, value)
            End Set
        End Property

        ''' <summary>
        ''' True on a null column stores the fallback date, so the getter's value does not change
        ''' but the column stops being null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorDateHasValue() As Boolean
            Get
                Dim _temp = GetColumnValue(Of DateTime?)(Columns.ValorDate)
                If _temp Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _temp = GetColumnValue(Of DateTime?)(Columns.ValorDate)
                If value = False Then
                    SetColumnValue(Columns.ValorDate, Nothing)
                ElseIf value And (_temp Is Nothing) Then
                    SetColumnValue(Columns.ValorDate, CType(New DateTime(1900, 1, 1), DateTime))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Nullable boolean read as False when null. ValorAtualizadoHasValue tells a null apart
        ''' from a stored False.
        ''' </summary>
        <XmlAttribute("ValorAtualizado")> _
        Public Property ValorAtualizado() As Boolean
            Get
                Dim _result = GetColumnValue(Of Boolean?)(Columns.ValorAtualizado)
                Return If(_result Is Nothing, CType(False, Boolean), _result.Value)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.ValorAtualizado, value)
            End Set
        End Property

        ''' <summary>
        ''' Presence flag with the same rules as the other boolean flags: True on a null column
        ''' stores False, and False clears the column.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ValorAtualizadoHasValue() As Boolean
            Get
                Dim _temp = GetColumnValue(Of Boolean?)(Columns.ValorAtualizado)
                If _temp Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _temp = GetColumnValue(Of Boolean?)(Columns.ValorAtualizado)
                If value = False Then
                    SetColumnValue(Columns.ValorAtualizado, Nothing)
                ElseIf value And (_temp Is Nothing) Then
                    SetColumnValue(Columns.ValorAtualizado, CType(False, Boolean))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Read with the fixed-date fallback. Insert and Update both assign this property from
        ''' their argument before calling Save.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim _result = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                Return If(_result Is Nothing, CType(New DateTime(1900, 1, 1), DateTime), _result.Value)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for CreatedOn. Because the getter falls back to a fixed date, this is the
        ''' only way to see that no date is stored.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Dim _temp = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If _temp Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _temp = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If value = False Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And (_temp Is Nothing) Then
                    SetColumnValue(Columns.CreatedOn, CType(New DateTime(1900, 1, 1), DateTime))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Text passthrough with a 250-character schema limit; Insert and Update set it from their
        ''' arguments.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Date-time with the fixed-date fallback, read and written like CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim _result = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                Return If(_result Is Nothing, CType(New DateTime(1900, 1, 1), DateTime), _result.Value)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for ModifiedOn with the same rules as CreatedOnHasValue.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Dim _temp = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If _temp Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _temp = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If value = False Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And (_temp Is Nothing) Then
                    SetColumnValue(Columns.ModifiedOn, CType(New DateTime(1900, 1, 1), DateTime))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Text passthrough, 250-character limit.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Date-time with the fixed-date fallback. A null DeletedOn and one set to the fallback
        ''' date read the same, so use DeletedOnHasValue to tell them apart.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim _result = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                Return If(_result Is Nothing, CType(New DateTime(1900, 1, 1), DateTime), _result.Value)
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for DeletedOn. False clears the column, and True on a null column stores
        ''' the fallback date.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                Dim _temp = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                If _temp Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim _temp = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                If value = False Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And (_temp Is Nothing) Then
                    SetColumnValue(Columns.DeletedOn, CType(New DateTime(1900, 1, 1), DateTime))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Text passthrough, 250-character limit, and the last column property in the class.
        ''' </summary>
        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property

#End Region

#Region "Shared Insert and Update Convenience Methods"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(varFk_AtualizacaoDados As Integer, _
                                 varDescricaoCampo As String, _
                                 varTabelaBD As String, _
                                 varCampoBD As String, _
                                 varTipoCampoBD As Integer, _
                                 varPk_RegistoDaTabela As Integer, _
                                 varValorInicialTexto As String, _
                                 varValorInicialBit As Boolean, _
                                 varValorInicialINT As Integer, _
                                 varValorInicialFloat As Double, _
                                 varValorInicialDate As DateTime, _
                                 varValorTexto As String, _
                                 varValorBit As Boolean, _
                                 varValorINT As Integer, _
                                 varValorFloat As Double, _
                                 varValorDate As DateTime, _
                                 varValorAtualizado As Boolean, _
                                 varCreatedOn As DateTime, _
                                 varCreatedBy As String, _
                                 varModifiedOn As DateTime, _
                                 varModifiedBy As String, _
                                 varDeletedOn As DateTime, _
                                 varDeletedBy As String
                                 )
            ' The parameterless constructor marks this instance new, so the Save below issues an
            ' insert, and the auto-increment key is left to the database.
            Dim item As New D_AtualizacaoDadosDetelhe()

            ' Every argument has a non-nullable type and goes through the typed setters, so this
            ' method cannot write a null into any integer, double, boolean or date column. A
            ' caller passing 0 for a nullable integer stores 0, and every date argument is stored
            ' as given.
            item.Fk_AtualizacaoDados = varFk_AtualizacaoDados

            item.DescricaoCampo = varDescricaoCampo

            item.TabelaBD = varTabelaBD

            item.CampoBD = varCampoBD

            item.TipoCampoBD = varTipoCampoBD

            item.Pk_RegistoDaTabela = varPk_RegistoDaTabela

            item.ValorInicialTexto = varValorInicialTexto

            item.ValorInicialBit = varValorInicialBit

            item.ValorInicialINT = varValorInicialINT

            item.ValorInicialFloat = varValorInicialFloat

            item.ValorInicialDate = varValorInicialDate

            item.ValorTexto = varValorTexto

            item.ValorBit = varValorBit

            item.ValorINT = varValorINT

            item.ValorFloat = varValorFloat

            item.ValorDate = varValorDate

            item.ValorAtualizado = varValorAtualizado

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' Outside an ASP.NET request HttpContext.Current is Nothing, so the name comes from
            ' the current thread principal instead. Inside a request the web user's identity name
            ' is passed to Save.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(varPk_AtualizacaoDadosDetalhes As Integer, _
                                 varFk_AtualizacaoDados As Integer, _
                                 varDescricaoCampo As String, _
                                 varTabelaBD As String, _
                                 varCampoBD As String, _
                                 varTipoCampoBD As Integer, _
                                 varPk_RegistoDaTabela As Integer, _
                                 varValorInicialTexto As String, _
                                 varValorInicialBit As Boolean, _
                                 varValorInicialINT As Integer, _
                                 varValorInicialFloat As Double, _
                                 varValorInicialDate As DateTime, _
                                 varValorTexto As String, _
                                 varValorBit As Boolean, _
                                 varValorINT As Integer, _
                                 varValorFloat As Double, _
                                 varValorDate As DateTime, _
                                 varValorAtualizado As Boolean, _
                                 varCreatedOn As DateTime, _
                                 varCreatedBy As String, _
                                 varModifiedOn As DateTime, _
                                 varModifiedBy As String, _
                                 varDeletedOn As DateTime, _
                                 varDeletedBy As String
                                 )
            ' The existing row is not loaded first. A fresh instance is filled from every
            ' argument, so each column, including the Created, Modified and Deleted pairs, is
            ' overwritten with the passed values.
            Dim item As New D_AtualizacaoDadosDetelhe()

            ' The key argument is the only value that identifies which stored row this update
            ' targets.
            item.Pk_AtualizacaoDadosDetalhes = varPk_AtualizacaoDadosDetalhes

            item.Fk_AtualizacaoDados = varFk_AtualizacaoDados

            item.DescricaoCampo = varDescricaoCampo

            item.TabelaBD = varTabelaBD

            item.CampoBD = varCampoBD

            item.TipoCampoBD = varTipoCampoBD

            item.Pk_RegistoDaTabela = varPk_RegistoDaTabela

            item.ValorInicialTexto = varValorInicialTexto

            item.ValorInicialBit = varValorInicialBit

            item.ValorInicialINT = varValorInicialINT

            item.ValorInicialFloat = varValorInicialFloat

            item.ValorInicialDate = varValorInicialDate

            item.ValorTexto = varValorTexto

            item.ValorBit = varValorBit

            item.ValorINT = varValorINT

            item.ValorFloat = varValorFloat

            item.ValorDate = varValorDate

            item.ValorAtualizado = varValorAtualizado

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' The constructor marked the instance new. Clearing IsNew here makes Save update the
            ' row with the key set above instead of inserting a new row.
            item.IsNew = False

            ' Same user-name choice as in Insert: the web request identity when one exists,
            ' otherwise the thread principal.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Each accessor returns the column at the position where GetTableSchema added it, so index
        ''' 0 is the primary key, which was added first. Reading Schema builds the definition if no
        ''' instance has done so yet.
        ''' </summary>
        Public Shared ReadOnly Property Pk_AtualizacaoDadosDetalhesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AtualizacaoDadosColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is FK_AtualizacaoDados, the second column added.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property DescricaoCampoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property TabelaBDColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property CampoBDColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property TipoCampoBDColumn() As TableSchema.TableColumn
            Get
                ' Index 5 is TipoCampoBD, the sixth column added, after the key,
                ' FK_AtualizacaoDados, DescricaoCampo, TabelaBD and CampoBD.
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property Pk_RegistoDaTabelaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ValorInicialTextoColumn() As TableSchema.TableColumn
            Get
                ' Indexes 7 to 11 are the five ValorInicial columns, in the order text, boolean,
                ' integer, double and date-time.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ValorInicialBitColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ValorInicialINTColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property ValorInicialFloatColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property ValorInicialDateColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property ValorTextoColumn() As TableSchema.TableColumn
            Get
                ' Indexes 12 to 16 repeat that type order for the unprefixed value columns.
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property ValorBitColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property ValorINTColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property ValorFloatColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        Public Shared ReadOnly Property ValorDateColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property ValorAtualizadoColumn() As TableSchema.TableColumn
            Get
                ' Index 17 is ValorAtualizado, the last column before the three name pairs.
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Indexes 18 to 23 are the three On and By pairs, each date-time column followed
                ' by its text column.
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(22)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                ' Index 23 is the last column; a column appended at the end of GetTableSchema
                ' would take index 24.
                Return Schema.Columns(23)
            End Get
        End Property

        ''' <summary>
        ''' Column-name strings used by every property getter and setter. Each must match the
        ''' ColumnName given in GetTableSchema exactly, or GetColumnValue and SetColumnValue would
        ''' not find the column.
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            ''' <summary>
            ''' The three key-style columns use upper-case PK_ and FK_ in these strings, matching
            ''' the schema, while the member names use Pk_ and Fk_.
            ''' </summary>
            Public Shared Pk_AtualizacaoDadosDetalhes As String = "PK_AtualizacaoDadosDetalhes"
            Public Shared Fk_AtualizacaoDados As String = "FK_AtualizacaoDados"
            Public Shared DescricaoCampo As String = "DescricaoCampo"
            Public Shared TabelaBD As String = "TabelaBD"
            Public Shared CampoBD As String = "CampoBD"
            Public Shared TipoCampoBD As String = "TipoCampoBD"
            ''' <summary>
            ''' These are Shared fields read on every property access, so each property uses
            ''' whatever string the field holds at the moment of the call.
            ''' </summary>
            Public Shared Pk_RegistoDaTabela As String = "PK_RegistoDaTabela"
            Public Shared ValorInicialTexto As String = "ValorInicialTexto"
            Public Shared ValorInicialBit As String = "ValorInicialBit"
            Public Shared ValorInicialINT As String = "ValorInicialINT"
            Public Shared ValorInicialFloat As String = "ValorInicialFloat"
            Public Shared ValorInicialDate As String = "ValorInicialDate"
            Public Shared ValorTexto As String = "ValorTexto"
            Public Shared ValorBit As String = "ValorBit"
            Public Shared ValorINT As String = "ValorINT"
            Public Shared ValorFloat As String = "ValorFloat"
            Public Shared ValorDate As String = "ValorDate"
            Public Shared ValorAtualizado As String = "ValorAtualizado"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
        End Structure

#End Region
    End Class
End Namespace
