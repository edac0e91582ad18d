' Maps the M_MovimentoEncargoProduto table to an active-record class built on SubSonic's
' ActiveRecord base. A shared, lazily built TableSchema lists the table's 23 columns in a fixed
' order. The typed properties read and write row values through GetColumnValue and SetColumnValue,
' keyed by the database names in the nested Columns structure, and the typed column accessors
' fetch schema columns by position in that same order. Each constructor builds the schema first,
' then applies defaults and either marks the record new or loads it by key or by a column value.
' The shared Insert and Update build a record from arguments and save it under the current user's
' name.
Option Strict Off
Option Explicit On


Imports System
Imports SubSonic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Linq.Expressions
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
    ''' <summary>
    ''' Serializable, together with the XmlAttribute and XmlIgnore marks on the properties, lets a
    ''' record travel through serialization. In XML each mapped column becomes an attribute named
    ''' after the property, not the database column: the key is written as
    ''' Pk_MovimentoProdutoEncargo even though the table spells it PK_MovimentoProdutoEncargo.
    ''' </summary>
    <Serializable> _
	Public Class MovimentoEncargoProduto
		Inherits ActiveRecord(Of MovimentoEncargoProduto)
#Region ".ctors and Default Settings"


		''' <summary>
		''' Runs the steps in this order: schema, then defaults, then MarkNew. A record made this
		''' way therefore starts as a new row whose default values are already in place before any
		''' property is assigned. Insert relies on this constructor.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, this overload never calls InitSetDefaults. With
		''' True it uses ForceDefaults instead. With False the record is marked new with neither
		''' default step applied, so every column starts empty until a property is set.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' Wraps the base SetDefaults so the three constructors that want defaults share one call.
		''' </summary>
		Private Sub InitSetDefaults()
		    
			SetDefaults()
		
		End Sub
	
		''' <summary>
		''' Loads an existing row by primary-key value. MarkNew is not called here, so whether the
		''' record counts as new is left to LoadByKey. Defaults are set before the load runs.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		 
		''' <summary>
		''' Loads by matching one column's value instead of the key. The names held in the Columns
		''' structure are the database spellings, such as FK_IVA, which is the form this table uses
		''' for its column names.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub

		''' <summary>
		''' Shared and protected, so both the constructors and the Schema property can make sure the
		''' column map exists before they touch any column.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		''' <summary>
		''' Lazy accessor. The first read, while BaseSchema is still Nothing, builds the map; later
		''' reads return the stored table. The typed column properties and CreateQuery both go
		''' through here, so they work even before any instance has been constructed.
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
		''' Builds the column map for M_MovimentoEncargoProduto and registers it with the
		''' SubSonicProviderGallerex provider, so queries by table name can find it. The
		''' IsSchemaInitialized check stops later calls from building it again.
		''' </summary>
		Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim _TableView As New TableSchema.Table("M_MovimentoEncargoProduto", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                ' Starts from an empty column collection. Each column below is appended in turn,
                ' and that append order becomes the index order the typed column properties rely
                ' on: PK_MovimentoProdutoEncargo is index 0 and ModifiedBy is index 22.
                _TableView.Columns = New TableSchema.TableColumnCollection()

                ' Places the table in the dbo schema of the database reached through the
                ' SubSonicProviderGallerex provider.
                _TableView.SchemaName = "dbo"

                ' The key column is the only one marked auto-increment, not nullable and primary
                ' key. Because the database assigns its value on insert, Insert takes no key
                ' argument.
                Dim colvarPkMovimentoProdutoEncargo As New TableSchema.TableColumn(_TableView)
                colvarPkMovimentoProdutoEncargo.ColumnName = "PK_MovimentoProdutoEncargo"
                colvarPkMovimentoProdutoEncargo.DataType = DbType.Int32
                ' MaxLength stays 0 for every numeric, boolean and date column. Only the
                ' AnsiString columns carry a length, which is 50, 100 or 500 depending on the
                ' column.
                colvarPkMovimentoProdutoEncargo.MaxLength = 0
                colvarPkMovimentoProdutoEncargo.AutoIncrement = True
                colvarPkMovimentoProdutoEncargo.IsNullable = False
                colvarPkMovimentoProdutoEncargo.IsPrimaryKey = True
                colvarPkMovimentoProdutoEncargo.IsForeignKey = False
                colvarPkMovimentoProdutoEncargo.IsReadOnly = False

                _TableView.Columns.Add(colvarPkMovimentoProdutoEncargo)

                ' From here on every column is nullable and none is flagged as a foreign key, the
                ' FK_ columns included. The HasValue companion properties further down expose that
                ' nullability to callers.
                Dim colvarFkEncargo As New TableSchema.TableColumn(_TableView)
                colvarFkEncargo.ColumnName = "FK_Encargo"
                colvarFkEncargo.DataType = DbType.Int32
                colvarFkEncargo.MaxLength = 0
                colvarFkEncargo.AutoIncrement = False
                colvarFkEncargo.IsNullable = True
                colvarFkEncargo.IsPrimaryKey = False
                colvarFkEncargo.IsForeignKey = False
                colvarFkEncargo.IsReadOnly = False

                _TableView.Columns.Add(colvarFkEncargo)

                Dim colvarNumCompromisso As New TableSchema.TableColumn(_TableView)
                colvarNumCompromisso.ColumnName = "NumCompromisso"
                ' AnsiString is a non-Unicode string type. This class only records the limit of
                ' 100 and does not shorten longer values itself.
                colvarNumCompromisso.DataType = DbType.AnsiString
                colvarNumCompromisso.MaxLength = 100
                colvarNumCompromisso.AutoIncrement = False
                colvarNumCompromisso.IsNullable = True
                colvarNumCompromisso.IsPrimaryKey = False
                colvarNumCompromisso.IsForeignKey = False
                colvarNumCompromisso.IsReadOnly = False

                _TableView.Columns.Add(colvarNumCompromisso)

                Dim colvarNumRequesicao As New TableSchema.TableColumn(_TableView)
                colvarNumRequesicao.ColumnName = "NumRequesicao"
                colvarNumRequesicao.DataType = DbType.AnsiString
                colvarNumRequesicao.MaxLength = 100
                colvarNumRequesicao.AutoIncrement = False
                colvarNumRequesicao.IsNullable = True
                colvarNumRequesicao.IsPrimaryKey = False
                colvarNumRequesicao.IsForeignKey = False
                colvarNumRequesicao.IsReadOnly = False

                _TableView.Columns.Add(colvarNumRequesicao)

                Dim colvarNumRDF As New TableSchema.TableColumn(_TableView)
                colvarNumRDF.ColumnName = "NumRDF"
                colvarNumRDF.DataType = DbType.AnsiString
                colvarNumRDF.MaxLength = 100
                colvarNumRDF.AutoIncrement = False
                colvarNumRDF.IsNullable = True
                colvarNumRDF.IsPrimaryKey = False
                colvarNumRDF.IsForeignKey = False
                colvarNumRDF.IsReadOnly = False

                _TableView.Columns.Add(colvarNumRDF)

                Dim colvarNumFatura As New TableSchema.TableColumn(_TableView)
                colvarNumFatura.ColumnName = "NumFatura"
                colvarNumFatura.DataType = DbType.AnsiString
                colvarNumFatura.MaxLength = 100
                colvarNumFatura.AutoIncrement = False
                colvarNumFatura.IsNullable = True
                colvarNumFatura.IsPrimaryKey = False
                colvarNumFatura.IsForeignKey = False
                colvarNumFatura.IsReadOnly = False

                _TableView.Columns.Add(colvarNumFatura)

                Dim colvarNomeFornecedor As New TableSchema.TableColumn(_TableView)
                colvarNomeFornecedor.ColumnName = "NomeFornecedor"
                colvarNomeFornecedor.DataType = DbType.AnsiString
                ' Supplier names get the larger limit of 500, five times the 100 used for the
                ' document numbers above.
                colvarNomeFornecedor.MaxLength = 500
                colvarNomeFornecedor.AutoIncrement = False
                colvarNomeFornecedor.IsNullable = True
                colvarNomeFornecedor.IsPrimaryKey = False
                colvarNomeFornecedor.IsForeignKey = False
                colvarNomeFornecedor.IsReadOnly = False

                _TableView.Columns.Add(colvarNomeFornecedor)

                Dim colvarFkEncargoProduto As New TableSchema.TableColumn(_TableView)
                colvarFkEncargoProduto.ColumnName = "FK_EncargoProduto"
                colvarFkEncargoProduto.DataType = DbType.Int32
                colvarFkEncargoProduto.MaxLength = 0
                colvarFkEncargoProduto.AutoIncrement = False
                colvarFkEncargoProduto.IsNullable = True
                colvarFkEncargoProduto.IsPrimaryKey = False
                colvarFkEncargoProduto.IsForeignKey = False
                colvarFkEncargoProduto.IsReadOnly = False

                _TableView.Columns.Add(colvarFkEncargoProduto)

                Dim colvarFkProduto As New TableSchema.TableColumn(_TableView)
                colvarFkProduto.ColumnName = "FK_Produto"
                colvarFkProduto.DataType = DbType.Int32
                colvarFkProduto.MaxLength = 0
                colvarFkProduto.AutoIncrement = False
                colvarFkProduto.IsNullable = True
                colvarFkProduto.IsPrimaryKey = False
                colvarFkProduto.IsForeignKey = False
                colvarFkProduto.IsReadOnly = False

                _TableView.Columns.Add(colvarFkProduto)

                Dim colvarCodProdutoProgramaExterno As New TableSchema.TableColumn(_TableView)
                colvarCodProdutoProgramaExterno.ColumnName = "CodProdutoProgramaExterno"
                colvarCodProdutoProgramaExterno.DataType = DbType.AnsiString
                colvarCodProdutoProgramaExterno.MaxLength = 100
                colvarCodProdutoProgramaExterno.AutoIncrement = False
                colvarCodProdutoProgramaExterno.IsNullable = True
                colvarCodProdutoProgramaExterno.IsPrimaryKey = False
                colvarCodProdutoProgramaExterno.IsForeignKey = False
                colvarCodProdutoProgramaExterno.IsReadOnly = False

                _TableView.Columns.Add(colvarCodProdutoProgramaExterno)

                Dim colvarNomeProdutoProgramaExterno As New TableSchema.TableColumn(_TableView)
                colvarNomeProdutoProgramaExterno.ColumnName = "NomeProdutoProgramaExterno"
                colvarNomeProdutoProgramaExterno.DataType = DbType.AnsiString
                colvarNomeProdutoProgramaExterno.MaxLength = 500
                colvarNomeProdutoProgramaExterno.AutoIncrement = False
                colvarNomeProdutoProgramaExterno.IsNullable = True
                colvarNomeProdutoProgramaExterno.IsPrimaryKey = False
                colvarNomeProdutoProgramaExterno.IsForeignKey = False
                colvarNomeProdutoProgramaExterno.IsReadOnly = False

                _TableView.Columns.Add(colvarNomeProdutoProgramaExterno)

                Dim colvarQuantidade As New TableSchema.TableColumn(_TableView)
                colvarQuantidade.ColumnName = "Quantidade"
                ' Quantity is a floating-point Double, so fractional amounts are allowed and
                ' values are not rounded by this class.
                colvarQuantidade.DataType = DbType.Double
                colvarQuantidade.MaxLength = 0
                colvarQuantidade.AutoIncrement = False
                colvarQuantidade.IsNullable = True
                colvarQuantidade.IsPrimaryKey = False
                colvarQuantidade.IsForeignKey = False
                colvarQuantidade.IsReadOnly = False

                _TableView.Columns.Add(colvarQuantidade)

                Dim colvarPrecoSemIva As New TableSchema.TableColumn(_TableView)
                colvarPrecoSemIva.ColumnName = "PrecoSemIva"
                colvarPrecoSemIva.DataType = DbType.Double
                colvarPrecoSemIva.MaxLength = 0
                colvarPrecoSemIva.AutoIncrement = False
                colvarPrecoSemIva.IsNullable = True
                colvarPrecoSemIva.IsPrimaryKey = False
                colvarPrecoSemIva.IsForeignKey = False
                colvarPrecoSemIva.IsReadOnly = False

                _TableView.Columns.Add(colvarPrecoSemIva)

                Dim colvarFkIva As New TableSchema.TableColumn(_TableView)
                colvarFkIva.ColumnName = "FK_IVA"
                colvarFkIva.DataType = DbType.Int32
                colvarFkIva.MaxLength = 0
                colvarFkIva.AutoIncrement = False
                colvarFkIva.IsNullable = True
                colvarFkIva.IsPrimaryKey = False
                colvarFkIva.IsForeignKey = False
                colvarFkIva.IsReadOnly = False

                _TableView.Columns.Add(colvarFkIva)

                Dim colvarAnulado As New TableSchema.TableColumn(_TableView)
                colvarAnulado.ColumnName = "Anulado"
                ' A nullable Boolean column holds three states in the database: True, False and
                ' NULL. The Anulado property below folds these into two.
                colvarAnulado.DataType = DbType.Boolean
                colvarAnulado.MaxLength = 0
                colvarAnulado.AutoIncrement = False
                colvarAnulado.IsNullable = True
                colvarAnulado.IsPrimaryKey = False
                colvarAnulado.IsForeignKey = False
                colvarAnulado.IsReadOnly = False

                _TableView.Columns.Add(colvarAnulado)

                Dim colvarApagado As New TableSchema.TableColumn(_TableView)
                colvarApagado.ColumnName = "Apagado"
                colvarApagado.DataType = DbType.Boolean
                colvarApagado.MaxLength = 0
                colvarApagado.AutoIncrement = False
                colvarApagado.IsNullable = True
                colvarApagado.IsPrimaryKey = False
                colvarApagado.IsForeignKey = False
                colvarApagado.IsReadOnly = False

                _TableView.Columns.Add(colvarApagado)

                Dim colvarUtilizador As New TableSchema.TableColumn(_TableView)
                colvarUtilizador.ColumnName = "Utilizador"
                colvarUtilizador.DataType = DbType.AnsiString
                colvarUtilizador.MaxLength = 500
                colvarUtilizador.AutoIncrement = False
                colvarUtilizador.IsNullable = True
                colvarUtilizador.IsPrimaryKey = False
                colvarUtilizador.IsForeignKey = False
                colvarUtilizador.IsReadOnly = False

                _TableView.Columns.Add(colvarUtilizador)

                Dim colvarIp As New TableSchema.TableColumn(_TableView)
                colvarIp.ColumnName = "IP"
                colvarIp.DataType = DbType.AnsiString
                colvarIp.MaxLength = 100
                colvarIp.AutoIncrement = False
                colvarIp.IsNullable = True
                colvarIp.IsPrimaryKey = False
                colvarIp.IsForeignKey = False
                colvarIp.IsReadOnly = False

                _TableView.Columns.Add(colvarIp)

                Dim colvarEnivadoParaProgramaExterno As New TableSchema.TableColumn(_TableView)
                colvarEnivadoParaProgramaExterno.ColumnName = "EnivadoParaProgramaExterno"
                colvarEnivadoParaProgramaExterno.DataType = DbType.Boolean
                colvarEnivadoParaProgramaExterno.MaxLength = 0
                colvarEnivadoParaProgramaExterno.AutoIncrement = False
                colvarEnivadoParaProgramaExterno.IsNullable = True
                colvarEnivadoParaProgramaExterno.IsPrimaryKey = False
                colvarEnivadoParaProgramaExterno.IsForeignKey = False
                colvarEnivadoParaProgramaExterno.IsReadOnly = False

                _TableView.Columns.Add(colvarEnivadoParaProgramaExterno)

                ' CreatedOn and ModifiedOn are DateTime columns. Their properties use a fixed date
                ' to stand in for NULL.
                Dim colvarCreatedOn As New TableSchema.TableColumn(_TableView)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False

                _TableView.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(_TableView)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                ' The audit user columns allow only 50 characters, while Utilizador allows 500.
                ' Insert and Update pass strings through as given.
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False

                _TableView.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(_TableView)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False

                _TableView.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(_TableView)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False

                _TableView.Columns.Add(colvarModifiedBy)

                ' BaseSchema is assigned only after all 23 columns have been added. Within this
                ' method, the Schema property therefore never sees a partly filled column list.
                BaseSchema = _TableView

                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("M_MovimentoEncargoProduto", _TableView)
            End If
        End Sub

		''' <summary>
		''' Reading Schema here builds the map if needed, so a query can be created without first
		''' constructing a record.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
	#Region "Props"
		  
		''' <summary>
		''' Read as a plain Integer rather than an Integer?, unlike the nullable columns below,
		''' because the key column is declared not nullable.
		''' </summary>
		<XmlAttribute("Pk_MovimentoProdutoEncargo")> _
		Public Property Pk_MovimentoProdutoEncargo() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_MovimentoProdutoEncargo)
			End Get
			Set(ByVal value As Integer)
				' Assigning the key on a fresh record is how Update points that record at an
				' existing row.
				SetColumnValue(Columns.Pk_MovimentoProdutoEncargo, value)
			End Set
		End Property
		  
		''' <summary>
		''' The getter folds a database NULL into 0, so a 0 may mean either a stored zero or no
		''' value at all. Fk_EncargoHasValue tells the two apart. Example: a row with FK_Encargo
		''' NULL reads as Fk_Encargo = 0 and Fk_EncargoHasValue = False.
		''' </summary>
		<XmlAttribute("Fk_Encargo")> _
		Public Property Fk_Encargo() As Integer
			Get
				Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Encargo)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' The setter always stores a value, so assigning through this property never
				' writes NULL. To clear the column, set Fk_EncargoHasValue to False instead.
				SetColumnValue(Columns.Fk_Encargo, value)
			End Set
		End Property
		
		''' <summary>
		''' Kept out of XML serialization. The XML therefore carries only the folded Integer from
		''' Fk_Encargo, and a NULL and a 0 serialize alike.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_EncargoHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_Encargo).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' Setter rules: False clears the column to Nothing. True fills a NULL column with
				' 0. True on a column that already holds a value leaves it untouched, so setting
				' True never overwrites data. Example: with FK_Encargo = 7, setting True keeps 7
				' and setting False makes it NULL.
				Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Encargo)
				If Not value Then
					SetColumnValue(Columns.Fk_Encargo, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Fk_Encargo, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' String columns have no HasValue companion because Nothing passes through the getter and
		''' setter unchanged. A NULL column reads as Nothing, and callers can tell it apart from an
		''' empty string directly.
		''' </summary>
		<XmlAttribute("NumCompromisso")> _
		Public Property NumCompromisso() As String
			Get
				Return GetColumnValue(Of String)(Columns.NumCompromisso)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NumCompromisso, value)
			End Set
		End Property
		  
		<XmlAttribute("NumRequesicao")> _
		Public Property NumRequesicao() As String
			Get
				Return GetColumnValue(Of String)(Columns.NumRequesicao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NumRequesicao, value)
			End Set
		End Property
		  
		<XmlAttribute("NumRDF")> _
		Public Property NumRDF() As String
			Get
				Return GetColumnValue(Of String)(Columns.NumRDF)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NumRDF, value)
			End Set
		End Property
		  
		<XmlAttribute("NumFatura")> _
		Public Property NumFatura() As String
			Get
				Return GetColumnValue(Of String)(Columns.NumFatura)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NumFatura, value)
			End Set
		End Property
		  
		<XmlAttribute("NomeFornecedor")> _
		Public Property NomeFornecedor() As String
			Get
				Return GetColumnValue(Of String)(Columns.NomeFornecedor)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NomeFornecedor, value)
			End Set
		End Property
		  
		''' <summary>
		''' Uses the same null-to-zero folding as Fk_Encargo. Its companion
		''' Fk_EncargoProdutoHasValue follows the same setter rules.
		''' </summary>
		<XmlAttribute("Fk_EncargoProduto")> _
		Public Property Fk_EncargoProduto() As Integer
			Get
				Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_EncargoProduto)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_EncargoProduto, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_EncargoProdutoHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_EncargoProduto).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_EncargoProduto)
				If Not value Then
					SetColumnValue(Columns.Fk_EncargoProduto, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Fk_EncargoProduto, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' Same pattern again: a NULL FK_Produto reads as 0. Check Fk_ProdutoHasValue before
		''' treating 0 as a real product key.
		''' </summary>
		<XmlAttribute("Fk_Produto")> _
		Public Property Fk_Produto() As Integer
			Get
				Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Produto)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Produto, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_ProdutoHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_Produto).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Produto)
				If Not value Then
					SetColumnValue(Columns.Fk_Produto, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Fk_Produto, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("CodProdutoProgramaExterno")> _
		Public Property CodProdutoProgramaExterno() As String
			Get
				Return GetColumnValue(Of String)(Columns.CodProdutoProgramaExterno)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CodProdutoProgramaExterno, value)
			End Set
		End Property
		  
		<XmlAttribute("NomeProdutoProgramaExterno")> _
		Public Property NomeProdutoProgramaExterno() As String
			Get
				Return GetColumnValue(Of String)(Columns.NomeProdutoProgramaExterno)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NomeProdutoProgramaExterno, value)
			End Set
		End Property
		  
		''' <summary>
		''' A NULL quantity reads as 0.0. Code that multiplies or sums quantities will count unset
		''' rows as zero unless it checks QuantidadeHasValue first.
		''' </summary>
		<XmlAttribute("Quantidade")> _
		Public Property Quantidade() As Double
			Get
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.Quantidade)
				If Not c.HasValue Then
					Return 0.0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Quantidade, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property QuantidadeHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.Quantidade).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.Quantidade)
				If Not value Then
					SetColumnValue(Columns.Quantidade, Nothing)
				ElseIf value And Not c.HasValue Then
					' Unlike the getter's 0.0 fallback, this stores the Integer literal 0 when
					' filling a NULL column.
					SetColumnValue(Columns.Quantidade, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' A price with no value reads as 0.0. Example: Quantidade = 3 with PrecoSemIva NULL gives
		''' 3 * 0.0 = 0, so an unset price looks free unless PrecoSemIvaHasValue is checked.
		''' </summary>
		<XmlAttribute("PrecoSemIva")> _
		Public Property PrecoSemIva() As Double
			Get
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.PrecoSemIva)
				If Not c.HasValue Then
					Return 0.0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.PrecoSemIva, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property PrecoSemIvaHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.PrecoSemIva).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Double? = GetColumnValue(Of Double?)(Columns.PrecoSemIva)
				If Not value Then
					SetColumnValue(Columns.PrecoSemIva, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.PrecoSemIva, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' The property is spelled Fk_Iva, but the column it reads is FK_IVA, taken from
		''' Columns.Fk_Iva.
		''' </summary>
		<XmlAttribute("Fk_Iva")> _
		Public Property Fk_Iva() As Integer
			Get
				Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Iva)
				If Not c.HasValue Then
					Return 0
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Iva, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_IvaHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_Iva).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Iva)
				If Not value Then
					SetColumnValue(Columns.Fk_Iva, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Fk_Iva, 0)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' The database's three states become two here: both NULL and False read as False.
		''' AnuladoHasValue separates them.
		''' </summary>
		<XmlAttribute("Anulado")> _
		Public Property Anulado() As Boolean
			Get
				Dim c As Boolean? = GetColumnValue(Of Boolean?)(Columns.Anulado)
				If Not c.HasValue Then
					Return False
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.Anulado, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AnuladoHasValue() As Boolean
			Get
				If GetColumnValue(Of Boolean?)(Columns.Anulado).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Boolean? = GetColumnValue(Of Boolean?)(Columns.Anulado)
				If Not value Then
					SetColumnValue(Columns.Anulado, Nothing)
				ElseIf value And Not c.HasValue Then
					' Filling a NULL column with False makes AnuladoHasValue True without changing
					' what Anulado reads.
					SetColumnValue(Columns.Anulado, False)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' Same three-state folding as Anulado: NULL and False both read as False. ApagadoHasValue
		''' tells them apart.
		''' </summary>
		<XmlAttribute("Apagado")> _
		Public Property Apagado() As Boolean
			Get
				Dim c As Boolean? = GetColumnValue(Of Boolean?)(Columns.Apagado)
				If Not c.HasValue Then
					Return False
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.Apagado, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ApagadoHasValue() As Boolean
			Get
				If GetColumnValue(Of Boolean?)(Columns.Apagado).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Boolean? = GetColumnValue(Of Boolean?)(Columns.Apagado)
				If Not value Then
					SetColumnValue(Columns.Apagado, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.Apagado, False)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' Plain string pass-through. The schema allows up to 500 characters for this column.
		''' </summary>
		<XmlAttribute("Utilizador")> _
		Public Property Utilizador() As String
			Get
				Return GetColumnValue(Of String)(Columns.Utilizador)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Utilizador, value)
			End Set
		End Property
		  
		''' <summary>
		''' The property is Ip, while the database column is IP, as held in Columns.Ip.
		''' </summary>
		<XmlAttribute("Ip")> _
		Public Property Ip() As String
			Get
				Return GetColumnValue(Of String)(Columns.Ip)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Ip, value)
			End Set
		End Property
		  
		''' <summary>
		''' Same Boolean folding as Anulado. A NULL in EnivadoParaProgramaExterno reads as False,
		''' the same as an explicit False.
		''' </summary>
		<XmlAttribute("EnivadoParaProgramaExterno")> _
		Public Property EnivadoParaProgramaExterno() As Boolean
			Get
				Dim c As Boolean? = GetColumnValue(Of Boolean?)(Columns.EnivadoParaProgramaExterno)
				If Not c.HasValue Then
					Return False
				Else
					Return c.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.EnivadoParaProgramaExterno, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property EnivadoParaProgramaExternoHasValue() As Boolean
			Get
				If GetColumnValue(Of Boolean?)(Columns.EnivadoParaProgramaExterno).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As Boolean? = GetColumnValue(Of Boolean?)(Columns.EnivadoParaProgramaExterno)
				If Not value Then
					SetColumnValue(Columns.EnivadoParaProgramaExterno, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.EnivadoParaProgramaExterno, False)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' A NULL date reads as 1 January 1900 rather than DateTime.MinValue. That date stands for
		''' "no value", so code comparing or sorting by CreatedOn should check CreatedOnHasValue
		''' first.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim c As DateTime
				Dim d As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not d.HasValue Then
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not c.HasValue Then
					' Filling with 1900-01-01 keeps the getter and the stored value in agreement.
					' Afterwards CreatedOn still reads 1900-01-01, but the column is no longer
					' NULL.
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
				Dim c As DateTime
				Dim d As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not d.HasValue Then
					c = New DateTime(1900, 1, 1)
				Else
					c = d.Value
				End If
				Return c
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim c As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not c.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		''' <summary>
		''' Plain string pass-through. The column is limited to 50 characters in the schema.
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
		  
	#End Region	
	
	#Region "ObjectDataSource support"
	
		
		''' <summary>
		''' Takes every column except the auto-increment key. Each numeric, boolean and date
		''' argument is assigned through a typed setter, so Insert cannot leave those columns NULL:
		''' passing 0 for varFk_Produto stores 0, not NULL. String arguments may be Nothing.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Encargo As Integer,varNumCompromisso As String,varNumRequesicao As String,varNumRDF As String,varNumFatura As String,varNomeFornecedor As String,varFk_EncargoProduto As Integer,varFk_Produto As Integer,varCodProdutoProgramaExterno As String,varNomeProdutoProgramaExterno As String,varQuantidade As Double,varPrecoSemIva As Double,varFk_Iva As Integer,varAnulado As Boolean,varApagado As Boolean,varUtilizador As String,varIp As String,varEnivadoParaProgramaExterno As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
            ' The parameterless constructor marks the record new and applies defaults. Every one
            ' of the 22 non-key columns is then assigned below, so any column default is replaced
            ' by the argument.
            Dim item As New MovimentoEncargoProduto()
			
				item.Fk_Encargo = varFk_Encargo
			
				item.NumCompromisso = varNumCompromisso
			
				item.NumRequesicao = varNumRequesicao
			
				item.NumRDF = varNumRDF
			
				item.NumFatura = varNumFatura
			
				item.NomeFornecedor = varNomeFornecedor
			
				item.Fk_EncargoProduto = varFk_EncargoProduto
			
				item.Fk_Produto = varFk_Produto
			
				item.CodProdutoProgramaExterno = varCodProdutoProgramaExterno
			
				item.NomeProdutoProgramaExterno = varNomeProdutoProgramaExterno
			
				item.Quantidade = varQuantidade
			
				item.PrecoSemIva = varPrecoSemIva
			
				item.Fk_Iva = varFk_Iva
			
				item.Anulado = varAnulado
			
				item.Apagado = varApagado
			
				item.Utilizador = varUtilizador
			
				item.Ip = varIp
			
				item.EnivadoParaProgramaExterno = varEnivadoParaProgramaExterno
			
				' CreatedOn is stored exactly as passed; this method does not stamp the current
				' time. Passing a default DateTime stores that value rather than NULL.
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
			' The user name given to Save comes from the web request's user when an HTTP context
			' exists, and otherwise from the thread's current principal. This lets the same method
			' run from pages and from code outside a request.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		 
		
		''' <summary>
		''' Rewrites all 22 non-key columns of the row identified by varPk_MovimentoProdutoEncargo.
		''' Nothing is read from the database first, so any column the caller does not want changed
		''' must be passed with its current value. As with Insert, the typed arguments mean nullable
		''' numeric, boolean and date columns end up non-NULL.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_MovimentoProdutoEncargo As Integer,varFk_Encargo As Integer,varNumCompromisso As String,varNumRequesicao As String,varNumRDF As String,varNumFatura As String,varNomeFornecedor As String,varFk_EncargoProduto As Integer,varFk_Produto As Integer,varCodProdutoProgramaExterno As String,varNomeProdutoProgramaExterno As String,varQuantidade As Double,varPrecoSemIva As Double,varFk_Iva As Integer,varAnulado As Boolean,varApagado As Boolean,varUtilizador As String,varIp As String,varEnivadoParaProgramaExterno As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
            Dim item As New MovimentoEncargoProduto()
			
				' The key value is the only thing tying this freshly constructed object to the
				' existing row it will update.
				item.Pk_MovimentoProdutoEncargo = varPk_MovimentoProdutoEncargo
			
				item.Fk_Encargo = varFk_Encargo
			
				item.NumCompromisso = varNumCompromisso
			
				item.NumRequesicao = varNumRequesicao
			
				item.NumRDF = varNumRDF
			
				item.NumFatura = varNumFatura
			
				item.NomeFornecedor = varNomeFornecedor
			
				item.Fk_EncargoProduto = varFk_EncargoProduto
			
				item.Fk_Produto = varFk_Produto
			
				item.CodProdutoProgramaExterno = varCodProdutoProgramaExterno
			
				item.NomeProdutoProgramaExterno = varNomeProdutoProgramaExterno
			
				item.Quantidade = varQuantidade
			
				item.PrecoSemIva = varPrecoSemIva
			
				item.Fk_Iva = varFk_Iva
			
				item.Anulado = varAnulado
			
				item.Apagado = varApagado
			
				item.Utilizador = varUtilizador
			
				item.Ip = varIp
			
				item.EnivadoParaProgramaExterno = varEnivadoParaProgramaExterno
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
			' Clearing IsNew after the assignments makes Save treat the record as an existing row
			' rather than inserting a new one. Without this line, the fresh object built above
			' would be saved as an insert.
			item.IsNew = False
			' Chooses the saving user the same way Insert does: the HTTP context user if present,
			' otherwise the thread principal's name.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
	#End Region
	
	#Region "Typed Columns"
	
		''' <summary>
		''' Returns the schema column at index 0. Each accessor in this region depends on the Add
		''' order in GetTableSchema, so inserting or reordering a column there shifts every later
		''' index and makes these properties return the wrong column.
		''' </summary>
		Public Shared ReadOnly Property Pk_MovimentoProdutoEncargoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_EncargoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property NumCompromissoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property NumRequesicaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property NumRDFColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property NumFaturaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property NomeFornecedorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_EncargoProdutoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ProdutoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property CodProdutoProgramaExternoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property NomeProdutoProgramaExternoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		''' <summary>
		''' Index 11 is Quantidade because it is the twelfth column added in GetTableSchema,
		''' counting the key as the first.
		''' </summary>
		Public Shared ReadOnly Property QuantidadeColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property PrecoSemIvaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_IvaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnuladoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property ApagadoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		Public Shared ReadOnly Property IpColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		Public Shared ReadOnly Property EnivadoParaProgramaExternoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property
		
		''' <summary>
		''' Index 19 is the first of the four audit columns, which are added last and in this order:
		''' CreatedOn, CreatedBy, ModifiedOn, ModifiedBy.
		''' </summary>
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(21)
			End Get
		End Property
		
		''' <summary>
		''' Index 22 is the last of the 23 columns. A new column appended at the end of
		''' GetTableSchema would take index 23 and leave these indices unchanged.
		''' </summary>
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(22)
			End Get
		End Property
		
	#End Region
		
	#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names as shared strings, used as keys by every GetColumnValue
		''' and SetColumnValue call above. Values keep the database spelling even where the field
		''' name differs, for example Fk_Iva holds FK_IVA and Pk_MovimentoProdutoEncargo holds
		''' PK_MovimentoProdutoEncargo.
		''' </summary>
		Public Structure Columns
			
			 ''' <summary>
			 ''' Visual Basic requires a structure to declare at least one instance field or event.
			 ''' X fills that role, since every other member is Shared.
			 ''' </summary>
			 Dim X As Integer
						''' <summary>
						''' These are Shared fields rather than constants, so they are read at run
						''' time. Each must equal the ColumnName set in GetTableSchema for the
						''' column lookups in the properties to find a match.
						''' </summary>
						Public Shared Pk_MovimentoProdutoEncargo As String = "PK_MovimentoProdutoEncargo"
			Public Shared Fk_Encargo As String = "FK_Encargo"
			Public Shared NumCompromisso As String = "NumCompromisso"
			Public Shared NumRequesicao As String = "NumRequesicao"
			Public Shared NumRDF As String = "NumRDF"
			Public Shared NumFatura As String = "NumFatura"
			Public Shared NomeFornecedor As String = "NomeFornecedor"
			Public Shared Fk_EncargoProduto As String = "FK_EncargoProduto"
			Public Shared Fk_Produto As String = "FK_Produto"
			Public Shared CodProdutoProgramaExterno As String = "CodProdutoProgramaExterno"
			Public Shared NomeProdutoProgramaExterno As String = "NomeProdutoProgramaExterno"
			Public Shared Quantidade As String = "Quantidade"
			Public Shared PrecoSemIva As String = "PrecoSemIva"
			''' <summary>
			''' The value is all upper case, as in the table, unlike the mixed-case field name.
			''' </summary>
			Public Shared Fk_Iva As String = "FK_IVA"
			Public Shared Anulado As String = "Anulado"
			Public Shared Apagado As String = "Apagado"
			Public Shared Utilizador As String = "Utilizador"
			''' <summary>
			''' The value is all upper case, as in the table, while the field is named Ip.
			''' </summary>
			Public Shared Ip As String = "IP"
			Public Shared EnivadoParaProgramaExterno As String = "EnivadoParaProgramaExterno"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
						
		End Structure
		#End Region	
	End Class
End Namespace
