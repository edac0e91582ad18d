Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
''' <summary>
''' ActiveRecord class which wraps the RegistoBiografico table.
''' </summary>
<Serializable()> _
Public Class RegistoBiografico
    Inherits ActiveRecord(Of RegistoBiografico)


#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a blank record. The schema comes first, because SetDefaults reads the column list.
    ''' The record is then marked new so Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        ' Defaults come from InitSetDefaults. The key constructor and the column-name constructor
        ' use the same private wrapper, so New(), New(keyID) and New(columnName, columnValue) all
        ' start from the same default values before they part ways. A change to how defaults are
        ' applied therefore reaches all three at once.
        InitSetDefaults()
        ' MarkNew turns this blank record into an insert candidate rather than a loaded row.
        ' Update builds its record with this constructor and then sets IsNew = False just before
        ' Save. That reversal assumes the record starts out marked new, so removing MarkNew here
        ' would change the state that Update undoes.
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike New(), this constructor never calls SetDefaults. When useDatabaseDefaults is False,
    ''' no defaults are applied at all before the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ' This constructor is the only caller of ForceDefaults in the class. Every other
            ' constructor that applies defaults goes through InitSetDefaults and SetDefaults. The
            ' two routes are separate, so a change made to one does not reach the other.
            ForceDefaults()
        End If
        ' MarkNew runs whichever branch the If takes, so a record built with True or with False is
        ' new either way. The flag changes only whether defaults are applied.
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        ' InitSetDefaults does nothing besides this call. Putting another defaults routine here
        ' changes the starting values of the three constructors that call it, but not those of
        ' New(useDatabaseDefaults).
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key, IDRegisto, equals keyID. Defaults are set before the load.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        ' Defaults are applied before LoadByKey, so the record already holds them when the load
        ' begins. This constructor never calls MarkNew, so whether the instance counts as new
        ' afterwards is left to LoadByKey and not decided in this class.
        InitSetDefaults()
        ' keyID is typed Object and goes to LoadByKey unchanged. This class neither converts it to
        ' the Integer type of IDRegisto nor checks it for Nothing.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column. Pass a name from Columns so it matches the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' columnName is passed exactly as given. Columns.Dr yields "DR" and Columns.Id_Categoria
        ' yields "ID_Categoria", so writing the property names "Dr" or "Id_Categoria" by hand
        ' would name columns spelled differently from those declared in GetTableSchema. As in the
        ' key constructor, MarkNew is not called here.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first, because applying defaults and loading both need the
    ''' column list from the schema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        ' GetTableSchema is Private, so a derived class can reach the schema build only through
        ' this Protected Shared method. The Schema getter also calls it whenever BaseSchema is
        ' still Nothing.
        GetTableSchema()
    End Sub

#End Region

#Region "Schema Accessor"

    ''' <summary>
    ''' Schema is Shared, so a single column list serves every RegistoBiografico instance,
    ''' CreateQuery and all 57 typed column accessors. None of them builds or keeps a separate copy.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Schema may be read before any instance exists, for example by CreateQuery or a typed
            ' column accessor, so the getter builds the schema on demand.
            If BaseSchema Is Nothing Then
                ' SetSQLProps returns nothing and fills BaseSchema as a side effect. That is why
                ' the getter can return BaseSchema straight after this call.
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Builds the column list for dbo.RegistoBiografico on the provider
    ''' "SubSonicProviderVencimentosP" and registers it with that provider.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        ' Every constructor runs SetSQLProps, so this guard keeps the schema from being rebuilt
        ' and re-registered each time a record is created.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("RegistoBiografico", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            ' A new, empty collection is assigned before any column exists, so the Add calls below
            ' alone set the contents and their order. Nothing from an earlier schema object
            ' carries over into this one.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarIDRegisto As New TableSchema.TableColumn(schema)
            colvarIDRegisto.ColumnName = "IDRegisto"
            colvarIDRegisto.DataType = DbType.Int32
            ' MaxLength is 0 for every numeric, date and Boolean column in this method. Only the
            ' text columns carry a positive length, and the values used are 50, 255, 30, 2 and
            ' 100.
            colvarIDRegisto.MaxLength = 0
            ' IDRegisto is the only non-nullable column and the only key. AutoIncrement means the
            ' database assigns it, which is why Insert never sets it and Update uses it only to
            ' pick the row.
            colvarIDRegisto.AutoIncrement = True
            colvarIDRegisto.IsNullable = False
            colvarIDRegisto.IsPrimaryKey = True
            colvarIDRegisto.IsForeignKey = False
            ' IsReadOnly is False on all 57 columns, the auto-increment key included, so this flag
            ' sets no column apart from the others.
            colvarIDRegisto.IsReadOnly = False

            ' The order of these Add calls fixes the positions the typed column accessors use,
            ' from 0 for IDRegisto to 56 for DeletedBy. Keep the two lists in step.
            schema.Columns.Add(colvarIDRegisto)

            ' Every column goes through the same steps: construct it with schema as its owner, set
            ' name, type, length and flags, then Add it. Its index is fixed by when Add runs, not
            ' by when the TableColumn was constructed. Reordering the Dim blocks alone therefore
            ' changes nothing, but reordering the Add calls does.
            Dim colvarFuncionario As New TableSchema.TableColumn(schema)
            colvarFuncionario.ColumnName = "Funcionario"
            colvarFuncionario.DataType = DbType.Int32
            colvarFuncionario.MaxLength = 0
            ' Only IDRegisto has AutoIncrement True. Funcionario and every column after it are
            ' declared False, so the key is the only column this schema treats as generated.
            colvarFuncionario.AutoIncrement = False
            ' From here on every column is nullable. IsForeignKey is False, so this schema
            ' declares no relation from Funcionario to another table.
            colvarFuncionario.IsNullable = True
            colvarFuncionario.IsPrimaryKey = False
            colvarFuncionario.IsForeignKey = False
            colvarFuncionario.IsReadOnly = False

            schema.Columns.Add(colvarFuncionario)

            Dim colvarAno As New TableSchema.TableColumn(schema)
            colvarAno.ColumnName = "Ano"
            ' Ano is text of up to 50 characters, not a number. It is compared and sorted as a
            ' string.
            colvarAno.DataType = DbType.AnsiString
            ' Ano shares the 50-character limit with Nivel. Because the value is text, years order
            ' by character, so "10" sorts before "9" even though it is the larger number.
            colvarAno.MaxLength = 50
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False

            schema.Columns.Add(colvarAno)

            Dim colvarEscola As New TableSchema.TableColumn(schema)
            colvarEscola.ColumnName = "Escola"
            colvarEscola.DataType = DbType.AnsiString
            ' Escola holds at most 255 characters. The same limit applies to Forma, Observacoes1
            ' and Observacoes2.
            colvarEscola.MaxLength = 255
            colvarEscola.AutoIncrement = False
            colvarEscola.IsNullable = True
            colvarEscola.IsPrimaryKey = False
            colvarEscola.IsForeignKey = False
            colvarEscola.IsReadOnly = False

            schema.Columns.Add(colvarEscola)

            Dim colvarForma As New TableSchema.TableColumn(schema)
            colvarForma.ColumnName = "Forma"
            colvarForma.DataType = DbType.AnsiString
            colvarForma.MaxLength = 255
            colvarForma.AutoIncrement = False
            colvarForma.IsNullable = True
            colvarForma.IsPrimaryKey = False
            colvarForma.IsForeignKey = False
            colvarForma.IsReadOnly = False

            schema.Columns.Add(colvarForma)

            Dim colvarDr As New TableSchema.TableColumn(schema)
            ' The declared column name is upper-case "DR", while the variable, the Columns field,
            ' the typed accessor and the property all use Dr. Every lookup by name goes through
            ' Columns.Dr, so the spelling used against the table stays "DR".
            colvarDr.ColumnName = "DR"
            colvarDr.DataType = DbType.AnsiString
            ' DR holds at most 30 characters.
            colvarDr.MaxLength = 30
            colvarDr.AutoIncrement = False
            colvarDr.IsNullable = True
            colvarDr.IsPrimaryKey = False
            colvarDr.IsForeignKey = False
            colvarDr.IsReadOnly = False

            schema.Columns.Add(colvarDr)

            Dim colvarTContas As New TableSchema.TableColumn(schema)
            colvarTContas.ColumnName = "TContas"
            ' TContas is the first DateTime column. Inicio, Termo, DataMudancaNivel, CreatedOn,
            ' ModifiedOn and DeletedOn share the type, and all seven are nullable. Each has a
            ' HasValue companion among the properties.
            colvarTContas.DataType = DbType.DateTime
            colvarTContas.MaxLength = 0
            colvarTContas.AutoIncrement = False
            colvarTContas.IsNullable = True
            colvarTContas.IsPrimaryKey = False
            colvarTContas.IsForeignKey = False
            colvarTContas.IsReadOnly = False

            schema.Columns.Add(colvarTContas)

            Dim colvarId_Categoria As New TableSchema.TableColumn(schema)
            ' The declared name has an upper-case prefix, "ID_Categoria", while the property and
            ' the typed accessor are spelled Id_Categoria. Columns.Id_Categoria holds the declared
            ' form, so lookups by name use that spelling.
            colvarId_Categoria.ColumnName = "ID_Categoria"
            colvarId_Categoria.DataType = DbType.Int32
            colvarId_Categoria.MaxLength = 0
            colvarId_Categoria.AutoIncrement = False
            colvarId_Categoria.IsNullable = True
            colvarId_Categoria.IsPrimaryKey = False
            colvarId_Categoria.IsForeignKey = False
            colvarId_Categoria.IsReadOnly = False

            schema.Columns.Add(colvarId_Categoria)

            Dim colvarHorasSemanais As New TableSchema.TableColumn(schema)
            colvarHorasSemanais.ColumnName = "HorasSemanais"
            ' HorasSemanais is stored as a Double, so fractional hours such as 22.5 are kept.
            colvarHorasSemanais.DataType = DbType.Double
            colvarHorasSemanais.MaxLength = 0
            colvarHorasSemanais.AutoIncrement = False
            colvarHorasSemanais.IsNullable = True
            colvarHorasSemanais.IsPrimaryKey = False
            colvarHorasSemanais.IsForeignKey = False
            colvarHorasSemanais.IsReadOnly = False

            schema.Columns.Add(colvarHorasSemanais)

            Dim colvarInicio As New TableSchema.TableColumn(schema)
            colvarInicio.ColumnName = "Inicio"
            ' Inicio and Termo are two separate nullable dates. Nothing in this class compares
            ' them, so a Termo earlier than Inicio is stored as given.
            colvarInicio.DataType = DbType.DateTime
            colvarInicio.MaxLength = 0
            colvarInicio.AutoIncrement = False
            colvarInicio.IsNullable = True
            colvarInicio.IsPrimaryKey = False
            colvarInicio.IsForeignKey = False
            colvarInicio.IsReadOnly = False

            schema.Columns.Add(colvarInicio)

            Dim colvarTermo As New TableSchema.TableColumn(schema)
            colvarTermo.ColumnName = "Termo"
            colvarTermo.DataType = DbType.DateTime
            colvarTermo.MaxLength = 0
            colvarTermo.AutoIncrement = False
            colvarTermo.IsNullable = True
            colvarTermo.IsPrimaryKey = False
            colvarTermo.IsForeignKey = False
            colvarTermo.IsReadOnly = False

            schema.Columns.Add(colvarTermo)

            ' Each holiday count and its matching Tempo column are separate integers. Neither is
            ' derived from the other here.
            Dim colvarFeriasConcedidas As New TableSchema.TableColumn(schema)
            colvarFeriasConcedidas.ColumnName = "FeriasConcedidas"
            ' The Ferias columns form five pairs, each a base count followed by its Tempo column.
            ' All ten are Int32 and nullable, and the schema records no unit for any of them.
            colvarFeriasConcedidas.DataType = DbType.Int32
            colvarFeriasConcedidas.MaxLength = 0
            colvarFeriasConcedidas.AutoIncrement = False
            colvarFeriasConcedidas.IsNullable = True
            colvarFeriasConcedidas.IsPrimaryKey = False
            colvarFeriasConcedidas.IsForeignKey = False
            colvarFeriasConcedidas.IsReadOnly = False

            schema.Columns.Add(colvarFeriasConcedidas)

            Dim colvarFeriasConcedidasTempo As New TableSchema.TableColumn(schema)
            ' Each Tempo column is added straight after its base column, so every pair holds
            ' consecutive indices. Here FeriasConcedidas is 11 and FeriasConcedidasTempo is 12.
            colvarFeriasConcedidasTempo.ColumnName = "FeriasConcedidasTempo"
            colvarFeriasConcedidasTempo.DataType = DbType.Int32
            colvarFeriasConcedidasTempo.MaxLength = 0
            colvarFeriasConcedidasTempo.AutoIncrement = False
            colvarFeriasConcedidasTempo.IsNullable = True
            colvarFeriasConcedidasTempo.IsPrimaryKey = False
            colvarFeriasConcedidasTempo.IsForeignKey = False
            colvarFeriasConcedidasTempo.IsReadOnly = False

            schema.Columns.Add(colvarFeriasConcedidasTempo)

            Dim colvarFeriasAcumuladas As New TableSchema.TableColumn(schema)
            colvarFeriasAcumuladas.ColumnName = "FeriasAcumuladas"
            ' FeriasAcumuladas and its Tempo column take indices 13 and 14.
            colvarFeriasAcumuladas.DataType = DbType.Int32
            colvarFeriasAcumuladas.MaxLength = 0
            colvarFeriasAcumuladas.AutoIncrement = False
            colvarFeriasAcumuladas.IsNullable = True
            colvarFeriasAcumuladas.IsPrimaryKey = False
            colvarFeriasAcumuladas.IsForeignKey = False
            colvarFeriasAcumuladas.IsReadOnly = False

            schema.Columns.Add(colvarFeriasAcumuladas)

            Dim colvarFeriasAcumuladasTempo As New TableSchema.TableColumn(schema)
            colvarFeriasAcumuladasTempo.ColumnName = "FeriasAcumuladasTempo"
            colvarFeriasAcumuladasTempo.DataType = DbType.Int32
            colvarFeriasAcumuladasTempo.MaxLength = 0
            colvarFeriasAcumuladasTempo.AutoIncrement = False
            colvarFeriasAcumuladasTempo.IsNullable = True
            colvarFeriasAcumuladasTempo.IsPrimaryKey = False
            colvarFeriasAcumuladasTempo.IsForeignKey = False
            colvarFeriasAcumuladasTempo.IsReadOnly = False

            schema.Columns.Add(colvarFeriasAcumuladasTempo)

            Dim colvarFeriasGozadas As New TableSchema.TableColumn(schema)
            colvarFeriasGozadas.ColumnName = "FeriasGozadas"
            ' FeriasGozadas and its Tempo column take indices 15 and 16.
            colvarFeriasGozadas.DataType = DbType.Int32
            colvarFeriasGozadas.MaxLength = 0
            colvarFeriasGozadas.AutoIncrement = False
            colvarFeriasGozadas.IsNullable = True
            colvarFeriasGozadas.IsPrimaryKey = False
            colvarFeriasGozadas.IsForeignKey = False
            colvarFeriasGozadas.IsReadOnly = False

            schema.Columns.Add(colvarFeriasGozadas)

            Dim colvarFeriasGozadasTempo As New TableSchema.TableColumn(schema)
            colvarFeriasGozadasTempo.ColumnName = "FeriasGozadasTempo"
            colvarFeriasGozadasTempo.DataType = DbType.Int32
            colvarFeriasGozadasTempo.MaxLength = 0
            colvarFeriasGozadasTempo.AutoIncrement = False
            colvarFeriasGozadasTempo.IsNullable = True
            colvarFeriasGozadasTempo.IsPrimaryKey = False
            colvarFeriasGozadasTempo.IsForeignKey = False
            colvarFeriasGozadasTempo.IsReadOnly = False

            schema.Columns.Add(colvarFeriasGozadasTempo)

            Dim colvarFeriasDescProprio As New TableSchema.TableColumn(schema)
            colvarFeriasDescProprio.ColumnName = "FeriasDescProprio"
            ' FeriasDescProprio and its Tempo column take indices 17 and 18.
            colvarFeriasDescProprio.DataType = DbType.Int32
            colvarFeriasDescProprio.MaxLength = 0
            colvarFeriasDescProprio.AutoIncrement = False
            colvarFeriasDescProprio.IsNullable = True
            colvarFeriasDescProprio.IsPrimaryKey = False
            colvarFeriasDescProprio.IsForeignKey = False
            colvarFeriasDescProprio.IsReadOnly = False

            schema.Columns.Add(colvarFeriasDescProprio)

            Dim colvarFeriasDescProprioTempo As New TableSchema.TableColumn(schema)
            colvarFeriasDescProprioTempo.ColumnName = "FeriasDescProprioTempo"
            colvarFeriasDescProprioTempo.DataType = DbType.Int32
            colvarFeriasDescProprioTempo.MaxLength = 0
            colvarFeriasDescProprioTempo.AutoIncrement = False
            colvarFeriasDescProprioTempo.IsNullable = True
            colvarFeriasDescProprioTempo.IsPrimaryKey = False
            colvarFeriasDescProprioTempo.IsForeignKey = False
            colvarFeriasDescProprioTempo.IsReadOnly = False

            schema.Columns.Add(colvarFeriasDescProprioTempo)

            Dim colvarFeriasDescSeguinte As New TableSchema.TableColumn(schema)
            colvarFeriasDescSeguinte.ColumnName = "FeriasDescSeguinte"
            ' FeriasDescSeguinte and its Tempo column take indices 19 and 20. This pair closes the
            ' Ferias block, and the first group of Decorridos, Descontar and Total columns
            ' follows.
            colvarFeriasDescSeguinte.DataType = DbType.Int32
            colvarFeriasDescSeguinte.MaxLength = 0
            colvarFeriasDescSeguinte.AutoIncrement = False
            colvarFeriasDescSeguinte.IsNullable = True
            colvarFeriasDescSeguinte.IsPrimaryKey = False
            colvarFeriasDescSeguinte.IsForeignKey = False
            colvarFeriasDescSeguinte.IsReadOnly = False

            schema.Columns.Add(colvarFeriasDescSeguinte)

            Dim colvarFeriasDescSeguinteTempo As New TableSchema.TableColumn(schema)
            colvarFeriasDescSeguinteTempo.ColumnName = "FeriasDescSeguinteTempo"
            colvarFeriasDescSeguinteTempo.DataType = DbType.Int32
            colvarFeriasDescSeguinteTempo.MaxLength = 0
            colvarFeriasDescSeguinteTempo.AutoIncrement = False
            colvarFeriasDescSeguinteTempo.IsNullable = True
            colvarFeriasDescSeguinteTempo.IsPrimaryKey = False
            colvarFeriasDescSeguinteTempo.IsForeignKey = False
            colvarFeriasDescSeguinteTempo.IsReadOnly = False

            schema.Columns.Add(colvarFeriasDescSeguinteTempo)

            ' The Decorridos, Descontar and Total columns are independent. Nothing in this class
            ' derives Total from the other two, so each is stored as given. The same holds for the
            ' Aposent, Diut, Fases, Prog, Conc and ConcDepoisProf groups.
            Dim colvarAntigDecorridos As New TableSchema.TableColumn(schema)
            colvarAntigDecorridos.ColumnName = "AntigDecorridos"
            ' The Antig group takes indices 21 to 23 in the order Decorridos, Descontar, Total.
            ' All seven groups of three keep that order, so each group's Total sits two places
            ' after its Decorridos, for example 21 and 23 here.
            colvarAntigDecorridos.DataType = DbType.Int32
            colvarAntigDecorridos.MaxLength = 0
            colvarAntigDecorridos.AutoIncrement = False
            colvarAntigDecorridos.IsNullable = True
            colvarAntigDecorridos.IsPrimaryKey = False
            colvarAntigDecorridos.IsForeignKey = False
            colvarAntigDecorridos.IsReadOnly = False

            schema.Columns.Add(colvarAntigDecorridos)

            Dim colvarAntigDescontar As New TableSchema.TableColumn(schema)
            colvarAntigDescontar.ColumnName = "AntigDescontar"
            colvarAntigDescontar.DataType = DbType.Int32
            colvarAntigDescontar.MaxLength = 0
            colvarAntigDescontar.AutoIncrement = False
            colvarAntigDescontar.IsNullable = True
            colvarAntigDescontar.IsPrimaryKey = False
            colvarAntigDescontar.IsForeignKey = False
            colvarAntigDescontar.IsReadOnly = False

            schema.Columns.Add(colvarAntigDescontar)

            Dim colvarAntigTotal As New TableSchema.TableColumn(schema)
            ' A row may hold AntigDecorridos 10, AntigDescontar 3 and AntigTotal 12. No rule in
            ' this schema links the three values, so the class stores and returns that row exactly
            ' as it stands.
            colvarAntigTotal.ColumnName = "AntigTotal"
            colvarAntigTotal.DataType = DbType.Int32
            colvarAntigTotal.MaxLength = 0
            colvarAntigTotal.AutoIncrement = False
            colvarAntigTotal.IsNullable = True
            colvarAntigTotal.IsPrimaryKey = False
            colvarAntigTotal.IsForeignKey = False
            colvarAntigTotal.IsReadOnly = False

            schema.Columns.Add(colvarAntigTotal)

            Dim colvarAposentDecorridos As New TableSchema.TableColumn(schema)
            colvarAposentDecorridos.ColumnName = "AposentDecorridos"
            ' The Aposent group takes indices 24 to 26, in the same Decorridos, Descontar, Total
            ' order.
            colvarAposentDecorridos.DataType = DbType.Int32
            colvarAposentDecorridos.MaxLength = 0
            colvarAposentDecorridos.AutoIncrement = False
            colvarAposentDecorridos.IsNullable = True
            colvarAposentDecorridos.IsPrimaryKey = False
            colvarAposentDecorridos.IsForeignKey = False
            colvarAposentDecorridos.IsReadOnly = False

            schema.Columns.Add(colvarAposentDecorridos)

            Dim colvarAposentDescontar As New TableSchema.TableColumn(schema)
            colvarAposentDescontar.ColumnName = "AposentDescontar"
            colvarAposentDescontar.DataType = DbType.Int32
            colvarAposentDescontar.MaxLength = 0
            colvarAposentDescontar.AutoIncrement = False
            colvarAposentDescontar.IsNullable = True
            colvarAposentDescontar.IsPrimaryKey = False
            colvarAposentDescontar.IsForeignKey = False
            colvarAposentDescontar.IsReadOnly = False

            schema.Columns.Add(colvarAposentDescontar)

            Dim colvarAposentTotal As New TableSchema.TableColumn(schema)
            colvarAposentTotal.ColumnName = "AposentTotal"
            colvarAposentTotal.DataType = DbType.Int32
            colvarAposentTotal.MaxLength = 0
            colvarAposentTotal.AutoIncrement = False
            colvarAposentTotal.IsNullable = True
            colvarAposentTotal.IsPrimaryKey = False
            colvarAposentTotal.IsForeignKey = False
            colvarAposentTotal.IsReadOnly = False

            schema.Columns.Add(colvarAposentTotal)

            Dim colvarDiutDecorridos As New TableSchema.TableColumn(schema)
            colvarDiutDecorridos.ColumnName = "DiutDecorridos"
            ' The Diut group takes indices 27 to 29.
            colvarDiutDecorridos.DataType = DbType.Int32
            colvarDiutDecorridos.MaxLength = 0
            colvarDiutDecorridos.AutoIncrement = False
            colvarDiutDecorridos.IsNullable = True
            colvarDiutDecorridos.IsPrimaryKey = False
            colvarDiutDecorridos.IsForeignKey = False
            colvarDiutDecorridos.IsReadOnly = False

            schema.Columns.Add(colvarDiutDecorridos)

            Dim colvarDiutDescontar As New TableSchema.TableColumn(schema)
            colvarDiutDescontar.ColumnName = "DiutDescontar"
            colvarDiutDescontar.DataType = DbType.Int32
            colvarDiutDescontar.MaxLength = 0
            colvarDiutDescontar.AutoIncrement = False
            colvarDiutDescontar.IsNullable = True
            colvarDiutDescontar.IsPrimaryKey = False
            colvarDiutDescontar.IsForeignKey = False
            colvarDiutDescontar.IsReadOnly = False

            schema.Columns.Add(colvarDiutDescontar)

            Dim colvarDiutTotal As New TableSchema.TableColumn(schema)
            colvarDiutTotal.ColumnName = "DiutTotal"
            colvarDiutTotal.DataType = DbType.Int32
            colvarDiutTotal.MaxLength = 0
            colvarDiutTotal.AutoIncrement = False
            colvarDiutTotal.IsNullable = True
            colvarDiutTotal.IsPrimaryKey = False
            colvarDiutTotal.IsForeignKey = False
            colvarDiutTotal.IsReadOnly = False

            schema.Columns.Add(colvarDiutTotal)

            Dim colvarFasesDecorridos As New TableSchema.TableColumn(schema)
            colvarFasesDecorridos.ColumnName = "FasesDecorridos"
            ' The Fases group takes indices 30 to 32.
            colvarFasesDecorridos.DataType = DbType.Int32
            colvarFasesDecorridos.MaxLength = 0
            colvarFasesDecorridos.AutoIncrement = False
            colvarFasesDecorridos.IsNullable = True
            colvarFasesDecorridos.IsPrimaryKey = False
            colvarFasesDecorridos.IsForeignKey = False
            colvarFasesDecorridos.IsReadOnly = False

            schema.Columns.Add(colvarFasesDecorridos)

            Dim colvarFasesDescontar As New TableSchema.TableColumn(schema)
            colvarFasesDescontar.ColumnName = "FasesDescontar"
            colvarFasesDescontar.DataType = DbType.Int32
            colvarFasesDescontar.MaxLength = 0
            colvarFasesDescontar.AutoIncrement = False
            colvarFasesDescontar.IsNullable = True
            colvarFasesDescontar.IsPrimaryKey = False
            colvarFasesDescontar.IsForeignKey = False
            colvarFasesDescontar.IsReadOnly = False

            schema.Columns.Add(colvarFasesDescontar)

            Dim colvarFasesTotal As New TableSchema.TableColumn(schema)
            colvarFasesTotal.ColumnName = "FasesTotal"
            colvarFasesTotal.DataType = DbType.Int32
            colvarFasesTotal.MaxLength = 0
            colvarFasesTotal.AutoIncrement = False
            colvarFasesTotal.IsNullable = True
            colvarFasesTotal.IsPrimaryKey = False
            colvarFasesTotal.IsForeignKey = False
            colvarFasesTotal.IsReadOnly = False

            schema.Columns.Add(colvarFasesTotal)

            Dim colvarProgDecorridos As New TableSchema.TableColumn(schema)
            colvarProgDecorridos.ColumnName = "ProgDecorridos"
            ' The Prog group takes indices 33 to 35.
            colvarProgDecorridos.DataType = DbType.Int32
            colvarProgDecorridos.MaxLength = 0
            colvarProgDecorridos.AutoIncrement = False
            colvarProgDecorridos.IsNullable = True
            colvarProgDecorridos.IsPrimaryKey = False
            colvarProgDecorridos.IsForeignKey = False
            colvarProgDecorridos.IsReadOnly = False

            schema.Columns.Add(colvarProgDecorridos)

            Dim colvarProgDescontar As New TableSchema.TableColumn(schema)
            colvarProgDescontar.ColumnName = "ProgDescontar"
            colvarProgDescontar.DataType = DbType.Int32
            colvarProgDescontar.MaxLength = 0
            colvarProgDescontar.AutoIncrement = False
            colvarProgDescontar.IsNullable = True
            colvarProgDescontar.IsPrimaryKey = False
            colvarProgDescontar.IsForeignKey = False
            colvarProgDescontar.IsReadOnly = False

            schema.Columns.Add(colvarProgDescontar)

            Dim colvarProgTotal As New TableSchema.TableColumn(schema)
            colvarProgTotal.ColumnName = "ProgTotal"
            colvarProgTotal.DataType = DbType.Int32
            colvarProgTotal.MaxLength = 0
            colvarProgTotal.AutoIncrement = False
            colvarProgTotal.IsNullable = True
            colvarProgTotal.IsPrimaryKey = False
            colvarProgTotal.IsForeignKey = False
            colvarProgTotal.IsReadOnly = False

            schema.Columns.Add(colvarProgTotal)

            Dim colvarConcDecorridos As New TableSchema.TableColumn(schema)
            colvarConcDecorridos.ColumnName = "ConcDecorridos"
            ' The Conc group takes indices 36 to 38. Alinea follows at 39, so the next group,
            ' ConcDepoisProf, starts at 40 and not at 39.
            colvarConcDecorridos.DataType = DbType.Int32
            colvarConcDecorridos.MaxLength = 0
            colvarConcDecorridos.AutoIncrement = False
            colvarConcDecorridos.IsNullable = True
            colvarConcDecorridos.IsPrimaryKey = False
            colvarConcDecorridos.IsForeignKey = False
            colvarConcDecorridos.IsReadOnly = False

            schema.Columns.Add(colvarConcDecorridos)

            Dim colvarConcDescontar As New TableSchema.TableColumn(schema)
            colvarConcDescontar.ColumnName = "ConcDescontar"
            colvarConcDescontar.DataType = DbType.Int32
            colvarConcDescontar.MaxLength = 0
            colvarConcDescontar.AutoIncrement = False
            colvarConcDescontar.IsNullable = True
            colvarConcDescontar.IsPrimaryKey = False
            colvarConcDescontar.IsForeignKey = False
            colvarConcDescontar.IsReadOnly = False

            schema.Columns.Add(colvarConcDescontar)

            Dim colvarConcTotal As New TableSchema.TableColumn(schema)
            colvarConcTotal.ColumnName = "ConcTotal"
            colvarConcTotal.DataType = DbType.Int32
            colvarConcTotal.MaxLength = 0
            colvarConcTotal.AutoIncrement = False
            colvarConcTotal.IsNullable = True
            colvarConcTotal.IsPrimaryKey = False
            colvarConcTotal.IsForeignKey = False
            colvarConcTotal.IsReadOnly = False

            schema.Columns.Add(colvarConcTotal)

            Dim colvarAlinea As New TableSchema.TableColumn(schema)
            colvarAlinea.ColumnName = "Alinea"
            ' AnsiStringFixedLength with MaxLength 2: the only fixed-length text column in the
            ' table.
            colvarAlinea.DataType = DbType.AnsiStringFixedLength
            ' The length is fixed at 2. In SQL a fixed-length character column pads a shorter
            ' value with spaces, so a stored "a" can read back as "a " followed by a space. Allow
            ' for that when comparing Alinea values.
            colvarAlinea.MaxLength = 2
            colvarAlinea.AutoIncrement = False
            colvarAlinea.IsNullable = True
            colvarAlinea.IsPrimaryKey = False
            colvarAlinea.IsForeignKey = False
            colvarAlinea.IsReadOnly = False

            schema.Columns.Add(colvarAlinea)

            Dim colvarConcDepoisProfDecorridos As New TableSchema.TableColumn(schema)
            colvarConcDepoisProfDecorridos.ColumnName = "ConcDepoisProfDecorridos"
            ' The ConcDepoisProf group takes indices 40 to 42 and is the last of the seven groups
            ' of three.
            colvarConcDepoisProfDecorridos.DataType = DbType.Int32
            colvarConcDepoisProfDecorridos.MaxLength = 0
            colvarConcDepoisProfDecorridos.AutoIncrement = False
            colvarConcDepoisProfDecorridos.IsNullable = True
            colvarConcDepoisProfDecorridos.IsPrimaryKey = False
            colvarConcDepoisProfDecorridos.IsForeignKey = False
            colvarConcDepoisProfDecorridos.IsReadOnly = False

            schema.Columns.Add(colvarConcDepoisProfDecorridos)

            Dim colvarConcDepoisProfDescontar As New TableSchema.TableColumn(schema)
            colvarConcDepoisProfDescontar.ColumnName = "ConcDepoisProfDescontar"
            colvarConcDepoisProfDescontar.DataType = DbType.Int32
            colvarConcDepoisProfDescontar.MaxLength = 0
            colvarConcDepoisProfDescontar.AutoIncrement = False
            colvarConcDepoisProfDescontar.IsNullable = True
            colvarConcDepoisProfDescontar.IsPrimaryKey = False
            colvarConcDepoisProfDescontar.IsForeignKey = False
            colvarConcDepoisProfDescontar.IsReadOnly = False

            schema.Columns.Add(colvarConcDepoisProfDescontar)

            Dim colvarConcDepoisProfTotal As New TableSchema.TableColumn(schema)
            colvarConcDepoisProfTotal.ColumnName = "ConcDepoisProfTotal"
            colvarConcDepoisProfTotal.DataType = DbType.Int32
            colvarConcDepoisProfTotal.MaxLength = 0
            colvarConcDepoisProfTotal.AutoIncrement = False
            colvarConcDepoisProfTotal.IsNullable = True
            colvarConcDepoisProfTotal.IsPrimaryKey = False
            colvarConcDepoisProfTotal.IsForeignKey = False
            colvarConcDepoisProfTotal.IsReadOnly = False

            schema.Columns.Add(colvarConcDepoisProfTotal)

            Dim colvarCodigoGrupo As New TableSchema.TableColumn(schema)
            colvarCodigoGrupo.ColumnName = "CodigoGrupo"
            ' CodigoGrupo, at index 43, is a plain Int32 with no foreign key declared, like
            ' Funcionario and ID_Categoria.
            colvarCodigoGrupo.DataType = DbType.Int32
            colvarCodigoGrupo.MaxLength = 0
            colvarCodigoGrupo.AutoIncrement = False
            colvarCodigoGrupo.IsNullable = True
            colvarCodigoGrupo.IsPrimaryKey = False
            colvarCodigoGrupo.IsForeignKey = False
            colvarCodigoGrupo.IsReadOnly = False

            schema.Columns.Add(colvarCodigoGrupo)

            Dim colvarObservacoes1 As New TableSchema.TableColumn(schema)
            colvarObservacoes1.ColumnName = "Observacoes1"
            ' Observacoes1 and Observacoes2, at 44 and 45, are separate 255-character columns.
            ' Nothing in this class joins them or splits text across them.
            colvarObservacoes1.DataType = DbType.AnsiString
            colvarObservacoes1.MaxLength = 255
            colvarObservacoes1.AutoIncrement = False
            colvarObservacoes1.IsNullable = True
            colvarObservacoes1.IsPrimaryKey = False
            colvarObservacoes1.IsForeignKey = False
            colvarObservacoes1.IsReadOnly = False

            schema.Columns.Add(colvarObservacoes1)

            Dim colvarObservacoes2 As New TableSchema.TableColumn(schema)
            colvarObservacoes2.ColumnName = "Observacoes2"
            colvarObservacoes2.DataType = DbType.AnsiString
            colvarObservacoes2.MaxLength = 255
            colvarObservacoes2.AutoIncrement = False
            colvarObservacoes2.IsNullable = True
            colvarObservacoes2.IsPrimaryKey = False
            colvarObservacoes2.IsForeignKey = False
            colvarObservacoes2.IsReadOnly = False

            schema.Columns.Add(colvarObservacoes2)

            Dim colvarHorarioCompleto As New TableSchema.TableColumn(schema)
            colvarHorarioCompleto.ColumnName = "HorarioCompleto"
            ' HorarioCompleto, at 46, is declared Int32 rather than Boolean. Its property is
            ' therefore an Integer and accepts any whole number, not only 0 and 1.
            colvarHorarioCompleto.DataType = DbType.Int32
            colvarHorarioCompleto.MaxLength = 0
            colvarHorarioCompleto.AutoIncrement = False
            colvarHorarioCompleto.IsNullable = True
            colvarHorarioCompleto.IsPrimaryKey = False
            colvarHorarioCompleto.IsForeignKey = False
            colvarHorarioCompleto.IsReadOnly = False

            schema.Columns.Add(colvarHorarioCompleto)

            Dim colvarNivel As New TableSchema.TableColumn(schema)
            ' Nivel takes index 47.
            colvarNivel.ColumnName = "Nivel"
            colvarNivel.DataType = DbType.AnsiString
            ' Nivel is text of up to 50 characters, not a number.
            colvarNivel.MaxLength = 50
            colvarNivel.AutoIncrement = False
            colvarNivel.IsNullable = True
            colvarNivel.IsPrimaryKey = False
            colvarNivel.IsForeignKey = False
            colvarNivel.IsReadOnly = False

            schema.Columns.Add(colvarNivel)

            Dim colvarValorVencimento As New TableSchema.TableColumn(schema)
            colvarValorVencimento.ColumnName = "ValorVencimento"
            ' ValorVencimento, at 48, is the second Double column after HorasSemanais. Both are
            ' read through Double? and fall back to 0 when NULL.
            colvarValorVencimento.DataType = DbType.Double
            colvarValorVencimento.MaxLength = 0
            colvarValorVencimento.AutoIncrement = False
            colvarValorVencimento.IsNullable = True
            colvarValorVencimento.IsPrimaryKey = False
            colvarValorVencimento.IsForeignKey = False
            colvarValorVencimento.IsReadOnly = False

            schema.Columns.Add(colvarValorVencimento)

            Dim colvarDataMudancaNivel As New TableSchema.TableColumn(schema)
            colvarDataMudancaNivel.ColumnName = "DataMudancaNivel"
            ' DataMudancaNivel takes index 49.
            colvarDataMudancaNivel.DataType = DbType.DateTime
            colvarDataMudancaNivel.MaxLength = 0
            colvarDataMudancaNivel.AutoIncrement = False
            colvarDataMudancaNivel.IsNullable = True
            colvarDataMudancaNivel.IsPrimaryKey = False
            colvarDataMudancaNivel.IsForeignKey = False
            colvarDataMudancaNivel.IsReadOnly = False

            schema.Columns.Add(colvarDataMudancaNivel)

            Dim colvarCalculoAutomatico As New TableSchema.TableColumn(schema)
            colvarCalculoAutomatico.ColumnName = "CalculoAutomatico"
            ' CalculoAutomatico, at 50, is the only Boolean column in the table. Its property
            ' falls back to False where the numeric properties fall back to 0.
            colvarCalculoAutomatico.DataType = DbType.Boolean
            colvarCalculoAutomatico.MaxLength = 0
            colvarCalculoAutomatico.AutoIncrement = False
            colvarCalculoAutomatico.IsNullable = True
            colvarCalculoAutomatico.IsPrimaryKey = False
            colvarCalculoAutomatico.IsForeignKey = False
            colvarCalculoAutomatico.IsReadOnly = False

            schema.Columns.Add(colvarCalculoAutomatico)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            ' The audit columns fill indices 51 to 56, alternating a DateTime and a 100-character
            ' string for Created, Modified and Deleted. Among the properties, only the three dates
            ' get HasValue companions.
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
            colvarCreatedBy.DataType = DbType.AnsiString
            ' The CreatedBy, ModifiedBy and DeletedBy columns each hold at most 100 characters.
            colvarCreatedBy.MaxLength = 100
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
            colvarModifiedBy.MaxLength = 100
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False

            schema.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False

            schema.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 100
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False

            schema.Columns.Add(colvarDeletedBy)


            ' BaseSchema is assigned only after all 57 columns are added. The provider
            ' registration that follows uses the same provider name and table name as the
            ' declaration above, so queries resolved through that provider find this column list.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("RegistoBiografico", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Each call returns a new Query over this table. Going through Schema ensures the column list
    ''' exists before the query is built.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' New Query(Schema) receives the shared table description. A query made here therefore
        ' sees exactly the 57 columns declared in GetTableSchema, under the names that Columns
        ' holds.
        Return New Query(Schema)
    End Function
#End Region

#Region "Table Columns struct"
    ''' <summary>
    ''' Column-name strings used by the property accessors and available to callers building
    ''' queries.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' Visual Basic requires a Structure to declare at least one instance member variable.
        ''' Every column name below is Shared, so x is the structure's only instance field.
        ''' </summary>
        Dim x As Integer

#Region "Properties"
        ''' <summary>
        ''' The properties pass these strings to GetColumnValue and SetColumnValue, so each must
        ''' equal the ColumnName declared in GetTableSchema.
        ''' </summary>
        Public Shared IDRegisto As String = "IDRegisto"
        ''' <summary>
        ''' Apart from Dr and Id_Categoria, each string below is spelled exactly like its field
        ''' name. Those two hold "DR" and "ID_Categoria", the declared column names.
        ''' </summary>
        Public Shared Funcionario As String = "Funcionario"
        Public Shared Ano As String = "Ano"
        Public Shared Escola As String = "Escola"
        Public Shared Forma As String = "Forma"
        ''' <summary>
        ''' The field is named Dr but the column name is "DR". The column name string is what
        ''' SubSonic uses for the table.
        ''' </summary>
        Public Shared Dr As String = "DR"
        Public Shared TContas As String = "TContas"
        ''' <summary>
        ''' Id_Categoria differs from its column name only in the case of the prefix, because the
        ''' string holds "ID_Categoria".
        ''' </summary>
        Public Shared Id_Categoria As String = "ID_Categoria"
        Public Shared HorasSemanais As String = "HorasSemanais"
        Public Shared Inicio As String = "Inicio"
        Public Shared Termo As String = "Termo"
        Public Shared FeriasConcedidas As String = "FeriasConcedidas"
        Public Shared FeriasConcedidasTempo As String = "FeriasConcedidasTempo"
        Public Shared FeriasAcumuladas As String = "FeriasAcumuladas"
        Public Shared FeriasAcumuladasTempo As String = "FeriasAcumuladasTempo"
        Public Shared FeriasGozadas As String = "FeriasGozadas"
        Public Shared FeriasGozadasTempo As String = "FeriasGozadasTempo"
        Public Shared FeriasDescProprio As String = "FeriasDescProprio"
        Public Shared FeriasDescProprioTempo As String = "FeriasDescProprioTempo"
        Public Shared FeriasDescSeguinte As String = "FeriasDescSeguinte"
        Public Shared FeriasDescSeguinteTempo As String = "FeriasDescSeguinteTempo"
        Public Shared AntigDecorridos As String = "AntigDecorridos"
        Public Shared AntigDescontar As String = "AntigDescontar"
        Public Shared AntigTotal As String = "AntigTotal"
        Public Shared AposentDecorridos As String = "AposentDecorridos"
        Public Shared AposentDescontar As String = "AposentDescontar"
        Public Shared AposentTotal As String = "AposentTotal"
        Public Shared DiutDecorridos As String = "DiutDecorridos"
        Public Shared DiutDescontar As String = "DiutDescontar"
        Public Shared DiutTotal As String = "DiutTotal"
        Public Shared FasesDecorridos As String = "FasesDecorridos"
        Public Shared FasesDescontar As String = "FasesDescontar"
        Public Shared FasesTotal As String = "FasesTotal"
        Public Shared ProgDecorridos As String = "ProgDecorridos"
        Public Shared ProgDescontar As String = "ProgDescontar"
        Public Shared ProgTotal As String = "ProgTotal"
        Public Shared ConcDecorridos As String = "ConcDecorridos"
        Public Shared ConcDescontar As String = "ConcDescontar"
        Public Shared ConcTotal As String = "ConcTotal"
        Public Shared Alinea As String = "Alinea"
        Public Shared ConcDepoisProfDecorridos As String = "ConcDepoisProfDecorridos"
        Public Shared ConcDepoisProfDescontar As String = "ConcDepoisProfDescontar"
        Public Shared ConcDepoisProfTotal As String = "ConcDepoisProfTotal"
        Public Shared CodigoGrupo As String = "CodigoGrupo"
        Public Shared Observacoes1 As String = "Observacoes1"
        Public Shared Observacoes2 As String = "Observacoes2"
        Public Shared HorarioCompleto As String = "HorarioCompleto"
        Public Shared Nivel As String = "Nivel"
        Public Shared ValorVencimento As String = "ValorVencimento"
        Public Shared DataMudancaNivel As String = "DataMudancaNivel"
        Public Shared CalculoAutomatico As String = "CalculoAutomatico"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        ''' <summary>
        ''' DeletedBy is the last name here, just as it is the last column added in GetTableSchema.
        ''' Lookups by name do not depend on the order of these fields, only on the strings
        ''' matching.
        ''' </summary>
        Public Shared DeletedBy As String = "DeletedBy"
#End Region

    End Structure
#End Region

#Region "Typed Columns"

#Region "RegistoBiografico Table"
    ''' <summary>
    ''' Each typed column accessor reads its column by position, not by name. The index must match
    ''' the order of the Add calls in GetTableSchema: IDRegisto is added first and is 0, and
    ''' DeletedBy is added last and is 56. If an Add call is inserted, removed or moved, every later
    ''' index shifts, and these accessors return the wrong column without raising an error.
    ''' </summary>
    Public Shared ReadOnly Property IDRegistoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property FuncionarioColumn() As TableSchema.TableColumn
        Get
            ' Index 1 is Funcionario, the first column after the key and the first nullable one.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property FormaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property DrColumn() As TableSchema.TableColumn
        Get
            ' Index 5 returns the column declared as "DR", even though the accessor is named
            ' DrColumn.
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property TContasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property Id_CategoriaColumn() As TableSchema.TableColumn
        Get
            ' Index 7 returns the column declared as "ID_Categoria".
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property HorasSemanaisColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property InicioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property TermoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property FeriasConcedidasColumn() As TableSchema.TableColumn
        Get
            ' Indices 11 to 20 hold the five Ferias pairs. Each base accessor's index is one less
            ' than its Tempo accessor's, for example 11 here and 12 for
            ' FeriasConcedidasTempoColumn.
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property FeriasConcedidasTempoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property FeriasAcumuladasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

    Public Shared ReadOnly Property FeriasAcumuladasTempoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property

    Public Shared ReadOnly Property FeriasGozadasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property

    Public Shared ReadOnly Property FeriasGozadasTempoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

    Public Shared ReadOnly Property FeriasDescProprioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(17)
        End Get
    End Property

    Public Shared ReadOnly Property FeriasDescProprioTempoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(18)
        End Get
    End Property

    Public Shared ReadOnly Property FeriasDescSeguinteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(19)
        End Get
    End Property

    Public Shared ReadOnly Property FeriasDescSeguinteTempoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(20)
        End Get
    End Property

    Public Shared ReadOnly Property AntigDecorridosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(21)
        End Get
    End Property

    Public Shared ReadOnly Property AntigDescontarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(22)
        End Get
    End Property

    Public Shared ReadOnly Property AntigTotalColumn() As TableSchema.TableColumn
        Get
            ' Index 23 is AntigTotal. Each Total accessor is two places after its Decorridos
            ' accessor: 21 and 23 here, and 40 and 42 for ConcDepoisProf.
            Return Schema.Columns(23)
        End Get
    End Property

    Public Shared ReadOnly Property AposentDecorridosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(24)
        End Get
    End Property

    Public Shared ReadOnly Property AposentDescontarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(25)
        End Get
    End Property

    Public Shared ReadOnly Property AposentTotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(26)
        End Get
    End Property

    Public Shared ReadOnly Property DiutDecorridosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(27)
        End Get
    End Property

    Public Shared ReadOnly Property DiutDescontarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(28)
        End Get
    End Property

    Public Shared ReadOnly Property DiutTotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(29)
        End Get
    End Property

    Public Shared ReadOnly Property FasesDecorridosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(30)
        End Get
    End Property

    Public Shared ReadOnly Property FasesDescontarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(31)
        End Get
    End Property

    Public Shared ReadOnly Property FasesTotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(32)
        End Get
    End Property

    Public Shared ReadOnly Property ProgDecorridosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(33)
        End Get
    End Property

    Public Shared ReadOnly Property ProgDescontarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(34)
        End Get
    End Property

    Public Shared ReadOnly Property ProgTotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(35)
        End Get
    End Property

    Public Shared ReadOnly Property ConcDecorridosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(36)
        End Get
    End Property

    Public Shared ReadOnly Property ConcDescontarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(37)
        End Get
    End Property

    Public Shared ReadOnly Property ConcTotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(38)
        End Get
    End Property

    Public Shared ReadOnly Property AlineaColumn() As TableSchema.TableColumn
        Get
            ' Index 39 is Alinea, the single column between the Conc and ConcDepoisProf groups. If
            ' its Add call were removed, ConcDepoisProfDecorridos would move to 39 while its
            ' accessor still read 40, returning ConcDepoisProfDescontar instead.
            Return Schema.Columns(39)
        End Get
    End Property

    Public Shared ReadOnly Property ConcDepoisProfDecorridosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(40)
        End Get
    End Property

    Public Shared ReadOnly Property ConcDepoisProfDescontarColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(41)
        End Get
    End Property

    Public Shared ReadOnly Property ConcDepoisProfTotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(42)
        End Get
    End Property

    Public Shared ReadOnly Property CodigoGrupoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(43)
        End Get
    End Property

    Public Shared ReadOnly Property Observacoes1Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(44)
        End Get
    End Property

    Public Shared ReadOnly Property Observacoes2Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(45)
        End Get
    End Property

    Public Shared ReadOnly Property HorarioCompletoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(46)
        End Get
    End Property

    Public Shared ReadOnly Property NivelColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(47)
        End Get
    End Property

    Public Shared ReadOnly Property ValorVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(48)
        End Get
    End Property

    Public Shared ReadOnly Property DataMudancaNivelColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(49)
        End Get
    End Property

    Public Shared ReadOnly Property CalculoAutomaticoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(50)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 51 begins the six audit columns, which end with DeletedBy at 56.
            Return Schema.Columns(51)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(52)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(53)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(54)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(55)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' 56 is the highest index. The collection holds 57 columns, so an index of 57 is past
            ' the end.
            Return Schema.Columns(56)
        End Get
    End Property

#End Region


#End Region

#Region "Properties"
    ''' <summary>
    ''' XmlAttribute makes XmlSerializer write IDRegisto as an attribute named IDRegisto rather than
    ''' as a child element. Every value property below carries the same attribute under its own
    ''' name, so a whole record serializes to a single element.
    ''' </summary>
    <XmlAttribute("IDRegisto")> _
    Public Property IDRegisto() As Integer
        Get
            ' IDRegisto is read as a non-nullable Integer because the column cannot be NULL, so
            ' unlike the other columns it has no HasValue companion.
            Return GetColumnValue(Of Integer)(Columns.IDRegisto)
        End Get
        Set(ByVal value As Integer)
            ' Insert never sets this property. Update sets it on a fresh record, so that the Save
            ' after IsNew = False addresses the row with this key.
            SetColumnValue(Columns.IDRegisto, value)
        End Set
    End Property

    <XmlAttribute("Funcionario")> _
    Public Property Funcionario() As Integer
        Get
            ' A NULL column is collapsed to 0 here, so 0 can mean either a stored 0 or no value.
            ' FuncionarioHasValue tells the two apart. Every Integer and Double getter below
            ' follows the same rule.
            Return If(GetColumnValue(Of Integer?)(Columns.Funcionario), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            ' The setter takes a plain Integer and cannot write NULL. Through these properties,
            ' only FuncionarioHasValue = False clears the column.
            SetColumnValue(Columns.Funcionario, value)
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore leaves this flag out of XML. A serialized record carries only the value property,
    ''' so a NULL column is written as 0, as 1 Jan 1900 for dates, or as False for
    ''' CalculoAutomatico, and it comes back as that value, not as NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property FuncionarioHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.Funcionario)
            ' v is an Integer? that is empty for NULL. So this returns True for a stored 0 and
            ' False for NULL, the distinction the Funcionario getter hides.
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.Funcionario)
            ' Setting False writes NULL. Setting True writes 0 only when the column is NULL, and
            ' an existing value is kept. For example, setting HasValue to True on a row holding 7
            ' leaves 7. Every other HasValue setter follows this pattern, with 1 Jan 1900 for
            ' dates and False for the flag.
            If value = False Then
                ' Nothing is the value these setters use to clear a column. Afterwards the getter
                ' falls back to 0 and this property returns False.
                SetColumnValue(Columns.Funcionario, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.Funcionario, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String properties carry no XmlIgnore companion, because no HasValue flag exists for them.
    ''' XmlSerializer writes no attribute for a string that is Nothing, so a NULL Ano is left out of
    ''' the XML, whereas numeric and date columns write their fallback values.
    ''' </summary>
    <XmlAttribute("Ano")> _
    Public Property Ano() As String
        Get
            ' String getters have no fallback and return GetColumnValue's result unchanged. A NULL
            ' Ano is therefore not turned into an empty string in this class.
            Return GetColumnValue(Of String)(Columns.Ano)
        End Get
        Set(ByVal value As String)
            ' The setter neither trims nor checks length, so the 50-character limit appears only
            ' in the schema declaration.
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property

    <XmlAttribute("Escola")> _
    Public Property Escola() As String
        Get
            ' Escola follows the Ano pattern: no fallback on read and no check on write, with 255
            ' characters declared in the schema.
            Return GetColumnValue(Of String)(Columns.Escola)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Escola, value)
        End Set
    End Property

    <XmlAttribute("Forma")> _
    Public Property Forma() As String
        Get
            Return GetColumnValue(Of String)(Columns.Forma)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Forma, value)
        End Set
    End Property

    ''' <summary>
    ''' The XML attribute is "Dr", while the database column is "DR".
    ''' </summary>
    <XmlAttribute("Dr")> _
    Public Property Dr() As String
        Get
            ' The key is Columns.Dr, the string "DR". A query written by hand must use that
            ' spelling, not the property name.
            Return GetColumnValue(Of String)(Columns.Dr)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Dr, value)
        End Set
    End Property

    <XmlAttribute("TContas")> _
    Public Property TContas() As Date
        Get
            ' A NULL date is read as 1 Jan 1900, not as Date.MinValue, so comparing against
            ' Date.MinValue will not detect a missing date. Use TContasHasValue instead. Inicio,
            ' Termo, DataMudancaNivel and the audit dates follow the same rule.
            Return If(GetColumnValue(Of Date?)(Columns.TContas), CType(New Date(1900, 1, 1), Date))
        End Get
        Set(ByVal value As Date)
            ' Any Date is accepted, 1 Jan 1900 included. Once that exact date is stored, the
            ' getter gives the same answer as for NULL, and only TContasHasValue shows the
            ' difference.
            SetColumnValue(Columns.TContas, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TContasHasValue() As Boolean
        Get
            Dim v As Date? = GetColumnValue(Of Date?)(Columns.TContas)
            ' Returns False only when the column is NULL. A stored 1 Jan 1900 gives True.
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Date? = GetColumnValue(Of Date?)(Columns.TContas)
            If value = False Then
                ' After clearing, the getter reports 1 Jan 1900 again and this property returns
                ' False.
                SetColumnValue(Columns.TContas, Nothing)
            ElseIf value And Not (v.HasValue) Then
                ' Setting True on a NULL date stores 1 Jan 1900, the same value the getter already
                ' reported. The visible value does not change, but HasValue now returns True and
                ' the column is no longer NULL.
                SetColumnValue(Columns.TContas, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("Id_Categoria")> _
    Public Property Id_Categoria() As Integer
        Get
            ' A row with ID_Categoria NULL and a row with ID_Categoria 0 both give Id_Categoria =
            ' 0. Id_CategoriaHasValue returns False for the first and True for the second.
            Return If(GetColumnValue(Of Integer?)(Columns.Id_Categoria), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id_Categoria, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Id_CategoriaHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Categoria)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.Id_Categoria)
            If value = False Then
                SetColumnValue(Columns.Id_Categoria, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.Id_Categoria, 0)
            End If
        End Set
    End Property

    <XmlAttribute("HorasSemanais")> _
    Public Property HorasSemanais() As Double
        Get
            ' NULL reads as 0. A stored 37.5 comes back as 37.5, because the column keeps
            ' fractions.
            Return If(GetColumnValue(Of Double?)(Columns.HorasSemanais), CType(0, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.HorasSemanais, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property HorasSemanaisHasValue() As Boolean
        Get
            Dim v As Double? = GetColumnValue(Of Double?)(Columns.HorasSemanais)
            ' A stored 0.0 and a NULL both read as 0 through HorasSemanais. This flag is the only
            ' property that tells the two apart.
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Double? = GetColumnValue(Of Double?)(Columns.HorasSemanais)
            If value = False Then
                SetColumnValue(Columns.HorasSemanais, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.HorasSemanais, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Inicio")> _
    Public Property Inicio() As Date
        Get
            Return If(GetColumnValue(Of Date?)(Columns.Inicio), CType(New Date(1900, 1, 1), Date))
        End Get
        Set(ByVal value As Date)
            ' Writing Inicio leaves Termo untouched. Because this setter cannot write NULL, any
            ' date stored here makes InicioHasValue True until that flag is set to False.
            SetColumnValue(Columns.Inicio, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property InicioHasValue() As Boolean
        Get
            Dim v As Date? = GetColumnValue(Of Date?)(Columns.Inicio)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Date? = GetColumnValue(Of Date?)(Columns.Inicio)
            If value = False Then
                SetColumnValue(Columns.Inicio, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.Inicio, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("Termo")> _
    Public Property Termo() As Date
        Get
            Return If(GetColumnValue(Of Date?)(Columns.Termo), CType(New Date(1900, 1, 1), Date))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.Termo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TermoHasValue() As Boolean
        Get
            Dim v As Date? = GetColumnValue(Of Date?)(Columns.Termo)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Date? = GetColumnValue(Of Date?)(Columns.Termo)
            If value = False Then
                SetColumnValue(Columns.Termo, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.Termo, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("FeriasConcedidas")> _
    Public Property FeriasConcedidas() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.FeriasConcedidas), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.FeriasConcedidas, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FeriasConcedidasHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FeriasConcedidas)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FeriasConcedidas)
            If value = False Then
                SetColumnValue(Columns.FeriasConcedidas, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.FeriasConcedidas, 0)
            End If
        End Set
    End Property

    <XmlAttribute("FeriasConcedidasTempo")> _
    Public Property FeriasConcedidasTempo() As Integer
        Get
            ' Each Tempo getter reads only its own column. If FeriasConcedidas holds 22 and
            ' FeriasConcedidasTempo is NULL, this getter returns 0 while FeriasConcedidas returns
            ' 22.
            Return If(GetColumnValue(Of Integer?)(Columns.FeriasConcedidasTempo), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.FeriasConcedidasTempo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FeriasConcedidasTempoHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FeriasConcedidasTempo)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FeriasConcedidasTempo)
            If value = False Then
                SetColumnValue(Columns.FeriasConcedidasTempo, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.FeriasConcedidasTempo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("FeriasAcumuladas")> _
    Public Property FeriasAcumuladas() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.FeriasAcumuladas), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.FeriasAcumuladas, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FeriasAcumuladasHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FeriasAcumuladas)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FeriasAcumuladas)
            If value = False Then
                SetColumnValue(Columns.FeriasAcumuladas, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.FeriasAcumuladas, 0)
            End If
        End Set
    End Property

    <XmlAttribute("FeriasAcumuladasTempo")> _
    Public Property FeriasAcumuladasTempo() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.FeriasAcumuladasTempo), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.FeriasAcumuladasTempo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FeriasAcumuladasTempoHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FeriasAcumuladasTempo)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FeriasAcumuladasTempo)
            If value = False Then
                SetColumnValue(Columns.FeriasAcumuladasTempo, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.FeriasAcumuladasTempo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("FeriasGozadas")> _
    Public Property FeriasGozadas() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.FeriasGozadas), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.FeriasGozadas, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FeriasGozadasHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FeriasGozadas)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FeriasGozadas)
            If value = False Then
                SetColumnValue(Columns.FeriasGozadas, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.FeriasGozadas, 0)
            End If
        End Set
    End Property

    <XmlAttribute("FeriasGozadasTempo")> _
    Public Property FeriasGozadasTempo() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.FeriasGozadasTempo), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.FeriasGozadasTempo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FeriasGozadasTempoHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FeriasGozadasTempo)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FeriasGozadasTempo)
            If value = False Then
                SetColumnValue(Columns.FeriasGozadasTempo, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.FeriasGozadasTempo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("FeriasDescProprio")> _
    Public Property FeriasDescProprio() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.FeriasDescProprio), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.FeriasDescProprio, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FeriasDescProprioHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FeriasDescProprio)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FeriasDescProprio)
            If value = False Then
                SetColumnValue(Columns.FeriasDescProprio, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.FeriasDescProprio, 0)
            End If
        End Set
    End Property

    <XmlAttribute("FeriasDescProprioTempo")> _
    Public Property FeriasDescProprioTempo() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.FeriasDescProprioTempo), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.FeriasDescProprioTempo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FeriasDescProprioTempoHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FeriasDescProprioTempo)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FeriasDescProprioTempo)
            If value = False Then
                SetColumnValue(Columns.FeriasDescProprioTempo, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.FeriasDescProprioTempo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("FeriasDescSeguinte")> _
    Public Property FeriasDescSeguinte() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.FeriasDescSeguinte), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.FeriasDescSeguinte, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FeriasDescSeguinteHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FeriasDescSeguinte)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FeriasDescSeguinte)
            If value = False Then
                SetColumnValue(Columns.FeriasDescSeguinte, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.FeriasDescSeguinte, 0)
            End If
        End Set
    End Property

    <XmlAttribute("FeriasDescSeguinteTempo")> _
    Public Property FeriasDescSeguinteTempo() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.FeriasDescSeguinteTempo), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.FeriasDescSeguinteTempo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FeriasDescSeguinteTempoHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FeriasDescSeguinteTempo)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FeriasDescSeguinteTempo)
            If value = False Then
                SetColumnValue(Columns.FeriasDescSeguinteTempo, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.FeriasDescSeguinteTempo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("AntigDecorridos")> _
    Public Property AntigDecorridos() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.AntigDecorridos), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AntigDecorridos, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AntigDecorridosHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.AntigDecorridos)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.AntigDecorridos)
            If value = False Then
                SetColumnValue(Columns.AntigDecorridos, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.AntigDecorridos, 0)
            End If
        End Set
    End Property

    <XmlAttribute("AntigDescontar")> _
    Public Property AntigDescontar() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.AntigDescontar), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AntigDescontar, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AntigDescontarHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.AntigDescontar)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.AntigDescontar)
            If value = False Then
                SetColumnValue(Columns.AntigDescontar, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.AntigDescontar, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' AntigTotal is stored as given, and is not recomputed from AntigDecorridos and AntigDescontar
    ''' when either changes.
    ''' </summary>
    <XmlAttribute("AntigTotal")> _
    Public Property AntigTotal() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.AntigTotal), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AntigTotal, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AntigTotalHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.AntigTotal)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.AntigTotal)
            If value = False Then
                SetColumnValue(Columns.AntigTotal, Nothing)
            ElseIf value And Not (v.HasValue) Then
                ' Setting AntigTotalHasValue to True on a NULL total stores 0. It does not work
                ' out a value from the other two Antig columns.
                SetColumnValue(Columns.AntigTotal, 0)
            End If
        End Set
    End Property

    <XmlAttribute("AposentDecorridos")> _
    Public Property AposentDecorridos() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.AposentDecorridos), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AposentDecorridos, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AposentDecorridosHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.AposentDecorridos)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.AposentDecorridos)
            If value = False Then
                SetColumnValue(Columns.AposentDecorridos, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.AposentDecorridos, 0)
            End If
        End Set
    End Property

    <XmlAttribute("AposentDescontar")> _
    Public Property AposentDescontar() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.AposentDescontar), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AposentDescontar, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AposentDescontarHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.AposentDescontar)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.AposentDescontar)
            If value = False Then
                SetColumnValue(Columns.AposentDescontar, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.AposentDescontar, 0)
            End If
        End Set
    End Property

    <XmlAttribute("AposentTotal")> _
    Public Property AposentTotal() As Integer
        Get
            ' A NULL AposentTotal reads as 0 even when AposentDecorridos and AposentDescontar hold
            ' values, since the getter looks only at its own column.
            Return If(GetColumnValue(Of Integer?)(Columns.AposentTotal), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AposentTotal, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AposentTotalHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.AposentTotal)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.AposentTotal)
            If value = False Then
                SetColumnValue(Columns.AposentTotal, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.AposentTotal, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DiutDecorridos")> _
    Public Property DiutDecorridos() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.DiutDecorridos), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.DiutDecorridos, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DiutDecorridosHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.DiutDecorridos)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.DiutDecorridos)
            If value = False Then
                SetColumnValue(Columns.DiutDecorridos, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.DiutDecorridos, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DiutDescontar")> _
    Public Property DiutDescontar() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.DiutDescontar), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.DiutDescontar, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DiutDescontarHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.DiutDescontar)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.DiutDescontar)
            If value = False Then
                SetColumnValue(Columns.DiutDescontar, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.DiutDescontar, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DiutTotal")> _
    Public Property DiutTotal() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.DiutTotal), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.DiutTotal, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DiutTotalHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.DiutTotal)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.DiutTotal)
            If value = False Then
                SetColumnValue(Columns.DiutTotal, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.DiutTotal, 0)
            End If
        End Set
    End Property

    <XmlAttribute("FasesDecorridos")> _
    Public Property FasesDecorridos() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.FasesDecorridos), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.FasesDecorridos, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FasesDecorridosHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FasesDecorridos)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FasesDecorridos)
            If value = False Then
                SetColumnValue(Columns.FasesDecorridos, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.FasesDecorridos, 0)
            End If
        End Set
    End Property

    <XmlAttribute("FasesDescontar")> _
    Public Property FasesDescontar() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.FasesDescontar), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.FasesDescontar, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FasesDescontarHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FasesDescontar)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FasesDescontar)
            If value = False Then
                SetColumnValue(Columns.FasesDescontar, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.FasesDescontar, 0)
            End If
        End Set
    End Property

    <XmlAttribute("FasesTotal")> _
    Public Property FasesTotal() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.FasesTotal), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.FasesTotal, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property FasesTotalHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FasesTotal)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.FasesTotal)
            If value = False Then
                SetColumnValue(Columns.FasesTotal, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.FasesTotal, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ProgDecorridos")> _
    Public Property ProgDecorridos() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.ProgDecorridos), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.ProgDecorridos, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ProgDecorridosHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.ProgDecorridos)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.ProgDecorridos)
            If value = False Then
                SetColumnValue(Columns.ProgDecorridos, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.ProgDecorridos, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ProgDescontar")> _
    Public Property ProgDescontar() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.ProgDescontar), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.ProgDescontar, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ProgDescontarHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.ProgDescontar)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.ProgDescontar)
            If value = False Then
                SetColumnValue(Columns.ProgDescontar, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.ProgDescontar, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ProgTotal")> _
    Public Property ProgTotal() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.ProgTotal), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.ProgTotal, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ProgTotalHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.ProgTotal)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.ProgTotal)
            If value = False Then
                SetColumnValue(Columns.ProgTotal, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.ProgTotal, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ConcDecorridos")> _
    Public Property ConcDecorridos() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.ConcDecorridos), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.ConcDecorridos, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ConcDecorridosHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.ConcDecorridos)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.ConcDecorridos)
            If value = False Then
                SetColumnValue(Columns.ConcDecorridos, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.ConcDecorridos, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ConcDescontar")> _
    Public Property ConcDescontar() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.ConcDescontar), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.ConcDescontar, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ConcDescontarHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.ConcDescontar)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.ConcDescontar)
            If value = False Then
                SetColumnValue(Columns.ConcDescontar, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.ConcDescontar, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ConcTotal")> _
    Public Property ConcTotal() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.ConcTotal), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.ConcTotal, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ConcTotalHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.ConcTotal)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.ConcTotal)
            If value = False Then
                SetColumnValue(Columns.ConcTotal, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.ConcTotal, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Alinea is a fixed-length column of two characters, unlike the variable-length text columns.
    ''' </summary>
    <XmlAttribute("Alinea")> _
    Public Property Alinea() As String
        Get
            ' The stored text is returned as it is, so any trailing spaces held in the fixed
            ' two-character column are not trimmed here.
            Return GetColumnValue(Of String)(Columns.Alinea)
        End Get
        Set(ByVal value As String)
            ' The setter neither pads nor shortens the value to two characters. It writes the
            ' string it is given.
            SetColumnValue(Columns.Alinea, value)
        End Set
    End Property

    <XmlAttribute("ConcDepoisProfDecorridos")> _
    Public Property ConcDepoisProfDecorridos() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.ConcDepoisProfDecorridos), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.ConcDepoisProfDecorridos, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ConcDepoisProfDecorridosHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.ConcDepoisProfDecorridos)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.ConcDepoisProfDecorridos)
            If value = False Then
                SetColumnValue(Columns.ConcDepoisProfDecorridos, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.ConcDepoisProfDecorridos, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ConcDepoisProfDescontar")> _
    Public Property ConcDepoisProfDescontar() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.ConcDepoisProfDescontar), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.ConcDepoisProfDescontar, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ConcDepoisProfDescontarHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.ConcDepoisProfDescontar)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.ConcDepoisProfDescontar)
            If value = False Then
                SetColumnValue(Columns.ConcDepoisProfDescontar, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.ConcDepoisProfDescontar, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ConcDepoisProfTotal")> _
    Public Property ConcDepoisProfTotal() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.ConcDepoisProfTotal), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.ConcDepoisProfTotal, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ConcDepoisProfTotalHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.ConcDepoisProfTotal)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.ConcDepoisProfTotal)
            If value = False Then
                SetColumnValue(Columns.ConcDepoisProfTotal, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.ConcDepoisProfTotal, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CodigoGrupo")> _
    Public Property CodigoGrupo() As Integer
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.CodigoGrupo), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.CodigoGrupo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CodigoGrupoHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.CodigoGrupo)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.CodigoGrupo)
            If value = False Then
                SetColumnValue(Columns.CodigoGrupo, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.CodigoGrupo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Observacoes1")> _
    Public Property Observacoes1() As String
        Get
            ' Observacoes1 and Observacoes2 are read and written independently, each through its
            ' own column name.
            Return GetColumnValue(Of String)(Columns.Observacoes1)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Observacoes1, value)
        End Set
    End Property

    <XmlAttribute("Observacoes2")> _
    Public Property Observacoes2() As String
        Get
            Return GetColumnValue(Of String)(Columns.Observacoes2)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Observacoes2, value)
        End Set
    End Property

    <XmlAttribute("HorarioCompleto")> _
    Public Property HorarioCompleto() As Integer
        Get
            ' NULL becomes 0, so a row with no HorarioCompleto and a row holding 0 look the same
            ' here. HorarioCompletoHasValue separates the two.
            Return If(GetColumnValue(Of Integer?)(Columns.HorarioCompleto), CType(0, Integer))
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.HorarioCompleto, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property HorarioCompletoHasValue() As Boolean
        Get
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.HorarioCompleto)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Integer? = GetColumnValue(Of Integer?)(Columns.HorarioCompleto)
            If value = False Then
                SetColumnValue(Columns.HorarioCompleto, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.HorarioCompleto, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Nivel")> _
    Public Property Nivel() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nivel)
        End Get
        Set(ByVal value As String)
            ' Nivel is stored as text, so assigning "10" writes those two characters, not a
            ' number.
            SetColumnValue(Columns.Nivel, value)
        End Set
    End Property

    <XmlAttribute("ValorVencimento")> _
    Public Property ValorVencimento() As Double
        Get
            ' A NULL ValorVencimento gives 0, while a stored 1250.75 is returned as 1250.75.
            Return If(GetColumnValue(Of Double?)(Columns.ValorVencimento), CType(0, Double))
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorVencimento, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorVencimentoHasValue() As Boolean
        Get
            Dim v As Double? = GetColumnValue(Of Double?)(Columns.ValorVencimento)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Double? = GetColumnValue(Of Double?)(Columns.ValorVencimento)
            If value = False Then
                SetColumnValue(Columns.ValorVencimento, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.ValorVencimento, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DataMudancaNivel")> _
    Public Property DataMudancaNivel() As Date
        Get
            Return If(GetColumnValue(Of Date?)(Columns.DataMudancaNivel), CType(New Date(1900, 1, 1), Date))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.DataMudancaNivel, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DataMudancaNivelHasValue() As Boolean
        Get
            Dim v As Date? = GetColumnValue(Of Date?)(Columns.DataMudancaNivel)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Date? = GetColumnValue(Of Date?)(Columns.DataMudancaNivel)
            If value = False Then
                SetColumnValue(Columns.DataMudancaNivel, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.DataMudancaNivel, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CalculoAutomatico")> _
    Public Property CalculoAutomatico() As Boolean
        Get
            ' NULL reads as False, so False can mean either a stored false or no value.
            ' CalculoAutomaticoHasValue tells them apart.
            Return If(GetColumnValue(Of Boolean?)(Columns.CalculoAutomatico), CType(False, Boolean))
        End Get
        Set(ByVal value As Boolean)
            ' Storing False makes the column non-NULL. CalculoAutomatico still reads False
            ' afterwards, but CalculoAutomaticoHasValue changes from False to True.
            SetColumnValue(Columns.CalculoAutomatico, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CalculoAutomaticoHasValue() As Boolean
        Get
            Dim v As Boolean? = GetColumnValue(Of Boolean?)(Columns.CalculoAutomatico)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Boolean? = GetColumnValue(Of Boolean?)(Columns.CalculoAutomatico)
            If value = False Then
                ' Clearing writes NULL, after which the getter falls back to False again.
                SetColumnValue(Columns.CalculoAutomatico, Nothing)
            ElseIf value And Not (v.HasValue) Then
                ' Setting True on a NULL flag stores False, matching what the getter reported for
                ' NULL.
                SetColumnValue(Columns.CalculoAutomatico, False)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            Return If(GetColumnValue(Of Date?)(Columns.CreatedOn), CType(New Date(1900, 1, 1), Date))
        End Get
        Set(ByVal value As Date)
            ' The property writes the Date it is given and computes nothing itself. In Insert and
            ' Update it receives the caller's varCreatedOn.
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Dim v As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Date? = GetColumnValue(Of Date?)(Columns.CreatedOn)
            If value = False Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' CreatedBy, ModifiedBy and DeletedBy are strings, so unlike the On columns they have
            ' no HasValue property. A NULL passes through GetColumnValue with no fallback.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            Return If(GetColumnValue(Of Date?)(Columns.ModifiedOn), CType(New Date(1900, 1, 1), Date))
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Dim v As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Date? = GetColumnValue(Of Date?)(Columns.ModifiedOn)
            If value = False Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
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

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As Date
        Get
            Return If(GetColumnValue(Of Date?)(Columns.DeletedOn), CType(New Date(1900, 1, 1), Date))
        End Get
        Set(ByVal value As Date)
            ' To this class, DeletedOn is an ordinary column, so writing it changes a date and
            ' does not remove the row.
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Dim v As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
            Return If(v.HasValue, True, False)
        End Get
        Set(ByVal value As Boolean)
            Dim v As Date? = GetColumnValue(Of Date?)(Columns.DeletedOn)
            If value = False Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not (v.HasValue) Then
                SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            ' DeletedBy is the last property, matching its place as the last column at index 56.
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property


#End Region


#Region "ActiveRecord Support Methods"


    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Overloads Shared Sub Insert(varFuncionario As Integer, varAno As String, varEscola As String, varForma As String, varDr As String, varTContas As Date, varId_Categoria As Integer, varHorasSemanais As Double, varInicio As Date, varTermo As Date, varFeriasConcedidas As Integer, varFeriasConcedidasTempo As Integer, varFeriasAcumuladas As Integer, varFeriasAcumuladasTempo As Integer, varFeriasGozadas As Integer, varFeriasGozadasTempo As Integer, varFeriasDescProprio As Integer, varFeriasDescProprioTempo As Integer, varFeriasDescSeguinte As Integer, varFeriasDescSeguinteTempo As Integer, varAntigDecorridos As Integer, varAntigDescontar As Integer, varAntigTotal As Integer, varAposentDecorridos As Integer, varAposentDescontar As Integer, varAposentTotal As Integer, varDiutDecorridos As Integer, varDiutDescontar As Integer, varDiutTotal As Integer, varFasesDecorridos As Integer, varFasesDescontar As Integer, varFasesTotal As Integer, varProgDecorridos As Integer, varProgDescontar As Integer, varProgTotal As Integer, varConcDecorridos As Integer, varConcDescontar As Integer, varConcTotal As Integer, varAlinea As String, varConcDepoisProfDecorridos As Integer, varConcDepoisProfDescontar As Integer, varConcDepoisProfTotal As Integer, varCodigoGrupo As Integer, varObservacoes1 As String, varObservacoes2 As String, varHorarioCompleto As Integer, varNivel As String, varValorVencimento As Double, varDataMudancaNivel As Date, varCalculoAutomatico As Boolean, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varDeletedOn As Date, varDeletedBy As String)
        ' The parameterless constructor applies defaults and marks the record new, so Save
        ' inserts. Every column except IDRegisto is then assigned from the arguments, and
        ' IDRegisto is left for the database to generate.
        Dim item As New RegistoBiografico()

        ' The parameters are non-nullable value types, so Insert cannot write NULL to any numeric,
        ' date or Boolean column. An Integer of 0 is stored as 0. A Date argument of Nothing
        ' arrives as the Date default, 1 Jan 0001, not as NULL and not as the 1 Jan 1900 the
        ' getters use for NULL. Only the String arguments can be Nothing.
        item.Funcionario = varFuncionario

        ' varAno is assigned as given. Passing Nothing writes the value that the HasValue setters
        ' use to clear a column, whereas "" writes a real empty string.
        item.Ano = varAno

        item.Escola = varEscola

        item.Forma = varForma

        ' varDr goes through the Dr property, so it lands in the column named "DR".
        item.Dr = varDr

        ' After this assignment TContasHasValue returns True on the new record, whatever date was
        ' passed, because the column is no longer NULL. That holds even for 1 Jan 1900, which the
        ' getter also reports for NULL.
        item.TContas = varTContas

        item.Id_Categoria = varId_Categoria

        ' HorasSemanais is the first Double argument and ValorVencimento the second. Both are
        ' stored as passed, so 37.5 stays 37.5.
        item.HorasSemanais = varHorasSemanais

        item.Inicio = varInicio

        item.Termo = varTermo

        ' The ten Ferias arguments are assigned pair by pair, each base count before its Tempo
        ' value, in the same order as columns 11 to 20.
        item.FeriasConcedidas = varFeriasConcedidas

        item.FeriasConcedidasTempo = varFeriasConcedidasTempo

        item.FeriasAcumuladas = varFeriasAcumuladas

        item.FeriasAcumuladasTempo = varFeriasAcumuladasTempo

        item.FeriasGozadas = varFeriasGozadas

        item.FeriasGozadasTempo = varFeriasGozadasTempo

        item.FeriasDescProprio = varFeriasDescProprio

        item.FeriasDescProprioTempo = varFeriasDescProprioTempo

        item.FeriasDescSeguinte = varFeriasDescSeguinte

        item.FeriasDescSeguinteTempo = varFeriasDescSeguinteTempo

        item.AntigDecorridos = varAntigDecorridos

        item.AntigDescontar = varAntigDescontar

        ' With 10, 2 and 8 passed for Decorridos, Descontar and Total, the row gets exactly 10, 2
        ' and 8. Insert does no arithmetic across any of the seven groups.
        item.AntigTotal = varAntigTotal

        item.AposentDecorridos = varAposentDecorridos

        item.AposentDescontar = varAposentDescontar

        item.AposentTotal = varAposentTotal

        item.DiutDecorridos = varDiutDecorridos

        item.DiutDescontar = varDiutDescontar

        item.DiutTotal = varDiutTotal

        item.FasesDecorridos = varFasesDecorridos

        item.FasesDescontar = varFasesDescontar

        item.FasesTotal = varFasesTotal

        item.ProgDecorridos = varProgDecorridos

        item.ProgDescontar = varProgDescontar

        item.ProgTotal = varProgTotal

        item.ConcDecorridos = varConcDecorridos

        item.ConcDescontar = varConcDescontar

        item.ConcTotal = varConcTotal

        item.Alinea = varAlinea

        item.ConcDepoisProfDecorridos = varConcDepoisProfDecorridos

        item.ConcDepoisProfDescontar = varConcDepoisProfDescontar

        item.ConcDepoisProfTotal = varConcDepoisProfTotal

        item.CodigoGrupo = varCodigoGrupo

        item.Observacoes1 = varObservacoes1

        item.Observacoes2 = varObservacoes2

        item.HorarioCompleto = varHorarioCompleto

        item.Nivel = varNivel

        item.ValorVencimento = varValorVencimento

        item.DataMudancaNivel = varDataMudancaNivel

        ' varCalculoAutomatico is a plain Boolean, so the inserted record holds True or False
        ' here, never NULL, and its CalculoAutomaticoHasValue is already True before Save.
        item.CalculoAutomatico = varCalculoAutomatico

        ' Insert takes CreatedOn and CreatedBy from varCreatedOn and varCreatedBy. The user name
        ' passed to Save later is a separate value, and this method does not copy it into
        ' CreatedBy.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' varDeletedOn is a non-nullable Date, so the new record always carries a DeletedOn value,
        ' 1 Jan 0001 when the caller passes Nothing. DeletedOnHasValue is therefore True before
        ' Save.
        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Inside a web request, the name passed to Save comes from the request's user. Outside
        ' one, such as batch or test code, it comes from the thread principal. The branch reads
        ' User.Identity or CurrentPrincipal.Identity directly, so whichever one applies is
        ' expected to be present.
        If System.Web.HttpContext.Current IsNot Nothing Then
            ' Every earlier step only fills the in-memory record, and this Save is the single step
            ' in Insert that writes it out. Insert is a Sub, so the caller receives no IDRegisto
            ' from it.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            ' The thread principal is read when Insert runs, so code that sets
            ' Thread.CurrentPrincipal beforehand decides the name Save receives.
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Overloads Shared Sub Update(varIDRegisto As Integer, varFuncionario As Integer, varAno As String, varEscola As String, varForma As String, varDr As String, varTContas As Date, varId_Categoria As Integer, varHorasSemanais As Double, varInicio As Date, varTermo As Date, varFeriasConcedidas As Integer, varFeriasConcedidasTempo As Integer, varFeriasAcumuladas As Integer, varFeriasAcumuladasTempo As Integer, varFeriasGozadas As Integer, varFeriasGozadasTempo As Integer, varFeriasDescProprio As Integer, varFeriasDescProprioTempo As Integer, varFeriasDescSeguinte As Integer, varFeriasDescSeguinteTempo As Integer, varAntigDecorridos As Integer, varAntigDescontar As Integer, varAntigTotal As Integer, varAposentDecorridos As Integer, varAposentDescontar As Integer, varAposentTotal As Integer, varDiutDecorridos As Integer, varDiutDescontar As Integer, varDiutTotal As Integer, varFasesDecorridos As Integer, varFasesDescontar As Integer, varFasesTotal As Integer, varProgDecorridos As Integer, varProgDescontar As Integer, varProgTotal As Integer, varConcDecorridos As Integer, varConcDescontar As Integer, varConcTotal As Integer, varAlinea As String, varConcDepoisProfDecorridos As Integer, varConcDepoisProfDescontar As Integer, varConcDepoisProfTotal As Integer, varCodigoGrupo As Integer, varObservacoes1 As String, varObservacoes2 As String, varHorarioCompleto As Integer, varNivel As String, varValorVencimento As Double, varDataMudancaNivel As Date, varCalculoAutomatico As Boolean, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varDeletedOn As Date, varDeletedBy As String)
        ' The stored row is not read first. A fresh record is filled entirely from the arguments,
        ' so every column of the row is replaced by what the caller passes, including CreatedOn,
        ' CreatedBy and the Deleted fields. Callers must pass the current values of any columns
        ' they do not mean to change.
        Dim item As New RegistoBiografico()

        ' IDRegisto selects the row to update, so it must name an existing row.
        item.IDRegisto = varIDRegisto

        ' Passing 0 here stores 0 even if the row held 15, since the old value is never read. The
        ' same holds for every Integer, Double and Boolean argument below.
        item.Funcionario = varFuncionario

        item.Ano = varAno

        item.Escola = varEscola

        item.Forma = varForma

        item.Dr = varDr

        ' Every Date argument is written, so Update cannot set a date column back to NULL. Passing
        ' Nothing stores 1 Jan 0001 in it.
        item.TContas = varTContas

        item.Id_Categoria = varId_Categoria

        item.HorasSemanais = varHorasSemanais

        item.Inicio = varInicio

        item.Termo = varTermo

        item.FeriasConcedidas = varFeriasConcedidas

        item.FeriasConcedidasTempo = varFeriasConcedidasTempo

        item.FeriasAcumuladas = varFeriasAcumuladas

        item.FeriasAcumuladasTempo = varFeriasAcumuladasTempo

        item.FeriasGozadas = varFeriasGozadas

        item.FeriasGozadasTempo = varFeriasGozadasTempo

        item.FeriasDescProprio = varFeriasDescProprio

        item.FeriasDescProprioTempo = varFeriasDescProprioTempo

        item.FeriasDescSeguinte = varFeriasDescSeguinte

        item.FeriasDescSeguinteTempo = varFeriasDescSeguinteTempo

        item.AntigDecorridos = varAntigDecorridos

        item.AntigDescontar = varAntigDescontar

        ' AntigTotal is replaced by varAntigTotal as passed. Raising varAntigDecorridos from 10 to
        ' 12 while repeating the old varAntigTotal leaves that old total stored.
        item.AntigTotal = varAntigTotal

        item.AposentDecorridos = varAposentDecorridos

        item.AposentDescontar = varAposentDescontar

        item.AposentTotal = varAposentTotal

        item.DiutDecorridos = varDiutDecorridos

        item.DiutDescontar = varDiutDescontar

        item.DiutTotal = varDiutTotal

        item.FasesDecorridos = varFasesDecorridos

        item.FasesDescontar = varFasesDescontar

        item.FasesTotal = varFasesTotal

        item.ProgDecorridos = varProgDecorridos

        item.ProgDescontar = varProgDescontar

        item.ProgTotal = varProgTotal

        item.ConcDecorridos = varConcDecorridos

        item.ConcDescontar = varConcDescontar

        item.ConcTotal = varConcTotal

        item.Alinea = varAlinea

        item.ConcDepoisProfDecorridos = varConcDepoisProfDecorridos

        item.ConcDepoisProfDescontar = varConcDepoisProfDescontar

        item.ConcDepoisProfTotal = varConcDepoisProfTotal

        item.CodigoGrupo = varCodigoGrupo

        item.Observacoes1 = varObservacoes1

        item.Observacoes2 = varObservacoes2

        item.HorarioCompleto = varHorarioCompleto

        item.Nivel = varNivel

        item.ValorVencimento = varValorVencimento

        item.DataMudancaNivel = varDataMudancaNivel

        ' As in Insert, CalculoAutomatico is written as True or False and cannot return to NULL
        ' through this method.
        item.CalculoAutomatico = varCalculoAutomatico

        ' Passing Nothing for varCreatedOn and varCreatedBy overwrites the creation stamp with 1
        ' Jan 0001 and the clearing value for the name, because the stored values are not read
        ' back first.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' A date in varDeletedOn changes that column only. The row stays in the table, and every
        ' other column is still rewritten from the arguments.
        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' The parameterless constructor marks the instance new. Clearing IsNew makes Save issue an
        ' update keyed on IDRegisto. Without this line the same call would go down the insert
        ' path.
        item.IsNew = False
        ' Same identity choice as in Insert: the request user when there is an HTTP context,
        ' otherwise the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            ' This repeats Insert's choice of identity line for line, so a change to how the name
            ' is chosen has to be made in both methods.
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region
End Class
End Namespace
