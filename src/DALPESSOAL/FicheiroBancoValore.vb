Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL

#Region "ActiveRecord"


''' <summary>
''' One row of the FicheiroBancoValores table in the SubSonicProviderInovarPessoal database. Each
''' money heading (111, 242, 123 and the unnumbered total) has a matching Abonos, Descontos and
''' Receber column. Every column except the primary key may be null.
''' </summary>
<System.Serializable()> _
Public Class FicheiroBancoValore
    Inherits ActiveRecord(Of FicheiroBancoValore)
#Region ".ctors and Default Settings"
    ''' <summary>
    ''' Applies the class defaults and marks the object new, so the first Save inserts a row.
    ''' </summary>
    Public Sub New()
        ' Every constructor starts here. Insert and Update both build their object through this
        ' parameterless constructor, and Insert then assigns every column except the key. So after
        ' Insert's assignments, only the key can still hold a value that came from SetDefaults.
        SetSQLProps()
        ' Defaults go in before MarkNew. The object therefore starts out new with its default
        ' values already set, and those are the values a Save with no further assignments would
        ' insert.
        InitSetDefaults()
        ' Update later turns this state off with IsNew = False, while Insert keeps it. That is why
        ' one constructor can serve both methods.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike New(), this skips SetDefaults. With False, no defaults are applied at all, and the
    ''' columns start unset until assigned.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        ' Same first step as every other constructor. On this path it also comes before
        ' ForceDefaults, which needs the table's column list to exist.
        SetSQLProps()
        ' ForceDefaults takes the defaults from the database schema, not from SetDefaults.
        If useDatabaseDefaults Then
            ' Only this branch gives the object any default values. With False the constructor
            ' goes straight to MarkNew, and every column stays unset until a property is assigned.
            ForceDefaults()
        End If
        ' Both branches end here, so Save on an object built this way inserts, whichever flag was
        ' passed.
        MarkNew()
    End Sub

    ''' <summary>
    ''' This wrapper keeps every constructor that wants class defaults on the same call.
    ''' </summary>
    Private Sub InitSetDefaults()
        ' Three constructors call this: the parameterless one, the key one and the column-value
        ' one. The two load constructors call it before loading, so a loaded column replaces its
        ' default.
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are set before the load, so any column the load does not fill keeps its default.
    ''' The object is not marked new here.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        ' keyID is typed Object, so no type check happens at compile time. The key column is
        ' declared Int32 in GetTableSchema, so an Integer is the value that matches it.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column. Pass a database column name, ideally one of the Columns
    ''' constants, not a property name.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' For example, New(Columns.NumeroProcesso, 42) loads by the NumeroProcesso column. Passing
        ' the property name "Nif" instead of Columns.Nif ("NIF") names no column in the schema.
        ' Which row loads when several rows share the value is decided inside LoadByParam, not
        ' here.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Must run before any default or load in a constructor, because both need the table schema to
    ''' exist.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' GetTableSchema checks its own guard, so every call after the first is only a flag check.
        ' Calling this from each constructor and from Schema therefore does not rebuild the table
        ' description.
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on first use, so shared members like CreateQuery and the typed columns
    ''' work without an instance.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' A Nothing BaseSchema means GetTableSchema has not yet assigned the table in this
            ' AppDomain. This is the path taken when CreateQuery or a typed column property runs
            ' before any constructor has.
            If BaseSchema Is Nothing Then
                ' GetTableSchema assigns BaseSchema inside its guarded block, just before
                ' registering the table with the provider.
                SetSQLProps()
            End If
            ' Every caller receives the same shared Table instance, so all typed column properties
            ' index into one column list.
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Runs once per AppDomain because of the IsSchemaInitialized guard. Changes to the column list
    ''' only take effect after a restart.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' Only the code inside this If is guarded. Anything added after End If runs on every
        ' constructor call.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("FicheiroBancoValores", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            ' The order of Columns.Add below fixes each column's index. The typed column
            ' properties read Schema.Columns(n) by position, so inserting or reordering a column
            ' shifts every later index.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            ' The owner is fixed to dbo here, and the table name and provider name in the Table
            ' constructor above are fixed the same way. A move to another owner or provider needs
            ' changes in this method and in the registration call below.
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPk_FicheiroBancoValor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' This string must equal Columns.Pk_FicheiroBancoValor, which the Pk property passes
            ' to GetColumnValue and SetColumnValue. Both spell the prefix PK_ in upper case.
            colvarPk_FicheiroBancoValor.ColumnName = "PK_FicheiroBancoValor"
            ' Int32 matches the Integer type of the Pk property and of the key parameter of
            ' Update.
            colvarPk_FicheiroBancoValor.DataType = DbType.Int32
            ' Every fixed-size column in this schema uses MaxLength 0. Only the AnsiString columns
            ' carry a real length, which is 255, 50 or 100.
            colvarPk_FicheiroBancoValor.MaxLength = 0
            ' The database assigns this value on insert. Any value set before an insert is not the
            ' one that ends up stored.
            colvarPk_FicheiroBancoValor.AutoIncrement = True
            ' Because the key is non-nullable, the Pk getter reads a plain Integer and the key has
            ' no HasValue companion property.
            colvarPk_FicheiroBancoValor.IsNullable = False
            ' This is the only column with IsPrimaryKey True. It is the column Update fills with
            ' varPk_FicheiroBancoValor to pick the row that changes.
            colvarPk_FicheiroBancoValor.IsPrimaryKey = True
            colvarPk_FicheiroBancoValor.IsForeignKey = False
            colvarPk_FicheiroBancoValor.IsReadOnly = False
            ' Added first, so it sits at index 0, which Pk_FicheiroBancoValorColumn reads.
            schemaTable.Columns.Add(colvarPk_FicheiroBancoValor)

            Dim colvarFk_FicheiroBanco As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Spelled FK_ in upper case, matching Columns.Fk_FicheiroBanco, while the property
            ' name uses Fk_.
            colvarFk_FicheiroBanco.ColumnName = "FK_FicheiroBanco"
            colvarFk_FicheiroBanco.DataType = DbType.Int32
            colvarFk_FicheiroBanco.MaxLength = 0
            colvarFk_FicheiroBanco.AutoIncrement = False
            ' The column is nullable, but the Integer property reads null as 0. Use
            ' Fk_FicheiroBancoHasValue to tell a real 0 from no value.
            colvarFk_FicheiroBanco.IsNullable = True
            colvarFk_FicheiroBanco.IsPrimaryKey = False
            ' IsForeignKey is False for both FK_ columns, so this schema records no link from
            ' either one to another table.
            colvarFk_FicheiroBanco.IsForeignKey = False
            colvarFk_FicheiroBanco.IsReadOnly = False
            ' Index 1, read by Fk_FicheiroBancoColumn.
            schemaTable.Columns.Add(colvarFk_FicheiroBanco)

            Dim colvarFk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_Pessoal.ColumnName = "FK_Pessoal"
            colvarFk_Pessoal.DataType = DbType.Int32
            colvarFk_Pessoal.MaxLength = 0
            colvarFk_Pessoal.AutoIncrement = False
            ' Nullable like FK_FicheiroBanco, so the Fk_Pessoal property reads null as 0, and
            ' Fk_PessoalHasValue is the way to tell null from a stored 0.
            colvarFk_Pessoal.IsNullable = True
            colvarFk_Pessoal.IsPrimaryKey = False
            colvarFk_Pessoal.IsForeignKey = False
            colvarFk_Pessoal.IsReadOnly = False
            ' Index 2, read by Fk_PessoalColumn.
            schemaTable.Columns.Add(colvarFk_Pessoal)

            Dim colvarNomeFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNomeFuncionario.ColumnName = "NomeFuncionario"
            ' AnsiString maps to non-Unicode text, so the name passes through the database code
            ' page. MaxLength 255 is the declared limit.
            colvarNomeFuncionario.DataType = DbType.AnsiString
            ' Index 3. CreatedBy and ModifiedBy share this AnsiString type and the same 255 limit.
            colvarNomeFuncionario.MaxLength = 255
            colvarNomeFuncionario.AutoIncrement = False
            colvarNomeFuncionario.IsNullable = True
            colvarNomeFuncionario.IsPrimaryKey = False
            colvarNomeFuncionario.IsForeignKey = False
            colvarNomeFuncionario.IsReadOnly = False
            schemaTable.Columns.Add(colvarNomeFuncionario)

            Dim colvarNumeroProcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumeroProcesso.ColumnName = "NumeroProcesso"
            ' Unlike NIF and NIB, this number is declared Int32, so the column holds whole numbers
            ' only. It sits at index 4.
            colvarNumeroProcesso.DataType = DbType.Int32
            colvarNumeroProcesso.MaxLength = 0
            colvarNumeroProcesso.AutoIncrement = False
            colvarNumeroProcesso.IsNullable = True
            colvarNumeroProcesso.IsPrimaryKey = False
            colvarNumeroProcesso.IsForeignKey = False
            colvarNumeroProcesso.IsReadOnly = False
            schemaTable.Columns.Add(colvarNumeroProcesso)

            Dim colvarNif As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' The column name is in capitals, while the property and its XML attribute use Nif. It
            ' sits at index 5.
            colvarNif.ColumnName = "NIF"
            colvarNif.DataType = DbType.AnsiString
            ' NIF and NIB are kept as text capped at 50, so leading zeros survive.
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
            ' NIB has the same 50-character cap as NIF and sits at index 6.
            colvarNib.MaxLength = 50
            colvarNib.AutoIncrement = False
            colvarNib.IsNullable = True
            colvarNib.IsPrimaryKey = False
            colvarNib.IsForeignKey = False
            colvarNib.IsReadOnly = False
            schemaTable.Columns.Add(colvarNib)

            Dim colvarAbonos111Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' First of the nine money columns declared from index 7 to 15: the 111 heading, the
            ' 242 heading, then the unnumbered total. The three 123 columns come after the audit
            ' columns.
            colvarAbonos111Valor.ColumnName = "Abonos111Valor"
            ' Money is stored as Double. Each heading's Abonos, Descontos and Receber columns are
            ' independent, and nothing in this class computes one from the others.
            colvarAbonos111Valor.DataType = DbType.Double
            colvarAbonos111Valor.MaxLength = 0
            colvarAbonos111Valor.AutoIncrement = False
            ' Nullable, so the Abonos111Valor property reads null as 0.0, and
            ' Abonos111ValorHasValue reports whether the column holds a value.
            colvarAbonos111Valor.IsNullable = True
            colvarAbonos111Valor.IsPrimaryKey = False
            colvarAbonos111Valor.IsForeignKey = False
            colvarAbonos111Valor.IsReadOnly = False
            schemaTable.Columns.Add(colvarAbonos111Valor)

            Dim colvarDescontos111Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 8, the middle entry of the 111 heading.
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
            ' Index 9, which completes the 111 heading.
            colvarReceber111Valor.ColumnName = "Receber111Valor"
            colvarReceber111Valor.DataType = DbType.Double
            colvarReceber111Valor.MaxLength = 0
            colvarReceber111Valor.AutoIncrement = False
            colvarReceber111Valor.IsNullable = True
            colvarReceber111Valor.IsPrimaryKey = False
            colvarReceber111Valor.IsForeignKey = False
            colvarReceber111Valor.IsReadOnly = False
            schemaTable.Columns.Add(colvarReceber111Valor)

            Dim colvarAbonos242Valor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' The 242 heading keeps the same Abonos, Descontos, Receber order at indexes 10 to 12.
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

            Dim colvarAbonosValor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' The unnumbered total trio sits at indexes 13 to 15. It is declared with the same
            ' Double and nullable settings as each numbered heading.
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

            Dim colvarRegistoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 16. AlteracaoManual at index 26 is the other Boolean flag and is declared the
            ' same way.
            colvarRegistoManual.ColumnName = "RegistoManual"
            ' The manual-entry flag is a nullable Boolean. The property reads null as False.
            colvarRegistoManual.DataType = DbType.Boolean
            colvarRegistoManual.MaxLength = 0
            colvarRegistoManual.AutoIncrement = False
            colvarRegistoManual.IsNullable = True
            colvarRegistoManual.IsPrimaryKey = False
            colvarRegistoManual.IsForeignKey = False
            colvarRegistoManual.IsReadOnly = False
            schemaTable.Columns.Add(colvarRegistoManual)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' The audit columns take indexes 17 to 20, in the order CreatedOn, CreatedBy,
            ' ModifiedOn, ModifiedBy.
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' The property reads a null date as 1900-01-01, so that date and "never set" look the
            ' same unless CreatedOnHasValue is checked.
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
            ' 255 characters, the same cap as NomeFuncionario and ModifiedBy.
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            ' ModifiedOn is declared like CreatedOn, and its property also reads null as
            ' 1900-01-01.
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
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            ' The 123 heading, IBAN, BICSWIFT and AlteracaoManual come after the audit columns.
            ' They therefore sit at indexes 21 to 26, not beside the other headings; for example,
            ' Abonos123ValorColumn is Schema.Columns(21).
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
            ' Index 22, the middle entry of the 123 heading.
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
            ' Index 23, which completes the 123 heading.
            colvarReceber123Valor.ColumnName = "Receber123Valor"
            colvarReceber123Valor.DataType = DbType.Double
            colvarReceber123Valor.MaxLength = 0
            colvarReceber123Valor.AutoIncrement = False
            colvarReceber123Valor.IsNullable = True
            colvarReceber123Valor.IsPrimaryKey = False
            colvarReceber123Valor.IsForeignKey = False
            colvarReceber123Valor.IsReadOnly = False
            schemaTable.Columns.Add(colvarReceber123Valor)

            Dim colvarIban As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 24, read by IbanColumn.
            colvarIban.ColumnName = "IBAN"
            colvarIban.DataType = DbType.AnsiString
            ' IBAN allows 255 characters, while NIB is capped at 50.
            colvarIban.MaxLength = 255
            colvarIban.AutoIncrement = False
            colvarIban.IsNullable = True
            colvarIban.IsPrimaryKey = False
            colvarIban.IsForeignKey = False
            colvarIban.IsReadOnly = False
            schemaTable.Columns.Add(colvarIban)

            Dim colvarBicswift As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarBicswift.ColumnName = "BICSWIFT"
            colvarBicswift.DataType = DbType.AnsiString
            ' BICSWIFT allows 100 characters, between NIB's 50 and IBAN's 255. It sits at index
            ' 25.
            colvarBicswift.MaxLength = 100
            colvarBicswift.AutoIncrement = False
            colvarBicswift.IsNullable = True
            colvarBicswift.IsPrimaryKey = False
            colvarBicswift.IsForeignKey = False
            colvarBicswift.IsReadOnly = False
            schemaTable.Columns.Add(colvarBicswift)

            Dim colvarAlteracaoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Index 26, the last column, read by AlteracaoManualColumn.
            colvarAlteracaoManual.ColumnName = "AlteracaoManual"
            colvarAlteracaoManual.DataType = DbType.Boolean
            colvarAlteracaoManual.MaxLength = 0
            colvarAlteracaoManual.AutoIncrement = False
            colvarAlteracaoManual.IsNullable = True
            colvarAlteracaoManual.IsPrimaryKey = False
            colvarAlteracaoManual.IsForeignKey = False
            colvarAlteracaoManual.IsReadOnly = False
            ' After this Add the collection holds 27 columns, at indexes 0 to 26. A column added
            ' after this point takes index 27 and also needs its own property, typed column
            ' property and Columns entry.
            schemaTable.Columns.Add(colvarAlteracaoManual)


            ' BaseSchema must be set before the provider registration. The provider name and table
            ' name here must match the ones used when the table was created above, or queries by
            ' table name will not find this schema.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("FicheiroBancoValores", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Each call returns a new Query over the shared schema, so filters added to one query do not
    ''' leak into another.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Using Schema rather than BaseSchema means a query can be created before any instance
        ' exists, with the schema built on demand.
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' The XML attribute names follow the property names (Pk_, Nif, Iban), not the database column
    ''' names (PK_, NIF, IBAN).
    ''' </summary>
    <XmlAttribute("Pk_FicheiroBancoValor")>
    Public Property Pk_FicheiroBancoValor() As Integer
        Get
            ' Read as a plain Integer because the key column is not nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroBancoValor)
        End Get
        Set(ByVal value As Integer)
            ' Update relies on this setter to pick the row. Insert never calls it, so an inserted
            ' row's key is whatever the database assigns.
            SetColumnValue(Columns.Pk_FicheiroBancoValor, value)
        End Set
    End Property

    ''' <summary>
    ''' The XML attribute name equals the property name here, as it does for every serialized
    ''' property in this class.
    ''' </summary>
    <XmlAttribute("Fk_FicheiroBanco")>
    Public Property Fk_FicheiroBanco() As Integer
        Get
            ' A null foreign key reads as 0. Any code that treats 0 as "no file" depends on this
            ' default.
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FicheiroBanco).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            ' Any assignment, 0 included, leaves the column non-null. After Fk_FicheiroBanco = 0,
            ' Fk_FicheiroBancoHasValue reads True.
            SetColumnValue(Columns.Fk_FicheiroBanco, value)
        End Set
    End Property

    ''' <summary>
    ''' The HasValue properties are excluded from XML. After an XML round trip, a null column comes
    ''' back as 0, False or 1900-01-01, which is a stored value, and HasValue then reports True.
    ''' </summary>
    <XmlIgnore()>
    Public Property Fk_FicheiroBancoHasValue() As Boolean
        Get
            ' Example: a loaded row whose FK_FicheiroBanco is null gives Fk_FicheiroBanco 0 and
            ' False here. After Fk_FicheiroBanco = 0, the property still reads 0 but this reads
            ' True.
            Return (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FicheiroBanco)) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' The current value is read first, so setting True keeps an existing value instead of
            ' overwriting it.
            Dim varValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_FicheiroBanco)
            ' Setting True when the column already holds 7 matches neither branch, so 7 stays.
            ' Only False, or True on a null column, leads to a write.
            If Not value Then
                ' Setting False stores null, whatever value was there.
                SetColumnValue(Columns.Fk_FicheiroBanco, Nothing)
            ElseIf value AndAlso varValue Is Nothing Then
                ' Setting True on a null column stores 0, so the column becomes non-null with
                ' value 0.
                SetColumnValue(Columns.Fk_FicheiroBanco, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Pessoal")>
    Public Property Fk_Pessoal() As Integer
        Get
            ' Null reads as 0, the same rule as Fk_FicheiroBanco.
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            ' Any assignment makes FK_Pessoal non-null, so Fk_PessoalHasValue then reads True.
            SetColumnValue(Columns.Fk_Pessoal, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property Fk_PessoalHasValue() As Boolean
        Get
            ' Reports only whether FK_Pessoal holds a value. A stored 0 gives True.
            Return (GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal)) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim varValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Pessoal)
            ' The same three cases as Fk_FicheiroBancoHasValue. False writes null, True on a null
            ' column writes 0, and True on an existing value leaves it.
            If Not value Then
                SetColumnValue(Columns.Fk_Pessoal, Nothing)
            ElseIf value AndAlso varValue Is Nothing Then
                SetColumnValue(Columns.Fk_Pessoal, 0)
            End If
        End Set
    End Property

    <XmlAttribute("NomeFuncionario")>
    Public Property NomeFuncionario() As String
        Get
            ' String columns have no HasValue companion. A null column is seen through the string
            ' itself.
            Return GetColumnValue(Of String)(Columns.NomeFuncionario)
        End Get
        Set(ByVal value As String)
            ' The name is passed as given. This class does not trim it or check it against the 255
            ' characters declared in the schema.
            SetColumnValue(Columns.NomeFuncionario, value)
        End Set
    End Property

    <XmlAttribute("NumeroProcesso")>
    Public Property NumeroProcesso() As Integer
        Get
            ' Null reads as 0, and NumeroProcessoHasValue tells a stored 0 from null.
            Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroProcesso).GetValueOrDefault()
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.NumeroProcesso, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property NumeroProcessoHasValue() As Boolean
        Get
            Return (GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroProcesso)) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim varValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NumeroProcesso)
            ' Same rule as the other integer HasValue setters. False clears the column, and True
            ' fills a null with 0.
            If Not value Then
                SetColumnValue(Columns.NumeroProcesso, Nothing)
            ElseIf value AndAlso varValue Is Nothing Then
                SetColumnValue(Columns.NumeroProcesso, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Nif")>
    Public Property Nif() As String
        Get
            ' Returns the text as held in the column, so leading zeros and spacing come back
            ' unchanged.
            Return GetColumnValue(Of String)(Columns.Nif)
        End Get
        Set(ByVal value As String)
            ' Passed as given. This class does not check the text against the 50-character limit
            ' in the schema, and the same holds for Nib.
            SetColumnValue(Columns.Nif, value)
        End Set
    End Property

    <XmlAttribute("Nib")>
    Public Property Nib() As String
        Get
            ' Like Nif, a null NIB comes back as Nothing, since string columns have no HasValue
            ' companion.
            Return GetColumnValue(Of String)(Columns.Nib)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nib, value)
        End Set
    End Property

    <XmlAttribute("Abonos111Valor")>
    Public Property Abonos111Valor() As Double
        Get
            ' A null amount reads as 0, so a sum over these properties treats missing headings as
            ' zero.
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Abonos111Valor).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            ' Any Double assignment, 0.0 included, makes the column non-null.
            SetColumnValue(Columns.Abonos111Valor, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property Abonos111ValorHasValue() As Boolean
        Get
            ' Example: a null column gives Abonos111Valor 0.0 and False here. A stored 0.0 gives
            ' 0.0 and True.
            Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.Abonos111Valor)) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim varValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Abonos111Valor)
            ' Same three-way rule as the integer HasValue setters, with 0 written when True is set
            ' on a null column.
            If Not value Then
                SetColumnValue(Columns.Abonos111Valor, Nothing)
            ElseIf value AndAlso varValue Is Nothing Then
                SetColumnValue(Columns.Abonos111Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Descontos111Valor")>
    Public Property Descontos111Valor() As Double
        Get
            ' Null reads as 0.0, as it does for every amount property in this class.
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Descontos111Valor).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Descontos111Valor, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property Descontos111ValorHasValue() As Boolean
        Get
            Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.Descontos111Valor)) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' The value is read before the branch so that True on a column holding, say, 12.5
            ' leaves 12.5 in place.
            Dim varValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Descontos111Valor)
            If Not value Then
                SetColumnValue(Columns.Descontos111Valor, Nothing)
            ElseIf value AndAlso varValue Is Nothing Then
                SetColumnValue(Columns.Descontos111Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Receber111Valor")>
    Public Property Receber111Valor() As Double
        Get
            ' Null reads as 0.0. Receber111ValorHasValue tells a stored 0.0 from null.
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Receber111Valor).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Receber111Valor, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property Receber111ValorHasValue() As Boolean
        Get
            Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.Receber111Valor)) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim varValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Receber111Valor)
            If Not value Then
                SetColumnValue(Columns.Receber111Valor, Nothing)
            ElseIf value AndAlso varValue Is Nothing Then
                SetColumnValue(Columns.Receber111Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Abonos242Valor")>
    Public Property Abonos242Valor() As Double
        Get
            ' The 242 amounts follow the same null-as-0.0 rule as the 111 heading.
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Abonos242Valor).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Abonos242Valor, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property Abonos242ValorHasValue() As Boolean
        Get
            Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.Abonos242Valor)) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Same pattern as the 111 HasValue setters.
            Dim varValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Abonos242Valor)
            If Not value Then
                SetColumnValue(Columns.Abonos242Valor, Nothing)
            ElseIf value AndAlso varValue Is Nothing Then
                SetColumnValue(Columns.Abonos242Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Descontos242Valor")>
    Public Property Descontos242Valor() As Double
        Get
            ' Null reads as 0.0. Descontos242ValorHasValue tells the cases apart.
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Descontos242Valor).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Descontos242Valor, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property Descontos242ValorHasValue() As Boolean
        Get
            Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.Descontos242Valor)) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim varValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Descontos242Valor)
            If Not value Then
                SetColumnValue(Columns.Descontos242Valor, Nothing)
            ElseIf value AndAlso varValue Is Nothing Then
                SetColumnValue(Columns.Descontos242Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Receber242Valor")>
    Public Property Receber242Valor() As Double
        Get
            ' Null reads as 0.0, like the other two 242 amounts.
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Receber242Valor).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Receber242Valor, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property Receber242ValorHasValue() As Boolean
        Get
            Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.Receber242Valor)) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim varValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Receber242Valor)
            If Not value Then
                SetColumnValue(Columns.Receber242Valor, Nothing)
            ElseIf value AndAlso varValue Is Nothing Then
                SetColumnValue(Columns.Receber242Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("AbonosValor")>
    Public Property AbonosValor() As Double
        Get
            ' Reads null as 0.0. AbonosValorHasValue tells a stored 0.0 from null.
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.AbonosValor).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.AbonosValor, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property AbonosValorHasValue() As Boolean
        Get
            Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.AbonosValor)) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Same three-way rule: False clears, True on null writes 0, and True on a value leaves
            ' it.
            Dim varValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.AbonosValor)
            If Not value Then
                SetColumnValue(Columns.AbonosValor, Nothing)
            ElseIf value AndAlso varValue Is Nothing Then
                SetColumnValue(Columns.AbonosValor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DescontosValor")>
    Public Property DescontosValor() As Double
        Get
            ' Reads null as 0.0, like the other total columns.
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.DescontosValor).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.DescontosValor, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property DescontosValorHasValue() As Boolean
        Get
            Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.DescontosValor)) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim varValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.DescontosValor)
            If Not value Then
                SetColumnValue(Columns.DescontosValor, Nothing)
            ElseIf value AndAlso varValue Is Nothing Then
                SetColumnValue(Columns.DescontosValor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ReceberValor")>
    Public Property ReceberValor() As Double
        Get
            ' Reads null as 0.0. ReceberValorHasValue is the only way to see that the column is
            ' null.
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.ReceberValor).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ReceberValor, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property ReceberValorHasValue() As Boolean
        Get
            Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.ReceberValor)) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Same three-way rule as the other amount HasValue setters.
            Dim varValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.ReceberValor)
            If Not value Then
                SetColumnValue(Columns.ReceberValor, Nothing)
            ElseIf value AndAlso varValue Is Nothing Then
                SetColumnValue(Columns.ReceberValor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("RegistoManual")>
    Public Property RegistoManual() As Boolean
        Get
            ' A null flag reads as False, the same as an explicit False. Use RegistoManualHasValue
            ' to tell the two apart.
            Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RegistoManual).GetValueOrDefault()
        End Get
        Set(ByVal value As Boolean)
            ' Assigning False stores False. Through this property that reads the same as null, but
            ' RegistoManualHasValue becomes True.
            SetColumnValue(Columns.RegistoManual, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property RegistoManualHasValue() As Boolean
        Get
            ' Example: a null flag gives RegistoManual False and False here. A stored False gives
            ' False and True.
            Return (GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RegistoManual)) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim varValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RegistoManual)
            ' False writes null. True on a null column writes False, which matches what the getter
            ' already returned.
            If Not value Then
                SetColumnValue(Columns.RegistoManual, Nothing)
            ElseIf value AndAlso varValue Is Nothing Then
                ' Setting HasValue True on a null flag stores False.
                SetColumnValue(Columns.RegistoManual, False)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")>
    Public Property CreatedOn() As DateTime
        Get
            ' When the column is null, this returns 1900-01-01 00:00:00, not DateTime.MinValue.
            Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).GetValueOrDefault(New DateTime(1900, 1, 1, 0, 0, 0, 0))
        End Get
        Set(ByVal value As DateTime)
            ' The value is kept as given. A default DateTime passed here is stored as that value
            ' and is not turned into 1900-01-01.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property CreatedOnHasValue() As Boolean
        Get
            ' Reading the raw nullable value is the only way to tell a null CreatedOn from a
            ' stored 1900-01-01.
            Return (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim varValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                ' Setting False writes null, after which CreatedOn reads 1900-01-01 again.
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value AndAlso varValue Is Nothing Then
                ' Setting HasValue True on a null date stores 1900-01-01 as a real value, and
                ' reads no longer see it as null.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1, 0, 0, 0, 0))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")>
    Public Property CreatedBy() As String
        Get
            ' A null CreatedBy comes back as Nothing, since string columns have no HasValue
            ' companion.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")>
    Public Property ModifiedOn() As DateTime
        Get
            ' Uses the same 1900-01-01 fallback as CreatedOn when the column is null.
            Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).GetValueOrDefault(New DateTime(1900, 1, 1, 0, 0, 0, 0))
        End Get
        Set(ByVal value As DateTime)
            ' Like CreatedOn, the DateTime is stored as given, with no change.
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property ModifiedOnHasValue() As Boolean
        Get
            ' True only when ModifiedOn holds a value. A stored 1900-01-01 also gives True.
            Return (GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim varValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            ' False writes null. True on a null column writes 1900-01-01 as a real value, the same
            ' as CreatedOnHasValue.
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value AndAlso varValue Is Nothing Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1, 0, 0, 0, 0))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")>
    Public Property ModifiedBy() As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            ' Passed as given. The 255 limit in the schema is not checked here.
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("Abonos123Valor")>
    Public Property Abonos123Valor() As Double
        Get
            ' The 123 amounts read null as 0.0, like the 111 and 242 headings, even though their
            ' columns sit at indexes 21 to 23.
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Abonos123Valor).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Abonos123Valor, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property Abonos123ValorHasValue() As Boolean
        Get
            Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.Abonos123Valor)) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Same three-way rule as the other amount HasValue setters.
            Dim varValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Abonos123Valor)
            If Not value Then
                SetColumnValue(Columns.Abonos123Valor, Nothing)
            ElseIf value AndAlso varValue Is Nothing Then
                SetColumnValue(Columns.Abonos123Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Descontos123Valor")>
    Public Property Descontos123Valor() As Double
        Get
            ' Reads null as 0.0. Descontos123ValorHasValue tells the cases apart.
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Descontos123Valor).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Descontos123Valor, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property Descontos123ValorHasValue() As Boolean
        Get
            Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.Descontos123Valor)) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim varValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Descontos123Valor)
            If Not value Then
                SetColumnValue(Columns.Descontos123Valor, Nothing)
            ElseIf value AndAlso varValue Is Nothing Then
                SetColumnValue(Columns.Descontos123Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Receber123Valor")>
    Public Property Receber123Valor() As Double
        Get
            ' Reads null as 0.0, like every other amount.
            Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Receber123Valor).GetValueOrDefault()
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Receber123Valor, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property Receber123ValorHasValue() As Boolean
        Get
            Return (GetColumnValue(Of System.Nullable(Of Double))(Columns.Receber123Valor)) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Same pattern as the other amount HasValue setters.
            Dim varValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Receber123Valor)
            If Not value Then
                SetColumnValue(Columns.Receber123Valor, Nothing)
            ElseIf value AndAlso varValue Is Nothing Then
                SetColumnValue(Columns.Receber123Valor, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Iban")>
    Public Property Iban() As String
        Get
            ' A null IBAN comes back as Nothing. The text is passed through unchanged in both
            ' directions.
            Return GetColumnValue(Of String)(Columns.Iban)
        End Get
        Set(ByVal value As String)
            ' The 255 limit in the schema is not checked here.
            SetColumnValue(Columns.Iban, value)
        End Set
    End Property

    <XmlAttribute("Bicswift")>
    Public Property Bicswift() As String
        Get
            ' Passed through unchanged. The schema allows 100 characters.
            Return GetColumnValue(Of String)(Columns.Bicswift)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Bicswift, value)
        End Set
    End Property

    <XmlAttribute("AlteracaoManual")>
    Public Property AlteracaoManual() As Boolean
        Get
            ' Reads null as False, the same as RegistoManual.
            Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AlteracaoManual).GetValueOrDefault()
        End Get
        Set(ByVal value As Boolean)
            ' As with RegistoManual, assigning False leaves the column non-null, so
            ' AlteracaoManualHasValue then reads True.
            SetColumnValue(Columns.AlteracaoManual, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property AlteracaoManualHasValue() As Boolean
        Get
            ' Example: a null flag gives AlteracaoManual False and False here. A stored False
            ' gives False and True.
            Return (GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AlteracaoManual)) IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim varValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.AlteracaoManual)
            ' False writes null. True on a null column writes False.
            If Not value Then
                SetColumnValue(Columns.AlteracaoManual, Nothing)
            ElseIf value AndAlso varValue Is Nothing Then
                SetColumnValue(Columns.AlteracaoManual, False)
            End If
        End Set
    End Property

#End Region


#Region "Typed Columns"

    ''' <summary>
    ''' Each typed column returns the column at a fixed index in the Columns.Add order of
    ''' GetTableSchema. Index 0 is PK_FicheiroBancoValor and 26 is AlteracaoManual.
    ''' </summary>
    Public Shared ReadOnly Property Pk_FicheiroBancoValorColumn() As TableSchema.TableColumn
        Get
            ' If the key column's Add is moved in GetTableSchema, this property returns a
            ' different column with no compile error.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_FicheiroBancoColumn() As TableSchema.TableColumn
        Get
            ' Index 1 is FK_FicheiroBanco.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
        Get
            ' Index 2 is FK_Pessoal.
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NomeFuncionarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroProcessoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
        Get
            ' Index 5 is NIF.
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property NibColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property Abonos111ValorColumn() As TableSchema.TableColumn
        Get
            ' Index 7 is the first money column, Abonos111Valor.
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property Descontos111ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property Receber111ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property Abonos242ValorColumn() As TableSchema.TableColumn
        Get
            ' Index 10 starts the 242 heading.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property Descontos242ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property Receber242ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property AbonosValorColumn() As TableSchema.TableColumn
        Get
            ' Index 13 starts the unnumbered total trio.
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property DescontosValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property ReceberValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
        Get
            ' Index 16 is RegistoManual.
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 17 starts the four audit columns.
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 20 is ModifiedBy, the last audit column.
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property Abonos123ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property Descontos123ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property Receber123ValorColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property IbanColumn() As TableSchema.TableColumn
        Get
            ' Index 24 is IBAN.
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property BicswiftColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property AlteracaoManualColumn() As TableSchema.TableColumn
        Get
            ' Index 26 is the last column, AlteracaoManual.
            Return Schema.Columns(26)
        End Get
    End Property

#End Region


    ''' <summary>
    ''' Inserts one row from positional arguments. Every value property is set, so none of the
    ''' nullable numeric, Boolean or date columns are saved as null; for example, passing 0 for
    ''' varFk_Pessoal stores 0 and Fk_PessoalHasValue reads True. Only the string arguments can
    ''' still be Nothing.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_FicheiroBanco As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeFuncionario As String, ByVal varNumeroProcesso As Integer, ByVal varNif As String, ByVal varNib As String, ByVal varAbonos111Valor As Double, ByVal varDescontos111Valor As Double, ByVal varReceber111Valor As Double, ByVal varAbonos242Valor As Double, ByVal varDescontos242Valor As Double, ByVal varReceber242Valor As Double, ByVal varAbonosValor As Double, ByVal varDescontosValor As Double, ByVal varReceberValor As Double, ByVal varRegistoManual As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varAbonos123Valor As Double, ByVal varDescontos123Valor As Double, ByVal varReceber123Valor As Double, ByVal varIban As String, ByVal varBicswift As String, ByVal varAlteracaoManual As Boolean)
        ' New() applies SetDefaults and marks the item new, so Save below performs an insert.
        Dim item As New FicheiroBancoValore()

        ' The order of these assignments does not matter. Each property writes only its own
        ' column, and nothing reaches the database until the Save call below.
        item.Fk_FicheiroBanco = varFk_FicheiroBanco

        item.Fk_Pessoal = varFk_Pessoal

        item.NomeFuncionario = varNomeFuncionario

        item.NumeroProcesso = varNumeroProcesso

        item.Nif = varNif

        item.Nib = varNib

        item.Abonos111Valor = varAbonos111Valor

        item.Descontos111Valor = varDescontos111Valor

        item.Receber111Valor = varReceber111Valor

        item.Abonos242Valor = varAbonos242Valor

        item.Descontos242Valor = varDescontos242Valor

        item.Receber242Valor = varReceber242Valor

        item.AbonosValor = varAbonosValor

        item.DescontosValor = varDescontosValor

        item.ReceberValor = varReceberValor

        item.RegistoManual = varRegistoManual

        ' The caller's DateTime is stored as given. Insert fills in no creation date of its own.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        ' ModifiedOn also comes from the caller, so a new row can carry any modification date
        ' passed in.
        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.Abonos123Valor = varAbonos123Valor

        item.Descontos123Valor = varDescontos123Valor

        item.Receber123Valor = varReceber123Valor

        item.Iban = varIban

        item.Bicswift = varBicswift

        ' This is the last of 26 assignments, so every column except the key now has a value or,
        ' for strings, possibly Nothing.
        item.AlteracaoManual = varAlteracaoManual

        ' Inside a web request the acting user comes from the request. Otherwise it comes from the
        ' thread principal. The name is handed to Save as the acting user.
        If System.Web.HttpContext.Current IsNot Nothing Then
            ' The request user's Identity.Name is passed to Save, and the thread principal is not
            ' consulted on this branch.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            ' Reached when there is no current HttpContext. The name comes from the thread's
            ' current principal.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


    ''' <summary>
    ''' Updates the row with key varPk_FicheiroBancoValor by overwriting every column with the given
    ''' arguments, including CreatedOn and CreatedBy. Nothing is read from the existing row first,
    ''' so pass the stored values for any column that should not change.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_FicheiroBancoValor As Integer, ByVal varFk_FicheiroBanco As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeFuncionario As String, ByVal varNumeroProcesso As Integer, ByVal varNif As String, ByVal varNib As String, ByVal varAbonos111Valor As Double, ByVal varDescontos111Valor As Double, ByVal varReceber111Valor As Double, ByVal varAbonos242Valor As Double, ByVal varDescontos242Valor As Double, ByVal varReceber242Valor As Double, ByVal varAbonosValor As Double, ByVal varDescontosValor As Double, ByVal varReceberValor As Double, ByVal varRegistoManual As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varAbonos123Valor As Double, ByVal varDescontos123Valor As Double, ByVal varReceber123Valor As Double, ByVal varIban As String, ByVal varBicswift As String, ByVal varAlteracaoManual As Boolean)
        ' A fresh object is used instead of loading by key, so no existing values are carried
        ' over.
        Dim item As New FicheiroBancoValore()

        ' This key picks the row. With the object later marked not new, it is the column that
        ' decides which stored row changes.
        item.Pk_FicheiroBancoValor = varPk_FicheiroBancoValor

        ' The assignment list matches Insert's. For example, to change only Receber111Valor, a
        ' caller still supplies the other 25 non-key values.
        item.Fk_FicheiroBanco = varFk_FicheiroBanco

        item.Fk_Pessoal = varFk_Pessoal

        item.NomeFuncionario = varNomeFuncionario

        item.NumeroProcesso = varNumeroProcesso

        item.Nif = varNif

        item.Nib = varNib

        item.Abonos111Valor = varAbonos111Valor

        item.Descontos111Valor = varDescontos111Valor

        item.Receber111Valor = varReceber111Valor

        item.Abonos242Valor = varAbonos242Valor

        item.Descontos242Valor = varDescontos242Valor

        item.Receber242Valor = varReceber242Valor

        item.AbonosValor = varAbonosValor

        item.DescontosValor = varDescontosValor

        item.ReceberValor = varReceberValor

        item.RegistoManual = varRegistoManual

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        ' ModifiedBy comes from the argument. The user name passed to Save below is a separate
        ' value.
        item.ModifiedBy = varModifiedBy

        item.Abonos123Valor = varAbonos123Valor

        item.Descontos123Valor = varDescontos123Valor

        item.Receber123Valor = varReceber123Valor

        item.Iban = varIban

        item.Bicswift = varBicswift

        item.AlteracaoManual = varAlteracaoManual

        ' This must come after the constructor's MarkNew and before Save. Otherwise Save would
        ' insert a new row instead of updating the one keyed by varPk_FicheiroBancoValor.
        item.IsNew = False

        ' The acting user is resolved the same way as in Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#Region "Columns Struct"
    ''' <summary>
    ''' The database column names the properties use in GetColumnValue and SetColumnValue. Each
    ''' string must equal the matching ColumnName in GetTableSchema, including case in NIF, NIB,
    ''' IBAN and BICSWIFT.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' This is the key column, spelled PK_ in the database although the field is named Pk_.
        ''' </summary>
        Public Shared Pk_FicheiroBancoValor As String = "PK_FicheiroBancoValor"
        ''' <summary>
        ''' Upper-case FK_ here as well, differing from the field name only in case.
        ''' </summary>
        Public Shared Fk_FicheiroBanco As String = "FK_FicheiroBanco"
        Public Shared Fk_Pessoal As String = "FK_Pessoal"
        Public Shared NomeFuncionario As String = "NomeFuncionario"
        Public Shared NumeroProcesso As String = "NumeroProcesso"
        ''' <summary>
        ''' NIF is in capitals. GetColumnValue receives this string, not the property name Nif.
        ''' </summary>
        Public Shared Nif As String = "NIF"
        Public Shared Nib As String = "NIB"
        Public Shared Abonos111Valor As String = "Abonos111Valor"
        Public Shared Descontos111Valor As String = "Descontos111Valor"
        Public Shared Receber111Valor As String = "Receber111Valor"
        Public Shared Abonos242Valor As String = "Abonos242Valor"
        Public Shared Descontos242Valor As String = "Descontos242Valor"
        Public Shared Receber242Valor As String = "Receber242Valor"
        Public Shared AbonosValor As String = "AbonosValor"
        Public Shared DescontosValor As String = "DescontosValor"
        Public Shared ReceberValor As String = "ReceberValor"
        Public Shared RegistoManual As String = "RegistoManual"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Abonos123Valor As String = "Abonos123Valor"
        Public Shared Descontos123Valor As String = "Descontos123Valor"
        Public Shared Receber123Valor As String = "Receber123Valor"
        ''' <summary>
        ''' IBAN is in capitals, matching its ColumnName in GetTableSchema.
        ''' </summary>
        Public Shared Iban As String = "IBAN"
        ''' <summary>
        ''' BICSWIFT is in capitals, matching its ColumnName in GetTableSchema.
        ''' </summary>
        Public Shared Bicswift As String = "BICSWIFT"
        ''' <summary>
        ''' Last of 27 names, one for each column in the schema.
        ''' </summary>
        Public Shared AlteracaoManual As String = "AlteracaoManual"

        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance member, and every other
        ''' member here is Shared. This field meets that rule and holds no column name.
        ''' </summary>
        Dim x As Integer
    End Structure
#End Region
End Class

#End Region

End Namespace
