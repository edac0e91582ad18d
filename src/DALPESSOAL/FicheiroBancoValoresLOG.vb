Imports System
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports InovarMais.Core

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' ActiveRecord class which wraps the FicheiroBancoValoresLOG table.
    ''' </summary>
    <Serializable()> _
    Public Class FicheiroBancoValoresLOG
        Inherits ActiveRecord(Of FicheiroBancoValoresLOG)


#Region ".ctors and Default Settings"

        ''' <summary>
        ''' The starting record for Insert and Update in this class. It leaves the record holding
        ''' its defaults and flagged as new, so a Save on it adds a row. Update reuses the same
        ''' starting record and turns that Save into an update by clearing IsNew before saving.
        ''' </summary>
        Public Sub New()
            ' Every constructor runs SetSQLProps first, so the column list exists before defaults
            ' are applied or a row is loaded.
            SetSQLProps()
            ' Defaults go through InitSetDefaults rather than a direct SetDefaults call. The key
            ' constructor and the column-name constructor take the same route, so a change made in
            ' InitSetDefaults reaches all three constructors that apply defaults, while the
            ' Boolean overload stays apart.
            InitSetDefaults()
            ' MarkNew is the last step, after the defaults are in place. Insert relies on this
            ' flag so that its Save adds a row. Update relies on it being set here, because it
            ' clears the same flag to make its Save change an existing row instead of adding one.
            MarkNew()
        End Sub

        ''' <summary>
        ''' With useDatabaseDefaults False, this overload applies no defaults, because SetDefaults
        ''' is never called. With True, ForceDefaults is used in its place.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            ' The schema is set up even when no defaults are wanted. A record from this overload
            ' therefore shares the same column list as every other instance, and its property
            ' accessors have named columns to look up.
            SetSQLProps()
            ' Only True goes on to ForceDefaults. With False the record skips defaulting
            ' altogether and its columns start as the base class leaves them, which is the one
            ' difference from the parameterless constructor besides the choice of defaulting
            ' method.
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            ' MarkNew runs on both branches of the If. A record from this overload is new whether
            ' or not defaults were applied, so saving it adds a row, just as with the
            ' parameterless constructor.
            MarkNew()
        End Sub

        ''' <summary>
        ''' A private one-line wrapper around SetDefaults. It is the defaulting step shared by the
        ''' parameterless, key and column-name constructors, so behaviour added here would apply to
        ''' all three but not to the Boolean overload.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID. MarkNew is not called, so the load decides
        ''' whether the record counts as new.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            ' Schema setup comes first here too, because the key lookup that follows needs the key
            ' column that GetTableSchema declares.
            SetSQLProps()
            ' Defaults are written before LoadByKey, so the values read from the row are applied
            ' over them. With these two calls swapped, the defaults would be written after the
            ' load and overwrite what it had just read.
            InitSetDefaults()
            ' keyID is matched against PK_FicheiroBancoValorLOG, the one column the schema marks
            ' IsPrimaryKey. It is typed Object, so an Integer key arrives boxed and its conversion
            ' to the Int32 key type is left to the load.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by a single column. Pass a name from the Columns structure, such as
        ''' Columns.Fk_Pessoal, so it matches the schema exactly.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            ' Same order as the key constructor, schema, then defaults, then the load, so the
            ' loaded row's values are written over the defaults and not the other way round. Only
            ' the lookup differs, by any single column instead of the key.
            InitSetDefaults()
            ' Nothing here checks how many rows match. A non-key column such as Ano or FK_Pessoal
            ' can match many rows, so when one specific row is wanted the key constructor is the
            ' one to use.
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared so that the shared Schema property and the constructors can all run the same
        ''' one-time setup.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            ' SetSQLProps only forwards to GetTableSchema. Because GetTableSchema returns at once
            ' when IsSchemaInitialized is set, every constructor and the Schema property can call
            ' this unconditionally and pay only for that check after the first build.
            GetTableSchema()
        End Sub

#End Region

#Region ".Schema Access"

        ''' <summary>
        ''' Return a TableSchema.Table object based on the schema of this class
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Building on demand lets shared callers such as CreateQuery and the ...Column
                ' accessors work before any instance has been constructed.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                ' CreateQuery and every ...Column accessor read through this property, so they all
                ' see the same Table object and the same Columns collection in the order the
                ' columns were added.
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the table description one column at a time. Each TableColumn is created against
        ''' the schema, given its database name, DbType, length and flags, and then added. The Add
        ''' order below is the order the ...Column accessors index into. At the end the finished
        ''' table is stored as BaseSchema and registered with the named provider.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' The schema is built only once. Later calls find IsSchemaInitialized set and do
            ' nothing, so every instance shares the same column list.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("FicheiroBancoValoresLOG", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                ' A fresh collection is assigned before any column is added, so the schema starts
                ' empty and the first Add, the key, lands at index 0.
                schema.Columns = New TableSchema.TableColumnCollection()
                ' The table is addressed under the dbo schema name. A table of the same name under
                ' another database schema is not the one this class reads and writes.
                schema.SchemaName = "dbo"
                'columns
                Dim colvarPkFicheiroBancoValorLOG As New TableSchema.TableColumn(schema)
                ' Auto-increment key. Insert never sets it and the database supplies the value.
                colvarPkFicheiroBancoValorLOG.ColumnName = "PK_FicheiroBancoValorLOG"
                ' Int32 bounds the key to the signed 32-bit range. That is the same range as the
                ' Integer key property and the Integer key argument of Update, so all three agree
                ' on which keys can be expressed.
                colvarPkFicheiroBancoValorLOG.DataType = DbType.Int32
                ' MaxLength is 0 on every numeric and date column in this schema. Only the
                ' AnsiString columns set a length: 255 for TipoLog, NomeFuncionario, Utilizador,
                ' CreatedBy and ModifiedBy, and 50 for NIF and NIB.
                colvarPkFicheiroBancoValorLOG.MaxLength = 0
                colvarPkFicheiroBancoValorLOG.AutoIncrement = True
                ' The key is the only column declared not nullable. Every other column accepts
                ' NULL, which is why the other numeric and date properties come with HasValue
                ' companions and the string properties can return Nothing.
                colvarPkFicheiroBancoValorLOG.IsNullable = False
                ' This flag marks the column LoadByKey matches against. It is also the column
                ' Update sets on its blank record to pick the row that Save changes.
                colvarPkFicheiroBancoValorLOG.IsPrimaryKey = True
                colvarPkFicheiroBancoValorLOG.IsForeignKey = False
                ' IsReadOnly is False on every column in this schema, the key included.
                colvarPkFicheiroBancoValorLOG.IsReadOnly = False
                schema.Columns.Add(colvarPkFicheiroBancoValorLOG)

                ' TipoLog is free text of up to 255 characters. No list of allowed values is
                ' checked anywhere in this class, so any string, Nothing included, can be saved.
                Dim colvarTipoLog As New TableSchema.TableColumn(schema)
                colvarTipoLog.ColumnName = "TipoLog"
                ' AnsiString sends text as non-Unicode characters, so characters outside the
                ' database code page may not be kept. This applies to every AnsiString column
                ' here, including NomeFuncionario and Utilizador.
                colvarTipoLog.DataType = DbType.AnsiString
                ' The TipoLog property does not trim or check length before SetColumnValue. A
                ' string longer than 255 characters is therefore passed on as it is, and how it is
                ' handled is left to the provider and the database.
                colvarTipoLog.MaxLength = 255
                colvarTipoLog.AutoIncrement = False
                colvarTipoLog.IsNullable = True
                colvarTipoLog.IsPrimaryKey = False
                colvarTipoLog.IsForeignKey = False
                colvarTipoLog.IsReadOnly = False
                ' Second Add, so TipoLogColumn reads this column back at index 1.
                schema.Columns.Add(colvarTipoLog)

                Dim colvarFkEscola As New TableSchema.TableColumn(schema)
                ' The FK_ columns hold plain Int32 numbers. Nothing in this class loads or checks
                ' the row each number refers to, so a number with no matching row elsewhere is
                ' saved as it stands.
                colvarFkEscola.ColumnName = "FK_Escola"
                colvarFkEscola.DataType = DbType.Int32
                colvarFkEscola.MaxLength = 0
                colvarFkEscola.AutoIncrement = False
                ' Every FK_ column is declared with IsForeignKey False, so this schema records no
                ' link from these columns to other tables.
                colvarFkEscola.IsNullable = True
                colvarFkEscola.IsPrimaryKey = False
                colvarFkEscola.IsForeignKey = False
                colvarFkEscola.IsReadOnly = False
                schema.Columns.Add(colvarFkEscola)

                Dim colvarAno As New TableSchema.TableColumn(schema)
                colvarAno.ColumnName = "Ano"
                ' Year and month are two separate integer columns rather than one date, so
                ' selecting a period means filtering on both Ano and Mes. A query on Mes alone
                ' matches that month in every year.
                colvarAno.DataType = DbType.Int32
                colvarAno.MaxLength = 0
                colvarAno.AutoIncrement = False
                colvarAno.IsNullable = True
                colvarAno.IsPrimaryKey = False
                colvarAno.IsForeignKey = False
                colvarAno.IsReadOnly = False
                schema.Columns.Add(colvarAno)

                Dim colvarMes As New TableSchema.TableColumn(schema)
                colvarMes.ColumnName = "Mes"
                colvarMes.DataType = DbType.Int32
                colvarMes.MaxLength = 0
                colvarMes.AutoIncrement = False
                colvarMes.IsNullable = True
                colvarMes.IsPrimaryKey = False
                colvarMes.IsForeignKey = False
                colvarMes.IsReadOnly = False
                schema.Columns.Add(colvarMes)

                Dim colvarFkFicheiroBanco As New TableSchema.TableColumn(schema)
                ' A row can carry both FK_FicheiroBanco and FK_FicheiroBancoValores. The schema
                ' ties neither to the other, so keeping a matching pair is left to the code that
                ' sets them.
                colvarFkFicheiroBanco.ColumnName = "FK_FicheiroBanco"
                colvarFkFicheiroBanco.DataType = DbType.Int32
                colvarFkFicheiroBanco.MaxLength = 0
                colvarFkFicheiroBanco.AutoIncrement = False
                colvarFkFicheiroBanco.IsNullable = True
                colvarFkFicheiroBanco.IsPrimaryKey = False
                colvarFkFicheiroBanco.IsForeignKey = False
                colvarFkFicheiroBanco.IsReadOnly = False
                schema.Columns.Add(colvarFkFicheiroBanco)

                Dim colvarFkFicheiroBancoValores As New TableSchema.TableColumn(schema)
                colvarFkFicheiroBancoValores.ColumnName = "FK_FicheiroBancoValores"
                colvarFkFicheiroBancoValores.DataType = DbType.Int32
                colvarFkFicheiroBancoValores.MaxLength = 0
                colvarFkFicheiroBancoValores.AutoIncrement = False
                colvarFkFicheiroBancoValores.IsNullable = True
                colvarFkFicheiroBancoValores.IsPrimaryKey = False
                colvarFkFicheiroBancoValores.IsForeignKey = False
                colvarFkFicheiroBancoValores.IsReadOnly = False
                schema.Columns.Add(colvarFkFicheiroBancoValores)

                Dim colvarFkPessoal As New TableSchema.TableColumn(schema)
                ' FK_Pessoal holds only a number. NomeFuncionario, NumeroProcesso, NIF and NIB sit
                ' on the same row as separate columns, and this class never refills them from
                ' FK_Pessoal, so they keep the values written at save time.
                colvarFkPessoal.ColumnName = "FK_Pessoal"
                colvarFkPessoal.DataType = DbType.Int32
                colvarFkPessoal.MaxLength = 0
                colvarFkPessoal.AutoIncrement = False
                colvarFkPessoal.IsNullable = True
                colvarFkPessoal.IsPrimaryKey = False
                colvarFkPessoal.IsForeignKey = False
                colvarFkPessoal.IsReadOnly = False
                schema.Columns.Add(colvarFkPessoal)

                Dim colvarNomeFuncionario As New TableSchema.TableColumn(schema)
                colvarNomeFuncionario.ColumnName = "NomeFuncionario"
                colvarNomeFuncionario.DataType = DbType.AnsiString
                ' 255 characters is the declared limit. Neither the NomeFuncionario property nor
                ' Insert and Update shorten a longer name before passing it on.
                colvarNomeFuncionario.MaxLength = 255
                colvarNomeFuncionario.AutoIncrement = False
                colvarNomeFuncionario.IsNullable = True
                colvarNomeFuncionario.IsPrimaryKey = False
                colvarNomeFuncionario.IsForeignKey = False
                colvarNomeFuncionario.IsReadOnly = False
                schema.Columns.Add(colvarNomeFuncionario)

                Dim colvarNumeroProcesso As New TableSchema.TableColumn(schema)
                ' NumeroProcesso is an integer, unlike NIF and NIB, so a leading zero in a process
                ' number is not kept.
                colvarNumeroProcesso.ColumnName = "NumeroProcesso"
                colvarNumeroProcesso.DataType = DbType.Int32
                colvarNumeroProcesso.MaxLength = 0
                colvarNumeroProcesso.AutoIncrement = False
                colvarNumeroProcesso.IsNullable = True
                colvarNumeroProcesso.IsPrimaryKey = False
                colvarNumeroProcesso.IsForeignKey = False
                colvarNumeroProcesso.IsReadOnly = False
                schema.Columns.Add(colvarNumeroProcesso)

                ' NIF and NIB are text of up to 50 characters, so leading zeros and separators are
                ' kept as entered.
                Dim colvarNif As New TableSchema.TableColumn(schema)
                colvarNif.ColumnName = "NIF"
                colvarNif.DataType = DbType.AnsiString
                ' The 50-character limit is declared here only. The Nif property, Insert and
                ' Update pass the text on without checking its length.
                colvarNif.MaxLength = 50
                colvarNif.AutoIncrement = False
                colvarNif.IsNullable = True
                colvarNif.IsPrimaryKey = False
                colvarNif.IsForeignKey = False
                colvarNif.IsReadOnly = False
                schema.Columns.Add(colvarNif)

                Dim colvarNib As New TableSchema.TableColumn(schema)
                colvarNib.ColumnName = "NIB"
                colvarNib.DataType = DbType.AnsiString
                colvarNib.MaxLength = 50
                colvarNib.AutoIncrement = False
                colvarNib.IsNullable = True
                colvarNib.IsPrimaryKey = False
                colvarNib.IsForeignKey = False
                colvarNib.IsReadOnly = False
                schema.Columns.Add(colvarNib)

                ' Amounts are binary floating point (DbType.Double). A sum such as 0.1 + 0.2 reads
                ' back as 0.30000000000000004, so round to cents before comparing or displaying.
                Dim colvarAbonos111ValorInicial As New TableSchema.TableColumn(schema)
                colvarAbonos111ValorInicial.ColumnName = "Abonos111ValorInicial"
                ' Every amount column, in the ValorInicial set and the Valor set alike, is
                ' declared Double and nullable with the same flags. The eighteen amounts before
                ' Utilizador and the six after ModifiedBy therefore behave the same way apart from
                ' their names and positions.
                colvarAbonos111ValorInicial.DataType = DbType.Double
                colvarAbonos111ValorInicial.MaxLength = 0
                colvarAbonos111ValorInicial.AutoIncrement = False
                colvarAbonos111ValorInicial.IsNullable = True
                colvarAbonos111ValorInicial.IsPrimaryKey = False
                colvarAbonos111ValorInicial.IsForeignKey = False
                colvarAbonos111ValorInicial.IsReadOnly = False
                schema.Columns.Add(colvarAbonos111ValorInicial)

                Dim colvarDescontos111ValorInicial As New TableSchema.TableColumn(schema)
                ' Abonos, Descontos and Receber are stored as three independent columns. Nothing
                ' in this class computes Receber from the other two, so a row with Abonos 1000.5,
                ' Descontos 200.25 and Receber 0 is saved with exactly those three values.
                colvarDescontos111ValorInicial.ColumnName = "Descontos111ValorInicial"
                colvarDescontos111ValorInicial.DataType = DbType.Double
                colvarDescontos111ValorInicial.MaxLength = 0
                colvarDescontos111ValorInicial.AutoIncrement = False
                colvarDescontos111ValorInicial.IsNullable = True
                colvarDescontos111ValorInicial.IsPrimaryKey = False
                colvarDescontos111ValorInicial.IsForeignKey = False
                colvarDescontos111ValorInicial.IsReadOnly = False
                schema.Columns.Add(colvarDescontos111ValorInicial)

                Dim colvarReceber111ValorInicial As New TableSchema.TableColumn(schema)
                ' No range is declared on the amount columns, so as far as this schema goes a
                ' negative Receber value is as valid as a positive one.
                colvarReceber111ValorInicial.ColumnName = "Receber111ValorInicial"
                colvarReceber111ValorInicial.DataType = DbType.Double
                colvarReceber111ValorInicial.MaxLength = 0
                colvarReceber111ValorInicial.AutoIncrement = False
                colvarReceber111ValorInicial.IsNullable = True
                colvarReceber111ValorInicial.IsPrimaryKey = False
                colvarReceber111ValorInicial.IsForeignKey = False
                colvarReceber111ValorInicial.IsReadOnly = False
                schema.Columns.Add(colvarReceber111ValorInicial)

                Dim colvarAbonos242ValorInicial As New TableSchema.TableColumn(schema)
                ' The 242 trio repeats the 111 trio column for column, with the same DbType,
                ' nullability and flags, in the same Abonos, Descontos, Receber order.
                colvarAbonos242ValorInicial.ColumnName = "Abonos242ValorInicial"
                colvarAbonos242ValorInicial.DataType = DbType.Double
                colvarAbonos242ValorInicial.MaxLength = 0
                colvarAbonos242ValorInicial.AutoIncrement = False
                colvarAbonos242ValorInicial.IsNullable = True
                colvarAbonos242ValorInicial.IsPrimaryKey = False
                colvarAbonos242ValorInicial.IsForeignKey = False
                colvarAbonos242ValorInicial.IsReadOnly = False
                schema.Columns.Add(colvarAbonos242ValorInicial)

                Dim colvarDescontos242ValorInicial As New TableSchema.TableColumn(schema)
                colvarDescontos242ValorInicial.ColumnName = "Descontos242ValorInicial"
                colvarDescontos242ValorInicial.DataType = DbType.Double
                colvarDescontos242ValorInicial.MaxLength = 0
                colvarDescontos242ValorInicial.AutoIncrement = False
                colvarDescontos242ValorInicial.IsNullable = True
                colvarDescontos242ValorInicial.IsPrimaryKey = False
                colvarDescontos242ValorInicial.IsForeignKey = False
                colvarDescontos242ValorInicial.IsReadOnly = False
                schema.Columns.Add(colvarDescontos242ValorInicial)

                Dim colvarReceber242ValorInicial As New TableSchema.TableColumn(schema)
                colvarReceber242ValorInicial.ColumnName = "Receber242ValorInicial"
                colvarReceber242ValorInicial.DataType = DbType.Double
                colvarReceber242ValorInicial.MaxLength = 0
                colvarReceber242ValorInicial.AutoIncrement = False
                colvarReceber242ValorInicial.IsNullable = True
                colvarReceber242ValorInicial.IsPrimaryKey = False
                colvarReceber242ValorInicial.IsForeignKey = False
                colvarReceber242ValorInicial.IsReadOnly = False
                schema.Columns.Add(colvarReceber242ValorInicial)

                Dim colvarAbonosValorInicial As New TableSchema.TableColumn(schema)
                ' The unnumbered trio is stored alongside the numbered ones, not derived from
                ' them. No code here sums the 111, 242 or 123 columns into AbonosValorInicial,
                ' DescontosValorInicial or ReceberValorInicial.
                colvarAbonosValorInicial.ColumnName = "AbonosValorInicial"
                colvarAbonosValorInicial.DataType = DbType.Double
                colvarAbonosValorInicial.MaxLength = 0
                colvarAbonosValorInicial.AutoIncrement = False
                colvarAbonosValorInicial.IsNullable = True
                colvarAbonosValorInicial.IsPrimaryKey = False
                colvarAbonosValorInicial.IsForeignKey = False
                colvarAbonosValorInicial.IsReadOnly = False
                schema.Columns.Add(colvarAbonosValorInicial)

                Dim colvarDescontosValorInicial As New TableSchema.TableColumn(schema)
                colvarDescontosValorInicial.ColumnName = "DescontosValorInicial"
                colvarDescontosValorInicial.DataType = DbType.Double
                colvarDescontosValorInicial.MaxLength = 0
                colvarDescontosValorInicial.AutoIncrement = False
                colvarDescontosValorInicial.IsNullable = True
                colvarDescontosValorInicial.IsPrimaryKey = False
                colvarDescontosValorInicial.IsForeignKey = False
                colvarDescontosValorInicial.IsReadOnly = False
                schema.Columns.Add(colvarDescontosValorInicial)

                Dim colvarReceberValorInicial As New TableSchema.TableColumn(schema)
                colvarReceberValorInicial.ColumnName = "ReceberValorInicial"
                colvarReceberValorInicial.DataType = DbType.Double
                colvarReceberValorInicial.MaxLength = 0
                colvarReceberValorInicial.AutoIncrement = False
                colvarReceberValorInicial.IsNullable = True
                colvarReceberValorInicial.IsPrimaryKey = False
                colvarReceberValorInicial.IsForeignKey = False
                colvarReceberValorInicial.IsReadOnly = False
                schema.Columns.Add(colvarReceberValorInicial)

                Dim colvarAbonos111Valor As New TableSchema.TableColumn(schema)
                ' The Valor set starts here. Each amount thus appears twice, once as ValorInicial
                ' and once as Valor, and the class keeps both as separate columns without copying
                ' one into the other.
                colvarAbonos111Valor.ColumnName = "Abonos111Valor"
                colvarAbonos111Valor.DataType = DbType.Double
                colvarAbonos111Valor.MaxLength = 0
                colvarAbonos111Valor.AutoIncrement = False
                colvarAbonos111Valor.IsNullable = True
                colvarAbonos111Valor.IsPrimaryKey = False
                colvarAbonos111Valor.IsForeignKey = False
                colvarAbonos111Valor.IsReadOnly = False
                schema.Columns.Add(colvarAbonos111Valor)

                Dim colvarDescontos111Valor As New TableSchema.TableColumn(schema)
                colvarDescontos111Valor.ColumnName = "Descontos111Valor"
                colvarDescontos111Valor.DataType = DbType.Double
                colvarDescontos111Valor.MaxLength = 0
                colvarDescontos111Valor.AutoIncrement = False
                colvarDescontos111Valor.IsNullable = True
                colvarDescontos111Valor.IsPrimaryKey = False
                colvarDescontos111Valor.IsForeignKey = False
                colvarDescontos111Valor.IsReadOnly = False
                schema.Columns.Add(colvarDescontos111Valor)

                Dim colvarReceber111Valor As New TableSchema.TableColumn(schema)
                colvarReceber111Valor.ColumnName = "Receber111Valor"
                colvarReceber111Valor.DataType = DbType.Double
                colvarReceber111Valor.MaxLength = 0
                colvarReceber111Valor.AutoIncrement = False
                colvarReceber111Valor.IsNullable = True
                colvarReceber111Valor.IsPrimaryKey = False
                colvarReceber111Valor.IsForeignKey = False
                colvarReceber111Valor.IsReadOnly = False
                schema.Columns.Add(colvarReceber111Valor)

                Dim colvarAbonos242Valor As New TableSchema.TableColumn(schema)
                colvarAbonos242Valor.ColumnName = "Abonos242Valor"
                colvarAbonos242Valor.DataType = DbType.Double
                colvarAbonos242Valor.MaxLength = 0
                colvarAbonos242Valor.AutoIncrement = False
                colvarAbonos242Valor.IsNullable = True
                colvarAbonos242Valor.IsPrimaryKey = False
                colvarAbonos242Valor.IsForeignKey = False
                colvarAbonos242Valor.IsReadOnly = False
                schema.Columns.Add(colvarAbonos242Valor)

                Dim colvarDescontos242Valor As New TableSchema.TableColumn(schema)
                colvarDescontos242Valor.ColumnName = "Descontos242Valor"
                colvarDescontos242Valor.DataType = DbType.Double
                colvarDescontos242Valor.MaxLength = 0
                colvarDescontos242Valor.AutoIncrement = False
                colvarDescontos242Valor.IsNullable = True
                colvarDescontos242Valor.IsPrimaryKey = False
                colvarDescontos242Valor.IsForeignKey = False
                colvarDescontos242Valor.IsReadOnly = False
                schema.Columns.Add(colvarDescontos242Valor)

                Dim colvarReceber242Valor As New TableSchema.TableColumn(schema)
                colvarReceber242Valor.ColumnName = "Receber242Valor"
                colvarReceber242Valor.DataType = DbType.Double
                colvarReceber242Valor.MaxLength = 0
                colvarReceber242Valor.AutoIncrement = False
                colvarReceber242Valor.IsNullable = True
                colvarReceber242Valor.IsPrimaryKey = False
                colvarReceber242Valor.IsForeignKey = False
                colvarReceber242Valor.IsReadOnly = False
                schema.Columns.Add(colvarReceber242Valor)

                Dim colvarAbonosValor As New TableSchema.TableColumn(schema)
                colvarAbonosValor.ColumnName = "AbonosValor"
                colvarAbonosValor.DataType = DbType.Double
                colvarAbonosValor.MaxLength = 0
                colvarAbonosValor.AutoIncrement = False
                colvarAbonosValor.IsNullable = True
                colvarAbonosValor.IsPrimaryKey = False
                colvarAbonosValor.IsForeignKey = False
                colvarAbonosValor.IsReadOnly = False
                schema.Columns.Add(colvarAbonosValor)

                Dim colvarDescontosValor As New TableSchema.TableColumn(schema)
                colvarDescontosValor.ColumnName = "DescontosValor"
                colvarDescontosValor.DataType = DbType.Double
                colvarDescontosValor.MaxLength = 0
                colvarDescontosValor.AutoIncrement = False
                colvarDescontosValor.IsNullable = True
                colvarDescontosValor.IsPrimaryKey = False
                colvarDescontosValor.IsForeignKey = False
                colvarDescontosValor.IsReadOnly = False
                schema.Columns.Add(colvarDescontosValor)

                Dim colvarReceberValor As New TableSchema.TableColumn(schema)
                ' ReceberValor is the last amount before Utilizador. A column added between this
                ' one and Utilizador would move Utilizador and every later accessor index up by
                ' one, and the fixed numbers in the ...Column accessors would then be off.
                colvarReceberValor.ColumnName = "ReceberValor"
                colvarReceberValor.DataType = DbType.Double
                colvarReceberValor.MaxLength = 0
                colvarReceberValor.AutoIncrement = False
                colvarReceberValor.IsNullable = True
                colvarReceberValor.IsPrimaryKey = False
                colvarReceberValor.IsForeignKey = False
                colvarReceberValor.IsReadOnly = False
                schema.Columns.Add(colvarReceberValor)

                Dim colvarUtilizador As New TableSchema.TableColumn(schema)
                ' Utilizador is plain text set from its property or from the Insert and Update
                ' arguments. It is separate from the user name that Insert and Update hand to
                ' Save.
                colvarUtilizador.ColumnName = "Utilizador"
                colvarUtilizador.DataType = DbType.AnsiString
                colvarUtilizador.MaxLength = 255
                colvarUtilizador.AutoIncrement = False
                colvarUtilizador.IsNullable = True
                colvarUtilizador.IsPrimaryKey = False
                colvarUtilizador.IsForeignKey = False
                colvarUtilizador.IsReadOnly = False
                schema.Columns.Add(colvarUtilizador)

                ' The audit columns are ordinary nullable columns in this schema. Insert and
                ' Update pass them to the record like any other value.
                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' CreatedOn and ModifiedOn are the only DateTime columns here. Their properties
                ' fall back to a fixed 1900 date where the numeric properties fall back to 0.
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                ' CreatedBy and ModifiedBy share the 255-character AnsiString declaration used for
                ' Utilizador.
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 255
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                ' The 123 group is added after the audit columns. Its place in this list fixes the
                ' accessor indexes 35 to 40.
                Dim colvarAbonos123ValorInicial As New TableSchema.TableColumn(schema)
                colvarAbonos123ValorInicial.ColumnName = "Abonos123ValorInicial"
                ' The 123 columns use the same Double, nullable declaration as the other amount
                ' columns. Only their position in the list differs.
                colvarAbonos123ValorInicial.DataType = DbType.Double
                colvarAbonos123ValorInicial.MaxLength = 0
                colvarAbonos123ValorInicial.AutoIncrement = False
                colvarAbonos123ValorInicial.IsNullable = True
                colvarAbonos123ValorInicial.IsPrimaryKey = False
                colvarAbonos123ValorInicial.IsForeignKey = False
                colvarAbonos123ValorInicial.IsReadOnly = False
                schema.Columns.Add(colvarAbonos123ValorInicial)

                Dim colvarDescontos123ValorInicial As New TableSchema.TableColumn(schema)
                colvarDescontos123ValorInicial.ColumnName = "Descontos123ValorInicial"
                colvarDescontos123ValorInicial.DataType = DbType.Double
                colvarDescontos123ValorInicial.MaxLength = 0
                colvarDescontos123ValorInicial.AutoIncrement = False
                colvarDescontos123ValorInicial.IsNullable = True
                colvarDescontos123ValorInicial.IsPrimaryKey = False
                colvarDescontos123ValorInicial.IsForeignKey = False
                colvarDescontos123ValorInicial.IsReadOnly = False
                schema.Columns.Add(colvarDescontos123ValorInicial)

                Dim colvarReceber123ValorInicial As New TableSchema.TableColumn(schema)
                colvarReceber123ValorInicial.ColumnName = "Receber123ValorInicial"
                colvarReceber123ValorInicial.DataType = DbType.Double
                colvarReceber123ValorInicial.MaxLength = 0
                colvarReceber123ValorInicial.AutoIncrement = False
                colvarReceber123ValorInicial.IsNullable = True
                colvarReceber123ValorInicial.IsPrimaryKey = False
                colvarReceber123ValorInicial.IsForeignKey = False
                colvarReceber123ValorInicial.IsReadOnly = False
                schema.Columns.Add(colvarReceber123ValorInicial)

                Dim colvarAbonos123Valor As New TableSchema.TableColumn(schema)
                colvarAbonos123Valor.ColumnName = "Abonos123Valor"
                colvarAbonos123Valor.DataType = DbType.Double
                colvarAbonos123Valor.MaxLength = 0
                colvarAbonos123Valor.AutoIncrement = False
                colvarAbonos123Valor.IsNullable = True
                colvarAbonos123Valor.IsPrimaryKey = False
                colvarAbonos123Valor.IsForeignKey = False
                colvarAbonos123Valor.IsReadOnly = False
                schema.Columns.Add(colvarAbonos123Valor)

                Dim colvarDescontos123Valor As New TableSchema.TableColumn(schema)
                colvarDescontos123Valor.ColumnName = "Descontos123Valor"
                colvarDescontos123Valor.DataType = DbType.Double
                colvarDescontos123Valor.MaxLength = 0
                colvarDescontos123Valor.AutoIncrement = False
                colvarDescontos123Valor.IsNullable = True
                colvarDescontos123Valor.IsPrimaryKey = False
                colvarDescontos123Valor.IsForeignKey = False
                colvarDescontos123Valor.IsReadOnly = False
                schema.Columns.Add(colvarDescontos123Valor)

                Dim colvarReceber123Valor As New TableSchema.TableColumn(schema)
                colvarReceber123Valor.ColumnName = "Receber123Valor"
                colvarReceber123Valor.DataType = DbType.Double
                colvarReceber123Valor.MaxLength = 0
                colvarReceber123Valor.AutoIncrement = False
                colvarReceber123Valor.IsNullable = True
                colvarReceber123Valor.IsPrimaryKey = False
                colvarReceber123Valor.IsForeignKey = False
                colvarReceber123Valor.IsReadOnly = False
                ' Last Add, so this column is index 40. A column added after this line would get
                ' index 41 and leave every existing accessor unchanged, unlike one inserted higher
                ' up, which shifts everything after it.
                schema.Columns.Add(colvarReceber123Valor)

                ' BaseSchema is what the Schema property returns. Registering the schema with the
                ' provider under the table name lets queries on that provider find it by name.
                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("FicheiroBancoValoresLOG", schema)
            End If
        End Sub

#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Goes through the Schema property, so the table schema is built here if no instance has
        ''' been created yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            ' Each call returns a new Query over the shared schema, so conditions added to one
            ' query do not carry into the next.
            Return New Query(Schema)
        End Function
#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' All the useful members of this Structure are Shared strings, so callers write
        ''' Columns.Ano without an instance. The same strings serve the property accessors, the
        ''' column-name constructor and any query built from CreateQuery.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance member. This field
            ''' exists only to meet that rule, since every other member is Shared.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' These strings are the database column names that GetColumnValue and SetColumnValue
            ''' look up, not the property names. For example, Nif maps to "NIF". They must stay
            ''' equal to the ColumnName values set in GetTableSchema.
            ''' </summary>
            Public Shared Pk_FicheiroBancoValorLOG As String = "PK_FicheiroBancoValorLOG"
            Public Shared TipoLog As String = "TipoLog"
            ''' <summary>
            ''' Field names and column strings can differ in case: the field is Fk_Escola but its
            ''' string is "FK_Escola". Wherever a column name is expected, pass the field's value,
            ''' not the field's name.
            ''' </summary>
            Public Shared Fk_Escola As String = "FK_Escola"
            Public Shared Ano As String = "Ano"
            Public Shared Mes As String = "Mes"
            Public Shared Fk_FicheiroBanco As String = "FK_FicheiroBanco"
            Public Shared Fk_FicheiroBancoValores As String = "FK_FicheiroBancoValores"
            Public Shared Fk_Pessoal As String = "FK_Pessoal"
            Public Shared NomeFuncionario As String = "NomeFuncionario"
            Public Shared NumeroProcesso As String = "NumeroProcesso"
            ''' <summary>
            ''' Nif and Nib are the other fields whose column strings differ from their names,
            ''' holding "NIF" and "NIB".
            ''' </summary>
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
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared Abonos123ValorInicial As String = "Abonos123ValorInicial"
            Public Shared Descontos123ValorInicial As String = "Descontos123ValorInicial"
            Public Shared Receber123ValorInicial As String = "Receber123ValorInicial"
            Public Shared Abonos123Valor As String = "Abonos123Valor"
            Public Shared Descontos123Valor As String = "Descontos123Valor"
            ''' <summary>
            ''' The entries follow the same order as the Add calls in GetTableSchema, ending with
            ''' Receber123Valor, the column at index 40.
            ''' </summary>
            Public Shared Receber123Valor As String = "Receber123Valor"
        End Structure
#End Region

#Region "Properties"
        ''' <summary>
        ''' The key is not nullable, so unlike the other integer properties it has no HasValue
        ''' companion and reads its value directly.
        ''' </summary>
        <XmlAttribute("Pk_FicheiroBancoValorLOG")> _
        Public Property Pk_FicheiroBancoValorLOG() As Integer
            Get
                ' On a record made with New() and not yet saved, the database has not yet assigned
                ' the auto-increment value, so at that point this getter does not give the row's
                ' eventual key.
                Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroBancoValorLOG)
            End Get
            Set(ByVal value As Integer)
                ' Update calls this setter on a blank record to choose the row to change. Nothing
                ' here checks that a row with that key exists.
                SetColumnValue(Columns.Pk_FicheiroBancoValorLOG, value)
            End Set
        End Property

        ''' <summary>
        ''' String columns return Nothing for NULL and have no HasValue companion. An empty string
        ''' and NULL are kept distinct.
        ''' </summary>
        <XmlAttribute("TipoLog")> _
        Public Property TipoLog() As String
            Get
                Return GetColumnValue(Of String)(Columns.TipoLog)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.TipoLog, value)
            End Set
        End Property

        ''' <summary>
        ''' The XML attribute name is the property name Fk_Escola, not the column name FK_Escola.
        ''' Every XmlAttribute in this class uses its property's name in the same way.
        ''' </summary>
        <XmlAttribute("Fk_Escola")> _
        Public Property Fk_Escola() As Integer
            Get
                ' NULL reads as 0, so 0 and NULL look the same here. Use Fk_EscolaHasValue to tell
                ' them apart. XML serialization uses this property, so a NULL is written as 0 and
                ' read back as a real 0.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
                ' If takes result.Value when one is stored, so a stored 7 returns 7 and a NULL
                ' returns 0.
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(ByVal value As Integer)
                ' The setter takes a plain Integer, so writing through this property can never
                ' store NULL. Only Fk_EscolaHasValue = False does that.
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property

        ''' <summary>
        ''' Excluded from XML, so serialized records carry no null flag for Fk_Escola.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue() As Boolean
            Get
                ' True exactly when the column is not NULL, a stored 0 included. On a fresh record
                ' the answer depends on what the constructor's defaults left in the column.
                If GetColumnValue(Of Integer?)(Columns.Fk_Escola).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False clears the column to NULL. True fills in 0 only when the column is NULL,
                ' so an existing value is kept; for example, a stored 12 stays 12.
                Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
                ' The ElseIf is reached only when value is True, so the outcome there turns on
                ' c.HasValue alone: NULL becomes 0, and anything else stays.
                If Not value Then
                    ' Nothing is passed as Object, so the record receives a null reference, which
                    ' is how the column becomes NULL. It is not turned into 0, as it would be if
                    ' it were first assigned to an Integer.
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf value And Not c.HasValue Then
                    ' The filler is a boxed Integer 0, the same type the Int32 column holds and
                    ' the Fk_Escola getter reads back.
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Ano")> _
        Public Property Ano() As Integer
            Get
                ' NULL reads as 0. Nothing here limits the year to a range, so any integer is
                ' accepted.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Ano, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AnoHasValue() As Boolean
            Get
                ' Like the other HasValue getters, this reads the column as Integer? and reports
                ' only whether a value is present, not whether that value is a plausible year.
                If GetColumnValue(Of Integer?)(Columns.Ano).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False writes NULL. True writes 0 only if the year is still NULL.
                Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.Ano)
                If Not value Then
                    ' Clearing Ano leaves Mes as it is. The two columns are independent, so a row
                    ' can end up with a month and no year, or the reverse.
                    SetColumnValue(Columns.Ano, Nothing)
                ElseIf value And Not c.HasValue Then
                    ' The filler 0 is not a real year, yet AnoHasValue reads True afterwards. Code
                    ' that uses AnoHasValue to find rows with a year will count this row.
                    SetColumnValue(Columns.Ano, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Mes")> _
        Public Property Mes() As Integer
            Get
                ' NULL reads as 0. Nothing here limits the month to 1 to 12, so 0 and 13 are
                ' accepted as well.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Mes, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property MesHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Mes).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False writes NULL. True sets the month to 0 only when it is NULL and leaves a
                ' real month untouched.
                Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
                If Not value Then
                    SetColumnValue(Columns.Mes, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Mes, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_FicheiroBanco")> _
        Public Property Fk_FicheiroBanco() As Integer
            Get
                ' NULL reads as 0, the same value as a stored 0. Check Fk_FicheiroBancoHasValue to
                ' tell them apart.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroBanco)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(ByVal value As Integer)
                ' The number is written as given. The setter does not check that it agrees with
                ' FK_FicheiroBancoValores on the same row.
                SetColumnValue(Columns.Fk_FicheiroBanco, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_FicheiroBancoHasValue() As Boolean
            Get
                ' Checks the nullable value directly, so the answer does not depend on the
                ' getter's 0 fallback.
                If GetColumnValue(Of Integer?)(Columns.Fk_FicheiroBanco).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False clears the link to NULL. True fills in 0 only when it is NULL.
                Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroBanco)
                If Not value Then
                    SetColumnValue(Columns.Fk_FicheiroBanco, Nothing)
                ElseIf value And Not c.HasValue Then
                    ' The filler is 0, not a real reference, so after setting True the
                    ' Fk_FicheiroBanco property reads 0 and Fk_FicheiroBancoHasValue reads True.
                    SetColumnValue(Columns.Fk_FicheiroBanco, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_FicheiroBancoValores")> _
        Public Property Fk_FicheiroBancoValores() As Integer
            Get
                ' NULL reads as 0. Use Fk_FicheiroBancoValoresHasValue when the difference
                ' matters.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroBancoValores)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_FicheiroBancoValores, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_FicheiroBancoValoresHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_FicheiroBancoValores).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False clears to NULL. True writes 0 only if no value is set yet.
                Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_FicheiroBancoValores)
                If Not value Then
                    ' Among the properties, Insert and Update, setting this False is the only way
                    ' to put FK_FicheiroBancoValores back to NULL once a value has been written.
                    SetColumnValue(Columns.Fk_FicheiroBancoValores, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Fk_FicheiroBancoValores, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Pessoal")> _
        Public Property Fk_Pessoal() As Integer
            Get
                ' NULL reads as 0, so a record without an employee link and one linked to 0 look
                ' the same here.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(ByVal value As Integer)
                ' Setting Fk_Pessoal does not change NomeFuncionario, NumeroProcesso, Nif or Nib.
                ' Each of those has to be set on its own.
                SetColumnValue(Columns.Fk_Pessoal, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_PessoalHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Pessoal).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False clears the employee link to NULL. True fills in 0 only when it is NULL.
                Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
                If Not value Then
                    ' Clearing the employee number leaves NomeFuncionario, NumeroProcesso, NIF and
                    ' NIB on the row untouched.
                    SetColumnValue(Columns.Fk_Pessoal, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Fk_Pessoal, 0)
                End If
            End Set
        End Property

        <XmlAttribute("NomeFuncionario")> _
        Public Property NomeFuncionario() As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeFuncionario)
            End Get
            Set(ByVal value As String)
                ' The name is stored without trimming or case change, so two spellings of one name
                ' are saved as two different values.
                SetColumnValue(Columns.NomeFuncionario, value)
            End Set
        End Property

        <XmlAttribute("NumeroProcesso")> _
        Public Property NumeroProcesso() As Integer
            Get
                ' NULL reads as 0. Check NumeroProcessoHasValue to tell a missing process number
                ' from 0.
                Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroProcesso)
                Return If(result.HasValue, result.Value, 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NumeroProcesso, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NumeroProcessoHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.NumeroProcesso).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False writes NULL. True sets 0 only when there is no number yet.
                Dim c As Integer? = GetColumnValue(Of Integer?)(Columns.NumeroProcesso)
                If Not value Then
                    SetColumnValue(Columns.NumeroProcesso, Nothing)
                ElseIf value And Not c.HasValue Then
                    ' On a NULL column this leaves NumeroProcesso reading 0 and
                    ' NumeroProcessoHasValue reading True, so a later check cannot tell this
                    ' filler from a real process number 0.
                    SetColumnValue(Columns.NumeroProcesso, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Nif")> _
        Public Property Nif() As String
            Get
                ' No format check runs in either direction. The text that was written is the text
                ' read back, and Nothing means the column is NULL.
                Return GetColumnValue(Of String)(Columns.Nif)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nif, value)
            End Set
        End Property

        <XmlAttribute("Nib")> _
        Public Property Nib() As String
            Get
                ' Same plain text handling as Nif, with the same declared length of 50.
                Return GetColumnValue(Of String)(Columns.Nib)
            End Get
            Set(ByVal value As String)
                ' A value longer than 50 characters is not cut or rejected here; it is handed to
                ' SetColumnValue as it is.
                SetColumnValue(Columns.Nib, value)
            End Set
        End Property

        ''' <summary>
        ''' XML serialization writes a Double attribute in invariant form, so 1234.5 is written with
        ''' a dot whatever the server's culture.
        ''' </summary>
        <XmlAttribute("Abonos111ValorInicial")> _
        Public Property Abonos111ValorInicial() As Double
            Get
                ' NULL reads as 0R. The same applies to every amount property below, so a missing
                ' amount cannot be told from a zero amount without its HasValue property.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.Abonos111ValorInicial)
                ' 0R is a Double literal, so both branches of If are Double and the return needs
                ' no conversion.
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                ' The setter takes a Double, so a caller holding a Double? with no value has to
                ' use Abonos111ValorInicialHasValue = False to store NULL.
                SetColumnValue(Columns.Abonos111ValorInicial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Abonos111ValorInicialHasValue() As Boolean
            Get
                ' Reads the column as Double?, the same type the getter uses, so the two agree on
                ' whether a value is present.
                If GetColumnValue(Of Double?)(Columns.Abonos111ValorInicial).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False clears the amount to NULL. True fills in 0 only when it is NULL; a stored
                ' 150.25 stays 150.25.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.Abonos111ValorInicial)
                If Not value Then
                    ' NULL is written by passing Nothing as Object, as for the integer columns.
                    ' The getter then returns 0R.
                    SetColumnValue(Columns.Abonos111ValorInicial, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Abonos111ValorInicial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Descontos111ValorInicial")> _
        Public Property Descontos111ValorInicial() As Double
            Get
                ' NULL reads as 0R. Use Descontos111ValorInicialHasValue to tell it from a real
                ' zero.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.Descontos111ValorInicial)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                ' Negative values are not rejected, so -5 is stored as -5.
                SetColumnValue(Columns.Descontos111ValorInicial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Descontos111ValorInicialHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Descontos111ValorInicial).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False writes NULL. True writes 0 only when the amount is missing.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.Descontos111ValorInicial)
                If Not value Then
                    SetColumnValue(Columns.Descontos111ValorInicial, Nothing)
                ElseIf value And Not c.HasValue Then
                    ' Filling in 0 marks the amount as present, so
                    ' Descontos111ValorInicialHasValue reads True from then on even though no
                    ' amount was entered.
                    SetColumnValue(Columns.Descontos111ValorInicial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Receber111ValorInicial")> _
        Public Property Receber111ValorInicial() As Double
            Get
                ' NULL reads as 0R, indistinguishable from a zero amount here.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.Receber111ValorInicial)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Receber111ValorInicial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Receber111ValorInicialHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Receber111ValorInicial).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False clears to NULL. True fills 0 only into a NULL column.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.Receber111ValorInicial)
                If Not value Then
                    SetColumnValue(Columns.Receber111ValorInicial, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Receber111ValorInicial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Abonos242ValorInicial")> _
        Public Property Abonos242ValorInicial() As Double
            Get
                ' NULL reads as 0R. Check Abonos242ValorInicialHasValue when a missing value must
                ' differ from zero.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.Abonos242ValorInicial)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                ' Values are kept at full Double precision. No rounding to cents happens in this
                ' setter, so 10.005 is stored as the nearest Double to 10.005.
                SetColumnValue(Columns.Abonos242ValorInicial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Abonos242ValorInicialHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Abonos242ValorInicial).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False writes NULL. True keeps any stored amount and fills 0 only if empty.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.Abonos242ValorInicial)
                If Not value Then
                    SetColumnValue(Columns.Abonos242ValorInicial, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Abonos242ValorInicial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Descontos242ValorInicial")> _
        Public Property Descontos242ValorInicial() As Double
            Get
                ' NULL reads as 0R.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.Descontos242ValorInicial)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Descontos242ValorInicial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Descontos242ValorInicialHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Descontos242ValorInicial).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False clears to NULL. True writes 0 only when no amount is stored.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.Descontos242ValorInicial)
                If Not value Then
                    SetColumnValue(Columns.Descontos242ValorInicial, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Descontos242ValorInicial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Receber242ValorInicial")> _
        Public Property Receber242ValorInicial() As Double
            Get
                ' NULL reads as 0R. Use Receber242ValorInicialHasValue to tell the two apart.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.Receber242ValorInicial)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Receber242ValorInicial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Receber242ValorInicialHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Receber242ValorInicial).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False writes NULL. True fills in 0 only when the column is NULL.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.Receber242ValorInicial)
                If Not value Then
                    SetColumnValue(Columns.Receber242ValorInicial, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Receber242ValorInicial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("AbonosValorInicial")> _
        Public Property AbonosValorInicial() As Double
            Get
                ' NULL reads as 0R, the same as a stored zero.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.AbonosValorInicial)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                ' This setter writes only AbonosValorInicial. It does not update any of the
                ' numbered Abonos columns to match.
                SetColumnValue(Columns.AbonosValorInicial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AbonosValorInicialHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.AbonosValorInicial).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False clears to NULL. True writes 0 only if the column has no value.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.AbonosValorInicial)
                If Not value Then
                    SetColumnValue(Columns.AbonosValorInicial, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.AbonosValorInicial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("DescontosValorInicial")> _
        Public Property DescontosValorInicial() As Double
            Get
                ' NULL reads as 0R. Check DescontosValorInicialHasValue before treating 0 as a
                ' real amount.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.DescontosValorInicial)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.DescontosValorInicial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DescontosValorInicialHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.DescontosValorInicial).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False writes NULL. True fills 0 only into an empty column.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.DescontosValorInicial)
                If Not value Then
                    SetColumnValue(Columns.DescontosValorInicial, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.DescontosValorInicial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("ReceberValorInicial")> _
        Public Property ReceberValorInicial() As Double
            Get
                ' NULL reads as 0R.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.ReceberValorInicial)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ReceberValorInicial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ReceberValorInicialHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.ReceberValorInicial).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False clears to NULL. True sets 0 only when no value is stored.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.ReceberValorInicial)
                If Not value Then
                    SetColumnValue(Columns.ReceberValorInicial, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.ReceberValorInicial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Abonos111Valor")> _
        Public Property Abonos111Valor() As Double
            Get
                ' NULL reads as 0R. Use Abonos111ValorHasValue to tell it from a zero amount.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.Abonos111Valor)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                ' Setting the Valor column leaves the matching ValorInicial column untouched, so
                ' Abonos111Valor and Abonos111ValorInicial can hold different amounts.
                SetColumnValue(Columns.Abonos111Valor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Abonos111ValorHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Abonos111Valor).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False writes NULL. True fills in 0 only when the amount is NULL.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.Abonos111Valor)
                If Not value Then
                    SetColumnValue(Columns.Abonos111Valor, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Abonos111Valor, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Descontos111Valor")> _
        Public Property Descontos111Valor() As Double
            Get
                ' NULL reads as 0R.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.Descontos111Valor)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                ' The value is stored with its sign as given; this setter does not turn it
                ' positive or negative.
                SetColumnValue(Columns.Descontos111Valor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Descontos111ValorHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Descontos111Valor).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False clears to NULL. True writes 0 only into a NULL column and keeps an
                ' existing amount.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.Descontos111Valor)
                If Not value Then
                    SetColumnValue(Columns.Descontos111Valor, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Descontos111Valor, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Receber111Valor")> _
        Public Property Receber111Valor() As Double
            Get
                ' NULL reads as 0R. Check Receber111ValorHasValue when NULL must differ from zero.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.Receber111Valor)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Receber111Valor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Receber111ValorHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Receber111Valor).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False writes NULL. True fills in 0 only when empty.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.Receber111Valor)
                If Not value Then
                    SetColumnValue(Columns.Receber111Valor, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Receber111Valor, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Abonos242Valor")> _
        Public Property Abonos242Valor() As Double
            Get
                ' NULL reads as 0R.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.Abonos242Valor)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                ' As with the other amount setters, a NaN or infinite Double is not filtered here
                ' and goes to SetColumnValue as it is.
                SetColumnValue(Columns.Abonos242Valor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Abonos242ValorHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Abonos242Valor).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False clears to NULL. True sets 0 only if the amount is missing.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.Abonos242Valor)
                If Not value Then
                    SetColumnValue(Columns.Abonos242Valor, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Abonos242Valor, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Descontos242Valor")> _
        Public Property Descontos242Valor() As Double
            Get
                ' NULL reads as 0R. Use Descontos242ValorHasValue to tell the two apart.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.Descontos242Valor)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Descontos242Valor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Descontos242ValorHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Descontos242Valor).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False writes NULL. True fills 0 only into a NULL column.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.Descontos242Valor)
                If Not value Then
                    SetColumnValue(Columns.Descontos242Valor, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Descontos242Valor, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Receber242Valor")> _
        Public Property Receber242Valor() As Double
            Get
                ' NULL reads as 0R.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.Receber242Valor)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                ' Receber242Valor is written on its own. Changing Abonos242Valor or
                ' Descontos242Valor afterwards does not update it.
                SetColumnValue(Columns.Receber242Valor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Receber242ValorHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Receber242Valor).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False clears to NULL. True writes 0 only when no amount is stored.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.Receber242Valor)
                If Not value Then
                    SetColumnValue(Columns.Receber242Valor, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Receber242Valor, 0)
                End If
            End Set
        End Property

        <XmlAttribute("AbonosValor")> _
        Public Property AbonosValor() As Double
            Get
                ' NULL reads as 0R, the same as a stored zero.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.AbonosValor)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                ' AbonosValor is set on its own; the class does not sum the 111, 242 and 123 Valor
                ' columns into it.
                SetColumnValue(Columns.AbonosValor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AbonosValorHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.AbonosValor).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False writes NULL. True fills in 0 only if the column is NULL.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.AbonosValor)
                If Not value Then
                    SetColumnValue(Columns.AbonosValor, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.AbonosValor, 0)
                End If
            End Set
        End Property

        <XmlAttribute("DescontosValor")> _
        Public Property DescontosValor() As Double
            Get
                ' NULL reads as 0R. Check DescontosValorHasValue before treating 0 as real.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.DescontosValor)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.DescontosValor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DescontosValorHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.DescontosValor).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False clears to NULL. True writes 0 only when empty.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.DescontosValor)
                If Not value Then
                    SetColumnValue(Columns.DescontosValor, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.DescontosValor, 0)
                End If
            End Set
        End Property

        <XmlAttribute("ReceberValor")> _
        Public Property ReceberValor() As Double
            Get
                ' NULL reads as 0R.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.ReceberValor)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ReceberValor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ReceberValorHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.ReceberValor).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False writes NULL. True fills in 0 only when the amount is missing.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.ReceberValor)
                If Not value Then
                    SetColumnValue(Columns.ReceberValor, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.ReceberValor, 0)
                End If
            End Set
        End Property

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
        ''' XML serialization goes through this getter, so a NULL CreatedOn is written to XML as the
        ''' 1900 fallback and read back as a real date.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' NULL reads as 1 January 1900, the same value the HasValue setter writes. A
                ' stored 1900-01-01 therefore looks like NULL unless CreatedOnHasValue is checked.
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                Return If(result.HasValue, result.Value, New System.DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                ' The setter takes a non-nullable DateTime, so it cannot clear the column.
                ' CreatedOnHasValue = False is the way to store NULL.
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

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False clears the date to NULL. True fills in 1 January 1900 only when the column
                ' is NULL and keeps any stored date.
                Dim c As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not c.HasValue Then
                    ' After this, CreatedOn reads the 1900 fallback and CreatedOnHasValue reads
                    ' True, so neither property can tell the filler from a date that was actually
                    ' entered.
                    SetColumnValue(Columns.CreatedOn, New System.DateTime(1900, 1, 1))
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
                ' NULL reads as 1 January 1900. Use ModifiedOnHasValue to tell a missing date from
                ' that value.
                Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                Return If(result.HasValue, result.Value, New System.DateTime(1900, 1, 1))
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

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False writes NULL. True sets 1 January 1900 only when no date is stored.
                Dim c As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New System.DateTime(1900, 1, 1))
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

        <XmlAttribute("Abonos123ValorInicial")> _
        Public Property Abonos123ValorInicial() As Double
            Get
                ' NULL reads as 0R, like the other amount groups.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.Abonos123ValorInicial)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                ' Stored as given, like the other ValorInicial setters. Abonos123Valor is a
                ' separate column and is not changed by this.
                SetColumnValue(Columns.Abonos123ValorInicial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Abonos123ValorInicialHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Abonos123ValorInicial).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False clears to NULL. True fills in 0 only when the column is NULL.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.Abonos123ValorInicial)
                If Not value Then
                    SetColumnValue(Columns.Abonos123ValorInicial, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Abonos123ValorInicial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Descontos123ValorInicial")> _
        Public Property Descontos123ValorInicial() As Double
            Get
                ' NULL reads as 0R. Check Descontos123ValorInicialHasValue when a missing value
                ' matters.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.Descontos123ValorInicial)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Descontos123ValorInicial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Descontos123ValorInicialHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Descontos123ValorInicial).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False writes NULL. True writes 0 only into an empty column.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.Descontos123ValorInicial)
                If Not value Then
                    SetColumnValue(Columns.Descontos123ValorInicial, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Descontos123ValorInicial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Receber123ValorInicial")> _
        Public Property Receber123ValorInicial() As Double
            Get
                ' NULL reads as 0R.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.Receber123ValorInicial)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Receber123ValorInicial, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Receber123ValorInicialHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Receber123ValorInicial).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False clears to NULL. True sets 0 only when no amount is stored.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.Receber123ValorInicial)
                If Not value Then
                    SetColumnValue(Columns.Receber123ValorInicial, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Receber123ValorInicial, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Abonos123Valor")> _
        Public Property Abonos123Valor() As Double
            Get
                ' NULL reads as 0R. Use Abonos123ValorHasValue to tell it from zero.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.Abonos123Valor)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Abonos123Valor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Abonos123ValorHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Abonos123Valor).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False writes NULL. True fills in 0 only when the amount is NULL.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.Abonos123Valor)
                If Not value Then
                    SetColumnValue(Columns.Abonos123Valor, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Abonos123Valor, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Descontos123Valor")> _
        Public Property Descontos123Valor() As Double
            Get
                ' NULL reads as 0R.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.Descontos123Valor)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Descontos123Valor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Descontos123ValorHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Descontos123Valor).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False clears to NULL. True writes 0 only if the column is empty.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.Descontos123Valor)
                If Not value Then
                    SetColumnValue(Columns.Descontos123Valor, Nothing)
                ElseIf value And Not c.HasValue Then
                    SetColumnValue(Columns.Descontos123Valor, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Receber123Valor")> _
        Public Property Receber123Valor() As Double
            Get
                ' NULL reads as 0R. Check Receber123ValorHasValue when NULL must differ from zero.
                Dim result As Double? = GetColumnValue(Of Double?)(Columns.Receber123Valor)
                Return If(result.HasValue, result.Value, 0R)
            End Get
            Set(ByVal value As Double)
                ' Receber123Valor is the last column in the schema and the last argument of Insert
                ' and Update.
                SetColumnValue(Columns.Receber123Valor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Receber123ValorHasValue() As Boolean
            Get
                If GetColumnValue(Of Double?)(Columns.Receber123Valor).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get

            Set(ByVal value As Boolean) 'Se usar ?=true na pagina
                ' False writes NULL. True fills in 0 only when no value is stored.
                Dim c As Double? = GetColumnValue(Of Double?)(Columns.Receber123Valor)
                If Not value Then
                    SetColumnValue(Columns.Receber123Valor, Nothing)
                ElseIf value And Not c.HasValue Then
                    ' All the HasValue setters follow the same rule: False clears to NULL, and
                    ' True fills in a value only over NULL. They differ only in the column and the
                    ' filler, which is 0 for numbers and the 1900 date for CreatedOn and
                    ' ModifiedOn.
                    SetColumnValue(Columns.Receber123Valor, 0)
                End If
            End Set
        End Property


#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Builds and saves a new row from the arguments. The key is not a parameter because the
        ''' column is auto-increment and the database assigns it. The numeric parameters are not
        ''' nullable, so a nullable column given 0 stores 0, not NULL.
        ''' </summary>
        Public Shared Sub Insert(ByVal varTipoLog As String, ByVal varFk_Escola As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varFk_FicheiroBanco As Integer, ByVal varFk_FicheiroBancoValores As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeFuncionario As String,
                                      ByVal varNumeroProcesso As Integer, ByVal varNif As String, ByVal varNib As String, ByVal varAbonos111ValorInicial As Double, ByVal varDescontos111ValorInicial As Double, ByVal varReceber111ValorInicial As Double, ByVal varAbonos242ValorInicial As Double, ByVal varDescontos242ValorInicial As Double, ByVal varReceber242ValorInicial As Double, ByVal varAbonosValorInicial As Double, ByVal varDescontosValorInicial As Double, ByVal varReceberValorInicial As Double, ByVal varAbonos111Valor As Double, ByVal varDescontos111Valor As Double, ByVal varReceber111Valor As Double, ByVal varAbonos242Valor As Double, ByVal varDescontos242Valor As Double, ByVal varReceber242Valor As Double, ByVal varAbonosValor As Double, ByVal varDescontosValor As Double, ByVal varReceberValor As Double, ByVal varUtilizador As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varAbonos123ValorInicial As Double, ByVal varDescontos123ValorInicial As Double, ByVal varReceber123ValorInicial As Double, ByVal varAbonos123Valor As Double, ByVal varDescontos123Valor As Double, ByVal varReceber123Valor As Double)
            ' Insert takes 40 arguments, one for each column except the key. It starts from the
            ' parameterless constructor, so the record is already marked new and defaulted before
            ' the assignments below overwrite every non-key column.
            Dim item As New FicheiroBancoValoresLOG()

            ' String arguments go in unchanged, so Nothing passed as varTipoLog leaves the column
            ' NULL, unlike the numeric arguments that follow.
            item.TipoLog = varTipoLog

            item.Fk_Escola = varFk_Escola

            ' Ano and Mes are written as given, so 0 or 13 passes through Insert the same way it
            ' passes through the setters.
            item.Ano = varAno

            item.Mes = varMes

            item.Fk_FicheiroBanco = varFk_FicheiroBanco

            item.Fk_FicheiroBancoValores = varFk_FicheiroBancoValores

            ' A caller with no employee number still has to pass an Integer here. Passing 0 stores
            ' 0, and FK_PessoalHasValue reads True afterwards.
            item.Fk_Pessoal = varFk_Pessoal

            item.NomeFuncionario = varNomeFuncionario

            item.NumeroProcesso = varNumeroProcesso

            ' NIF and NIB go in as strings, so their leading zeros survive Insert, unlike
            ' NumeroProcesso just above.
            item.Nif = varNif

            item.Nib = varNib

            ' Amounts are written exactly as passed. For example, 100.5, 20.25 and 0 for the three
            ' 111 ValorInicial arguments are saved as those three values, because Insert computes
            ' no totals.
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

            ' varUtilizador fills the Utilizador column. It is not the name handed to Save below,
            ' which comes from the request or the thread.
            item.Utilizador = varUtilizador

            ' The caller supplies CreatedOn and ModifiedOn, and the shown code does not read the
            ' clock for them. A DateTime.MinValue passed in is passed on as that value rather than
            ' as NULL.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The 123 arguments come last in the parameter list, matching their place at the end
            ' of the schema, so positional calls must list them after varModifiedBy.
            item.Abonos123ValorInicial = varAbonos123ValorInicial

            item.Descontos123ValorInicial = varDescontos123ValorInicial

            item.Receber123ValorInicial = varReceber123ValorInicial

            item.Abonos123Valor = varAbonos123Valor

            item.Descontos123Valor = varDescontos123Valor

            ' Last assignment. Every column but the key has now been set from the arguments, and
            ' the record is still marked new, so the Save below adds a row.
            item.Receber123Valor = varReceber123Valor

            ' HttpContext.Current is Nothing outside a web request, for example on a background
            ' thread, so the user name then comes from the thread principal. The name passed to
            ' Save is the acting user for this row.
            If Not HttpContext.Current Is Nothing Then
                ' The name comes from the authenticated user of the current request, so the same
                ' Insert call hands Save a different user name for each signed-in user.
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                ' Outside a request the name is that of the principal attached to the current
                ' thread, which depends on how the running process set that principal.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites every column of the row identified by varPk_FicheiroBancoValorLOG with the
        ''' arguments given. The numeric and date parameters are not nullable, so a column cannot be
        ''' set back to NULL here, and passing 0 writes 0.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_FicheiroBancoValorLOG As Integer, ByVal varTipoLog As String, ByVal varFk_Escola As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varFk_FicheiroBanco As Integer, ByVal varFk_FicheiroBancoValores As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeFuncionario As String,
                                      ByVal varNumeroProcesso As Integer, ByVal varNif As String, ByVal varNib As String, ByVal varAbonos111ValorInicial As Double, ByVal varDescontos111ValorInicial As Double, ByVal varReceber111ValorInicial As Double, ByVal varAbonos242ValorInicial As Double, ByVal varDescontos242ValorInicial As Double, ByVal varReceber242ValorInicial As Double, ByVal varAbonosValorInicial As Double, ByVal varDescontosValorInicial As Double, ByVal varReceberValorInicial As Double, ByVal varAbonos111Valor As Double, ByVal varDescontos111Valor As Double, ByVal varReceber111Valor As Double, ByVal varAbonos242Valor As Double, ByVal varDescontos242Valor As Double, ByVal varReceber242Valor As Double, ByVal varAbonosValor As Double, ByVal varDescontosValor As Double, ByVal varReceberValor As Double, ByVal varUtilizador As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varAbonos123ValorInicial As Double, ByVal varDescontos123ValorInicial As Double, ByVal varReceber123ValorInicial As Double, ByVal varAbonos123Valor As Double, ByVal varDescontos123Valor As Double, ByVal varReceber123Valor As Double)
            ' Update takes 41 arguments: the key plus one for each other column. It starts from
            ' the same defaulted, new record as Insert, and only the assignments below and the
            ' IsNew change decide what Save sends.
            Dim item As New FicheiroBancoValoresLOG()

            ' The key only selects the row to update. It is set on a blank record, so nothing is
            ' read from the database first, and any column not listed here would keep the blank
            ' record's value.
            item.Pk_FicheiroBancoValorLOG = varPk_FicheiroBancoValorLOG

            ' Every column is assigned, including those a caller may not mean to change, so the
            ' caller must pass back the current values of the columns it wants to keep.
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

            ' To change one amount the caller still passes every other amount. For example,
            ' sending 0 for Descontos111ValorInicial because it was not needed overwrites a stored
            ' 20.25 with 0.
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

            ' CreatedOn is overwritten like any other column, so an Update call changes the row's
            ' creation time unless the caller passes back the stored value.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            ' ModifiedOn is taken from the argument, so the caller decides the modification time
            ' this call records.
            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.Abonos123ValorInicial = varAbonos123ValorInicial

            item.Descontos123ValorInicial = varDescontos123ValorInicial

            item.Receber123ValorInicial = varReceber123ValorInicial

            item.Abonos123Valor = varAbonos123Valor

            item.Descontos123Valor = varDescontos123Valor

            ' These assignments are independent setters, so their order does not affect what is
            ' saved. What matters is that all of them run before Save.
            item.Receber123Valor = varReceber123Valor

            ' New() marked the item as new. Clearing IsNew makes Save update the row whose key was
            ' set above instead of inserting another one. Without this line every call would add a
            ' record.
            item.IsNew = False
            ' Same user lookup as in Insert: the request user when there is an HTTP context,
            ' otherwise the thread principal.
            If Not HttpContext.Current Is Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Schema Accessors"

        ''' <summary>
        ''' Every ...Column accessor below reads Schema.Columns by position, so each index must
        ''' match the order of the schema.Columns.Add calls in GetTableSchema. If a column is moved
        ''' or inserted there, every later accessor points at the wrong column and nothing raises an
        ''' error.
        ''' </summary>
        Public Shared ReadOnly Property Pk_FicheiroBancoValorLOGColumn() As TableSchema.TableColumn
            Get
                ' Index 0 is the key because it is the first column added.
                Return Schema.Columns(0)
            End Get
        End Property

        ''' <summary>
        ''' Returns the TableColumn itself, not a value. It carries the name, DbType, MaxLength and
        ''' flags set in GetTableSchema, for code that builds queries.
        ''' </summary>
        Public Shared ReadOnly Property TipoLogColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                ' Index 2 because FK_Escola is the third Add, after the key and TipoLog.
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
            Get
                ' Mes at 4 follows Ano at 3, mirroring the Add order of year and then month.
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_FicheiroBancoColumn() As TableSchema.TableColumn
            Get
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
                ' 7 is FK_Pessoal's position: key 0, TipoLog 1, FK_Escola 2, Ano 3, Mes 4,
                ' FK_FicheiroBanco 5, FK_FicheiroBancoValores 6.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property NomeFuncionarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroProcessoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
            Get
                ' NIF at 10 follows NumeroProcesso at 9. Swapping those two Add calls would make
                ' NifColumn return the Int32 column while the code still compiles and runs.
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property NibColumn() As TableSchema.TableColumn
            Get
                ' NIB at 11 closes the run of identity and text columns from 1 to 11.
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property Abonos111ValorInicialColumn() As TableSchema.TableColumn
            Get
                ' The first amount is index 12: the key (0) and eleven identity and text columns
                ' (1 to 11) come before it.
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
                ' 12 to 14 hold the 111 trio, so the 242 trio starts at 15. Each trio runs Abonos,
                ' Descontos, Receber.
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
                ' The unnumbered trio follows at 18 to 20, after the 242 trio at 15 to 17.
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
                ' The Valor block repeats the ValorInicial block nine places later:
                ' Abonos111ValorInicial is 12, so Abonos111Valor is 21.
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
                ' Abonos242Valor at 24 is Abonos242ValorInicial at 15 plus the same nine.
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
                ' 29 is the last of the eighteen amounts. ReceberValor sits nine places after
                ' ReceberValorInicial at 20.
                Return Schema.Columns(29)
            End Get
        End Property

        ''' <summary>
        ''' Utilizador sits at 30, right after the eighteen amounts at 12 to 29 and before the audit
        ''' columns at 31 to 34.
        ''' </summary>
        Public Shared ReadOnly Property UtilizadorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(30)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' CreatedOn at 31 starts the audit block, which runs CreatedOn, CreatedBy,
                ' ModifiedOn and ModifiedBy up to 34.
                Return Schema.Columns(31)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(32)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(33)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' ModifiedBy at 34 is the last column before the 123 group.
                Return Schema.Columns(34)
            End Get
        End Property

        ''' <summary>
        ''' Index 35 comes from the Add order. The 123 group is added after ModifiedBy (34), not
        ''' next to the 111 and 242 groups, so its accessors are 35 to 40 even though the values
        ''' belong with the other amounts.
        ''' </summary>
        Public Shared ReadOnly Property Abonos123ValorInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(35)
            End Get
        End Property

        Public Shared ReadOnly Property Descontos123ValorInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(36)
            End Get
        End Property

        Public Shared ReadOnly Property Receber123ValorInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(37)
            End Get
        End Property

        Public Shared ReadOnly Property Abonos123ValorColumn() As TableSchema.TableColumn
            Get
                ' Abonos123Valor at 38 is only three places after Abonos123ValorInicial at 35, not
                ' nine, because the 123 group lists its three ValorInicial columns and then its
                ' three Valor columns.
                Return Schema.Columns(38)
            End Get
        End Property

        Public Shared ReadOnly Property Descontos123ValorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(39)
            End Get
        End Property

        Public Shared ReadOnly Property Receber123ValorColumn() As TableSchema.TableColumn
            Get
                ' 40 is the last index. Schema.Columns holds 41 columns, numbered 0 to 40, so any
                ' index above 40 is out of range.
                Return Schema.Columns(40)
            End Get
        End Property

#End Region

    End Class

End Namespace
