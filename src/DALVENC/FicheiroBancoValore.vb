' Maps one row of the FicheiroBancoValores table to a SubSonic active record, so callers can load,
' change and save a row through typed properties instead of raw column access. Shared setup builds
' the table layout once, publishes it as BaseSchema and registers it with the named data provider.
' Each of the four constructors, and the Schema property when no layout is held yet, runs that
' setup before anything reads columns or loads data. Each property reads and writes its column
' through the base class's GetColumnValue and SetColumnValue, using the names in the Columns
' structure; nullable columns appear as a plain value plus a HasValue flag. Shared Insert and
' Update build a fresh instance from a full argument list and save it under the current user's
' name.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
    ''' <summary>
    ''' Serializable and derived from ActiveRecord(Of FicheiroBancoValore), so loading and saving
    ''' come from the generic base while this class supplies the table layout and the typed
    ''' accessors over it. Instance state lives in the base's column values, which are what
    ''' GetColumnValue and SetColumnValue read and write. No property in this class keeps its own
    ''' field.
    ''' </summary>
    <Serializable()> _
    Public Class FicheiroBancoValore
        Inherits ActiveRecord(Of FicheiroBancoValore)

#Region " Default Constructors "

#Region " .ctor() "
        ''' <summary>
        ''' Creates an empty row meant for insertion. The schema is ensured first so that the
        ''' default step has columns to work on, then SetDefaults runs through InitSetDefaults, and
        ''' MarkNew comes last so a later Save treats the instance as a new row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub
#End Region

#Region " .ctor(bool useDatabaseDefaults) "
        ''' <summary>
        ''' Creates a new row without calling SetDefaults. When useDatabaseDefaults is True,
        ''' ForceDefaults is called in its place; when it is False, neither default step runs.
        ''' Either way the instance ends up marked new, just as with the parameterless constructor.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub
#End Region

        ''' <summary>
        ''' Private wrapper over the base SetDefaults, shared by the parameterless, key and
        ''' column-value constructors. The Boolean constructor is the only one that bypasses it.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub


#Region " .ctor(key) "
        ''' <summary>
        ''' Loads an existing row by primary key. The order is schema, then defaults, then
        ''' LoadByKey, so any column the load fills overwrites the default set just before it.
        ''' Unlike the two new-row constructors, this one does not call MarkNew itself; how the
        ''' instance is flagged after a key that matches no row is decided inside LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub
#End Region

#Region " .ctor(String columnName, Object columnValue) "
        ''' <summary>
        ''' Loads by an arbitrary column and value through LoadByParam, after the same schema and
        ''' default steps as the key constructor. columnName is a stored column name, so it should
        ''' match the strings in Columns, for example Columns.Nif, which holds "NIF" and not "Nif".
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub
#End Region

#End Region

#Region " Schema and Query Accessor  "

        ''' <summary>
        ''' Protected entry point for schema setup, called first in every constructor. It only
        ''' delegates to GetTableSchema, whose guard keeps later calls from rebuilding the layout.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Shared accessor for the table layout, used by CreateQuery and by every column accessor
        ''' below. It builds the layout on first use when BaseSchema is still Nothing, so code can
        ''' query the table or inspect its columns before any instance exists.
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
        ''' Builds the table description: table name, owner schema, provider and 28 column
        ''' definitions. It then publishes the result as BaseSchema and registers it with the
        ''' provider. The order of the Columns.Add calls fixes each column's index, and the column
        ''' accessors further down read columns by those numbers. Inserting or reordering a
        ''' definition here therefore shifts every later index, and those accessors must be
        ''' renumbered with it.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' Guarded by the base class's IsSchemaInitialized, so the whole build and the provider
            ' registration are skipped once that flag reports True.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As New TableSchema.Table("FicheiroBancoValores", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"
                'columns

                Dim colvarPk_FicheiroBancoValores As New TableSchema.TableColumn(schemaTable)
                ' Index 0, the Int32 primary key. AutoIncrement marks it as generated by the
                ' database, which is why Insert never sets it and Update must supply it.
                colvarPk_FicheiroBancoValores.ColumnName = "PK_FicheiroBancoValores"
                colvarPk_FicheiroBancoValores.DataType = DbType.Int32
                colvarPk_FicheiroBancoValores.MaxLength = 0
                colvarPk_FicheiroBancoValores.AutoIncrement = True
                colvarPk_FicheiroBancoValores.IsNullable = False
                colvarPk_FicheiroBancoValores.IsPrimaryKey = True
                colvarPk_FicheiroBancoValores.IsForeignKey = False
                colvarPk_FicheiroBancoValores.IsReadOnly = False
                schemaTable.Columns.Add(colvarPk_FicheiroBancoValores)

                ' Index 1, a nullable Int32. IsForeignKey is False, so the schema records no link
                ' to another table even though the name suggests one. The typed property reports a
                ' null here as 0.
                Dim colvarFk_FicheiroBanco As New TableSchema.TableColumn(schemaTable)
                colvarFk_FicheiroBanco.ColumnName = "FK_FicheiroBanco"
                colvarFk_FicheiroBanco.DataType = DbType.Int32
                colvarFk_FicheiroBanco.MaxLength = 0
                colvarFk_FicheiroBanco.AutoIncrement = False
                colvarFk_FicheiroBanco.IsNullable = True
                colvarFk_FicheiroBanco.IsPrimaryKey = False
                colvarFk_FicheiroBanco.IsForeignKey = False
                colvarFk_FicheiroBanco.IsReadOnly = False
                schemaTable.Columns.Add(colvarFk_FicheiroBanco)

                ' Index 2 has the same shape as index 1: a nullable Int32 without the foreign-key
                ' flag, read back as 0 when null.
                Dim colvarFk_Pessoal As New TableSchema.TableColumn(schemaTable)
                colvarFk_Pessoal.ColumnName = "FK_Pessoal"
                colvarFk_Pessoal.DataType = DbType.Int32
                colvarFk_Pessoal.MaxLength = 0
                colvarFk_Pessoal.AutoIncrement = False
                colvarFk_Pessoal.IsNullable = True
                colvarFk_Pessoal.IsPrimaryKey = False
                colvarFk_Pessoal.IsForeignKey = False
                colvarFk_Pessoal.IsReadOnly = False
                schemaTable.Columns.Add(colvarFk_Pessoal)

                ' Index 3, an AnsiString of up to 255 characters. MaxLength carries a real limit
                ' only on the string columns; every numeric, Boolean and date column in this table
                ' sets it to 0.
                Dim colvarNomeFuncionario As New TableSchema.TableColumn(schemaTable)
                colvarNomeFuncionario.ColumnName = "NomeFuncionario"
                colvarNomeFuncionario.DataType = DbType.AnsiString
                colvarNomeFuncionario.MaxLength = 255
                colvarNomeFuncionario.AutoIncrement = False
                colvarNomeFuncionario.IsNullable = True
                colvarNomeFuncionario.IsPrimaryKey = False
                colvarNomeFuncionario.IsForeignKey = False
                colvarNomeFuncionario.IsReadOnly = False
                schemaTable.Columns.Add(colvarNomeFuncionario)

                ' Index 4, a nullable Int32 exposed through NumeroProcesso and
                ' NumeroProcessoHasValue.
                Dim colvarNumeroProcesso As New TableSchema.TableColumn(schemaTable)
                colvarNumeroProcesso.ColumnName = "NumeroProcesso"
                colvarNumeroProcesso.DataType = DbType.Int32
                colvarNumeroProcesso.MaxLength = 0
                colvarNumeroProcesso.AutoIncrement = False
                colvarNumeroProcesso.IsNullable = True
                colvarNumeroProcesso.IsPrimaryKey = False
                colvarNumeroProcesso.IsForeignKey = False
                colvarNumeroProcesso.IsReadOnly = False
                schemaTable.Columns.Add(colvarNumeroProcesso)

                ' NIF and NIB, at indices 5 and 6, are AnsiString columns limited to 50. IBAN at
                ' index 20 allows 255, and BICSWIFT at index 21 allows 100.
                Dim colvarNif As New TableSchema.TableColumn(schemaTable)
                colvarNif.ColumnName = "NIF"
                colvarNif.DataType = DbType.AnsiString
                colvarNif.MaxLength = 50
                colvarNif.AutoIncrement = False
                colvarNif.IsNullable = True
                colvarNif.IsPrimaryKey = False
                colvarNif.IsForeignKey = False
                colvarNif.IsReadOnly = False
                schemaTable.Columns.Add(colvarNif)

                Dim colvarNib As New TableSchema.TableColumn(schemaTable)
                colvarNib.ColumnName = "NIB"
                colvarNib.DataType = DbType.AnsiString
                colvarNib.MaxLength = 50
                colvarNib.AutoIncrement = False
                colvarNib.IsNullable = True
                colvarNib.IsPrimaryKey = False
                colvarNib.IsForeignKey = False
                colvarNib.IsReadOnly = False
                schemaTable.Columns.Add(colvarNib)

                ' Indices 7 to 15 and 17 to 19 are nullable Double columns laid out in triples of
                ' Abonos, Descontos and Receber. The 111 triple sits at 7 to 9, the 242 triple at
                ' 10 to 12, the unnumbered triple at 13 to 15, and the 123 triple at 17 to 19,
                ' with RegistoManual alone at 16.
                Dim colvarAbonos111Valor As New TableSchema.TableColumn(schemaTable)
                colvarAbonos111Valor.ColumnName = "Abonos111Valor"
                colvarAbonos111Valor.DataType = DbType.Double
                colvarAbonos111Valor.MaxLength = 0
                colvarAbonos111Valor.AutoIncrement = False
                colvarAbonos111Valor.IsNullable = True
                colvarAbonos111Valor.IsPrimaryKey = False
                colvarAbonos111Valor.IsForeignKey = False
                colvarAbonos111Valor.IsReadOnly = False
                schemaTable.Columns.Add(colvarAbonos111Valor)

                Dim colvarDescontos111Valor As New TableSchema.TableColumn(schemaTable)
                colvarDescontos111Valor.ColumnName = "Descontos111Valor"
                colvarDescontos111Valor.DataType = DbType.Double
                colvarDescontos111Valor.MaxLength = 0
                colvarDescontos111Valor.AutoIncrement = False
                colvarDescontos111Valor.IsNullable = True
                colvarDescontos111Valor.IsPrimaryKey = False
                colvarDescontos111Valor.IsForeignKey = False
                colvarDescontos111Valor.IsReadOnly = False
                schemaTable.Columns.Add(colvarDescontos111Valor)

                Dim colvarReceber111Valor As New TableSchema.TableColumn(schemaTable)
                colvarReceber111Valor.ColumnName = "Receber111Valor"
                colvarReceber111Valor.DataType = DbType.Double
                colvarReceber111Valor.MaxLength = 0
                colvarReceber111Valor.AutoIncrement = False
                colvarReceber111Valor.IsNullable = True
                colvarReceber111Valor.IsPrimaryKey = False
                colvarReceber111Valor.IsForeignKey = False
                colvarReceber111Valor.IsReadOnly = False
                schemaTable.Columns.Add(colvarReceber111Valor)

                Dim colvarAbonos242Valor As New TableSchema.TableColumn(schemaTable)
                colvarAbonos242Valor.ColumnName = "Abonos242Valor"
                colvarAbonos242Valor.DataType = DbType.Double
                colvarAbonos242Valor.MaxLength = 0
                colvarAbonos242Valor.AutoIncrement = False
                colvarAbonos242Valor.IsNullable = True
                colvarAbonos242Valor.IsPrimaryKey = False
                colvarAbonos242Valor.IsForeignKey = False
                colvarAbonos242Valor.IsReadOnly = False
                schemaTable.Columns.Add(colvarAbonos242Valor)

                Dim colvarDescontos242Valor As New TableSchema.TableColumn(schemaTable)
                colvarDescontos242Valor.ColumnName = "Descontos242Valor"
                colvarDescontos242Valor.DataType = DbType.Double
                colvarDescontos242Valor.MaxLength = 0
                colvarDescontos242Valor.AutoIncrement = False
                colvarDescontos242Valor.IsNullable = True
                colvarDescontos242Valor.IsPrimaryKey = False
                colvarDescontos242Valor.IsForeignKey = False
                colvarDescontos242Valor.IsReadOnly = False
                schemaTable.Columns.Add(colvarDescontos242Valor)

                Dim colvarReceber242Valor As New TableSchema.TableColumn(schemaTable)
                colvarReceber242Valor.ColumnName = "Receber242Valor"
                colvarReceber242Valor.DataType = DbType.Double
                colvarReceber242Valor.MaxLength = 0
                colvarReceber242Valor.AutoIncrement = False
                colvarReceber242Valor.IsNullable = True
                colvarReceber242Valor.IsPrimaryKey = False
                colvarReceber242Valor.IsForeignKey = False
                colvarReceber242Valor.IsReadOnly = False
                schemaTable.Columns.Add(colvarReceber242Valor)

                Dim colvarAbonosValor As New TableSchema.TableColumn(schemaTable)
                colvarAbonosValor.ColumnName = "AbonosValor"
                colvarAbonosValor.DataType = DbType.Double
                colvarAbonosValor.MaxLength = 0
                colvarAbonosValor.AutoIncrement = False
                colvarAbonosValor.IsNullable = True
                colvarAbonosValor.IsPrimaryKey = False
                colvarAbonosValor.IsForeignKey = False
                colvarAbonosValor.IsReadOnly = False
                schemaTable.Columns.Add(colvarAbonosValor)

                Dim colvarDescontosValor As New TableSchema.TableColumn(schemaTable)
                colvarDescontosValor.ColumnName = "DescontosValor"
                colvarDescontosValor.DataType = DbType.Double
                colvarDescontosValor.MaxLength = 0
                colvarDescontosValor.AutoIncrement = False
                colvarDescontosValor.IsNullable = True
                colvarDescontosValor.IsPrimaryKey = False
                colvarDescontosValor.IsForeignKey = False
                colvarDescontosValor.IsReadOnly = False
                schemaTable.Columns.Add(colvarDescontosValor)

                Dim colvarReceberValor As New TableSchema.TableColumn(schemaTable)
                colvarReceberValor.ColumnName = "ReceberValor"
                colvarReceberValor.DataType = DbType.Double
                colvarReceberValor.MaxLength = 0
                colvarReceberValor.AutoIncrement = False
                colvarReceberValor.IsNullable = True
                colvarReceberValor.IsPrimaryKey = False
                colvarReceberValor.IsForeignKey = False
                colvarReceberValor.IsReadOnly = False
                schemaTable.Columns.Add(colvarReceberValor)

                ' Index 16, the only Boolean column in the table. Its property reports a null here
                ' as False.
                Dim colvarRegistoManual As New TableSchema.TableColumn(schemaTable)
                colvarRegistoManual.ColumnName = "RegistoManual"
                colvarRegistoManual.DataType = DbType.[Boolean]
                colvarRegistoManual.MaxLength = 0
                colvarRegistoManual.AutoIncrement = False
                colvarRegistoManual.IsNullable = True
                colvarRegistoManual.IsPrimaryKey = False
                colvarRegistoManual.IsForeignKey = False
                colvarRegistoManual.IsReadOnly = False
                schemaTable.Columns.Add(colvarRegistoManual)

                Dim colvarAbonos123Valor As New TableSchema.TableColumn(schemaTable)
                colvarAbonos123Valor.ColumnName = "Abonos123Valor"
                colvarAbonos123Valor.DataType = DbType.Double
                colvarAbonos123Valor.MaxLength = 0
                colvarAbonos123Valor.AutoIncrement = False
                colvarAbonos123Valor.IsNullable = True
                colvarAbonos123Valor.IsPrimaryKey = False
                colvarAbonos123Valor.IsForeignKey = False
                colvarAbonos123Valor.IsReadOnly = False
                schemaTable.Columns.Add(colvarAbonos123Valor)

                Dim colvarDescontos123Valor As New TableSchema.TableColumn(schemaTable)
                colvarDescontos123Valor.ColumnName = "Descontos123Valor"
                colvarDescontos123Valor.DataType = DbType.Double
                colvarDescontos123Valor.MaxLength = 0
                colvarDescontos123Valor.AutoIncrement = False
                colvarDescontos123Valor.IsNullable = True
                colvarDescontos123Valor.IsPrimaryKey = False
                colvarDescontos123Valor.IsForeignKey = False
                colvarDescontos123Valor.IsReadOnly = False
                schemaTable.Columns.Add(colvarDescontos123Valor)

                Dim colvarReceber123Valor As New TableSchema.TableColumn(schemaTable)
                colvarReceber123Valor.ColumnName = "Receber123Valor"
                colvarReceber123Valor.DataType = DbType.Double
                colvarReceber123Valor.MaxLength = 0
                colvarReceber123Valor.AutoIncrement = False
                colvarReceber123Valor.IsNullable = True
                colvarReceber123Valor.IsPrimaryKey = False
                colvarReceber123Valor.IsForeignKey = False
                colvarReceber123Valor.IsReadOnly = False
                schemaTable.Columns.Add(colvarReceber123Valor)

                Dim colvarIban As New TableSchema.TableColumn(schemaTable)
                colvarIban.ColumnName = "IBAN"
                colvarIban.DataType = DbType.AnsiString
                colvarIban.MaxLength = 255
                colvarIban.AutoIncrement = False
                colvarIban.IsNullable = True
                colvarIban.IsPrimaryKey = False
                colvarIban.IsForeignKey = False
                colvarIban.IsReadOnly = False
                schemaTable.Columns.Add(colvarIban)

                Dim colvarBicswift As New TableSchema.TableColumn(schemaTable)
                colvarBicswift.ColumnName = "BICSWIFT"
                colvarBicswift.DataType = DbType.AnsiString
                colvarBicswift.MaxLength = 100
                colvarBicswift.AutoIncrement = False
                colvarBicswift.IsNullable = True
                colvarBicswift.IsPrimaryKey = False
                colvarBicswift.IsForeignKey = False
                colvarBicswift.IsReadOnly = False
                schemaTable.Columns.Add(colvarBicswift)

                ' Indices 22 to 27 are three pairs of a nullable DateTime and an AnsiString of up
                ' to 250: CreatedOn with CreatedBy, ModifiedOn with ModifiedBy, and DeletedOn with
                ' DeletedBy. Their date properties report New DateTime(1900, 1, 1) when the column
                ' is null.
                Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As New TableSchema.TableColumn(schemaTable)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As New TableSchema.TableColumn(schemaTable)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarDeletedBy)

                ' Once the finished table is stored in BaseSchema, the Schema property stops
                ' calling SetSQLProps. The registration that follows makes the layout available
                ' from the provider under the table name "FicheiroBancoValores".
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("FicheiroBancoValores", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Starts a SubSonic Query on this table. Because it goes through Schema, the table layout
        ''' is built first if nothing has touched it yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region " Table Functions  "


#Region "ras"


        ''' <summary>
        ''' The primary key is read directly as Integer with no null handling, because the schema
        ''' declares the column non-nullable. Update relies on this setter to say which existing row
        ''' the save targets.
        ''' </summary>
        <XmlAttribute("Pk_FicheiroBancoValores")> _
        Public Property Pk_FicheiroBancoValores() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroBancoValores)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_FicheiroBancoValores, value)
            End Set
        End Property

        ''' <summary>
        ''' Exposes a nullable Int32 as a plain Integer, and a null column reads as 0. A 0 from this
        ''' getter therefore cannot tell a stored zero from no value; Fk_FicheiroBancoHasValue tells
        ''' them apart. The setter always stores a real number, so this property on its own can
        ''' never write null.
        ''' </summary>
        <XmlAttribute("Fk_FicheiroBanco")> _
        Public Property Fk_FicheiroBanco() As Integer
            Get
                Dim retVal As Integer
                ' Reading the column as Nullable(Of Integer) lets a database null arrive as a
                ' value whose HasValue is False. The branch below turns that case into 0 and
                ' passes any stored number through unchanged.
                Dim temp = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroBanco)
                If Not temp.HasValue Then
                    retVal = 0
                Else
                    retVal = temp.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_FicheiroBanco, value)
            End Set
        End Property

        ''' <summary>
        ''' Companion flag for the same column. XmlIgnore keeps it out of XML, so only the Integer
        ''' attribute is serialized, and a null column is written to XML as 0. Reading the flag
        ''' reports whether the column is non-null. Writing it controls nullness without the caller
        ''' having to choose a number.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_FicheiroBancoHasValue() As Boolean
            Get
                Dim retVal As Boolean
                ' The If(..., True, False) passes HasValue straight through; it adds no case of
                ' its own.
                retVal = If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroBanco).HasValue, True, False)
                Return retVal
            End Get
            Set(ByVal value As Boolean)
                ' Writing False clears the column to Nothing. Writing True stores 0 only when the
                ' column is null and otherwise leaves it alone. For example, with 7 stored, True
                ' keeps 7; False makes the column null, after which Fk_FicheiroBanco reads 0 and
                ' this flag reads False. In the ElseIf, value is already known to be True, so the
                ' test comes down to whether the column is null.
                Dim temp = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_FicheiroBanco)
                If Not value Then
                    SetColumnValue(Columns.Fk_FicheiroBanco, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.Fk_FicheiroBanco, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same null-to-0 mapping as Fk_FicheiroBanco, applied to the FK_Pessoal column. A caller
        ''' that needs to store null has to go through Fk_PessoalHasValue, because this setter only
        ''' ever writes a number.
        ''' </summary>
        <XmlAttribute("Fk_Pessoal")> _
        Public Property Fk_Pessoal() As Integer
            Get
                Dim retVal As Integer
                Dim temp = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
                If Not temp.HasValue Then
                    retVal = 0
                Else
                    retVal = temp.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Pessoal, value)
            End Set
        End Property

        ''' <summary>
        ''' Controls nullness of FK_Pessoal. Setting True on a null column stores 0, setting True on
        ''' a filled column changes nothing, and setting False stores Nothing.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_PessoalHasValue() As Boolean
            Get
                Dim retVal As Boolean
                retVal = If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal).HasValue, True, False)
                Return retVal
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
                If Not value Then
                    SetColumnValue(Columns.Fk_Pessoal, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.Fk_Pessoal, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns have no companion flag because the getter and setter pass Nothing through
        ''' unchanged in both directions. A null NomeFuncionario reads back as Nothing, not as an
        ''' empty string.
        ''' </summary>
        <XmlAttribute("NomeFuncionario")> _
        Public Property NomeFuncionario() As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeFuncionario)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NomeFuncionario, value)
            End Set
        End Property

        ''' <summary>
        ''' Reads NumeroProcesso as Nullable(Of Integer) and reports 0 when the stored value is
        ''' null.
        ''' </summary>
        <XmlAttribute("NumeroProcesso")> _
        Public Property NumeroProcesso() As Integer
            Get
                Dim retVal As Integer
                Dim temp = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroProcesso)
                If Not temp.HasValue Then
                    retVal = 0
                Else
                    retVal = temp.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NumeroProcesso, value)
            End Set
        End Property

        ''' <summary>
        ''' As with the other flags, setting True on a null NumeroProcesso stores 0. Afterwards
        ''' NumeroProcesso reads 0 and this flag reads True, whereas before the change they read 0
        ''' and False.
        ''' </summary>
        <XmlIgnore()> _
        Public Property NumeroProcessoHasValue() As Boolean
            Get
                Dim retVal As Boolean
                retVal = If(GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroProcesso).HasValue, True, False)
                Return retVal
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroProcesso)
                If Not value Then
                    SetColumnValue(Columns.NumeroProcesso, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.NumeroProcesso, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain string accessor for the column stored under the upper-case name "NIF", which is
        ''' the value held in Columns.Nif.
        ''' </summary>
        <XmlAttribute("Nif")> _
        Public Property Nif() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nif)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nif, value)
            End Set
        End Property

        ''' <summary>
        ''' Plain string accessor for the column stored under "NIB". Whatever string is given,
        ''' including Nothing or an empty string, is handed to SetColumnValue as it is.
        ''' </summary>
        <XmlAttribute("Nib")> _
        Public Property Nib() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nib)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nib, value)
            End Set
        End Property

        ''' <summary>
        ''' Double columns follow the same pattern as the Integer ones: null reads as 0, so a stored
        ''' amount of 0 and a missing amount look identical through this getter.
        ''' </summary>
        <XmlAttribute("Abonos111Valor")> _
        Public Property Abonos111Valor() As Double
            Get
                Dim retVal As Double
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.Abonos111Valor)
                If Not temp.HasValue Then
                    retVal = 0
                Else
                    retVal = temp.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Abonos111Valor, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False writes Nothing into Abonos111Valor. Setting True on a null column writes
        ''' the literal 0 passed to SetColumnValue, and a column that already holds an amount is
        ''' left untouched.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Abonos111ValorHasValue() As Boolean
            Get
                Dim retVal As Boolean
                retVal = If(GetColumnValue(Of Nullable(Of Double))(Columns.Abonos111Valor).HasValue, True, False)
                Return retVal
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.Abonos111Valor)
                If Not value Then
                    SetColumnValue(Columns.Abonos111Valor, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.Abonos111Valor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Descontos111Valor uses the same read mapping as Abonos111Valor: a null column gives 0.
        ''' </summary>
        <XmlAttribute("Descontos111Valor")> _
        Public Property Descontos111Valor() As Double
            Get
                Dim retVal As Double
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.Descontos111Valor)
                If Not temp.HasValue Then
                    retVal = 0
                Else
                    retVal = temp.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Descontos111Valor, value)
            End Set
        End Property
        ''' <summary>
        ''' Nullness flag for Descontos111Valor, with the same False-clears and
        ''' True-fills-only-when-null rule as the other flags.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Descontos111ValorHasValue() As Boolean
            Get
                Dim retVal As Boolean
                retVal = If(GetColumnValue(Of Nullable(Of Double))(Columns.Descontos111Valor).HasValue, True, False)
                Return retVal
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.Descontos111Valor)
                If Not value Then
                    SetColumnValue(Columns.Descontos111Valor, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.Descontos111Valor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Receber111Valor is stored exactly as given. Nothing in this class derives it from the
        ''' matching Abonos and Descontos values: setting Abonos111Valor to 100 and
        ''' Descontos111Valor to 30 leaves Receber111Valor as it was.
        ''' </summary>
        <XmlAttribute("Receber111Valor")> _
        Public Property Receber111Valor() As Double
            Get
                Dim retVal As Double
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.Receber111Valor)
                If Not temp.HasValue Then
                    retVal = 0
                Else
                    retVal = temp.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Receber111Valor, value)
            End Set
        End Property

        ''' <summary>
        ''' Nullness flag for Receber111Valor; it reads the column as Nullable(Of Double), like the
        ''' getter above.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Receber111ValorHasValue() As Boolean
            Get
                Dim retVal As Boolean
                retVal = If(GetColumnValue(Of Nullable(Of Double))(Columns.Receber111Valor).HasValue, True, False)
                Return retVal
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.Receber111Valor)
                If Not value Then
                    SetColumnValue(Columns.Receber111Valor, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.Receber111Valor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' First of the 242 triple. It behaves like the 111 columns: null reads as 0, and any
        ''' Double given is stored as it is.
        ''' </summary>
        <XmlAttribute("Abonos242Valor")> _
        Public Property Abonos242Valor() As Double
            Get
                Dim retVal As Double
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.Abonos242Valor)
                If Not temp.HasValue Then
                    retVal = 0
                Else
                    retVal = temp.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Abonos242Valor, value)
            End Set
        End Property

        ''' <summary>
        ''' Nullness flag for Abonos242Valor. Setting it to True on a null column is the only way in
        ''' this class to turn the column from null into 0 without supplying the number yourself.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Abonos242ValorHasValue() As Boolean
            Get
                Dim retVal As Boolean
                retVal = If(GetColumnValue(Of Nullable(Of Double))(Columns.Abonos242Valor).HasValue, True, False)
                Return retVal
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.Abonos242Valor)
                If Not value Then
                    SetColumnValue(Columns.Abonos242Valor, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.Abonos242Valor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Descontos242Valor, null read as 0.
        ''' </summary>
        <XmlAttribute("Descontos242Valor")> _
        Public Property Descontos242Valor() As Double
            Get
                Dim retVal As Double
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.Descontos242Valor)
                If Not temp.HasValue Then
                    retVal = 0
                Else
                    retVal = temp.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Descontos242Valor, value)
            End Set
        End Property
        ''' <summary>
        ''' Nullness flag for Descontos242Valor; writing False makes the getter above return 0 until
        ''' a new value is set.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Descontos242ValorHasValue() As Boolean
            Get
                Dim retVal As Boolean
                retVal = If(GetColumnValue(Of Nullable(Of Double))(Columns.Descontos242Valor).HasValue, True, False)
                Return retVal
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.Descontos242Valor)
                If Not value Then
                    SetColumnValue(Columns.Descontos242Valor, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.Descontos242Valor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Receber242Valor is an independent stored value; no property here keeps it consistent
        ''' with Abonos242Valor or Descontos242Valor.
        ''' </summary>
        <XmlAttribute("Receber242Valor")> _
        Public Property Receber242Valor() As Double
            Get
                Dim retVal As Double
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.Receber242Valor)
                If Not temp.HasValue Then
                    retVal = 0
                Else
                    retVal = temp.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Receber242Valor, value)
            End Set
        End Property

        ''' <summary>
        ''' Nullness flag for Receber242Valor, built on the same Nullable(Of Double) read as its
        ''' getter.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Receber242ValorHasValue() As Boolean
            Get
                Dim retVal As Boolean
                retVal = If(GetColumnValue(Of Nullable(Of Double))(Columns.Receber242Valor).HasValue, True, False)
                Return retVal
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.Receber242Valor)
                If Not value Then
                    SetColumnValue(Columns.Receber242Valor, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.Receber242Valor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' First of the unnumbered triple at schema indices 13 to 15. It has the same null-to-0
        ''' reading as the numbered groups.
        ''' </summary>
        <XmlAttribute("AbonosValor")> _
        Public Property AbonosValor() As Double
            Get
                Dim retVal As Double
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.AbonosValor)
                If Not temp.HasValue Then
                    retVal = 0
                Else
                    retVal = temp.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.AbonosValor, value)
            End Set
        End Property

        ''' <summary>
        ''' Nullness flag for AbonosValor. When it reads False, AbonosValor still returns 0, so code
        ''' that must distinguish "no amount" should test this flag first.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AbonosValorHasValue() As Boolean
            Get
                Dim retVal As Boolean
                retVal = If(GetColumnValue(Of Nullable(Of Double))(Columns.AbonosValor).HasValue, True, False)
                Return retVal
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.AbonosValor)
                If Not value Then
                    SetColumnValue(Columns.AbonosValor, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.AbonosValor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' DescontosValor, null read as 0.
        ''' </summary>
        <XmlAttribute("DescontosValor")> _
        Public Property DescontosValor() As Double
            Get
                Dim retVal As Double
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.DescontosValor)
                If Not temp.HasValue Then
                    retVal = 0
                Else
                    retVal = temp.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.DescontosValor, value)
            End Set
        End Property
        ''' <summary>
        ''' Nullness flag for DescontosValor, with the same write rule: False stores Nothing, and
        ''' True stores 0 only when the column is null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DescontosValorHasValue() As Boolean
            Get
                Dim retVal As Boolean
                retVal = If(GetColumnValue(Of Nullable(Of Double))(Columns.DescontosValor).HasValue, True, False)
                Return retVal
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.DescontosValor)
                If Not value Then
                    SetColumnValue(Columns.DescontosValor, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.DescontosValor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' ReceberValor is stored as given; like the numbered Receber columns, nothing here
        ''' computes it from other columns.
        ''' </summary>
        <XmlAttribute("ReceberValor")> _
        Public Property ReceberValor() As Double
            Get
                Dim retVal As Double
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.ReceberValor)
                If Not temp.HasValue Then
                    retVal = 0
                Else
                    retVal = temp.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ReceberValor, value)
            End Set
        End Property
        ''' <summary>
        ''' Nullness flag for ReceberValor.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ReceberValorHasValue() As Boolean
            Get
                Dim retVal As Boolean
                retVal = If(GetColumnValue(Of Nullable(Of Double))(Columns.ReceberValor).HasValue, True, False)
                Return retVal
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.ReceberValor)
                If Not value Then
                    SetColumnValue(Columns.ReceberValor, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.ReceberValor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' RegistoManual reports null as False, so an unset column and an explicit False look the
        ''' same here. RegistoManualHasValue separates the two cases.
        ''' </summary>
        <XmlAttribute("RegistoManual")> _
        Public Property RegistoManual() As Boolean
            Get
                Dim retVal As Boolean
                Dim temp = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
                If Not temp.HasValue Then
                    retVal = False
                Else
                    retVal = temp.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.RegistoManual, value)
            End Set
        End Property

        ''' <summary>
        ''' For this Boolean column, the value written when True is set on a null column is False
        ''' rather than 0, matching the column type.
        ''' </summary>
        <XmlIgnore()> _
        Public Property RegistoManualHasValue() As Boolean
            Get
                Dim retVal As Boolean
                retVal = If(GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual).HasValue, True, False)
                Return retVal
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoManual)
                If Not value Then
                    SetColumnValue(Columns.RegistoManual, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.RegistoManual, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' First of the 123 triple, at schema indices 17 to 19, with the same null-to-0 reading.
        ''' </summary>
        <XmlAttribute("Abonos123Valor")> _
        Public Property Abonos123Valor() As Double
            Get
                Dim retVal As Double
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.Abonos123Valor)
                If Not temp.HasValue Then
                    retVal = 0
                Else
                    retVal = temp.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Abonos123Valor, value)
            End Set
        End Property

        ''' <summary>
        ''' Nullness flag for Abonos123Valor.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Abonos123ValorHasValue() As Boolean
            Get
                Dim retVal As Boolean
                retVal = If(GetColumnValue(Of Nullable(Of Double))(Columns.Abonos123Valor).HasValue, True, False)
                Return retVal
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.Abonos123Valor)
                If Not value Then
                    SetColumnValue(Columns.Abonos123Valor, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.Abonos123Valor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Descontos123Valor, null read as 0.
        ''' </summary>
        <XmlAttribute("Descontos123Valor")> _
        Public Property Descontos123Valor() As Double
            Get
                Dim retVal As Double
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.Descontos123Valor)
                If Not temp.HasValue Then
                    retVal = 0
                Else
                    retVal = temp.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Descontos123Valor, value)
            End Set
        End Property
        ''' <summary>
        ''' Nullness flag for Descontos123Valor.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Descontos123ValorHasValue() As Boolean
            Get
                Dim retVal As Boolean
                retVal = If(GetColumnValue(Of Nullable(Of Double))(Columns.Descontos123Valor).HasValue, True, False)
                Return retVal
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.Descontos123Valor)
                If Not value Then
                    SetColumnValue(Columns.Descontos123Valor, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.Descontos123Valor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Receber123Valor, stored as given and read as 0 when null.
        ''' </summary>
        <XmlAttribute("Receber123Valor")> _
        Public Property Receber123Valor() As Double
            Get
                Dim retVal As Double
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.Receber123Valor)
                If Not temp.HasValue Then
                    retVal = 0
                Else
                    retVal = temp.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Receber123Valor, value)
            End Set
        End Property

        ''' <summary>
        ''' Nullness flag for Receber123Valor, the last of the Double columns.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Receber123ValorHasValue() As Boolean
            Get
                Dim retVal As Boolean
                retVal = If(GetColumnValue(Of Nullable(Of Double))(Columns.Receber123Valor).HasValue, True, False)
                Return retVal
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Nullable(Of Double))(Columns.Receber123Valor)
                If Not value Then
                    SetColumnValue(Columns.Receber123Valor, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.Receber123Valor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' String accessor for the column stored as "IBAN", which the schema limits to 255
        ''' characters.
        ''' </summary>
        <XmlAttribute("Iban")> _
        Public Property Iban() As String
            Get
                Return GetColumnValue(Of String)(Columns.Iban)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Iban, value)
            End Set
        End Property

        ''' <summary>
        ''' String accessor for the column stored as "BICSWIFT", which the schema limits to 100
        ''' characters.
        ''' </summary>
        <XmlAttribute("Bicswift")> _
        Public Property Bicswift() As String
            Get
                Return GetColumnValue(Of String)(Columns.Bicswift)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Bicswift, value)
            End Set
        End Property

        ''' <summary>
        ''' A null CreatedOn reads as New DateTime(1900, 1, 1) instead of a null. Callers comparing
        ''' dates therefore see that fixed value whenever the column is empty, and CreatedOnHasValue
        ''' is the way to tell it from a stored date equal to it.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim retVal As DateTime
                Dim temp = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not temp.HasValue Then
                    ' The getters and HasValue setters of all three date properties use this same
                    ' fixed value, so the reported placeholder and the one written when a flag is
                    ' set to True are the same.
                    retVal = New DateTime(1900, 1, 1)
                Else
                    retVal = temp.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As DateTime)
                ' Any DateTime given is stored, including DateTime.MinValue. This setter has no
                ' path that writes null.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Nullness flag for CreatedOn. XmlIgnore keeps it out of serialization, so in XML a null
        ''' CreatedOn shows up only as the 1900 placeholder written by the getter.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Dim retVal As Boolean
                retVal = If(GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue, True, False)
                Return retVal
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not temp.HasValue Then
                    ' Setting True on a null CreatedOn stores DateTime(1900, 1, 1). After that,
                    ' the getter returns the same value it showed before, but this flag now reads
                    ' True.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String accessor for CreatedBy. Insert fills it from its argument; this class never fills
        ''' it on its own.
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
        ''' ModifiedOn, with the same DateTime(1900, 1, 1) placeholder for null as CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim retVal As DateTime
                Dim temp = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not temp.HasValue Then
                    retVal = New DateTime(1900, 1, 1)
                Else
                    retVal = temp.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Nullness flag for ModifiedOn, following the same rule as CreatedOnHasValue.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Dim retVal As Boolean
                retVal = If(GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue, True, False)
                Return retVal
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String accessor for ModifiedBy, passed through unchanged.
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
        ''' DeletedOn, with the same placeholder for null. Nothing in this class filters or hides
        ''' rows based on this column.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim retVal As DateTime
                Dim temp = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not temp.HasValue Then
                    retVal = New DateTime(1900, 1, 1)
                Else
                    retVal = temp.Value
                End If
                Return retVal
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Nullness flag for DeletedOn. Setting False clears the column, after which the getter
        ''' reports the 1900 placeholder.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                Dim retVal As Boolean
                retVal = If(GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue, True, False)
                Return retVal
            End Get
            Set(ByVal value As Boolean)
                Dim temp = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And Not temp.HasValue Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String accessor for DeletedBy, the last column in the schema.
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
#Region "Inserts & Updates"
        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_FicheiroBanco As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeFuncionario As String, ByVal varNumeroProcesso As Integer, ByVal varNif As String, ByVal varNib As String, ByVal varAbonos111Valor As Double, ByVal varDescontos111Valor As Double, ByVal varReceber111Valor As Double, ByVal varAbonos242Valor As Double, ByVal varDescontos242Valor As Double, ByVal varReceber242Valor As Double, ByVal varAbonosValor As Double, ByVal varDescontosValor As Double, ByVal varReceberValor As Double, ByVal varRegistoManual As Boolean, ByVal varAbonos123Valor As Double, ByVal varDescontos123Valor As Double, ByVal varReceber123Valor As Double, ByVal varIban As String, ByVal varBicswift As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            ' The instance comes from the parameterless constructor, so defaults are applied and
            ' the row is marked new before every column except the key is overwritten from the 27
            ' arguments. Nullable columns are set through their plain-typed properties, so no
            ' argument can produce a null: passing 0 for varFk_Pessoal stores 0, not null.
            Dim item As New FicheiroBancoValore()

            ' Each assignment goes through the typed property setter and so through SetColumnValue
            ' with the matching Columns name. The order of these assignments has no effect on the
            ' result.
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

            item.Abonos123Valor = varAbonos123Valor

            item.Descontos123Valor = varDescontos123Valor

            item.Receber123Valor = varReceber123Valor

            item.Iban = varIban

            item.Bicswift = varBicswift

            ' The audit columns are taken from the arguments as given. This method does not set
            ' CreatedOn, CreatedBy or the modified and deleted pairs on its own.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' The user name handed to Save comes from the web request's user when the call runs
            ' inside an ASP.NET request. Outside a request, such as in a service or a test, it
            ' comes from the current thread's principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_FicheiroBancoValores As Integer, ByVal varFk_FicheiroBanco As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeFuncionario As String, ByVal varNumeroProcesso As Integer, ByVal varNif As String, ByVal varNib As String, ByVal varAbonos111Valor As Double, ByVal varDescontos111Valor As Double, ByVal varReceber111Valor As Double, ByVal varAbonos242Valor As Double, ByVal varDescontos242Valor As Double, ByVal varReceber242Valor As Double, ByVal varAbonosValor As Double, ByVal varDescontosValor As Double, ByVal varReceberValor As Double, ByVal varRegistoManual As Boolean, ByVal varAbonos123Valor As Double, ByVal varDescontos123Valor As Double, ByVal varReceber123Valor As Double, ByVal varIban As String, ByVal varBicswift As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            ' Update also builds a fresh instance and does not read the existing row first. All 28
            ' columns are written from the arguments, so a caller must pass the current value for
            ' every column it wants to keep. For example, passing 0 for varAbonosValor replaces
            ' the stored amount with 0.
            Dim item As New FicheiroBancoValore()

            ' The primary key names the row the save will target. Unlike Insert, Update sets it
            ' explicitly, because nothing else identifies the existing row.
            item.Pk_FicheiroBancoValores = varPk_FicheiroBancoValores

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

            item.Abonos123Valor = varAbonos123Valor

            item.Descontos123Valor = varDescontos123Valor

            item.Receber123Valor = varReceber123Valor

            item.Iban = varIban

            item.Bicswift = varBicswift

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' The parameterless constructor marked the instance as new. Clearing IsNew makes Save
            ' take the update path for the row named by varPk_FicheiroBancoValores instead of
            ' inserting a copy. Removing this line would turn Update into an insert.
            item.IsNew = False

            ' Same choice of user name as in Insert: the request user inside a web request,
            ' otherwise the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region
#End Region

#Region " Columns Struct "
        ''' <summary>
        ''' Each column accessor returns the schema column at a fixed index matching the order of
        ''' Columns.Add in GetTableSchema, from 0 for the primary key to 27 for DeletedBy. Going
        ''' through Schema builds the layout on demand.
        ''' </summary>
        Public Shared ReadOnly Property Pk_FicheiroBancoValoresColumn() As TableSchema.TableColumn
            Get
                ' Index 0 is valid only because the primary key is the first column added in
                ' GetTableSchema.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_FicheiroBancoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
            Get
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
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property NibColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        ''' <summary>
        ''' Index 7 is the first of the Double columns in the schema order.
        ''' </summary>
        Public Shared ReadOnly Property Abonos111ValorColumn() As TableSchema.TableColumn
            Get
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

        ''' <summary>
        ''' Index 16 is RegistoManual, between the unnumbered triple and the 123 triple.
        ''' </summary>
        Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property Abonos123ValorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property Descontos123ValorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property Receber123ValorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property

        Public Shared ReadOnly Property IbanColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property

        Public Shared ReadOnly Property BicswiftColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property

        ''' <summary>
        ''' Index 22 begins the three audit pairs, each a date followed by its string.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(22)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(23)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(24)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(25)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(26)
            End Get
        End Property

        ''' <summary>
        ''' Index 27 is the last of the 28 columns, so it is the largest valid index into
        ''' Schema.Columns for this table.
        ''' </summary>
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(27)
            End Get
        End Property

        ''' <summary>
        ''' Holds the stored column names as shared strings. These are the keys every property
        ''' passes to GetColumnValue and SetColumnValue. GetTableSchema writes the same names as
        ''' separate literals, so a rename has to be made in both places or the properties will
        ''' address a column the schema does not define.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer

            ''' <summary>
            ''' Some property names and stored names differ in case: Pk_FicheiroBancoValores maps to
            ''' "PK_FicheiroBancoValores", Fk_FicheiroBanco to "FK_FicheiroBanco", Nif to "NIF", Nib
            ''' to "NIB", Iban to "IBAN" and Bicswift to "BICSWIFT".
            ''' </summary>
            Public Shared Pk_FicheiroBancoValores As String = "PK_FicheiroBancoValores"
            Public Shared Fk_FicheiroBanco As String = "FK_FicheiroBanco"

            Public Shared Fk_Pessoal As String = "FK_Pessoal"

            Public Shared NomeFuncionario As String = "NomeFuncionario"

            Public Shared NumeroProcesso As String = "NumeroProcesso"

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

            ''' <summary>
            ''' The only entry for a Boolean column; the others are Int32, Double, DateTime or
            ''' AnsiString columns.
            ''' </summary>
            Public Shared RegistoManual As String = "RegistoManual"

            Public Shared Abonos123Valor As String = "Abonos123Valor"

            Public Shared Descontos123Valor As String = "Descontos123Valor"

            Public Shared Receber123Valor As String = "Receber123Valor"

            Public Shared Iban As String = "IBAN"

            Public Shared Bicswift As String = "BICSWIFT"

            Public Shared CreatedOn As String = "CreatedOn"

            Public Shared CreatedBy As String = "CreatedBy"

            Public Shared ModifiedOn As String = "ModifiedOn"

            Public Shared ModifiedBy As String = "ModifiedBy"

            Public Shared DeletedOn As String = "DeletedOn"

            ''' <summary>
            ''' Last name in the structure, matching the column at schema index 27.
            ''' </summary>
            Public Shared DeletedBy As String = "DeletedBy"
        End Structure
#End Region

    End Class
End Namespace
