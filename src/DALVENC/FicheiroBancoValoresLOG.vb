Option Strict Off
Option Explicit On

Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALVENC
	''' <summary>
	''' This is an ActiveRecord class which wraps the FicheiroBancoValoresLOG table.
	''' </summary>
	<Serializable> Public Class FicheiroBancoValoresLOG
		Inherits ActiveRecord(Of FicheiroBancoValoresLOG)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved record. Defaults are applied first, then MarkNew makes the next Save
		''' an insert.
		''' </summary>
		Public Sub New()
			' SetSQLProps runs first so that the shared schema is built before the defaults step
			' touches any column. Swapping these two calls would apply defaults to a record whose
			' class has no columns registered yet.
			SetSQLProps()
			' This is the same defaults step the key and column-value loaders take. A record
			' created here therefore starts from the same column values as one that is about to be
			' loaded.
			InitSetDefaults()
			' MarkNew comes after the defaults, so the record enters its new state already holding
			' them. Insert builds its item with this constructor and relies on that state for its
			' Save. Update also starts here and then sets IsNew to false to switch the same object
			' over to an update.
			MarkNew()
		End Sub
		
		''' <summary>
		''' Unlike New(), this constructor does not call SetDefaults. With True, ForceDefaults is
		''' applied. With False, no defaults are set at all. Either way the record is marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			' The MarkNew call sits outside the If, so both values of the flag reach it. The next
			' Save of this object is an insert unless IsNew is changed before then, which is what
			' Update does to its own item.
			MarkNew()
		End Sub
		
		''' <summary>
		''' Both the parameterless and the loading constructors apply defaults through this one
		''' routine.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads the row whose primary key equals keyID. Defaults are set before the load, so
		''' loaded values replace them. MarkNew is not called here.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			' LoadByKey matches keyID against PK_FicheiroBancoValoresLOG, the only column declared
			' IsPrimaryKey in GetTableSchema. Because keyID is typed Object, an Integer such as 42
			' can be passed directly. The values loaded here replace the defaults set one line
			' earlier.
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads a row where columnName equals columnValue. Defaults are set first, as with the key
		''' constructor. columnName is expected to be one of the strings in Columns.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			' Pass a member of the Columns structure rather than a literal. For example,
			' Columns.Fk_Pessoal sends "FK_Pessoal", which is exactly the ColumnName added in
			' GetTableSchema. This keeps the spelling in one place, including the NIF and FK_
			' capitals that differ from the property names.
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Every constructor calls this first, so the schema exists before any column value is read
		''' or set.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			' Because the method is Shared, the schema it builds belongs to the class. It is used
			' by every instance and by Shared members such as CreateQuery and the column
			' accessors.
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema on first access if no instance has been constructed yet. This lets
		''' shared members such as CreateQuery and the column accessors work without creating an
		''' object.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' BaseSchema is read from a Shared context, so it holds one value for the class.
				' It is declared on the generic base ActiveRecord(Of FicheiroBancoValoresLOG), and
				' Shared members of a generic type are separate for each closed type, so this
				' schema is kept apart from that of any other record type built on the same base.
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' This builds the column metadata only while IsSchemaInitialized is false. Later calls
		''' return at once, which is why every constructor can call it. The column order set here
		''' fixes the indexes used in the Columns region.
		''' </summary>
		Private Shared Sub GetTableSchema()
			' When the guard passes, exactly 43 columns are added, with indexes 0 to 42. These
			' match the 43 accessors in the Columns region and the 43 name strings in the Columns
			' structure.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("FicheiroBancoValoresLOG", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				' The collection starts empty, so the order of the Add calls below is the only
				' thing that decides each column's index. The first Add, the key, gets index 0,
				' and each later Add takes the next number.
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				' The table is addressed in the dbo schema.
				schemaTable.SchemaName = "dbo"
				'columns
				
				Dim colvarPkFicheiroBancoValoresLOG As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' The primary key is AutoIncrement and non-nullable. The database assigns it on
				' insert, and the Pk property reads it as a plain Integer with no HasValue pair.
				colvarPkFicheiroBancoValoresLOG.ColumnName = "PK_FicheiroBancoValoresLOG"
				' Int32 matches the Integer type that the Pk_FicheiroBancoValoresLOG property
				' reads. MaxLength 0 is used on every non-text column in this table, and only the
				' AnsiString columns carry a length.
				colvarPkFicheiroBancoValoresLOG.DataType = DbType.Int32
				colvarPkFicheiroBancoValoresLOG.MaxLength = 0
				colvarPkFicheiroBancoValoresLOG.AutoIncrement = True
				colvarPkFicheiroBancoValoresLOG.IsNullable = False
				' This is the only column with IsPrimaryKey set to True. It is therefore the
				' column LoadByKey searches, and the column whose value Update assigns to name the
				' row it overwrites.
				colvarPkFicheiroBancoValoresLOG.IsPrimaryKey = True
				colvarPkFicheiroBancoValoresLOG.IsForeignKey = False
				' IsReadOnly is False on the key, as on every one of the 43 columns. The key
				' property also has a setter, and Update uses that setter to supply
				' varPk_FicheiroBancoValoresLOG.
				colvarPkFicheiroBancoValoresLOG.IsReadOnly = False
				schemaTable.Columns.Add(colvarPkFicheiroBancoValoresLOG)
				
				' AnsiString marks a non-Unicode text column. TipoLog is declared with a maximum
				' of 255 characters, and longer values do not fit the declared column.
				Dim colvarTipoLog As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarTipoLog.ColumnName = "TipoLog"
				colvarTipoLog.DataType = DbType.AnsiString
				colvarTipoLog.MaxLength = 255
				colvarTipoLog.AutoIncrement = False
				colvarTipoLog.IsNullable = True
				colvarTipoLog.IsPrimaryKey = False
				colvarTipoLog.IsForeignKey = False
				colvarTipoLog.IsReadOnly = False
				schemaTable.Columns.Add(colvarTipoLog)
				
				' The FK_ columns are declared as plain nullable Int32 with IsForeignKey False, so
				' this schema records no relation to other tables.
				Dim colvarFkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' FK_Escola becomes index 2, after the key and TipoLog, which is the position
				' Fk_EscolaColumn reads. Because it is nullable, the HasValue setter can clear it
				' to NULL, while the Integer getter shows that NULL as 0.
				colvarFkEscola.ColumnName = "FK_Escola"
				colvarFkEscola.DataType = DbType.Int32
				colvarFkEscola.MaxLength = 0
				colvarFkEscola.AutoIncrement = False
				colvarFkEscola.IsNullable = True
				colvarFkEscola.IsPrimaryKey = False
				colvarFkEscola.IsForeignKey = False
				colvarFkEscola.IsReadOnly = False
				schemaTable.Columns.Add(colvarFkEscola)
				
				' Ano and Mes are unconstrained nullable Int32 values. Nothing in this class
				' limits Mes to 1 to 12 or Ano to any range.
				Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' Ano is added as index 3, and Mes, added next, becomes index 4. AnoColumn and
				' MesColumn read exactly these positions, so moving either Add would make those
				' accessors return a different column.
				colvarAno.ColumnName = "Ano"
				colvarAno.DataType = DbType.Int32
				colvarAno.MaxLength = 0
				colvarAno.AutoIncrement = False
				colvarAno.IsNullable = True
				colvarAno.IsPrimaryKey = False
				colvarAno.IsForeignKey = False
				colvarAno.IsReadOnly = False
				schemaTable.Columns.Add(colvarAno)
				
				' Mes comes right after Ano, so a period is the pair at indexes 3 and 4. Insert
				' and Update take varAno and varMes as neighbouring parameters in the same order.
				Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarMes.ColumnName = "Mes"
				colvarMes.DataType = DbType.Int32
				colvarMes.MaxLength = 0
				colvarMes.AutoIncrement = False
				colvarMes.IsNullable = True
				colvarMes.IsPrimaryKey = False
				colvarMes.IsForeignKey = False
				colvarMes.IsReadOnly = False
				schemaTable.Columns.Add(colvarMes)
				
				' FK_FicheiroBanco is index 5. It is followed by FK_FicheiroBancoValores at 6 and
				' FK_Pessoal at 7, and all three are declared exactly like FK_Escola: nullable
				' Int32, MaxLength 0 and IsForeignKey False.
				Dim colvarFkFicheiroBanco As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkFicheiroBanco.ColumnName = "FK_FicheiroBanco"
				colvarFkFicheiroBanco.DataType = DbType.Int32
				colvarFkFicheiroBanco.MaxLength = 0
				colvarFkFicheiroBanco.AutoIncrement = False
				colvarFkFicheiroBanco.IsNullable = True
				colvarFkFicheiroBanco.IsPrimaryKey = False
				colvarFkFicheiroBanco.IsForeignKey = False
				colvarFkFicheiroBanco.IsReadOnly = False
				schemaTable.Columns.Add(colvarFkFicheiroBanco)
				
				Dim colvarFkFicheiroBancoValores As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkFicheiroBancoValores.ColumnName = "FK_FicheiroBancoValores"
				colvarFkFicheiroBancoValores.DataType = DbType.Int32
				colvarFkFicheiroBancoValores.MaxLength = 0
				colvarFkFicheiroBancoValores.AutoIncrement = False
				colvarFkFicheiroBancoValores.IsNullable = True
				colvarFkFicheiroBancoValores.IsPrimaryKey = False
				colvarFkFicheiroBancoValores.IsForeignKey = False
				colvarFkFicheiroBancoValores.IsReadOnly = False
				schemaTable.Columns.Add(colvarFkFicheiroBancoValores)
				
				Dim colvarFkPessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkPessoal.ColumnName = "FK_Pessoal"
				colvarFkPessoal.DataType = DbType.Int32
				colvarFkPessoal.MaxLength = 0
				colvarFkPessoal.AutoIncrement = False
				colvarFkPessoal.IsNullable = True
				colvarFkPessoal.IsPrimaryKey = False
				colvarFkPessoal.IsForeignKey = False
				colvarFkPessoal.IsReadOnly = False
				schemaTable.Columns.Add(colvarFkPessoal)
				
				' NomeFuncionario is index 8 and is declared like TipoLog: nullable AnsiString of
				' 255 characters. Its property returns it as a String, with Nothing for NULL.
				Dim colvarNomeFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNomeFuncionario.ColumnName = "NomeFuncionario"
				colvarNomeFuncionario.DataType = DbType.AnsiString
				colvarNomeFuncionario.MaxLength = 255
				colvarNomeFuncionario.AutoIncrement = False
				colvarNomeFuncionario.IsNullable = True
				colvarNomeFuncionario.IsPrimaryKey = False
				colvarNomeFuncionario.IsForeignKey = False
				colvarNomeFuncionario.IsReadOnly = False
				schemaTable.Columns.Add(colvarNomeFuncionario)
				
				' NumeroProcesso is index 9 and is numeric, unlike NIF and NIB that follow it. A
				' process number written with leading zeros, such as 00123, is stored as the
				' Integer 123 and is read back as 123.
				Dim colvarNumeroProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNumeroProcesso.ColumnName = "NumeroProcesso"
				colvarNumeroProcesso.DataType = DbType.Int32
				colvarNumeroProcesso.MaxLength = 0
				colvarNumeroProcesso.AutoIncrement = False
				colvarNumeroProcesso.IsNullable = True
				colvarNumeroProcesso.IsPrimaryKey = False
				colvarNumeroProcesso.IsForeignKey = False
				colvarNumeroProcesso.IsReadOnly = False
				schemaTable.Columns.Add(colvarNumeroProcesso)
				
				' NIF and NIB are stored as text of up to 50 characters rather than as numbers, so
				' leading zeros and separators are kept exactly as given.
				Dim colvarNif As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNif.ColumnName = "NIF"
				colvarNif.DataType = DbType.AnsiString
				colvarNif.MaxLength = 50
				colvarNif.AutoIncrement = False
				colvarNif.IsNullable = True
				colvarNif.IsPrimaryKey = False
				colvarNif.IsForeignKey = False
				colvarNif.IsReadOnly = False
				schemaTable.Columns.Add(colvarNif)
				
				Dim colvarNib As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNib.ColumnName = "NIB"
				colvarNib.DataType = DbType.AnsiString
				colvarNib.MaxLength = 50
				colvarNib.AutoIncrement = False
				colvarNib.IsNullable = True
				colvarNib.IsPrimaryKey = False
				colvarNib.IsForeignKey = False
				colvarNib.IsReadOnly = False
				schemaTable.Columns.Add(colvarNib)
				
				' Amounts are nullable Double. The ValorInicial set and the Valor set each have
				' Abonos, Descontos and Receber for 111, for 242 and for the total. The 123 group
				' of both sets is added further down, after Utilizador.
				Dim colvarAbonos111ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAbonos111ValorInicial.ColumnName = "Abonos111ValorInicial"
				' Double is a binary floating-point type, so a decimal amount such as 0.1 is held
				' as the nearest binary value. Sums of these amounts can therefore differ from the
				' exact decimal result in the last digits, for example 0.1 plus 0.2 giving
				' 0.30000000000000004.
				colvarAbonos111ValorInicial.DataType = DbType.Double
				colvarAbonos111ValorInicial.MaxLength = 0
				colvarAbonos111ValorInicial.AutoIncrement = False
				colvarAbonos111ValorInicial.IsNullable = True
				colvarAbonos111ValorInicial.IsPrimaryKey = False
				colvarAbonos111ValorInicial.IsForeignKey = False
				colvarAbonos111ValorInicial.IsReadOnly = False
				schemaTable.Columns.Add(colvarAbonos111ValorInicial)
				
				' Descontos111ValorInicial is index 13. Each three-column group runs Abonos,
				' Descontos, Receber, so within the 111 ValorInicial group that starts at 12 the
				' offsets are 0, 1 and 2.
				Dim colvarDescontos111ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDescontos111ValorInicial.ColumnName = "Descontos111ValorInicial"
				colvarDescontos111ValorInicial.DataType = DbType.Double
				colvarDescontos111ValorInicial.MaxLength = 0
				colvarDescontos111ValorInicial.AutoIncrement = False
				colvarDescontos111ValorInicial.IsNullable = True
				colvarDescontos111ValorInicial.IsPrimaryKey = False
				colvarDescontos111ValorInicial.IsForeignKey = False
				colvarDescontos111ValorInicial.IsReadOnly = False
				schemaTable.Columns.Add(colvarDescontos111ValorInicial)
				
				' Receber111ValorInicial closes the first amount group at index 14. The next Add
				' starts the 242 group at 15.
				Dim colvarReceber111ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarReceber111ValorInicial.ColumnName = "Receber111ValorInicial"
				colvarReceber111ValorInicial.DataType = DbType.Double
				colvarReceber111ValorInicial.MaxLength = 0
				colvarReceber111ValorInicial.AutoIncrement = False
				colvarReceber111ValorInicial.IsNullable = True
				colvarReceber111ValorInicial.IsPrimaryKey = False
				colvarReceber111ValorInicial.IsForeignKey = False
				colvarReceber111ValorInicial.IsReadOnly = False
				schemaTable.Columns.Add(colvarReceber111ValorInicial)
				
				' The 242 ValorInicial group takes indexes 15 to 17, directly after the 111 group
				' and in the same Abonos, Descontos, Receber order.
				Dim colvarAbonos242ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAbonos242ValorInicial.ColumnName = "Abonos242ValorInicial"
				colvarAbonos242ValorInicial.DataType = DbType.Double
				colvarAbonos242ValorInicial.MaxLength = 0
				colvarAbonos242ValorInicial.AutoIncrement = False
				colvarAbonos242ValorInicial.IsNullable = True
				colvarAbonos242ValorInicial.IsPrimaryKey = False
				colvarAbonos242ValorInicial.IsForeignKey = False
				colvarAbonos242ValorInicial.IsReadOnly = False
				schemaTable.Columns.Add(colvarAbonos242ValorInicial)
				
				Dim colvarDescontos242ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDescontos242ValorInicial.ColumnName = "Descontos242ValorInicial"
				colvarDescontos242ValorInicial.DataType = DbType.Double
				colvarDescontos242ValorInicial.MaxLength = 0
				colvarDescontos242ValorInicial.AutoIncrement = False
				colvarDescontos242ValorInicial.IsNullable = True
				colvarDescontos242ValorInicial.IsPrimaryKey = False
				colvarDescontos242ValorInicial.IsForeignKey = False
				colvarDescontos242ValorInicial.IsReadOnly = False
				schemaTable.Columns.Add(colvarDescontos242ValorInicial)
				
				Dim colvarReceber242ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarReceber242ValorInicial.ColumnName = "Receber242ValorInicial"
				colvarReceber242ValorInicial.DataType = DbType.Double
				colvarReceber242ValorInicial.MaxLength = 0
				colvarReceber242ValorInicial.AutoIncrement = False
				colvarReceber242ValorInicial.IsNullable = True
				colvarReceber242ValorInicial.IsPrimaryKey = False
				colvarReceber242ValorInicial.IsForeignKey = False
				colvarReceber242ValorInicial.IsReadOnly = False
				schemaTable.Columns.Add(colvarReceber242ValorInicial)
				
				' AbonosValorInicial starts the total ValorInicial group at index 18. This group
				' and its two neighbours, 19 and 20, are the ones with no source number in their
				' names.
				Dim colvarAbonosValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAbonosValorInicial.ColumnName = "AbonosValorInicial"
				colvarAbonosValorInicial.DataType = DbType.Double
				colvarAbonosValorInicial.MaxLength = 0
				colvarAbonosValorInicial.AutoIncrement = False
				colvarAbonosValorInicial.IsNullable = True
				colvarAbonosValorInicial.IsPrimaryKey = False
				colvarAbonosValorInicial.IsForeignKey = False
				colvarAbonosValorInicial.IsReadOnly = False
				schemaTable.Columns.Add(colvarAbonosValorInicial)
				
				Dim colvarDescontosValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDescontosValorInicial.ColumnName = "DescontosValorInicial"
				colvarDescontosValorInicial.DataType = DbType.Double
				colvarDescontosValorInicial.MaxLength = 0
				colvarDescontosValorInicial.AutoIncrement = False
				colvarDescontosValorInicial.IsNullable = True
				colvarDescontosValorInicial.IsPrimaryKey = False
				colvarDescontosValorInicial.IsForeignKey = False
				colvarDescontosValorInicial.IsReadOnly = False
				schemaTable.Columns.Add(colvarDescontosValorInicial)
				
				Dim colvarReceberValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarReceberValorInicial.ColumnName = "ReceberValorInicial"
				colvarReceberValorInicial.DataType = DbType.Double
				colvarReceberValorInicial.MaxLength = 0
				colvarReceberValorInicial.AutoIncrement = False
				colvarReceberValorInicial.IsNullable = True
				colvarReceberValorInicial.IsPrimaryKey = False
				colvarReceberValorInicial.IsForeignKey = False
				colvarReceberValorInicial.IsReadOnly = False
				schemaTable.Columns.Add(colvarReceberValorInicial)
				
				' The Valor set repeats the ValorInicial layout nine columns later. Abonos111Valor
				' is index 21, which is 12 plus 9, and the pattern runs up to ReceberValor at 29,
				' which is 20 plus 9.
				Dim colvarAbonos111Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAbonos111Valor.ColumnName = "Abonos111Valor"
				colvarAbonos111Valor.DataType = DbType.Double
				colvarAbonos111Valor.MaxLength = 0
				colvarAbonos111Valor.AutoIncrement = False
				colvarAbonos111Valor.IsNullable = True
				colvarAbonos111Valor.IsPrimaryKey = False
				colvarAbonos111Valor.IsForeignKey = False
				colvarAbonos111Valor.IsReadOnly = False
				schemaTable.Columns.Add(colvarAbonos111Valor)
				
				Dim colvarDescontos111Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDescontos111Valor.ColumnName = "Descontos111Valor"
				colvarDescontos111Valor.DataType = DbType.Double
				colvarDescontos111Valor.MaxLength = 0
				colvarDescontos111Valor.AutoIncrement = False
				colvarDescontos111Valor.IsNullable = True
				colvarDescontos111Valor.IsPrimaryKey = False
				colvarDescontos111Valor.IsForeignKey = False
				colvarDescontos111Valor.IsReadOnly = False
				schemaTable.Columns.Add(colvarDescontos111Valor)
				
				Dim colvarReceber111Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarReceber111Valor.ColumnName = "Receber111Valor"
				colvarReceber111Valor.DataType = DbType.Double
				colvarReceber111Valor.MaxLength = 0
				colvarReceber111Valor.AutoIncrement = False
				colvarReceber111Valor.IsNullable = True
				colvarReceber111Valor.IsPrimaryKey = False
				colvarReceber111Valor.IsForeignKey = False
				colvarReceber111Valor.IsReadOnly = False
				schemaTable.Columns.Add(colvarReceber111Valor)
				
				' Abonos242Valor opens the 242 Valor group at index 24, nine places after
				' Abonos242ValorInicial at 15.
				Dim colvarAbonos242Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAbonos242Valor.ColumnName = "Abonos242Valor"
				colvarAbonos242Valor.DataType = DbType.Double
				colvarAbonos242Valor.MaxLength = 0
				colvarAbonos242Valor.AutoIncrement = False
				colvarAbonos242Valor.IsNullable = True
				colvarAbonos242Valor.IsPrimaryKey = False
				colvarAbonos242Valor.IsForeignKey = False
				colvarAbonos242Valor.IsReadOnly = False
				schemaTable.Columns.Add(colvarAbonos242Valor)
				
				Dim colvarDescontos242Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDescontos242Valor.ColumnName = "Descontos242Valor"
				colvarDescontos242Valor.DataType = DbType.Double
				colvarDescontos242Valor.MaxLength = 0
				colvarDescontos242Valor.AutoIncrement = False
				colvarDescontos242Valor.IsNullable = True
				colvarDescontos242Valor.IsPrimaryKey = False
				colvarDescontos242Valor.IsForeignKey = False
				colvarDescontos242Valor.IsReadOnly = False
				schemaTable.Columns.Add(colvarDescontos242Valor)
				
				Dim colvarReceber242Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarReceber242Valor.ColumnName = "Receber242Valor"
				colvarReceber242Valor.DataType = DbType.Double
				colvarReceber242Valor.MaxLength = 0
				colvarReceber242Valor.AutoIncrement = False
				colvarReceber242Valor.IsNullable = True
				colvarReceber242Valor.IsPrimaryKey = False
				colvarReceber242Valor.IsForeignKey = False
				colvarReceber242Valor.IsReadOnly = False
				schemaTable.Columns.Add(colvarReceber242Valor)
				
				' AbonosValor is index 27, the Valor counterpart of AbonosValorInicial at 18. With
				' DescontosValor at 28 and ReceberValor at 29 it closes the first eighteen amount
				' columns.
				Dim colvarAbonosValor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAbonosValor.ColumnName = "AbonosValor"
				colvarAbonosValor.DataType = DbType.Double
				colvarAbonosValor.MaxLength = 0
				colvarAbonosValor.AutoIncrement = False
				colvarAbonosValor.IsNullable = True
				colvarAbonosValor.IsPrimaryKey = False
				colvarAbonosValor.IsForeignKey = False
				colvarAbonosValor.IsReadOnly = False
				schemaTable.Columns.Add(colvarAbonosValor)
				
				Dim colvarDescontosValor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDescontosValor.ColumnName = "DescontosValor"
				colvarDescontosValor.DataType = DbType.Double
				colvarDescontosValor.MaxLength = 0
				colvarDescontosValor.AutoIncrement = False
				colvarDescontosValor.IsNullable = True
				colvarDescontosValor.IsPrimaryKey = False
				colvarDescontosValor.IsForeignKey = False
				colvarDescontosValor.IsReadOnly = False
				schemaTable.Columns.Add(colvarDescontosValor)
				
				Dim colvarReceberValor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarReceberValor.ColumnName = "ReceberValor"
				colvarReceberValor.DataType = DbType.Double
				colvarReceberValor.MaxLength = 0
				colvarReceberValor.AutoIncrement = False
				colvarReceberValor.IsNullable = True
				colvarReceberValor.IsPrimaryKey = False
				colvarReceberValor.IsForeignKey = False
				colvarReceberValor.IsReadOnly = False
				schemaTable.Columns.Add(colvarReceberValor)
				
				' Utilizador is placed between the amount groups in the column order, which gives
				' it index 30.
				Dim colvarUtilizador As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarUtilizador.ColumnName = "Utilizador"
				colvarUtilizador.DataType = DbType.AnsiString
				colvarUtilizador.MaxLength = 255
				colvarUtilizador.AutoIncrement = False
				colvarUtilizador.IsNullable = True
				colvarUtilizador.IsPrimaryKey = False
				colvarUtilizador.IsForeignKey = False
				colvarUtilizador.IsReadOnly = False
				schemaTable.Columns.Add(colvarUtilizador)
				
				' The 123 amounts come after Utilizador rather than next to the 111 and 242
				' groups, so their Columns indexes are 31 to 36.
				Dim colvarAbonos123ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAbonos123ValorInicial.ColumnName = "Abonos123ValorInicial"
				colvarAbonos123ValorInicial.DataType = DbType.Double
				colvarAbonos123ValorInicial.MaxLength = 0
				colvarAbonos123ValorInicial.AutoIncrement = False
				colvarAbonos123ValorInicial.IsNullable = True
				colvarAbonos123ValorInicial.IsPrimaryKey = False
				colvarAbonos123ValorInicial.IsForeignKey = False
				colvarAbonos123ValorInicial.IsReadOnly = False
				schemaTable.Columns.Add(colvarAbonos123ValorInicial)
				
				' Descontos123ValorInicial is index 32. The 123 ValorInicial group runs from 31 to
				' 33 and its Valor group from 34 to 36, both in the Abonos, Descontos, Receber
				' order.
				Dim colvarDescontos123ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDescontos123ValorInicial.ColumnName = "Descontos123ValorInicial"
				colvarDescontos123ValorInicial.DataType = DbType.Double
				colvarDescontos123ValorInicial.MaxLength = 0
				colvarDescontos123ValorInicial.AutoIncrement = False
				colvarDescontos123ValorInicial.IsNullable = True
				colvarDescontos123ValorInicial.IsPrimaryKey = False
				colvarDescontos123ValorInicial.IsForeignKey = False
				colvarDescontos123ValorInicial.IsReadOnly = False
				schemaTable.Columns.Add(colvarDescontos123ValorInicial)
				
				Dim colvarReceber123ValorInicial As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarReceber123ValorInicial.ColumnName = "Receber123ValorInicial"
				colvarReceber123ValorInicial.DataType = DbType.Double
				colvarReceber123ValorInicial.MaxLength = 0
				colvarReceber123ValorInicial.AutoIncrement = False
				colvarReceber123ValorInicial.IsNullable = True
				colvarReceber123ValorInicial.IsPrimaryKey = False
				colvarReceber123ValorInicial.IsForeignKey = False
				colvarReceber123ValorInicial.IsReadOnly = False
				schemaTable.Columns.Add(colvarReceber123ValorInicial)
				
				' Abonos123Valor is index 34, only three places after Abonos123ValorInicial. The
				' 111 and 242 pairs sit nine apart, at 12 and 21 and at 15 and 24, because the 123
				' set keeps its ValorInicial and Valor groups next to each other.
				Dim colvarAbonos123Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAbonos123Valor.ColumnName = "Abonos123Valor"
				colvarAbonos123Valor.DataType = DbType.Double
				colvarAbonos123Valor.MaxLength = 0
				colvarAbonos123Valor.AutoIncrement = False
				colvarAbonos123Valor.IsNullable = True
				colvarAbonos123Valor.IsPrimaryKey = False
				colvarAbonos123Valor.IsForeignKey = False
				colvarAbonos123Valor.IsReadOnly = False
				schemaTable.Columns.Add(colvarAbonos123Valor)
				
				Dim colvarDescontos123Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDescontos123Valor.ColumnName = "Descontos123Valor"
				colvarDescontos123Valor.DataType = DbType.Double
				colvarDescontos123Valor.MaxLength = 0
				colvarDescontos123Valor.AutoIncrement = False
				colvarDescontos123Valor.IsNullable = True
				colvarDescontos123Valor.IsPrimaryKey = False
				colvarDescontos123Valor.IsForeignKey = False
				colvarDescontos123Valor.IsReadOnly = False
				schemaTable.Columns.Add(colvarDescontos123Valor)
				
				Dim colvarReceber123Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarReceber123Valor.ColumnName = "Receber123Valor"
				colvarReceber123Valor.DataType = DbType.Double
				colvarReceber123Valor.MaxLength = 0
				colvarReceber123Valor.AutoIncrement = False
				colvarReceber123Valor.IsNullable = True
				colvarReceber123Valor.IsPrimaryKey = False
				colvarReceber123Valor.IsForeignKey = False
				colvarReceber123Valor.IsReadOnly = False
				schemaTable.Columns.Add(colvarReceber123Valor)
				
				' The audit columns are the last six added, indexes 37 to 42. The On columns are
				' nullable DateTime. The By columns hold up to 250 characters, not 255 like the
				' other text columns.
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
				
				' The audit columns alternate date and name. CreatedOn, ModifiedOn and DeletedOn
				' sit at 37, 39 and 41, and their By columns sit at 38, 40 and 42.
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 250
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
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedBy)
				
				' DeletedOn is nullable like the other audit dates. A NULL here is what
				' DeletedOnHasValue reports as False, while the DeletedOn getter shows it as
				' 1900-01-01.
				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarDeletedBy)
				
				' BaseSchema is set before registration, so Schema returns this table from now on.
				' The table is registered under the same provider name it was created with, and
				' the two strings must change together.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("FicheiroBancoValoresLOG",schemaTable)
			End If
		End Sub
		
		#End Region
		
		#Region "Query Accessor"
		''' <summary>
		''' The Query is built from Schema, which also triggers schema construction on first use.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			' Each call returns a new Query object over the same shared Schema. A caller building
			' two queries therefore gets two separate objects even though both describe the same
			' table.
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Columns serves only as a holder for its Shared name strings. Code reads them as
		''' Columns.Name without creating an instance, which is how every property getter and setter
		''' below names its column.
		''' </summary>
		Public Structure Columns
			
			''' <summary>
			''' A Visual Basic Structure must declare at least one instance member, and Shared
			''' fields do not count. This field exists only so the Structure compiles; nothing in
			''' the class reads it.
			''' </summary>
			Dim x As Integer 
			
			''' <summary>
			''' The property accessors look columns up by these strings, so each one must equal a
			''' ColumnName set in GetTableSchema. Note that Nif maps to "NIF" and the Fk_ names map
			''' to "FK_" names.
			''' </summary>
			Public Shared Pk_FicheiroBancoValoresLOG As String = "PK_FicheiroBancoValoresLOG" 
			''' <summary>
			''' These fields are declared in the same order as the Add calls in GetTableSchema. The
			''' nth field here names the column at index n minus one: TipoLog, the second field, is
			''' index 1, and DeletedBy, the forty-third, is index 42.
			''' </summary>
			Public Shared TipoLog As String = "TipoLog" 
			Public Shared Fk_Escola As String = "FK_Escola" 
			Public Shared Ano As String = "Ano" 
			Public Shared Mes As String = "Mes" 
			Public Shared Fk_FicheiroBanco As String = "FK_FicheiroBanco" 
			Public Shared Fk_FicheiroBancoValores As String = "FK_FicheiroBancoValores" 
			Public Shared Fk_Pessoal As String = "FK_Pessoal" 
			Public Shared NomeFuncionario As String = "NomeFuncionario" 
			Public Shared NumeroProcesso As String = "NumeroProcesso" 
			Public Shared Nif As String = "NIF" 
			Public Shared Nib As String = "NIB" 
			Public Shared Abonos111ValorInicial As String = "Abonos111ValorInicial" 
			Public Shared Descontos111ValorInicial As String = "Descontos111ValorInicial" 
			Public Shared Receber111ValorInicial As String = "Receber111ValorInicial" 
			Public Shared Abonos242ValorInicial As String = "Abonos242ValorInicial" 
			Public Shared Descontos242ValorInicial As String = "Descontos242ValorInicial" 
			Public Shared Receber242ValorInicial As String = "Receber242ValorInicial" 
			Public Shared AbonosValorInicial As String = "AbonosValorInicial" 
			Public Shared DescontosValorInicial As String = "DescontosValorInicial" 
			Public Shared ReceberValorInicial As String = "ReceberValorInicial" 
			Public Shared Abonos111Valor As String = "Abonos111Valor" 
			Public Shared Descontos111Valor As String = "Descontos111Valor" 
			Public Shared Receber111Valor As String = "Receber111Valor" 
			Public Shared Abonos242Valor As String = "Abonos242Valor" 
			Public Shared Descontos242Valor As String = "Descontos242Valor" 
			Public Shared Receber242Valor As String = "Receber242Valor" 
			Public Shared AbonosValor As String = "AbonosValor" 
			Public Shared DescontosValor As String = "DescontosValor" 
			Public Shared ReceberValor As String = "ReceberValor" 
			Public Shared Utilizador As String = "Utilizador" 
			Public Shared Abonos123ValorInicial As String = "Abonos123ValorInicial" 
			Public Shared Descontos123ValorInicial As String = "Descontos123ValorInicial" 
			Public Shared Receber123ValorInicial As String = "Receber123ValorInicial" 
			Public Shared Abonos123Valor As String = "Abonos123Valor" 
			Public Shared Descontos123Valor As String = "Descontos123Valor" 
			Public Shared Receber123Valor As String = "Receber123Valor" 
			Public Shared CreatedOn As String = "CreatedOn" 
			Public Shared CreatedBy As String = "CreatedBy" 
			Public Shared ModifiedOn As String = "ModifiedOn" 
			Public Shared ModifiedBy As String = "ModifiedBy" 
			Public Shared DeletedOn As String = "DeletedOn" 
			Public Shared DeletedBy As String = "DeletedBy" 
		End Structure
		
		#End Region
		
		#Region "Properties"
		
		''' <summary>
		''' The key is read as a plain Integer because its column is non-nullable. On a new record
		''' before Save, it does not yet hold a database-assigned value.
		''' </summary>
		<XmlAttribute("Pk_FicheiroBancoValoresLOG")> 
		Public Property Pk_FicheiroBancoValoresLOG As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroBancoValoresLOG)
			End Get
			Set(ByVal value As Integer)
				' Update uses this setter to name the existing row it overwrites. It pairs the
				' assignment with IsNew = false rather than loading the row first.
				SetColumnValue(Columns.Pk_FicheiroBancoValoresLOG, value)
			End Set
		End Property
		
		
		''' <summary>
		''' String columns have no HasValue pair. A NULL is returned as Nothing, and the HasValue
		''' setters elsewhere write NULL by passing Nothing in the same way.
		''' </summary>
		<XmlAttribute("TipoLog")> 
		Public Property TipoLog As String
			Get
				' GetColumnValue(Of String) hands back whatever text the column holds. This getter
				' adds no trimming or case change of its own.
				Return GetColumnValue(Of String)(Columns.TipoLog)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.TipoLog, value)
			End Set
		End Property
		
		
		<XmlAttribute("Fk_Escola")> 
		Public Property Fk_Escola As Integer
			Get
				' A NULL school reads as 0, so a missing school and a stored key of 0 look the
				' same here. Use Fk_EscolaHasValue to tell them apart.
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' Any Integer is stored, 0 included. NULL can only be written through
				' Fk_EscolaHasValue = False.
				SetColumnValue(Columns.Fk_Escola, value)
			End Set
		End Property
		
		''' <summary>
		''' This property carries no XML attribute. A NULL Fk_Escola therefore serializes as 0
		''' through Fk_Escola, and reading that XML back stores 0, so a serialize and deserialize
		''' round trip cannot restore the NULL. The same holds for every HasValue property below.
		''' </summary>
		<XmlIgnore> 
		Public Property Fk_EscolaHasValue As Boolean
			Get
				' The column is read again on every call and nothing is cached. The result
				' therefore reflects any assignment made since, through Fk_Escola or through this
				' setter.
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' current is read before the branch but is used only on the True path. With False,
				' the column is cleared whatever it held before.
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
				' False clears the column to NULL and returns at once.
				If Not value Then
					SetColumnValue(Columns.Fk_Escola, Nothing)
					Return
				End If
				' True keeps an existing value and fills only a NULL column, here with 0. Because
				' value is already True at this point, the test depends only on current.HasValue.
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Fk_Escola, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("Ano")> 
		Public Property Ano As Integer
			Get
				' A NULL year reads as 0. Check AnoHasValue before treating 0 as a real year.
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' Any Integer is accepted, so a negative year or 0 is written just as readily as a
				' positive year. This setter performs no range check.
				SetColumnValue(Columns.Ano, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property AnoHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Ano).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Ano)
				If Not value Then
					SetColumnValue(Columns.Ano, Nothing)
					Return
				End If
				' Worked case: on a NULL year, Ano reads 0. After AnoHasValue = True it still
				' reads 0, but the column now holds 0 instead of NULL and AnoHasValue returns
				' True.
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Ano, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("Mes")> 
		Public Property Mes As Integer
			Get
				' A NULL month reads as 0, which lies outside 1 to 12. Setting Mes = 0 also stores
				' 0, so only MesHasValue separates the two.
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' The Integer is stored as given. Mes = 13 or Mes = -1 is written exactly like Mes
				' = 6, and no check in this class rejects it.
				SetColumnValue(Columns.Mes, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property MesHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Mes).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
				' MesHasValue = False writes NULL. After that, Mes reads 0 and MesHasValue reads
				' False until a month is assigned again.
				If Not value Then
					SetColumnValue(Columns.Mes, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					' True on a NULL month stores 0, not a valid month number.
					SetColumnValue(Columns.Mes, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("Fk_FicheiroBanco")> 
		Public Property Fk_FicheiroBanco As Integer
			Get
				' A NULL bank file link reads as 0. Fk_FicheiroBancoHasValue distinguishes a
				' missing link from a stored key of 0.
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroBanco)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' Assigning 0 here stores a real 0. Afterwards Fk_FicheiroBancoHasValue is True,
				' even though this getter shows the same 0 it showed for NULL.
				SetColumnValue(Columns.Fk_FicheiroBanco, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Fk_FicheiroBancoHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroBanco).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroBanco)
				If Not value Then
					SetColumnValue(Columns.Fk_FicheiroBanco, Nothing)
					Return
				End If
				' Example: a column holding 7 still holds 7 after Fk_FicheiroBancoHasValue = True.
				' A NULL column becomes 0 instead.
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Fk_FicheiroBanco, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("Fk_FicheiroBancoValores")> 
		Public Property Fk_FicheiroBancoValores As Integer
			Get
				' A NULL link to the values row reads as 0. Use Fk_FicheiroBancoValoresHasValue
				' where a missing link must be told from key 0.
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroBancoValores)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Integer)
				' The setter does not check that the number refers to an existing row. Any
				' Integer, 0 and negatives included, is written to the column.
				SetColumnValue(Columns.Fk_FicheiroBancoValores, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Fk_FicheiroBancoValoresHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroBancoValores).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroBancoValores)
				If Not value Then
					SetColumnValue(Columns.Fk_FicheiroBancoValores, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Fk_FicheiroBancoValores, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("Fk_Pessoal")> 
		Public Property Fk_Pessoal As Integer
			Get
				' A NULL staff link reads as 0, with the same rule as the other FK_ properties.
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Pessoal, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Fk_PessoalHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
				If Not value Then
					SetColumnValue(Columns.Fk_Pessoal, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Fk_Pessoal, 0)
				End If
			End Set
		End Property
		
		
		''' <summary>
		''' The employee name is stored as given, up to the declared 255 characters. Nothing here
		''' ties it to the row referenced by Fk_Pessoal.
		''' </summary>
		<XmlAttribute("NomeFuncionario")> 
		Public Property NomeFuncionario As String
			Get
				Return GetColumnValue(Of String)(Columns.NomeFuncionario)
			End Get
			Set(ByVal value As String)
				' The value is passed straight to the column. This setter does not shorten a name
				' that is longer than the 255-character column.
				SetColumnValue(Columns.NomeFuncionario, value)
			End Set
		End Property
		
		
		<XmlAttribute("NumeroProcesso")> 
		Public Property NumeroProcesso As Integer
			Get
				' A NULL process number reads as 0. NumeroProcessoHasValue tells it from a stored
				' 0.
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroProcesso)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.NumeroProcesso, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property NumeroProcessoHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroProcesso).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroProcesso)
				If Not value Then
					SetColumnValue(Columns.NumeroProcesso, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.NumeroProcesso, 0)
				End If
			End Set
		End Property
		
		
		''' <summary>
		''' Serialized as the attribute "Nif", while the column is "NIF". XML names follow the
		''' property names, not the column names.
		''' </summary>
		<XmlAttribute("Nif")> 
		Public Property Nif As String
			Get
				Return GetColumnValue(Of String)(Columns.Nif)
			End Get
			Set(ByVal value As String)
				' The text is kept exactly as assigned, so "123 456 789" and "123456789" are
				' stored as two different values. This setter normalises neither spaces nor case.
				SetColumnValue(Columns.Nif, value)
			End Set
		End Property
		
		
		''' <summary>
		''' NIB is text, so serialization and storage keep every character, leading zeros included.
		''' </summary>
		<XmlAttribute("Nib")> 
		Public Property Nib As String
			Get
				Return GetColumnValue(Of String)(Columns.Nib)
			End Get
			Set(ByVal value As String)
				' No length or format check is made here. The only limit is the 50-character
				' column declared in GetTableSchema.
				SetColumnValue(Columns.Nib, value)
			End Set
		End Property
		
		
		<XmlAttribute("Abonos111ValorInicial")> 
		Public Property Abonos111ValorInicial As Double
			Get
				' Amount getters turn NULL into 0. Sums taken over these properties therefore
				' count a missing amount as zero, so check the HasValue property where absence
				' matters.
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Abonos111ValorInicial)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				' The setter always writes a number, so once assigned the column is no longer
				' NULL. Only Abonos111ValorInicialHasValue = False brings NULL back.
				SetColumnValue(Columns.Abonos111ValorInicial, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Abonos111ValorInicialHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Abonos111ValorInicial).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Abonos111ValorInicial)
				If Not value Then
					SetColumnValue(Columns.Abonos111ValorInicial, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					' True on a NULL amount stores 0, and an existing amount is kept.
					SetColumnValue(Columns.Abonos111ValorInicial, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("Descontos111ValorInicial")> 
		Public Property Descontos111ValorInicial As Double
			Get
				' Example: a stored 35.5 returns 35.5 and a NULL returns 0.
				' Descontos111ValorInicialHasValue is the only way to tell a NULL from a stored 0.
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Descontos111ValorInicial)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Descontos111ValorInicial, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Descontos111ValorInicialHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Descontos111ValorInicial).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' With False, the amount is cleared to NULL even if it held, say, 12.75. This
				' setter keeps no copy of the previous amount.
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Descontos111ValorInicial)
				If Not value Then
					SetColumnValue(Columns.Descontos111ValorInicial, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Descontos111ValorInicial, 0)
				End If
			End Set
		End Property
		
		
		''' <summary>
		''' Receber, Abonos and Descontos are stored independently. Nothing in this class derives
		''' one from the others or checks that they agree.
		''' </summary>
		<XmlAttribute("Receber111ValorInicial")> 
		Public Property Receber111ValorInicial As Double
			Get
				' Example: Abonos111ValorInicial 100 and Descontos111ValorInicial 30 do not make
				' this return 70. It returns whatever was stored in Receber111ValorInicial, or 0
				' if that column is NULL.
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Receber111ValorInicial)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Receber111ValorInicial, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Receber111ValorInicialHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Receber111ValorInicial).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Receber111ValorInicial)
				If Not value Then
					SetColumnValue(Columns.Receber111ValorInicial, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Receber111ValorInicial, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("Abonos242ValorInicial")> 
		Public Property Abonos242ValorInicial As Double
			Get
				' The 242 amounts are read the same way as the 111 ones but from different
				' columns, indexes 15 to 17 instead of 12 to 14. Setting one group never changes
				' the other.
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Abonos242ValorInicial)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Abonos242ValorInicial, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Abonos242ValorInicialHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Abonos242ValorInicial).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Abonos242ValorInicial)
				If Not value Then
					SetColumnValue(Columns.Abonos242ValorInicial, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Abonos242ValorInicial, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("Descontos242ValorInicial")> 
		Public Property Descontos242ValorInicial As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Descontos242ValorInicial)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				' A negative amount such as -20 is accepted. Neither this setter nor the column
				' declaration restricts the sign.
				SetColumnValue(Columns.Descontos242ValorInicial, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Descontos242ValorInicialHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Descontos242ValorInicial).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Descontos242ValorInicial)
				If Not value Then
					SetColumnValue(Columns.Descontos242ValorInicial, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Descontos242ValorInicial, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("Receber242ValorInicial")> 
		Public Property Receber242ValorInicial As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Receber242ValorInicial)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Receber242ValorInicial, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Receber242ValorInicialHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Receber242ValorInicial).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Receber242ValorInicial)
				If Not value Then
					SetColumnValue(Columns.Receber242ValorInicial, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Receber242ValorInicial, 0)
				End If
			End Set
		End Property
		
		
		''' <summary>
		''' The total columns, those without 111, 242 or 123 in the name, are stored as set. Nothing
		''' here computes them from the per-source amounts.
		''' </summary>
		<XmlAttribute("AbonosValorInicial")> 
		Public Property AbonosValorInicial As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.AbonosValorInicial)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				' Example: with Abonos111ValorInicial 100, Abonos242ValorInicial 50 and
				' Abonos123ValorInicial 25, this property still reads the value last assigned
				' here, not 175. It shows 175 only if a caller assigns 175.
				SetColumnValue(Columns.AbonosValorInicial, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property AbonosValorInicialHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.AbonosValorInicial).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.AbonosValorInicial)
				If Not value Then
					SetColumnValue(Columns.AbonosValorInicial, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.AbonosValorInicial, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("DescontosValorInicial")> 
		Public Property DescontosValorInicial As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DescontosValorInicial)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.DescontosValorInicial, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property DescontosValorInicialHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.DescontosValorInicial).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DescontosValorInicial)
				If Not value Then
					SetColumnValue(Columns.DescontosValorInicial, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.DescontosValorInicial, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("ReceberValorInicial")> 
		Public Property ReceberValorInicial As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ReceberValorInicial)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ReceberValorInicial, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property ReceberValorInicialHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.ReceberValorInicial).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ReceberValorInicial)
				If Not value Then
					SetColumnValue(Columns.ReceberValorInicial, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.ReceberValorInicial, 0)
				End If
			End Set
		End Property
		
		
		''' <summary>
		''' The Valor amounts follow the same NULL-reads-as-0 rule as the ValorInicial ones.
		''' </summary>
		<XmlAttribute("Abonos111Valor")> 
		Public Property Abonos111Valor As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Abonos111Valor)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				' Valor and ValorInicial are separate columns within the same group. Setting
				' Abonos111Valor leaves Abonos111ValorInicial unchanged, so both amounts can be
				' held side by side on one row.
				SetColumnValue(Columns.Abonos111Valor, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Abonos111ValorHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Abonos111Valor).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Abonos111Valor)
				If Not value Then
					SetColumnValue(Columns.Abonos111Valor, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Abonos111Valor, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("Descontos111Valor")> 
		Public Property Descontos111Valor As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Descontos111Valor)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Descontos111Valor, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Descontos111ValorHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Descontos111Valor).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Descontos111Valor)
				If Not value Then
					SetColumnValue(Columns.Descontos111Valor, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Descontos111Valor, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("Receber111Valor")> 
		Public Property Receber111Valor As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Receber111Valor)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Receber111Valor, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Receber111ValorHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Receber111Valor).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Receber111Valor)
				If Not value Then
					SetColumnValue(Columns.Receber111Valor, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Receber111Valor, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("Abonos242Valor")> 
		Public Property Abonos242Valor As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Abonos242Valor)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Abonos242Valor, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Abonos242ValorHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Abonos242Valor).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Abonos242Valor)
				If Not value Then
					SetColumnValue(Columns.Abonos242Valor, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Abonos242Valor, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("Descontos242Valor")> 
		Public Property Descontos242Valor As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Descontos242Valor)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Descontos242Valor, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Descontos242ValorHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Descontos242Valor).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Descontos242Valor)
				If Not value Then
					SetColumnValue(Columns.Descontos242Valor, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Descontos242Valor, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("Receber242Valor")> 
		Public Property Receber242Valor As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Receber242Valor)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Receber242Valor, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Receber242ValorHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Receber242Valor).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Receber242Valor)
				If Not value Then
					SetColumnValue(Columns.Receber242Valor, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Receber242Valor, 0)
				End If
			End Set
		End Property
		
		
		''' <summary>
		''' AbonosValor is a separate column. Setting the 111, 242 or 123 Valor amounts does not
		''' change it.
		''' </summary>
		<XmlAttribute("AbonosValor")> 
		Public Property AbonosValor As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.AbonosValor)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.AbonosValor, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property AbonosValorHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.AbonosValor).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.AbonosValor)
				If Not value Then
					SetColumnValue(Columns.AbonosValor, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.AbonosValor, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("DescontosValor")> 
		Public Property DescontosValor As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DescontosValor)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.DescontosValor, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property DescontosValorHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.DescontosValor).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.DescontosValor)
				If Not value Then
					SetColumnValue(Columns.DescontosValor, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.DescontosValor, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("ReceberValor")> 
		Public Property ReceberValor As Double
			Get
				' ReceberValor, at index 29, is the last of the Valor columns next to the 111 and
				' 242 groups. The 123 Valor amounts come later, at 34 to 36, and are read through
				' their own properties.
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ReceberValor)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ReceberValor, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property ReceberValorHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.ReceberValor).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ReceberValor)
				If Not value Then
					SetColumnValue(Columns.ReceberValor, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.ReceberValor, 0)
				End If
			End Set
		End Property
		
		
		''' <summary>
		''' Utilizador is free text stored as given. It is separate from CreatedBy, ModifiedBy and
		''' DeletedBy, and from the user name passed to Save by Insert and Update.
		''' </summary>
		<XmlAttribute("Utilizador")> 
		Public Property Utilizador As String
			Get
				Return GetColumnValue(Of String)(Columns.Utilizador)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Utilizador, value)
			End Set
		End Property
		
		
		''' <summary>
		''' The 123 amounts follow the same rules as the 111 and 242 groups, with NULL read as 0 and
		''' HasValue telling the two apart.
		''' </summary>
		<XmlAttribute("Abonos123ValorInicial")> 
		Public Property Abonos123ValorInicial As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Abonos123ValorInicial)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Abonos123ValorInicial, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Abonos123ValorInicialHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Abonos123ValorInicial).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Abonos123ValorInicial)
				If Not value Then
					SetColumnValue(Columns.Abonos123ValorInicial, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Abonos123ValorInicial, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("Descontos123ValorInicial")> 
		Public Property Descontos123ValorInicial As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Descontos123ValorInicial)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Descontos123ValorInicial, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Descontos123ValorInicialHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Descontos123ValorInicial).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Descontos123ValorInicial)
				If Not value Then
					SetColumnValue(Columns.Descontos123ValorInicial, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Descontos123ValorInicial, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("Receber123ValorInicial")> 
		Public Property Receber123ValorInicial As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Receber123ValorInicial)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Receber123ValorInicial, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Receber123ValorInicialHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Receber123ValorInicial).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Receber123ValorInicial)
				If Not value Then
					SetColumnValue(Columns.Receber123ValorInicial, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Receber123ValorInicial, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("Abonos123Valor")> 
		Public Property Abonos123Valor As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Abonos123Valor)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Abonos123Valor, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Abonos123ValorHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Abonos123Valor).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Abonos123Valor)
				If Not value Then
					SetColumnValue(Columns.Abonos123Valor, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Abonos123Valor, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("Descontos123Valor")> 
		Public Property Descontos123Valor As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Descontos123Valor)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Descontos123Valor, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Descontos123ValorHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Descontos123Valor).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Descontos123Valor)
				If Not value Then
					SetColumnValue(Columns.Descontos123Valor, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Descontos123Valor, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("Receber123Valor")> 
		Public Property Receber123Valor As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Receber123Valor)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As Double)
				' Receber123Valor is the last amount property. The audit dates that follow use
				' 1900-01-01, not 0, for a NULL column.
				SetColumnValue(Columns.Receber123Valor, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property Receber123ValorHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Double))(Columns.Receber123Valor).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Receber123Valor)
				If Not value Then
					SetColumnValue(Columns.Receber123Valor, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.Receber123Valor, 0)
				End If
			End Set
		End Property
		
		
		<XmlAttribute("CreatedOn")> 
		Public Property CreatedOn As DateTime
			Get
				' A NULL date reads as 1 January 1900, not as DateTime.MinValue. Compare against
				' that date only if a stored 1900-01-01 cannot occur, and otherwise use
				' CreatedOnHasValue.
				Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not result.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				' The DateTime is written as passed, time of day included. This setter applies no
				' time-zone conversion.
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property CreatedOnHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					' True on a NULL CreatedOn stores 1900-01-01 itself. After that the getter
					' returns the same date as before, but CreatedOnHasValue is True.
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		
		''' <summary>
		''' CreatedBy, ModifiedBy and DeletedBy are plain strings with a 250-character column, and
		''' Nothing stands for NULL.
		''' </summary>
		<XmlAttribute("CreatedBy")> 
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		
		<XmlAttribute("ModifiedOn")> 
		Public Property ModifiedOn As DateTime
			Get
				' A NULL ModifiedOn reads as 1900-01-01, the same date that ModifiedOnHasValue =
				' True writes into a NULL column.
				Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not result.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				' ModifiedOn changes only when it is assigned. Insert and Update do not compute
				' it; they copy varModifiedOn like any other argument.
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property ModifiedOnHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		
		<XmlAttribute("ModifiedBy")> 
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		
		<XmlAttribute("DeletedOn")> 
		Public Property DeletedOn As DateTime
			Get
				Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				' DeletedOn reads as 1900-01-01 when NULL, and a stored 1900-01-01 looks the same
				' through this getter. A check for deletion should use DeletedOnHasValue.
				If Not result.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return result.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				' Assigning any date, even 1900-01-01, makes DeletedOnHasValue True afterwards,
				' because this setter always writes a non-NULL DateTime.
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		
		<XmlIgnore> 
		Public Property DeletedOnHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If Not value Then
					SetColumnValue(Columns.DeletedOn, Nothing)
					Return
				End If
				If value And Not current.HasValue Then
					' True on a NULL DeletedOn stores 1900-01-01, so DeletedOnHasValue then
					' reports True for that row.
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		
		<XmlAttribute("DeletedBy")> 
		Public Property DeletedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property
		
		#End Region
		
		#Region "Shared Methods"
		
		''' <summary>
		''' Inserts a record, can be used with the Object Query Builder
		''' </summary>
		Public Shared Overloads Sub Insert(varTipoLog As String,varFk_Escola As Integer,varAno As Integer,varMes As Integer,varFk_FicheiroBanco As Integer,varFk_FicheiroBancoValores As Integer,varFk_Pessoal As Integer,varNomeFuncionario As String,varNumeroProcesso As Integer,varNif As String,varNib As String,varAbonos111ValorInicial As Double,varDescontos111ValorInicial As Double,varReceber111ValorInicial As Double,varAbonos242ValorInicial As Double,varDescontos242ValorInicial As Double,varReceber242ValorInicial As Double,varAbonosValorInicial As Double,varDescontosValorInicial As Double,varReceberValorInicial As Double,varAbonos111Valor As Double,varDescontos111Valor As Double,varReceber111Valor As Double,varAbonos242Valor As Double,varDescontos242Valor As Double,varReceber242Valor As Double,varAbonosValor As Double,varDescontosValor As Double,varReceberValor As Double,varUtilizador As String,varAbonos123ValorInicial As Double,varDescontos123ValorInicial As Double,varReceber123ValorInicial As Double,varAbonos123Valor As Double,varDescontos123Valor As Double,varReceber123Valor As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
			' Every numeric and date argument is a non-nullable type, so each of those columns
			' gets a value here and never NULL. DeletedOn, for instance, is always non-null on
			' rows made through this method. A row that needs a NULL column has to be built as an
			' item and cleared with the matching HasValue setter. The parameters follow the column
			' order of GetTableSchema without the key, so a new column needs a parameter here and
			' in Update.
			Dim item As FicheiroBancoValoresLOG = New FicheiroBancoValoresLOG()
			
				' Each argument goes through the public property setter. The String arguments are
				' the only ones that can produce NULL: passing Nothing for varTipoLog, varNif or
				' any other String writes NULL to that column.
				item.TipoLog = varTipoLog
				
				item.Fk_Escola = varFk_Escola
				
				item.Ano = varAno
				
				item.Mes = varMes
				
				item.Fk_FicheiroBanco = varFk_FicheiroBanco
				
				item.Fk_FicheiroBancoValores = varFk_FicheiroBancoValores
				
				item.Fk_Pessoal = varFk_Pessoal
				
				item.NomeFuncionario = varNomeFuncionario
				
				item.NumeroProcesso = varNumeroProcesso
				
				item.Nif = varNif
				
				item.Nib = varNib
				
				' The amount arguments are stored one to one, and Insert does no arithmetic on
				' them. varReceberValorInicial is not compared with varAbonosValorInicial or
				' varDescontosValorInicial.
				item.Abonos111ValorInicial = varAbonos111ValorInicial
				
				item.Descontos111ValorInicial = varDescontos111ValorInicial
				
				item.Receber111ValorInicial = varReceber111ValorInicial
				
				item.Abonos242ValorInicial = varAbonos242ValorInicial
				
				item.Descontos242ValorInicial = varDescontos242ValorInicial
				
				item.Receber242ValorInicial = varReceber242ValorInicial
				
				item.AbonosValorInicial = varAbonosValorInicial
				
				item.DescontosValorInicial = varDescontosValorInicial
				
				item.ReceberValorInicial = varReceberValorInicial
				
				item.Abonos111Valor = varAbonos111Valor
				
				item.Descontos111Valor = varDescontos111Valor
				
				item.Receber111Valor = varReceber111Valor
				
				item.Abonos242Valor = varAbonos242Valor
				
				item.Descontos242Valor = varDescontos242Valor
				
				item.Receber242Valor = varReceber242Valor
				
				item.AbonosValor = varAbonosValor
				
				item.DescontosValor = varDescontosValor
				
				item.ReceberValor = varReceberValor
				
				item.Utilizador = varUtilizador
				
				item.Abonos123ValorInicial = varAbonos123ValorInicial
				
				item.Descontos123ValorInicial = varDescontos123ValorInicial
				
				item.Receber123ValorInicial = varReceber123ValorInicial
				
				item.Abonos123Valor = varAbonos123Valor
				
				item.Descontos123Valor = varDescontos123Valor
				
				item.Receber123Valor = varReceber123Valor
				
				' The audit values are taken from the arguments exactly as passed, like every
				' other column in this method.
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
				' Even 1900-01-01, the date the getter shows for a NULL, is stored as a real date
				' when passed as varDeletedOn. DeletedOnHasValue is therefore True on the inserted
				' row.
				item.DeletedOn = varDeletedOn
				
				item.DeletedBy = varDeletedBy
				
			' Inside an ASP.NET request the web user's name is passed to Save. Outside a request
			' there is no HttpContext, and the current thread principal's name is used instead.
			If System.Web.HttpContext.Current IsNot Nothing Then
				' This Save inserts because the item was created with New(), which marked it new.
				' Nothing between that constructor and this call changes IsNew.
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Updates a record, can be used with the Object Query Builder
		''' </summary>
		Public Shared Overloads Sub Update(varPk_FicheiroBancoValoresLOG As Integer,varTipoLog As String,varFk_Escola As Integer,varAno As Integer,varMes As Integer,varFk_FicheiroBanco As Integer,varFk_FicheiroBancoValores As Integer,varFk_Pessoal As Integer,varNomeFuncionario As String,varNumeroProcesso As Integer,varNif As String,varNib As String,varAbonos111ValorInicial As Double,varDescontos111ValorInicial As Double,varReceber111ValorInicial As Double,varAbonos242ValorInicial As Double,varDescontos242ValorInicial As Double,varReceber242ValorInicial As Double,varAbonosValorInicial As Double,varDescontosValorInicial As Double,varReceberValorInicial As Double,varAbonos111Valor As Double,varDescontos111Valor As Double,varReceber111Valor As Double,varAbonos242Valor As Double,varDescontos242Valor As Double,varReceber242Valor As Double,varAbonosValor As Double,varDescontosValor As Double,varReceberValor As Double,varUtilizador As String,varAbonos123ValorInicial As Double,varDescontos123ValorInicial As Double,varReceber123ValorInicial As Double,varAbonos123Valor As Double,varDescontos123Valor As Double,varReceber123Valor As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
			' This builds a fresh item instead of reading the stored row, so no current column
			' value survives. A caller that wants to keep a column as it is must pass its present
			' value back in.
			Dim item As FicheiroBancoValoresLOG = New FicheiroBancoValoresLOG()
			
				' The key is assigned only in Update. Insert leaves it unset because the column is
				' AutoIncrement and the database supplies the value.
				item.Pk_FicheiroBancoValoresLOG = varPk_FicheiroBancoValoresLOG
				
				' Because the item started from New(), any column not assigned below would keep
				' its default rather than the stored value. All 42 non-key columns are assigned,
				' so each one is taken from an argument.
				item.TipoLog = varTipoLog
				
				item.Fk_Escola = varFk_Escola
				
				item.Ano = varAno
				
				item.Mes = varMes
				
				item.Fk_FicheiroBanco = varFk_FicheiroBanco
				
				item.Fk_FicheiroBancoValores = varFk_FicheiroBancoValores
				
				item.Fk_Pessoal = varFk_Pessoal
				
				item.NomeFuncionario = varNomeFuncionario
				
				item.NumeroProcesso = varNumeroProcesso
				
				item.Nif = varNif
				
				item.Nib = varNib
				
				item.Abonos111ValorInicial = varAbonos111ValorInicial
				
				item.Descontos111ValorInicial = varDescontos111ValorInicial
				
				item.Receber111ValorInicial = varReceber111ValorInicial
				
				item.Abonos242ValorInicial = varAbonos242ValorInicial
				
				item.Descontos242ValorInicial = varDescontos242ValorInicial
				
				item.Receber242ValorInicial = varReceber242ValorInicial
				
				item.AbonosValorInicial = varAbonosValorInicial
				
				item.DescontosValorInicial = varDescontosValorInicial
				
				item.ReceberValorInicial = varReceberValorInicial
				
				item.Abonos111Valor = varAbonos111Valor
				
				item.Descontos111Valor = varDescontos111Valor
				
				item.Receber111Valor = varReceber111Valor
				
				item.Abonos242Valor = varAbonos242Valor
				
				item.Descontos242Valor = varDescontos242Valor
				
				item.Receber242Valor = varReceber242Valor
				
				item.AbonosValor = varAbonosValor
				
				item.DescontosValor = varDescontosValor
				
				item.ReceberValor = varReceberValor
				
				item.Utilizador = varUtilizador
				
				item.Abonos123ValorInicial = varAbonos123ValorInicial
				
				item.Descontos123ValorInicial = varDescontos123ValorInicial
				
				item.Receber123ValorInicial = varReceber123ValorInicial
				
				item.Abonos123Valor = varAbonos123Valor
				
				item.Descontos123Valor = varDescontos123Valor
				
				item.Receber123Valor = varReceber123Valor
				
				' A varCreatedOn that differs from the stored date overwrites the original
				' creation date. Update treats the audit columns like any other column.
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
				item.DeletedOn = varDeletedOn
				
				item.DeletedBy = varDeletedBy
				
			' Setting IsNew to false is what makes the Save below update the row whose key is
			' varPk_FicheiroBancoValoresLOG rather than insert a new one. The item was never
			' loaded from the database, so every column of that row is overwritten with the
			' arguments above.
			item.IsNew = false
			' The user name is chosen the same way as in Insert.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Columns"
		
		Public Shared ReadOnly Property Pk_FicheiroBancoValoresLOGColumn() As TableSchema.TableColumn
			Get
				' Columns are fetched by position, so each index in this region depends on the
				' order of the Add calls in GetTableSchema. Adding or moving a column there shifts
				' every accessor after it. For example, index 10 is NIF because NIF is the
				' eleventh column added.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property TipoLogColumn() As TableSchema.TableColumn
			Get
				' Index 1 is TipoLog, the first Add after the key.
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
			Get
				' Index 2 is FK_Escola, the first of the four link columns, which occupy indexes 2
				' and 5 to 7.
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
			Get
				' Ano at 3 and Mes at 4 form the period pair, so MesColumn reads the very next
				' slot.
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_FicheiroBancoColumn() As TableSchema.TableColumn
			Get
				' Indexes 5, 6 and 7 are FK_FicheiroBanco, FK_FicheiroBancoValores and FK_Pessoal,
				' in that order.
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_FicheiroBancoValoresColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property NomeFuncionarioColumn() As TableSchema.TableColumn
			Get
				' Index 8 is NomeFuncionario, the text column between FK_Pessoal and
				' NumeroProcesso.
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property NumeroProcessoColumn() As TableSchema.TableColumn
			Get
				' Index 9 is NumeroProcesso, the last Int32 column before the two text identifiers
				' NIF and NIB.
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
			Get
				' Index 10 is NIF. The accessor is named Nif while the column name is NIF.
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property NibColumn() As TableSchema.TableColumn
			Get
				' Index 11 is NIB, which closes the twelve non-amount columns 0 to 11.
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property Abonos111ValorInicialColumn() As TableSchema.TableColumn
			Get
				' Index 12 starts the amount columns. The first eighteen amounts fill 12 to 29 in
				' six groups of three.
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descontos111ValorInicialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property Receber111ValorInicialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property Abonos242ValorInicialColumn() As TableSchema.TableColumn
			Get
				' Index 15 is 12 plus 3: the 242 ValorInicial group follows the three 111
				' ValorInicial columns.
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descontos242ValorInicialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		Public Shared ReadOnly Property Receber242ValorInicialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		Public Shared ReadOnly Property AbonosValorInicialColumn() As TableSchema.TableColumn
			Get
				' Index 18 is 12 plus 6, the first of the total ValorInicial columns.
				Return Schema.Columns(18)
			End Get
		End Property
		
		Public Shared ReadOnly Property DescontosValorInicialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property
		
		Public Shared ReadOnly Property ReceberValorInicialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Abonos111ValorColumn() As TableSchema.TableColumn
			Get
				' Index 21 is the first Valor column. It lies nine places after
				' Abonos111ValorInicial at 12, because the nine ValorInicial columns 12 to 20 come
				' before the Valor ones.
				Return Schema.Columns(21)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descontos111ValorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(22)
			End Get
		End Property
		
		Public Shared ReadOnly Property Receber111ValorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(23)
			End Get
		End Property
		
		Public Shared ReadOnly Property Abonos242ValorColumn() As TableSchema.TableColumn
			Get
				' Index 24 is 21 plus 3, the start of the 242 Valor group.
				Return Schema.Columns(24)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descontos242ValorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(25)
			End Get
		End Property
		
		Public Shared ReadOnly Property Receber242ValorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(26)
			End Get
		End Property
		
		Public Shared ReadOnly Property AbonosValorColumn() As TableSchema.TableColumn
			Get
				' Index 27 is 21 plus 6, the start of the total Valor group, which ReceberValor at
				' 29 ends.
				Return Schema.Columns(27)
			End Get
		End Property
		
		Public Shared ReadOnly Property DescontosValorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(28)
			End Get
		End Property
		
		Public Shared ReadOnly Property ReceberValorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(29)
			End Get
		End Property
		
		Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
			Get
				' Index 30 is Utilizador. It is added between ReceberValor and the 123 group, not
				' beside the other text columns, so the 123 accessors come after it.
				Return Schema.Columns(30)
			End Get
		End Property
		
		Public Shared ReadOnly Property Abonos123ValorInicialColumn() As TableSchema.TableColumn
			Get
				' Index 31 follows Utilizador at 30. The 123 ValorInicial group takes 31 to 33.
				Return Schema.Columns(31)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descontos123ValorInicialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(32)
			End Get
		End Property
		
		Public Shared ReadOnly Property Receber123ValorInicialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(33)
			End Get
		End Property
		
		Public Shared ReadOnly Property Abonos123ValorColumn() As TableSchema.TableColumn
			Get
				' Index 34 is 31 plus 3, the start of the 123 Valor group, which ends with
				' Receber123Valor at 36.
				Return Schema.Columns(34)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descontos123ValorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(35)
			End Get
		End Property
		
		Public Shared ReadOnly Property Receber123ValorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(36)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' CreatedOn is index 37. The six audit columns are the last six Adds, indexes 37
				' to 42, so a column appended after DeletedBy would take index 43 and leave every
				' index above unchanged.
				Return Schema.Columns(37)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				' Index 38 is CreatedBy, paired with CreatedOn at 37.
				Return Schema.Columns(38)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				' ModifiedOn at 39 and ModifiedBy at 40 form the second audit pair.
				Return Schema.Columns(39)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(40)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				' DeletedOn at 41 and DeletedBy at 42 are the last pair. Since 42 is the highest
				' index, the schema holds 43 columns.
				Return Schema.Columns(41)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				' Schema.Columns(42) is the last position filled by GetTableSchema, and no
				' accessor in this region reads beyond it.
				Return Schema.Columns(42)
			End Get
		End Property
		
		#End Region
		
	End Class
	
End Namespace
