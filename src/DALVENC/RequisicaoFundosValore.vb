' Maps one row of the RequisicaoFundosValores table onto a SubSonic ActiveRecord whose shared
' table description is built once and registered with the SubSonicProviderVencimentosP provider.
' Every constructor and the Schema property go through SetSQLProps first, so the schema exists
' before any column value is read or written. Twelve nullable data columns are exposed as typed
' properties that read NULL as a fixed fallback, and each is paired with a HasValue flag that
' reads and writes the real NULL state. The shared Insert and Update methods build a record from
' plain arguments and save it under the current user's name, and the typed column accessors fetch
' columns by their position in the schema.
Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.DataService

Namespace LorroTix.DALVENC

    ''' <summary>
    ''' Each instance holds one row, and the ActiveRecord base keeps its column values and the IsNew
    ''' state that decides whether Save inserts or updates.
    ''' </summary>
    <Serializable()>
Public Class RequisicaoFundosValore
        Inherits ActiveRecord(Of RequisicaoFundosValore)

#Region " .ctors and Default Settings "

        ''' <summary>
        ''' Creates a blank new record: the schema is made ready first so column lookups work, then
        ''' the ActiveRecord defaults are applied, and MarkNew flags the row so a later Save inserts
        ''' it.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one skips InitSetDefaults. Defaults come only
        ''' from ForceDefaults, and only when useDatabaseDefaults is True, so with False this
        ''' constructor applies none. The row is marked new either way.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Shared by the parameterless and loading constructors so both apply the base class
        ''' defaults the same way.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Defaults are applied before LoadByKey so that values from the loaded row replace them;
        ''' the key is compared with the primary key column ID.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by any column; take columnName from the Columns structure, for example
        ''' Columns.NumFunc, so it equals a ColumnName set in GetTableSchema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Called first by every constructor and by Schema; GetTableSchema builds the schema only
        ''' while IsSchemaInitialized is false.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region

#Region " Schema and Query Accessor  "

        ''' <summary>
        ''' Builds the schema on first use, so shared members such as CreateQuery and the typed
        ''' column accessors work before any instance exists.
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
        ''' Describes the table column by column and publishes it through BaseSchema; the order of
        ''' the Add calls fixes each column's index, which the typed column accessors below rely on.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tbl As TableSchema.Table = New TableSchema.Table("RequisicaoFundosValores", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                tbl.Columns = New TableSchema.TableColumnCollection()
                ' Owner schema of RequisicaoFundosValores; together with the table name it
                ' identifies the table in the provider's database.
                tbl.SchemaName = "dbo"
                'columns

                Dim colvarIDRequisicao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                ' Every data column follows this pattern: nullable, not a key, not auto increment,
                ' not read only, and MaxLength 0 because none of them is text.
                colvarIDRequisicao.ColumnName = "IDRequisicao"
                colvarIDRequisicao.DataType = DbType.Int32
                colvarIDRequisicao.MaxLength = 0
                colvarIDRequisicao.AutoIncrement = False
                colvarIDRequisicao.IsNullable = True
                colvarIDRequisicao.IsPrimaryKey = False
                colvarIDRequisicao.IsForeignKey = False
                colvarIDRequisicao.IsReadOnly = False
                ' This is the first Add, so IDRequisicaoColumn finds this column at index 0.
                tbl.Columns.Add(colvarIDRequisicao)

                Dim colvarDocente As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarDocente.ColumnName = "Docente"
                colvarDocente.DataType = DbType.Boolean
                colvarDocente.MaxLength = 0
                colvarDocente.AutoIncrement = False
                colvarDocente.IsNullable = True
                colvarDocente.IsPrimaryKey = False
                colvarDocente.IsForeignKey = False
                colvarDocente.IsReadOnly = False
                tbl.Columns.Add(colvarDocente)

                Dim colvarIDClassificacao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarIDClassificacao.ColumnName = "IDClassificacao"
                colvarIDClassificacao.DataType = DbType.Int32
                colvarIDClassificacao.MaxLength = 0
                colvarIDClassificacao.AutoIncrement = False
                colvarIDClassificacao.IsNullable = True
                colvarIDClassificacao.IsPrimaryKey = False
                colvarIDClassificacao.IsForeignKey = False
                colvarIDClassificacao.IsReadOnly = False
                tbl.Columns.Add(colvarIDClassificacao)

                Dim colvarActividade As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarActividade.ColumnName = "Actividade"
                colvarActividade.DataType = DbType.Int32
                colvarActividade.MaxLength = 0
                colvarActividade.AutoIncrement = False
                colvarActividade.IsNullable = True
                colvarActividade.IsPrimaryKey = False
                colvarActividade.IsForeignKey = False
                colvarActividade.IsReadOnly = False
                tbl.Columns.Add(colvarActividade)

                Dim colvarCategoria As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarCategoria.ColumnName = "Categoria"
                colvarCategoria.DataType = DbType.Int32
                colvarCategoria.MaxLength = 0
                colvarCategoria.AutoIncrement = False
                colvarCategoria.IsNullable = True
                colvarCategoria.IsPrimaryKey = False
                colvarCategoria.IsForeignKey = False
                colvarCategoria.IsReadOnly = False
                tbl.Columns.Add(colvarCategoria)

                Dim colvarIndice As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarIndice.ColumnName = "Indice"
                colvarIndice.DataType = DbType.Int32
                colvarIndice.MaxLength = 0
                colvarIndice.AutoIncrement = False
                colvarIndice.IsNullable = True
                colvarIndice.IsPrimaryKey = False
                colvarIndice.IsForeignKey = False
                colvarIndice.IsReadOnly = False
                tbl.Columns.Add(colvarIndice)

                Dim colvarVinculo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarVinculo.ColumnName = "Vinculo"
                colvarVinculo.DataType = DbType.Int32
                colvarVinculo.MaxLength = 0
                colvarVinculo.AutoIncrement = False
                colvarVinculo.IsNullable = True
                colvarVinculo.IsPrimaryKey = False
                colvarVinculo.IsForeignKey = False
                colvarVinculo.IsReadOnly = False
                tbl.Columns.Add(colvarVinculo)

                Dim colvarVencBase As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarVencBase.ColumnName = "VencBase"
                ' VencBase and Valor are the two Double columns; their properties read them
                ' through Double? with 0 as the NULL fallback.
                colvarVencBase.DataType = DbType.Double
                colvarVencBase.MaxLength = 0
                colvarVencBase.AutoIncrement = False
                colvarVencBase.IsNullable = True
                colvarVencBase.IsPrimaryKey = False
                colvarVencBase.IsForeignKey = False
                colvarVencBase.IsReadOnly = False
                tbl.Columns.Add(colvarVencBase)

                Dim colvarNumFunc As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarNumFunc.ColumnName = "NumFunc"
                colvarNumFunc.DataType = DbType.Int32
                colvarNumFunc.MaxLength = 0
                colvarNumFunc.AutoIncrement = False
                colvarNumFunc.IsNullable = True
                colvarNumFunc.IsPrimaryKey = False
                colvarNumFunc.IsForeignKey = False
                colvarNumFunc.IsReadOnly = False
                tbl.Columns.Add(colvarNumFunc)

                Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarValor.ColumnName = "Valor"
                colvarValor.DataType = DbType.Double
                colvarValor.MaxLength = 0
                colvarValor.AutoIncrement = False
                colvarValor.IsNullable = True
                colvarValor.IsPrimaryKey = False
                colvarValor.IsForeignKey = False
                colvarValor.IsReadOnly = False
                tbl.Columns.Add(colvarValor)

                Dim colvarDataPagamento As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarDataPagamento.ColumnName = "DataPagamento"
                ' DataPagamento is the only DateTime column; its property returns a fixed
                ' placeholder date when the column is NULL.
                colvarDataPagamento.DataType = DbType.DateTime
                colvarDataPagamento.MaxLength = 0
                colvarDataPagamento.AutoIncrement = False
                colvarDataPagamento.IsNullable = True
                colvarDataPagamento.IsPrimaryKey = False
                colvarDataPagamento.IsForeignKey = False
                colvarDataPagamento.IsReadOnly = False
                tbl.Columns.Add(colvarDataPagamento)

                Dim colvarInseriuManual As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarInseriuManual.ColumnName = "InseriuManual"
                colvarInseriuManual.DataType = DbType.Boolean
                colvarInseriuManual.MaxLength = 0
                colvarInseriuManual.AutoIncrement = False
                colvarInseriuManual.IsNullable = True
                colvarInseriuManual.IsPrimaryKey = False
                colvarInseriuManual.IsForeignKey = False
                colvarInseriuManual.IsReadOnly = False
                tbl.Columns.Add(colvarInseriuManual)

                Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                ' The database generates ID, so Insert never assigns it and Update must pass it to
                ' say which row to change.
                colvarId.AutoIncrement = True
                colvarId.IsNullable = False
                ' ID is the only primary key and the only non-nullable column; it is added
                ' thirteenth, so IdColumn reads it at index 12.
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False
                tbl.Columns.Add(colvarId)

                ' From here on Schema returns this table instead of rebuilding it.
                BaseSchema = tbl
                'add this schema to the provider
                'so we can query it later
                SubSonic.DataService.Providers("SubSonicProviderVencimentosP").AddSchema("RequisicaoFundosValores", tbl)
            End If
        End Sub

#End Region

#Region " Query Accessor "

        'a wrapper for the Query object that makes intellisense
        'complete for getting at table columns
        Public Shared Function CreateQuery() As Query
            ' Each call returns a new Query bound to the shared schema, so conditions added to one
            ' query stay out of the others.
            Return New Query(Schema)
        End Function

#End Region


#Region " Props "

        ''' <summary>
        ''' Reads through Integer? and falls back to 0, so a NULL column and a stored 0 look the
        ''' same here; IDRequisicaoHasValue tells them apart. The setter always stores a non-null
        ''' value, clearing any NULL.
        ''' </summary>
        <XmlAttribute("IDRequisicao")>
        Public Property IDRequisicao As Integer
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.IDRequisicao), 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.IDRequisicao, value)
            End Set
        End Property

        ''' <summary>
        ''' Get is True when the column is not NULL. Setting it False writes NULL; setting it True
        ''' writes 0 only if the column is NULL and otherwise keeps the value. Example: on a NULL
        ''' column, setting True stores 0, and IDRequisicao then reads 0 with this flag True; on a
        ''' column holding 7, setting True leaves 7.
        ''' </summary>
        <XmlIgnore()>
        Public Property IDRequisicaoHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.IDRequisicao) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue = GetColumnValue(Of Integer?)(Columns.IDRequisicao)
                If Not value Then
                    SetColumnValue(Columns.IDRequisicao, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.IDRequisicao, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Boolean columns fall back to False, so a NULL Docente and a stored False both read
        ''' False; DocenteHasValue separates them.
        ''' </summary>
        <XmlAttribute("Docente")>
        Public Property Docente As Boolean
            Get
                Return If(GetColumnValue(Of Boolean?)(Columns.Docente), False)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.Docente, value)
            End Set
        End Property

        ''' <summary>
        ''' Follows the same rules as IDRequisicaoHasValue, except that the value written when
        ''' turning a NULL column into a value is False.
        ''' </summary>
        <XmlIgnore()>
        Public Property DocenteHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Boolean?)(Columns.Docente) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue = GetColumnValue(Of Boolean?)(Columns.Docente)
                If Not value Then
                    SetColumnValue(Columns.Docente, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.Docente, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer with 0 as the NULL fallback; assigning it always replaces a NULL with the given
        ''' number.
        ''' </summary>
        <XmlAttribute("IDClassificacao")>
        Public Property IDClassificacao As Integer
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.IDClassificacao), 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.IDClassificacao, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a NULL column stores 0; setting False stores NULL whatever the current
        ''' value.
        ''' </summary>
        <XmlIgnore()>
        Public Property IDClassificacaoHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.IDClassificacao) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue = GetColumnValue(Of Integer?)(Columns.IDClassificacao)
                If Not value Then
                    SetColumnValue(Columns.IDClassificacao, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.IDClassificacao, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' SetColumnValue changes only the in-memory record; the database sees the new Actividade
        ''' on the next Save.
        ''' </summary>
        <XmlAttribute("Actividade")>
        Public Property Actividade As Integer
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Actividade), 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Actividade, value)
            End Set
        End Property

        ''' <summary>
        ''' Get reads the column as Integer?, so it is False exactly when Actividade is NULL.
        ''' </summary>
        <XmlIgnore()>
        Public Property ActividadeHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Actividade) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue = GetColumnValue(Of Integer?)(Columns.Actividade)
                If Not value Then
                    SetColumnValue(Columns.Actividade, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.Actividade, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as IDRequisicao: NULL reads as 0, and CategoriaHasValue reports the NULL
        ''' state.
        ''' </summary>
        <XmlAttribute("Categoria")>
        Public Property Categoria As Integer
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Categoria), 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Categoria, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property CategoriaHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Categoria) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue = GetColumnValue(Of Integer?)(Columns.Categoria)
                If Not value Then
                    SetColumnValue(Columns.Categoria, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.Categoria, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A stored 0 and a NULL both read as 0; consult IndiceHasValue when the difference
        ''' matters.
        ''' </summary>
        <XmlAttribute("Indice")>
        Public Property Indice As Integer
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Indice), 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Indice, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on an Indice holding, say, 4 leaves 4 in place; only a NULL becomes 0.
        ''' </summary>
        <XmlIgnore()>
        Public Property IndiceHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Indice) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue = GetColumnValue(Of Integer?)(Columns.Indice)
                If Not value Then
                    SetColumnValue(Columns.Indice, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.Indice, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Vinculo follows the same Integer pattern; setting VinculoHasValue True turns a NULL into
        ''' 0.
        ''' </summary>
        <XmlAttribute("Vinculo")>
        Public Property Vinculo As Integer
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Vinculo), 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Vinculo, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property VinculoHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Vinculo) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue = GetColumnValue(Of Integer?)(Columns.Vinculo)
                If Not value Then
                    SetColumnValue(Columns.Vinculo, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.Vinculo, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double read through Double? with a 0 fallback, so NULL and 0.0 both read as 0.
        ''' </summary>
        <XmlAttribute("VencBase")>
        Public Property VencBase As Double
            Get
                Return If(GetColumnValue(Of Double?)(Columns.VencBase), 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.VencBase, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property VencBaseHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.VencBase) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                ' The Double placeholder is 0, the same value the VencBase getter returns for
                ' NULL.
                Dim columnValue = GetColumnValue(Of Double?)(Columns.VencBase)
                If Not value Then
                    SetColumnValue(Columns.VencBase, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.VencBase, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer with a 0 fallback; NumFuncHasValue reports whether the column is NULL.
        ''' </summary>
        <XmlAttribute("NumFunc")>
        Public Property NumFunc As Integer
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.NumFunc), 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NumFunc, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property NumFuncHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.NumFunc) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read first so that setting True can leave an existing
                ' NumFunc untouched.
                Dim columnValue = GetColumnValue(Of Integer?)(Columns.NumFunc)
                If Not value Then
                    SetColumnValue(Columns.NumFunc, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.NumFunc, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double with a 0 fallback on read; the setter always writes the given number, so Valor
        ''' can only be made NULL through ValorHasValue.
        ''' </summary>
        <XmlAttribute("Valor")>
        Public Property Valor As Double
            Get
                Return If(GetColumnValue(Of Double?)(Columns.Valor), 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Valor, value)
            End Set
        End Property

        <XmlIgnore()>
        Public Property ValorHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Double?)(Columns.Valor) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                ' Setting False makes Valor NULL, after which Valor reads 0 and this flag reads
                ' False.
                Dim columnValue = GetColumnValue(Of Double?)(Columns.Valor)
                If Not value Then
                    SetColumnValue(Columns.Valor, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.Valor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' NULL reads as a fixed placeholder date rather than Nothing or Date.MinValue, so date
        ''' comparisons must check DataPagamentoHasValue first or treat that placeholder as missing.
        ''' </summary>
        <XmlAttribute("DataPagamento")>
        Public Property DataPagamento As Date
            Get
                Return If(GetColumnValue(Of Date?)(Columns.DataPagamento), New Date(1900, 1, 1))
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DataPagamento, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a NULL column writes the same placeholder date the getter returns for
        ''' NULL, so reads stay consistent before and after.
        ''' </summary>
        <XmlIgnore()>
        Public Property DataPagamentoHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Date?)(Columns.DataPagamento) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read before deciding so that an existing DataPagamento
                ' survives setting True.
                Dim columnValue = GetColumnValue(Of Date?)(Columns.DataPagamento)
                If Not value Then
                    SetColumnValue(Columns.DataPagamento, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.DataPagamento, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Boolean with a False fallback, like Docente.
        ''' </summary>
        <XmlAttribute("InseriuManual")>
        Public Property InseriuManual As Boolean
            Get
                Return If(GetColumnValue(Of Boolean?)(Columns.InseriuManual), False)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.InseriuManual, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting False stores NULL even when the column currently holds True.
        ''' </summary>
        <XmlIgnore()>
        Public Property InseriuManualHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Boolean?)(Columns.InseriuManual) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                Dim columnValue = GetColumnValue(Of Boolean?)(Columns.InseriuManual)
                If Not value Then
                    SetColumnValue(Columns.InseriuManual, Nothing)
                ElseIf value And Not columnValue.HasValue Then
                    SetColumnValue(Columns.InseriuManual, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Read as plain Integer rather than Integer? because the ID column is declared
        ''' non-nullable, hence no IdHasValue partner; the XML attribute is named Id while the
        ''' column is ID.
        ''' </summary>
        <XmlAttribute("Id")>
        Public Property Id As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Id, value)
            End Set
        End Property

#End Region


#Region " Save/Insert/Update/Delete "

        '''<summary>
        '''Inserts a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Insert(ByVal varIDRequisicao As Integer, ByVal varDocente As Boolean, ByVal varIDClassificacao As Integer, ByVal varActividade As Integer, ByVal varCategoria As Integer, ByVal varIndice As Integer, ByVal varVinculo As Integer, ByVal varVencBase As Double, ByVal varNumFunc As Integer, ByVal varValor As Double, ByVal varDataPagamento As Date, ByVal varInseriuManual As Boolean)
            ' The parameterless constructor marks the item new, so Save issues an insert, and ID
            ' is left for the database to generate. Every parameter is a non-nullable type, so
            ' this path writes a value to all twelve data columns and never stores NULL.
            Dim item As New RequisicaoFundosValore()

            item.IDRequisicao = varIDRequisicao

            item.Docente = varDocente

            item.IDClassificacao = varIDClassificacao

            item.Actividade = varActividade

            item.Categoria = varCategoria

            item.Indice = varIndice

            item.Vinculo = varVinculo

            item.VencBase = varVencBase

            item.NumFunc = varNumFunc

            item.Valor = varValor

            item.DataPagamento = varDataPagamento

            item.InseriuManual = varInseriuManual

            ' Inside a web request the user name comes from the request's user; outside one it
            ' comes from the current thread's principal. Either way it is handed to Save.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub

        '''<summary>
        '''Updates a record, can be used with the Object Data Source
        '''</summary>
        Public Shared Sub Update(ByVal varIDRequisicao As Integer, ByVal varDocente As Boolean, ByVal varIDClassificacao As Integer, ByVal varActividade As Integer, ByVal varCategoria As Integer, ByVal varIndice As Integer, ByVal varVinculo As Integer, ByVal varVencBase As Double, ByVal varNumFunc As Integer, ByVal varValor As Double, ByVal varDataPagamento As Date, ByVal varInseriuManual As Boolean, ByVal varId As Integer)
            ' The item is filled from the arguments without first reading the stored row, so every
            ' data column is overwritten with the given values and none keeps its stored value.
            Dim item As New RequisicaoFundosValore()

            item.IDRequisicao = varIDRequisicao

            item.Docente = varDocente

            item.IDClassificacao = varIDClassificacao

            item.Actividade = varActividade

            item.Categoria = varCategoria

            item.Indice = varIndice

            item.Vinculo = varVinculo

            item.VencBase = varVencBase

            item.NumFunc = varNumFunc

            item.Valor = varValor

            item.DataPagamento = varDataPagamento

            item.InseriuManual = varInseriuManual

            ' ID selects which row the update targets.
            item.Id = varId

            ' This must happen before Save: the constructor marked the item new, and left that way
            ' Save would insert a fresh row instead of updating row varId.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub

#End Region

#Region " Typed Columns "


        ''' <summary>
        ''' Columns are fetched by position, so each index here must track the order of the Add
        ''' calls in GetTableSchema; IDRequisicao was added first, hence index 0.
        ''' </summary>
        Public Shared ReadOnly Property IDRequisicaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property


        Public Shared ReadOnly Property DocenteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property


        Public Shared ReadOnly Property IDClassificacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property


        Public Shared ReadOnly Property ActividadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property


        Public Shared ReadOnly Property CategoriaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property


        Public Shared ReadOnly Property IndiceColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property


        Public Shared ReadOnly Property VinculoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property


        ''' <summary>
        ''' VencBase was the eighth column added, so it sits at index 7.
        ''' </summary>
        Public Shared ReadOnly Property VencBaseColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property


        Public Shared ReadOnly Property NumFuncColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property


        Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property


        ''' <summary>
        ''' DataPagamento is index 10, the eleventh column added.
        ''' </summary>
        Public Shared ReadOnly Property DataPagamentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property


        Public Shared ReadOnly Property InseriuManualColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property


        ''' <summary>
        ''' ID was added last of thirteen, so it is index 12; inserting a column earlier in
        ''' GetTableSchema would shift this accessor and every one after that column.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

#End Region

#Region " Columns Struct "
        ''' <summary>
        ''' Names used as keys by every GetColumnValue and SetColumnValue call above; each must
        ''' equal a ColumnName set in GetTableSchema, so Id holds ID to match the key column.
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            Public Shared IDRequisicao As String = "IDRequisicao"
            Public Shared Docente As String = "Docente"
            Public Shared IDClassificacao As String = "IDClassificacao"
            Public Shared Actividade As String = "Actividade"
            Public Shared Categoria As String = "Categoria"
            Public Shared Indice As String = "Indice"
            Public Shared Vinculo As String = "Vinculo"
            Public Shared VencBase As String = "VencBase"
            Public Shared NumFunc As String = "NumFunc"
            Public Shared Valor As String = "Valor"
            Public Shared DataPagamento As String = "DataPagamento"
            Public Shared InseriuManual As String = "InseriuManual"
            Public Shared Id As String = "ID"
        End Structure
#End Region

    End Class

End Namespace
