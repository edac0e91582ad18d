' Maps one database table onto a SubSonic ActiveRecord whose rows hold a field description, table
' and field names, a type code, a row reference, a "ValorInicial" value and a "Valor" value (each
' in text, Boolean, Int32, Double and DateTime forms), a Boolean flag and three audit pairs. The
' column metadata is built once, on demand, through Schema, SetSQLProps and GetTableSchema, and is
' registered with the provider named "SubSonicProviderInovarPessoal". Every constructor makes sure
' that metadata exists before it applies defaults or loads a row. The typed properties read and
' write through GetColumnValue and SetColumnValue, using the name strings in the Columns
' structure; nullable non-string columns are exposed as plain values with a fallback, plus a
' companion HasValue flag. The shared Insert and Update methods fill every column from parameters
' and call Save with the current web or thread user name, while the typed column accessors pick
' metadata by its position in the schema.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
''' <summary>
''' ActiveRecord class which wraps the D_TransferenciaFuncionarioDetalhe table.
''' </summary>
<Serializable()> _
Public Class D_TransferenciaFuncionarioDetalhe
    Inherits SubSonic.ActiveRecord(Of D_TransferenciaFuncionarioDetalhe)

    ''' <summary>
    ''' Creates a blank record. The schema is ensured first, then code-side defaults are applied
    ''' through InitSetDefaults, and last the instance is flagged new so that a later Save performs
    ''' an insert.
    ''' </summary>
    Public Sub New()

        SetSQLProps()
        InitSetDefaults()
        ' The new flag set here is what Insert relies on; Update builds its instance through this
        ' same constructor and then clears the flag by setting IsNew to False.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Alternative blank constructor. When useDatabaseDefaults is True it calls ForceDefaults in
    ''' place of the SetDefaults route that the parameterless constructor takes. When it is False,
    ''' no defaults step runs at all, and each column starts with whatever the base class holds for
    ''' an unset value.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        SetSQLProps()
        If (useDatabaseDefaults) Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Wrapper that lets the parameterless, key-loading and column-loading constructors share one
    ''' call to the base SetDefaults; only the useDatabaseDefaults constructor bypasses it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub


    ''' <summary>
    ''' Loads an existing row by primary key value. Defaults are applied first and the load then
    ''' runs on the same instance. What the record holds when no row matches keyID is decided by the
    ''' base class's LoadByKey.
    ''' </summary>
    Public Sub New(keyID As Object)

        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)

    End Sub

    ''' <summary>
    ''' Loads a row where columnName equals columnValue. Pass one of the strings in the Columns
    ''' structure, such as Columns.CampoBD, because those match the schema's column names exactly,
    ''' including the upper-case PK_ and FK_ prefixes that the property names spell differently.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)

        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared entry point used by the constructors and by Schema. It only delegates to
    ''' GetTableSchema, whose IsSchemaInitialized guard turns repeated calls into a single check.
    ''' </summary>
    Protected Shared Sub SetSQLProps()

        GetTableSchema()

    End Sub

    ''' <summary>
    ''' Exposes the table metadata lazily: the first read triggers the build in GetTableSchema, and
    ''' later reads return the BaseSchema stored there. CreateQuery and every typed column accessor
    ''' go through this property, so they work even before any instance has been constructed.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As SubSonic.TableSchema.Table
        Get
            ' BaseSchema is Nothing until GetTableSchema assigns it; once it is assigned, this
            ' branch is skipped and the build is not repeated.
            If BaseSchema Is Nothing Then

                SetSQLProps()

            End If
            Return BaseSchema
        End Get
    End Property


    ''' <summary>
    ''' Builds the column metadata only when the base class reports the schema as not yet
    ''' initialized, then publishes it both as BaseSchema and in the named provider's schema list.
    ''' Each column gets a name, a DbType, a maximum length and key and nullability flags. The order
    ''' of the Columns.Add calls fixes the positions that the typed column accessors read, so the
    ''' column indexes noted below must stay in step with those accessors.
    ''' </summary>
    Private Shared Sub GetTableSchema()

        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table
            ' The table is bound to the provider named "SubSonicProviderInovarPessoal", and the
            ' registration at the end of this method uses the same name. Changing one name without
            ' the other would attach the schema to a provider that never receives it.
            schemaTable = New TableSchema.Table("D_TransferenciaFuncionarioDetalhe", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            schemaTable.Columns = New TableSchema.TableColumnCollection
            ' Table names are resolved under the dbo schema of that provider's database.
            schemaTable.SchemaName = "dbo"
            ' Index 0: the Int32 primary key, not nullable and flagged auto-increment, so its
            ' value comes from the database on insert; Insert never assigns it, and Update assigns
            ' it only to pick the row.
            Dim colvarPkTransferenciaFuncionarioDetalhe As TableSchema.TableColumn
            colvarPkTransferenciaFuncionarioDetalhe = New TableSchema.TableColumn(schemaTable)
            colvarPkTransferenciaFuncionarioDetalhe.ColumnName = "PK_TransferenciaFuncionarioDetalhe"
            colvarPkTransferenciaFuncionarioDetalhe.DataType = DbType.Int32
            colvarPkTransferenciaFuncionarioDetalhe.MaxLength = 0
            colvarPkTransferenciaFuncionarioDetalhe.AutoIncrement = True
            colvarPkTransferenciaFuncionarioDetalhe.IsNullable = False
            colvarPkTransferenciaFuncionarioDetalhe.IsPrimaryKey = True
            colvarPkTransferenciaFuncionarioDetalhe.IsForeignKey = False
            colvarPkTransferenciaFuncionarioDetalhe.IsReadOnly = False
            schemaTable.Columns.Add(colvarPkTransferenciaFuncionarioDetalhe)

            ' Index 1: nullable Int32. Its property maps null to 0 and pairs with a HasValue flag.
            Dim colvarFkTransferenciaFuncionario As TableSchema.TableColumn
            colvarFkTransferenciaFuncionario = New TableSchema.TableColumn(schemaTable)
            colvarFkTransferenciaFuncionario.ColumnName = "FK_TransferenciaFuncionario"
            colvarFkTransferenciaFuncionario.DataType = DbType.Int32
            colvarFkTransferenciaFuncionario.MaxLength = 0
            colvarFkTransferenciaFuncionario.AutoIncrement = False
            colvarFkTransferenciaFuncionario.IsNullable = True
            colvarFkTransferenciaFuncionario.IsPrimaryKey = False
            colvarFkTransferenciaFuncionario.IsForeignKey = False
            colvarFkTransferenciaFuncionario.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkTransferenciaFuncionario)

            ' Index 2: nullable AnsiString of up to 200 characters; AnsiString is the non-Unicode
            ' string DbType.
            Dim colvarDescricaoCampo As TableSchema.TableColumn
            colvarDescricaoCampo = New TableSchema.TableColumn(schemaTable)
            colvarDescricaoCampo.ColumnName = "DescricaoCampo"
            colvarDescricaoCampo.DataType = DbType.AnsiString
            colvarDescricaoCampo.MaxLength = 200
            colvarDescricaoCampo.AutoIncrement = False
            colvarDescricaoCampo.IsNullable = True
            colvarDescricaoCampo.IsPrimaryKey = False
            colvarDescricaoCampo.IsForeignKey = False
            colvarDescricaoCampo.IsReadOnly = False
            schemaTable.Columns.Add(colvarDescricaoCampo)

            ' Indexes 3 and 4, TabelaBD and CampoBD: nullable non-Unicode text of up to 100
            ' characters each.
            Dim colvarTabelaBD As TableSchema.TableColumn
            colvarTabelaBD = New TableSchema.TableColumn(schemaTable)
            colvarTabelaBD.ColumnName = "TabelaBD"
            colvarTabelaBD.DataType = DbType.AnsiString
            colvarTabelaBD.MaxLength = 100
            colvarTabelaBD.AutoIncrement = False
            colvarTabelaBD.IsNullable = True
            colvarTabelaBD.IsPrimaryKey = False
            colvarTabelaBD.IsForeignKey = False
            colvarTabelaBD.IsReadOnly = False
            schemaTable.Columns.Add(colvarTabelaBD)

            Dim colvarCampoBD As TableSchema.TableColumn
            colvarCampoBD = New TableSchema.TableColumn(schemaTable)
            colvarCampoBD.ColumnName = "CampoBD"
            colvarCampoBD.DataType = DbType.AnsiString
            colvarCampoBD.MaxLength = 100
            colvarCampoBD.AutoIncrement = False
            colvarCampoBD.IsNullable = True
            colvarCampoBD.IsPrimaryKey = False
            colvarCampoBD.IsForeignKey = False
            colvarCampoBD.IsReadOnly = False
            schemaTable.Columns.Add(colvarCampoBD)

            ' Index 5: nullable Int32, exposed with a null-to-0 fallback and a HasValue flag.
            Dim colvarTipoCampoBD As TableSchema.TableColumn
            colvarTipoCampoBD = New TableSchema.TableColumn(schemaTable)
            colvarTipoCampoBD.ColumnName = "TipoCampoBD"
            colvarTipoCampoBD.DataType = DbType.Int32
            colvarTipoCampoBD.MaxLength = 0
            colvarTipoCampoBD.AutoIncrement = False
            colvarTipoCampoBD.IsNullable = True
            colvarTipoCampoBD.IsPrimaryKey = False
            colvarTipoCampoBD.IsForeignKey = False
            colvarTipoCampoBD.IsReadOnly = False
            schemaTable.Columns.Add(colvarTipoCampoBD)

            ' Index 6: nullable Int32, also exposed with a null-to-0 fallback and a HasValue flag.
            Dim colvarPkRegistoDaTabela As TableSchema.TableColumn
            colvarPkRegistoDaTabela = New TableSchema.TableColumn(schemaTable)
            colvarPkRegistoDaTabela.ColumnName = "PK_RegistoDaTabela"
            colvarPkRegistoDaTabela.DataType = DbType.Int32
            colvarPkRegistoDaTabela.MaxLength = 0
            colvarPkRegistoDaTabela.AutoIncrement = False
            colvarPkRegistoDaTabela.IsNullable = True
            colvarPkRegistoDaTabela.IsPrimaryKey = False
            colvarPkRegistoDaTabela.IsForeignKey = False
            colvarPkRegistoDaTabela.IsReadOnly = False
            schemaTable.Columns.Add(colvarPkRegistoDaTabela)

            ' Indexes 7 to 11 hold the ValorInicial group in five typed forms, in this order: text
            ' (500), Boolean, Int32, Double and DateTime, all nullable. Indexes 12 to 16 repeat
            ' the same five forms in the same order for the Valor group, so the two groups line up
            ' type by type.
            Dim colvarValorInicialTexto As TableSchema.TableColumn
            colvarValorInicialTexto = New TableSchema.TableColumn(schemaTable)
            colvarValorInicialTexto.ColumnName = "ValorInicialTexto"
            colvarValorInicialTexto.DataType = DbType.AnsiString
            colvarValorInicialTexto.MaxLength = 500
            colvarValorInicialTexto.AutoIncrement = False
            colvarValorInicialTexto.IsNullable = True
            colvarValorInicialTexto.IsPrimaryKey = False
            colvarValorInicialTexto.IsForeignKey = False
            colvarValorInicialTexto.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorInicialTexto)

            Dim colvarValorInicialBit As TableSchema.TableColumn
            colvarValorInicialBit = New TableSchema.TableColumn(schemaTable)
            colvarValorInicialBit.ColumnName = "ValorInicialBit"
            colvarValorInicialBit.DataType = DbType.Boolean
            colvarValorInicialBit.MaxLength = 0
            colvarValorInicialBit.AutoIncrement = False
            colvarValorInicialBit.IsNullable = True
            colvarValorInicialBit.IsPrimaryKey = False
            colvarValorInicialBit.IsForeignKey = False
            colvarValorInicialBit.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorInicialBit)

            Dim colvarValorInicialInt As TableSchema.TableColumn
            colvarValorInicialInt = New TableSchema.TableColumn(schemaTable)
            colvarValorInicialInt.ColumnName = "ValorInicialINT"
            colvarValorInicialInt.DataType = DbType.Int32
            colvarValorInicialInt.MaxLength = 0
            colvarValorInicialInt.AutoIncrement = False
            colvarValorInicialInt.IsNullable = True
            colvarValorInicialInt.IsPrimaryKey = False
            colvarValorInicialInt.IsForeignKey = False
            colvarValorInicialInt.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorInicialInt)

            Dim colvarValorInicialFloat As TableSchema.TableColumn
            colvarValorInicialFloat = New TableSchema.TableColumn(schemaTable)
            colvarValorInicialFloat.ColumnName = "ValorInicialFloat"
            ' DbType.Double is the CLR Double, so the property for this column is Double and its
            ' null fallback is 0.0.
            colvarValorInicialFloat.DataType = DbType.Double
            colvarValorInicialFloat.MaxLength = 0
            colvarValorInicialFloat.AutoIncrement = False
            colvarValorInicialFloat.IsNullable = True
            colvarValorInicialFloat.IsPrimaryKey = False
            colvarValorInicialFloat.IsForeignKey = False
            colvarValorInicialFloat.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorInicialFloat)

            Dim colvarValorInicialDate As TableSchema.TableColumn
            colvarValorInicialDate = New TableSchema.TableColumn(schemaTable)
            colvarValorInicialDate.ColumnName = "ValorInicialDate"
            colvarValorInicialDate.DataType = DbType.DateTime
            colvarValorInicialDate.MaxLength = 0
            colvarValorInicialDate.AutoIncrement = False
            colvarValorInicialDate.IsNullable = True
            colvarValorInicialDate.IsPrimaryKey = False
            colvarValorInicialDate.IsForeignKey = False
            colvarValorInicialDate.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorInicialDate)

            ' Index 12 opens the Valor group; its 500-character limit matches ValorInicialTexto.
            Dim colvarValorTexto As TableSchema.TableColumn
            colvarValorTexto = New TableSchema.TableColumn(schemaTable)
            colvarValorTexto.ColumnName = "ValorTexto"
            colvarValorTexto.DataType = DbType.AnsiString
            colvarValorTexto.MaxLength = 500
            colvarValorTexto.AutoIncrement = False
            colvarValorTexto.IsNullable = True
            colvarValorTexto.IsPrimaryKey = False
            colvarValorTexto.IsForeignKey = False
            colvarValorTexto.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorTexto)

            Dim colvarValorBit As TableSchema.TableColumn
            colvarValorBit = New TableSchema.TableColumn(schemaTable)
            colvarValorBit.ColumnName = "ValorBit"
            colvarValorBit.DataType = DbType.Boolean
            colvarValorBit.MaxLength = 0
            colvarValorBit.AutoIncrement = False
            colvarValorBit.IsNullable = True
            colvarValorBit.IsPrimaryKey = False
            colvarValorBit.IsForeignKey = False
            colvarValorBit.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorBit)

            Dim colvarValorInt As TableSchema.TableColumn
            colvarValorInt = New TableSchema.TableColumn(schemaTable)
            colvarValorInt.ColumnName = "ValorINT"
            colvarValorInt.DataType = DbType.Int32
            colvarValorInt.MaxLength = 0
            colvarValorInt.AutoIncrement = False
            colvarValorInt.IsNullable = True
            colvarValorInt.IsPrimaryKey = False
            colvarValorInt.IsForeignKey = False
            colvarValorInt.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorInt)

            Dim colvarValorFloat As TableSchema.TableColumn
            colvarValorFloat = New TableSchema.TableColumn(schemaTable)
            colvarValorFloat.ColumnName = "ValorFloat"
            colvarValorFloat.DataType = DbType.Double
            colvarValorFloat.MaxLength = 0
            colvarValorFloat.AutoIncrement = False
            colvarValorFloat.IsNullable = True
            colvarValorFloat.IsPrimaryKey = False
            colvarValorFloat.IsForeignKey = False
            colvarValorFloat.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorFloat)

            Dim colvarValorDate As TableSchema.TableColumn
            colvarValorDate = New TableSchema.TableColumn(schemaTable)
            colvarValorDate.ColumnName = "ValorDate"
            colvarValorDate.DataType = DbType.DateTime
            colvarValorDate.MaxLength = 0
            colvarValorDate.AutoIncrement = False
            colvarValorDate.IsNullable = True
            colvarValorDate.IsPrimaryKey = False
            colvarValorDate.IsForeignKey = False
            colvarValorDate.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorDate)

            ' Index 17: nullable Boolean, read as False when null.
            Dim colvarValorAtualizado As TableSchema.TableColumn
            colvarValorAtualizado = New TableSchema.TableColumn(schemaTable)
            colvarValorAtualizado.ColumnName = "ValorAtualizado"
            colvarValorAtualizado.DataType = DbType.Boolean
            colvarValorAtualizado.MaxLength = 0
            colvarValorAtualizado.AutoIncrement = False
            colvarValorAtualizado.IsNullable = True
            colvarValorAtualizado.IsPrimaryKey = False
            colvarValorAtualizado.IsForeignKey = False
            colvarValorAtualizado.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorAtualizado)

            ' Indexes 18 to 23 are three pairs, each a DateTime column followed by a 250-character
            ' AnsiString column. Insert and Update take all six as parameters and also pass a user
            ' name to Save.
            Dim colvarCreatedOn As TableSchema.TableColumn
            colvarCreatedOn = New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn
            colvarCreatedBy = New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As TableSchema.TableColumn
            colvarModifiedOn = New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As TableSchema.TableColumn
            colvarModifiedBy = New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn
            colvarDeletedOn = New TableSchema.TableColumn(schemaTable)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn
            colvarDeletedBy = New TableSchema.TableColumn(schemaTable)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarDeletedBy)


            ' Assigning BaseSchema here is what stops the Schema property from calling SetSQLProps
            ' again. The registration that follows makes the named provider resolve this table
            ' name to this definition.
            BaseSchema = schemaTable
            ' Add this table to the database's master table list
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("D_TransferenciaFuncionarioDetalhe", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Starts a SubSonic Query over this table. Reading Schema first ensures the metadata is built,
    ''' even when no instance exists yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function


#Region "Data Properties"
    ''' <summary>
    ''' Primary key property. It is the only Int32 column with no null fallback and no HasValue
    ''' companion, which matches its non-nullable flag. Update sets it to choose the target row;
    ''' Insert leaves it to the database.
    ''' </summary>
    <XmlAttribute("Pk_TransferenciaFuncionarioDetalhe")>
    Public Property [Pk_TransferenciaFuncionarioDetalhe] As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_TransferenciaFuncionarioDetalhe)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_TransferenciaFuncionarioDetalhe, value)
        End Set
    End Property


    ''' <summary>
    ''' Nullable column exposed as plain Int32: the getter turns null into 0 through If(..., 0), so
    ''' reading 0 may mean either a stored 0 or no value. Check Fk_TransferenciaFuncionarioHasValue
    ''' to tell the two apart. Assigning this property always stores a non-null number.
    ''' </summary>
    <XmlAttribute("Fk_TransferenciaFuncionario")>
    Public Property [Fk_TransferenciaFuncionario] As Int32
        Get
            Return If(GetColumnValue(Of Int32?)(Columns.Fk_TransferenciaFuncionario), 0)
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.Fk_TransferenciaFuncionario, value)
        End Set
    End Property

    ''' <summary>
    ''' Companion flag, marked XmlIgnore so it is not serialized as its own attribute. Getting it
    ''' reports whether the column is non-null. Setting it to False stores null; setting it to True
    ''' stores 0 only if the column is currently null and otherwise keeps the number. Example: with
    ''' the column null, setting True stores 0, so Fk_TransferenciaFuncionario reads 0 and the flag
    ''' reads True. Setting False then stores null; the value still reads 0, but the flag reads
    ''' False.
    ''' </summary>
    <XmlIgnore()>
    Public Property [Fk_TransferenciaFuncionarioHasValue] As Boolean
        Get
            Return If(GetColumnValue(Of Int32?)(Columns.Fk_TransferenciaFuncionario).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim c As System.Nullable(Of Int32) = GetColumnValue(Of Int32?)(Columns.Fk_TransferenciaFuncionario)
            If Not value Then
                SetColumnValue(Columns.Fk_TransferenciaFuncionario, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.Fk_TransferenciaFuncionario, 0)
            End If
        End Set
    End Property


    ''' <summary>
    ''' String columns have no fallback and no HasValue companion: a null column reads back as
    ''' Nothing, and assigning Nothing stores null.
    ''' </summary>
    <XmlAttribute("DescricaoCampo")>
    Public Property [DescricaoCampo] As String
        Get
            Return GetColumnValue(Of String)(Columns.DescricaoCampo)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DescricaoCampo, value)
        End Set
    End Property


    <XmlAttribute("TabelaBD")>
    Public Property [TabelaBD] As String
        Get
            Return GetColumnValue(Of String)(Columns.TabelaBD)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.TabelaBD, value)
        End Set
    End Property


    <XmlAttribute("CampoBD")>
    Public Property [CampoBD] As String
        Get
            Return GetColumnValue(Of String)(Columns.CampoBD)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CampoBD, value)
        End Set
    End Property


    ''' <summary>
    ''' Same null-to-0 mapping as Fk_TransferenciaFuncionario; TipoCampoBDHasValue separates a
    ''' stored 0 from null.
    ''' </summary>
    <XmlAttribute("TipoCampoBD")>
    Public Property [TipoCampoBD] As Int32
        Get
            Return If(GetColumnValue(Of Int32?)(Columns.TipoCampoBD), 0)
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.TipoCampoBD, value)
        End Set
    End Property

    ''' <summary>
    ''' Same three-way setter: False clears the column to null, True stores 0 only when the column
    ''' is null, and True on a column that already has a number leaves it unchanged.
    ''' </summary>
    <XmlIgnore()>
    Public Property [TipoCampoBDHasValue] As Boolean
        Get
            Return If(GetColumnValue(Of Int32?)(Columns.TipoCampoBD).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim c As System.Nullable(Of Int32) = GetColumnValue(Of Int32?)(Columns.TipoCampoBD)
            If Not value Then
                SetColumnValue(Columns.TipoCampoBD, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.TipoCampoBD, 0)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same null-to-0 mapping; Pk_RegistoDaTabelaHasValue separates a stored 0 from null.
    ''' </summary>
    <XmlAttribute("Pk_RegistoDaTabela")>
    Public Property [Pk_RegistoDaTabela] As Int32
        Get
            Return If(GetColumnValue(Of Int32?)(Columns.Pk_RegistoDaTabela), 0)
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.Pk_RegistoDaTabela, value)
        End Set
    End Property

    ''' <summary>
    ''' Same three-way setter as the other Int32 HasValue flags; the 0 it stores on switching on
    ''' equals the getter's fallback.
    ''' </summary>
    <XmlIgnore()>
    Public Property [Pk_RegistoDaTabelaHasValue] As Boolean
        Get
            Return If(GetColumnValue(Of Int32?)(Columns.Pk_RegistoDaTabela).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim c As System.Nullable(Of Int32) = GetColumnValue(Of Int32?)(Columns.Pk_RegistoDaTabela)
            If Not value Then
                SetColumnValue(Columns.Pk_RegistoDaTabela, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.Pk_RegistoDaTabela, 0)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Text of the ValorInicial group; a null column reads back as Nothing.
    ''' </summary>
    <XmlAttribute("ValorInicialTexto")>
    Public Property [ValorInicialTexto] As String
        Get
            Return GetColumnValue(Of String)(Columns.ValorInicialTexto)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ValorInicialTexto, value)
        End Set
    End Property


    ''' <summary>
    ''' Boolean column exposed as plain Boolean: null reads as False, so False alone does not show
    ''' whether a value was stored; check ValorInicialBitHasValue.
    ''' </summary>
    <XmlAttribute("ValorInicialBit")>
    Public Property [ValorInicialBit] As Boolean
        Get
            Return If(GetColumnValue(Of Boolean?)(Columns.ValorInicialBit), False)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.ValorInicialBit, value)
        End Set
    End Property

    ''' <summary>
    ''' Switching on from null stores False rather than True, which matches the getter's fallback,
    ''' so the visible value does not change. Example: a null column reads False; setting this flag
    ''' to True stores False, the value still reads False, and the flag now reads True.
    ''' </summary>
    <XmlIgnore()>
    Public Property [ValorInicialBitHasValue] As Boolean
        Get
            Return If(GetColumnValue(Of Boolean?)(Columns.ValorInicialBit).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of Boolean?)(Columns.ValorInicialBit)
            If Not value Then
                SetColumnValue(Columns.ValorInicialBit, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.ValorInicialBit, False)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Int32 of the ValorInicial group; null reads as 0.
    ''' </summary>
    <XmlAttribute("ValorInicialINT")>
    Public Property [ValorInicialINT] As Int32
        Get
            Return If(GetColumnValue(Of Int32?)(Columns.ValorInicialINT), 0)
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.ValorInicialINT, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True from null stores 0, and setting False stores null; a number that is already
    ''' stored is kept.
    ''' </summary>
    <XmlIgnore()>
    Public Property [ValorInicialINTHasValue] As Boolean
        Get
            Return If(GetColumnValue(Of Int32?)(Columns.ValorInicialINT).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim c As System.Nullable(Of Int32) = GetColumnValue(Of Int32?)(Columns.ValorInicialINT)
            If Not value Then
                SetColumnValue(Columns.ValorInicialINT, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.ValorInicialINT, 0)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Double of the ValorInicial group: the Integer literal in the fallback widens, so null reads
    ''' as 0.0.
    ''' </summary>
    <XmlAttribute("ValorInicialFloat")>
    Public Property [ValorInicialFloat] As Double
        Get
            Return If(GetColumnValue(Of Double?)(Columns.ValorInicialFloat), 0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorInicialFloat, value)
        End Set
    End Property

    ''' <summary>
    ''' Switching on from null stores 0, so the value reads 0.0 both before and after; only this
    ''' flag changes.
    ''' </summary>
    <XmlIgnore()>
    Public Property [ValorInicialFloatHasValue] As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.ValorInicialFloat).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.ValorInicialFloat)
            If Not value Then
                SetColumnValue(Columns.ValorInicialFloat, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.ValorInicialFloat, 0)
            End If
        End Set
    End Property


    ''' <summary>
    ''' DateTime column: null reads back as the fixed fallback date built in this getter, not as
    ''' DateTime.MinValue, so a check against MinValue never detects a missing date. Use
    ''' ValorInicialDateHasValue instead.
    ''' </summary>
    <XmlAttribute("ValorInicialDate")>
    Public Property [ValorInicialDate] As DateTime
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.ValorInicialDate), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ValorInicialDate, value)
        End Set
    End Property

    ''' <summary>
    ''' Switching on from null stores the same fallback date the getter returns. Example: a null
    ''' column already reads as the fallback; after setting this flag to True the stored value
    ''' equals that fallback, the getter returns the same date, and the flag reads True.
    ''' </summary>
    <XmlIgnore()>
    Public Property [ValorInicialDateHasValue] As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.ValorInicialDate).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim c As System.Nullable(Of DateTime) = GetColumnValue(Of DateTime?)(Columns.ValorInicialDate)
            If Not value Then
                SetColumnValue(Columns.ValorInicialDate, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.ValorInicialDate, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property


    ''' <summary>
    ''' Text of the Valor group; it passes null through as Nothing, like ValorInicialTexto.
    ''' </summary>
    <XmlAttribute("ValorTexto")>
    Public Property [ValorTexto] As String
        Get
            Return GetColumnValue(Of String)(Columns.ValorTexto)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ValorTexto, value)
        End Set
    End Property


    ''' <summary>
    ''' Boolean of the Valor group; null reads as False, and ValorBitHasValue tells whether a value
    ''' was stored.
    ''' </summary>
    <XmlAttribute("ValorBit")>
    Public Property [ValorBit] As Boolean
        Get
            Return If(GetColumnValue(Of Boolean?)(Columns.ValorBit), False)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.ValorBit, value)
        End Set
    End Property

    ''' <summary>
    ''' Switching on from null stores False, matching the getter's fallback; switching off stores
    ''' null.
    ''' </summary>
    <XmlIgnore()>
    Public Property [ValorBitHasValue] As Boolean
        Get
            Return If(GetColumnValue(Of Boolean?)(Columns.ValorBit).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of Boolean?)(Columns.ValorBit)
            If Not value Then
                SetColumnValue(Columns.ValorBit, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.ValorBit, False)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Int32 of the Valor group; null reads as 0, so pair it with ValorINTHasValue.
    ''' </summary>
    <XmlAttribute("ValorINT")>
    Public Property [ValorINT] As Int32
        Get
            Return If(GetColumnValue(Of Int32?)(Columns.ValorINT), 0)
        End Get
        Set(ByVal value As Int32)
            SetColumnValue(Columns.ValorINT, value)
        End Set
    End Property

    ''' <summary>
    ''' Same three-way setter as ValorInicialINTHasValue.
    ''' </summary>
    <XmlIgnore()>
    Public Property [ValorINTHasValue] As Boolean
        Get
            Return If(GetColumnValue(Of Int32?)(Columns.ValorINT).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim c As System.Nullable(Of Int32) = GetColumnValue(Of Int32?)(Columns.ValorINT)
            If Not value Then
                SetColumnValue(Columns.ValorINT, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.ValorINT, 0)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Double of the Valor group; null reads as 0.0.
    ''' </summary>
    <XmlAttribute("ValorFloat")>
    Public Property [ValorFloat] As Double
        Get
            Return If(GetColumnValue(Of Double?)(Columns.ValorFloat), 0)
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorFloat, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property [ValorFloatHasValue] As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.ValorFloat).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim c As System.Nullable(Of Double) = GetColumnValue(Of Double?)(Columns.ValorFloat)
            If Not value Then
                SetColumnValue(Columns.ValorFloat, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.ValorFloat, 0)
            End If
        End Set
    End Property


    ''' <summary>
    ''' DateTime of the Valor group; null reads as the same fallback date as ValorInicialDate, so
    ''' ValorDateHasValue is the reliable null test.
    ''' </summary>
    <XmlAttribute("ValorDate")>
    Public Property [ValorDate] As DateTime
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.ValorDate), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ValorDate, value)
        End Set
    End Property

    ''' <summary>
    ''' Switching on from null stores the getter's fallback date; switching off stores null.
    ''' </summary>
    <XmlIgnore()>
    Public Property [ValorDateHasValue] As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.ValorDate).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim c As System.Nullable(Of DateTime) = GetColumnValue(Of DateTime?)(Columns.ValorDate)
            If Not value Then
                SetColumnValue(Columns.ValorDate, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.ValorDate, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property


    ''' <summary>
    ''' Nullable Boolean exposed as plain Boolean; null and a stored False both read False, and
    ''' ValorAtualizadoHasValue tells them apart.
    ''' </summary>
    <XmlAttribute("ValorAtualizado")>
    Public Property [ValorAtualizado] As Boolean
        Get
            Return If(GetColumnValue(Of Boolean?)(Columns.ValorAtualizado), False)
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.ValorAtualizado, value)
        End Set
    End Property

    ''' <summary>
    ''' Switching on from null stores False; a value that is already stored, True or False, is left
    ''' as it is.
    ''' </summary>
    <XmlIgnore()>
    Public Property [ValorAtualizadoHasValue] As Boolean
        Get
            Return If(GetColumnValue(Of Boolean?)(Columns.ValorAtualizado).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim c As System.Nullable(Of Boolean) = GetColumnValue(Of Boolean?)(Columns.ValorAtualizado)
            If Not value Then
                SetColumnValue(Columns.ValorAtualizado, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.ValorAtualizado, False)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Audit date with the same fallback mapping. Insert and Update pass a DateTime for it
    ''' unconditionally, so after either one this column is non-null, even when the caller had no
    ''' real date.
    ''' </summary>
    <XmlAttribute("CreatedOn")>
    Public Property [CreatedOn] As DateTime
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False is the only way on an instance to put the column back to null.
    ''' </summary>
    <XmlIgnore()>
    Public Property [CreatedOnHasValue] As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim c As System.Nullable(Of DateTime) = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property


    ''' <summary>
    ''' Audit text of up to 250 characters; null passes through unchanged.
    ''' </summary>
    <XmlAttribute("CreatedBy")>
    Public Property [CreatedBy] As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property


    ''' <summary>
    ''' Same fallback-date mapping as CreatedOn; ModifiedOnHasValue reports whether the column is
    ''' null.
    ''' </summary>
    <XmlAttribute("ModifiedOn")>
    Public Property [ModifiedOn] As DateTime
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property [ModifiedOnHasValue] As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim c As System.Nullable(Of DateTime) = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property


    ''' <summary>
    ''' Audit text of up to 250 characters; null passes through unchanged.
    ''' </summary>
    <XmlAttribute("ModifiedBy")>
    Public Property [ModifiedBy] As String
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property


    ''' <summary>
    ''' Same fallback-date mapping; reading DeletedOn gives a date even for a row where it was never
    ''' set, so test DeletedOnHasValue instead of the date.
    ''' </summary>
    <XmlAttribute("DeletedOn")>
    Public Property [DeletedOn] As DateTime
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.DeletedOn), New DateTime(1900, 1, 1))
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()>
    Public Property [DeletedOnHasValue] As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim c As System.Nullable(Of DateTime) = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property


    ''' <summary>
    ''' Last audit text column, up to 250 characters; null passes through unchanged.
    ''' </summary>
    <XmlAttribute("DeletedBy")>
    Public Property [DeletedBy] As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

#Region "Shared CRUD Methods"

    ''' <summary>
    ''' Inserts one row from 23 values, one for each non-key column; the key is left to the
    ''' database. All parameters except the strings are non-nullable, so the nullable numeric,
    ''' Boolean and DateTime columns are always written as a value such as 0, False or a date, never
    ''' as null. A caller that needs nulls should build an instance, use the HasValue setters and
    ''' call Save directly.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_TransferenciaFuncionario As Int32, ByVal varDescricaoCampo As String, ByVal varTabelaBD As String, ByVal varCampoBD As String, ByVal varTipoCampoBD As Int32, ByVal varPk_RegistoDaTabela As Int32, ByVal varValorInicialTexto As String, ByVal varValorInicialBit As Boolean, ByVal varValorInicialINT As Int32, ByVal varValorInicialFloat As Double, ByVal varValorInicialDate As DateTime, ByVal varValorTexto As String, ByVal varValorBit As Boolean, ByVal varValorINT As Int32, ByVal varValorFloat As Double, ByVal varValorDate As DateTime, ByVal varValorAtualizado As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' The parameterless constructor marks this instance new, so the Save below performs an
        ' insert.
        Dim item As New D_TransferenciaFuncionarioDetalhe()

        item.Fk_TransferenciaFuncionario = varFk_TransferenciaFuncionario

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

        ' The user name given to Save is the request user's name inside an ASP.NET request, and
        ' the name from Thread.CurrentPrincipal everywhere else.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates the row whose key is varPk_TransferenciaFuncionarioDetalhe without reading it first:
    ''' a fresh instance is filled from all 24 parameters and then flagged as not new. Every column,
    ''' including the created and deleted audit pairs, is assigned from a parameter, so callers must
    ''' pass the row's current values for anything they do not mean to change. No nullable column
    ''' can be set to null through this method.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_TransferenciaFuncionarioDetalhe As Int32, ByVal varFk_TransferenciaFuncionario As Int32, ByVal varDescricaoCampo As String, ByVal varTabelaBD As String, ByVal varCampoBD As String, ByVal varTipoCampoBD As Int32, ByVal varPk_RegistoDaTabela As Int32, ByVal varValorInicialTexto As String, ByVal varValorInicialBit As Boolean, ByVal varValorInicialINT As Int32, ByVal varValorInicialFloat As Double, ByVal varValorInicialDate As DateTime, ByVal varValorTexto As String, ByVal varValorBit As Boolean, ByVal varValorINT As Int32, ByVal varValorFloat As Double, ByVal varValorDate As DateTime, ByVal varValorAtualizado As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As New D_TransferenciaFuncionarioDetalhe()

        ' The key is assigned so that Save can identify the existing row; a key with no matching
        ' row is left to Save and the database to handle.
        item.Pk_TransferenciaFuncionarioDetalhe = varPk_TransferenciaFuncionarioDetalhe

        item.Fk_TransferenciaFuncionario = varFk_TransferenciaFuncionario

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

        ' Clears the new flag that the constructor set. Without this step Save would try an
        ' insert; with the key assigned above, it targets the existing row.
        item.IsNew = False
        ' The user name is chosen in the same way as in Insert.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each accessor returns column metadata by position; index 0 pairs with the first Columns.Add
    ''' in GetTableSchema. Adding, removing or reordering columns there shifts every index below.
    ''' For example, inserting a column right after the key would make
    ''' Fk_TransferenciaFuncionarioColumn return that new column. Reading Schema first ensures the
    ''' metadata is built.
    ''' </summary>
    Public Shared ReadOnly Property Pk_TransferenciaFuncionarioDetalheColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    ''' <summary>
    ''' Index 1, the second column added in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Fk_TransferenciaFuncionarioColumn() As TableSchema.TableColumn
        Get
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
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Pk_RegistoDaTabelaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    ''' <summary>
    ''' Index 7 begins the ValorInicial group and index 12 begins the Valor group, following the
    ''' five-form order of the schema.
    ''' </summary>
    Public Shared ReadOnly Property ValorInicialTextoColumn() As TableSchema.TableColumn
        Get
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

    ''' <summary>
    ''' Index 12: first column of the Valor group, five positions after ValorInicialTextoColumn.
    ''' </summary>
    Public Shared ReadOnly Property ValorTextoColumn() As TableSchema.TableColumn
        Get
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
            Return Schema.Columns(17)
        End Get
    End Property

    ''' <summary>
    ''' Indexes 18 to 23 are the audit columns, in the order they were added.
    ''' </summary>
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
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

    ''' <summary>
    ''' Index 23 is the last of the 24 columns, so any column added later would follow it.
    ''' </summary>
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(23)
        End Get
    End Property

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Column-name strings used as keys by every property's GetColumnValue and SetColumnValue call,
    ''' and usable with the column-loading constructor. Each value must equal the ColumnName given
    ''' in GetTableSchema; a mismatch would make the matching property read and write a column the
    ''' schema does not define.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        ''' <summary>
        ''' The member is spelled Pk_, but the value keeps the table's upper-case "PK_" spelling
        ''' used in GetTableSchema.
        ''' </summary>
        Public Shared Pk_TransferenciaFuncionarioDetalhe As String = "PK_TransferenciaFuncionarioDetalhe"
        ''' <summary>
        ''' The member is spelled Fk_, but the value keeps the upper-case "FK_" spelling of the
        ''' schema.
        ''' </summary>
        Public Shared Fk_TransferenciaFuncionario As String = "FK_TransferenciaFuncionario"
        Public Shared DescricaoCampo As String = "DescricaoCampo"
        Public Shared TabelaBD As String = "TabelaBD"
        Public Shared CampoBD As String = "CampoBD"
        Public Shared TipoCampoBD As String = "TipoCampoBD"
        ''' <summary>
        ''' Same case mapping as the key: the member Pk_RegistoDaTabela holds "PK_RegistoDaTabela".
        ''' </summary>
        Public Shared Pk_RegistoDaTabela As String = "PK_RegistoDaTabela"
        Public Shared ValorInicialTexto As String = "ValorInicialTexto"
        Public Shared ValorInicialBit As String = "ValorInicialBit"
        ''' <summary>
        ''' "INT" is upper case both here and in the schema's ValorInicialINT column name.
        ''' </summary>
        Public Shared ValorInicialINT As String = "ValorInicialINT"
        Public Shared ValorInicialFloat As String = "ValorInicialFloat"
        Public Shared ValorInicialDate As String = "ValorInicialDate"
        Public Shared ValorTexto As String = "ValorTexto"
        Public Shared ValorBit As String = "ValorBit"
        ''' <summary>
        ''' "ValorINT" likewise matches the upper-case spelling in the schema.
        ''' </summary>
        Public Shared ValorINT As String = "ValorINT"
        Public Shared ValorFloat As String = "ValorFloat"
        Public Shared ValorDate As String = "ValorDate"
        Public Shared ValorAtualizado As String = "ValorAtualizado"
        ''' <summary>
        ''' These six audit names close the list in the same order as their positions in the schema.
        ''' </summary>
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
